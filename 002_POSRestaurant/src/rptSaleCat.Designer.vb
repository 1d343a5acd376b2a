<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSaleCat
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TbReport = New System.Windows.Forms.ToolStripButton()
        Me.tbExport = New System.Windows.Forms.ToolStripButton()
        Me.TbClose = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RbYtd = New System.Windows.Forms.RadioButton()
        Me.dgvlist = New System.Windows.Forms.DataGridView()
        Me.order = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpdesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.total_amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.discountp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.discountm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Tship = New System.Windows.Forms.ComboBox()
        Me.Fship = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fdate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Var_MN2 = New System.Windows.Forms.ComboBox()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.Var_HR2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Var_MN1 = New System.Windows.Forms.ComboBox()
        Me.Var_HR1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RbYear = New System.Windows.Forms.RadioButton()
        Me.RbMonth = New System.Windows.Forms.RadioButton()
        Me.Rb30 = New System.Windows.Forms.RadioButton()
        Me.Rb7 = New System.Windows.Forms.RadioButton()
        Me.RbToday = New System.Windows.Forms.RadioButton()
        Me.RbDuration = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.crvCat_Paper = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CrysSaleCat_Paper1 = New POS_Restaurant.CrysSaleCat_Paper()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.crvCat = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CrysSaleCat1 = New POS_Restaurant.CrysSaleCat()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.TbReport, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 71)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.Colorful_Chart64
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(154, 68)
        Me.ToolStripButton1.Text = "แสดงรายงาน"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.Chart_bar
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(125, 68)
        Me.TbReport.Text = "แสดงกราฟ"
        '
        'tbExport
        '
        Me.tbExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExport.Image = My.Resources.Resources.XLS_64
        Me.tbExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExport.Name = "tbExport"
        Me.tbExport.Size = New System.Drawing.Size(156, 68)
        Me.tbExport.Text = "Export ข้อมูล"
        '
        'TbClose
        '
        Me.TbClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbClose.Image = My.Resources.Resources.exit13
        Me.TbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbClose.Name = "TbClose"
        Me.TbClose.Size = New System.Drawing.Size(140, 68)
        Me.TbClose.Text = "ปิดหน้าจอ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RbYtd)
        Me.GroupBox1.Controls.Add(Me.dgvlist)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.RbYear)
        Me.GroupBox1.Controls.Add(Me.RbMonth)
        Me.GroupBox1.Controls.Add(Me.Rb30)
        Me.GroupBox1.Controls.Add(Me.Rb7)
        Me.GroupBox1.Controls.Add(Me.RbToday)
        Me.GroupBox1.Controls.Add(Me.RbDuration)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 183)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือกประเภทรายงาน"
        '
        'RbYtd
        '
        Me.RbYtd.AutoSize = True
        Me.RbYtd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbYtd.Location = New System.Drawing.Point(312, 39)
        Me.RbYtd.Name = "RbYtd"
        Me.RbYtd.Size = New System.Drawing.Size(116, 20)
        Me.RbYtd.TabIndex = 11
        Me.RbYtd.Text = "รายงานเมื่อวาน"
        Me.RbYtd.UseVisualStyleBackColor = True
        '
        'dgvlist
        '
        Me.dgvlist.AllowUserToAddRows = False
        Me.dgvlist.AllowUserToDeleteRows = False
        Me.dgvlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvlist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.order, Me.grpdesc, Me.total_amt, Me.discountp, Me.discountm, Me.price})
        Me.dgvlist.Location = New System.Drawing.Point(41, 26)
        Me.dgvlist.Name = "dgvlist"
        Me.dgvlist.ReadOnly = True
        Me.dgvlist.Size = New System.Drawing.Size(188, 168)
        Me.dgvlist.TabIndex = 0
        Me.dgvlist.Visible = False
        '
        'order
        '
        Me.order.DataPropertyName = "order"
        Me.order.HeaderText = "ลำดับที่"
        Me.order.Name = "order"
        Me.order.ReadOnly = True
        '
        'grpdesc
        '
        Me.grpdesc.DataPropertyName = "grpdesc"
        Me.grpdesc.HeaderText = "หมวดอาหาร"
        Me.grpdesc.Name = "grpdesc"
        Me.grpdesc.ReadOnly = True
        Me.grpdesc.Width = 150
        '
        'total_amt
        '
        Me.total_amt.DataPropertyName = "total_amt"
        Me.total_amt.HeaderText = "Column1"
        Me.total_amt.Name = "total_amt"
        Me.total_amt.ReadOnly = True
        '
        'discountp
        '
        Me.discountp.DataPropertyName = "discountp"
        Me.discountp.HeaderText = "Column2"
        Me.discountp.Name = "discountp"
        Me.discountp.ReadOnly = True
        '
        'discountm
        '
        Me.discountm.DataPropertyName = "discountm"
        Me.discountm.HeaderText = "Column3"
        Me.discountm.Name = "discountm"
        Me.discountm.ReadOnly = True
        '
        'price
        '
        Me.price.DataPropertyName = "price"
        Me.price.HeaderText = "ยอดขาย"
        Me.price.Name = "price"
        Me.price.ReadOnly = True
        Me.price.Width = 150
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Tship)
        Me.GroupBox3.Controls.Add(Me.Fship)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.fdate)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Var_MN2)
        Me.GroupBox3.Controls.Add(Me.tdate)
        Me.GroupBox3.Controls.Add(Me.Var_HR2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Var_MN1)
        Me.GroupBox3.Controls.Add(Me.Var_HR1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(510, 123)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(506, 81)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'Tship
        '
        Me.Tship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tship.FormattingEnabled = True
        Me.Tship.Location = New System.Drawing.Point(458, 50)
        Me.Tship.Name = "Tship"
        Me.Tship.Size = New System.Drawing.Size(45, 24)
        Me.Tship.TabIndex = 24
        Me.Tship.Visible = False
        '
        'Fship
        '
        Me.Fship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fship.FormattingEnabled = True
        Me.Fship.Location = New System.Drawing.Point(458, 22)
        Me.Fship.Name = "Fship"
        Me.Fship.Size = New System.Drawing.Size(45, 24)
        Me.Fship.TabIndex = 25
        Me.Fship.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(392, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 16)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = " :"
        Me.Label5.Visible = False
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(83, 21)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(200, 23)
        Me.fdate.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(296, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "เวลา :"
        Me.Label1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(392, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 16)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = " :"
        Me.Label6.Visible = False
        '
        'Var_MN2
        '
        Me.Var_MN2.FormattingEnabled = True
        Me.Var_MN2.Location = New System.Drawing.Point(409, 50)
        Me.Var_MN2.Name = "Var_MN2"
        Me.Var_MN2.Size = New System.Drawing.Size(45, 24)
        Me.Var_MN2.TabIndex = 21
        Me.Var_MN2.Text = "00"
        Me.Var_MN2.Visible = False
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(83, 49)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(200, 23)
        Me.tdate.TabIndex = 2
        '
        'Var_HR2
        '
        Me.Var_HR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Var_HR2.FormattingEnabled = True
        Me.Var_HR2.Location = New System.Drawing.Point(340, 50)
        Me.Var_HR2.Name = "Var_HR2"
        Me.Var_HR2.Size = New System.Drawing.Size(52, 24)
        Me.Var_HR2.TabIndex = 20
        Me.Var_HR2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(296, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "เวลา :"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(6, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "วันที่เริ่มต้น"
        '
        'Var_MN1
        '
        Me.Var_MN1.FormattingEnabled = True
        Me.Var_MN1.Location = New System.Drawing.Point(409, 22)
        Me.Var_MN1.Name = "Var_MN1"
        Me.Var_MN1.Size = New System.Drawing.Size(45, 24)
        Me.Var_MN1.TabIndex = 22
        Me.Var_MN1.Text = "00"
        Me.Var_MN1.Visible = False
        '
        'Var_HR1
        '
        Me.Var_HR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Var_HR1.FormattingEnabled = True
        Me.Var_HR1.Location = New System.Drawing.Point(340, 22)
        Me.Var_HR1.Name = "Var_HR1"
        Me.Var_HR1.Size = New System.Drawing.Size(52, 24)
        Me.Var_HR1.TabIndex = 21
        Me.Var_HR1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(11, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "วันที่สิ้นสุด"
        '
        'RbYear
        '
        Me.RbYear.AutoSize = True
        Me.RbYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbYear.Location = New System.Drawing.Point(312, 135)
        Me.RbYear.Name = "RbYear"
        Me.RbYear.Size = New System.Drawing.Size(124, 20)
        Me.RbYear.TabIndex = 9
        Me.RbYear.Text = "รายงานปีปัจจุบัน"
        Me.RbYear.UseVisualStyleBackColor = True
        '
        'RbMonth
        '
        Me.RbMonth.AutoSize = True
        Me.RbMonth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbMonth.Location = New System.Drawing.Point(312, 111)
        Me.RbMonth.Name = "RbMonth"
        Me.RbMonth.Size = New System.Drawing.Size(145, 20)
        Me.RbMonth.TabIndex = 8
        Me.RbMonth.Text = "รายงานเดือนปัจจุบัน"
        Me.RbMonth.UseVisualStyleBackColor = True
        '
        'Rb30
        '
        Me.Rb30.AutoSize = True
        Me.Rb30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Rb30.Location = New System.Drawing.Point(312, 88)
        Me.Rb30.Name = "Rb30"
        Me.Rb30.Size = New System.Drawing.Size(144, 20)
        Me.Rb30.TabIndex = 7
        Me.Rb30.Text = "รายงาน 30 วันล่าสุด"
        Me.Rb30.UseVisualStyleBackColor = True
        '
        'Rb7
        '
        Me.Rb7.AutoSize = True
        Me.Rb7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Rb7.Location = New System.Drawing.Point(312, 64)
        Me.Rb7.Name = "Rb7"
        Me.Rb7.Size = New System.Drawing.Size(136, 20)
        Me.Rb7.TabIndex = 6
        Me.Rb7.Text = "รายงาน 7 วันล่าสุด"
        Me.Rb7.UseVisualStyleBackColor = True
        '
        'RbToday
        '
        Me.RbToday.AutoSize = True
        Me.RbToday.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbToday.Location = New System.Drawing.Point(312, 18)
        Me.RbToday.Name = "RbToday"
        Me.RbToday.Size = New System.Drawing.Size(111, 20)
        Me.RbToday.TabIndex = 5
        Me.RbToday.Text = "รายงานรายวัน"
        Me.RbToday.UseVisualStyleBackColor = True
        '
        'RbDuration
        '
        Me.RbDuration.AutoSize = True
        Me.RbDuration.Checked = True
        Me.RbDuration.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbDuration.Location = New System.Drawing.Point(312, 162)
        Me.RbDuration.Name = "RbDuration"
        Me.RbDuration.Size = New System.Drawing.Size(176, 20)
        Me.RbDuration.TabIndex = 0
        Me.RbDuration.TabStop = True
        Me.RbDuration.Text = "รายงานเลือกตามช่วงเวลา"
        Me.RbDuration.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 71)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.crvCat_Paper)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.crvCat)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 675)
        Me.SplitContainer1.SplitterDistance = 183
        Me.SplitContainer1.TabIndex = 5
        '
        'crvCat_Paper
        '
        Me.crvCat_Paper.ActiveViewIndex = 0
        Me.crvCat_Paper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvCat_Paper.DisplayGroupTree = False
        Me.crvCat_Paper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvCat_Paper.Location = New System.Drawing.Point(0, 0)
        Me.crvCat_Paper.Name = "crvCat_Paper"
        Me.crvCat_Paper.ReportSource = Me.CrysSaleCat_Paper1
        Me.crvCat_Paper.Size = New System.Drawing.Size(1028, 488)
        Me.crvCat_Paper.TabIndex = 13
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(91, 33)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 13)
        Me.LinkLabel1.TabIndex = 12
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ดู report แบบเต็มหน้า"
        '
        'crvCat
        '
        Me.crvCat.ActiveViewIndex = 0
        Me.crvCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvCat.DisplayGroupTree = False
        Me.crvCat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvCat.Location = New System.Drawing.Point(0, 0)
        Me.crvCat.Name = "crvCat"
        Me.crvCat.ReportSource = Me.CrysSaleCat1
        Me.crvCat.ShowPrintButton = False
        Me.crvCat.Size = New System.Drawing.Size(1028, 488)
        Me.crvCat.TabIndex = 0
        '
        'rptSaleCat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptSaleCat"
        Me.Text = "รายงานยอดขายแต่ละหมวด"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbYtd As System.Windows.Forms.RadioButton
    Friend WithEvents RbYear As System.Windows.Forms.RadioButton
    Friend WithEvents RbMonth As System.Windows.Forms.RadioButton
    Friend WithEvents Rb30 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents RbToday As System.Windows.Forms.RadioButton
    Friend WithEvents RbDuration As System.Windows.Forms.RadioButton
    Friend WithEvents dgvlist As System.Windows.Forms.DataGridView
    Friend WithEvents crvCat As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Fship As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Var_MN1 As System.Windows.Forms.ComboBox
    Friend WithEvents Var_HR1 As System.Windows.Forms.ComboBox
    Friend WithEvents Tship As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Var_MN2 As System.Windows.Forms.ComboBox
    Friend WithEvents Var_HR2 As System.Windows.Forms.ComboBox
    Friend WithEvents CrysSaleCat1 As POS_Restaurant.CrysSaleCat
    Friend WithEvents crvCat_Paper As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CrysSaleCat_Paper1 As POS_Restaurant.CrysSaleCat_Paper
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpdesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_amt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discountp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discountm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents price As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
