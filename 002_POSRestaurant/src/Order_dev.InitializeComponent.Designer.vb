Partial Class Order_dev
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Order_dev))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.l_oname_eng = New System.Windows.Forms.Label()
        Me.l_oname = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.l_oqty = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.l_oprice = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.g_Index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordfname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordfnamesp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_stat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordfood = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordfname_eng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordprn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordfnamesp_eng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.t_total = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.b_save = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Btn_HoldPage = New System.Windows.Forms.Button()
        Me.btn_PrintKit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.p_Gfood_dis = New System.Windows.Forms.Panel()
        Me.p_Gfood_bt = New System.Windows.Forms.Panel()
        Me.l_Gfood = New System.Windows.Forms.Label()
        Me.b_Gback = New System.Windows.Forms.Button()
        Me.b_Gnext = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.l_Lfood = New System.Windows.Forms.Label()
        Me.b_Lnext = New System.Windows.Forms.Button()
        Me.b_Lback = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.p_Gfood_bt.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox2.Location = New System.Drawing.Point(0, 153)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(1280, 49)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order ปัจจุบัน"
        '
        'Panel6
        '
        Me.Panel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.l_oname_eng)
        Me.Panel6.Controls.Add(Me.l_oname)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel6.Location = New System.Drawing.Point(2, 15)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(998, 32)
        Me.Panel6.TabIndex = 2
        '
        'l_oname_eng
        '
        Me.l_oname_eng.AutoSize = True
        Me.l_oname_eng.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_oname_eng.ForeColor = System.Drawing.Color.Black
        Me.l_oname_eng.Location = New System.Drawing.Point(248, 2)
        Me.l_oname_eng.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_oname_eng.Name = "l_oname_eng"
        Me.l_oname_eng.Size = New System.Drawing.Size(129, 23)
        Me.l_oname_eng.TabIndex = 1
        Me.l_oname_eng.Text = "<No Order>"
        Me.l_oname_eng.Visible = False
        '
        'l_oname
        '
        Me.l_oname.AutoSize = True
        Me.l_oname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_oname.ForeColor = System.Drawing.Color.Black
        Me.l_oname.Location = New System.Drawing.Point(8, 5)
        Me.l_oname.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_oname.Name = "l_oname"
        Me.l_oname.Size = New System.Drawing.Size(129, 23)
        Me.l_oname.TabIndex = 0
        Me.l_oname.Text = "<No Order>"
        '
        'Panel4
        '
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.l_oqty)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel4.Location = New System.Drawing.Point(1000, 15)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(110, 32)
        Me.Panel4.TabIndex = 0
        '
        'l_oqty
        '
        Me.l_oqty.AutoSize = True
        Me.l_oqty.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_oqty.ForeColor = System.Drawing.Color.Black
        Me.l_oqty.Location = New System.Drawing.Point(32, 5)
        Me.l_oqty.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_oqty.Name = "l_oqty"
        Me.l_oqty.Size = New System.Drawing.Size(22, 23)
        Me.l_oqty.TabIndex = 1
        Me.l_oqty.Text = "0"
        '
        'Panel5
        '
        Me.Panel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.l_oprice)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel5.Location = New System.Drawing.Point(1110, 15)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(168, 32)
        Me.Panel5.TabIndex = 1
        '
        'l_oprice
        '
        Me.l_oprice.AutoSize = True
        Me.l_oprice.BackColor = System.Drawing.Color.White
        Me.l_oprice.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_oprice.ForeColor = System.Drawing.Color.Black
        Me.l_oprice.Location = New System.Drawing.Point(33, 5)
        Me.l_oprice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_oprice.Name = "l_oprice"
        Me.l_oprice.Size = New System.Drawing.Size(52, 23)
        Me.l_oprice.TabIndex = 2
        Me.l_oprice.Text = "0.00"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 202)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1280, 607)
        Me.Panel1.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1278, 605)
        Me.SplitContainer1.SplitterDistance = 552
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.DataGridView1)
        Me.GroupBox5.Controls.Add(Me.Panel3)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(498, 603)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "รายการอาหารทั้งหมด"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.g_Index, Me.g_ordfname, Me.g_ordfnamesp, Me.g_qty, Me.g_price, Me.g_ordid, Me.g_stat, Me.g_ordfood, Me.g_ordfname_eng, Me.g_ordprn, Me.g_ordfnamesp_eng, Me.Emp_Name})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(2, 18)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowTemplate.Height = 40
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(494, 510)
        Me.DataGridView1.TabIndex = 0
        '
        'g_Index
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_Index.DefaultCellStyle = DataGridViewCellStyle3
        Me.g_Index.FillWeight = 70.0!
        Me.g_Index.HeaderText = "ลำดับ"
        Me.g_Index.Name = "g_Index"
        Me.g_Index.ReadOnly = True
        Me.g_Index.Width = 45
        '
        'g_ordfname
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_ordfname.DefaultCellStyle = DataGridViewCellStyle4
        Me.g_ordfname.FillWeight = 280.0!
        Me.g_ordfname.HeaderText = "รายการ"
        Me.g_ordfname.Name = "g_ordfname"
        Me.g_ordfname.ReadOnly = True
        Me.g_ordfname.Visible = False
        Me.g_ordfname.Width = 300
        '
        'g_ordfnamesp
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_ordfnamesp.DefaultCellStyle = DataGridViewCellStyle5
        Me.g_ordfnamesp.HeaderText = "รายการ"
        Me.g_ordfnamesp.Name = "g_ordfnamesp"
        Me.g_ordfnamesp.ReadOnly = True
        Me.g_ordfnamesp.Width = 290
        '
        'g_qty
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_qty.DefaultCellStyle = DataGridViewCellStyle6
        Me.g_qty.FillWeight = 80.0!
        Me.g_qty.HeaderText = "จำนวน"
        Me.g_qty.Name = "g_qty"
        Me.g_qty.ReadOnly = True
        Me.g_qty.Width = 52
        '
        'g_price
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_price.DefaultCellStyle = DataGridViewCellStyle7
        Me.g_price.HeaderText = "ราคา"
        Me.g_price.Name = "g_price"
        Me.g_price.ReadOnly = True
        Me.g_price.Width = 58
        '
        'g_ordid
        '
        Me.g_ordid.HeaderText = "ordid"
        Me.g_ordid.Name = "g_ordid"
        Me.g_ordid.ReadOnly = True
        Me.g_ordid.Visible = False
        '
        'g_stat
        '
        Me.g_stat.HeaderText = "Status"
        Me.g_stat.Name = "g_stat"
        Me.g_stat.ReadOnly = True
        Me.g_stat.Visible = False
        '
        'g_ordfood
        '
        Me.g_ordfood.HeaderText = "Column1"
        Me.g_ordfood.Name = "g_ordfood"
        Me.g_ordfood.ReadOnly = True
        Me.g_ordfood.Visible = False
        '
        'g_ordfname_eng
        '
        Me.g_ordfname_eng.HeaderText = "Column1"
        Me.g_ordfname_eng.Name = "g_ordfname_eng"
        Me.g_ordfname_eng.ReadOnly = True
        Me.g_ordfname_eng.Visible = False
        '
        'g_ordprn
        '
        Me.g_ordprn.HeaderText = "Column1"
        Me.g_ordprn.Name = "g_ordprn"
        Me.g_ordprn.ReadOnly = True
        Me.g_ordprn.Visible = False
        '
        'g_ordfnamesp_eng
        '
        Me.g_ordfnamesp_eng.HeaderText = "Column1"
        Me.g_ordfnamesp_eng.Name = "g_ordfnamesp_eng"
        Me.g_ordfnamesp_eng.ReadOnly = True
        Me.g_ordfnamesp_eng.Visible = False
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "Emp_Name"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        Me.Emp_Name.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(2, 528)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(494, 73)
        Me.Panel3.TabIndex = 1
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel9.Controls.Add(Me.Panel12)
        Me.Panel9.Controls.Add(Me.Panel8)
        Me.Panel9.Controls.Add(Me.Panel13)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(492, 71)
        Me.Panel9.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.t_total)
        Me.Panel12.Controls.Add(Me.Label2)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(146, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(184, 71)
        Me.Panel12.TabIndex = 2
        '
        't_total
        '
        Me.t_total.BackColor = System.Drawing.Color.Yellow
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_total.ForeColor = System.Drawing.Color.Black
        Me.t_total.Location = New System.Drawing.Point(12, 25)
        Me.t_total.Margin = New System.Windows.Forms.Padding(2)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t_total.Size = New System.Drawing.Size(168, 30)
        Me.t_total.TabIndex = 0
        Me.t_total.Text = "0.00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ยอดรวม"
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel8.ForeColor = System.Drawing.Color.White
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(146, 71)
        Me.Panel8.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 18)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ไม่ระบุ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(1, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "พนักงานรับรายการ"
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(145, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(347, 59)
        Me.Panel10.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "โต๊ะ :"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Button18)
        Me.Panel13.Controls.Add(Me.Button6)
        Me.Panel13.Controls.Add(Me.Button17)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel13.Location = New System.Drawing.Point(330, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(162, 71)
        Me.Panel13.TabIndex = 3
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Button18.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.SystemColors.MenuHighlight
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = My.Resources.Resources.clear2
        Me.Button18.Location = New System.Drawing.Point(4, 0)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(44, 71)
        Me.Button18.TabIndex = 2
        Me.Button18.Text = "1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Resources.Arrow2
        Me.Button6.Location = New System.Drawing.Point(48, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 71)
        Me.Button6.TabIndex = 0
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = My.Resources.Resources.Arrow1
        Me.Button17.Location = New System.Drawing.Point(105, 0)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 71)
        Me.Button17.TabIndex = 1
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.Button16)
        Me.GroupBox6.Controls.Add(Me.Button19)
        Me.GroupBox6.Controls.Add(Me.Button14)
        Me.GroupBox6.Controls.Add(Me.Button13)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox6.Location = New System.Drawing.Point(498, 0)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(52, 603)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'Button16
        '
        Me.Button16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Black
        Me.Button16.Image = My.Resources.Resources.search3
        Me.Button16.Location = New System.Drawing.Point(2, 512)
        Me.Button16.Margin = New System.Windows.Forms.Padding(2)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(48, 71)
        Me.Button16.TabIndex = 7
        Me.Button16.Text = "ค้นหา"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Blue
        Me.Button19.Image = My.Resources.Resources.Assignment30
        Me.Button19.Location = New System.Drawing.Point(2, 441)
        Me.Button19.Margin = New System.Windows.Forms.Padding(2)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(48, 71)
        Me.Button19.TabIndex = 6
        Me.Button19.Text = "รวมบิล"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.UseVisualStyleBackColor = True
        Me.Button19.Visible = False
        '
        'Button14
        '
        Me.Button14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button14.Location = New System.Drawing.Point(2, 370)
        Me.Button14.Margin = New System.Windows.Forms.Padding(2)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(48, 71)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "ย้ายโต๊ะ"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button13
        '
        Me.Button13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Green
        Me.Button13.Location = New System.Drawing.Point(2, 299)
        Me.Button13.Margin = New System.Windows.Forms.Padding(2)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(48, 71)
        Me.Button13.TabIndex = 4
        Me.Button13.Text = "พิมพ์ซ้ำ"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = My.Resources.Resources.delete_icon499
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(2, 228)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 71)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "ยกเลิก"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button5.BackgroundImage = My.Resources.Resources.Calculator_48
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = My.Resources.Resources._1234
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.Location = New System.Drawing.Point(2, 157)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 71)
        Me.Button5.TabIndex = 2
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = My.Resources.Resources.edit_remove
        Me.Button3.Location = New System.Drawing.Point(2, 86)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 71)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "ลด"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.plus_icon61
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(2, 15)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 71)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "เพิ่ม"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(631, 603)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "รายการอาหาร"
        '
        'Button10
        '
        Me.Button10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Location = New System.Drawing.Point(605, 573)
        Me.Button10.Margin = New System.Windows.Forms.Padding(2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(24, 27)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = "ล้างรายการ"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Button12)
        Me.GroupBox4.Controls.Add(Me.Button11)
        Me.GroupBox4.Controls.Add(Me.b_save)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Btn_HoldPage)
        Me.GroupBox4.Controls.Add(Me.btn_PrintKit)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox4.Location = New System.Drawing.Point(631, 0)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(90, 603)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "รายการคำสั่ง"
        '
        'Button12
        '
        Me.Button12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button12.Location = New System.Drawing.Point(2, 533)
        Me.Button12.Margin = New System.Windows.Forms.Padding(2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(86, 74)
        Me.Button12.TabIndex = 16
        Me.Button12.Text = "จำนวนลูกค้า"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button11
        '
        Me.Button11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button11.Image = My.Resources.Resources.test
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.Location = New System.Drawing.Point(2, 459)
        Me.Button11.Margin = New System.Windows.Forms.Padding(2)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(86, 74)
        Me.Button11.TabIndex = 15
        Me.Button11.Text = "พนักงานรับ order"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'b_save
        '
        Me.b_save.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.b_save.Dock = System.Windows.Forms.DockStyle.Top
        Me.b_save.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.b_save.ForeColor = System.Drawing.Color.Red
        Me.b_save.Location = New System.Drawing.Point(2, 385)
        Me.b_save.Margin = New System.Windows.Forms.Padding(2)
        Me.b_save.Name = "b_save"
        Me.b_save.Size = New System.Drawing.Size(86, 74)
        Me.b_save.TabIndex = 9
        Me.b_save.Text = "Hold order"
        Me.b_save.UseVisualStyleBackColor = True
        Me.b_save.Visible = False
        '
        'Button9
        '
        Me.Button9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Gray
        Me.Button9.Image = My.Resources.Resources.bill
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.Location = New System.Drawing.Point(2, 311)
        Me.Button9.Margin = New System.Windows.Forms.Padding(2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(86, 74)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "ยกเลิกบิล"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button8
        '
        Me.Button8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Purple
        Me.Button8.Image = My.Resources.Resources.Money_Coin_Icon
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.Location = New System.Drawing.Point(2, 237)
        Me.Button8.Margin = New System.Windows.Forms.Padding(2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(86, 74)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "รับชำระ"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button7
        '
        Me.Button7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Green
        Me.Button7.Image = My.Resources.Resources.Cash_register_64
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(2, 163)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(86, 74)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "เช็คบิล"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Btn_HoldPage
        '
        Me.Btn_HoldPage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Btn_HoldPage.Dock = System.Windows.Forms.DockStyle.Top
        Me.Btn_HoldPage.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn_HoldPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn_HoldPage.Location = New System.Drawing.Point(2, 89)
        Me.Btn_HoldPage.Name = "Btn_HoldPage"
        Me.Btn_HoldPage.Size = New System.Drawing.Size(86, 74)
        Me.Btn_HoldPage.TabIndex = 0
        Me.Btn_HoldPage.Text = "ส่งก่อน"
        Me.Btn_HoldPage.UseVisualStyleBackColor = False
        '
        'btn_PrintKit
        '
        Me.btn_PrintKit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_PrintKit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn_PrintKit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btn_PrintKit.ForeColor = System.Drawing.Color.Red
        Me.btn_PrintKit.Image = My.Resources.Resources.pan_icon_771
        Me.btn_PrintKit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_PrintKit.Location = New System.Drawing.Point(2, 15)
        Me.btn_PrintKit.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_PrintKit.Name = "btn_PrintKit"
        Me.btn_PrintKit.Size = New System.Drawing.Size(86, 74)
        Me.btn_PrintKit.TabIndex = 10
        Me.btn_PrintKit.Text = "พิมพ์ครัว"
        Me.btn_PrintKit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_PrintKit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.p_Gfood_dis)
        Me.GroupBox1.Controls.Add(Me.p_Gfood_bt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1280, 153)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ประเภทอาหาร"
        '
        'p_Gfood_dis
        '
        Me.p_Gfood_dis.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.p_Gfood_dis.BackColor = System.Drawing.Color.Transparent
        Me.p_Gfood_dis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_Gfood_dis.Location = New System.Drawing.Point(3, 16)
        Me.p_Gfood_dis.Margin = New System.Windows.Forms.Padding(2)
        Me.p_Gfood_dis.Name = "p_Gfood_dis"
        Me.p_Gfood_dis.Size = New System.Drawing.Size(1185, 134)
        Me.p_Gfood_dis.TabIndex = 1
        '
        'p_Gfood_bt
        '
        Me.p_Gfood_bt.BackColor = System.Drawing.Color.Transparent
        Me.p_Gfood_bt.Controls.Add(Me.l_Gfood)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gback)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gnext)
        Me.p_Gfood_bt.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_Gfood_bt.Location = New System.Drawing.Point(1188, 16)
        Me.p_Gfood_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.p_Gfood_bt.Name = "p_Gfood_bt"
        Me.p_Gfood_bt.Size = New System.Drawing.Size(89, 134)
        Me.p_Gfood_bt.TabIndex = 2
        '
        'l_Gfood
        '
        Me.l_Gfood.AutoSize = True
        Me.l_Gfood.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_Gfood.ForeColor = System.Drawing.Color.Black
        Me.l_Gfood.Location = New System.Drawing.Point(-39, 65)
        Me.l_Gfood.Name = "l_Gfood"
        Me.l_Gfood.Size = New System.Drawing.Size(45, 23)
        Me.l_Gfood.TabIndex = 4
        Me.l_Gfood.Text = "0/0"
        Me.l_Gfood.Visible = False
        '
        'b_Gback
        '
        Me.b_Gback.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.b_Gback.Image = My.Resources.Resources._121
        Me.b_Gback.Location = New System.Drawing.Point(4, 5)
        Me.b_Gback.Name = "b_Gback"
        Me.b_Gback.Size = New System.Drawing.Size(81, 59)
        Me.b_Gback.TabIndex = 3
        Me.b_Gback.UseVisualStyleBackColor = True
        '
        'b_Gnext
        '
        Me.b_Gnext.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.b_Gnext.BackColor = System.Drawing.Color.Transparent
        Me.b_Gnext.Image = My.Resources.Resources._22
        Me.b_Gnext.Location = New System.Drawing.Point(4, 67)
        Me.b_Gnext.Name = "b_Gnext"
        Me.b_Gnext.Size = New System.Drawing.Size(81, 59)
        Me.b_Gnext.TabIndex = 2
        Me.b_Gnext.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.GroupBox7)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 809)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1280, 91)
        Me.Panel2.TabIndex = 3
        '
        'Button15
        '
        Me.Button15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button15.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = My.Resources.Resources.dressing2
        Me.Button15.Location = New System.Drawing.Point(877, 0)
        Me.Button15.Margin = New System.Windows.Forms.Padding(2)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(85, 89)
        Me.Button15.TabIndex = 6
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(877, 89)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.l_Lfood)
        Me.Panel7.Controls.Add(Me.b_Lnext)
        Me.Panel7.Controls.Add(Me.b_Lback)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(971, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(307, 89)
        Me.Panel7.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Image = My.Resources.Resources.exit13
        Me.Button1.Location = New System.Drawing.Point(217, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 89)
        Me.Button1.TabIndex = 8
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'l_Lfood
        '
        Me.l_Lfood.AutoSize = True
        Me.l_Lfood.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_Lfood.ForeColor = System.Drawing.Color.Transparent
        Me.l_Lfood.Location = New System.Drawing.Point(89, 30)
        Me.l_Lfood.Name = "l_Lfood"
        Me.l_Lfood.Size = New System.Drawing.Size(37, 18)
        Me.l_Lfood.TabIndex = 7
        Me.l_Lfood.Text = "0/0"
        '
        'b_Lnext
        '
        Me.b_Lnext.BackColor = System.Drawing.Color.Transparent
        Me.b_Lnext.Image = My.Resources.Resources.right
        Me.b_Lnext.Location = New System.Drawing.Point(131, 0)
        Me.b_Lnext.Name = "b_Lnext"
        Me.b_Lnext.Size = New System.Drawing.Size(81, 89)
        Me.b_Lnext.TabIndex = 5
        Me.b_Lnext.UseVisualStyleBackColor = False
        '
        'b_Lback
        '
        Me.b_Lback.Dock = System.Windows.Forms.DockStyle.Left
        Me.b_Lback.Image = My.Resources.Resources.left
        Me.b_Lback.Location = New System.Drawing.Point(0, 0)
        Me.b_Lback.Name = "b_Lback"
        Me.b_Lback.Size = New System.Drawing.Size(81, 89)
        Me.b_Lback.TabIndex = 6
        Me.b_Lback.UseVisualStyleBackColor = True
        '
        'Order_dev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = False
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 900)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Order_dev"
        Me.Text = "รับออเดอร์อาหาร"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.p_Gfood_bt.ResumeLayout(False)
        Me.p_Gfood_bt.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
