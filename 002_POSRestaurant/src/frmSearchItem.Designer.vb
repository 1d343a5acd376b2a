<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchItem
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxResult = New System.Windows.Forms.ComboBox()
        Me.cbxCon = New System.Windows.Forms.ComboBox()
        Me.cbxOp = New System.Windows.Forms.ComboBox()
        Me.txtRe = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.op_tbx = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.item_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.item_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Real_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smallunit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pointlow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZoneName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cbxResult)
        Me.GroupBox1.Controls.Add(Me.cbxCon)
        Me.GroupBox1.Controls.Add(Me.cbxOp)
        Me.GroupBox1.Controls.Add(Me.txtRe)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.op_tbx)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 155)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ค้นหา"
        '
        'cbxResult
        '
        Me.cbxResult.FormattingEnabled = True
        Me.cbxResult.Items.AddRange(New Object() {"คลังอาหาร", "คลังเครื่องดื่ม"})
        Me.cbxResult.Location = New System.Drawing.Point(516, 147)
        Me.cbxResult.Name = "cbxResult"
        Me.cbxResult.Size = New System.Drawing.Size(172, 24)
        Me.cbxResult.TabIndex = 79
        '
        'cbxCon
        '
        Me.cbxCon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbxCon.FormattingEnabled = True
        Me.cbxCon.Items.AddRange(New Object() {"ใช้เงื่อนไขที่ 2 ในการค้นหา", "ประเภทวัตถุดิบ", "ปริมาณวัตถุดิบคงเหลือในคลังสินค้า", "พื้นที่จัดเก็บวัตถุดิบ"})
        Me.cbxCon.Location = New System.Drawing.Point(182, 117)
        Me.cbxCon.Name = "cbxCon"
        Me.cbxCon.Size = New System.Drawing.Size(234, 24)
        Me.cbxCon.TabIndex = 78
        '
        'cbxOp
        '
        Me.cbxOp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbxOp.FormattingEnabled = True
        Me.cbxOp.Items.AddRange(New Object() {"ไม่ระบุ", "=", "<", ">", ">=", "<=", "<>"})
        Me.cbxOp.Location = New System.Drawing.Point(432, 117)
        Me.cbxOp.Name = "cbxOp"
        Me.cbxOp.Size = New System.Drawing.Size(69, 24)
        Me.cbxOp.TabIndex = 77
        '
        'txtRe
        '
        Me.txtRe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRe.Location = New System.Drawing.Point(516, 117)
        Me.txtRe.Name = "txtRe"
        Me.txtRe.Size = New System.Drawing.Size(172, 23)
        Me.txtRe.TabIndex = 76
        Me.txtRe.Text = "0"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.search
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(697, 43)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 75)
        Me.Button2.TabIndex = 71
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.exit13
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(785, 43)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 75)
        Me.Button3.TabIndex = 72
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(347, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "และ/หรือ"
        '
        'op_tbx
        '
        Me.op_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.op_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.ForeColor = System.Drawing.Color.Red
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(432, 79)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 24)
        Me.op_tbx.TabIndex = 39
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(432, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(172, 23)
        Me.txtName.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(219, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ชื่อวัตถุดิบ/หรือส่วนหนึ่งของชื่อ : "
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvItem)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1028, 593)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ผลการค้นหา"
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item_id, Me.item_name, Me.CatName, Me.Real_Qty, Me.smallunit, Me.Amount, Me.AvgCost, Me.Pointlow, Me.ZoneName})
        Me.dgvItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItem.GridColor = System.Drawing.Color.AliceBlue
        Me.dgvItem.Location = New System.Drawing.Point(3, 19)
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.ReadOnly = True
        Me.dgvItem.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvItem.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dgvItem.Size = New System.Drawing.Size(1022, 571)
        Me.dgvItem.TabIndex = 5
        '
        'item_id
        '
        Me.item_id.DataPropertyName = "item_id"
        Me.item_id.HeaderText = "รหัสวัตถุดิบ"
        Me.item_id.Name = "item_id"
        Me.item_id.ReadOnly = True
        Me.item_id.Visible = False
        Me.item_id.Width = 150
        '
        'item_name
        '
        Me.item_name.DataPropertyName = "item_name"
        Me.item_name.HeaderText = "ชื่อวัตถุดิบ"
        Me.item_name.Name = "item_name"
        Me.item_name.ReadOnly = True
        Me.item_name.Width = 150
        '
        'CatName
        '
        Me.CatName.DataPropertyName = "catname"
        Me.CatName.HeaderText = "ประเภทวัตถุดิบ"
        Me.CatName.Name = "CatName"
        Me.CatName.ReadOnly = True
        Me.CatName.Width = 140
        '
        'Real_Qty
        '
        Me.Real_Qty.DataPropertyName = "Real_Qty"
        Me.Real_Qty.HeaderText = "ปริมาณวัตถุดิบในคลัง"
        Me.Real_Qty.Name = "Real_Qty"
        Me.Real_Qty.ReadOnly = True
        Me.Real_Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Real_Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Real_Qty.Width = 150
        '
        'smallunit
        '
        Me.smallunit.DataPropertyName = "smallunit"
        Me.smallunit.HeaderText = "หน่วย"
        Me.smallunit.Name = "smallunit"
        Me.smallunit.ReadOnly = True
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        Me.Amount.HeaderText = "รวมเป็นเงิน(บาท)"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 140
        '
        'AvgCost
        '
        Me.AvgCost.DataPropertyName = "AvgCost"
        Me.AvgCost.HeaderText = "ราคาโดยเฉลี่ยต่อหน่วย"
        Me.AvgCost.Name = "AvgCost"
        Me.AvgCost.ReadOnly = True
        Me.AvgCost.Width = 180
        '
        'Pointlow
        '
        Me.Pointlow.DataPropertyName = "Pointlow"
        Me.Pointlow.HeaderText = "ระดับต่ำสุดที่ต้องสั่งซื้อ"
        Me.Pointlow.Name = "Pointlow"
        Me.Pointlow.ReadOnly = True
        Me.Pointlow.Width = 195
        '
        'ZoneName
        '
        Me.ZoneName.DataPropertyName = "ZoneName"
        Me.ZoneName.HeaderText = "พื้นที่จัดเก็บวัตถุดิบ"
        Me.ZoneName.Name = "ZoneName"
        Me.ZoneName.ReadOnly = True
        Me.ZoneName.Width = 150
        '
        'frmSearchItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmSearchItem"
        Me.Text = "สืบค้นข้อมูลวัตถุดิบ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents dgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtRe As System.Windows.Forms.TextBox
    Friend WithEvents cbxOp As System.Windows.Forms.ComboBox
    Friend WithEvents cbxCon As System.Windows.Forms.ComboBox
    Friend WithEvents cbxResult As System.Windows.Forms.ComboBox
    Friend WithEvents item_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents item_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Real_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents smallunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvgCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pointlow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZoneName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
