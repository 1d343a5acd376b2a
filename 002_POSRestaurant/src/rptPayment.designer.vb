<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptPayment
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
        Me.TbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvPay = New System.Windows.Forms.DataGridView
        Me.order = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bill_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.billid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID_Pay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.biltotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.detail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.billcash_receive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.billcredit_receive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.billvoucher_receive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Check1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Transfer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pledge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Terminal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.crvPay = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysPayment1 = New POS_Restaurant.CrysPayment
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1272, 71)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.Chart_bar
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(138, 68)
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
        Me.GroupBox1.Controls.Add(Me.dgvPay)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.fdate)
        Me.GroupBox1.Controls.Add(Me.tdate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1272, 90)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือกวันที่"
        '
        'dgvPay
        '
        Me.dgvPay.AllowUserToAddRows = False
        Me.dgvPay.AllowUserToDeleteRows = False
        Me.dgvPay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.order, Me.bill_date, Me.billid, Me.ID_Pay, Me.biltotal, Me.detail, Me.billcash_receive, Me.billcredit_receive, Me.Debt, Me.billvoucher_receive, Me.Check1, Me.Transfer, Me.Pledge, Me.Emp_Name, Me.Terminal})
        Me.dgvPay.Location = New System.Drawing.Point(913, 24)
        Me.dgvPay.Name = "dgvPay"
        Me.dgvPay.ReadOnly = True
        Me.dgvPay.Size = New System.Drawing.Size(337, 59)
        Me.dgvPay.TabIndex = 22
        Me.dgvPay.Visible = False
        '
        'order
        '
        Me.order.DataPropertyName = "order"
        Me.order.HeaderText = "order"
        Me.order.Name = "order"
        Me.order.ReadOnly = True
        '
        'bill_date
        '
        Me.bill_date.DataPropertyName = "bill_date"
        Me.bill_date.HeaderText = "bill_date"
        Me.bill_date.Name = "bill_date"
        Me.bill_date.ReadOnly = True
        '
        'billid
        '
        Me.billid.DataPropertyName = "billid"
        Me.billid.HeaderText = "billid"
        Me.billid.Name = "billid"
        Me.billid.ReadOnly = True
        '
        'ID_Pay
        '
        Me.ID_Pay.DataPropertyName = "ID_Pay"
        Me.ID_Pay.HeaderText = "ID_Pay"
        Me.ID_Pay.Name = "ID_Pay"
        Me.ID_Pay.ReadOnly = True
        '
        'biltotal
        '
        Me.biltotal.DataPropertyName = "biltotal"
        Me.biltotal.HeaderText = "biltotal"
        Me.biltotal.Name = "biltotal"
        Me.biltotal.ReadOnly = True
        '
        'detail
        '
        Me.detail.DataPropertyName = "detail"
        Me.detail.HeaderText = "detail"
        Me.detail.Name = "detail"
        Me.detail.ReadOnly = True
        '
        'billcash_receive
        '
        Me.billcash_receive.DataPropertyName = "billcash_receive"
        Me.billcash_receive.HeaderText = "billcash_receive"
        Me.billcash_receive.Name = "billcash_receive"
        Me.billcash_receive.ReadOnly = True
        '
        'billcredit_receive
        '
        Me.billcredit_receive.DataPropertyName = "billcredit_receive"
        Me.billcredit_receive.HeaderText = "billcredit_receive"
        Me.billcredit_receive.Name = "billcredit_receive"
        Me.billcredit_receive.ReadOnly = True
        '
        'Debt
        '
        Me.Debt.DataPropertyName = "Debt"
        Me.Debt.HeaderText = "Debt"
        Me.Debt.Name = "Debt"
        Me.Debt.ReadOnly = True
        '
        'billvoucher_receive
        '
        Me.billvoucher_receive.DataPropertyName = "billvoucher_receive"
        Me.billvoucher_receive.HeaderText = "billvoucher_receive"
        Me.billvoucher_receive.Name = "billvoucher_receive"
        Me.billvoucher_receive.ReadOnly = True
        '
        'Check1
        '
        Me.Check1.DataPropertyName = "Check1"
        Me.Check1.HeaderText = "Check1"
        Me.Check1.Name = "Check1"
        Me.Check1.ReadOnly = True
        '
        'Transfer
        '
        Me.Transfer.DataPropertyName = "Transfer"
        Me.Transfer.HeaderText = "Transfer"
        Me.Transfer.Name = "Transfer"
        Me.Transfer.ReadOnly = True
        '
        'Pledge
        '
        Me.Pledge.DataPropertyName = "Pledge"
        Me.Pledge.HeaderText = "Pledge"
        Me.Pledge.Name = "Pledge"
        Me.Pledge.ReadOnly = True
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "Emp_Name"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        '
        'Terminal
        '
        Me.Terminal.DataPropertyName = "Terminal"
        Me.Terminal.HeaderText = "Terminal"
        Me.Terminal.Name = "Terminal"
        Me.Terminal.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(484, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "วันที่เริ่มต้น"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(727, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "วันที่สิ้นสุด"
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(487, 43)
        Me.fdate.Margin = New System.Windows.Forms.Padding(4)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(158, 26)
        Me.fdate.TabIndex = 18
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(729, 43)
        Me.tdate.Margin = New System.Windows.Forms.Padding(4)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(159, 26)
        Me.tdate.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(315, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "กรุณาเลือกวันที่ : "
        '
        'crvPay
        '
        Me.crvPay.ActiveViewIndex = 0
        Me.crvPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvPay.DisplayGroupTree = False
        Me.crvPay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvPay.Location = New System.Drawing.Point(0, 161)
        Me.crvPay.Name = "crvPay"
        Me.crvPay.ReportSource = Me.CrysPayment1
        Me.crvPay.Size = New System.Drawing.Size(1272, 605)
        Me.crvPay.TabIndex = 5
        '
        'rptPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1272, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvPay)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "rptPayment"
        Me.Text = "รายงานสรุปยอดขาย (ตามการชำระเงิน)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvPay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents crvPay As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dgvPay As System.Windows.Forms.DataGridView
    Friend WithEvents order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bill_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_Pay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents detail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billcash_receive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billcredit_receive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billvoucher_receive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Check1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Transfer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pledge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Terminal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CrysPayment1 As POS_Restaurant.CrysPayment
End Class
