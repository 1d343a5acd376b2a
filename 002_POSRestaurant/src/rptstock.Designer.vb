<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptStock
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
        Me.crvStock = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysStock1 = New POS_Restaurant.CrysStock
        Me.dgvBuy = New System.Windows.Forms.DataGridView
        Me.CatName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.item_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Real_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.smallunit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pointlow = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 71)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.interact
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(127, 68)
        Me.TbReport.Text = "Refresh"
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
        Me.GroupBox1.Controls.Add(Me.crvStock)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 675)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'crvStock
        '
        Me.crvStock.ActiveViewIndex = 0
        Me.crvStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvStock.DisplayGroupTree = False
        Me.crvStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvStock.Location = New System.Drawing.Point(3, 16)
        Me.crvStock.Name = "crvStock"
        Me.crvStock.ReportSource = Me.CrysStock1
        Me.crvStock.Size = New System.Drawing.Size(1022, 656)
        Me.crvStock.TabIndex = 0
        '
        'dgvBuy
        '
        Me.dgvBuy.AllowUserToAddRows = False
        Me.dgvBuy.AllowUserToDeleteRows = False
        Me.dgvBuy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBuy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CatName, Me.item_name, Me.Real_Qty, Me.smallunit, Me.Amount, Me.Pointlow})
        Me.dgvBuy.Location = New System.Drawing.Point(492, 0)
        Me.dgvBuy.Name = "dgvBuy"
        Me.dgvBuy.ReadOnly = True
        Me.dgvBuy.Size = New System.Drawing.Size(501, 82)
        Me.dgvBuy.TabIndex = 2
        Me.dgvBuy.Visible = False
        '
        'CatName
        '
        Me.CatName.DataPropertyName = "CatName"
        Me.CatName.HeaderText = "ประเภทวัตถุดิบ"
        Me.CatName.Name = "CatName"
        Me.CatName.ReadOnly = True
        Me.CatName.Width = 150
        '
        'item_name
        '
        Me.item_name.DataPropertyName = "item_name"
        Me.item_name.HeaderText = "ชื่อวัตถุดิบ"
        Me.item_name.Name = "item_name"
        Me.item_name.ReadOnly = True
        '
        'Real_Qty
        '
        Me.Real_Qty.DataPropertyName = "Real_Qty"
        Me.Real_Qty.HeaderText = "ปริมาณวัตถุดิบในคลัง"
        Me.Real_Qty.Name = "Real_Qty"
        Me.Real_Qty.ReadOnly = True
        Me.Real_Qty.Width = 180
        '
        'smallunit
        '
        Me.smallunit.DataPropertyName = "smallunit"
        Me.smallunit.HeaderText = "หน่วย"
        Me.smallunit.Name = "smallunit"
        Me.smallunit.ReadOnly = True
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        Me.Amount.HeaderText = "คิดเป็นจำนวนเงิน"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 200
        '
        'Pointlow
        '
        Me.Pointlow.DataPropertyName = "Pointlow"
        Me.Pointlow.HeaderText = "จำนวนต่ำสุดที่ต้องสั่งซื้อ"
        Me.Pointlow.Name = "Pointlow"
        Me.Pointlow.ReadOnly = True
        Me.Pointlow.Width = 200
        '
        'rptStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvBuy)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptStock"
        Me.Text = "rptStock"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvBuy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents crvStock As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dgvBuy As System.Windows.Forms.DataGridView
    Friend WithEvents CatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents item_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Real_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents smallunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pointlow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CrysStock1 As CrysStock
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
