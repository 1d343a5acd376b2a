<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageUser1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageUser1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.t_picture = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.t_empid = New System.Windows.Forms.TextBox
        Me.t_tel = New System.Windows.Forms.TextBox
        Me.t_bank_account = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.t_postcode = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.t_title = New System.Windows.Forms.ComboBox
        Me.t_social_security_no = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_job = New System.Windows.Forms.ComboBox
        Me.t_provice = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.t_sex = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_add = New System.Windows.Forms.TextBox
        Me.t_status = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_citizen = New System.Windows.Forms.TextBox
        Me.t_mail = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.t_birthdate = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.t_lname = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.t_fname = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.t_last = New System.Windows.Forms.DateTimePicker
        Me.t_start = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.t_tax = New System.Windows.Forms.ComboBox
        Me.t_salary = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_commission = New System.Windows.Forms.ComboBox
        Me.t_position = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.c_name = New System.Windows.Forms.TextBox
        Me.c_tel = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.c_add = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.c_relation = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label39 = New System.Windows.Forms.Label
        Me.t_password = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.t_dcash = New System.Windows.Forms.TextBox
        Me.t_disPercent = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.t_perrmiss = New System.Windows.Forms.ComboBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.B_Search = New System.Windows.Forms.ToolStripButton
        Me.b_add = New System.Windows.Forms.ToolStripButton
        Me.B_Save = New System.Windows.Forms.ToolStripButton
        Me.b_cancel = New System.Windows.Forms.ToolStripButton
        Me.B_Del = New System.Windows.Forms.ToolStripButton
        Me.B_Exit = New System.Windows.Forms.ToolStripButton
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.t_salary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Jpeg Files(*.jpg)|*.jpg"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1028, 675)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TabControl1)
        Me.GroupBox8.Controls.Add(Me.Panel1)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1022, 655)
        Me.GroupBox8.TabIndex = 56
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(523, 655)
        Me.TabControl1.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.t_picture)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.t_empid)
        Me.TabPage1.Controls.Add(Me.t_tel)
        Me.TabPage1.Controls.Add(Me.t_bank_account)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.t_postcode)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.t_title)
        Me.TabPage1.Controls.Add(Me.t_social_security_no)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.t_job)
        Me.TabPage1.Controls.Add(Me.t_provice)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.t_sex)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.t_add)
        Me.TabPage1.Controls.Add(Me.t_status)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.t_citizen)
        Me.TabPage1.Controls.Add(Me.t_mail)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.t_birthdate)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.t_lname)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.t_fname)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(515, 627)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลทั่วไป"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(335, 518)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 19)
        Me.CheckBox1.TabIndex = 125
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = My.Resources.Resources.gallery_icon2
        Me.t_picture.Image = My.Resources.Resources.gallery_icon2
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(163, 443)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(162, 141)
        Me.t_picture.TabIndex = 123
        Me.t_picture.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label18.Location = New System.Drawing.Point(72, 443)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 16)
        Me.Label18.TabIndex = 124
        Me.Label18.Text = "รูปพนักงาน"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(333, 543)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 41)
        Me.Button2.TabIndex = 122
        Me.Button2.Text = "เลือกรูปภาพ"
        Me.Button2.UseVisualStyleBackColor = False
        '
        't_empid
        '
        Me.t_empid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_empid.Enabled = False
        Me.t_empid.Location = New System.Drawing.Point(163, 9)
        Me.t_empid.MaxLength = 15
        Me.t_empid.Name = "t_empid"
        Me.t_empid.Size = New System.Drawing.Size(159, 21)
        Me.t_empid.TabIndex = 87
        '
        't_tel
        '
        Me.t_tel.Location = New System.Drawing.Point(163, 309)
        Me.t_tel.MaxLength = 15
        Me.t_tel.Name = "t_tel"
        Me.t_tel.Size = New System.Drawing.Size(159, 21)
        Me.t_tel.TabIndex = 98
        '
        't_bank_account
        '
        Me.t_bank_account.Location = New System.Drawing.Point(163, 388)
        Me.t_bank_account.MaxLength = 15
        Me.t_bank_account.Name = "t_bank_account"
        Me.t_bank_account.Size = New System.Drawing.Size(159, 21)
        Me.t_bank_account.TabIndex = 101
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(66, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(86, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "รหัสไปรษณีย์"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label10.Location = New System.Drawing.Point(104, 339)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(46, 16)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "E-Mail"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label33.Location = New System.Drawing.Point(14, 362)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(136, 16)
        Me.Label33.TabIndex = 120
        Me.Label33.Text = "หมายเลขประกันสังคม"
        '
        't_postcode
        '
        Me.t_postcode.Location = New System.Drawing.Point(163, 255)
        Me.t_postcode.MaxLength = 5
        Me.t_postcode.Name = "t_postcode"
        Me.t_postcode.Size = New System.Drawing.Size(159, 21)
        Me.t_postcode.TabIndex = 96
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label34.Location = New System.Drawing.Point(56, 391)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(94, 16)
        Me.Label34.TabIndex = 121
        Me.Label34.Text = "หมายเลขบัญชี"
        '
        't_title
        '
        Me.t_title.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_title.FormattingEnabled = True
        Me.t_title.Items.AddRange(New Object() {"นาย", "นางสาว", "นาง", "คุณ"})
        Me.t_title.Location = New System.Drawing.Point(163, 63)
        Me.t_title.Margin = New System.Windows.Forms.Padding(2)
        Me.t_title.Name = "t_title"
        Me.t_title.Size = New System.Drawing.Size(64, 23)
        Me.t_title.TabIndex = 89
        '
        't_social_security_no
        '
        Me.t_social_security_no.Location = New System.Drawing.Point(163, 362)
        Me.t_social_security_no.MaxLength = 13
        Me.t_social_security_no.Name = "t_social_security_no"
        Me.t_social_security_no.Size = New System.Drawing.Size(159, 21)
        Me.t_social_security_no.TabIndex = 100
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(104, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "จังหวัด"
        '
        't_job
        '
        Me.t_job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_job.FormattingEnabled = True
        Me.t_job.Items.AddRange(New Object() {"ทำงาน", "พักงาน"})
        Me.t_job.Location = New System.Drawing.Point(163, 416)
        Me.t_job.Margin = New System.Windows.Forms.Padding(2)
        Me.t_job.Name = "t_job"
        Me.t_job.Size = New System.Drawing.Size(159, 23)
        Me.t_job.TabIndex = 102
        '
        't_provice
        '
        Me.t_provice.Location = New System.Drawing.Point(163, 227)
        Me.t_provice.MaxLength = 30
        Me.t_provice.Name = "t_provice"
        Me.t_provice.Size = New System.Drawing.Size(159, 21)
        Me.t_provice.TabIndex = 95
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(369, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(24, 16)
        Me.Label30.TabIndex = 119
        Me.Label30.Text = "**"
        '
        't_sex
        '
        Me.t_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_sex.FormattingEnabled = True
        Me.t_sex.Items.AddRange(New Object() {"ชาย", "หญิง"})
        Me.t_sex.Location = New System.Drawing.Point(163, 144)
        Me.t_sex.Margin = New System.Windows.Forms.Padding(2)
        Me.t_sex.Name = "t_sex"
        Me.t_sex.Size = New System.Drawing.Size(159, 23)
        Me.t_sex.TabIndex = 93
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(115, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 16)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "ที่อยู่"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(369, 65)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(24, 16)
        Me.Label29.TabIndex = 118
        Me.Label29.Text = "**"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(121, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(31, 16)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "เพศ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(369, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "**"
        '
        't_add
        '
        Me.t_add.Location = New System.Drawing.Point(163, 172)
        Me.t_add.MaxLength = 200
        Me.t_add.Multiline = True
        Me.t_add.Name = "t_add"
        Me.t_add.Size = New System.Drawing.Size(200, 50)
        Me.t_add.TabIndex = 94
        '
        't_status
        '
        Me.t_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_status.FormattingEnabled = True
        Me.t_status.Items.AddRange(New Object() {"โสด", "สมรส", "หย่า"})
        Me.t_status.Location = New System.Drawing.Point(163, 116)
        Me.t_status.Margin = New System.Windows.Forms.Padding(2)
        Me.t_status.Name = "t_status"
        Me.t_status.Size = New System.Drawing.Size(159, 23)
        Me.t_status.TabIndex = 92
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(39, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(113, 16)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "หมายเลขโทรศัพท์"
        '
        't_citizen
        '
        Me.t_citizen.Location = New System.Drawing.Point(163, 36)
        Me.t_citizen.MaxLength = 13
        Me.t_citizen.Name = "t_citizen"
        Me.t_citizen.Size = New System.Drawing.Size(200, 21)
        Me.t_citizen.TabIndex = 88
        '
        't_mail
        '
        Me.t_mail.Location = New System.Drawing.Point(163, 336)
        Me.t_mail.MaxLength = 30
        Me.t_mail.Name = "t_mail"
        Me.t_mail.Size = New System.Drawing.Size(159, 21)
        Me.t_mail.TabIndex = 99
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label15.Location = New System.Drawing.Point(80, 422)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 16)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "สถานะงาน"
        '
        't_birthdate
        '
        Me.t_birthdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_birthdate.Location = New System.Drawing.Point(163, 282)
        Me.t_birthdate.Margin = New System.Windows.Forms.Padding(2)
        Me.t_birthdate.Name = "t_birthdate"
        Me.t_birthdate.Size = New System.Drawing.Size(159, 21)
        Me.t_birthdate.TabIndex = 97
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(91, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 16)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "นามสกุล"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label17.Location = New System.Drawing.Point(51, 282)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(101, 16)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "วัน/เดือน/ปีเกิด"
        '
        't_lname
        '
        Me.t_lname.Location = New System.Drawing.Point(163, 90)
        Me.t_lname.MaxLength = 50
        Me.t_lname.Name = "t_lname"
        Me.t_lname.Size = New System.Drawing.Size(200, 21)
        Me.t_lname.TabIndex = 91
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(43, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(109, 16)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "คำนำหน้าชื่อ/ชื่อ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(7, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(146, 16)
        Me.Label16.TabIndex = 113
        Me.Label16.Text = "หมายเลขบัตรประชาชน"
        '
        't_fname
        '
        Me.t_fname.AcceptsReturn = True
        Me.t_fname.Location = New System.Drawing.Point(231, 63)
        Me.t_fname.MaxLength = 50
        Me.t_fname.Name = "t_fname"
        Me.t_fname.Size = New System.Drawing.Size(132, 21)
        Me.t_fname.TabIndex = 90
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label19.Location = New System.Drawing.Point(79, 121)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(73, 16)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "สถานะภาพ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(70, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 16)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "รหัสพนักงาน"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(355, 597)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(137, 16)
        Me.Label40.TabIndex = 86
        Me.Label40.Text = "ต้องเป็นชนิด JPG เท่านั้น"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(233, 597)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(125, 16)
        Me.Label41.TabIndex = 85
        Me.Label41.Text = "ไม่เกิน 160x140 pixel"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(37, 597)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(206, 16)
        Me.Label42.TabIndex = 83
        Me.Label42.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว "
        '
        'TabPage2
        '
        Me.TabPage2.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage2.Controls.Add(Me.t_last)
        Me.TabPage2.Controls.Add(Me.t_start)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.t_tax)
        Me.TabPage2.Controls.Add(Me.t_salary)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.t_commission)
        Me.TabPage2.Controls.Add(Me.t_position)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(515, 627)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ข้อมูลการทำงาน"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        't_last
        '
        Me.t_last.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_last.Location = New System.Drawing.Point(167, 65)
        Me.t_last.Name = "t_last"
        Me.t_last.Size = New System.Drawing.Size(218, 21)
        Me.t_last.TabIndex = 100
        '
        't_start
        '
        Me.t_start.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_start.Location = New System.Drawing.Point(168, 40)
        Me.t_start.Name = "t_start"
        Me.t_start.Size = New System.Drawing.Size(217, 21)
        Me.t_start.TabIndex = 99
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label28.Location = New System.Drawing.Point(57, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(105, 16)
        Me.Label28.TabIndex = 98
        Me.Label28.Text = "วันทำงานสุดท้าย"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label27.Location = New System.Drawing.Point(95, 44)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(67, 16)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "วันเริ่มงาน"
        '
        't_tax
        '
        Me.t_tax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_tax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_tax.FormattingEnabled = True
        Me.t_tax.Items.AddRange(New Object() {"Y", "N"})
        Me.t_tax.Location = New System.Drawing.Point(168, 183)
        Me.t_tax.Margin = New System.Windows.Forms.Padding(2)
        Me.t_tax.Name = "t_tax"
        Me.t_tax.Size = New System.Drawing.Size(159, 23)
        Me.t_tax.TabIndex = 92
        '
        't_salary
        '
        Me.t_salary.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_salary.Location = New System.Drawing.Point(168, 127)
        Me.t_salary.Margin = New System.Windows.Forms.Padding(2)
        Me.t_salary.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.t_salary.Name = "t_salary"
        Me.t_salary.Size = New System.Drawing.Size(217, 21)
        Me.t_salary.TabIndex = 90
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(106, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "ตำแหน่ง"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(103, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "เงินเดือน"
        '
        't_commission
        '
        Me.t_commission.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_commission.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_commission.FormattingEnabled = True
        Me.t_commission.Items.AddRange(New Object() {"Y", "N"})
        Me.t_commission.Location = New System.Drawing.Point(168, 154)
        Me.t_commission.Margin = New System.Windows.Forms.Padding(2)
        Me.t_commission.Name = "t_commission"
        Me.t_commission.Size = New System.Drawing.Size(218, 23)
        Me.t_commission.TabIndex = 91
        '
        't_position
        '
        Me.t_position.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_position.FormattingEnabled = True
        Me.t_position.Location = New System.Drawing.Point(168, 95)
        Me.t_position.Margin = New System.Windows.Forms.Padding(2)
        Me.t_position.Name = "t_position"
        Me.t_position.Size = New System.Drawing.Size(218, 23)
        Me.t_position.TabIndex = 89
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(80, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Commission"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(89, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "ยกเว้นภาษี"
        '
        'TabPage3
        '
        Me.TabPage3.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.c_name)
        Me.TabPage3.Controls.Add(Me.c_tel)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.c_add)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.c_relation)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(515, 627)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ข้อมูลผู้ติดต่อ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label21.Location = New System.Drawing.Point(13, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(142, 16)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "ชื่อผู้ที่สามารถติดต่อได้"
        '
        'c_name
        '
        Me.c_name.Location = New System.Drawing.Point(168, 47)
        Me.c_name.MaxLength = 50
        Me.c_name.Name = "c_name"
        Me.c_name.Size = New System.Drawing.Size(304, 21)
        Me.c_name.TabIndex = 22
        '
        'c_tel
        '
        Me.c_tel.Location = New System.Drawing.Point(168, 175)
        Me.c_tel.MaxLength = 15
        Me.c_tel.Name = "c_tel"
        Me.c_tel.Size = New System.Drawing.Size(250, 21)
        Me.c_tel.TabIndex = 25
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label22.Location = New System.Drawing.Point(75, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(82, 16)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "ความสำพันธ์"
        '
        'c_add
        '
        Me.c_add.Location = New System.Drawing.Point(168, 100)
        Me.c_add.MaxLength = 200
        Me.c_add.Multiline = True
        Me.c_add.Name = "c_add"
        Me.c_add.Size = New System.Drawing.Size(304, 69)
        Me.c_add.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label23.Location = New System.Drawing.Point(44, 175)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(113, 16)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "หมายเลขโทรศัพท์"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label20.Location = New System.Drawing.Point(7, 103)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(150, 16)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "ที่อยู่ผู้ที่สามารถติดต่อได้"
        '
        'c_relation
        '
        Me.c_relation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_relation.FormattingEnabled = True
        Me.c_relation.Items.AddRange(New Object() {"พ่อ", "แม่", "พีน้อง", "ญาติ", "คู่สมรส", "เพื่อน", "ไม่ระบุ"})
        Me.c_relation.Location = New System.Drawing.Point(168, 73)
        Me.c_relation.Margin = New System.Windows.Forms.Padding(2)
        Me.c_relation.Name = "c_relation"
        Me.c_relation.Size = New System.Drawing.Size(250, 23)
        Me.c_relation.TabIndex = 23
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.t_password)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.t_dcash)
        Me.TabPage4.Controls.Add(Me.t_disPercent)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(515, 627)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ความปลอดภัย"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label39.Location = New System.Drawing.Point(335, 104)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(33, 16)
        Me.Label39.TabIndex = 77
        Me.Label39.Text = "บาท"
        '
        't_password
        '
        Me.t_password.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_password.Location = New System.Drawing.Point(175, 47)
        Me.t_password.MaxLength = 8
        Me.t_password.Name = "t_password"
        Me.t_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_password.Size = New System.Drawing.Size(154, 21)
        Me.t_password.TabIndex = 26
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label25.Location = New System.Drawing.Point(73, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(86, 16)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "ส่วนลดเงินสด"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label38.Location = New System.Drawing.Point(335, 75)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(68, 16)
        Me.Label38.TabIndex = 76
        Me.Label38.Text = "เปอร์เซ็นต์"
        '
        't_dcash
        '
        Me.t_dcash.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_dcash.Location = New System.Drawing.Point(175, 101)
        Me.t_dcash.MaxLength = 20
        Me.t_dcash.Name = "t_dcash"
        Me.t_dcash.Size = New System.Drawing.Size(154, 21)
        Me.t_dcash.TabIndex = 28
        '
        't_disPercent
        '
        Me.t_disPercent.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_disPercent.Location = New System.Drawing.Point(175, 73)
        Me.t_disPercent.MaxLength = 3
        Me.t_disPercent.Name = "t_disPercent"
        Me.t_disPercent.Size = New System.Drawing.Size(154, 21)
        Me.t_disPercent.TabIndex = 27
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(89, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(71, 16)
        Me.Label26.TabIndex = 68
        Me.Label26.Text = "Password"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label24.Location = New System.Drawing.Point(53, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(109, 16)
        Me.Label24.TabIndex = 65
        Me.Label24.Text = "ส่วนลดเปอร์เซ็นต์"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(335, 50)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 16)
        Me.Label31.TabIndex = 75
        Me.Label31.Text = "** (5-8  ตัวอักษร)"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Controls.Add(Me.t_perrmiss)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(523, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(499, 655)
        Me.Panel1.TabIndex = 84
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label32.Location = New System.Drawing.Point(75, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(77, 16)
        Me.Label32.TabIndex = 77
        Me.Label32.Text = "Permission"
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.SystemColors.Info
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Location = New System.Drawing.Point(3, 30)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(2)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(494, 644)
        Me.TreeView1.TabIndex = 30
        '
        't_perrmiss
        '
        Me.t_perrmiss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_perrmiss.FormattingEnabled = True
        Me.t_perrmiss.Items.AddRange(New Object() {"ชาย", "หญิง"})
        Me.t_perrmiss.Location = New System.Drawing.Point(157, 3)
        Me.t_perrmiss.Margin = New System.Windows.Forms.Padding(2)
        Me.t_perrmiss.Name = "t_perrmiss"
        Me.t_perrmiss.Size = New System.Drawing.Size(270, 23)
        Me.t_perrmiss.TabIndex = 29
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Search, Me.b_add, Me.B_Save, Me.b_cancel, Me.B_Del, Me.B_Exit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 71)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'B_Search
        '
        Me.B_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Search.ForeColor = System.Drawing.Color.Black
        Me.B_Search.Image = My.Resources.Resources.search
        Me.B_Search.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Search.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Search.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Search.Name = "B_Search"
        Me.B_Search.Size = New System.Drawing.Size(148, 68)
        Me.B_Search.Text = "  ค้นหา (F2)"
        '
        'b_add
        '
        Me.b_add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.b_add.ForeColor = System.Drawing.Color.Black
        Me.b_add.Image = My.Resources.Resources.add_user
        Me.b_add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.b_add.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.b_add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.b_add.Name = "b_add"
        Me.b_add.Size = New System.Drawing.Size(178, 68)
        Me.b_add.Text = "เพิ่มพนักงานใหม่ "
        '
        'B_Save
        '
        Me.B_Save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Save.ForeColor = System.Drawing.Color.Black
        Me.B_Save.Image = My.Resources.Resources.save1
        Me.B_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Save.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(138, 68)
        Me.B_Save.Text = "   บันทึก       "
        '
        'b_cancel
        '
        Me.b_cancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.b_cancel.ForeColor = System.Drawing.Color.Black
        Me.b_cancel.Image = My.Resources.Resources.clear2
        Me.b_cancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.b_cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.Size = New System.Drawing.Size(142, 68)
        Me.b_cancel.Text = "Clear หน้าจอ"
        '
        'B_Del
        '
        Me.B_Del.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Del.ForeColor = System.Drawing.Color.Black
        Me.B_Del.Image = My.Resources.Resources.delete_user2
        Me.B_Del.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Del.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Del.Name = "B_Del"
        Me.B_Del.Size = New System.Drawing.Size(144, 68)
        Me.B_Del.Text = "ลบพนักงาน"
        '
        'B_Exit
        '
        Me.B_Exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Exit.Image = My.Resources.Resources.exit13
        Me.B_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Exit.Name = "B_Exit"
        Me.B_Exit.Size = New System.Drawing.Size(140, 68)
        Me.B_Exit.Text = "ปิดหน้าจอ"
        '
        'ManageUser1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "ManageUser1"
        Me.Text = "เพิ่ม แก้ไข ลบ : User Role / User Level"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.t_salary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents t_password As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents t_disPercent As System.Windows.Forms.TextBox
    Friend WithEvents t_dcash As System.Windows.Forms.TextBox
    Friend WithEvents c_relation As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents c_tel As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents c_add As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents c_name As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_Search As System.Windows.Forms.ToolStripButton
    Friend WithEvents b_add As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents b_cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Del As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents B_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_perrmiss As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents t_empid As System.Windows.Forms.TextBox
    Friend WithEvents t_tel As System.Windows.Forms.TextBox
    Friend WithEvents t_bank_account As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents t_postcode As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents t_title As System.Windows.Forms.ComboBox
    Friend WithEvents t_social_security_no As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_job As System.Windows.Forms.ComboBox
    Friend WithEvents t_provice As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents t_sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_add As System.Windows.Forms.TextBox
    Friend WithEvents t_status As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_citizen As System.Windows.Forms.TextBox
    Friend WithEvents t_mail As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents t_birthdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents t_lname As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents t_fname As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents t_last As System.Windows.Forms.DateTimePicker
    Friend WithEvents t_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents t_tax As System.Windows.Forms.ComboBox
    Friend WithEvents t_salary As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_commission As System.Windows.Forms.ComboBox
    Friend WithEvents t_position As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
