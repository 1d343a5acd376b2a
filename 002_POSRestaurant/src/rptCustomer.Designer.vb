<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptCustomer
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
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.tbExport = New System.Windows.Forms.ToolStripButton
        Me.TbClose = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvCustomer = New System.Windows.Forms.DataGridView
        Me.CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.numberofcust = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.crvCustomer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysCustomer1 = New POS_Restaurant.CrysCustomer
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 71)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.Chart_bar
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(138, 68)
        Me.ToolStripButton1.Text = "แสดงรายงาน"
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
        Me.GroupBox1.Controls.Add(Me.dgvCustomer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.fdate)
        Me.GroupBox1.Controls.Add(Me.tdate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 91)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือกวันที่"
        '
        'dgvCustomer
        '
        Me.dgvCustomer.AllowUserToAddRows = False
        Me.dgvCustomer.AllowUserToDeleteRows = False
        Me.dgvCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CreateDate, Me.numberofcust})
        Me.dgvCustomer.Location = New System.Drawing.Point(803, 20)
        Me.dgvCustomer.Name = "dgvCustomer"
        Me.dgvCustomer.ReadOnly = True
        Me.dgvCustomer.Size = New System.Drawing.Size(209, 63)
        Me.dgvCustomer.TabIndex = 80
        Me.dgvCustomer.Visible = False
        '
        'CreateDate
        '
        Me.CreateDate.DataPropertyName = "CreateDate"
        Me.CreateDate.HeaderText = "CreateDate"
        Me.CreateDate.Name = "CreateDate"
        Me.CreateDate.ReadOnly = True
        '
        'numberofcust
        '
        Me.numberofcust.DataPropertyName = "numberofcust"
        Me.numberofcust.HeaderText = "numberofcust"
        Me.numberofcust.Name = "numberofcust"
        Me.numberofcust.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(314, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "วันที่ : "
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(362, 36)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(171, 23)
        Me.fdate.TabIndex = 8
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(589, 36)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(171, 23)
        Me.tdate.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(549, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "ถึง"
        '
        'crvCustomer
        '
        Me.crvCustomer.ActiveViewIndex = 0
        Me.crvCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvCustomer.DisplayGroupTree = False
        Me.crvCustomer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvCustomer.Location = New System.Drawing.Point(0, 162)
        Me.crvCustomer.Name = "crvCustomer"
        Me.crvCustomer.ReportSource = Me.CrysCustomer1
        Me.crvCustomer.Size = New System.Drawing.Size(1028, 584)
        Me.crvCustomer.TabIndex = 7
        '
        'rptCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvCustomer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptCustomer"
        Me.Text = "รายงานแสดงจำนวนลูกค้า"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents crvCustomer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dgvCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents CreateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numberofcust As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CrysCustomer1 As POS_Restaurant.CrysCustomer
End Class
