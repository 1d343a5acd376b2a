Partial Class frmMember
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.B_serch = New System.Windows.Forms.ToolStripButton
        Me.B_add = New System.Windows.Forms.ToolStripButton
        Me.B_save = New System.Windows.Forms.ToolStripButton
        Me.B_Re = New System.Windows.Forms.ToolStripButton
        Me.B_up = New System.Windows.Forms.ToolStripButton
        Me.B_Cancel = New System.Windows.Forms.ToolStripButton
        Me.B_Clear = New System.Windows.Forms.ToolStripButton
        Me.B_Close = New System.Windows.Forms.ToolStripButton
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtT = New System.Windows.Forms.TextBox
        Me.txtroad = New System.Windows.Forms.TextBox
        Me.txtA = New System.Windows.Forms.TextBox
        Me.txtroom = New System.Windows.Forms.TextBox
        Me.txtfloor = New System.Windows.Forms.TextBox
        Me.txttown = New System.Windows.Forms.TextBox
        Me.txtsoi = New System.Windows.Forms.TextBox
        Me.txtmoo = New System.Windows.Forms.TextBox
        Me.txthome = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.ComboBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtPostcode = New System.Windows.Forms.TextBox
        Me.txtCitizen = New System.Windows.Forms.TextBox
        Me.txtProvice = New System.Windows.Forms.TextBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.t_picture = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtBirthdate = New System.Windows.Forms.DateTimePicker
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtSex = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.tbx_remark = New System.Windows.Forms.TextBox
        Me.tbx_email2 = New System.Windows.Forms.TextBox
        Me.tbx_twister = New System.Windows.Forms.TextBox
        Me.tbx_hi5 = New System.Windows.Forms.TextBox
        Me.tbx_FB = New System.Windows.Forms.TextBox
        Me.tbx_email1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label143 = New System.Windows.Forms.Label
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.txtDeName = New System.Windows.Forms.TextBox
        Me.txtDetail = New System.Windows.Forms.TextBox
        Me.txttel2 = New System.Windows.Forms.TextBox
        Me.txtmobile = New System.Windows.Forms.TextBox
        Me.txttel1 = New System.Windows.Forms.TextBox
        Me.txtA2 = New System.Windows.Forms.TextBox
        Me.txtT2 = New System.Windows.Forms.TextBox
        Me.txtroad2 = New System.Windows.Forms.TextBox
        Me.txtroom2 = New System.Windows.Forms.TextBox
        Me.txtfloor2 = New System.Windows.Forms.TextBox
        Me.txtsoi2 = New System.Windows.Forms.TextBox
        Me.txttown2 = New System.Windows.Forms.TextBox
        Me.txtmoo2 = New System.Windows.Forms.TextBox
        Me.txthome2 = New System.Windows.Forms.TextBox
        Me.txtPostcode2 = New System.Windows.Forms.TextBox
        Me.txtProvice2 = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.cbCheck = New System.Windows.Forms.CheckBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.cbxAddtype = New System.Windows.Forms.ComboBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lb_limit = New System.Windows.Forms.Label
        Me.lb_use = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lb_remain = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tbx_memtype = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbx_lastrenewdate = New System.Windows.Forms.Label
        Me.lbx_lastrenew = New System.Windows.Forms.Label
        Me.lb_expired = New System.Windows.Forms.Label
        Me.lb_regist = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbx_discount = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.dgvMember = New System.Windows.Forms.DataGridView
        Me.MemberType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Memtype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdmitMemberfee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberRenew = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberUpgrade = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemberDuration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BuyRateDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbx_expired = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtRenew = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMem = New System.Windows.Forms.TextBox
        Me.txtTypec = New System.Windows.Forms.TextBox
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPeriod = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtRegisDay = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtAc = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtTc = New System.Windows.Forms.TextBox
        Me.txtroadc = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtroomc = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtfloorc = New System.Windows.Forms.TextBox
        Me.txtsoic = New System.Windows.Forms.TextBox
        Me.txttownc = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtmooc = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txthomec = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label66 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label70 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtRemarkc = New System.Windows.Forms.TextBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMember, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label113.Location = New System.Drawing.Point(438, 204)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label113.Size = New System.Drawing.Size(80, 16)
        Me.Label113.TabIndex = 104
        Me.Label113.Text = "แขวง/ตำบล"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label114.Location = New System.Drawing.Point(199, 204)
        Me.Label114.Name = "Label114"
        Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label114.Size = New System.Drawing.Size(35, 16)
        Me.Label114.TabIndex = 101
        Me.Label114.Text = "ถนน"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label115.Location = New System.Drawing.Point(159, 231)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label115.Size = New System.Drawing.Size(74, 16)
        Me.Label115.TabIndex = 106
        Me.Label115.Text = "เขต/อำเภอ"
        '
        'TextBox36
        '
        Me.TextBox36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(245, 228)
        Me.TextBox36.MaxLength = 30
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(183, 23)
        Me.TextBox36.TabIndex = 105
        '
        'TextBox37
        '
        Me.TextBox37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(524, 201)
        Me.TextBox37.MaxLength = 30
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(206, 23)
        Me.TextBox37.TabIndex = 103
        '
        'TextBox38
        '
        Me.TextBox38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(245, 201)
        Me.TextBox38.MaxLength = 30
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(183, 23)
        Me.TextBox38.TabIndex = 102
        '
        'TextBox39
        '
        Me.TextBox39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(631, 175)
        Me.TextBox39.MaxLength = 30
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(99, 23)
        Me.TextBox39.TabIndex = 100
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label116.Location = New System.Drawing.Point(538, 178)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label116.Size = New System.Drawing.Size(87, 16)
        Me.Label116.TabIndex = 99
        Me.Label116.Text = "หมายเลขห้อง"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label117.Location = New System.Drawing.Point(438, 178)
        Me.Label117.Name = "Label117"
        Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label117.Size = New System.Drawing.Size(27, 16)
        Me.Label117.TabIndex = 98
        Me.Label117.Text = "ชั้น"
        '
        'TextBox40
        '
        Me.TextBox40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(470, 175)
        Me.TextBox40.MaxLength = 30
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(61, 23)
        Me.TextBox40.TabIndex = 97
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(524, 148)
        Me.TextBox41.MaxLength = 30
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(206, 23)
        Me.TextBox41.TabIndex = 96
        '
        'TextBox42
        '
        Me.TextBox42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(245, 175)
        Me.TextBox42.MaxLength = 30
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(183, 23)
        Me.TextBox42.TabIndex = 95
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label118.Location = New System.Drawing.Point(119, 178)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label118.Size = New System.Drawing.Size(115, 16)
        Me.Label118.TabIndex = 94
        Me.Label118.Text = "ชื่อหมู่บ้าน/อาคาร"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label119.Location = New System.Drawing.Point(470, 151)
        Me.Label119.Name = "Label119"
        Me.Label119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label119.Size = New System.Drawing.Size(35, 16)
        Me.Label119.TabIndex = 93
        Me.Label119.Text = "ซอย"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label120.Location = New System.Drawing.Point(349, 151)
        Me.Label120.Name = "Label120"
        Me.Label120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label120.Size = New System.Drawing.Size(35, 16)
        Me.Label120.TabIndex = 92
        Me.Label120.Text = "หมู่ที่"
        '
        'TextBox43
        '
        Me.TextBox43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(390, 148)
        Me.TextBox43.MaxLength = 30
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(61, 23)
        Me.TextBox43.TabIndex = 91
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label121.Location = New System.Drawing.Point(171, 151)
        Me.Label121.Name = "Label121"
        Me.Label121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label121.Size = New System.Drawing.Size(63, 16)
        Me.Label121.TabIndex = 90
        Me.Label121.Text = "บ้านเลขที่"
        '
        'TextBox44
        '
        Me.TextBox44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(245, 148)
        Me.TextBox44.MaxLength = 30
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(98, 23)
        Me.TextBox44.TabIndex = 89
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        Me.ComboBox6.Location = New System.Drawing.Point(245, 120)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(187, 24)
        Me.ComboBox6.TabIndex = 88
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Red
        Me.Label122.Location = New System.Drawing.Point(524, 22)
        Me.Label122.Name = "Label122"
        Me.Label122.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label122.Size = New System.Drawing.Size(24, 16)
        Me.Label122.TabIndex = 87
        Me.Label122.Text = "**"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label123.Location = New System.Drawing.Point(893, 277)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(120, 13)
        Me.Label123.TabIndex = 86
        Me.Label123.Text = "ต้องเป็นชนิด JPG เท่านั้น"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label124.Location = New System.Drawing.Point(892, 261)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(108, 13)
        Me.Label124.TabIndex = 85
        Me.Label124.Text = "ไม่เกิน 160x140 pixel"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label125.Location = New System.Drawing.Point(892, 246)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(176, 13)
        Me.Label125.TabIndex = 83
        Me.Label125.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว "
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label126.Location = New System.Drawing.Point(144, 10)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(75, 16)
        Me.Label126.TabIndex = 17
        Me.Label126.Text = "รหัสสมาชิก"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox4.Location = New System.Drawing.Point(1104, 166)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox4.TabIndex = 82
        Me.CheckBox4.Text = "ไม่ใส่รูป"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(1102, 192)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 41)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = "เลือกรูปภาพ"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TextBox45
        '
        Me.TextBox45.AcceptsReturn = True
        Me.TextBox45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(313, 63)
        Me.TextBox45.MaxLength = 100
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(205, 23)
        Me.TextBox45.TabIndex = 3
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Red
        Me.Label127.Location = New System.Drawing.Point(524, 70)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label127.Size = New System.Drawing.Size(24, 16)
        Me.Label127.TabIndex = 74
        Me.Label127.Text = "**"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Red
        Me.Label128.Location = New System.Drawing.Point(524, 70)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label128.Size = New System.Drawing.Size(24, 16)
        Me.Label128.TabIndex = 74
        Me.Label128.Text = "**"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Red
        Me.Label129.Location = New System.Drawing.Point(524, 46)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label129.Size = New System.Drawing.Size(24, 16)
        Me.Label129.TabIndex = 73
        Me.Label129.Text = "**"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Red
        Me.Label130.Location = New System.Drawing.Point(524, 46)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label130.Size = New System.Drawing.Size(24, 16)
        Me.Label130.TabIndex = 73
        Me.Label130.Text = "**"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.Red
        Me.Label131.Location = New System.Drawing.Point(89, 37)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(146, 16)
        Me.Label131.TabIndex = 47
        Me.Label131.Text = "หมายเลขบัตรประชาชน"
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox46.Enabled = False
        Me.TextBox46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(245, 7)
        Me.TextBox46.MaxLength = 15
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(273, 23)
        Me.TextBox46.TabIndex = 0
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.Red
        Me.Label132.Location = New System.Drawing.Point(69, 66)
        Me.Label132.Name = "Label132"
        Me.Label132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label132.Size = New System.Drawing.Size(165, 16)
        Me.Label132.TabIndex = 19
        Me.Label132.Text = "คำนำหน้าชื่อ/ชื่อ-นามสกุล"
        '
        'TextBox47
        '
        Me.TextBox47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(245, 312)
        Me.TextBox47.MaxLength = 15
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(159, 23)
        Me.TextBox47.TabIndex = 11
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(245, 284)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(2)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(159, 23)
        Me.DateTimePicker1.TabIndex = 10
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label133.Location = New System.Drawing.Point(117, 287)
        Me.Label133.Name = "Label133"
        Me.Label133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label133.Size = New System.Drawing.Size(101, 16)
        Me.Label133.TabIndex = 49
        Me.Label133.Text = "วัน/เดือน/ปีเกิด"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label134.Location = New System.Drawing.Point(489, 260)
        Me.Label134.Name = "Label134"
        Me.Label134.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label134.Size = New System.Drawing.Size(86, 16)
        Me.Label134.TabIndex = 38
        Me.Label134.Text = "รหัสไปรษณีย์"
        '
        'TextBox48
        '
        Me.TextBox48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(582, 257)
        Me.TextBox48.MaxLength = 5
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(136, 23)
        Me.TextBox48.TabIndex = 9
        '
        'TextBox49
        '
        Me.TextBox49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(245, 34)
        Me.TextBox49.MaxLength = 13
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(273, 23)
        Me.TextBox49.TabIndex = 1
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(245, 63)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBox7.MaxLength = 50
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(64, 24)
        Me.ComboBox7.TabIndex = 2
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label135.Location = New System.Drawing.Point(105, 316)
        Me.Label135.Name = "Label135"
        Me.Label135.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label135.Size = New System.Drawing.Size(113, 16)
        Me.Label135.TabIndex = 32
        Me.Label135.Text = "หมายเลขโทรศัพท์"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label136.Location = New System.Drawing.Point(171, 259)
        Me.Label136.Name = "Label136"
        Me.Label136.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label136.Size = New System.Drawing.Size(48, 16)
        Me.Label136.TabIndex = 36
        Me.Label136.Text = "จังหวัด"
        '
        'TextBox50
        '
        Me.TextBox50.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(245, 256)
        Me.TextBox50.MaxLength = 30
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(229, 23)
        Me.TextBox50.TabIndex = 8
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label137.Location = New System.Drawing.Point(191, 92)
        Me.Label137.Name = "Label137"
        Me.Label137.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label137.Size = New System.Drawing.Size(31, 16)
        Me.Label137.TabIndex = 44
        Me.Label137.Text = "เพศ"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label138.Location = New System.Drawing.Point(129, 123)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(102, 16)
        Me.Label138.TabIndex = 34
        Me.Label138.Text = "ประเภทของที่อยู่"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"ชาย", "หญิง"})
        Me.ComboBox8.Location = New System.Drawing.Point(245, 91)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBox8.MaxLength = 50
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(159, 24)
        Me.ComboBox8.TabIndex = 6
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_serch, Me.B_add, Me.B_save, Me.B_Re, Me.B_up, Me.B_Cancel, Me.B_Clear, Me.B_Close})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1245, 71)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'B_serch
        '
        Me.B_serch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_serch.Image = Global.POS_Restaurant.My.Resources.Resources.user_search
        Me.B_serch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_serch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_serch.Name = "B_serch"
        Me.B_serch.Size = New System.Drawing.Size(186, 68)
        Me.B_serch.Text = "ค้นหารายการ (F2)"
        '
        'B_add
        '
        Me.B_add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_add.Image = Global.POS_Restaurant.My.Resources.Resources.user_add
        Me.B_add.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_add.Name = "B_add"
        Me.B_add.Size = New System.Drawing.Size(186, 68)
        Me.B_add.Text = "ฟอร์มสมัครสมาชิก"
        '
        'B_save
        '
        Me.B_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_save.Image = Global.POS_Restaurant.My.Resources.Resources.save1
        Me.B_save.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(98, 68)
        Me.B_save.Text = "บันทึก"
        '
        'B_Re
        '
        Me.B_Re.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Re.Image = Global.POS_Restaurant.My.Resources.Resources.user_edit
        Me.B_Re.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Re.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Re.Name = "B_Re"
        Me.B_Re.Size = New System.Drawing.Size(160, 68)
        Me.B_Re.Text = "ต่ออายุสมาชิก"
        '
        'B_up
        '
        Me.B_up.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_up.Image = Global.POS_Restaurant.My.Resources.Resources.user_remove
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
        Me.B_Cancel.Image = Global.POS_Restaurant.My.Resources.Resources.user_remove
        Me.B_Cancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(158, 68)
        Me.B_Cancel.Text = "ยกเลิกสมาชิก"
        '
        'B_Clear
        '
        Me.B_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Clear.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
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
        Me.B_Close.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.B_Close.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(140, 68)
        Me.B_Close.Text = "ปิดหน้าจอ"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl2.Location = New System.Drawing.Point(0, 71)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1245, 349)
        Me.TabControl2.TabIndex = 87
        '
        'TabPage3
        '
        Me.TabPage3.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back
        Me.TabPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage3.Controls.Add(Me.txtT)
        Me.TabPage3.Controls.Add(Me.txtroad)
        Me.TabPage3.Controls.Add(Me.txtA)
        Me.TabPage3.Controls.Add(Me.txtroom)
        Me.TabPage3.Controls.Add(Me.txtfloor)
        Me.TabPage3.Controls.Add(Me.txttown)
        Me.TabPage3.Controls.Add(Me.txtsoi)
        Me.TabPage3.Controls.Add(Me.txtmoo)
        Me.TabPage3.Controls.Add(Me.txthome)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.Label141)
        Me.TabPage3.Controls.Add(Me.txtName)
        Me.TabPage3.Controls.Add(Me.txtID)
        Me.TabPage3.Controls.Add(Me.txtTel)
        Me.TabPage3.Controls.Add(Me.txtPostcode)
        Me.TabPage3.Controls.Add(Me.txtCitizen)
        Me.TabPage3.Controls.Add(Me.txtProvice)
        Me.TabPage3.Controls.Add(Me.Label139)
        Me.TabPage3.Controls.Add(Me.Label140)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label107)
        Me.TabPage3.Controls.Add(Me.Label108)
        Me.TabPage3.Controls.Add(Me.Label109)
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.TabPage3.Controls.Add(Me.Label111)
        Me.TabPage3.Controls.Add(Me.Label112)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.t_picture)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.txtBirthdate)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.txtTitle)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.txtSex)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1237, 323)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "ข้อมูลส่วนตัว"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtT
        '
        Me.txtT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtT.Location = New System.Drawing.Point(438, 263)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
