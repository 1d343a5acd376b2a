<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Member_upgrade_list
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
        Me.dgvpm = New System.Windows.Forms.DataGridView
        Me.MemberType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdmitMemberfee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberRenew = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberUpgrade = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberDuration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BuyRateDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YearRenew = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.dgvpm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvpm
        '
        Me.dgvpm.AllowUserToAddRows = False
        Me.dgvpm.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvpm.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvpm.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvpm.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MemberType, Me.MemberTypeName, Me.AdmitMemberfee, Me.MemberRenew, Me.MemberUpgrade, Me.MemberDuration, Me.BuyRateDiscount, Me.QtyRate, Me.YearRenew})
        Me.dgvpm.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvpm.Location = New System.Drawing.Point(0, 0)
        Me.dgvpm.Name = "dgvpm"
        Me.dgvpm.ReadOnly = True
        Me.dgvpm.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvpm.RowTemplate.Height = 30
        Me.dgvpm.Size = New System.Drawing.Size(1196, 386)
        Me.dgvpm.TabIndex = 1
        '
        'MemberType
        '
        Me.MemberType.DataPropertyName = "MemberType"
        Me.MemberType.HeaderText = "รหัสประเภทสมาชิก"
        Me.MemberType.Name = "MemberType"
        Me.MemberType.ReadOnly = True
        Me.MemberType.Visible = False
        Me.MemberType.Width = 140
        '
        'MemberTypeName
        '
        Me.MemberTypeName.DataPropertyName = "MemberTypeName"
        Me.MemberTypeName.HeaderText = "ชื่อประเภทสมาชิก"
        Me.MemberTypeName.Name = "MemberTypeName"
        Me.MemberTypeName.ReadOnly = True
        Me.MemberTypeName.Width = 150
        '
        'AdmitMemberfee
        '
        Me.AdmitMemberfee.DataPropertyName = "AdmitMemberfee"
        Me.AdmitMemberfee.HeaderText = "ค่าสมัครสมาชิก"
        Me.AdmitMemberfee.Name = "AdmitMemberfee"
        Me.AdmitMemberfee.ReadOnly = True
        Me.AdmitMemberfee.Width = 130
        '
        'MemberRenew
        '
        Me.MemberRenew.DataPropertyName = "MemberRenew"
        Me.MemberRenew.HeaderText = "ค่าต่ออายุสมาชิก"
        Me.MemberRenew.Name = "MemberRenew"
        Me.MemberRenew.ReadOnly = True
        Me.MemberRenew.Width = 130
        '
        'MemberUpgrade
        '
        Me.MemberUpgrade.DataPropertyName = "MemberUpgrade"
        Me.MemberUpgrade.HeaderText = "ค่า upgrade สมาชิก"
        Me.MemberUpgrade.Name = "MemberUpgrade"
        Me.MemberUpgrade.ReadOnly = True
        Me.MemberUpgrade.Width = 150
        '
        'MemberDuration
        '
        Me.MemberDuration.DataPropertyName = "MemberDuration"
        Me.MemberDuration.HeaderText = "ระยะเวลาการเป็นสมาชิก"
        Me.MemberDuration.Name = "MemberDuration"
        Me.MemberDuration.ReadOnly = True
        Me.MemberDuration.Width = 170
        '
        'BuyRateDiscount
        '
        Me.BuyRateDiscount.DataPropertyName = "BuyRateDiscount"
        Me.BuyRateDiscount.HeaderText = "ส่วนลด(%) ค่าอาหาร"
        Me.BuyRateDiscount.Name = "BuyRateDiscount"
        Me.BuyRateDiscount.ReadOnly = True
        Me.BuyRateDiscount.Width = 170
        '
        'QtyRate
        '
        Me.QtyRate.DataPropertyName = "QtyRate"
        Me.QtyRate.HeaderText = "จำนวนสินค้าที่เริ่มคิดโปรโมชั่น"
        Me.QtyRate.Name = "QtyRate"
        Me.QtyRate.ReadOnly = True
        Me.QtyRate.Visible = False
        Me.QtyRate.Width = 180
        '
        'YearRenew
        '
        Me.YearRenew.DataPropertyName = "YearRenew"
        Me.YearRenew.HeaderText = "จำนวนปีที่อนุญาตให้ต่ออายุสมาชิก"
        Me.YearRenew.Name = "YearRenew"
        Me.YearRenew.ReadOnly = True
        Me.YearRenew.Width = 220
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.exit_1
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(1086, 386)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 71)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "ยกเลิก"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Member_upgrade_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_12_back2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1196, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.dgvpm)
        Me.Name = "Member_upgrade_list"
        Me.Text = "Click เพื่อเลือกประเภทสมาชิก"
        CType(Me.dgvpm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvpm As System.Windows.Forms.DataGridView
    Friend WithEvents MemberType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberTypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdmitMemberfee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberRenew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberUpgrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyRateDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearRenew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
