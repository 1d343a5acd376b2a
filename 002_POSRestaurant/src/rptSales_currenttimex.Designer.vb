<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSales_currenttimex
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
        Me.dgvBill = New System.Windows.Forms.DataGridView
        Me.SumOfbilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cash_get = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.credit_get = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.voucher = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.debt_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.deposit_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_cash = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_percent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount_member = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.get_get = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.crvSales = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrystalSale_currenttime1 = New POS_Restaurant.CrystalSale_currenttime
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgvBill, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TbReport.Image = My.Resources.interact
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(127, 68)
        Me.TbReport.Text = "Refresh"
        '
        'tbExport
        '
        Me.tbExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExport.Image = My.Resources.XLS_64
        Me.tbExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExport.Name = "tbExport"
        Me.tbExport.Size = New System.Drawing.Size(156, 68)
        Me.tbExport.Text = "Export ข้อมูล"
        '
        'TbClose
        '
        Me.TbClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbClose.Image = My.Resources.exit13
        Me.TbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbClose.Name = "TbClose"
        Me.TbClose.Size = New System.Drawing.Size(140, 68)
        Me.TbClose.Text = "ปิดหน้าจอ"
        '
        'dgvBill
        '
        Me.dgvBill.AllowUserToAddRows = False
        Me.dgvBill.AllowUserToDeleteRows = False
        Me.dgvBill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SumOfbilbeforetotal, Me.cash_get, Me.credit_get, Me.voucher, Me.debt_amount, Me.deposit_amount, Me.discount_cash, Me.discount_percent, Me.discount_member, Me.get_get})
        Me.dgvBill.Location = New System.Drawing.Point(741, 12)
        Me.dgvBill.Name = "dgvBill"
        Me.dgvBill.ReadOnly = True
        Me.dgvBill.Size = New System.Drawing.Size(387, 39)
        Me.dgvBill.TabIndex = 5
        Me.dgvBill.Visible = False
        '
        'SumOfbilbeforetotal
        '
        Me.SumOfbilbeforetotal.DataPropertyName = "SumOfbilbeforetotal"
        Me.SumOfbilbeforetotal.HeaderText = "ยอดขายสุทธิ"
        Me.SumOfbilbeforetotal.Name = "SumOfbilbeforetotal"
        Me.SumOfbilbeforetotal.ReadOnly = True
        '
        'cash_get
        '
        Me.cash_get.DataPropertyName = "cash_get"
        Me.cash_get.HeaderText = "เงินสดรับมา"
        Me.cash_get.Name = "cash_get"
        Me.cash_get.ReadOnly = True
        '
        'credit_get
        '
        Me.credit_get.DataPropertyName = "credit_get"
        Me.credit_get.HeaderText = "เครดิตรับมา"
        Me.credit_get.Name = "credit_get"
        Me.credit_get.ReadOnly = True
        '
        'voucher
        '
        Me.voucher.DataPropertyName = "voucher"
        Me.voucher.HeaderText = "Gift voucher รับมา"
        Me.voucher.Name = "voucher"
        Me.voucher.ReadOnly = True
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
        'discount_cash
        '
        Me.discount_cash.DataPropertyName = "discount_cash"
        Me.discount_cash.HeaderText = "ส่วนลดเงินสด"
        Me.discount_cash.Name = "discount_cash"
        Me.discount_cash.ReadOnly = True
        '
        'discount_percent
        '
        Me.discount_percent.DataPropertyName = "discount_percent"
        Me.discount_percent.HeaderText = "ส่วนลด %"
        Me.discount_percent.Name = "discount_percent"
        Me.discount_percent.ReadOnly = True
        '
        'discount_member
        '
        Me.discount_member.DataPropertyName = "discount_member"
        Me.discount_member.HeaderText = "ส่วนลดสมาชิก"
        Me.discount_member.Name = "discount_member"
        Me.discount_member.ReadOnly = True
        '
        'get_get
        '
        Me.get_get.DataPropertyName = "get_get"
        Me.get_get.HeaderText = "รายรับสุทธิ"
        Me.get_get.Name = "get_get"
        Me.get_get.ReadOnly = True
        '
        'crvSales
        '
        Me.crvSales.ActiveViewIndex = 0
        Me.crvSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvSales.DisplayGroupTree = False
        Me.crvSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvSales.Location = New System.Drawing.Point(0, 71)
        Me.crvSales.Name = "crvSales"
        Me.crvSales.ReportSource = Me.CrystalSale_currenttime1
        Me.crvSales.Size = New System.Drawing.Size(1272, 807)
        Me.crvSales.TabIndex = 4
        '
        'rptSales_currenttimex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1272, 878)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvSales)
        Me.Controls.Add(Me.dgvBill)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptSales_currenttimex"
        Me.Text = "ยอดขาย ณ ปัจจุบัน     "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgvBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents crvSales As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dgvBill As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CrystalSale_currenttime1 As POS_Restaurant.CrystalSale_currenttime
    Friend WithEvents SumOfbilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cash_get As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents credit_get As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents voucher As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents debt_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deposit_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_cash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_percent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount_member As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents get_get As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
