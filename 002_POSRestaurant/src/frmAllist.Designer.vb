<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllist
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtData = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.rbName = New System.Windows.Forms.RadioButton
        Me.rbID = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvAllist = New System.Windows.Forms.DataGridView
        Me.AlcoholID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlcoholBrand = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepositsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepositsDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExpirationDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReceiveDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Re_Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvAllist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.exit13
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(839, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 85)
        Me.Button3.TabIndex = 66
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.search
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(655, 32)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 85)
        Me.Button2.TabIndex = 15
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtData
        '
        Me.txtData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtData.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtData.Location = New System.Drawing.Point(433, 127)
        Me.txtData.MaxLength = 12
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(200, 26)
        Me.txtData.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(243, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(184, 18)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "ระบุข้อมูลที่ใช้ในการค้นหา"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.rbAll)
        Me.GroupBox1.Controls.Add(Me.rbName)
        Me.GroupBox1.Controls.Add(Me.rbID)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1062, 165)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.delete2
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(747, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 85)
        Me.Button1.TabIndex = 70
        Me.Button1.Text = "ลบข้อมูล"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rbAll.Location = New System.Drawing.Point(433, 94)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(153, 22)
        Me.rbAll.TabIndex = 69
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "แสดงข้อมูลทั้งหมด"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbName
        '
        Me.rbName.AutoSize = True
        Me.rbName.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rbName.Location = New System.Drawing.Point(433, 62)
        Me.rbName.Name = "rbName"
        Me.rbName.Size = New System.Drawing.Size(87, 22)
        Me.rbName.TabIndex = 68
        Me.rbName.TabStop = True
        Me.rbName.Text = "ชื่อผู้ฝาก"
        Me.rbName.UseVisualStyleBackColor = True
        '
        'rbID
        '
        Me.rbID.AutoSize = True
        Me.rbID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rbID.Location = New System.Drawing.Point(433, 32)
        Me.rbID.Name = "rbID"
        Me.rbID.Size = New System.Drawing.Size(89, 22)
        Me.rbID.TabIndex = 67
        Me.rbID.TabStop = True
        Me.rbID.Text = "รหัสเหล้า"
        Me.rbID.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvAllist)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1062, 654)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'dgvAllist
        '
        Me.dgvAllist.AllowUserToAddRows = False
        Me.dgvAllist.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAllist.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAllist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAllist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AlcoholID, Me.AlcoholBrand, Me.Quantity, Me.DepositsName, Me.DepositsDate, Me.ExpirationDate, Me.ReceiveDate, Me.Re_Status})
        Me.dgvAllist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAllist.Location = New System.Drawing.Point(3, 16)
        Me.dgvAllist.Name = "dgvAllist"
        Me.dgvAllist.ReadOnly = True
        Me.dgvAllist.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvAllist.Size = New System.Drawing.Size(1056, 635)
        Me.dgvAllist.TabIndex = 1
        '
        'AlcoholID
        '
        Me.AlcoholID.DataPropertyName = "AlcoholID"
        Me.AlcoholID.HeaderText = "รหัสเหล้า"
        Me.AlcoholID.Name = "AlcoholID"
        Me.AlcoholID.ReadOnly = True
        '
        'AlcoholBrand
        '
        Me.AlcoholBrand.DataPropertyName = "AlcoholBrand"
        Me.AlcoholBrand.HeaderText = "ยี่ห้อเหล้า"
        Me.AlcoholBrand.Name = "AlcoholBrand"
        Me.AlcoholBrand.ReadOnly = True
        Me.AlcoholBrand.Width = 120
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        Me.Quantity.HeaderText = "ปริมาณเหล้าคงเหลือ(%)"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Width = 200
        '
        'DepositsName
        '
        Me.DepositsName.DataPropertyName = "DepositsName"
        Me.DepositsName.HeaderText = "ชื่อผู้ฝาก"
        Me.DepositsName.Name = "DepositsName"
        Me.DepositsName.ReadOnly = True
        Me.DepositsName.Width = 150
        '
        'DepositsDate
        '
        Me.DepositsDate.DataPropertyName = "DepositsDate"
        Me.DepositsDate.HeaderText = "วันที่ฝาก"
        Me.DepositsDate.Name = "DepositsDate"
        Me.DepositsDate.ReadOnly = True
        Me.DepositsDate.Width = 150
        '
        'ExpirationDate
        '
        Me.ExpirationDate.DataPropertyName = "ExpirationDate"
        Me.ExpirationDate.HeaderText = "วันหมดอายุ"
        Me.ExpirationDate.Name = "ExpirationDate"
        Me.ExpirationDate.ReadOnly = True
        Me.ExpirationDate.Width = 150
        '
        'ReceiveDate
        '
        Me.ReceiveDate.DataPropertyName = "ReceiveDate"
        DataGridViewCellStyle2.Format = "G"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ReceiveDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.ReceiveDate.HeaderText = "วันที่รับเหล้า"
        Me.ReceiveDate.Name = "ReceiveDate"
        Me.ReceiveDate.ReadOnly = True
        Me.ReceiveDate.Width = 150
        '
        'Re_Status
        '
        Me.Re_Status.DataPropertyName = "Re_Status"
        Me.Re_Status.HeaderText = "สถานะการรับ"
        Me.Re_Status.Name = "Re_Status"
        Me.Re_Status.ReadOnly = True
        Me.Re_Status.Width = 120
        '
        'frmAllist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_14_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1062, 819)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "frmAllist"
        Me.Text = "ข้อมูลการฝากเหล้า"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvAllist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbName As System.Windows.Forms.RadioButton
    Friend WithEvents rbID As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAllist As System.Windows.Forms.DataGridView
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents AlcoholID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlcoholBrand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepositsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepositsDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpirationDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiveDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Re_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
