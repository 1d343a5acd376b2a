<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillDetail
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
        Me.TbReport = New System.Windows.Forms.ToolStripButton
        Me.tbExport = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.TbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.crvBill = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysBillDetail1 = New POS_Restaurant.CrysBillDetail
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.dgvBill = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.billid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pos_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bilcdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.biltblnm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountpm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.biltotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.ToolStripButton1, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1158, 74)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.Colorful_Chart64
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(154, 71)
        Me.TbReport.Text = "แสดงรายงาน"
        '
        'tbExport
        '
        Me.tbExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExport.Image = My.Resources.Resources.XLS_64
        Me.tbExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExport.Name = "tbExport"
        Me.tbExport.Size = New System.Drawing.Size(156, 71)
        Me.tbExport.Text = "Export ข้อมูล"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.printbill
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(183, 71)
        Me.ToolStripButton1.Text = "พิมพ์ POS Printer"
        '
        'TbClose
        '
        Me.TbClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbClose.Image = My.Resources.Resources.exit13
        Me.TbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbClose.Name = "TbClose"
        Me.TbClose.Size = New System.Drawing.Size(140, 71)
        Me.TbClose.Text = "ปิดหน้าจอ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.crvBill)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1158, 591)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'crvBill
        '
        Me.crvBill.ActiveViewIndex = 0
        Me.crvBill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvBill.DisplayGroupTree = False
        Me.crvBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvBill.Location = New System.Drawing.Point(3, 16)
        Me.crvBill.Name = "crvBill"
        Me.crvBill.ReportSource = Me.CrysBillDetail1
        Me.crvBill.Size = New System.Drawing.Size(1152, 572)
        Me.crvBill.TabIndex = 0
        '
        'dgvBill
        '
        Me.dgvBill.AllowUserToAddRows = False
        Me.dgvBill.AllowUserToDeleteRows = False
        Me.dgvBill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.billid, Me.pos_date, Me.bilcdate, Me.biltblnm, Me.Emp_Name, Me.bilbeforetotal, Me.bildiscountc, Me.bildiscountp, Me.bildiscountpm, Me.biltotal})
        Me.dgvBill.Location = New System.Drawing.Point(12, 15)
        Me.dgvBill.Name = "dgvBill"
        Me.dgvBill.ReadOnly = True
        Me.dgvBill.Size = New System.Drawing.Size(258, 42)
        Me.dgvBill.TabIndex = 1
        Me.dgvBill.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.dgvBill)
        Me.Panel1.Controls.Add(Me.fdate)
        Me.Panel1.Controls.Add(Me.tdate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1158, 69)
        Me.Panel1.TabIndex = 4
        '
        'fdate
        '
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(314, 34)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(200, 20)
        Me.fdate.TabIndex = 9
        '
        'tdate
        '
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(574, 34)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(200, 20)
        Me.tdate.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(311, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "วันที่เริ่มต้น"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(571, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "วันที่สิ้นสุด"
        '
        'billid
        '
        Me.billid.DataPropertyName = "billid"
        Me.billid.HeaderText = "เลขที่บิล"
        Me.billid.Name = "billid"
        Me.billid.ReadOnly = True
        '
        'pos_date
        '
        Me.pos_date.DataPropertyName = "pos_date"
        Me.pos_date.HeaderText = "Column1"
        Me.pos_date.Name = "pos_date"
        Me.pos_date.ReadOnly = True
        '
        'bilcdate
        '
        Me.bilcdate.DataPropertyName = "bilcdate"
        Me.bilcdate.HeaderText = "วัน/เวลา"
        Me.bilcdate.Name = "bilcdate"
        Me.bilcdate.ReadOnly = True
        '
        'biltblnm
        '
        Me.biltblnm.DataPropertyName = "biltblnm"
        Me.biltblnm.HeaderText = "โต๊ะ"
        Me.biltblnm.Name = "biltblnm"
        Me.biltblnm.ReadOnly = True
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "ผู้ออกบิล"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        '
        'bilbeforetotal
        '
        Me.bilbeforetotal.DataPropertyName = "bilbeforetotal"
        Me.bilbeforetotal.HeaderText = "bilbeforetotal"
        Me.bilbeforetotal.Name = "bilbeforetotal"
        Me.bilbeforetotal.ReadOnly = True
        '
        'bildiscountc
        '
        Me.bildiscountc.DataPropertyName = "bildiscountc"
        Me.bildiscountc.HeaderText = "ส่วนลดเงินสด"
        Me.bildiscountc.Name = "bildiscountc"
        Me.bildiscountc.ReadOnly = True
        '
        'bildiscountp
        '
        Me.bildiscountp.DataPropertyName = "bildiscountp"
        Me.bildiscountp.HeaderText = "ส่วนลดเปอร์เซ็นต์"
        Me.bildiscountp.Name = "bildiscountp"
        Me.bildiscountp.ReadOnly = True
        '
        'bildiscountpm
        '
        Me.bildiscountpm.DataPropertyName = "bildiscountpm"
        Me.bildiscountpm.HeaderText = "ส่วนลดสมาชิก"
        Me.bildiscountpm.Name = "bildiscountpm"
        Me.bildiscountpm.ReadOnly = True
        '
        'biltotal
        '
        Me.biltotal.DataPropertyName = "biltotal"
        Me.biltotal.HeaderText = "ยอดรวมสุทธิ"
        Me.biltotal.Name = "biltotal"
        Me.biltotal.ReadOnly = True
        '
        'frmBillDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1158, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "frmBillDetail"
        Me.Text = "รายงานแสดงรายละเอียดบิล"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents crvBill As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CrysBillDetail1 As POS_Restaurant.CrysBillDetail
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dgvBill As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents billid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pos_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltblnm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountpm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltotal As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
