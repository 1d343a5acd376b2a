Partial Class Order_Bill1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Order_Bill1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGrid_bill = New System.Windows.Forms.DataGridView
        Me.Index_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordid_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfnamesp_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordqty_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordprice_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordstat_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodsusales_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdiscount_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfood_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprom_l = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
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
        Me.Panel_b = New System.Windows.Forms.Panel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt_Bill = New System.Windows.Forms.Button
        Me.bt_Exit = New System.Windows.Forms.Button
        Me.t_discount = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.t_net = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.t_discash = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_disper = New System.Windows.Forms.TextBox
        Me.Panel_L = New System.Windows.Forms.Panel
        Me.Panel_total = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_total = New System.Windows.Forms.TextBox
        Me.Panel_r = New System.Windows.Forms.Panel
        Me.Panel_command = New System.Windows.Forms.Panel
        Me.bt_addall_money = New System.Windows.Forms.Button
        Me.bt_add_money = New System.Windows.Forms.Button
        Me.bt_addall_none = New System.Windows.Forms.Button
        Me.bt_add_none = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGrid_none, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel_b.SuspendLayout()
        Me.Panel_L.SuspendLayout()
        Me.Panel_total.SuspendLayout()
        Me.Panel_r.SuspendLayout()
        Me.Panel_command.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox1.Size = New System.Drawing.Size(503, 484)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DataGrid_bill
        '
        Me.DataGrid_bill.AllowUserToAddRows = False
        Me.DataGrid_bill.AllowUserToDeleteRows = False
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle34.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DataGrid_bill.BackgroundColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGrid_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Index_l, Me.ordid_l, Me.ordfnamesp_l, Me.ordqty_l, Me.ordprice_l, Me.ordstat_l, Me.fodsusales_l, Me.fdiscount_l, Me.ordfood_l, Me.fodprom_l})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGrid_bill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_bill.Location = New System.Drawing.Point(2, 55)
        Me.DataGrid_bill.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGrid_bill.Name = "DataGrid_bill"
        Me.DataGrid_bill.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_bill.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.MediumBlue
        Me.DataGrid_bill.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DataGrid_bill.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_bill.RowTemplate.Height = 40
        Me.DataGrid_bill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_bill.Size = New System.Drawing.Size(499, 427)
        Me.DataGrid_bill.TabIndex = 0
        '
        'Index_l
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Index_l.DefaultCellStyle = DataGridViewCellStyle3
        Me.Index_l.FillWeight = 70.0!
        Me.Index_l.HeaderText = "ลำดับ"
        Me.Index_l.Name = "Index_l"
        Me.Index_l.ReadOnly = True
        Me.Index_l.Width = 55
        '
        'ordid_l
        '
        Me.ordid_l.HeaderText = "ID"
        Me.ordid_l.Name = "ordid_l"
        Me.ordid_l.ReadOnly = True
        Me.ordid_l.Visible = False
        '
        'ordfnamesp_l
        '
        Me.ordfnamesp_l.FillWeight = 220.0!
        Me.ordfnamesp_l.HeaderText = "รายการ"
        Me.ordfnamesp_l.Name = "ordfnamesp_l"
        Me.ordfnamesp_l.ReadOnly = True
        Me.ordfnamesp_l.Width = 220
        '
        'ordqty_l
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ordqty_l.DefaultCellStyle = DataGridViewCellStyle20
        Me.ordqty_l.HeaderText = "จำนวน"
        Me.ordqty_l.Name = "ordqty_l"
        Me.ordqty_l.ReadOnly = True
        Me.ordqty_l.Width = 80
        '
        'ordprice_l
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ordprice_l.DefaultCellStyle = DataGridViewCellStyle24
        Me.ordprice_l.FillWeight = 120.0!
        Me.ordprice_l.HeaderText = "ราคา"
        Me.ordprice_l.Name = "ordprice_l"
        Me.ordprice_l.ReadOnly = True
        Me.ordprice_l.Width = 110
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(2, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(499, 33)
        Me.Panel2.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(172, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 25)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "ส่วนที่คิดเงิน"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGrid_none)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(73, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(436, 620)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'DataGrid_none
        '
        Me.DataGrid_none.AllowUserToAddRows = False
        Me.DataGrid_none.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_none.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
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
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_none.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGrid_none.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_none.RowTemplate.Height = 40
        Me.DataGrid_none.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_none.Size = New System.Drawing.Size(432, 563)
        Me.DataGrid_none.TabIndex = 1
        '
        'Index_r
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Index_r.DefaultCellStyle = DataGridViewCellStyle13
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
        Me.ordfnamesp_r.Width = 200
        '
        'ordqty_r
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ordqty_r.DefaultCellStyle = DataGridViewCellStyle14
        Me.ordqty_r.HeaderText = "จำนวน"
        Me.ordqty_r.Name = "ordqty_r"
        Me.ordqty_r.ReadOnly = True
        Me.ordqty_r.Width = 77
        '
        'ordprice_r
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ordprice_r.DefaultCellStyle = DataGridViewCellStyle19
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
        Me.Panel1.Size = New System.Drawing.Size(432, 33)
        Me.Panel1.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(128, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(176, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ส่วนที่ยังไม่คิดเงิน"
        '
        'Panel_b
        '
        Me.Panel_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_b.Controls.Add(Me.TextBox2)
        Me.Panel_b.Controls.Add(Me.TextBox1)
        Me.Panel_b.Controls.Add(Me.Button4)
        Me.Panel_b.Controls.Add(Me.Label14)
        Me.Panel_b.Controls.Add(Me.Label13)
        Me.Panel_b.Controls.Add(Me.Label12)
        Me.Panel_b.Controls.Add(Me.Label11)
        Me.Panel_b.Controls.Add(Me.Label5)
        Me.Panel_b.Controls.Add(Me.Button3)
        Me.Panel_b.Controls.Add(Me.Label2)
        Me.Panel_b.Controls.Add(Me.bt_Bill)
        Me.Panel_b.Controls.Add(Me.bt_Exit)
        Me.Panel_b.Controls.Add(Me.t_discount)
        Me.Panel_b.Controls.Add(Me.Label8)
        Me.Panel_b.Controls.Add(Me.Label7)
        Me.Panel_b.Controls.Add(Me.t_net)
        Me.Panel_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_b.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel_b.Location = New System.Drawing.Point(0, 622)
        Me.Panel_b.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_b.Name = "Panel_b"
        Me.Panel_b.Size = New System.Drawing.Size(1016, 124)
        Me.Panel_b.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(513, 78)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 27)
        Me.TextBox2.TabIndex = 24
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(403, 78)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 27)
        Me.TextBox1.TabIndex = 23
        Me.TextBox1.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(9, 14)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(97, 80)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "บิลฟรี"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(416, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 20)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "เปอร์เซ็นต์"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(354, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 20)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "00000"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(206, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(121, 20)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "หมายเลขสมาชิก"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(224, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "ส่วนลดสมาชิก"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(354, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "0"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = My.Resources.Resources.users
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(110, 14)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(97, 80)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "สมาชิก"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(386, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ยอดเงินที่สามารถให้ส่วนลดได้"
        Me.Label2.Visible = False
        '
        'bt_Bill
        '
        Me.bt_Bill.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.bt_Bill.Image = My.Resources.Resources.printbill
        Me.bt_Bill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_Bill.Location = New System.Drawing.Point(827, 16)
        Me.bt_Bill.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_Bill.Name = "bt_Bill"
        Me.bt_Bill.Size = New System.Drawing.Size(97, 80)
        Me.bt_Bill.TabIndex = 12
        Me.bt_Bill.Text = "พิมพ์บิล"
        Me.bt_Bill.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.bt_Bill.UseVisualStyleBackColor = True
        '
        'bt_Exit
        '
        Me.bt_Exit.Image = My.Resources.Resources.exit13
        Me.bt_Exit.Location = New System.Drawing.Point(928, 16)
        Me.bt_Exit.Margin = New System.Windows.Forms.Padding(2)
        Me.bt_Exit.Name = "bt_Exit"
        Me.bt_Exit.Size = New System.Drawing.Size(85, 80)
        Me.bt_Exit.TabIndex = 13
        Me.bt_Exit.UseVisualStyleBackColor = True
        '
        't_discount
        '
        Me.t_discount.BackColor = System.Drawing.Color.CornflowerBlue
        Me.t_discount.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_discount.ForeColor = System.Drawing.SystemColors.Menu
        Me.t_discount.Location = New System.Drawing.Point(615, 14)
        Me.t_discount.Margin = New System.Windows.Forms.Padding(2)
        Me.t_discount.Name = "t_discount"
        Me.t_discount.ReadOnly = True
        Me.t_discount.Size = New System.Drawing.Size(133, 30)
        Me.t_discount.TabIndex = 1
        Me.t_discount.Text = "0"
        Me.t_discount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_discount.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(782, 58)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 19)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "บาท"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(513, 58)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 19)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "ยอดเงินสุทธิ"
        '
        't_net
        '
        Me.t_net.BackColor = System.Drawing.Color.Yellow
        Me.t_net.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.t_net.Location = New System.Drawing.Point(615, 55)
        Me.t_net.Margin = New System.Windows.Forms.Padding(2)
        Me.t_net.Name = "t_net"
        Me.t_net.ReadOnly = True
        Me.t_net.Size = New System.Drawing.Size(163, 27)
        Me.t_net.TabIndex = 9
        Me.t_net.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.calculator21
        Me.Button1.Location = New System.Drawing.Point(169, 67)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 65)
        Me.Button1.TabIndex = 16
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.calculator2
        Me.Button2.Location = New System.Drawing.Point(435, 67)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 65)
        Me.Button2.TabIndex = 15
        Me.Button2.UseVisualStyleBackColor = True
        '
        't_discash
        '
        Me.t_discash.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_discash.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_discash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t_discash.Location = New System.Drawing.Point(334, 82)
        Me.t_discash.Margin = New System.Windows.Forms.Padding(2)
        Me.t_discash.Name = "t_discash"
        Me.t_discash.ReadOnly = True
        Me.t_discash.Size = New System.Drawing.Size(98, 27)
        Me.t_discash.TabIndex = 7
        Me.t_discash.Text = "0.00"
        Me.t_discash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 85)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "ส่วนลด(%)"
        '
        't_disper
        '
        Me.t_disper.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_disper.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t_disper.Location = New System.Drawing.Point(91, 82)
        Me.t_disper.Margin = New System.Windows.Forms.Padding(2)
        Me.t_disper.Name = "t_disper"
        Me.t_disper.ReadOnly = True
        Me.t_disper.Size = New System.Drawing.Size(75, 27)
        Me.t_disper.TabIndex = 5
        Me.t_disper.Text = "0"
        Me.t_disper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Panel_L.Size = New System.Drawing.Size(505, 622)
        Me.Panel_L.TabIndex = 3
        '
        'Panel_total
        '
        Me.Panel_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel_total.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.Panel_total.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_total.Controls.Add(Me.Button18)
        Me.Panel_total.Controls.Add(Me.Button6)
        Me.Panel_total.Controls.Add(Me.Button17)
        Me.Panel_total.Controls.Add(Me.t_disper)
        Me.Panel_total.Controls.Add(Me.Label4)
        Me.Panel_total.Controls.Add(Me.Button2)
        Me.Panel_total.Controls.Add(Me.Button1)
        Me.Panel_total.Controls.Add(Me.Label3)
        Me.Panel_total.Controls.Add(Me.Label1)
        Me.Panel_total.Controls.Add(Me.t_total)
        Me.Panel_total.Controls.Add(Me.Label6)
        Me.Panel_total.Controls.Add(Me.t_discash)
        Me.Panel_total.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_total.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Panel_total.Location = New System.Drawing.Point(0, 484)
        Me.Panel_total.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_total.Name = "Panel_total"
        Me.Panel_total.Size = New System.Drawing.Size(503, 136)
        Me.Panel_total.TabIndex = 1
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Transparent
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = My.Resources.Resources.clear2
        Me.Button18.Location = New System.Drawing.Point(341, 3)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(44, 61)
        Me.Button18.TabIndex = 23
        Me.Button18.Text = "1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Resources.Arrow2
        Me.Button6.Location = New System.Drawing.Point(386, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 61)
        Me.Button6.TabIndex = 21
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = My.Resources.Resources.Arrow1
        Me.Button17.Location = New System.Drawing.Point(442, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 61)
        Me.Button17.TabIndex = 22
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(234, 85)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 18)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "ส่วนลดเงินสด"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(280, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "บาท"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ยอดเงินรวม"
        '
        't_total
        '
        Me.t_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_total.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t_total.Location = New System.Drawing.Point(92, 7)
        Me.t_total.Margin = New System.Windows.Forms.Padding(2)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.Size = New System.Drawing.Size(184, 33)
        Me.t_total.TabIndex = 0
        Me.t_total.Text = "0"
        Me.t_total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_r
        '
        Me.Panel_r.BackColor = System.Drawing.Color.Transparent
        Me.Panel_r.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_r.Controls.Add(Me.GroupBox2)
        Me.Panel_r.Controls.Add(Me.Panel_command)
        Me.Panel_r.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_r.Location = New System.Drawing.Point(505, 0)
        Me.Panel_r.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_r.Name = "Panel_r"
        Me.Panel_r.Size = New System.Drawing.Size(511, 622)
        Me.Panel_r.TabIndex = 4
        '
        'Panel_command
        '
        Me.Panel_command.Controls.Add(Me.bt_addall_money)
        Me.Panel_command.Controls.Add(Me.bt_add_money)
        Me.Panel_command.Controls.Add(Me.bt_addall_none)
        Me.Panel_command.Controls.Add(Me.bt_add_none)
        Me.Panel_command.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_command.Location = New System.Drawing.Point(0, 0)
        Me.Panel_command.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_command.Name = "Panel_command"
        Me.Panel_command.Size = New System.Drawing.Size(73, 620)
        Me.Panel_command.TabIndex = 2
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
        'Order_Bill1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_r)
        Me.Controls.Add(Me.Panel_L)
        Me.Controls.Add(Me.Panel_b)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimizeBox = False
        Me.Name = "Order_Bill1"
        Me.Text = "พิมพ์บิล"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid_bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGrid_none, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_b.ResumeLayout(False)
        Me.Panel_b.PerformLayout()
        Me.Panel_L.ResumeLayout(False)
        Me.Panel_total.ResumeLayout(False)
        Me.Panel_total.PerformLayout()
        Me.Panel_r.ResumeLayout(False)
        Me.Panel_command.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
