<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSum_Sale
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
        Me.dgvcom = New System.Windows.Forms.DataGridView
        Me.OD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfood = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SumOfordqty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.foodprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SumOfordprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.discount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tax1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Value1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cbx_grp = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.op_tbx = New System.Windows.Forms.ComboBox
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.crvSale = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysSum_Sale1 = New POS_Restaurant.CrysSum_Sale
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvcom, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Controls.Add(Me.dgvcom)
        Me.GroupBox1.Controls.Add(Me.cbx_grp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.op_tbx)
        Me.GroupBox1.Controls.Add(Me.fdate)
        Me.GroupBox1.Controls.Add(Me.tdate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 146)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือก"
        '
        'dgvcom
        '
        Me.dgvcom.AllowUserToAddRows = False
        Me.dgvcom.AllowUserToDeleteRows = False
        Me.dgvcom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OD, Me.ordfood, Me.ordfname, Me.SumOfordqty, Me.foodprice, Me.SumOfordprice, Me.discount, Me.Total, Me.tax1, Me.Value1})
        Me.dgvcom.Location = New System.Drawing.Point(21, 22)
        Me.dgvcom.Name = "dgvcom"
        Me.dgvcom.ReadOnly = True
        Me.dgvcom.Size = New System.Drawing.Size(240, 102)
        Me.dgvcom.TabIndex = 87
        Me.dgvcom.Visible = False
        '
        'OD
        '
        Me.OD.DataPropertyName = "OD"
        Me.OD.HeaderText = "OD"
        Me.OD.Name = "OD"
        Me.OD.ReadOnly = True
        '
        'ordfood
        '
        Me.ordfood.DataPropertyName = "ordfood"
        Me.ordfood.HeaderText = "ordfood"
        Me.ordfood.Name = "ordfood"
        Me.ordfood.ReadOnly = True
        '
        'ordfname
        '
        Me.ordfname.DataPropertyName = "ordfname"
        Me.ordfname.HeaderText = "ordfname"
        Me.ordfname.Name = "ordfname"
        Me.ordfname.ReadOnly = True
        '
        'SumOfordqty
        '
        Me.SumOfordqty.DataPropertyName = "SumOfordqty"
        Me.SumOfordqty.HeaderText = "SumOfordqty"
        Me.SumOfordqty.Name = "SumOfordqty"
        Me.SumOfordqty.ReadOnly = True
        '
        'foodprice
        '
        Me.foodprice.DataPropertyName = "foodprice"
        Me.foodprice.HeaderText = "foodprice"
        Me.foodprice.Name = "foodprice"
        Me.foodprice.ReadOnly = True
        '
        'SumOfordprice
        '
        Me.SumOfordprice.DataPropertyName = "SumOfordprice"
        Me.SumOfordprice.HeaderText = "SumOfordprice"
        Me.SumOfordprice.Name = "SumOfordprice"
        Me.SumOfordprice.ReadOnly = True
        '
        'discount
        '
        Me.discount.DataPropertyName = "discount"
        Me.discount.HeaderText = "discount"
        Me.discount.Name = "discount"
        Me.discount.ReadOnly = True
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'tax1
        '
        Me.tax1.DataPropertyName = "tax1"
        Me.tax1.HeaderText = "tax1"
        Me.tax1.Name = "tax1"
        Me.tax1.ReadOnly = True
        '
        'Value1
        '
        Me.Value1.DataPropertyName = "Value1"
        Me.Value1.HeaderText = "Value1"
        Me.Value1.Name = "Value1"
        Me.Value1.ReadOnly = True
        '
        'cbx_grp
        '
        Me.cbx_grp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbx_grp.FormattingEnabled = True
        Me.cbx_grp.Location = New System.Drawing.Point(548, 99)
        Me.cbx_grp.Name = "cbx_grp"
        Me.cbx_grp.Size = New System.Drawing.Size(165, 24)
        Me.cbx_grp.TabIndex = 86
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(454, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "หมวดสินค้า : "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(467, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "และ/หรือ"
        '
        'op_tbx
        '
        Me.op_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(548, 65)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 24)
        Me.op_tbx.TabIndex = 83
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(548, 33)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(171, 23)
        Me.fdate.TabIndex = 80
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(775, 33)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(171, 23)
        Me.tdate.TabIndex = 81
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(735, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "ถึง"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(440, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "เลือกวันที่ POS : "
        '
        'crvSale
        '
        Me.crvSale.ActiveViewIndex = 0
        Me.crvSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvSale.DisplayGroupTree = False
        Me.crvSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvSale.Location = New System.Drawing.Point(0, 217)
        Me.crvSale.Name = "crvSale"
        Me.crvSale.ReportSource = Me.CrysSum_Sale1
        Me.crvSale.Size = New System.Drawing.Size(1028, 529)
        Me.crvSale.TabIndex = 7
        '
        'rptSum_Sale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvSale)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptSum_Sale"
        Me.Text = "รายงานสรุปยอดการขาย "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvcom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbx_grp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents crvSale As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dgvcom As System.Windows.Forms.DataGridView
    Friend WithEvents CrysSum_Sale1 As POS_Restaurant.CrysSum_Sale
    Friend WithEvents OD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfood As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumOfordqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents foodprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumOfordprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tax1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
