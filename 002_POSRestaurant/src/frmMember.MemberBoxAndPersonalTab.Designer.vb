Partial Class frmMember
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Label84
        '
        Me.Label84.Size = New System.Drawing.Size(115, 16)
        Me.Label84.TabIndex = 153
        Me.Label84.Text = "ชื่อหมู่บ้าน/อาคาร"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label85.Location = New System.Drawing.Point(421, 92)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label85.Size = New System.Drawing.Size(35, 16)
        Me.Label85.TabIndex = 152
        Me.Label85.Text = "ซอย"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label86.Location = New System.Drawing.Point(264, 93)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label86.Size = New System.Drawing.Size(35, 16)
        Me.Label86.TabIndex = 151
        Me.Label86.Text = "หมู่ที่"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label87.Location = New System.Drawing.Point(110, 93)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label87.Size = New System.Drawing.Size(63, 16)
        Me.Label87.TabIndex = 149
        Me.Label87.Text = "บ้านเลขที่"
        '
        'cbxAddtype
        '
        Me.cbxAddtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxAddtype.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbxAddtype.FormattingEnabled = True
        Me.cbxAddtype.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        Me.cbxAddtype.Location = New System.Drawing.Point(184, 62)
        Me.cbxAddtype.Name = "cbxAddtype"
        Me.cbxAddtype.Size = New System.Drawing.Size(229, 24)
        Me.cbxAddtype.TabIndex = 2
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label88.Location = New System.Drawing.Point(369, 176)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label88.Size = New System.Drawing.Size(86, 16)
        Me.Label88.TabIndex = 146
        Me.Label88.Text = "รหัสไปรษณีย์"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label89.Location = New System.Drawing.Point(120, 176)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label89.Size = New System.Drawing.Size(48, 16)
        Me.Label89.TabIndex = 145
        Me.Label89.Text = "จังหวัด"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label90.Location = New System.Drawing.Point(68, 65)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(102, 16)
        Me.Label90.TabIndex = 144
        Me.Label90.Text = "ประเภทของที่อยู่"
        '
        'TabPage8
        '
        Me.TabPage8.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage8.Controls.Add(Me.Label144)
        Me.TabPage8.Controls.Add(Me.Label142)
        Me.TabPage8.Controls.Add(Me.Label105)
        Me.TabPage8.Controls.Add(Me.txtRemark)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1237, 323)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "หมายเหตุเกี่ยวกับรสชาติอาหาร"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.Transparent
        Me.Label144.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.Red
        Me.Label144.Location = New System.Drawing.Point(684, 28)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(112, 13)
        Me.Label144.TabIndex = 180
        Me.Label144.Text = "(ไม่เกิน 500  ตัวอักษร)"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label142.Location = New System.Drawing.Point(6, 26)
        Me.Label142.Name = "Label142"
        Me.Label142.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label142.Size = New System.Drawing.Size(190, 16)
        Me.Label142.TabIndex = 175
        Me.Label142.Text = "หมายเหตุเกี่ยวกับรสชาติอาหาร"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label105.Location = New System.Drawing.Point(24, 21)
        Me.Label105.Name = "Label105"
        Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label105.Size = New System.Drawing.Size(0, 16)
        Me.Label105.TabIndex = 143
        '
        'txtRemark
        '
        Me.txtRemark.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(197, 26)
        Me.txtRemark.MaxLength = 500
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(482, 233)
        Me.txtRemark.TabIndex = 142
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.Button1)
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
        Me.GroupBox2.Controls.Add(Me.txtTypec)
        Me.GroupBox2.Controls.Add(Me.txtFee)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtPeriod)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtRegisDay)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(0, 420)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1245, 346)
        Me.GroupBox2.TabIndex = 87
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ข้อมูลสมาชิก"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(434, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 92
        Me.Button1.Text = "แก้ไข"
        Me.Button1.UseVisualStyleBackColor = True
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
        Me.Panel1.Location = New System.Drawing.Point(552, 6)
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
        Me.PictureBox1.Location = New System.Drawing.Point(43, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(406, 389)
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'tbx_memtype
        '
        Me.tbx_memtype.BackColor = System.Drawing.Color.AliceBlue
        Me.tbx_memtype.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_memtype.Location = New System.Drawing.Point(246, 227)
        Me.tbx_memtype.MaxLength = 50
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
        Me.Label4.Location = New System.Drawing.Point(93, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 16)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "ประเภทอายุสมาชิก"
        '
        'lbx_lastrenewdate
        '
        Me.lbx_lastrenewdate.AutoSize = True
        Me.lbx_lastrenewdate.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbx_lastrenewdate.ForeColor = System.Drawing.Color.Blue
        Me.lbx_lastrenewdate.Location = New System.Drawing.Point(244, 47)
        Me.lbx_lastrenewdate.Name = "lbx_lastrenewdate"
        Me.lbx_lastrenewdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbx_lastrenewdate.Size = New System.Drawing.Size(175, 23)
        Me.lbx_lastrenewdate.TabIndex = 79
        Me.lbx_lastrenewdate.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'lbx_lastrenew
        '
        Me.lbx_lastrenew.AutoSize = True
        Me.lbx_lastrenew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbx_lastrenew.ForeColor = System.Drawing.Color.Navy
        Me.lbx_lastrenew.Location = New System.Drawing.Point(36, 47)
        Me.lbx_lastrenew.Name = "lbx_lastrenew"
        Me.lbx_lastrenew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbx_lastrenew.Size = New System.Drawing.Size(184, 16)
        Me.lbx_lastrenew.TabIndex = 78
        Me.lbx_lastrenew.Text = "วัน/เดือน/ปีที่ต่ออายุครั้งล่าสุด"
        '
        'lb_expired
        '
        Me.lb_expired.AutoSize = True
        Me.lb_expired.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_expired.ForeColor = System.Drawing.Color.Blue
        Me.lb_expired.Location = New System.Drawing.Point(246, 80)
        Me.lb_expired.Name = "lb_expired"
        Me.lb_expired.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_expired.Size = New System.Drawing.Size(175, 23)
        Me.lb_expired.TabIndex = 77
        Me.lb_expired.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'lb_regist
        '
        Me.lb_regist.AutoSize = True
        Me.lb_regist.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_regist.ForeColor = System.Drawing.Color.Blue
        Me.lb_regist.Location = New System.Drawing.Point(243, 16)
        Me.lb_regist.Name = "lb_regist"
        Me.lb_regist.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb_regist.Size = New System.Drawing.Size(175, 23)
        Me.lb_regist.TabIndex = 76
        Me.lb_regist.Text = "วัน/เดือน/ปีที่สมัคร"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(412, 265)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(28, 19)
        Me.Label21.TabIndex = 75
        Me.Label21.Text = "%"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(111, 261)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.TabIndex = 74
        Me.Label22.Text = "ส่วนลดค่าอาหาร"
        '
        'tbx_discount
        '
        Me.tbx_discount.BackColor = System.Drawing.Color.AliceBlue
        Me.tbx_discount.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbx_discount.Location = New System.Drawing.Point(246, 259)
        Me.tbx_discount.MaxLength = 3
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
        Me.Label20.Location = New System.Drawing.Point(411, 192)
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
        Me.Label19.Location = New System.Drawing.Point(412, 143)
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
        Me.dgvMember.Location = New System.Drawing.Point(9, 358)
        Me.dgvMember.Name = "dgvMember"
        Me.dgvMember.ReadOnly = True
        Me.dgvMember.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvMember.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgvMember.Size = New System.Drawing.Size(744, 336)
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
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(77, 80)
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
        Me.Label12.Location = New System.Drawing.Point(145, 196)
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
        Me.txtRenew.Location = New System.Drawing.Point(246, 195)
        Me.txtRenew.MaxLength = 20
        Me.txtRenew.Name = "txtRenew"
        Me.txtRenew.ReadOnly = True
        Me.txtRenew.Size = New System.Drawing.Size(159, 26)
        Me.txtRenew.TabIndex = 66
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(240, 287)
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
        Me.Label10.Location = New System.Drawing.Point(123, 295)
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
        Me.txtMem.Size = New System.Drawing.Size(159, 23)
        Me.txtMem.TabIndex = 63
        Me.txtMem.Visible = False
        '
        'txtTypec
        '
        Me.txtTypec.BackColor = System.Drawing.Color.AliceBlue
        Me.txtTypec.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTypec.Location = New System.Drawing.Point(246, 111)
        Me.txtTypec.MaxLength = 50
        Me.txtTypec.Name = "txtTypec"
        Me.txtTypec.ReadOnly = True
        Me.txtTypec.Size = New System.Drawing.Size(159, 26)
        Me.txtTypec.TabIndex = 62
        '
        'txtFee
        '
        Me.txtFee.BackColor = System.Drawing.Color.Black
        Me.txtFee.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtFee.ForeColor = System.Drawing.Color.Lime
        Me.txtFee.Location = New System.Drawing.Point(246, 143)
        Me.txtFee.MaxLength = 20
        Me.txtFee.Multiline = True
        Me.txtFee.Name = "txtFee"
        Me.txtFee.ReadOnly = True
        Me.txtFee.Size = New System.Drawing.Size(157, 47)
        Me.txtFee.TabIndex = 58
        Me.txtFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(153, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "ค่าสมัคร"
        '
        'txtPeriod
        '
        Me.txtPeriod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPeriod.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPeriod.Location = New System.Drawing.Point(449, 48)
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
        Me.Label15.Location = New System.Drawing.Point(118, 111)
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
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(52, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "วัน/เดือน/ปีที่สมัครครั้งแรก"
        '
        'TabPage2
        '
        Me.TabPage2.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.txtAc)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.txtTc)
        Me.TabPage2.Controls.Add(Me.txtroadc)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.txtroomc)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.txtfloorc)
        Me.TabPage2.Controls.Add(Me.txtsoic)
        Me.TabPage2.Controls.Add(Me.txttownc)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.txtmooc)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txthomec)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.DateTimePicker2)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1264, 342)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "ข้อมูลส่วนตัว"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label48.Location = New System.Drawing.Point(159, 231)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label48.Size = New System.Drawing.Size(74, 16)
        Me.Label48.TabIndex = 106
        Me.Label48.Text = "เขต/อำเภอ"
        '
        'txtAc
        '
        Me.txtAc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtAc.Location = New System.Drawing.Point(245, 228)
        Me.txtAc.MaxLength = 30
        Me.txtAc.Name = "txtAc"
        Me.txtAc.Size = New System.Drawing.Size(183, 23)
        Me.txtAc.TabIndex = 105
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label46.Location = New System.Drawing.Point(438, 204)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label46.Size = New System.Drawing.Size(80, 16)
        Me.Label46.TabIndex = 104
        Me.Label46.Text = "แขวง/ตำบล"
        '
        'txtTc
        '
        Me.txtTc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTc.Location = New System.Drawing.Point(524, 201)
        Me.txtTc.MaxLength = 30
        Me.txtTc.Name = "txtTc"
        Me.txtTc.Size = New System.Drawing.Size(206, 23)
        Me.txtTc.TabIndex = 103
        '
        'txtroadc
        '
        Me.txtroadc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroadc.Location = New System.Drawing.Point(245, 201)
        Me.txtroadc.MaxLength = 30
        Me.txtroadc.Name = "txtroadc"
        Me.txtroadc.Size = New System.Drawing.Size(183, 23)
        Me.txtroadc.TabIndex = 102
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label47.Location = New System.Drawing.Point(199, 204)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label47.Size = New System.Drawing.Size(35, 16)
        Me.Label47.TabIndex = 101
        Me.Label47.Text = "ถนน"
        '
        'txtroomc
        '
        Me.txtroomc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtroomc.Location = New System.Drawing.Point(631, 175)
        Me.txtroomc.MaxLength = 30
        Me.txtroomc.Name = "txtroomc"
        Me.txtroomc.Size = New System.Drawing.Size(99, 23)
        Me.txtroomc.TabIndex = 100
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label44.Location = New System.Drawing.Point(538, 178)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(87, 16)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "หมายเลขห้อง"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label45.Location = New System.Drawing.Point(438, 178)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label45.Size = New System.Drawing.Size(27, 16)
        Me.Label45.TabIndex = 98
        Me.Label45.Text = "ชั้น"
        '
        'txtfloorc
        '
        Me.txtfloorc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtfloorc.Location = New System.Drawing.Point(470, 175)
        Me.txtfloorc.MaxLength = 30
        Me.txtfloorc.Name = "txtfloorc"
        Me.txtfloorc.Size = New System.Drawing.Size(61, 23)
        Me.txtfloorc.TabIndex = 97
        '
        'txtsoic
        '
        Me.txtsoic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtsoic.Location = New System.Drawing.Point(524, 148)
        Me.txtsoic.MaxLength = 30
        Me.txtsoic.Name = "txtsoic"
        Me.txtsoic.Size = New System.Drawing.Size(206, 23)
        Me.txtsoic.TabIndex = 96
        '
        'txttownc
        '
        Me.txttownc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txttownc.Location = New System.Drawing.Point(245, 175)
        Me.txttownc.MaxLength = 30
        Me.txttownc.Name = "txttownc"
        Me.txttownc.Size = New System.Drawing.Size(183, 23)
        Me.txttownc.TabIndex = 95
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label43.Location = New System.Drawing.Point(119, 178)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label43.Size = New System.Drawing.Size(115, 16)
        Me.Label43.TabIndex = 94
        Me.Label43.Text = "ชื่อหมู่บ้าน/อาคาร"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label42.Location = New System.Drawing.Point(470, 151)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label42.Size = New System.Drawing.Size(35, 16)
        Me.Label42.TabIndex = 93
        Me.Label42.Text = "ซอย"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label41.Location = New System.Drawing.Point(349, 151)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(35, 16)
        Me.Label41.TabIndex = 92
        Me.Label41.Text = "หมู่ที่"
        '
        'txtmooc
        '
        Me.txtmooc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtmooc.Location = New System.Drawing.Point(390, 148)
        Me.txtmooc.MaxLength = 30
        Me.txtmooc.Name = "txtmooc"
        Me.txtmooc.Size = New System.Drawing.Size(61, 23)
        Me.txtmooc.TabIndex = 91
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(171, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "บ้านเลขที่"
        '
        'txthomec
        '
        Me.txthomec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txthomec.Location = New System.Drawing.Point(245, 148)
        Me.txthomec.MaxLength = 30
        Me.txthomec.Name = "txthomec"
        Me.txthomec.Size = New System.Drawing.Size(98, 23)
        Me.txthomec.TabIndex = 89
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        Me.ComboBox1.Location = New System.Drawing.Point(245, 120)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(187, 24)
        Me.ComboBox1.TabIndex = 88
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(524, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label49.Size = New System.Drawing.Size(24, 16)
        Me.Label49.TabIndex = 87
        Me.Label49.Text = "**"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(893, 277)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 13)
        Me.Label50.TabIndex = 86
        Me.Label50.Text = "ต้องเป็นชนิด JPG เท่านั้น"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(892, 261)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 13)
        Me.Label51.TabIndex = 85
        Me.Label51.Text = "ไม่เกิน 160x140 pixel"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(892, 246)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(176, 13)
    End Sub

End Class
