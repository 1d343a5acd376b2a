<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptHour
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.TbExport = New System.Windows.Forms.ToolStripButton
        Me.TbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvHour = New System.Windows.Forms.DataGridView
        Me.H = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SumOfbilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cash_get = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.credit_get = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.voucher = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_cash = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_percent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_member = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sales = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.debt_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.deposit_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpHour = New System.Windows.Forms.DateTimePicker
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.crvHour_Paper = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysHour_Paper1 = New POS_Restaurant.CrysHour_Paper
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.crvHour = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysHour1 = New POS_Restaurant.CrysHour
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvHour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.TbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1030, 71)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = My.Resources.Resources.Colorful_Chart64
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(154, 68)
        Me.ToolStripButton2.Text = "แสดงรายงาน"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton1.Image = My.Resources.Resources.Three_bars_64
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(141, 68)
        Me.ToolStripButton1.Text = "แสดงกราฟ"
        '
        'TbExport
        '
        Me.TbExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbExport.Image = My.Resources.Resources.XLS_64
        Me.TbExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbExport.Name = "TbExport"
        Me.TbExport.Size = New System.Drawing.Size(156, 68)
        Me.TbExport.Text = "Export ข้อมูล"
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
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpHour)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1030, 80)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvHour)
        Me.GroupBox3.Location = New System.Drawing.Point(669, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(337, 91)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "แสดงข้อมูล"
        Me.GroupBox3.Visible = False
        '
        'dgvHour
        '
        Me.dgvHour.AllowUserToAddRows = False
        Me.dgvHour.AllowUserToDeleteRows = False
        Me.dgvHour.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHour.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.H, Me.SumOfbilbeforetotal, Me.cash_get, Me.credit_get, Me.voucher, Me.discount_cash, Me.discount_percent, Me.discount_member, Me.sales, Me.debt_amount, Me.deposit_amount})
        Me.dgvHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHour.Location = New System.Drawing.Point(3, 19)
        Me.dgvHour.Name = "dgvHour"
        Me.dgvHour.ReadOnly = True
        Me.dgvHour.Size = New System.Drawing.Size(331, 69)
        Me.dgvHour.TabIndex = 0
        '
        'H
        '
        Me.H.DataPropertyName = "H"
        Me.H.HeaderText = "ชัวโมงที่"
        Me.H.Name = "H"
        Me.H.ReadOnly = True
        Me.H.Width = 200
        '
        'SumOfbilbeforetotal
        '
        Me.SumOfbilbeforetotal.DataPropertyName = "SumOfbilbeforetotal"
        Me.SumOfbilbeforetotal.HeaderText = "ยอดขาย"
        Me.SumOfbilbeforetotal.Name = "SumOfbilbeforetotal"
        Me.SumOfbilbeforetotal.ReadOnly = True
        Me.SumOfbilbeforetotal.Width = 200
        '
        'cash_get
        '
        Me.cash_get.DataPropertyName = "cash_get"
        Me.cash_get.HeaderText = "Column1"
        Me.cash_get.Name = "cash_get"
        Me.cash_get.ReadOnly = True
        '
        'credit_get
        '
        Me.credit_get.DataPropertyName = "credit_get"
        Me.credit_get.HeaderText = "Column2"
        Me.credit_get.Name = "credit_get"
        Me.credit_get.ReadOnly = True
        '
        'voucher
        '
        Me.voucher.DataPropertyName = "voucher"
        Me.voucher.HeaderText = "Column3"
        Me.voucher.Name = "voucher"
        Me.voucher.ReadOnly = True
        '
        'discount_cash
        '
        Me.discount_cash.DataPropertyName = "discount_cash"
        Me.discount_cash.HeaderText = "Column4"
        Me.discount_cash.Name = "discount_cash"
        Me.discount_cash.ReadOnly = True
        '
        'discount_percent
        '
        Me.discount_percent.DataPropertyName = "discount_percent"
        Me.discount_percent.HeaderText = "Column5"
        Me.discount_percent.Name = "discount_percent"
        Me.discount_percent.ReadOnly = True
        '
        'discount_member
        '
        Me.discount_member.DataPropertyName = "discount_member"
        Me.discount_member.HeaderText = "Column6"
        Me.discount_member.Name = "discount_member"
        Me.discount_member.ReadOnly = True
        '
        'sales
        '
        Me.sales.DataPropertyName = "sales"
        Me.sales.HeaderText = "Column1"
        Me.sales.Name = "sales"
        Me.sales.ReadOnly = True
        '
        'debt_amount
        '
        Me.debt_amount.DataPropertyName = "debt_amount"
        Me.debt_amount.HeaderText = "debt_amount"
        Me.debt_amount.Name = "debt_amount"
        Me.debt_amount.ReadOnly = True
        '
        'deposit_amount
        '
        Me.deposit_amount.DataPropertyName = "deposit_amount"
        Me.deposit_amount.HeaderText = "deposit_amount"
        Me.deposit_amount.Name = "deposit_amount"
        Me.deposit_amount.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(307, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "กรุณาเลือกวันที่ :"
        '
        'dtpHour
        '
        Me.dtpHour.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dtpHour.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpHour.Location = New System.Drawing.Point(435, 38)
        Me.dtpHour.Name = "dtpHour"
        Me.dtpHour.Size = New System.Drawing.Size(228, 26)
        Me.dtpHour.TabIndex = 0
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.crvHour_Paper)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.crvHour)
        Me.SplitContainer1.Size = New System.Drawing.Size(1030, 677)
        Me.SplitContainer1.SplitterDistance = 80
        Me.SplitContainer1.TabIndex = 5
        '
        'crvHour_Paper
        '
        Me.crvHour_Paper.ActiveViewIndex = 0
        Me.crvHour_Paper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvHour_Paper.DisplayGroupTree = False
        Me.crvHour_Paper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvHour_Paper.Location = New System.Drawing.Point(0, 0)
        Me.crvHour_Paper.Name = "crvHour_Paper"
        Me.crvHour_Paper.ReportSource = Me.CrysHour_Paper1
        Me.crvHour_Paper.Size = New System.Drawing.Size(1030, 593)
        Me.crvHour_Paper.TabIndex = 14
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(89, 34)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(108, 13)
        Me.LinkLabel1.TabIndex = 13
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ดู report แบบเต็มหน้า"
        '
        'crvHour
        '
        Me.crvHour.ActiveViewIndex = 0
        Me.crvHour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvHour.DisplayGroupTree = False
        Me.crvHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvHour.Location = New System.Drawing.Point(0, 0)
        Me.crvHour.Name = "crvHour"
        Me.crvHour.ReportSource = Me.CrysHour1
        Me.crvHour.ShowPrintButton = False
        Me.crvHour.Size = New System.Drawing.Size(1030, 593)
        Me.crvHour.TabIndex = 4
        '
        'rptHour
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1030, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "rptHour"
        Me.Text = "รายงานยอดขายแต่ละชั่วโมง"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvHour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents crvHour As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents CrysHour1 As POS_Restaurant.CrysHour
    Friend WithEvents TbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents crvHour_Paper As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CrysHour_Paper1 As POS_Restaurant.CrysHour_Paper
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvHour As System.Windows.Forms.DataGridView
    Friend WithEvents H As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumOfbilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cash_get As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents credit_get As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents voucher As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_cash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_percent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_member As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents debt_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deposit_amount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
