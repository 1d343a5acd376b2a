<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrivilegeMember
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbxyear = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPeriod = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbx_renew = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNum = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDis = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRenew = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvpm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 69)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(154, 66)
        Me.ToolStripButton1.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = Global.POS_Restaurant.My.Resources.Resources.saveas31
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(192, 66)
        Me.ToolStripButton2.Text = "บันทึกเป็นรายการใหม่"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = Global.POS_Restaurant.My.Resources.Resources.delete1
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(137, 66)
        Me.ToolStripButton3.Text = "ลบรายการ"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(142, 66)
        Me.ToolStripButton4.Text = "Clear หน้าจอ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(140, 66)
        Me.ToolStripButton5.Text = "ปิดหน้าจอ"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvpm)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 340)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1016, 408)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ข้อมูลสิทธิประโยชน์ของสมาชิกแต่ละประเภท"
        '
        'dgvpm
        '
        Me.dgvpm.AllowUserToAddRows = False
        Me.dgvpm.AllowUserToDeleteRows = False
        Me.dgvpm.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvpm.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MemberType, Me.MemberTypeName, Me.AdmitMemberfee, Me.MemberRenew, Me.MemberUpgrade, Me.MemberDuration, Me.BuyRateDiscount, Me.QtyRate, Me.YearRenew})
        Me.dgvpm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvpm.Location = New System.Drawing.Point(3, 19)
        Me.dgvpm.Name = "dgvpm"
        Me.dgvpm.ReadOnly = True
        Me.dgvpm.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvpm.Size = New System.Drawing.Size(1010, 386)
        Me.dgvpm.TabIndex = 0
        '
        'MemberType
        '
        Me.MemberType.DataPropertyName = "MemberType"
        Me.MemberType.HeaderText = "รหัสประเภทสมาชิก"
        Me.MemberType.Name = "MemberType"
        Me.MemberType.ReadOnly = True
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
        Me.MemberDuration.HeaderText = "อายุสมาชิก"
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.tbxyear)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPeriod)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbx_renew)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtNum)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDis)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtRenew)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.txtFee)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 271)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่ม/ลบ/แก้ไขข้อมูลสิทธิประโยชน์ของสมาชิกแต่ละประเภท"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(642, 230)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 16)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "ปี"
        '
        'tbxyear
        '
        Me.tbxyear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbxyear.Location = New System.Drawing.Point(463, 227)
        Me.tbxyear.MaxLength = 20
        Me.tbxyear.Name = "tbxyear"
        Me.tbxyear.Size = New System.Drawing.Size(172, 23)
        Me.tbxyear.TabIndex = 8
        Me.tbxyear.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(230, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(219, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "จำนวนปีที่อนุญาติให้ต่ออายุสมาชิก :"
        '
        'txtPeriod
        '
        Me.txtPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPeriod.FormattingEnabled = True
        Me.txtPeriod.Location = New System.Drawing.Point(464, 81)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(168, 24)
        Me.txtPeriod.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(642, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 16)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "บาท"
        '
        'tbx_renew
        '
        Me.tbx_renew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_renew.Location = New System.Drawing.Point(464, 169)
        Me.tbx_renew.MaxLength = 20
        Me.tbx_renew.Name = "tbx_renew"
        Me.tbx_renew.Size = New System.Drawing.Size(172, 23)
        Me.tbx_renew.TabIndex = 6
        Me.tbx_renew.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(308, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 16)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "ค่า Upgrade สมาชิก : "
        '
        'txtNum
        '
        Me.txtNum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtNum.Location = New System.Drawing.Point(19, 87)
        Me.txtNum.Name = "txtNum"
        Me.txtNum.Size = New System.Drawing.Size(172, 23)
        Me.txtNum.TabIndex = 25
        Me.txtNum.Text = "0"
        Me.txtNum.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(197, 16)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "จำนวนสินค้าที่เริ่มคิดโปรโมชั่น : "
        Me.Label12.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(642, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "%"
        '
        'txtDis
        '
        Me.txtDis.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtDis.Location = New System.Drawing.Point(464, 198)
        Me.txtDis.MaxLength = 3
        Me.txtDis.Name = "txtDis"
        Me.txtDis.Size = New System.Drawing.Size(172, 23)
        Me.txtDis.TabIndex = 7
        Me.txtDis.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(350, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "ส่วนลดอาหาร : "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(361, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "อายุสมาชิก : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(642, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "บาท"
        '
        'txtRenew
        '
        Me.txtRenew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRenew.Location = New System.Drawing.Point(464, 141)
        Me.txtRenew.MaxLength = 20
        Me.txtRenew.Name = "txtRenew"
        Me.txtRenew.Size = New System.Drawing.Size(172, 23)
        Me.txtRenew.TabIndex = 5
        Me.txtRenew.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(329, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "ค่าต่ออายุสมาชิก : "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(642, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "บาท"
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(464, 23)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(171, 23)
        Me.txtID.TabIndex = 1
        '
        'txtFee
        '
        Me.txtFee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtFee.Location = New System.Drawing.Point(464, 111)
        Me.txtFee.MaxLength = 20
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(172, 23)
        Me.txtFee.TabIndex = 4
        Me.txtFee.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(337, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ค่าสมัครสมาชิก : "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(321, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "รหัสประเภทสมาชิก : "
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(464, 52)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(172, 23)
        Me.txtName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(326, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ชื่อประเภทสมาชิก : "
        '
        'frmPrivilegeMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "frmPrivilegeMember"
        Me.Text = "ข้อมูลสิทธิประโยชน์ของสมาชิก"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvpm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNum As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDis As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRenew As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgvpm As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbx_renew As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents tbxyear As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MemberType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberTypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdmitMemberfee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberRenew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberUpgrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyRateDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearRenew As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
