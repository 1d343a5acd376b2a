<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMember1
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.B_serch = New System.Windows.Forms.ToolStripButton()
        Me.B_add = New System.Windows.Forms.ToolStripButton()
        Me.B_save = New System.Windows.Forms.ToolStripButton()
        Me.B_Re = New System.Windows.Forms.ToolStripButton()
        Me.B_up = New System.Windows.Forms.ToolStripButton()
        Me.B_Cancel = New System.Windows.Forms.ToolStripButton()
        Me.B_Clear = New System.Windows.Forms.ToolStripButton()
        Me.B_Close = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lb_limit = New System.Windows.Forms.Label()
        Me.lb_use = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lb_remain = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tbx_memtype = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbx_lastrenewdate = New System.Windows.Forms.Label()
        Me.lbx_lastrenew = New System.Windows.Forms.Label()
        Me.lb_expired = New System.Windows.Forms.Label()
        Me.lb_regist = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbx_discount = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dgvMember = New System.Windows.Forms.DataGridView()
        Me.MemberType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemberTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Memtype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdmitMemberfee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemberRenew = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemberUpgrade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemberDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuyRateDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbx_expired = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRenew = New System.Windows.Forms.TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMem = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPeriod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRegisDay = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPostcode = New System.Windows.Forms.TextBox()
        Me.txtTitle = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtProvice = New System.Windows.Forms.TextBox()
        Me.txtSex = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAdd = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCitizen = New System.Windows.Forms.TextBox()
        Me.txtBirthdate = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.t_picture = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMember, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_serch, Me.B_add, Me.B_save, Me.B_Re, Me.B_up, Me.B_Cancel, Me.B_Clear, Me.B_Close})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 71)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'B_serch
        '
        Me.B_serch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_serch.Image = My.Resources.Resources.user_search
        Me.B_serch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_serch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_serch.Name = "B_serch"
        Me.B_serch.Size = New System.Drawing.Size(186, 68)
        Me.B_serch.Text = "ค้นหารายการ (F2)"
        '
        'B_add
        '
        Me.B_add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_add.Image = My.Resources.Resources.user_add
        Me.B_add.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_add.Name = "B_add"
        Me.B_add.Size = New System.Drawing.Size(152, 68)
        Me.B_add.Text = "สมัครสมาชิก"
        '
        'B_save
        '
        Me.B_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_save.Image = My.Resources.Resources.save1
        Me.B_save.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(98, 68)
        Me.B_save.Text = "บันทึก"
        '
        'B_Re
        '
        Me.B_Re.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Re.Image = My.Resources.Resources.user_edit
        Me.B_Re.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Re.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Re.Name = "B_Re"
        Me.B_Re.Size = New System.Drawing.Size(160, 68)
        Me.B_Re.Text = "ต่ออายุสมาชิก"
        '
        'B_up
        '
        Me.B_up.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_up.Image = My.Resources.Resources.user_remove
        Me.B_up.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_up.Name = "B_up"
        Me.B_up.Size = New System.Drawing.Size(177, 68)
        Me.B_up.Text = "Upgrade สมาชิก"
        Me.B_up.Visible = False
        '
        'B_Cancel
        '
        Me.B_Cancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Cancel.Image = My.Resources.Resources.user_remove
        Me.B_Cancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(158, 68)
        Me.B_Cancel.Text = "ยกเลิกสมาชิก"
        '
        'B_Clear
        '
        Me.B_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Clear.Image = My.Resources.Resources.clear2
        Me.B_Clear.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(142, 68)
        Me.B_Clear.Text = "Clear หน้าจอ"
        Me.B_Clear.Visible = False
        '
        'B_Close
        '
        Me.B_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Close.Image = My.Resources.Resources.exit13
        Me.B_Close.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(140, 68)
        Me.B_Close.Text = "ปิดหน้าจอ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 663)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.tbx_memtype)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lbx_lastrenewdate)
        Me.GroupBox2.Controls.Add(Me.lbx_lastrenew)
        Me.GroupBox2.Controls.Add(Me.lb_expired)
        Me.GroupBox2.Controls.Add(Me.lb_regist)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.tbx_discount)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.dgvMember)
        Me.GroupBox2.Controls.Add(Me.tbx_expired)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtRenew)
        Me.GroupBox2.Controls.Add(Me.lblStatus)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtMem)
        Me.GroupBox2.Controls.Add(Me.txtType)
        Me.GroupBox2.Controls.Add(Me.txtFee)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtPeriod)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtRegisDay)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(3, 336)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1010, 324)
        Me.GroupBox2.TabIndex = 87
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ข้อมูลสมาชิก"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.lb_limit)
        Me.Panel1.Controls.Add(Me.lb_use)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lb_remain)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(623, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(503, 411)
        Me.Panel1.TabIndex = 91
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(96, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(166, 18)
        Me.Label32.TabIndex = 88
        Me.Label32.Text = "จำกัดสิทธิในการต่ออายุ"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(343, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(18, 18)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "ปี"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(96, 136)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(176, 18)
        Me.Label23.TabIndex = 82
        Me.Label23.Text = "เคยต่ออายุไปแล้วทั้งหมด"
        '
        'lb_limit
        '
        Me.lb_limit.AutoSize = True
        Me.lb_limit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lb_limit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_limit.ForeColor = System.Drawing.Color.Black
        Me.lb_limit.Location = New System.Drawing.Point(298, 93)
        Me.lb_limit.Name = "lb_limit"
        Me.lb_limit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_limit.Size = New System.Drawing.Size(18, 18)
        Me.lb_limit.TabIndex = 89
        Me.lb_limit.Text = "0"
        '
        'lb_use
        '
        Me.lb_use.AutoSize = True
        Me.lb_use.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lb_use.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_use.ForeColor = System.Drawing.Color.Black
        Me.lb_use.Location = New System.Drawing.Point(298, 134)
        Me.lb_use.Name = "lb_use"
        Me.lb_use.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_use.Size = New System.Drawing.Size(18, 18)
        Me.lb_use.TabIndex = 83
        Me.lb_use.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(343, 134)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(18, 18)
        Me.Label25.TabIndex = 84
        Me.Label25.Text = "ปี"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(343, 177)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(18, 18)
        Me.Label27.TabIndex = 87
        Me.Label27.Text = "ปี"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(97, 177)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(165, 18)
        Me.Label26.TabIndex = 85
        Me.Label26.Text = "เหลือสิทธิในการต่ออายุ"
        '
        'lb_remain
        '
        Me.lb_remain.AutoSize = True
        Me.lb_remain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lb_remain.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_remain.ForeColor = System.Drawing.Color.Black
        Me.lb_remain.Location = New System.Drawing.Point(298, 177)
        Me.lb_remain.Name = "lb_remain"
        Me.lb_remain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_remain.Size = New System.Drawing.Size(18, 18)
        Me.lb_remain.TabIndex = 86
        Me.lb_remain.Text = "0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.post
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(396, 386)
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'tbx_memtype
        '
        Me.tbx_memtype.BackColor = System.Drawing.Color.AliceBlue
        Me.tbx_memtype.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_memtype.Location = New System.Drawing.Point(289, 230)
        Me.tbx_memtype.MaxLength = 15
        Me.tbx_memtype.Name = "tbx_memtype"
        Me.tbx_memtype.ReadOnly = True
        Me.tbx_memtype.Size = New System.Drawing.Size(159, 26)
        Me.tbx_memtype.TabIndex = 81
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(138, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 16)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "ประเภทอายุสมาชิก"
        '
        'lbx_lastrenewdate
        '
        Me.lbx_lastrenewdate.AutoSize = True
        Me.lbx_lastrenewdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbx_lastrenewdate.ForeColor = System.Drawing.Color.Blue
        Me.lbx_lastrenewdate.Location = New System.Drawing.Point(288, 47)
        Me.lbx_lastrenewdate.Name = "lbx_lastrenewdate"
        Me.lbx_lastrenewdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbx_lastrenewdate.Size = New System.Drawing.Size(121, 16)
        Me.lbx_lastrenewdate.TabIndex = 79
        Me.lbx_lastrenewdate.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'lbx_lastrenew
        '
        Me.lbx_lastrenew.AutoSize = True
        Me.lbx_lastrenew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbx_lastrenew.ForeColor = System.Drawing.Color.Navy
        Me.lbx_lastrenew.Location = New System.Drawing.Point(79, 47)
        Me.lbx_lastrenew.Name = "lbx_lastrenew"
        Me.lbx_lastrenew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbx_lastrenew.Size = New System.Drawing.Size(184, 16)
        Me.lbx_lastrenew.TabIndex = 78
        Me.lbx_lastrenew.Text = "วัน/เดือน/ปีที่ต่ออายุครั้งล่าสุด"
        '
        'lb_expired
        '
        Me.lb_expired.AutoSize = True
        Me.lb_expired.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lb_expired.ForeColor = System.Drawing.Color.Blue
        Me.lb_expired.Location = New System.Drawing.Point(287, 72)
        Me.lb_expired.Name = "lb_expired"
        Me.lb_expired.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_expired.Size = New System.Drawing.Size(121, 16)
        Me.lb_expired.TabIndex = 77
        Me.lb_expired.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'lb_regist
        '
        Me.lb_regist.AutoSize = True
        Me.lb_regist.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lb_regist.ForeColor = System.Drawing.Color.Blue
        Me.lb_regist.Location = New System.Drawing.Point(288, 22)
        Me.lb_regist.Name = "lb_regist"
        Me.lb_regist.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_regist.Size = New System.Drawing.Size(121, 16)
        Me.lb_regist.TabIndex = 76
        Me.lb_regist.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(455, 268)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(22, 16)
        Me.Label21.TabIndex = 75
        Me.Label21.Text = "%"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(154, 267)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.TabIndex = 74
        Me.Label22.Text = "ส่วนลดค่าอาหาร"
        '
        'tbx_discount
        '
        Me.tbx_discount.BackColor = System.Drawing.Color.AliceBlue
        Me.tbx_discount.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_discount.Location = New System.Drawing.Point(289, 262)
        Me.tbx_discount.MaxLength = 15
        Me.tbx_discount.Name = "tbx_discount"
        Me.tbx_discount.ReadOnly = True
        Me.tbx_discount.Size = New System.Drawing.Size(159, 26)
        Me.tbx_discount.TabIndex = 73
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(455, 197)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(33, 16)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "บาท"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(455, 132)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(33, 16)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "บาท"
        '
        'dgvMember
        '
        Me.dgvMember.AllowUserToAddRows = False
        Me.dgvMember.AllowUserToDeleteRows = False
        Me.dgvMember.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMember.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MemberType, Me.MemberTypeName, Me.Memtype, Me.AdmitMemberfee, Me.MemberRenew, Me.MemberUpgrade, Me.MemberDuration, Me.BuyRateDiscount})
        Me.dgvMember.Location = New System.Drawing.Point(510, 16)
        Me.dgvMember.Name = "dgvMember"
        Me.dgvMember.ReadOnly = True
        Me.dgvMember.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvMember.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgvMember.Size = New System.Drawing.Size(500, 272)
        Me.dgvMember.TabIndex = 60
        '
        'MemberType
        '
        Me.MemberType.DataPropertyName = "MemberType"
        Me.MemberType.HeaderText = "รหัสประเภทสมาชิก"
        Me.MemberType.Name = "MemberType"
        Me.MemberType.ReadOnly = True
        Me.MemberType.Visible = False
        Me.MemberType.Width = 150
        '
        'MemberTypeName
        '
        Me.MemberTypeName.DataPropertyName = "MemberTypeName"
        Me.MemberTypeName.HeaderText = "ประเภทสมาชิก"
        Me.MemberTypeName.Name = "MemberTypeName"
        Me.MemberTypeName.ReadOnly = True
        Me.MemberTypeName.Width = 180
        '
        'Memtype
        '
        Me.Memtype.HeaderText = "ประเภทอายุสมาชิก"
        Me.Memtype.Name = "Memtype"
        Me.Memtype.ReadOnly = True
        Me.Memtype.Width = 150
        '
        'AdmitMemberfee
        '
        Me.AdmitMemberfee.DataPropertyName = "AdmitMemberfee"
        Me.AdmitMemberfee.HeaderText = "ค่าสมัคร"
        Me.AdmitMemberfee.Name = "AdmitMemberfee"
        Me.AdmitMemberfee.ReadOnly = True
        Me.AdmitMemberfee.Width = 170
        '
        'MemberRenew
        '
        Me.MemberRenew.DataPropertyName = "MemberRenew"
        Me.MemberRenew.HeaderText = "ค่าต่ออายุ"
        Me.MemberRenew.Name = "MemberRenew"
        Me.MemberRenew.ReadOnly = True
        Me.MemberRenew.Width = 170
        '
        'MemberUpgrade
        '
        Me.MemberUpgrade.DataPropertyName = "MemberUpgrade"
        Me.MemberUpgrade.HeaderText = "ค่า upgrade สมาชิก"
        Me.MemberUpgrade.Name = "MemberUpgrade"
        Me.MemberUpgrade.ReadOnly = True
        Me.MemberUpgrade.Width = 170
        '
        'MemberDuration
        '
        Me.MemberDuration.DataPropertyName = "MemberDuration"
        Me.MemberDuration.HeaderText = "ระยะเวลา(ปี)"
        Me.MemberDuration.Name = "MemberDuration"
        Me.MemberDuration.ReadOnly = True
        Me.MemberDuration.Visible = False
        Me.MemberDuration.Width = 150
        '
        'BuyRateDiscount
        '
        Me.BuyRateDiscount.DataPropertyName = "BuyRateDiscount"
        Me.BuyRateDiscount.HeaderText = "ส่วนลดค่าอาหาร (%) "
        Me.BuyRateDiscount.Name = "BuyRateDiscount"
        Me.BuyRateDiscount.ReadOnly = True
        Me.BuyRateDiscount.Width = 200
        '
        'tbx_expired
        '
        Me.tbx_expired.CalendarMonthBackground = System.Drawing.Color.White
        Me.tbx_expired.CalendarTitleForeColor = System.Drawing.Color.White
        Me.tbx_expired.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_expired.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tbx_expired.Location = New System.Drawing.Point(1033, 246)
        Me.tbx_expired.Margin = New System.Windows.Forms.Padding(2)
        Me.tbx_expired.Name = "tbx_expired"
        Me.tbx_expired.Size = New System.Drawing.Size(159, 26)
        Me.tbx_expired.TabIndex = 69
        Me.tbx_expired.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(122, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(139, 16)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "วัน/เดือน/ปีที่หมดอายุ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(192, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 16)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "ค่าต่ออายุ"
        '
        'txtRenew
        '
        Me.txtRenew.BackColor = System.Drawing.Color.AliceBlue
        Me.txtRenew.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRenew.ForeColor = System.Drawing.Color.Black
        Me.txtRenew.Location = New System.Drawing.Point(289, 198)
        Me.txtRenew.MaxLength = 15
        Me.txtRenew.Name = "txtRenew"
        Me.txtRenew.ReadOnly = True
        Me.txtRenew.Size = New System.Drawing.Size(159, 26)
        Me.txtRenew.TabIndex = 66
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(287, 292)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(198, 41)
        Me.lblStatus.TabIndex = 65
        Me.lblStatus.Text = "Label12"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(165, 300)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 16)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "สถานะสมาชิก"
        '
        'txtMem
        '
        Me.txtMem.Location = New System.Drawing.Point(-3, 25)
        Me.txtMem.MaxLength = 15
        Me.txtMem.Name = "txtMem"
        Me.txtMem.ReadOnly = True
        Me.txtMem.Size = New System.Drawing.Size(159, 26)
        Me.txtMem.TabIndex = 63
        Me.txtMem.Visible = False
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.Color.AliceBlue
        Me.txtType.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtType.Location = New System.Drawing.Point(289, 101)
        Me.txtType.MaxLength = 15
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(159, 26)
        Me.txtType.TabIndex = 62
        '
        'txtFee
        '
        Me.txtFee.BackColor = System.Drawing.Color.Black
        Me.txtFee.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtFee.ForeColor = System.Drawing.Color.Lime
        Me.txtFee.Location = New System.Drawing.Point(289, 133)
        Me.txtFee.Multiline = True
        Me.txtFee.Name = "txtFee"
        Me.txtFee.ReadOnly = True
        Me.txtFee.Size = New System.Drawing.Size(157, 59)
        Me.txtFee.TabIndex = 58
        Me.txtFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(201, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "ค่าสมัคร"
        '
        'txtPeriod
        '
        Me.txtPeriod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPeriod.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPeriod.Location = New System.Drawing.Point(1033, 175)
        Me.txtPeriod.MaxLength = 15
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.ReadOnly = True
        Me.txtPeriod.Size = New System.Drawing.Size(159, 26)
        Me.txtPeriod.TabIndex = 51
        Me.txtPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPeriod.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(1033, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(117, 19)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "ประเภทสมาชิก"
        Me.Label1.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(164, 103)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 16)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "ประเภทสมาชิก"
        '
        'txtRegisDay
        '
        Me.txtRegisDay.CalendarMonthBackground = System.Drawing.Color.White
        Me.txtRegisDay.CalendarTitleForeColor = System.Drawing.Color.White
        Me.txtRegisDay.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRegisDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtRegisDay.Location = New System.Drawing.Point(1033, 215)
        Me.txtRegisDay.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRegisDay.Name = "txtRegisDay"
        Me.txtRegisDay.Size = New System.Drawing.Size(159, 26)
        Me.txtRegisDay.TabIndex = 50
        Me.txtRegisDay.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(95, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "วัน/เดือน/ปีที่สมัครครั้งแรก"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.txtID)
        Me.GroupBox3.Controls.Add(Me.txtTel)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtPostcode)
        Me.GroupBox3.Controls.Add(Me.txtTitle)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtProvice)
        Me.GroupBox3.Controls.Add(Me.txtSex)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtAdd)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtCitizen)
        Me.GroupBox3.Controls.Add(Me.txtBirthdate)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.t_picture)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtName)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Green
        Me.GroupBox3.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1010, 320)
        Me.GroupBox3.TabIndex = 86
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ข้อมูลส่วนตัว"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(786, 305)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 13)
        Me.Label35.TabIndex = 86
        Me.Label35.Text = "ต้องเป็นชนิด JPG เท่านั้น"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(785, 289)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 13)
        Me.Label37.TabIndex = 85
        Me.Label37.Text = "ไม่เกิน 160x140 pixel"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(785, 274)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(176, 13)
        Me.Label36.TabIndex = 83
        Me.Label36.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว "
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(789, 238)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox1.TabIndex = 82
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtID.Location = New System.Drawing.Point(289, 13)
        Me.txtID.MaxLength = 15
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(159, 23)
        Me.txtID.TabIndex = 0
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTel.Location = New System.Drawing.Point(287, 285)
        Me.txtTel.MaxLength = 15
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(159, 23)
        Me.txtTel.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(181, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(86, 16)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "รหัสไปรษณีย์"
        '
        'txtPostcode
        '
        Me.txtPostcode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPostcode.Location = New System.Drawing.Point(287, 227)
        Me.txtPostcode.MaxLength = 5
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(159, 23)
        Me.txtPostcode.TabIndex = 9
        '
        'txtTitle
        '
        Me.txtTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTitle.FormattingEnabled = True
        Me.txtTitle.Location = New System.Drawing.Point(288, 70)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(64, 24)
        Me.txtTitle.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(220, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "จังหวัด"
        '
        'txtProvice
        '
        Me.txtProvice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtProvice.Location = New System.Drawing.Point(287, 198)
        Me.txtProvice.MaxLength = 30
        Me.txtProvice.Name = "txtProvice"
        Me.txtProvice.Size = New System.Drawing.Size(159, 23)
        Me.txtProvice.TabIndex = 8
        '
        'txtSex
        '
        Me.txtSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSex.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtSex.FormattingEnabled = True
        Me.txtSex.Items.AddRange(New Object() {"ชาย", "หญิง"})
        Me.txtSex.Location = New System.Drawing.Point(287, 98)
        Me.txtSex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(159, 24)
        Me.txtSex.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(231, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 16)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "ที่อยู่"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(494, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(24, 16)
        Me.Label29.TabIndex = 74
        Me.Label29.Text = "**"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(237, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(31, 16)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "เพศ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(494, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "**"
        '
        'txtAdd
        '
        Me.txtAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtAdd.Location = New System.Drawing.Point(287, 127)
        Me.txtAdd.MaxLength = 200
        Me.txtAdd.Multiline = True
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(369, 65)
        Me.txtAdd.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(154, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(113, 16)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "หมายเลขโทรศัพท์"
        '
        'txtCitizen
        '
        Me.txtCitizen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCitizen.Location = New System.Drawing.Point(288, 42)
        Me.txtCitizen.MaxLength = 13
        Me.txtCitizen.Name = "txtCitizen"
        Me.txtCitizen.Size = New System.Drawing.Size(200, 23)
        Me.txtCitizen.TabIndex = 1
        '
        'txtBirthdate
        '
        Me.txtBirthdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBirthdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtBirthdate.Location = New System.Drawing.Point(287, 257)
        Me.txtBirthdate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBirthdate.Name = "txtBirthdate"
        Me.txtBirthdate.Size = New System.Drawing.Size(159, 23)
        Me.txtBirthdate.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label17.Location = New System.Drawing.Point(166, 260)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(101, 16)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "วัน/เดือน/ปีเกิด"
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = My.Resources.Resources.Preview2
        Me.t_picture.Image = My.Resources.Resources.Preview2
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(746, 13)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(206, 211)
        Me.t_picture.TabIndex = 50
        Me.t_picture.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(104, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(165, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "คำนำหน้าชื่อ/ชื่อ-นามสกุล"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(122, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(146, 16)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "หมายเลขบัตรประชาชน"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(356, 70)
        Me.txtName.MaxLength = 80
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(132, 23)
        Me.txtName.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(877, 227)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 41)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "เลือกรูปภาพ"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(193, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 16)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "รหัสสมาชิก"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmMember1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmMember1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "จัดการสมาชิก"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMember, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_serch As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_add As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Re As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMember As System.Windows.Forms.DataGridView
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRegisDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtProvice As System.Windows.Forms.TextBox
    Friend WithEvents txtSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtBirthdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtMem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtRenew As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbx_expired As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbx_discount As System.Windows.Forms.TextBox
    Friend WithEvents B_up As System.Windows.Forms.ToolStripButton
    Friend WithEvents lb_expired As System.Windows.Forms.Label
    Friend WithEvents lb_regist As System.Windows.Forms.Label
    Friend WithEvents lbx_lastrenewdate As System.Windows.Forms.Label
    Friend WithEvents lbx_lastrenew As System.Windows.Forms.Label
    Friend WithEvents tbx_memtype As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MemberType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberTypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Memtype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdmitMemberfee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberRenew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberUpgrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemberDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyRateDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lb_use As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lb_remain As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lb_limit As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
