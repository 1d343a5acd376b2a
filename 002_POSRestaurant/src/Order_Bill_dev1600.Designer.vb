Partial Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Order_Bill_dev1600))
        Me.Panel_r = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.TextBox
        Me.dep_tbx1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.debt_tbx1 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_namem = New System.Windows.Forms.TextBox
        Me.txt_idm = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.B_Gif = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.t_disper = New System.Windows.Forms.TextBox
        Me.t_net = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt_Bill = New System.Windows.Forms.Button
        Me.B_Close = New System.Windows.Forms.Button
        Me.B_Cash = New System.Windows.Forms.Button
        Me.t_rtotal = New System.Windows.Forms.TextBox
        Me.t_discash = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.B_Clear = New System.Windows.Forms.Button
        Me.t_table = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_rnet = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.t_rcreditno = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.t_rcreditcash = New System.Windows.Forms.TextBox
        Me.t_rgif = New System.Windows.Forms.TextBox
        Me.t_rcash = New System.Windows.Forms.TextBox
        Me.dep_btn = New System.Windows.Forms.Button
        Me.debt_btn = New System.Windows.Forms.Button
        Me.ordstat_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodsusales_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdiscount_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfnamesp_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordqty_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordprice_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfood_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprom_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel_L = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGrid_bill = New System.Windows.Forms.DataGridView
        Me.Index_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordid_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel_total = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Panel_command = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DataGrid_none = New System.Windows.Forms.DataGridView
        Me.Index_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordid_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfnamesp_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordqty_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordprice_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordstat_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodsusales_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdiscount_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfood_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprom_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.bt_addall_money = New System.Windows.Forms.Button
        Me.bt_add_money = New System.Windows.Forms.Button
        Me.bt_addall_none = New System.Windows.Forms.Button
        Me.bt_add_none = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_total = New System.Windows.Forms.TextBox
        Me.t_discount = New System.Windows.Forms.TextBox
        Me.Panel_r.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel_L.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel_total.SuspendLayout()
        Me.Panel_command.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGrid_none, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_r
        '
        Me.Panel_r.BackColor = System.Drawing.Color.Transparent
        Me.Panel_r.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_r.Controls.Add(Me.Panel6)
        Me.Panel_r.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_r.Location = New System.Drawing.Point(744, 0)
        Me.Panel_r.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_r.Name = "Panel_r"
        Me.Panel_r.Size = New System.Drawing.Size(848, 866)
        Me.Panel_r.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.dep_tbx1)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.debt_tbx1)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.Button5)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.Button8)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.txt_namem)
        Me.Panel6.Controls.Add(Me.txt_idm)
        Me.Panel6.Controls.Add(Me.Button2)
        Me.Panel6.Controls.Add(Me.B_Gif)
        Me.Panel6.Controls.Add(Me.Button1)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.t_disper)
        Me.Panel6.Controls.Add(Me.t_net)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.bt_Bill)
        Me.Panel6.Controls.Add(Me.B_Close)
        Me.Panel6.Controls.Add(Me.B_Cash)
        Me.Panel6.Controls.Add(Me.t_rtotal)
        Me.Panel6.Controls.Add(Me.t_discash)
        Me.Panel6.Controls.Add(Me.Button3)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.B_Clear)
        Me.Panel6.Controls.Add(Me.t_table)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.t_rnet)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.t_rcreditno)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.t_rcreditcash)
        Me.Panel6.Controls.Add(Me.t_rgif)
        Me.Panel6.Controls.Add(Me.t_rcash)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(846, 864)
        Me.Panel6.TabIndex = 32
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(150, 276)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 18)
        Me.Label23.TabIndex = 81
        Me.Label23.Text = "ส่วนลดสมาชิก (%) :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(209, 465)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 18)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "มัดจำรับมา :"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(314, 269)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2)
        Me.Label5.Name = "Label5"
        Me.Label5.ReadOnly = True
        Me.Label5.Size = New System.Drawing.Size(353, 33)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "0"
        Me.Label5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dep_tbx1
        '
        Me.dep_tbx1.BackColor = System.Drawing.Color.AliceBlue
        Me.dep_tbx1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dep_tbx1.ForeColor = System.Drawing.Color.Black
        Me.dep_tbx1.Location = New System.Drawing.Point(315, 466)
        Me.dep_tbx1.Name = "dep_tbx1"
        Me.dep_tbx1.ReadOnly = True
        Me.dep_tbx1.Size = New System.Drawing.Size(354, 26)
        Me.dep_tbx1.TabIndex = 80
        Me.dep_tbx1.Text = "0"
        Me.dep_tbx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(201, 497)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 18)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "หนี้ค้างชำระ :"
        '
        'debt_tbx1
        '
        Me.debt_tbx1.BackColor = System.Drawing.Color.AliceBlue
        Me.debt_tbx1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.debt_tbx1.ForeColor = System.Drawing.Color.Black
        Me.debt_tbx1.Location = New System.Drawing.Point(315, 496)
        Me.debt_tbx1.Name = "debt_tbx1"
        Me.debt_tbx1.ReadOnly = True
        Me.debt_tbx1.Size = New System.Drawing.Size(354, 26)
        Me.debt_tbx1.TabIndex = 78
        Me.debt_tbx1.Text = "0"
        Me.debt_tbx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(314, 179)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(353, 26)
        Me.TextBox3.TabIndex = 76
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(206, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 18)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "ยอดตามบิล :"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.Image = My.Resources.Resources.american_express
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.Location = New System.Drawing.Point(179, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(160, 97)
        Me.Button5.TabIndex = 72
        Me.Button5.Text = "บัตรเครดิต"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button7.Image = My.Resources.Resources.mastercard
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.Location = New System.Drawing.Point(509, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(160, 97)
        Me.Button7.TabIndex = 71
        Me.Button7.Text = "บัตรเครดิต"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button8.Image = My.Resources.Resources.visa
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.Location = New System.Drawing.Point(345, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(160, 97)
        Me.Button8.TabIndex = 70
        Me.Button8.Text = "บัตรเครดิต"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(234, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 18)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "สมาชิก :"
        '
        'txt_namem
        '
        Me.txt_namem.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_namem.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_namem.Location = New System.Drawing.Point(420, 112)
        Me.txt_namem.Name = "txt_namem"
        Me.txt_namem.ReadOnly = True
        Me.txt_namem.Size = New System.Drawing.Size(247, 27)
        Me.txt_namem.TabIndex = 22
        '
        'txt_idm
        '
        Me.txt_idm.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_idm.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_idm.Location = New System.Drawing.Point(314, 112)
        Me.txt_idm.Name = "txt_idm"
        Me.txt_idm.ReadOnly = True
        Me.txt_idm.Size = New System.Drawing.Size(100, 27)
        Me.txt_idm.TabIndex = 21
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.icon_discount2
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(676, 209)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 95)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "ส่วนลดเงินสด"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'B_Gif
        '
        Me.B_Gif.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.B_Gif.Image = My.Resources.Resources.gift
        Me.B_Gif.Location = New System.Drawing.Point(13, 4)
        Me.B_Gif.Name = "B_Gif"
        Me.B_Gif.Size = New System.Drawing.Size(160, 97)
        Me.B_Gif.TabIndex = 33
        Me.B_Gif.Text = "Gift Voucher"
        Me.B_Gif.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = My.Resources.Resources.dis
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(675, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 95)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "ส่วนลด %"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(145, 308)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 29)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "ยอดเงินสุทธิ :"
        '
        't_disper
        '
        Me.t_disper.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_disper.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_disper.ForeColor = System.Drawing.Color.Black
        Me.t_disper.Location = New System.Drawing.Point(314, 209)
        Me.t_disper.Margin = New System.Windows.Forms.Padding(2)
        Me.t_disper.Name = "t_disper"
        Me.t_disper.ReadOnly = True
        Me.t_disper.Size = New System.Drawing.Size(353, 26)
        Me.t_disper.TabIndex = 5
        Me.t_disper.Text = "0"
        Me.t_disper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_net
        '
        Me.t_net.BackColor = System.Drawing.Color.LavenderBlush
        Me.t_net.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_net.Location = New System.Drawing.Point(315, 306)
        Me.t_net.Margin = New System.Windows.Forms.Padding(2)
        Me.t_net.Name = "t_net"
        Me.t_net.ReadOnly = True
        Me.t_net.Size = New System.Drawing.Size(353, 36)
        Me.t_net.TabIndex = 9
        Me.t_net.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(665, 551)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 52)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "เงินทอน"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(192, 242)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "ส่วนลดเงินสด :"
        '
        'bt_Bill
        '
        Me.bt_Bill.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.bt_Bill.Image = My.Resources.Resources.Money_Coin_Icon1
        Me.bt_Bill.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_Bill.Location = New System.Drawing.Point(675, 761)
        Me.bt_Bill.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_Bill.Name = "bt_Bill"
        Me.bt_Bill.Size = New System.Drawing.Size(160, 93)
        Me.bt_Bill.TabIndex = 12
        Me.bt_Bill.Text = "รับชำระ"
        Me.bt_Bill.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Bill.UseVisualStyleBackColor = True
        '
        'B_Close
        '
        Me.B_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.B_Close.Image = My.Resources.Resources.exit_1
        Me.B_Close.Location = New System.Drawing.Point(12, 760)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(125, 93)
        Me.B_Close.TabIndex = 22
        Me.B_Close.Text = "ยกเลิก"
        Me.B_Close.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Close.UseVisualStyleBackColor = True
        '
        'B_Cash
        '
        Me.B_Cash.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.B_Cash.Image = My.Resources.Resources.cash80
        Me.B_Cash.Location = New System.Drawing.Point(675, 4)
        Me.B_Cash.Name = "B_Cash"
        Me.B_Cash.Size = New System.Drawing.Size(160, 97)
        Me.B_Cash.TabIndex = 16
        Me.B_Cash.Text = "เงินสด"
        Me.B_Cash.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.B_Cash.UseVisualStyleBackColor = True
        '
        't_rtotal
        '
        Me.t_rtotal.BackColor = System.Drawing.Color.AliceBlue
        Me.t_rtotal.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rtotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t_rtotal.Location = New System.Drawing.Point(314, 528)
        Me.t_rtotal.Name = "t_rtotal"
        Me.t_rtotal.ReadOnly = True
        Me.t_rtotal.Size = New System.Drawing.Size(355, 26)
        Me.t_rtotal.TabIndex = 28
        Me.t_rtotal.Text = "0"
        Me.t_rtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_discash
        '
        Me.t_discash.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_discash.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_discash.ForeColor = System.Drawing.Color.Black
        Me.t_discash.Location = New System.Drawing.Point(314, 239)
        Me.t_discash.Margin = New System.Windows.Forms.Padding(2)
        Me.t_discash.Name = "t_discash"
        Me.t_discash.ReadOnly = True
        Me.t_discash.Size = New System.Drawing.Size(353, 26)
        Me.t_discash.TabIndex = 7
        Me.t_discash.Text = "0.00"
        Me.t_discash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.Image = My.Resources.Resources.Remove_Male_User_icon
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(676, 309)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 95)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "งดใช้ส่วนลดสมาชิก"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(241, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 25)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "โต๊ะ :"
        '
        'B_Clear
        '
        Me.B_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.B_Clear.Image = My.Resources.Resources.icon_Erase
        Me.B_Clear.Location = New System.Drawing.Point(143, 760)
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(125, 93)
        Me.B_Clear.TabIndex = 29
        Me.B_Clear.Text = "Clear"
        Me.B_Clear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Clear.UseVisualStyleBackColor = True
        '
        't_table
        '
        Me.t_table.BackColor = System.Drawing.Color.LavenderBlush
        Me.t_table.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_table.ForeColor = System.Drawing.Color.Black
        Me.t_table.Location = New System.Drawing.Point(314, 142)
        Me.t_table.Name = "t_table"
        Me.t_table.ReadOnly = True
        Me.t_table.Size = New System.Drawing.Size(353, 33)
        Me.t_table.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(203, 212)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "ส่วนลด(%) :"
        '
        't_rnet
        '
        Me.t_rnet.BackColor = System.Drawing.Color.Black
        Me.t_rnet.Font = New System.Drawing.Font("Tahoma", 84.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rnet.ForeColor = System.Drawing.Color.Yellow
        Me.t_rnet.Location = New System.Drawing.Point(12, 608)
        Me.t_rnet.Name = "t_rnet"
        Me.t_rnet.ReadOnly = True
        Me.t_rnet.Size = New System.Drawing.Size(822, 144)
        Me.t_rnet.TabIndex = 15
        Me.t_rnet.Text = "0"
        Me.t_rnet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(197, 529)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 18)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "เงินรับมารวม :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(142, 377)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(156, 18)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "หมายเลขบัตรเครดิต  :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(147, 407)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(151, 18)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "เงินรับมาบัตรเครดิต  :"
        '
        't_rcreditno
        '
        Me.t_rcreditno.BackColor = System.Drawing.Color.AliceBlue
        Me.t_rcreditno.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcreditno.ForeColor = System.Drawing.Color.Black
        Me.t_rcreditno.Location = New System.Drawing.Point(315, 376)
        Me.t_rcreditno.Name = "t_rcreditno"
        Me.t_rcreditno.ReadOnly = True
        Me.t_rcreditno.Size = New System.Drawing.Size(353, 26)
        Me.t_rcreditno.TabIndex = 20
        Me.t_rcreditno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(199, 347)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 18)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "เงินสดรับมา  :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(125, 437)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(174, 18)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "เงินรับมา gift voucher  :"
        '
        't_rcreditcash
        '
        Me.t_rcreditcash.BackColor = System.Drawing.Color.AliceBlue
        Me.t_rcreditcash.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcreditcash.ForeColor = System.Drawing.Color.Black
        Me.t_rcreditcash.Location = New System.Drawing.Point(315, 406)
        Me.t_rcreditcash.Name = "t_rcreditcash"
        Me.t_rcreditcash.ReadOnly = True
        Me.t_rcreditcash.Size = New System.Drawing.Size(353, 26)
        Me.t_rcreditcash.TabIndex = 25
        Me.t_rcreditcash.Text = "0"
        Me.t_rcreditcash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_rgif
        '
        Me.t_rgif.BackColor = System.Drawing.Color.AliceBlue
        Me.t_rgif.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rgif.ForeColor = System.Drawing.Color.Black
        Me.t_rgif.Location = New System.Drawing.Point(315, 436)
        Me.t_rgif.Name = "t_rgif"
        Me.t_rgif.ReadOnly = True
        Me.t_rgif.Size = New System.Drawing.Size(353, 26)
        Me.t_rgif.TabIndex = 24
        Me.t_rgif.Text = "0"
        Me.t_rgif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_rcash
        '
        Me.t_rcash.BackColor = System.Drawing.Color.AliceBlue
        Me.t_rcash.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcash.ForeColor = System.Drawing.Color.Black
        Me.t_rcash.Location = New System.Drawing.Point(315, 346)
        Me.t_rcash.Name = "t_rcash"
        Me.t_rcash.ReadOnly = True
        Me.t_rcash.Size = New System.Drawing.Size(353, 26)
        Me.t_rcash.TabIndex = 13
        Me.t_rcash.Text = "0"
        Me.t_rcash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dep_btn
        '
        Me.dep_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dep_btn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dep_btn.Image = My.Resources.Resources.deposit
        Me.dep_btn.Location = New System.Drawing.Point(211, 63)
        Me.dep_btn.Name = "dep_btn"
        Me.dep_btn.Size = New System.Drawing.Size(52, 45)
        Me.dep_btn.TabIndex = 74
        Me.dep_btn.Text = "มัดจำ"
        Me.dep_btn.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dep_btn.UseVisualStyleBackColor = True
        Me.dep_btn.Visible = False
        '
        'debt_btn
        '
        Me.debt_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.debt_btn.ForeColor = System.Drawing.Color.Red
        Me.debt_btn.Image = My.Resources.Resources.iconDebt
        Me.debt_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.debt_btn.Location = New System.Drawing.Point(138, 63)
        Me.debt_btn.Name = "debt_btn"
        Me.debt_btn.Size = New System.Drawing.Size(67, 45)
        Me.debt_btn.TabIndex = 73
        Me.debt_btn.Text = "หนี้ค้างชำระ"
        Me.debt_btn.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.debt_btn.UseVisualStyleBackColor = True
        Me.debt_btn.Visible = False
        '
        'ordstat_l
        '
        Me.ordstat_l.HeaderText = "สถานะ"
        Me.ordstat_l.Name = "ordstat_l"
        Me.ordstat_l.ReadOnly = True
        Me.ordstat_l.Visible = False
        '
        'fodsusales_l
        '
        Me.fodsusales_l.HeaderText = "fodsusales"
        Me.fodsusales_l.Name = "fodsusales_l"
        Me.fodsusales_l.ReadOnly = True
        Me.fodsusales_l.Visible = False
        '
        'fdiscount_l
        '
        Me.fdiscount_l.HeaderText = "fdiscount"
        Me.fdiscount_l.Name = "fdiscount_l"
        Me.fdiscount_l.ReadOnly = True
        Me.fdiscount_l.Visible = False
        '
        'ordfnamesp_l
        '
        Me.ordfnamesp_l.FillWeight = 220.0!
        Me.ordfnamesp_l.HeaderText = "รายการ"
        Me.ordfnamesp_l.Name = "ordfnamesp_l"
        Me.ordfnamesp_l.ReadOnly = True
        Me.ordfnamesp_l.Width = 295
        '
        'ordqty_l
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ordqty_l.DefaultCellStyle = DataGridViewCellStyle12
        Me.ordqty_l.HeaderText = "จำนวน"
        Me.ordqty_l.Name = "ordqty_l"
        Me.ordqty_l.ReadOnly = True
        Me.ordqty_l.Width = 80
        '
        'ordprice_l
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ordprice_l.DefaultCellStyle = DataGridViewCellStyle19
        Me.ordprice_l.FillWeight = 120.0!
        Me.ordprice_l.HeaderText = "ราคา"
        Me.ordprice_l.Name = "ordprice_l"
        Me.ordprice_l.ReadOnly = True
        Me.ordprice_l.Width = 110
        '
        'ordfood_l
        '
        Me.ordfood_l.HeaderText = "ordfood"
        Me.ordfood_l.Name = "ordfood_l"
        Me.ordfood_l.ReadOnly = True
        Me.ordfood_l.Visible = False
        '
        'fodprom_l
        '
        Me.fodprom_l.HeaderText = "ส่วนลด%สูงสุด"
        Me.fodprom_l.Name = "fodprom_l"
        Me.fodprom_l.ReadOnly = True
        Me.fodprom_l.Width = 150
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(219, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 25)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "ส่วนที่คิดเงิน"
        '
        'Panel_L
        '
        Me.Panel_L.BackColor = System.Drawing.Color.Transparent
        Me.Panel_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_L.Controls.Add(Me.GroupBox1)
        Me.Panel_L.Controls.Add(Me.Panel_total)
        Me.Panel_L.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_L.Location = New System.Drawing.Point(0, 0)
        Me.Panel_L.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_L.Name = "Panel_L"
        Me.Panel_L.Size = New System.Drawing.Size(744, 866)
        Me.Panel_L.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.DataGrid_bill)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(742, 770)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DataGrid_bill
        '
        Me.DataGrid_bill.AllowUserToAddRows = False
        Me.DataGrid_bill.AllowUserToDeleteRows = False
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DataGrid_bill.BackgroundColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGrid_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Index_l, Me.ordid_l, Me.ordfnamesp_l, Me.ordqty_l, Me.ordprice_l, Me.ordstat_l, Me.fodsusales_l, Me.fdiscount_l, Me.ordfood_l, Me.fodprom_l})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGrid_bill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_bill.Location = New System.Drawing.Point(2, 55)
        Me.DataGrid_bill.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGrid_bill.Name = "DataGrid_bill"
        Me.DataGrid_bill.ReadOnly = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.MediumBlue
        Me.DataGrid_bill.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGrid_bill.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_bill.RowTemplate.Height = 40
        Me.DataGrid_bill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_bill.Size = New System.Drawing.Size(738, 713)
        Me.DataGrid_bill.TabIndex = 0
        '
        'Index_l
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Index_l.DefaultCellStyle = DataGridViewCellStyle24
        Me.Index_l.FillWeight = 70.0!
        Me.Index_l.HeaderText = "ลำดับ"
        Me.Index_l.Name = "Index_l"
        Me.Index_l.ReadOnly = True
        Me.Index_l.Width = 60
        '
        'ordid_l
        '
        Me.ordid_l.HeaderText = "ID"
        Me.ordid_l.Name = "ordid_l"
        Me.ordid_l.ReadOnly = True
        Me.ordid_l.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(2, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(738, 33)
        Me.Panel2.TabIndex = 4
        '
        'Panel_total
        '
        Me.Panel_total.BackColor = System.Drawing.Color.Transparent
        Me.Panel_total.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_total.Controls.Add(Me.Button18)
        Me.Panel_total.Controls.Add(Me.Panel_command)
        Me.Panel_total.Controls.Add(Me.TextBox1)
        Me.Panel_total.Controls.Add(Me.TextBox2)
        Me.Panel_total.Controls.Add(Me.Button4)
        Me.Panel_total.Controls.Add(Me.Button6)
        Me.Panel_total.Controls.Add(Me.dep_btn)
        Me.Panel_total.Controls.Add(Me.Button17)
        Me.Panel_total.Controls.Add(Me.debt_btn)
        Me.Panel_total.Controls.Add(Me.Label13)
        Me.Panel_total.Controls.Add(Me.Label12)
        Me.Panel_total.Controls.Add(Me.Label3)
        Me.Panel_total.Controls.Add(Me.Label1)
        Me.Panel_total.Controls.Add(Me.t_total)
        Me.Panel_total.Controls.Add(Me.t_discount)
        Me.Panel_total.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_total.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel_total.Location = New System.Drawing.Point(0, 770)
        Me.Panel_total.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_total.Name = "Panel_total"
        Me.Panel_total.Size = New System.Drawing.Size(742, 94)
        Me.Panel_total.TabIndex = 1
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Transparent
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = My.Resources.Resources.clear2
        Me.Button18.Location = New System.Drawing.Point(10, 12)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(44, 61)
        Me.Button18.TabIndex = 23
        Me.Button18.Text = "1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Panel_command
        '
        Me.Panel_command.BackColor = System.Drawing.Color.Transparent
        Me.Panel_command.Controls.Add(Me.GroupBox2)
        Me.Panel_command.Controls.Add(Me.bt_addall_money)
        Me.Panel_command.Controls.Add(Me.bt_add_money)
        Me.Panel_command.Controls.Add(Me.bt_addall_none)
        Me.Panel_command.Controls.Add(Me.bt_add_none)
        Me.Panel_command.Location = New System.Drawing.Point(16, 79)
        Me.Panel_command.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_command.Name = "Panel_command"
        Me.Panel_command.Size = New System.Drawing.Size(12, 17)
        Me.Panel_command.TabIndex = 2
        Me.Panel_command.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGrid_none)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(19, 65)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(33, 36)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'DataGrid_none
        '
        Me.DataGrid_none.AllowUserToAddRows = False
        Me.DataGrid_none.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_none.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGrid_none.BackgroundColor = System.Drawing.Color.MistyRose
        Me.DataGrid_none.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_none.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Index_r, Me.ordid_r, Me.ordfnamesp_r, Me.ordqty_r, Me.ordprice_r, Me.ordstat_r, Me.fodsusales_r, Me.fdiscount_r, Me.ordfood_r, Me.fodprom_r})
        Me.DataGrid_none.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_none.Location = New System.Drawing.Point(2, 55)
        Me.DataGrid_none.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGrid_none.Name = "DataGrid_none"
        Me.DataGrid_none.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_none.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_none.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGrid_none.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_none.RowTemplate.Height = 40
        Me.DataGrid_none.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_none.Size = New System.Drawing.Size(29, 0)
        Me.DataGrid_none.TabIndex = 1
        '
        'Index_r
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Index_r.DefaultCellStyle = DataGridViewCellStyle32
        Me.Index_r.FillWeight = 70.0!
        Me.Index_r.HeaderText = "ลำดับ"
        Me.Index_r.Name = "Index_r"
        Me.Index_r.ReadOnly = True
        Me.Index_r.Width = 60
        '
        'ordid_r
        '
        Me.ordid_r.HeaderText = "ID"
        Me.ordid_r.Name = "ordid_r"
        Me.ordid_r.ReadOnly = True
        Me.ordid_r.Visible = False
        '
        'ordfnamesp_r
        '
        Me.ordfnamesp_r.FillWeight = 220.0!
        Me.ordfnamesp_r.HeaderText = "รายการ"
        Me.ordfnamesp_r.Name = "ordfnamesp_r"
        Me.ordfnamesp_r.ReadOnly = True
        Me.ordfnamesp_r.Width = 280
        '
        'ordqty_r
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ordqty_r.DefaultCellStyle = DataGridViewCellStyle8
        Me.ordqty_r.HeaderText = "จำนวน"
        Me.ordqty_r.Name = "ordqty_r"
        Me.ordqty_r.ReadOnly = True
        Me.ordqty_r.Width = 77
        '
        'ordprice_r
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ordprice_r.DefaultCellStyle = DataGridViewCellStyle29
        Me.ordprice_r.FillWeight = 120.0!
        Me.ordprice_r.HeaderText = "ราคา"
        Me.ordprice_r.Name = "ordprice_r"
        Me.ordprice_r.ReadOnly = True
        Me.ordprice_r.Width = 107
        '
        'ordstat_r
        '
        Me.ordstat_r.HeaderText = "สถานะ"
        Me.ordstat_r.Name = "ordstat_r"
        Me.ordstat_r.ReadOnly = True
        Me.ordstat_r.Visible = False
        '
        'fodsusales_r
        '
        Me.fodsusales_r.HeaderText = "fodsusales"
        Me.fodsusales_r.Name = "fodsusales_r"
        Me.fodsusales_r.ReadOnly = True
        Me.fodsusales_r.Visible = False
        '
        'fdiscount_r
        '
        Me.fdiscount_r.HeaderText = "fdiscount"
        Me.fdiscount_r.Name = "fdiscount_r"
        Me.fdiscount_r.ReadOnly = True
        Me.fdiscount_r.Visible = False
        '
        'ordfood_r
        '
        Me.ordfood_r.HeaderText = "ordfood"
        Me.ordfood_r.Name = "ordfood_r"
        Me.ordfood_r.ReadOnly = True
        Me.ordfood_r.Visible = False
        '
        'fodprom_r
        '
        Me.fodprom_r.HeaderText = "fodprom"
        Me.fodprom_r.Name = "fodprom_r"
        Me.fodprom_r.ReadOnly = True
        Me.fodprom_r.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(2, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(29, 33)
        Me.Panel1.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(219, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(176, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ส่วนที่ยังไม่คิดเงิน"
        '
        'bt_addall_money
        '
        Me.bt_addall_money.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt_addall_money.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_addall_money.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_addall_money.Image = My.Resources.Resources.rewind2
        Me.bt_addall_money.Location = New System.Drawing.Point(1, 465)
        Me.bt_addall_money.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_addall_money.Name = "bt_addall_money"
        Me.bt_addall_money.Size = New System.Drawing.Size(67, 69)
        Me.bt_addall_money.TabIndex = 3
        Me.bt_addall_money.UseVisualStyleBackColor = True
        '
        'bt_add_money
        '
        Me.bt_add_money.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt_add_money.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_add_money.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_add_money.Image = My.Resources.Resources.back21
        Me.bt_add_money.Location = New System.Drawing.Point(3, 392)
        Me.bt_add_money.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_add_money.Name = "bt_add_money"
        Me.bt_add_money.Size = New System.Drawing.Size(67, 69)
        Me.bt_add_money.TabIndex = 2
        Me.bt_add_money.UseVisualStyleBackColor = True
        '
        'bt_addall_none
        '
        Me.bt_addall_none.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt_addall_none.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_addall_none.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_addall_none.Image = My.Resources.Resources.fast_forward2
        Me.bt_addall_none.Location = New System.Drawing.Point(2, 240)
        Me.bt_addall_none.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_addall_none.Name = "bt_addall_none"
        Me.bt_addall_none.Size = New System.Drawing.Size(67, 69)
        Me.bt_addall_none.TabIndex = 1
        Me.bt_addall_none.UseVisualStyleBackColor = True
        '
        'bt_add_none
        '
        Me.bt_add_none.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt_add_none.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_add_none.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_add_none.Image = My.Resources.Resources.play
        Me.bt_add_none.Location = New System.Drawing.Point(1, 167)
        Me.bt_add_none.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_add_none.Name = "bt_add_none"
        Me.bt_add_none.Size = New System.Drawing.Size(67, 69)
        Me.bt_add_none.TabIndex = 0
        Me.bt_add_none.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(519, 270)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(30, 27)
        Me.TextBox1.TabIndex = 23
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(519, 237)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(30, 27)
        Me.TextBox2.TabIndex = 24
        Me.TextBox2.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(32, 9)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 19)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "บิลฟรี"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Resources.Arrow2
        Me.Button6.Location = New System.Drawing.Point(473, 15)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 61)
        Me.Button6.TabIndex = 21
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = My.Resources.Resources.Arrow1
        Me.Button17.Location = New System.Drawing.Point(531, 15)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 61)
        Me.Button17.TabIndex = 22
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(429, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 23)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "00000"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(430, 214)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(153, 23)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "หมายเลขสมาชิก"
        Me.Label12.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(394, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "บาท"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(94, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ยอดเงินรวม"
        '
        't_total
        '
        Me.t_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_total.ForeColor = System.Drawing.Color.Black
        Me.t_total.Location = New System.Drawing.Point(209, 25)
        Me.t_total.Margin = New System.Windows.Forms.Padding(2)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.Size = New System.Drawing.Size(181, 30)
        Me.t_total.TabIndex = 0
        Me.t_total.Text = "0"
        Me.t_total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_discount
        '
        Me.t_discount.BackColor = System.Drawing.Color.CornflowerBlue
        Me.t_discount.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_discount.ForeColor = System.Drawing.SystemColors.Menu
        Me.t_discount.Location = New System.Drawing.Point(462, 246)
        Me.t_discount.Margin = New System.Windows.Forms.Padding(2)
        Me.t_discount.Name = "t_discount"
        Me.t_discount.ReadOnly = True
        Me.t_discount.Size = New System.Drawing.Size(52, 30)
        Me.t_discount.TabIndex = 1
        Me.t_discount.Text = "0"
        Me.t_discount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_discount.Visible = False
        '
        'Order_Bill_dev1600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1592, 866)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_r)
        Me.Controls.Add(Me.Panel_L)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Order_Bill_dev1600"
        Me.Text = "พิมพ์บิล"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel_r.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel_L.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid_bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel_total.ResumeLayout(False)
        Me.Panel_total.PerformLayout()
        Me.Panel_command.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGrid_none, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
