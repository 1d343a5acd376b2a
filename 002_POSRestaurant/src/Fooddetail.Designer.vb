<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FoodDetail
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FoodDetail))
        Me.fodname_tbx = New System.Windows.Forms.TextBox()
        Me.fodprom_tbx = New System.Windows.Forms.TextBox()
        Me.fodgrp_cmb = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fodsubgrp_cmb = New System.Windows.Forms.ComboBox()
        Me.fodset_cmb = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fodprice_tbx = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fodsusales_cmb = New System.Windows.Forms.ComboBox()
        Me.fodprinter_cmb = New System.Windows.Forms.ComboBox()
        Me.fdiscount_cmb = New System.Windows.Forms.ComboBox()
        Me.outofstock_cmb = New System.Windows.Forms.ComboBox()
        Me.fodmemo1_tbx = New System.Windows.Forms.TextBox()
        Me.fodmemo2_tbx = New System.Windows.Forms.TextBox()
        Me.fodmemo3_tbx = New System.Windows.Forms.TextBox()
        Me.diagram_tbx = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.sp_price_tbx = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.sp_grp_cmb = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dgvSpec = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.msp_background = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.fodid_tbx = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.com_tbx = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.old_fodid = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.fodname_eng = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.flag_hide_tbx = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.t_picture = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fodname_tbx
        '
        Me.fodname_tbx.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodname_tbx.Location = New System.Drawing.Point(226, 67)
        Me.fodname_tbx.MaxLength = 25
        Me.fodname_tbx.Name = "fodname_tbx"
        Me.fodname_tbx.Size = New System.Drawing.Size(201, 27)
        Me.fodname_tbx.TabIndex = 0
        '
        'fodprom_tbx
        '
        Me.fodprom_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodprom_tbx.Location = New System.Drawing.Point(225, 343)
        Me.fodprom_tbx.MaxLength = 3
        Me.fodprom_tbx.Name = "fodprom_tbx"
        Me.fodprom_tbx.Size = New System.Drawing.Size(173, 26)
        Me.fodprom_tbx.TabIndex = 10
        '
        'fodgrp_cmb
        '
        Me.fodgrp_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fodgrp_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodgrp_cmb.FormattingEnabled = True
        Me.fodgrp_cmb.Location = New System.Drawing.Point(225, 145)
        Me.fodgrp_cmb.Name = "fodgrp_cmb"
        Me.fodgrp_cmb.Size = New System.Drawing.Size(172, 26)
        Me.fodgrp_cmb.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(114, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "หมวดอาหาร :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "หมวดย่อย :"
        Me.Label3.Visible = False
        '
        'fodsubgrp_cmb
        '
        Me.fodsubgrp_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodsubgrp_cmb.FormattingEnabled = True
        Me.fodsubgrp_cmb.Location = New System.Drawing.Point(23, 166)
        Me.fodsubgrp_cmb.Name = "fodsubgrp_cmb"
        Me.fodsubgrp_cmb.Size = New System.Drawing.Size(50, 26)
        Me.fodsubgrp_cmb.TabIndex = 3
        Me.fodsubgrp_cmb.Visible = False
        '
        'fodset_cmb
        '
        Me.fodset_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodset_cmb.FormattingEnabled = True
        Me.fodset_cmb.Items.AddRange(New Object() {"N", "Y"})
        Me.fodset_cmb.Location = New System.Drawing.Point(128, 672)
        Me.fodset_cmb.Name = "fodset_cmb"
        Me.fodset_cmb.Size = New System.Drawing.Size(173, 26)
        Me.fodset_cmb.TabIndex = 4
        Me.fodset_cmb.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(35, 672)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "อาหารชุด :"
        Me.Label4.Visible = False
        '
        'fodprice_tbx
        '
        Me.fodprice_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodprice_tbx.Location = New System.Drawing.Point(225, 175)
        Me.fodprice_tbx.MaxLength = 20
        Me.fodprice_tbx.Name = "fodprice_tbx"
        Me.fodprice_tbx.Size = New System.Drawing.Size(172, 26)
        Me.fodprice_tbx.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(164, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ราคา :"
        '
        'fodsusales_cmb
        '
        Me.fodsusales_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fodsusales_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodsusales_cmb.FormattingEnabled = True
        Me.fodsusales_cmb.Items.AddRange(New Object() {"N", "Y"})
        Me.fodsusales_cmb.Location = New System.Drawing.Point(225, 247)
        Me.fodsusales_cmb.Name = "fodsusales_cmb"
        Me.fodsusales_cmb.Size = New System.Drawing.Size(173, 26)
        Me.fodsusales_cmb.TabIndex = 7
        '
        'fodprinter_cmb
        '
        Me.fodprinter_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fodprinter_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodprinter_cmb.FormattingEnabled = True
        Me.fodprinter_cmb.Location = New System.Drawing.Point(225, 205)
        Me.fodprinter_cmb.Name = "fodprinter_cmb"
        Me.fodprinter_cmb.Size = New System.Drawing.Size(172, 26)
        Me.fodprinter_cmb.TabIndex = 6
        '
        'fdiscount_cmb
        '
        Me.fdiscount_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fdiscount_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdiscount_cmb.FormattingEnabled = True
        Me.fdiscount_cmb.Items.AddRange(New Object() {"N", "Y"})
        Me.fdiscount_cmb.Location = New System.Drawing.Point(225, 311)
        Me.fdiscount_cmb.Name = "fdiscount_cmb"
        Me.fdiscount_cmb.Size = New System.Drawing.Size(173, 26)
        Me.fdiscount_cmb.TabIndex = 9
        '
        'outofstock_cmb
        '
        Me.outofstock_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.outofstock_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.outofstock_cmb.FormattingEnabled = True
        Me.outofstock_cmb.Items.AddRange(New Object() {"N", "Y"})
        Me.outofstock_cmb.Location = New System.Drawing.Point(225, 279)
        Me.outofstock_cmb.Name = "outofstock_cmb"
        Me.outofstock_cmb.Size = New System.Drawing.Size(173, 26)
        Me.outofstock_cmb.TabIndex = 8
        '
        'fodmemo1_tbx
        '
        Me.fodmemo1_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodmemo1_tbx.Location = New System.Drawing.Point(225, 408)
        Me.fodmemo1_tbx.MaxLength = 500
        Me.fodmemo1_tbx.Multiline = True
        Me.fodmemo1_tbx.Name = "fodmemo1_tbx"
        Me.fodmemo1_tbx.Size = New System.Drawing.Size(173, 26)
        Me.fodmemo1_tbx.TabIndex = 11
        '
        'fodmemo2_tbx
        '
        Me.fodmemo2_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodmemo2_tbx.Location = New System.Drawing.Point(128, 702)
        Me.fodmemo2_tbx.MaxLength = 500
        Me.fodmemo2_tbx.Name = "fodmemo2_tbx"
        Me.fodmemo2_tbx.Size = New System.Drawing.Size(173, 26)
        Me.fodmemo2_tbx.TabIndex = 12
        Me.fodmemo2_tbx.Visible = False
        '
        'fodmemo3_tbx
        '
        Me.fodmemo3_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodmemo3_tbx.Location = New System.Drawing.Point(128, 735)
        Me.fodmemo3_tbx.MaxLength = 500
        Me.fodmemo3_tbx.Name = "fodmemo3_tbx"
        Me.fodmemo3_tbx.Size = New System.Drawing.Size(173, 26)
        Me.fodmemo3_tbx.TabIndex = 13
        Me.fodmemo3_tbx.Visible = False
        '
        'diagram_tbx
        '
        Me.diagram_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.diagram_tbx.Location = New System.Drawing.Point(378, 739)
        Me.diagram_tbx.Name = "diagram_tbx"
        Me.diagram_tbx.Size = New System.Drawing.Size(174, 26)
        Me.diagram_tbx.TabIndex = 13
        Me.diagram_tbx.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(35, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 18)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "พิมพ์ออก เครื่องพิมพ์ #  :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(68, 313)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 18)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "สามารถลดราคาได้  :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(73, 345)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 18)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "ส่วนลดสูงสุด (%)  :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(23, 281)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(192, 18)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "กำหนดเป็นสินค้าขายหมด  :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(161, 751)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(194, 18)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "ตำแหน่งของปุ่มบนจอภาพ  :"
        Me.Label14.Visible = False
        '
        'sp_price_tbx
        '
        Me.sp_price_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.sp_price_tbx.Location = New System.Drawing.Point(383, 677)
        Me.sp_price_tbx.Name = "sp_price_tbx"
        Me.sp_price_tbx.Size = New System.Drawing.Size(206, 23)
        Me.sp_price_tbx.TabIndex = 19
        Me.sp_price_tbx.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(102, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(107, 18)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "รายการพิเศษ :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(93, 249)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 18)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "ขายตามน้ำหนัก :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(51, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(158, 18)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "ชื่อกลุ่มรายการพิเศษ :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(436, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 18)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "**"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(325, 677)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 16)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "ราคา :"
        Me.Label20.Visible = False
        '
        'sp_grp_cmb
        '
        Me.sp_grp_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sp_grp_cmb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.sp_grp_cmb.FormattingEnabled = True
        Me.sp_grp_cmb.Location = New System.Drawing.Point(213, 20)
        Me.sp_grp_cmb.Name = "sp_grp_cmb"
        Me.sp_grp_cmb.Size = New System.Drawing.Size(205, 26)
        Me.sp_grp_cmb.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(400, 148)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 18)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "**"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(400, 178)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 18)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "**"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(400, 208)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 18)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "**"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox5.Controls.Add(Me.dgvSpec)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(665, 550)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "รายการพิเศษ "
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowDrop = True
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToOrderColumns = True
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        Me.dgvSpec.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvSpec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column4, Me.Column3, Me.msp_background})
        Me.dgvSpec.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.dgvSpec.Location = New System.Drawing.Point(1, 21)
        Me.dgvSpec.MultiSelect = False
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvSpec.Size = New System.Drawing.Size(659, 523)
        Me.dgvSpec.TabIndex = 22
        '
        'Column1
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.HeaderText = "กลุ่มรายการพิเศษ"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "รายการพิเศษภาษาไทย"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 200
        '
        'Column4
        '
        Me.Column4.HeaderText = "รายการพิเศษภาษาอังกฤษ"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 200
        '
        'Column3
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "ราคา"
        Me.Column3.Name = "Column3"
        '
        'msp_background
        '
        Me.msp_background.DataPropertyName = "msp_background"
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.msp_background.DefaultCellStyle = DataGridViewCellStyle8
        Me.msp_background.HeaderText = "msp_background"
        Me.msp_background.Name = "msp_background"
        Me.msp_background.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(12, 166)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 26)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "หากไม่มีใน List " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "สามารถพิมพ์เพิ่มได้ "
        Me.Label29.Visible = False
        '
        'fodid_tbx
        '
        Me.fodid_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodid_tbx.Location = New System.Drawing.Point(439, 18)
        Me.fodid_tbx.Name = "fodid_tbx"
        Me.fodid_tbx.Size = New System.Drawing.Size(83, 26)
        Me.fodid_tbx.TabIndex = 39
        Me.fodid_tbx.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(499, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 48)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "ลบ"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Location = New System.Drawing.Point(423, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 48)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "เพิ่มใน List"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(213, 48)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(205, 26)
        Me.ComboBox1.TabIndex = 18
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.fodsubgrp_cmb)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.com_tbx)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.old_fodid)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.fodname_eng)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.flag_hide_tbx)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.t_picture)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.fodid_tbx)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.sp_price_tbx)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.diagram_tbx)
        Me.GroupBox2.Controls.Add(Me.fodmemo3_tbx)
        Me.GroupBox2.Controls.Add(Me.fodmemo2_tbx)
        Me.GroupBox2.Controls.Add(Me.fodmemo1_tbx)
        Me.GroupBox2.Controls.Add(Me.outofstock_cmb)
        Me.GroupBox2.Controls.Add(Me.fdiscount_cmb)
        Me.GroupBox2.Controls.Add(Me.fodprinter_cmb)
        Me.GroupBox2.Controls.Add(Me.fodsusales_cmb)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.fodprice_tbx)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.fodset_cmb)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.fodgrp_cmb)
        Me.GroupBox2.Controls.Add(Me.fodprom_tbx)
        Me.GroupBox2.Controls.Add(Me.fodname_tbx)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1233, 663)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เพิ่ม/แก้ไข/ลบรายการอาหาร"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(513, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(676, 848)
        Me.Panel1.TabIndex = 70
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 86)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(676, 762)
        Me.Panel3.TabIndex = 47
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.sp_grp_cmb)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(676, 86)
        Me.Panel2.TabIndex = 46
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(401, 378)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 18)
        Me.Label34.TabIndex = 80
        Me.Label34.Text = "%"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(20, 376)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(196, 18)
        Me.Label33.TabIndex = 79
        Me.Label33.Text = "commisson ค่าเชียร์อาหาร:"
        '
        'com_tbx
        '
        Me.com_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.com_tbx.Location = New System.Drawing.Point(225, 375)
        Me.com_tbx.MaxLength = 500
        Me.com_tbx.Multiline = True
        Me.com_tbx.Name = "com_tbx"
        Me.com_tbx.Size = New System.Drawing.Size(173, 26)
        Me.com_tbx.TabIndex = 77
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(102, 47)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 13)
        Me.Label32.TabIndex = 76
        Me.Label32.Text = "(ระบุหรือไม่ระบุก็ได้)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(100, 29)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(114, 18)
        Me.Label31.TabIndex = 75
        Me.Label31.Text = "รหัสอาหารเก่า :"
        '
        'old_fodid
        '
        Me.old_fodid.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.old_fodid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.old_fodid.Location = New System.Drawing.Point(226, 32)
        Me.old_fodid.MaxLength = 255
        Me.old_fodid.Name = "old_fodid"
        Me.old_fodid.Size = New System.Drawing.Size(201, 26)
        Me.old_fodid.TabIndex = 74
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(98, 88)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(103, 13)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "(ไม่เกิน 25 ตัวอักษร)"
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = My.Resources.Resources.RTF
        Me.Button4.Location = New System.Drawing.Point(432, 93)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 50)
        Me.Button4.TabIndex = 68
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(42, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(173, 18)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "ชื่ออาหารภาษาอังกฤษ  :"
        '
        'fodname_eng
        '
        Me.fodname_eng.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodname_eng.Location = New System.Drawing.Point(226, 105)
        Me.fodname_eng.MaxLength = 19
        Me.fodname_eng.Name = "fodname_eng"
        Me.fodname_eng.Size = New System.Drawing.Size(201, 27)
        Me.fodname_eng.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Navy
        Me.CheckBox1.Location = New System.Drawing.Point(334, 521)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(401, 277)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 26)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "   ขายหมด = 'Y'  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "มีใน stock = 'N'"
        '
        'flag_hide_tbx
        '
        Me.flag_hide_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flag_hide_tbx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.flag_hide_tbx.FormattingEnabled = True
        Me.flag_hide_tbx.Items.AddRange(New Object() {"N", "Y"})
        Me.flag_hide_tbx.Location = New System.Drawing.Point(224, 440)
        Me.flag_hide_tbx.Name = "flag_hide_tbx"
        Me.flag_hide_tbx.Size = New System.Drawing.Size(173, 26)
        Me.flag_hide_tbx.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(402, 440)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 26)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "  ซ่อน = 'Y' , " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "แสดง = 'N'"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(71, 443)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 18)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "ซ่อนปุ่มนี้ในหน้าจอ :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(142, 572)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(201, 16)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "หากรูปมีขนาดใหญ่จะหลุดจอภาพ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(140, 551)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(347, 16)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว ไม่เกิน  90x65 pixel"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(23, 737)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 18)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "หมายเหตุ 3 :"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(23, 705)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 18)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "หมายเหตุ 2 :"
        Me.Label12.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(333, 471)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 44)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "เลือกรูปภาพ"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = My.Resources.Resources.Photo1
        Me.t_picture.Image = My.Resources.Resources.Photo65
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(224, 471)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(90, 65)
        Me.t_picture.TabIndex = 53
        Me.t_picture.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(130, 471)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 18)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = "รูปอาหาร  :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(129, 409)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "หมายเหตุ  :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(63, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(153, 18)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "ชื่ออาหารภาษาไทย  :"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1233, 71)
        Me.ToolStrip1.TabIndex = 32
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.search
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(186, 68)
        Me.ToolStripButton1.Text = "ค้นหารายการ (F2)"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = My.Resources.Resources.save1
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(154, 68)
        Me.ToolStripButton2.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = My.Resources.Resources.saveas31
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(192, 68)
        Me.ToolStripButton3.Text = "บันทึกเป็นรายการใหม่"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = My.Resources.Resources.delete2
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(137, 68)
        Me.ToolStripButton4.Text = "ลบรายการ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = My.Resources.Resources.clear2
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(142, 68)
        Me.ToolStripButton5.Text = "Clear หน้าจอ"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton6.Image = My.Resources.Resources.exit13
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(140, 68)
        Me.ToolStripButton6.Text = "ปิดหน้าจอ"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FoodDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1233, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FoodDetail"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลอาหาร"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fodname_tbx As System.Windows.Forms.TextBox
    Friend WithEvents fodprom_tbx As System.Windows.Forms.TextBox
    Friend WithEvents fodgrp_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fodsubgrp_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents fodset_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fodprice_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fodsusales_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents fodprinter_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents fdiscount_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents outofstock_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents fodmemo1_tbx As System.Windows.Forms.TextBox
    Friend WithEvents fodmemo2_tbx As System.Windows.Forms.TextBox
    Friend WithEvents fodmemo3_tbx As System.Windows.Forms.TextBox
    Friend WithEvents diagram_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents sp_price_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents sp_grp_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSpec As System.Windows.Forms.DataGridView
    Friend WithEvents fodid_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents flag_hide_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents fodname_eng As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_background As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents old_fodid As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents com_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
