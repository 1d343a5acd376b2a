<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting_print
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.C_VatN = New System.Windows.Forms.RadioButton
        Me.C_VatE = New System.Windows.Forms.RadioButton
        Me.C_VatI = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.C_Vat_cal = New System.Windows.Forms.ComboBox
        Me.t_Vatp = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.C_SV_cal = New System.Windows.Forms.ComboBox
        Me.t_Servicep = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.C_SV = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.chk10 = New System.Windows.Forms.CheckBox
        Me.chk9 = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chk4 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.chk7 = New System.Windows.Forms.CheckBox
        Me.chk8 = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chk5 = New System.Windows.Forms.CheckBox
        Me.chk6 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.C_Rec1 = New System.Windows.Forms.CheckBox
        Me.C_Rec3 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.logo2 = New System.Windows.Forms.RadioButton
        Me.logo1 = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.C_rec2 = New System.Windows.Forms.CheckBox
        Me.C_printbill = New System.Windows.Forms.CheckBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.t_Vatp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Servicep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(144, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "พิมพ์บิลเรียกเก็บเงิน"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(166, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "พิมพ์ตั๋วออกครัว"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown1.Location = New System.Drawing.Point(273, 67)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(69, 26)
        Me.NumericUpDown1.TabIndex = 9
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.NumericUpDown2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown2.Location = New System.Drawing.Point(273, 101)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(69, 26)
        Me.NumericUpDown2.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(573, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 299)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "จำนวน Copy"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(355, 140)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Copy"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(194, 243)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(132, 29)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "กำหนดลักษณะของการพิมพ์ตั๋วออกครัว"
        Me.GroupBox3.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton2.Location = New System.Drawing.Point(18, 61)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(128, 22)
        Me.RadioButton2.TabIndex = 20
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton1.Location = New System.Drawing.Point(18, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(128, 22)
        Me.RadioButton1.TabIndex = 19
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(968, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 18)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Copy"
        Me.Label12.Visible = False
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.NumericUpDown5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown5.Location = New System.Drawing.Point(274, 202)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(69, 26)
        Me.NumericUpDown5.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(135, 137)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "ใบเสร็จรับเงินอย่างย่อ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(355, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Copy"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.NumericUpDown4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown4.Location = New System.Drawing.Point(273, 169)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(69, 26)
        Me.NumericUpDown4.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(24, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(245, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "พิมพ์ใบเสร็จรับเงิน/ใบกำกับภาษีแบบเต็ม"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(355, 174)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Copy"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.NumericUpDown3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown3.Location = New System.Drawing.Point(273, 137)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(69, 26)
        Me.NumericUpDown3.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(22, 173)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(245, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "พิมพ์ใบเสร็จรับเงิน/ใบกำกับภาษีอย่างย่อ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(355, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Copy"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(355, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Copy"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.Panel7)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.C_SV_cal)
        Me.GroupBox5.Controls.Add(Me.t_Servicep)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.C_SV)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(573, 367)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(455, 379)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "กำหนดภาษีมูลค่าเพิ่ม"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.C_VatN)
        Me.Panel7.Controls.Add(Me.C_VatE)
        Me.Panel7.Controls.Add(Me.C_VatI)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.C_Vat_cal)
        Me.Panel7.Controls.Add(Me.t_Vatp)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Location = New System.Drawing.Point(20, 23)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(434, 150)
        Me.Panel7.TabIndex = 25
        '
        'C_VatN
        '
        Me.C_VatN.AutoSize = True
        Me.C_VatN.ForeColor = System.Drawing.Color.Navy
        Me.C_VatN.Location = New System.Drawing.Point(7, 1)
        Me.C_VatN.Name = "C_VatN"
        Me.C_VatN.Size = New System.Drawing.Size(58, 20)
        Me.C_VatN.TabIndex = 24
        Me.C_VatN.TabStop = True
        Me.C_VatN.Text = "None"
        Me.C_VatN.UseVisualStyleBackColor = True
        '
        'C_VatE
        '
        Me.C_VatE.AutoSize = True
        Me.C_VatE.ForeColor = System.Drawing.Color.Navy
        Me.C_VatE.Location = New System.Drawing.Point(7, 53)
        Me.C_VatE.Name = "C_VatE"
        Me.C_VatE.Size = New System.Drawing.Size(101, 20)
        Me.C_VatE.TabIndex = 23
        Me.C_VatE.TabStop = True
        Me.C_VatE.Text = "Vat Exclude"
        Me.C_VatE.UseVisualStyleBackColor = True
        '
        'C_VatI
        '
        Me.C_VatI.AutoSize = True
        Me.C_VatI.ForeColor = System.Drawing.Color.Navy
        Me.C_VatI.Location = New System.Drawing.Point(7, 27)
        Me.C_VatI.Name = "C_VatI"
        Me.C_VatI.Size = New System.Drawing.Size(100, 20)
        Me.C_VatI.TabIndex = 22
        Me.C_VatI.TabStop = True
        Me.C_VatI.Text = "Vat Include"
        Me.C_VatI.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(157, 16)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Vat Exclude Calculation"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(189, 16)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Vat Include,Exclude Percent"
        '
        'C_Vat_cal
        '
        Me.C_Vat_cal.FormattingEnabled = True
        Me.C_Vat_cal.Items.AddRange(New Object() {"คำนวนจากยอดรวมก่อนหักส่วนลด", "คำนวนจากยอดรวมหลังส่วนลดแล้ว"})
        Me.C_Vat_cal.Location = New System.Drawing.Point(200, 112)
        Me.C_Vat_cal.Name = "C_Vat_cal"
        Me.C_Vat_cal.Size = New System.Drawing.Size(229, 24)
        Me.C_Vat_cal.TabIndex = 13
        '
        't_Vatp
        '
        Me.t_Vatp.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_Vatp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.t_Vatp.Location = New System.Drawing.Point(200, 80)
        Me.t_Vatp.Name = "t_Vatp"
        Me.t_Vatp.Size = New System.Drawing.Size(120, 26)
        Me.t_Vatp.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(342, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 18)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(28, 226)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(180, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Service Charge Calculation"
        '
        'C_SV_cal
        '
        Me.C_SV_cal.FormattingEnabled = True
        Me.C_SV_cal.Items.AddRange(New Object() {"คำนวนจากยอดรวมก่อนหักส่วนลด", "คำนวนจากยอดรวมหลังส่วนลดแล้ว"})
        Me.C_SV_cal.Location = New System.Drawing.Point(219, 223)
        Me.C_SV_cal.Name = "C_SV_cal"
        Me.C_SV_cal.Size = New System.Drawing.Size(229, 24)
        Me.C_SV_cal.TabIndex = 12
        '
        't_Servicep
        '
        Me.t_Servicep.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_Servicep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.t_Servicep.Location = New System.Drawing.Point(219, 191)
        Me.t_Servicep.Name = "t_Servicep"
        Me.t_Servicep.Size = New System.Drawing.Size(120, 26)
        Me.t_Servicep.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(361, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 18)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "%"
        '
        'C_SV
        '
        Me.C_SV.AutoSize = True
        Me.C_SV.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.C_SV.ForeColor = System.Drawing.Color.Navy
        Me.C_SV.Location = New System.Drawing.Point(27, 191)
        Me.C_SV.Name = "C_SV"
        Me.C_SV.Size = New System.Drawing.Size(124, 20)
        Me.C_SV.TabIndex = 5
        Me.C_SV.Text = "Service charge"
        Me.C_SV.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.logo2)
        Me.GroupBox2.Controls.Add(Me.logo1)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.C_rec2)
        Me.GroupBox2.Controls.Add(Me.C_printbill)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(573, 678)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "กำหนดการพิมพ์และเลือกภาษา"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton5.ForeColor = System.Drawing.Color.Black
        Me.RadioButton5.Location = New System.Drawing.Point(53, 220)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(231, 20)
        Me.RadioButton5.TabIndex = 82
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "ไม่ต้องการ Logo (พิมพ์ Text แทน)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.chk10)
        Me.Panel6.Controls.Add(Me.chk9)
        Me.Panel6.Location = New System.Drawing.Point(26, 546)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(353, 43)
        Me.Panel6.TabIndex = 81
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk10.ForeColor = System.Drawing.Color.Green
        Me.chk10.Location = New System.Drawing.Point(226, 9)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(101, 20)
        Me.chk10.TabIndex = 18
        Me.chk10.Text = "ภาษาอังกฤษ"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk9
        '
        Me.chk9.AutoSize = True
        Me.chk9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk9.Location = New System.Drawing.Point(22, 9)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(84, 20)
        Me.chk9.TabIndex = 17
        Me.chk9.Text = "ภาษาไทย"
        Me.chk9.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chk4)
        Me.Panel3.Controls.Add(Me.chk3)
        Me.Panel3.Location = New System.Drawing.Point(36, 120)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(358, 36)
        Me.Panel3.TabIndex = 80
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk4.ForeColor = System.Drawing.Color.Green
        Me.chk4.Location = New System.Drawing.Point(224, 6)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(101, 20)
        Me.chk4.TabIndex = 9
        Me.chk4.Text = "ภาษาอังกฤษ"
        Me.chk4.UseVisualStyleBackColor = True
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk3.Location = New System.Drawing.Point(22, 6)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(84, 20)
        Me.chk3.TabIndex = 8
        Me.chk3.Text = "ภาษาไทย"
        Me.chk3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chk2)
        Me.Panel2.Controls.Add(Me.chk1)
        Me.Panel2.ForeColor = System.Drawing.Color.DimGray
        Me.Panel2.Location = New System.Drawing.Point(36, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(358, 36)
        Me.Panel2.TabIndex = 79
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk2.ForeColor = System.Drawing.Color.Green
        Me.chk2.Location = New System.Drawing.Point(224, 6)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(101, 20)
        Me.chk2.TabIndex = 7
        Me.chk2.Text = "ภาษาอังกฤษ"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk1.Location = New System.Drawing.Point(22, 6)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(84, 20)
        Me.chk1.TabIndex = 6
        Me.chk1.Text = "ภาษาไทย"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.C_Rec1)
        Me.Panel1.Controls.Add(Me.C_Rec3)
        Me.Panel1.Location = New System.Drawing.Point(15, 282)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(552, 223)
        Me.Panel1.TabIndex = 78
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chk7)
        Me.Panel5.Controls.Add(Me.chk8)
        Me.Panel5.Location = New System.Drawing.Point(14, 183)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(358, 33)
        Me.Panel5.TabIndex = 82
        '
        'chk7
        '
        Me.chk7.AutoSize = True
        Me.chk7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk7.Location = New System.Drawing.Point(22, 7)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(84, 20)
        Me.chk7.TabIndex = 14
        Me.chk7.Text = "ภาษาไทย"
        Me.chk7.UseVisualStyleBackColor = True
        '
        'chk8
        '
        Me.chk8.AutoSize = True
        Me.chk8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk8.ForeColor = System.Drawing.Color.Green
        Me.chk8.Location = New System.Drawing.Point(226, 7)
        Me.chk8.Name = "chk8"
        Me.chk8.Size = New System.Drawing.Size(101, 20)
        Me.chk8.TabIndex = 15
        Me.chk8.Text = "ภาษาอังกฤษ"
        Me.chk8.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chk5)
        Me.Panel4.Controls.Add(Me.chk6)
        Me.Panel4.Location = New System.Drawing.Point(14, 31)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(363, 30)
        Me.Panel4.TabIndex = 81
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk5.Location = New System.Drawing.Point(27, 3)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(84, 20)
        Me.chk5.TabIndex = 11
        Me.chk5.Text = "ภาษาไทย"
        Me.chk5.UseVisualStyleBackColor = True
        '
        'chk6
        '
        Me.chk6.AutoSize = True
        Me.chk6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk6.ForeColor = System.Drawing.Color.Green
        Me.chk6.Location = New System.Drawing.Point(229, 3)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(101, 20)
        Me.chk6.TabIndex = 12
        Me.chk6.Text = "ภาษาอังกฤษ"
        Me.chk6.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(192, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(331, 32)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "(หากต้องการพิมพ์ Logo โปรดตรวจสอบให้แน่ใจว่า" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "เค" & _
            "รื่องพิมพ์คุณมี logo อยู่แล้ว ไม่เช่นนั้นจะเกิดข้อผิดพลาด!!!)"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(40, 109)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton3.TabIndex = 79
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "พิมพ์ชื่อร้านเป็น Text"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(40, 73)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(153, 20)
        Me.RadioButton4.TabIndex = 78
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "พิมพ์ชื่อร้านเป็น Logo"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'C_Rec1
        '
        Me.C_Rec1.AutoSize = True
        Me.C_Rec1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.C_Rec1.ForeColor = System.Drawing.Color.Black
        Me.C_Rec1.Location = New System.Drawing.Point(9, 164)
        Me.C_Rec1.Name = "C_Rec1"
        Me.C_Rec1.Size = New System.Drawing.Size(279, 20)
        Me.C_Rec1.TabIndex = 19
        Me.C_Rec1.Text = "สั่งพิมพ์ใบเสร็จรับเงิน/ใบกำกับภาษีอย่างย่อ"
        Me.C_Rec1.UseVisualStyleBackColor = True
        '
        'C_Rec3
        '
        Me.C_Rec3.AutoSize = True
        Me.C_Rec3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.C_Rec3.ForeColor = System.Drawing.Color.Black
        Me.C_Rec3.Location = New System.Drawing.Point(14, 8)
        Me.C_Rec3.Name = "C_Rec3"
        Me.C_Rec3.Size = New System.Drawing.Size(203, 20)
        Me.C_Rec3.TabIndex = 18
        Me.C_Rec3.Text = "สั่งพิมพ์ใบเสร็จรับเงินอย่างง่าย"
        Me.C_Rec3.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(200, 187)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(331, 32)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "(หากต้องการพิมพ์ Logo โปรดตรวจสอบให้แน่ใจว่า" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "เค" & _
            "รื่องพิมพ์คุณมี logo อยู่แล้ว ไม่เช่นนั้นจะเกิดข้อผิดพลาด!!!)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(33, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "พิมพ์ตั๋วออกครัว (พิมพ์เสมอ)"
        '
        'logo2
        '
        Me.logo2.AutoSize = True
        Me.logo2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.logo2.ForeColor = System.Drawing.Color.Black
        Me.logo2.Location = New System.Drawing.Point(53, 242)
        Me.logo2.Name = "logo2"
        Me.logo2.Size = New System.Drawing.Size(110, 20)
        Me.logo2.TabIndex = 76
        Me.logo2.TabStop = True
        Me.logo2.Text = "ไม่ต้องการเลย"
        Me.logo2.UseVisualStyleBackColor = True
        '
        'logo1
        '
        Me.logo1.AutoSize = True
        Me.logo1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.logo1.ForeColor = System.Drawing.Color.Black
        Me.logo1.Location = New System.Drawing.Point(53, 195)
        Me.logo1.Name = "logo1"
        Me.logo1.Size = New System.Drawing.Size(73, 20)
        Me.logo1.TabIndex = 75
        Me.logo1.TabStop = True
        Me.logo1.Text = "ต้องการ"
        Me.logo1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(52, 166)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(207, 16)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "ต้องการพิมพ์ LOGO บนบิลหรือไม่?"
        '
        'C_rec2
        '
        Me.C_rec2.AutoSize = True
        Me.C_rec2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.C_rec2.ForeColor = System.Drawing.Color.Black
        Me.C_rec2.Location = New System.Drawing.Point(26, 527)
        Me.C_rec2.Name = "C_rec2"
        Me.C_rec2.Size = New System.Drawing.Size(279, 20)
        Me.C_rec2.TabIndex = 2
        Me.C_rec2.Text = "สั่งพิมพ์ใบเสร็จรับเงิน/ใบกำกับภาษีแบบเต็ม"
        Me.C_rec2.UseVisualStyleBackColor = True
        '
        'C_printbill
        '
        Me.C_printbill.AutoSize = True
        Me.C_printbill.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.C_printbill.ForeColor = System.Drawing.Color.Black
        Me.C_printbill.Location = New System.Drawing.Point(36, 98)
        Me.C_printbill.Name = "C_printbill"
        Me.C_printbill.Size = New System.Drawing.Size(159, 20)
        Me.C_printbill.TabIndex = 0
        Me.C_printbill.Text = "สั่งพิมพ์บิลเรียกเก็บเงิน"
        Me.C_printbill.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 68)
        Me.ToolStrip1.TabIndex = 13
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(110, 65)
        Me.ToolStripButton1.Text = "   บันทึก"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 65)
        Me.ToolStripButton2.Text = "ปิด"
        '
        'Setting_print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "Setting_print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "กำหนดการพิมพ์"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.t_Vatp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Servicep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents C_rec2 As System.Windows.Forms.CheckBox
    Friend WithEvents C_printbill As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents C_SV As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_Servicep As System.Windows.Forms.NumericUpDown
    Friend WithEvents t_Vatp As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C_Vat_cal As System.Windows.Forms.ComboBox
    Friend WithEvents C_SV_cal As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C_VatE As System.Windows.Forms.RadioButton
    Friend WithEvents C_VatI As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents logo2 As System.Windows.Forms.RadioButton
    Friend WithEvents logo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C_VatN As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C_Rec1 As System.Windows.Forms.CheckBox
    Friend WithEvents C_Rec3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
End Class
