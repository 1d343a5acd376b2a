<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class foodset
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(foodset))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.T_Anount_foodset = New System.Windows.Forms.TextBox
        Me.fodprice_tbx = New System.Windows.Forms.ComboBox
        Me.foodsetname_tbx = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.remark_tbx = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Dvg_foodset = New System.Windows.Forms.DataGridView
        Me.fodid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname_eng = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FoodSetPrinter = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodunit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.T_fodid = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.dvgFood = New System.Windows.Forms.DataGridView
        Me.fodid2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.old_fodid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodcdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname_eng2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodgrp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodcat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprice2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodset = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdiscount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodsusales = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.outofstock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.printername = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.diagram = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fod_image = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.flag_hide = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodunit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.foodgroup_tbx = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.op_tbx = New System.Windows.Forms.ComboBox
        Me.Foodname_tbx = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.Dvg_foodset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.dvgFood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(426, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 23)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "บาท"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(78, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 23)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "รวมเป็นเงิน :"
        '
        'T_Anount_foodset
        '
        Me.T_Anount_foodset.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.T_Anount_foodset.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.T_Anount_foodset.Location = New System.Drawing.Point(203, 14)
        Me.T_Anount_foodset.Name = "T_Anount_foodset"
        Me.T_Anount_foodset.Size = New System.Drawing.Size(217, 30)
        Me.T_Anount_foodset.TabIndex = 72
        Me.T_Anount_foodset.Text = "0"
        '
        'fodprice_tbx
        '
        Me.fodprice_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fodprice_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodprice_tbx.FormattingEnabled = True
        Me.fodprice_tbx.Location = New System.Drawing.Point(142, 89)
        Me.fodprice_tbx.Name = "fodprice_tbx"
        Me.fodprice_tbx.Size = New System.Drawing.Size(251, 24)
        Me.fodprice_tbx.TabIndex = 71
        '
        'foodsetname_tbx
        '
        Me.foodsetname_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.foodsetname_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.foodsetname_tbx.FormattingEnabled = True
        Me.foodsetname_tbx.Location = New System.Drawing.Point(142, 58)
        Me.foodsetname_tbx.Name = "foodsetname_tbx"
        Me.foodsetname_tbx.Size = New System.Drawing.Size(251, 24)
        Me.foodsetname_tbx.TabIndex = 70
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(53, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "หมายเหตุ :"
        '
        'remark_tbx
        '
        Me.remark_tbx.BackColor = System.Drawing.Color.White
        Me.remark_tbx.Enabled = False
        Me.remark_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.remark_tbx.Location = New System.Drawing.Point(142, 121)
        Me.remark_tbx.Name = "remark_tbx"
        Me.remark_tbx.Size = New System.Drawing.Size(251, 23)
        Me.remark_tbx.TabIndex = 68
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(45, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 18)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "รหัสอาหาร :"
        '
        'Dvg_foodset
        '
        Me.Dvg_foodset.AllowUserToAddRows = False
        Me.Dvg_foodset.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Dvg_foodset.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Dvg_foodset.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.Dvg_foodset.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dvg_foodset.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fodid, Me.fodname, Me.fodname_eng, Me.fodprice, Me.FoodSetPrinter, Me.fodunit})
        Me.Dvg_foodset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dvg_foodset.Location = New System.Drawing.Point(0, 155)
        Me.Dvg_foodset.Name = "Dvg_foodset"
        Me.Dvg_foodset.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Dvg_foodset.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dvg_foodset.Size = New System.Drawing.Size(625, 583)
        Me.Dvg_foodset.TabIndex = 64
        '
        'fodid
        '
        Me.fodid.DataPropertyName = "fodid"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodid.DefaultCellStyle = DataGridViewCellStyle2
        Me.fodid.HeaderText = "รหัสอาหาร"
        Me.fodid.Name = "fodid"
        Me.fodid.Visible = False
        Me.fodid.Width = 150
        '
        'fodname
        '
        Me.fodname.DataPropertyName = "fodname"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodname.DefaultCellStyle = DataGridViewCellStyle3
        Me.fodname.HeaderText = "ชื่ออาหาร"
        Me.fodname.Name = "fodname"
        Me.fodname.Width = 180
        '
        'fodname_eng
        '
        Me.fodname_eng.DataPropertyName = "fodname_eng"
        Me.fodname_eng.HeaderText = "ชื่ออาหารภาษาอังกฤษ"
        Me.fodname_eng.Name = "fodname_eng"
        Me.fodname_eng.Width = 180
        '
        'fodprice
        '
        Me.fodprice.DataPropertyName = "fodprice"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodprice.DefaultCellStyle = DataGridViewCellStyle4
        Me.fodprice.HeaderText = "ราคา"
        Me.fodprice.Name = "fodprice"
        Me.fodprice.Width = 110
        '
        'FoodSetPrinter
        '
        Me.FoodSetPrinter.DataPropertyName = "FoodSetPrinter"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FoodSetPrinter.DefaultCellStyle = DataGridViewCellStyle5
        Me.FoodSetPrinter.HeaderText = "เครื่องพิมพ์"
        Me.FoodSetPrinter.Name = "FoodSetPrinter"
        Me.FoodSetPrinter.Width = 130
        '
        'fodunit
        '
        Me.fodunit.DataPropertyName = "fodunit"
        Me.fodunit.HeaderText = "fodunit"
        Me.fodunit.Name = "fodunit"
        Me.fodunit.Visible = False
        '
        'T_fodid
        '
        Me.T_fodid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.T_fodid.Enabled = False
        Me.T_fodid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.T_fodid.Location = New System.Drawing.Point(142, 25)
        Me.T_fodid.Name = "T_fodid"
        Me.T_fodid.Size = New System.Drawing.Size(173, 26)
        Me.T_fodid.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(31, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 18)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "ชื่ออาหารชุด :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(85, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ราคา :"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1272, 69)
        Me.ToolStrip2.TabIndex = 35
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton7.Image = My.Resources.Resources.foodset1
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(185, 68)
        Me.ToolStripButton7.Text = "เลือกอาหารในชุด  "
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton8.Image = My.Resources.Resources.save1
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(118, 66)
        Me.ToolStripButton8.Text = " บันทึก    "
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton10.Image = My.Resources.Resources.delete2
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(137, 66)
        Me.ToolStripButton10.Text = "ลบรายการ"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton11.Image = My.Resources.Resources.clear2
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(142, 66)
        Me.ToolStripButton11.Text = "Clear หน้าจอ"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton12.Image = My.Resources.Resources.exit13
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(140, 66)
        Me.ToolStripButton12.Text = "ปิดหน้าจอ"
        '
        'dvgFood
        '
        Me.dvgFood.AllowUserToAddRows = False
        Me.dvgFood.AllowUserToDeleteRows = False
        Me.dvgFood.AllowUserToOrderColumns = True
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dvgFood.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dvgFood.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvgFood.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fodid2, Me.old_fodid, Me.fodcdate, Me.fodname2, Me.fodname_eng2, Me.fodgrp, Me.fodcat, Me.fodprice2, Me.fodset, Me.fdiscount, Me.fodprom, Me.fodsusales, Me.outofstock, Me.printername, Me.fodmemo1, Me.fodmemo2, Me.fodmemo3, Me.diagram, Me.fod_image, Me.flag_hide, Me.grpid, Me.fodunit2})
        Me.dvgFood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvgFood.Location = New System.Drawing.Point(0, 155)
        Me.dvgFood.MultiSelect = False
        Me.dvgFood.Name = "dvgFood"
        Me.dvgFood.ReadOnly = True
        Me.dvgFood.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgFood.Size = New System.Drawing.Size(643, 654)
        Me.dvgFood.TabIndex = 34
        '
        'fodid2
        '
        Me.fodid2.DataPropertyName = "fodid"
        Me.fodid2.HeaderText = "รหัสอาหาร"
        Me.fodid2.Name = "fodid2"
        Me.fodid2.ReadOnly = True
        Me.fodid2.Visible = False
        '
        'old_fodid
        '
        Me.old_fodid.DataPropertyName = "old_fodid"
        Me.old_fodid.HeaderText = "รหัสอาหารเก่า"
        Me.old_fodid.Name = "old_fodid"
        Me.old_fodid.ReadOnly = True
        '
        'fodcdate
        '
        Me.fodcdate.DataPropertyName = "fodcdate"
        Me.fodcdate.HeaderText = "วันที่สร้าง"
        Me.fodcdate.Name = "fodcdate"
        Me.fodcdate.ReadOnly = True
        Me.fodcdate.Visible = False
        '
        'fodname2
        '
        Me.fodname2.DataPropertyName = "fodname"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodname2.DefaultCellStyle = DataGridViewCellStyle7
        Me.fodname2.HeaderText = "ชื่ออาหาร"
        Me.fodname2.Name = "fodname2"
        Me.fodname2.ReadOnly = True
        Me.fodname2.Width = 200
        '
        'fodname_eng2
        '
        Me.fodname_eng2.DataPropertyName = "fodname_eng"
        Me.fodname_eng2.HeaderText = "ชื่ออาหารภาษาอังกฤษ"
        Me.fodname_eng2.Name = "fodname_eng2"
        Me.fodname_eng2.ReadOnly = True
        Me.fodname_eng2.Width = 200
        '
        'fodgrp
        '
        Me.fodgrp.DataPropertyName = "fodgrp"
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fodgrp.DefaultCellStyle = DataGridViewCellStyle8
        Me.fodgrp.HeaderText = "หมวดอาหาร"
        Me.fodgrp.Name = "fodgrp"
        Me.fodgrp.ReadOnly = True
        Me.fodgrp.Visible = False
        Me.fodgrp.Width = 180
        '
        'fodcat
        '
        Me.fodcat.DataPropertyName = "fodcat"
        Me.fodcat.HeaderText = "หมวดย่อย"
        Me.fodcat.Name = "fodcat"
        Me.fodcat.ReadOnly = True
        Me.fodcat.Visible = False
        '
        'fodprice2
        '
        Me.fodprice2.DataPropertyName = "fodprice"
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.fodprice2.DefaultCellStyle = DataGridViewCellStyle9
        Me.fodprice2.HeaderText = "ราคา"
        Me.fodprice2.Name = "fodprice2"
        Me.fodprice2.ReadOnly = True
        Me.fodprice2.Width = 130
        '
        'fodset
        '
        Me.fodset.DataPropertyName = "fodset"
        Me.fodset.HeaderText = "เป็นอาหารชุดหรือไม่"
        Me.fodset.Name = "fodset"
        Me.fodset.ReadOnly = True
        Me.fodset.Visible = False
        Me.fodset.Width = 120
        '
        'fdiscount
        '
        Me.fdiscount.DataPropertyName = "fdiscount"
        Me.fdiscount.HeaderText = "กำหนดให้มีส่วนลดหรือไม่"
        Me.fdiscount.Name = "fdiscount"
        Me.fdiscount.ReadOnly = True
        Me.fdiscount.Visible = False
        Me.fdiscount.Width = 150
        '
        'fodprom
        '
        Me.fodprom.DataPropertyName = "fodprom"
        Me.fodprom.HeaderText = "ส่วนลดสูงสุด"
        Me.fodprom.Name = "fodprom"
        Me.fodprom.ReadOnly = True
        Me.fodprom.Visible = False
        '
        'fodsusales
        '
        Me.fodsusales.DataPropertyName = "fodsusales"
        Me.fodsusales.HeaderText = "กำหนดให้ขายตามหน่วยหรือไม่"
        Me.fodsusales.Name = "fodsusales"
        Me.fodsusales.ReadOnly = True
        Me.fodsusales.Visible = False
        Me.fodsusales.Width = 160
        '
        'outofstock
        '
        Me.outofstock.DataPropertyName = "outofstock"
        Me.outofstock.HeaderText = "สินค้าหมด"
        Me.outofstock.Name = "outofstock"
        Me.outofstock.ReadOnly = True
        Me.outofstock.Visible = False
        '
        'printername
        '
        Me.printername.DataPropertyName = "printername"
        Me.printername.HeaderText = "เครื่องพิมพ์"
        Me.printername.Name = "printername"
        Me.printername.ReadOnly = True
        Me.printername.Visible = False
        '
        'fodmemo1
        '
        Me.fodmemo1.DataPropertyName = "fodmemo1"
        Me.fodmemo1.HeaderText = "Memo1"
        Me.fodmemo1.Name = "fodmemo1"
        Me.fodmemo1.ReadOnly = True
        Me.fodmemo1.Visible = False
        '
        'fodmemo2
        '
        Me.fodmemo2.DataPropertyName = "fodmemo2"
        Me.fodmemo2.HeaderText = "memo2"
        Me.fodmemo2.Name = "fodmemo2"
        Me.fodmemo2.ReadOnly = True
        Me.fodmemo2.Visible = False
        '
        'fodmemo3
        '
        Me.fodmemo3.DataPropertyName = "fodmemo3"
        Me.fodmemo3.HeaderText = "memo3"
        Me.fodmemo3.Name = "fodmemo3"
        Me.fodmemo3.ReadOnly = True
        Me.fodmemo3.Visible = False
        '
        'diagram
        '
        Me.diagram.DataPropertyName = "diagram"
        Me.diagram.HeaderText = "ตำแหน่งปุ่มบนจอภาพ"
        Me.diagram.Name = "diagram"
        Me.diagram.ReadOnly = True
        Me.diagram.Visible = False
        '
        'fod_image
        '
        Me.fod_image.DataPropertyName = "fod_image"
        Me.fod_image.HeaderText = "fod_image"
        Me.fod_image.Name = "fod_image"
        Me.fod_image.ReadOnly = True
        Me.fod_image.Visible = False
        '
        'flag_hide
        '
        Me.flag_hide.DataPropertyName = "flag_hide"
        Me.flag_hide.HeaderText = "ซ่อน/แสดงปุ่ม"
        Me.flag_hide.Name = "flag_hide"
        Me.flag_hide.ReadOnly = True
        Me.flag_hide.Visible = False
        '
        'grpid
        '
        Me.grpid.DataPropertyName = "grpid"
        Me.grpid.HeaderText = "grpid"
        Me.grpid.Name = "grpid"
        Me.grpid.ReadOnly = True
        Me.grpid.Visible = False
        '
        'fodunit2
        '
        Me.fodunit2.DataPropertyName = "fodunit"
        Me.fodunit2.HeaderText = "fodunit"
        Me.fodunit2.Name = "fodunit2"
        Me.fodunit2.ReadOnly = True
        Me.fodunit2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImage = My.Resources.Resources.menu_14_back
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.foodgroup_tbx)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.op_tbx)
        Me.GroupBox1.Controls.Add(Me.Foodname_tbx)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(643, 155)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ค้นหาและคลิกเลือกชื่ออาหาร เพื่อเพิ่มลงในชุดอาหาร"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Crimson
        Me.Label7.Location = New System.Drawing.Point(7, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(499, 14)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "** พิมพ์ชื่ออาหาร หรือ เฉพาะบางส่วนของชื่ออาหาร หรือ ปล่อยว่างไว้หากต้องการดูทั้งหมด"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(142, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "หมวดอาหาร"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(161, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 16)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "และ/หรือ"
        '
        'foodgroup_tbx
        '
        Me.foodgroup_tbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.foodgroup_tbx.FormattingEnabled = True
        Me.foodgroup_tbx.Location = New System.Drawing.Point(235, 91)
        Me.foodgroup_tbx.Name = "foodgroup_tbx"
        Me.foodgroup_tbx.Size = New System.Drawing.Size(165, 23)
        Me.foodgroup_tbx.TabIndex = 36
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.search
        Me.Button1.Location = New System.Drawing.Point(421, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 75)
        Me.Button1.TabIndex = 35
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(7, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(219, 32)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "ชื่ออาหารภาษาไทยหรือภาษาอังกฤษ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                          หรือรหัสอาหา" & _
            "รเก่า"
        '
        'op_tbx
        '
        Me.op_tbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(235, 62)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 23)
        Me.op_tbx.TabIndex = 5
        '
        'Foodname_tbx
        '
        Me.Foodname_tbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Foodname_tbx.Location = New System.Drawing.Point(235, 33)
        Me.Foodname_tbx.Name = "Foodname_tbx"
        Me.Foodname_tbx.Size = New System.Drawing.Size(166, 21)
        Me.Foodname_tbx.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.pizza_slice_icon
        Me.PictureBox1.Location = New System.Drawing.Point(399, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(131, 119)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.T_fodid)
        Me.Panel3.Controls.Add(Me.remark_tbx)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.fodprice_tbx)
        Me.Panel3.Controls.Add(Me.foodsetname_tbx)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(625, 155)
        Me.Panel3.TabIndex = 75
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 69)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Dvg_foodset)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dvgFood)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1272, 809)
        Me.SplitContainer1.SplitterDistance = 625
        Me.SplitContainer1.TabIndex = 77
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.T_Anount_foodset)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 738)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(625, 71)
        Me.Panel1.TabIndex = 76
        '
        'foodset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_12_back2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1272, 878)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "foodset"
        Me.Text = "เพิ่มรายละเอียดอาหารชุด"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Dvg_foodset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.dvgFood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents T_fodid As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Dvg_foodset As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents foodsetname_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents remark_tbx As System.Windows.Forms.TextBox
    Friend WithEvents fodprice_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents T_Anount_foodset As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents foodgroup_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Foodname_tbx As System.Windows.Forms.TextBox
    Friend WithEvents dvgFood As System.Windows.Forms.DataGridView
    Friend WithEvents fodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FoodSetPrinter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fodid2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents old_fodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname_eng2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodgrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodcat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprice2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodsusales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents outofstock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents diagram As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fod_image As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag_hide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodunit2 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
