Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.signup = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.ไฟลToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ปดโปรแกรมToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.เกยวกบครวToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.เกยวกบครวToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.เกยวกบการรบชำระToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ฐานขอมลToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดPathของฐานขอมลToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.เกยวกบครวToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดเวลาRefreshหนาจอToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.เกยวกบการรบชำระToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ฐานขอมลToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดPathฐานขอมลToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.ไฟลToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ปดโปรแกรมToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button34 = New System.Windows.Forms.Button
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ใชฐานขอมลHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ใชฐานขอมลปจจบนToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.CccToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ปดToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.MToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MReserv_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.Reserv_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.M_MemberTool = New System.Windows.Forms.ToolStripMenuItem
        Me.MemberTool = New System.Windows.Forms.ToolStripMenuItem
        Me.MemberTool2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.expired = New System.Windows.Forms.ToolStripMenuItem
        Me.MUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.Mstrip1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mstrip2 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดจำนวนRecordในหนาToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ฐานขอมลToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดPathของฐานขอมลToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mstrip3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Admin_tools = New System.Windows.Forms.ToolStripMenuItem
        Me.tools2 = New System.Windows.Forms.ToolStripMenuItem
        Me.STool1 = New System.Windows.Forms.ToolStripMenuItem
        Me.STool2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tools3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mtool31 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mtool32 = New System.Windows.Forms.ToolStripMenuItem
        Me.จดการขอมลToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.คยขอมลยอนหลงToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.S1 = New System.Windows.Forms.ToolStripMenuItem
        Me.S2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ไฟลToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'signup
        '
        Me.signup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.signup.ForeColor = System.Drawing.Color.Black
        Me.signup.Image = My.Resources.Resources.user_add
        Me.signup.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.signup.Location = New System.Drawing.Point(101, 286)
        Me.signup.Name = "signup"
        Me.signup.Size = New System.Drawing.Size(200, 67)
        Me.signup.TabIndex = 8
        Me.signup.Text = "สมัคร/ต่ออายุสมาชิก "
        Me.signup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.signup.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Image = My.Resources.Resources.Untitled_21
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(101, 150)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(200, 67)
        Me.Button10.TabIndex = 4
        Me.Button10.Text = "                   เปิดลิ้นชักเก็บเงิน   "
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Image = My.Resources.Resources.money_ofday
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button11.Location = New System.Drawing.Point(307, 218)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(200, 67)
        Me.Button11.TabIndex = 7
        Me.Button11.Text = "                 ระบุเงินตั้งต้นของวัน   "
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Black
        Me.Button13.Image = My.Resources.Resources.deposit
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button13.Location = New System.Drawing.Point(101, 423)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(200, 67)
        Me.Button13.TabIndex = 43
        Me.Button13.Text = "             วางเงินมัดจำ"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Image = My.Resources.Resources.Cash_register_64
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(307, 150)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(200, 67)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "              พิมพ์บิลซ้ำ"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button28.ForeColor = System.Drawing.Color.Red
        Me.Button28.Image = My.Resources.Resources.exit13
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button28.Location = New System.Drawing.Point(750, 560)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(200, 67)
        Me.Button28.TabIndex = 33
        Me.Button28.Text = "                      &ปิดโปรแกรม"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = My.Resources.Resources.HD__Red_
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(544, 560)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(200, 67)
        Me.Button4.TabIndex = 32
        Me.Button4.Text = "                จัดการฐานข้อมูล   "
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.Black
        Me.Button33.Image = My.Resources.Resources.exet
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button33.Location = New System.Drawing.Point(544, 355)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(200, 67)
        Me.Button33.TabIndex = 26
        Me.Button33.Text = "                   จัดการสิทธิ์/   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                   ข้อมูลพนักงาน   "
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Black
        Me.Button31.Image = My.Resources.Resources.sp_64
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button31.Location = New System.Drawing.Point(545, 150)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(200, 67)
        Me.Button31.TabIndex = 20
        Me.Button31.Text = "จัดการข้อมูลกลุ่ม   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "รายการพิเศษ   "
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button32.ForeColor = System.Drawing.Color.Black
        Me.Button32.Image = My.Resources.Resources.Script_Editor
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.Location = New System.Drawing.Point(544, 82)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(200, 67)
        Me.Button32.TabIndex = 18
        Me.Button32.Text = "            จัดการ   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              เรื่องเหตุผลต่างๆ   "
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.Black
        Me.Button23.Image = My.Resources.Resources.Printer_cash
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button23.Location = New System.Drawing.Point(750, 14)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(200, 67)
        Me.Button23.TabIndex = 17
        Me.Button23.Text = "                 จัดการเครื่องพิมพ์/  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    &ลิ้นชักเก็บเงิน/  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      &ใบกำกับภาษี" & "   "
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.Black
        Me.Button24.Image = My.Resources.Resources.Untitled_3
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button24.Location = New System.Drawing.Point(544, 14)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(200, 67)
        Me.Button24.TabIndex = 16
        Me.Button24.Text = "                จัดการแผนผังโต๊ะ   "
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Image = My.Resources.Resources.foodset
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.Location = New System.Drawing.Point(750, 218)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(200, 67)
        Me.Button19.TabIndex = 23
        Me.Button19.Text = "              จัดการรายละเอียด   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "               อาหารชุด   "
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.Black
        Me.Button20.Image = My.Resources.Resources.ingred
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button20.Location = New System.Drawing.Point(750, 150)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(200, 67)
        Me.Button20.TabIndex = 21
        Me.Button20.Text = "                  จัดการ   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      รายการพิเศษ   "
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = My.Resources.Resources.food_64X64
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.Location = New System.Drawing.Point(544, 218)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(200, 67)
        Me.Button15.TabIndex = 22
        Me.Button15.Text = "          จัดการอาหาร   "
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Black
        Me.Button16.Image = My.Resources.Resources.Untitled_1
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button16.Location = New System.Drawing.Point(750, 82)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(200, 67)
        Me.Button16.TabIndex = 19
        Me.Button16.Text = "              จัดการข้อมูล   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                กลุ่มอาหาร   "
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Image = My.Resources.Resources.bill
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(307, 82)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(200, 67)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "ถอยสถานะบิลกลับ"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = My.Resources.Resources.d2
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button8.Location = New System.Drawing.Point(307, 423)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(200, 67)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "        Delivery"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Image = My.Resources.Resources.monitor
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(307, 14)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(200, 67)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "               ครัว"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = My.Resources.Resources.Three_bars_64
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button2.Location = New System.Drawing.Point(101, 82)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 67)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "                 รายงาน"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Image = My.Resources.Resources.Date_and_Time2
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(101, 218)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(200, 67)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "             จองโต๊ะ"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Image = My.Resources.Resources.josef_albers_desktop
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(101, 14)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(200, 67)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "                   แผนผังโต๊ะ"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = My.Resources.Resources.user_edit
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button3.Location = New System.Drawing.Point(750, 355)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(200, 67)
        Me.Button3.TabIndex = 27
        Me.Button3.Text = "จัดการสิทธิ   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ประโยชน์สมาชิก   "
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = My.Resources.Resources.AVX_ICONS_ARCHIVES_FOLDERS64
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(307, 287)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 67)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "ลงบัญชีรายรับ-รายจ่าย"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.melmevik1
        Me.PictureBox1.Location = New System.Drawing.Point(532, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(276, 68)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Black
        Me.Button18.Image = My.Resources.Resources.Home___64
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.Location = New System.Drawing.Point(544, 423)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(200, 67)
        Me.Button18.TabIndex = 28
        Me.Button18.Text = "จัดการข้อมูลร้านค้า"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Image = My.Resources.Resources.Hot_Dog_Car64
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button17.Location = New System.Drawing.Point(750, 423)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(200, 67)
        Me.Button17.TabIndex = 29
        Me.Button17.Text = "จัดการข้อมูล Supplier"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Black
        Me.Button21.Image = My.Resources.Resources.invoice
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button21.Location = New System.Drawing.Point(307, 355)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(200, 67)
        Me.Button21.TabIndex = 11
        Me.Button21.Text = "ออกใบกำกับภาษี  "
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Black
        Me.Button22.Image = My.Resources.Resources.bottle2
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button22.Location = New System.Drawing.Point(101, 355)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(200, 67)
        Me.Button22.TabIndex = 10
        Me.Button22.Text = "รับฝากเหล้า          "
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button22.UseVisualStyleBackColor = True
        '
        'ไฟลToolStripMenuItem1
        '
        Me.ไฟลToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ปดโปรแกรมToolStripMenuItem1})
        Me.ไฟลToolStripMenuItem1.Name = "ไฟลToolStripMenuItem1"
        Me.ไฟลToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.ไฟลToolStripMenuItem1.Text = "ไฟล์"
        '
        'ปดโปรแกรมToolStripMenuItem1
        '
        Me.ปดโปรแกรมToolStripMenuItem1.Name = "ปดโปรแกรมToolStripMenuItem1"
        Me.ปดโปรแกรมToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ปดโปรแกรมToolStripMenuItem1.Text = "ปิดโปรแกรม"
        '
        'กำหนดคาเรมตนของโปรแกรมToolStripMenuItem
        '
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.เกยวกบครวToolStripMenuItem1, Me.เกยวกบครวToolStripMenuItem2, Me.เกยวกบการรบชำระToolStripMenuItem1})
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem.Name = "กำหนดคาเรมตนของโปรแกรมToolStripMenuItem"
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem.Size = New System.Drawing.Size(156, 20)
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem.Text = "กำหนดค่าเริ่มต้นของโปรแกรม"
        '
        'เกยวกบครวToolStripMenuItem1
        '
        Me.เกยวกบครวToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดจำนวนโตะหนาToolStripMenuItem1})
        Me.เกยวกบครวToolStripMenuItem1.Name = "เกยวกบครวToolStripMenuItem1"
        Me.เกยวกบครวToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.เกยวกบครวToolStripMenuItem1.Text = "เกี่ยวกับโต๊ะ"
        '
        'กำหนดจำนวนโตะหนาToolStripMenuItem1
        '
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem1.Name = "กำหนดจำนวนโตะหนาToolStripMenuItem1"
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem1.Text = "กำหนดจำนวนโต๊ะ/หน้า"
        '
        'เกยวกบครวToolStripMenuItem2
        '
        Me.เกยวกบครวToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem})
        Me.เกยวกบครวToolStripMenuItem2.Name = "เกยวกบครวToolStripMenuItem2"
        Me.เกยวกบครวToolStripMenuItem2.Size = New System.Drawing.Size(161, 22)
        Me.เกยวกบครวToolStripMenuItem2.Text = "เกี่ยวกับครัว"
        '
        'กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem
        '
        Me.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem.Name = "กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem"
        Me.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem.Text = "กำหนดช่วงเวลา Refresh หน้าจอครัว"
        '
        'เกยวกบการรบชำระToolStripMenuItem1
        '
        Me.เกยวกบการรบชำระToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem})
        Me.เกยวกบการรบชำระToolStripMenuItem1.Name = "เกยวกบการรบชำระToolStripMenuItem1"
        Me.เกยวกบการรบชำระToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.เกยวกบการรบชำระToolStripMenuItem1.Text = "เกี่ยวกับการรับชำระ"
        '
        'กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem
        '
        Me.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem.Name = "กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem"
        Me.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem.Text = "กำหนดยอดรับชำระขั้นต่ำผ่านบัตรเครดิต"
        '
        'ฐานขอมลToolStripMenuItem1
        '
        Me.ฐานขอมลToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดPathของฐานขอมลToolStripMenuItem})
        Me.ฐานขอมลToolStripMenuItem1.Name = "ฐานขอมลToolStripMenuItem1"
        Me.ฐานขอมลToolStripMenuItem1.Size = New System.Drawing.Size(65, 20)
        Me.ฐานขอมลToolStripMenuItem1.Text = "ฐานข้อมูล"
        '
        'กำหนดPathของฐานขอมลToolStripMenuItem
        '
        Me.กำหนดPathของฐานขอมลToolStripMenuItem.Name = "กำหนดPathของฐานขอมลToolStripMenuItem"
        Me.กำหนดPathของฐานขอมลToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.กำหนดPathของฐานขอมลToolStripMenuItem.Text = "กำหนด Path ของฐานข้อมูล"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.FileToolStripMenuItem.Text = "ไฟล์"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExitToolStripMenuItem.Text = "ปิดโปรแกรม"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem, Me.เกยวกบครวToolStripMenuItem, Me.เกยวกบการรบชำระToolStripMenuItem})
        Me.SettingToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(156, 20)
        Me.SettingToolStripMenuItem.Text = "กำหนดค่าเริ่มต้นของโปรแกรม"
        '
        'TableToolStripMenuItem
        '
        Me.TableToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดจำนวนโตะหนาToolStripMenuItem})
        Me.TableToolStripMenuItem.Name = "TableToolStripMenuItem"
        Me.TableToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.TableToolStripMenuItem.Text = "เกี่ยวกับโต๊ะ"
        '
        'กำหนดจำนวนโตะหนาToolStripMenuItem
        '
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem.Name = "กำหนดจำนวนโตะหนาToolStripMenuItem"
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.กำหนดจำนวนโตะหนาToolStripMenuItem.Text = "กำหนดจำนวนโต๊ะ/หน้า"
        '
        'เกยวกบครวToolStripMenuItem
        '
        Me.เกยวกบครวToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดเวลาRefreshหนาจอToolStripMenuItem})
        Me.เกยวกบครวToolStripMenuItem.Name = "เกยวกบครวToolStripMenuItem"
        Me.เกยวกบครวToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.เกยวกบครวToolStripMenuItem.Text = "เกี่ยวกับครัว"
        '
        'กำหนดเวลาRefreshหนาจอToolStripMenuItem
        '
        Me.กำหนดเวลาRefreshหนาจอToolStripMenuItem.Name = "กำหนดเวลาRefreshหนาจอToolStripMenuItem"
        Me.กำหนดเวลาRefreshหนาจอToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.กำหนดเวลาRefreshหนาจอToolStripMenuItem.Text = "กำหนดเวลา refresh หน้าจอ"
        '
        'เกยวกบการรบชำระToolStripMenuItem
        '
        Me.เกยวกบการรบชำระToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem})
        Me.เกยวกบการรบชำระToolStripMenuItem.Name = "เกยวกบการรบชำระToolStripMenuItem"
        Me.เกยวกบการรบชำระToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.เกยวกบการรบชำระToolStripMenuItem.Text = "เกี่ยวกับการรับชำระ"
        '
        'กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem
        '
        Me.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem.Name = "กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem"
        Me.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem.Text = "กำหนดยอดรับชำระขั้นต่ำสำหรับบัตรเครดิต"
        '
        'ฐานขอมลToolStripMenuItem
        '
        Me.ฐานขอมลToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดPathฐานขอมลToolStripMenuItem})
        Me.ฐานขอมลToolStripMenuItem.Name = "ฐานขอมลToolStripMenuItem"
        Me.ฐานขอมลToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ฐานขอมลToolStripMenuItem.Text = "ฐานข้อมูล"
        '
        'กำหนดPathฐานขอมลToolStripMenuItem
        '
        Me.กำหนดPathฐานขอมลToolStripMenuItem.Name = "กำหนดPathฐานขอมลToolStripMenuItem"
        Me.กำหนดPathฐานขอมลToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.กำหนดPathฐานขอมลToolStripMenuItem.Text = "กำหนด path ฐานข้อมูล"
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button25.Image = My.Resources.Resources.calendar_icon2
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button25.Location = New System.Drawing.Point(544, 286)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(200, 67)
        Me.Button25.TabIndex = 24
        Me.Button25.Text = "               วันที่ระบบ"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.Black
        Me.Button26.Image = My.Resources.Resources.JournE_Touch_Tablet
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button26.Location = New System.Drawing.Point(750, 286)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(200, 67)
        Me.Button26.TabIndex = 25
        Me.Button26.Text = "จัดตำแหน่งปุ่ม   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "บนหน้าจอ   "
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button26.UseVisualStyleBackColor = True
        '
        'ไฟลToolStripMenuItem
        '
        Me.ไฟลToolStripMenuItem.Name = "ไฟลToolStripMenuItem"
        Me.ไฟลToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.ไฟลToolStripMenuItem.Text = "ไฟล์"
        '
        'ปดโปรแกรมToolStripMenuItem
        '
        Me.ปดโปรแกรมToolStripMenuItem.Name = "ปดโปรแกรมToolStripMenuItem"
        Me.ปดโปรแกรมToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ปดโปรแกรมToolStripMenuItem.Text = "ปิดโปรแกรม"
        '
        'Button34
        '
        Me.Button34.Enabled = False
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.Black
        Me.Button34.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button34.Location = New System.Drawing.Point(307, 492)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(200, 67)
        Me.Button34.TabIndex = 13
        Me.Button34.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.ToolStripMenuItem1.Text = "ไฟล์"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuItem2.Text = "ปิดโปรแกรม"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(156, 20)
        Me.ToolStripMenuItem3.Text = "กำหนดค่าเริ่มต้นของโปรแกรม"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem4.Text = "เกี่ยวกับโต๊ะ"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem5.Text = "กำหนดจำนวนโต๊ะ/หน้า"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem6.Text = "เกี่ยวกับครัว"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem7.Text = "กำหนดช่วงเวลา Refresh หน้าจอครัว"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem8.Text = "เกี่ยวกับการรับชำระ"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(255, 22)
        Me.ToolStripMenuItem9.Text = "กำหนดยอดรับชำระขั้นต่ำผ่านบัตรเครดิต"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(65, 20)
        Me.ToolStripMenuItem10.Text = "ฐานข้อมูล"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(253, 22)
        Me.ToolStripMenuItem11.Text = "กำหนด Path ของฐานข้อมูล"
        '
        'เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem
        '
        Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ใชฐานขอมลHistoryToolStripMenuItem, Me.ใชฐานขอมลปจจบนToolStripMenuItem})
        Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem.Name = "เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem"
        Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem.Text = "เปลี่ยนฐานข้อมูลสำหรับการพิมพ์รายงาน"
        '
        'ใชฐานขอมลHistoryToolStripMenuItem
        '
        Me.ใชฐานขอมลHistoryToolStripMenuItem.Name = "ใชฐานขอมลHistoryToolStripMenuItem"
        Me.ใชฐานขอมลHistoryToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ใชฐานขอมลHistoryToolStripMenuItem.Text = "ใช้ฐานข้อมูล History"
        '
        'ใชฐานขอมลปจจบนToolStripMenuItem
        '
        Me.ใชฐานขอมลปจจบนToolStripMenuItem.Name = "ใชฐานขอมลปจจบนToolStripMenuItem"
        Me.ใชฐานขอมลปจจบนToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ใชฐานขอมลปจจบนToolStripMenuItem.Text = "ใช้ฐานข้อมูลปัจจุบัน"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CccToolStripMenuItem, Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1, Me.ฐานขอมลToolStripMenuItem2, Me.ManualUpdateToolStripMenuItem, Me.Admin_tools, Me.จดการขอมลToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1028, 24)
        Me.MenuStrip2.TabIndex = 73
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'CccToolStripMenuItem
        '
        Me.CccToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ปดToolStripMenuItem})
        Me.CccToolStripMenuItem.Name = "CccToolStripMenuItem"
        Me.CccToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.CccToolStripMenuItem.Text = "ไฟล์"
        '
        'ปดToolStripMenuItem
        '
        Me.ปดToolStripMenuItem.Name = "ปดToolStripMenuItem"
        Me.ปดToolStripMenuItem.Size = New System.Drawing.Size(88, 22)
        Me.ปดToolStripMenuItem.Text = "ปิด"
        '
        'กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1
        '
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MToolStripMenuItem3, Me.MToolStripMenuItem2, Me.MReserv_Tool, Me.M_MemberTool, Me.ToolStripMenuItem, Me.MUpdate, Me.กำหนดจำนวนRecordในหนาToolStripMenuItem})
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1.Name = "กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1"
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1.Size = New System.Drawing.Size(156, 20)
        Me.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1.Text = "กำหนดค่าเริ่มต้นของโปรแกรม"
        '
        'MToolStripMenuItem3
        '
        Me.MToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MRefresh})
        Me.MToolStripMenuItem3.Name = "MToolStripMenuItem3"
        Me.MToolStripMenuItem3.Size = New System.Drawing.Size(276, 22)
        Me.MToolStripMenuItem3.Text = "เกี่ยวกับครัว"
        '
        'MRefresh
        '
        Me.MRefresh.Name = "MRefresh"
        Me.MRefresh.Size = New System.Drawing.Size(238, 22)
        Me.MRefresh.Text = "กำหนดช่วงเวลา Refresh หน้าจอครัว"
        '
        'MToolStripMenuItem2
        '
        Me.MToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1})
        Me.MToolStripMenuItem2.Name = "MToolStripMenuItem2"
        Me.MToolStripMenuItem2.Size = New System.Drawing.Size(276, 22)
        Me.MToolStripMenuItem2.Text = "เกี่ยวกับการรับชำระ"
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.Size = New System.Drawing.Size(255, 22)
        Me.MenuItem1.Text = "กำหนดยอดรับชำระขั้นต่ำผ่านบัตรเครดิต"
        '
        'MReserv_Tool
        '
        Me.MReserv_Tool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Reserv_Tool})
        Me.MReserv_Tool.Name = "MReserv_Tool"
        Me.MReserv_Tool.Size = New System.Drawing.Size(276, 22)
        Me.MReserv_Tool.Text = "เกี่ยวกับการจองโต๊ะ"
        '
        'Reserv_Tool
        '
        Me.Reserv_Tool.Name = "Reserv_Tool"
        Me.Reserv_Tool.Size = New System.Drawing.Size(201, 22)
        Me.Reserv_Tool.Text = "กำหนดค่าเริ่มต้นการจองโต๊ะ"
        '
        'M_MemberTool
        '
        Me.M_MemberTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemberTool, Me.MemberTool2})
        Me.M_MemberTool.Name = "M_MemberTool"
        Me.M_MemberTool.Size = New System.Drawing.Size(276, 22)
        Me.M_MemberTool.Text = "เกี่ยวกับระบบสมาชิก"
        '
        'MemberTool
        '
        Me.MemberTool.Name = "MemberTool"
        Me.MemberTool.Size = New System.Drawing.Size(253, 22)
        Me.MemberTool.Text = "กำหนดให้ระบบสร้างหมายเลขสมาชิกให้"
        '
        'MemberTool2
        '
        Me.MemberTool2.Name = "MemberTool2"
        Me.MemberTool2.Size = New System.Drawing.Size(253, 22)
        Me.MemberTool2.Text = "กำหนดผู้ใช้สร้างหมายเลขสมาชิกเอง"
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.expired})
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.ToolStripMenuItem.Text = "เกี่ยวกับการรับฝากเหล้า"
        '
        'expired
        '
        Me.expired.Name = "expired"
        Me.expired.Size = New System.Drawing.Size(217, 22)
        Me.expired.Text = "กำหนดช่วงวันหมดอายุของเหล้า"
        '
        'MUpdate
        '
        Me.MUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mstrip1, Me.Mstrip2})
        Me.MUpdate.Name = "MUpdate"
        Me.MUpdate.Size = New System.Drawing.Size(276, 22)
        Me.MUpdate.Text = "กำหนดการ Update ไฟล์รูปภาพ"
        '
        'Mstrip1
        '
        Me.Mstrip1.Name = "Mstrip1"
        Me.Mstrip1.Size = New System.Drawing.Size(190, 22)
        Me.Mstrip1.Text = "ทุกครั้งที่ Login เข้าใช้งาน"
        '
        'Mstrip2
        '
        Me.Mstrip2.Name = "Mstrip2"
        Me.Mstrip2.Size = New System.Drawing.Size(190, 22)
        Me.Mstrip2.Text = "Manual update"
        '
        'กำหนดจำนวนRecordในหนาToolStripMenuItem
        '
        Me.กำหนดจำนวนRecordในหนาToolStripMenuItem.Name = "กำหนดจำนวนRecordในหนาToolStripMenuItem"
        Me.กำหนดจำนวนRecordในหนาToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.กำหนดจำนวนRecordในหนาToolStripMenuItem.Text = "กำหนดจำนวน Record  ที่แสดงใน Order List"
        '
        'ฐานขอมลToolStripMenuItem2
        '
        Me.ฐานขอมลToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.กำหนดPathของฐานขอมลToolStripMenuItem1, Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem})
        Me.ฐานขอมลToolStripMenuItem2.Name = "ฐานขอมลToolStripMenuItem2"
        Me.ฐานขอมลToolStripMenuItem2.Size = New System.Drawing.Size(65, 20)
        Me.ฐานขอมลToolStripMenuItem2.Text = "ฐานข้อมูล"
        '
        'กำหนดPathของฐานขอมลToolStripMenuItem1
        '
        Me.กำหนดPathของฐานขอมลToolStripMenuItem1.Name = "กำหนดPathของฐานขอมลToolStripMenuItem1"
        Me.กำหนดPathของฐานขอมลToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.กำหนดPathของฐานขอมลToolStripMenuItem1.Text = "กำหนด Path ของฐานข้อมูล"
        '
        'กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem
        '
        Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MHistoryToolStripMenuItem, Me.MToolStripMenuItem})
        Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem.Name = "กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem"
        Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem.Text = "กำหนดฐานข้อมูลในการพิมพ์รายงาน"
        '
        'MHistoryToolStripMenuItem
        '
        Me.MHistoryToolStripMenuItem.Name = "MHistoryToolStripMenuItem"
        Me.MHistoryToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.MHistoryToolStripMenuItem.Text = "ฐานข้อมูล History"
        '
        'MToolStripMenuItem
        '
        Me.MToolStripMenuItem.Name = "MToolStripMenuItem"
        Me.MToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.MToolStripMenuItem.Text = "ฐานข้อมูลปัจจุบัน"
        '
        'ManualUpdateToolStripMenuItem
        '
        Me.ManualUpdateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mstrip3})
        Me.ManualUpdateToolStripMenuItem.Name = "ManualUpdateToolStripMenuItem"
        Me.ManualUpdateToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.ManualUpdateToolStripMenuItem.Text = "Manual Update"
        '
        'Mstrip3
        '
        Me.Mstrip3.Name = "Mstrip3"
        Me.Mstrip3.Size = New System.Drawing.Size(133, 22)
        Me.Mstrip3.Text = "Update Now"
        '
        'Admin_tools
        '
        Me.Admin_tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tools2, Me.tools3})
        Me.Admin_tools.Name = "Admin_tools"
        Me.Admin_tools.Size = New System.Drawing.Size(48, 20)
        Me.Admin_tools.Text = "Admin"
        '
        'tools2
        '
        Me.tools2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STool1, Me.STool2})
        Me.tools2.Name = "tools2"
        Me.tools2.Size = New System.Drawing.Size(253, 22)
        Me.tools2.Text = "เปิด/ปิด โปรแกรมตรวจสอบตั๋วครัวล่าช้า"
        '
        'STool1
        '
        Me.STool1.Name = "STool1"
        Me.STool1.Size = New System.Drawing.Size(92, 22)
        Me.STool1.Text = "ปิด"
        '
        'STool2
        '
        Me.STool2.Name = "STool2"
        Me.STool2.Size = New System.Drawing.Size(92, 22)
        Me.STool2.Text = "เปิด"
        '
        'tools3
        '
        Me.tools3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mtool31, Me.Mtool32})
        Me.tools3.Name = "tools3"
        Me.tools3.Size = New System.Drawing.Size(253, 22)
        Me.tools3.Text = "เปิด/ปิด โปรแกรมพิมพ์ตั๋วเข้าครัว"
        Me.tools3.Visible = False
        '
        'Mtool31
        '
        Me.Mtool31.Name = "Mtool31"
        Me.Mtool31.Size = New System.Drawing.Size(92, 22)
        Me.Mtool31.Text = "ปิด"
        '
        'Mtool32
        '
        Me.Mtool32.Name = "Mtool32"
        Me.Mtool32.Size = New System.Drawing.Size(92, 22)
        Me.Mtool32.Text = "เปิด"
        '
        'จดการขอมลToolStripMenuItem
        '
        Me.จดการขอมลToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.คยขอมลยอนหลงToolStripMenuItem, Me.SM2})
        Me.จดการขอมลToolStripMenuItem.Name = "จดการขอมลToolStripMenuItem"
        Me.จดการขอมลToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.จดการขอมลToolStripMenuItem.Text = "จัดการข้อมูล"
        Me.จดการขอมลToolStripMenuItem.Visible = False
        '
        'คยขอมลยอนหลงToolStripMenuItem
        '
        Me.คยขอมลยอนหลงToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.S1, Me.S2})
        Me.คยขอมลยอนหลงToolStripMenuItem.Name = "คยขอมลยอนหลงToolStripMenuItem"
        Me.คยขอมลยอนหลงToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.คยขอมลยอนหลงToolStripMenuItem.Text = "คีย์ข้อมูลวันที่ย้อนหลัง"
        '
        'S1
        '
        Me.S1.Name = "S1"
        Me.S1.Size = New System.Drawing.Size(155, 22)
        Me.S1.Text = "โดยไม่พิมพ์ตั๋วครัว"
        '
        'S2
        '
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(155, 22)
        Me.S2.Text = "โดยพิมพ์ตั๋วครัว"
        '
        'SM2
        '
        Me.SM2.Name = "SM2"
        Me.SM2.Size = New System.Drawing.Size(174, 22)
        Me.SM2.Text = "คีย์ข้อมูลวันที่ปัจจุบัน"
        '
        'ไฟลToolStripMenuItem2
        '
        Me.ไฟลToolStripMenuItem2.Name = "ไฟลToolStripMenuItem2"
        Me.ไฟลToolStripMenuItem2.Size = New System.Drawing.Size(39, 20)
        Me.ไฟลToolStripMenuItem2.Text = "ไฟล์"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1028, 722)
        Me.Panel2.TabIndex = 75
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.melmevik_logo4
        Me.PictureBox2.Location = New System.Drawing.Point(414, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(110, 132)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 72
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button17)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Controls.Add(Me.Button18)
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.Button33)
        Me.Panel1.Controls.Add(Me.Button25)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Button35)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button19)
        Me.Panel1.Controls.Add(Me.Button22)
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Controls.Add(Me.Button23)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button21)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.signup)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Location = New System.Drawing.Point(112, 131)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1015, 649)
        Me.Panel1.TabIndex = 73
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.Black
        Me.Button27.Image = My.Resources.Resources.Clock64
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button27.Location = New System.Drawing.Point(750, 492)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(200, 67)
        Me.Button27.TabIndex = 31
        Me.Button27.Text = "กำหนดค่าเริ่มต้น  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "การจองโต๊ะ  "
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Black
        Me.Button12.Image = My.Resources.Resources.box_64
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(544, 492)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(200, 67)
        Me.Button12.TabIndex = 30
        Me.Button12.Text = "   จัดการคลังสินค้า"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Enabled = False
        Me.Button29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.Black
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button29.Location = New System.Drawing.Point(307, 560)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(200, 67)
        Me.Button29.TabIndex = 15
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Enabled = False
        Me.Button30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button30.Location = New System.Drawing.Point(101, 560)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(200, 67)
        Me.Button30.TabIndex = 14
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button35.Image = My.Resources.Resources.Icon_move2
        Me.Button35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button35.Location = New System.Drawing.Point(101, 492)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(200, 67)
        Me.Button35.TabIndex = 12
        Me.Button35.Text = "ดูข้อมูลการย้ายโต๊ะ"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button35.UseVisualStyleBackColor = True
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip2
        Me.MinimizeBox = False
        Me.Name = "MainMenu"
        Me.Text = "หน้าจอหลัก"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
