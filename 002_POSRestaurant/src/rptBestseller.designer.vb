<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptBestseller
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
        Me.TbReport = New System.Windows.Forms.ToolStripButton()
        Me.tbExport = New System.Windows.Forms.ToolStripButton()
        Me.TbPrint = New System.Windows.Forms.ToolStripButton()
        Me.TbClose = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvlist = New System.Windows.Forms.DataGridView()
        Me.order = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordfname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RbYtd = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.fdate = New System.Windows.Forms.DateTimePicker()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RbYear = New System.Windows.Forms.RadioButton()
        Me.RbMonth = New System.Windows.Forms.RadioButton()
        Me.Rb30 = New System.Windows.Forms.RadioButton()
        Me.Rb7 = New System.Windows.Forms.RadioButton()
        Me.RbToday = New System.Windows.Forms.RadioButton()
        Me.RbDuration = New System.Windows.Forms.RadioButton()
        Me.crvBestseller = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CrysBestSeller1 = New POS_Restaurant.CrysBestSeller()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.TbPrint, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 71)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.Colorful_Chart64
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(154, 68)
        Me.TbReport.Text = "แสดงรายงาน"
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
        'TbPrint
        '
        Me.TbPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPrint.Image = My.Resources.Resources.printbill
        Me.TbPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbPrint.Name = "TbPrint"
        Me.TbPrint.Size = New System.Drawing.Size(151, 71)
        Me.TbPrint.Text = "พิมพ์รายงาน"
        Me.TbPrint.Visible = False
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
        Me.GroupBox1.Controls.Add(Me.dgvlist)
        Me.GroupBox1.Controls.Add(Me.RbYtd)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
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
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 196)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือกประเภทรายงาน"
        '
        'dgvlist
        '
        Me.dgvlist.AllowUserToAddRows = False
        Me.dgvlist.AllowUserToDeleteRows = False
        Me.dgvlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvlist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.order, Me.ordfname, Me.qty})
        Me.dgvlist.Location = New System.Drawing.Point(113, 26)
        Me.dgvlist.Name = "dgvlist"
        Me.dgvlist.ReadOnly = True
        Me.dgvlist.Size = New System.Drawing.Size(166, 180)
        Me.dgvlist.TabIndex = 4
        Me.dgvlist.Visible = False
        '
        'order
        '
        Me.order.DataPropertyName = "order"
        Me.order.HeaderText = "อันดับที่"
        Me.order.Name = "order"
        Me.order.ReadOnly = True
        Me.order.Width = 70
        '
        'ordfname
        '
        Me.ordfname.DataPropertyName = "ordfname"
        Me.ordfname.HeaderText = "รายการ"
        Me.ordfname.Name = "ordfname"
        Me.ordfname.ReadOnly = True
        Me.ordfname.Width = 220
        '
        'qty
        '
        Me.qty.DataPropertyName = "qty"
        Me.qty.HeaderText = "จำนวน"
        Me.qty.Name = "qty"
        Me.qty.ReadOnly = True
        Me.qty.Width = 80
        '
        'RbYtd
        '
        Me.RbYtd.AutoSize = True
        Me.RbYtd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbYtd.Location = New System.Drawing.Point(312, 92)
        Me.RbYtd.Name = "RbYtd"
        Me.RbYtd.Size = New System.Drawing.Size(116, 20)
        Me.RbYtd.TabIndex = 11
        Me.RbYtd.Text = "รายงานเมื่อวาน"
        Me.RbYtd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.fdate)
        Me.GroupBox2.Controls.Add(Me.tdate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(509, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(506, 72)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(24, 34)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(200, 23)
        Me.fdate.TabIndex = 1
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(284, 34)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(200, 23)
        Me.tdate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(21, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "วันที่เริ่มต้น"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(281, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "วันที่สิ้นสุด"
        '
        'RbYear
        '
        Me.RbYear.AutoSize = True
        Me.RbYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RbYear.Location = New System.Drawing.Point(312, 194)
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
        Me.RbMonth.Location = New System.Drawing.Point(312, 168)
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
        Me.Rb30.Location = New System.Drawing.Point(312, 141)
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
        Me.Rb7.Location = New System.Drawing.Point(312, 117)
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
        Me.RbToday.Location = New System.Drawing.Point(312, 67)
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
        Me.RbDuration.Location = New System.Drawing.Point(312, 44)
        Me.RbDuration.Name = "RbDuration"
        Me.RbDuration.Size = New System.Drawing.Size(176, 20)
        Me.RbDuration.TabIndex = 0
        Me.RbDuration.TabStop = True
        Me.RbDuration.Text = "รายงานเลือกตามช่วงเวลา"
        Me.RbDuration.UseVisualStyleBackColor = True
        '
        'crvBestseller
        '
        Me.crvBestseller.ActiveViewIndex = 0
        Me.crvBestseller.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.crvBestseller.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvBestseller.DisplayGroupTree = False
        Me.crvBestseller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvBestseller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.crvBestseller.Location = New System.Drawing.Point(0, 0)
        Me.crvBestseller.Name = "crvBestseller"
        Me.crvBestseller.ReportSource = Me.CrysBestSeller1
        Me.crvBestseller.ShowPrintButton = False
        Me.crvBestseller.Size = New System.Drawing.Size(1028, 475)
        Me.crvBestseller.TabIndex = 3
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
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.crvBestseller)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 675)
        Me.SplitContainer1.SplitterDistance = 196
        Me.SplitContainer1.TabIndex = 4
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(88, 34)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 13)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ดู report แบบเต็มหน้า"
        '
        'rptBestseller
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
        Me.Name = "rptBestseller"
        Me.Text = "รายงานสินค้าขายดีที่สุด 20 อันดับแรก "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbYtd As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RbYear As System.Windows.Forms.RadioButton
    Friend WithEvents RbMonth As System.Windows.Forms.RadioButton
    Friend WithEvents Rb30 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents RbToday As System.Windows.Forms.RadioButton
    Friend WithEvents RbDuration As System.Windows.Forms.RadioButton
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents CrysBestSeller1 As POS_Restaurant.CrysBestSeller
    Friend WithEvents crvBestseller As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dgvlist As System.Windows.Forms.DataGridView
    Friend WithEvents order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
