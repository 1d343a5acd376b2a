Partial Class frmMember
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.txtT.MaxLength = 30
        Me.txtT.Name = "txtT"
        Me.txtT.Size = New System.Drawing.Size(113, 23)
        Me.txtT.TabIndex = 15
        '
        'txtroad
        '
        Me.txtroad.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroad.Location = New System.Drawing.Point(208, 263)
        Me.txtroad.MaxLength = 30
        Me.txtroad.Name = "txtroad"
        Me.txtroad.Size = New System.Drawing.Size(138, 23)
        Me.txtroad.TabIndex = 14
        '
        'txtA
        '
        Me.txtA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtA.Location = New System.Drawing.Point(650, 261)
        Me.txtA.MaxLength = 30
        Me.txtA.Name = "txtA"
        Me.txtA.Size = New System.Drawing.Size(114, 23)
        Me.txtA.TabIndex = 16
        '
        'txtroom
        '
        Me.txtroom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroom.Location = New System.Drawing.Point(650, 235)
        Me.txtroom.MaxLength = 30
        Me.txtroom.Name = "txtroom"
        Me.txtroom.Size = New System.Drawing.Size(99, 23)
        Me.txtroom.TabIndex = 13
        '
        'txtfloor
        '
        Me.txtfloor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtfloor.Location = New System.Drawing.Point(438, 235)
        Me.txtfloor.MaxLength = 30
        Me.txtfloor.Name = "txtfloor"
        Me.txtfloor.Size = New System.Drawing.Size(112, 23)
        Me.txtfloor.TabIndex = 12
        '
        'txttown
        '
        Me.txttown.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txttown.Location = New System.Drawing.Point(208, 235)
        Me.txttown.MaxLength = 30
        Me.txttown.Name = "txttown"
        Me.txttown.Size = New System.Drawing.Size(187, 23)
        Me.txttown.TabIndex = 11
        '
        'txtsoi
        '
        Me.txtsoi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtsoi.Location = New System.Drawing.Point(439, 206)
        Me.txtsoi.MaxLength = 30
        Me.txtsoi.Name = "txtsoi"
        Me.txtsoi.Size = New System.Drawing.Size(206, 23)
        Me.txtsoi.TabIndex = 10
        '
        'txtmoo
        '
        Me.txtmoo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtmoo.Location = New System.Drawing.Point(334, 206)
        Me.txtmoo.MaxLength = 30
        Me.txtmoo.Name = "txtmoo"
        Me.txtmoo.Size = New System.Drawing.Size(61, 23)
        Me.txtmoo.TabIndex = 9
        '
        'txthome
        '
        Me.txthome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txthome.Location = New System.Drawing.Point(208, 205)
        Me.txthome.MaxLength = 30
        Me.txthome.Name = "txthome"
        Me.txthome.Size = New System.Drawing.Size(83, 23)
        Me.txthome.TabIndex = 8
        '
        'TextBox3
        '
        Me.TextBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox3.FormattingEnabled = True
        Me.TextBox3.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        Me.TextBox3.Location = New System.Drawing.Point(208, 177)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(187, 24)
        Me.TextBox3.TabIndex = 7
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label141.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label141.Location = New System.Drawing.Point(571, 264)
        Me.Label141.Name = "Label141"
        Me.Label141.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label141.Size = New System.Drawing.Size(74, 16)
        Me.Label141.TabIndex = 120
        Me.Label141.Text = "เขต/อำเภอ"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(276, 67)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(205, 23)
        Me.txtName.TabIndex = 3
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtID.Location = New System.Drawing.Point(208, 11)
        Me.txtID.MaxLength = 15
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(273, 23)
        Me.txtID.TabIndex = 0
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTel.Location = New System.Drawing.Point(208, 150)
        Me.txtTel.MaxLength = 15
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(159, 23)
        Me.txtTel.TabIndex = 6
        '
        'txtPostcode
        '
        Me.txtPostcode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPostcode.Location = New System.Drawing.Point(438, 291)
        Me.txtPostcode.MaxLength = 5
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(113, 23)
        Me.txtPostcode.TabIndex = 18
        '
        'txtCitizen
        '
        Me.txtCitizen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCitizen.Location = New System.Drawing.Point(208, 38)
        Me.txtCitizen.MaxLength = 13
        Me.txtCitizen.Name = "txtCitizen"
        Me.txtCitizen.Size = New System.Drawing.Size(273, 23)
        Me.txtCitizen.TabIndex = 1
        '
        'txtProvice
        '
        Me.txtProvice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtProvice.Location = New System.Drawing.Point(208, 291)
        Me.txtProvice.MaxLength = 30
        Me.txtProvice.Name = "txtProvice"
        Me.txtProvice.Size = New System.Drawing.Size(138, 23)
        Me.txtProvice.TabIndex = 17
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label139.Location = New System.Drawing.Point(354, 266)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label139.Size = New System.Drawing.Size(80, 16)
        Me.Label139.TabIndex = 118
        Me.Label139.Text = "แขวง/ตำบล"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label140.Location = New System.Drawing.Point(148, 265)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label140.Size = New System.Drawing.Size(35, 16)
        Me.Label140.TabIndex = 115
        Me.Label140.Text = "ถนน"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(560, 239)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(87, 16)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "หมายเลขห้อง"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label107.Location = New System.Drawing.Point(405, 238)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label107.Size = New System.Drawing.Size(27, 16)
        Me.Label107.TabIndex = 112
        Me.Label107.Text = "ชั้น"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label108.Location = New System.Drawing.Point(69, 239)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label108.Size = New System.Drawing.Size(115, 16)
        Me.Label108.TabIndex = 108
        Me.Label108.Text = "ชื่อหมู่บ้าน/อาคาร"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label109.Location = New System.Drawing.Point(400, 209)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label109.Size = New System.Drawing.Size(35, 16)
        Me.Label109.TabIndex = 107
        Me.Label109.Text = "ซอย"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label110.Location = New System.Drawing.Point(295, 210)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label110.Size = New System.Drawing.Size(35, 16)
        Me.Label110.TabIndex = 106
        Me.Label110.Text = "หมู่ที่"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label111.Location = New System.Drawing.Point(121, 210)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label111.Size = New System.Drawing.Size(63, 16)
        Me.Label111.TabIndex = 104
        Me.Label111.Text = "บ้านเลขที่"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label112.Location = New System.Drawing.Point(82, 181)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(102, 16)
        Me.Label112.TabIndex = 101
        Me.Label112.Text = "ประเภทของที่อยู่"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(487, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 87
        Me.Label13.Text = "**"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(786, 298)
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
        Me.Label37.Location = New System.Drawing.Point(785, 282)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 13)
        Me.Label37.TabIndex = 85
        Me.Label37.Text = "ไม่เกิน 200x200 pixel"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(785, 267)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(176, 13)
        Me.Label36.TabIndex = 83
        Me.Label36.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label24.Location = New System.Drawing.Point(111, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 16)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "รหัสสมาชิก"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(784, 230)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox1.TabIndex = 82
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = My.Resources.Resources.Preview2
        Me.t_picture.Image = My.Resources.Resources.Preview2
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(784, 10)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(206, 211)
        Me.t_picture.TabIndex = 50
        Me.t_picture.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(916, 224)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 41)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "เลือกรูปภาพ"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(487, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(24, 16)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "**"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(487, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(24, 16)
        Me.Label29.TabIndex = 74
        Me.Label29.Text = "**"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(487, 38)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(24, 16)
        Me.Label38.TabIndex = 73
        Me.Label38.Text = "**"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(487, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "**"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(40, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(146, 16)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "หมายเลขบัตรประชาชน"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(20, 70)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(165, 16)
        Me.Label31.TabIndex = 19
        Me.Label31.Text = "คำนำหน้าชื่อ/ชื่อ-นามสกุล"
        '
        'txtBirthdate
        '
        Me.txtBirthdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBirthdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtBirthdate.Location = New System.Drawing.Point(208, 123)
        Me.txtBirthdate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBirthdate.Name = "txtBirthdate"
        Me.txtBirthdate.Size = New System.Drawing.Size(159, 23)
        Me.txtBirthdate.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label33.Location = New System.Drawing.Point(83, 124)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(101, 16)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "วัน/เดือน/ปีเกิด"
        '
        'txtTitle
        '
        Me.txtTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTitle.FormattingEnabled = True
        Me.txtTitle.Location = New System.Drawing.Point(208, 67)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(64, 24)
        Me.txtTitle.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label34.Location = New System.Drawing.Point(71, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(113, 16)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = "หมายเลขโทรศัพท์"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(135, 294)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "จังหวัด"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label39.Location = New System.Drawing.Point(154, 97)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(31, 16)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "เพศ"
        '
        'txtSex
        '
        Me.txtSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSex.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtSex.FormattingEnabled = True
        Me.txtSex.Items.AddRange(New Object() {"ชาย", "หญิง"})
        Me.txtSex.Location = New System.Drawing.Point(208, 95)
        Me.txtSex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSex.MaxLength = 50
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(159, 24)
        Me.txtSex.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(347, 294)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(86, 16)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "รหัสไปรษณีย์"
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Controls.Add(Me.PictureBox3)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.tbx_remark)
        Me.TabPage4.Controls.Add(Me.tbx_email2)
        Me.TabPage4.Controls.Add(Me.tbx_twister)
        Me.TabPage4.Controls.Add(Me.tbx_hi5)
        Me.TabPage4.Controls.Add(Me.tbx_FB)
        Me.TabPage4.Controls.Add(Me.tbx_email1)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1237, 323)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "ข้อมูลทั่วไป"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(591, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "(ระบุได้สูงสุด 500 ตัวอักษร)"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.twister_s
        Me.PictureBox4.Location = New System.Drawing.Point(131, 139)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 33)
        Me.PictureBox4.TabIndex = 47
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.hi5logo_s
        Me.PictureBox3.Location = New System.Drawing.Point(172, 111)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(61, 32)
        Me.PictureBox3.TabIndex = 46
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.facebook_s
        Me.PictureBox2.Location = New System.Drawing.Point(159, 82)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(66, 28)
        Me.PictureBox2.TabIndex = 45
        Me.PictureBox2.TabStop = False
        '
        'tbx_remark
        '
        Me.tbx_remark.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_remark.Location = New System.Drawing.Point(242, 169)
        Me.tbx_remark.MaxLength = 500
        Me.tbx_remark.Multiline = True
        Me.tbx_remark.Name = "tbx_remark"
        Me.tbx_remark.Size = New System.Drawing.Size(338, 122)
        Me.tbx_remark.TabIndex = 43
        '
        'tbx_email2
        '
        Me.tbx_email2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_email2.Location = New System.Drawing.Point(243, 54)
        Me.tbx_email2.MaxLength = 100
        Me.tbx_email2.Name = "tbx_email2"
        Me.tbx_email2.Size = New System.Drawing.Size(217, 23)
        Me.tbx_email2.TabIndex = 41
        '
        'tbx_twister
        '
        Me.tbx_twister.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_twister.Location = New System.Drawing.Point(243, 140)
        Me.tbx_twister.MaxLength = 100
        Me.tbx_twister.Name = "tbx_twister"
        Me.tbx_twister.Size = New System.Drawing.Size(217, 23)
        Me.tbx_twister.TabIndex = 39
        '
        'tbx_hi5
        '
        Me.tbx_hi5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_hi5.Location = New System.Drawing.Point(242, 111)
        Me.tbx_hi5.MaxLength = 100
        Me.tbx_hi5.Name = "tbx_hi5"
        Me.tbx_hi5.Size = New System.Drawing.Size(217, 23)
        Me.tbx_hi5.TabIndex = 37
        '
        'tbx_FB
        '
        Me.tbx_FB.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_FB.Location = New System.Drawing.Point(242, 82)
        Me.tbx_FB.MaxLength = 100
        Me.tbx_FB.Name = "tbx_FB"
        Me.tbx_FB.Size = New System.Drawing.Size(217, 23)
        Me.tbx_FB.TabIndex = 35
        '
        'tbx_email1
        '
        Me.tbx_email1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_email1.Location = New System.Drawing.Point(243, 25)
        Me.tbx_email1.MaxLength = 100
        Me.tbx_email1.Name = "tbx_email1"
        Me.tbx_email1.Size = New System.Drawing.Size(217, 23)
        Me.tbx_email1.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label17.Location = New System.Drawing.Point(156, 172)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(64, 16)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "หมายเหตุ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label16.Location = New System.Drawing.Point(71, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 16)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "อีเมล์ 2 (E-Mail Address)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(71, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "อีเมล์ 1 (E-Mail Address)"
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.Label143)
        Me.TabPage1.Controls.Add(Me.PictureBox10)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.txtDeName)
        Me.TabPage1.Controls.Add(Me.txtDetail)
        Me.TabPage1.Controls.Add(Me.txttel2)
        Me.TabPage1.Controls.Add(Me.txtmobile)
        Me.TabPage1.Controls.Add(Me.txttel1)
        Me.TabPage1.Controls.Add(Me.txtA2)
        Me.TabPage1.Controls.Add(Me.txtT2)
        Me.TabPage1.Controls.Add(Me.txtroad2)
        Me.TabPage1.Controls.Add(Me.txtroom2)
        Me.TabPage1.Controls.Add(Me.txtfloor2)
        Me.TabPage1.Controls.Add(Me.txtsoi2)
        Me.TabPage1.Controls.Add(Me.txttown2)
        Me.TabPage1.Controls.Add(Me.txtmoo2)
        Me.TabPage1.Controls.Add(Me.txthome2)
        Me.TabPage1.Controls.Add(Me.txtPostcode2)
        Me.TabPage1.Controls.Add(Me.txtProvice2)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.cbCheck)
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.Label80)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.Label82)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.Label84)
        Me.TabPage1.Controls.Add(Me.Label85)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.cbxAddtype)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.Label89)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1237, 323)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "ที่อยู่จัดส่ง"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.Red
        Me.Label143.Location = New System.Drawing.Point(588, 260)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(112, 13)
        Me.Label143.TabIndex = 179
        Me.Label143.Text = "(ไม่เกิน 120  ตัวอักษร)"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.food_dev1
        Me.PictureBox10.Location = New System.Drawing.Point(526, 229)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(56, 88)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 178
        Me.PictureBox10.TabStop = False
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Red
        Me.Label106.Location = New System.Drawing.Point(419, 38)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label106.Size = New System.Drawing.Size(24, 16)
        Me.Label106.TabIndex = 177
        Me.Label106.Text = "**"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Red
        Me.Label95.Location = New System.Drawing.Point(103, 38)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label95.Size = New System.Drawing.Size(67, 16)
        Me.Label95.TabIndex = 176
        Me.Label95.Text = "ชื่อที่จัดส่ง"
        '
        'txtDeName
        '
        Me.txtDeName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtDeName.Location = New System.Drawing.Point(184, 35)
        Me.txtDeName.MaxLength = 30
        Me.txtDeName.Name = "txtDeName"
        Me.txtDeName.Size = New System.Drawing.Size(229, 23)
        Me.txtDeName.TabIndex = 1
        '
        'txtDetail
        '
        Me.txtDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtDetail.Location = New System.Drawing.Point(184, 258)
        Me.txtDetail.MaxLength = 120
        Me.txtDetail.Multiline = True
        Me.txtDetail.Name = "txtDetail"
        Me.txtDetail.Size = New System.Drawing.Size(338, 59)
        Me.txtDetail.TabIndex = 17
        '
        'txttel2
        '
        Me.txttel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txttel2.Location = New System.Drawing.Point(341, 201)
        Me.txttel2.MaxLength = 30
        Me.txttel2.Name = "txttel2"
        Me.txttel2.Size = New System.Drawing.Size(71, 23)
        Me.txttel2.TabIndex = 15
        '
        'txtmobile
        '
        Me.txtmobile.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtmobile.Location = New System.Drawing.Point(184, 229)
        Me.txtmobile.MaxLength = 30
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New System.Drawing.Size(229, 23)
        Me.txtmobile.TabIndex = 16
        '
        'txttel1
        '
        Me.txttel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txttel1.Location = New System.Drawing.Point(184, 201)
        Me.txttel1.MaxLength = 30
        Me.txttel1.Name = "txttel1"
        Me.txttel1.Size = New System.Drawing.Size(112, 23)
        Me.txttel1.TabIndex = 14
        '
        'txtA2
        '
        Me.txtA2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtA2.Location = New System.Drawing.Point(696, 146)
        Me.txtA2.MaxLength = 20
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(136, 23)
        Me.txtA2.TabIndex = 11
        '
        'txtT2
        '
        Me.txtT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtT2.Location = New System.Drawing.Point(462, 146)
        Me.txtT2.MaxLength = 20
        Me.txtT2.Name = "txtT2"
        Me.txtT2.Size = New System.Drawing.Size(135, 23)
        Me.txtT2.TabIndex = 10
        '
        'txtroad2
        '
        Me.txtroad2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroad2.Location = New System.Drawing.Point(184, 146)
        Me.txtroad2.MaxLength = 30
        Me.txtroad2.Name = "txtroad2"
        Me.txtroad2.Size = New System.Drawing.Size(183, 23)
        Me.txtroad2.TabIndex = 9
        '
        'txtroom2
        '
        Me.txtroom2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroom2.Location = New System.Drawing.Point(696, 118)
        Me.txtroom2.MaxLength = 10
        Me.txtroom2.Name = "txtroom2"
        Me.txtroom2.Size = New System.Drawing.Size(136, 23)
        Me.txtroom2.TabIndex = 8
        '
        'txtfloor2
        '
        Me.txtfloor2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtfloor2.Location = New System.Drawing.Point(462, 118)
        Me.txtfloor2.MaxLength = 5
        Me.txtfloor2.Name = "txtfloor2"
        Me.txtfloor2.Size = New System.Drawing.Size(135, 23)
        Me.txtfloor2.TabIndex = 7
        '
        'txtsoi2
        '
        Me.txtsoi2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtsoi2.Location = New System.Drawing.Point(462, 90)
        Me.txtsoi2.MaxLength = 30
        Me.txtsoi2.Name = "txtsoi2"
        Me.txtsoi2.Size = New System.Drawing.Size(135, 23)
        Me.txtsoi2.TabIndex = 5
        '
        'txttown2
        '
        Me.txttown2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txttown2.Location = New System.Drawing.Point(184, 118)
        Me.txttown2.MaxLength = 20
        Me.txttown2.Name = "txttown2"
        Me.txttown2.Size = New System.Drawing.Size(229, 23)
        Me.txttown2.TabIndex = 6
        '
        'txtmoo2
        '
        Me.txtmoo2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtmoo2.Location = New System.Drawing.Point(305, 90)
        Me.txtmoo2.MaxLength = 10
        Me.txtmoo2.Name = "txtmoo2"
        Me.txtmoo2.Size = New System.Drawing.Size(108, 23)
        Me.txtmoo2.TabIndex = 4
        '
        'txthome2
        '
        Me.txthome2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txthome2.Location = New System.Drawing.Point(184, 90)
        Me.txthome2.MaxLength = 10
        Me.txthome2.Name = "txthome2"
        Me.txthome2.Size = New System.Drawing.Size(69, 23)
        Me.txthome2.TabIndex = 3
        '
        'txtPostcode2
        '
        Me.txtPostcode2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPostcode2.Location = New System.Drawing.Point(462, 173)
        Me.txtPostcode2.MaxLength = 5
        Me.txtPostcode2.Name = "txtPostcode2"
        Me.txtPostcode2.Size = New System.Drawing.Size(136, 23)
        Me.txtPostcode2.TabIndex = 13
        '
        'txtProvice2
        '
        Me.txtProvice2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtProvice2.Location = New System.Drawing.Point(184, 173)
        Me.txtProvice2.MaxLength = 25
        Me.txtProvice2.Name = "txtProvice2"
        Me.txtProvice2.Size = New System.Drawing.Size(185, 23)
        Me.txtProvice2.TabIndex = 12
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label94.Location = New System.Drawing.Point(28, 259)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(146, 16)
        Me.Label94.TabIndex = 174
        Me.Label94.Text = "คำแนะนำในการเดินทาง"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label93.Location = New System.Drawing.Point(310, 204)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label93.Size = New System.Drawing.Size(25, 16)
        Me.Label93.TabIndex = 172
        Me.Label93.Text = "ต่อ"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label92.Location = New System.Drawing.Point(102, 232)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label92.Size = New System.Drawing.Size(70, 16)
        Me.Label92.TabIndex = 170
        Me.Label92.Text = "เบอร์มือถือ"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label91.Location = New System.Drawing.Point(116, 204)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label91.Size = New System.Drawing.Size(58, 16)
        Me.Label91.TabIndex = 168
        Me.Label91.Text = "เบอร์โทร"
        '
        'cbCheck
        '
        Me.cbCheck.AutoSize = True
        Me.cbCheck.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbCheck.ForeColor = System.Drawing.Color.Red
        Me.cbCheck.Location = New System.Drawing.Point(184, 9)
        Me.cbCheck.Name = "cbCheck"
        Me.cbCheck.Size = New System.Drawing.Size(185, 20)
        Me.cbCheck.TabIndex = 0
        Me.cbCheck.Text = "ใช้ที่อยู่เดียวกับที่อยู่สมาชิก"
        Me.cbCheck.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label79.Location = New System.Drawing.Point(612, 149)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label79.Size = New System.Drawing.Size(74, 16)
        Me.Label79.TabIndex = 165
        Me.Label79.Text = "เขต/อำเภอ"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label80.Location = New System.Drawing.Point(377, 149)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label80.Size = New System.Drawing.Size(80, 16)
        Me.Label80.TabIndex = 163
        Me.Label80.Text = "แขวง/ตำบล"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label81.Location = New System.Drawing.Point(138, 149)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label81.Size = New System.Drawing.Size(35, 16)
        Me.Label81.TabIndex = 160
        Me.Label81.Text = "ถนน"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label82.Location = New System.Drawing.Point(603, 121)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label82.Size = New System.Drawing.Size(87, 16)
        Me.Label82.TabIndex = 158
        Me.Label82.Text = "หมายเลขห้อง"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label83.Location = New System.Drawing.Point(429, 121)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label83.Size = New System.Drawing.Size(27, 16)
        Me.Label83.TabIndex = 157
        Me.Label83.Text = "ชั้น"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label84.Location = New System.Drawing.Point(58, 121)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    End Sub
End Class
