<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rpt_cancel_Order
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
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Crv_cancel = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysCancel_Order1 = New POS_Restaurant.CrysCancel_Order
        Me.tableno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordcancreason = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.vTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pos_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(346, 52)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(200, 23)
        Me.fdate.TabIndex = 5
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(606, 52)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(200, 23)
        Me.tdate.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(603, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "วันที่สิ้นสุด"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(343, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "วันที่เริ่มต้น"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.fdate)
        Me.Panel1.Controls.Add(Me.tdate)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 97)
        Me.Panel1.TabIndex = 9
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tableno, Me.ordfname, Me.qty, Me.ordprice, Me.ordcancreason, Me.Emp_Name, Me.vTime, Me.pos_date})
        Me.DataGridView1.Location = New System.Drawing.Point(20, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(244, 100)
        Me.DataGridView1.TabIndex = 9
        Me.DataGridView1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(999, 71)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Graphique_64
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(142, 68)
        Me.ToolStripButton1.Text = "แสดงข้อมูล"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.XLS_64
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(154, 68)
        Me.ToolStripButton3.Text = "Export Excel"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.exit13
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 68)
        Me.ToolStripButton2.Text = "ปิด"
        '
        'Crv_cancel
        '
        Me.Crv_cancel.ActiveViewIndex = 0
        Me.Crv_cancel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Crv_cancel.DisplayGroupTree = False
        Me.Crv_cancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Crv_cancel.Location = New System.Drawing.Point(0, 168)
        Me.Crv_cancel.Name = "Crv_cancel"
        Me.Crv_cancel.ReportSource = Me.CrysCancel_Order1
        Me.Crv_cancel.Size = New System.Drawing.Size(999, 494)
        Me.Crv_cancel.TabIndex = 11
        '
        'tableno
        '
        Me.tableno.DataPropertyName = "tableno"
        Me.tableno.HeaderText = "tableno"
        Me.tableno.Name = "tableno"
        Me.tableno.ReadOnly = True
        '
        'ordfname
        '
        Me.ordfname.DataPropertyName = "ordfname"
        Me.ordfname.HeaderText = "ordfname"
        Me.ordfname.Name = "ordfname"
        Me.ordfname.ReadOnly = True
        '
        'qty
        '
        Me.qty.DataPropertyName = "qty"
        Me.qty.HeaderText = "qty"
        Me.qty.Name = "qty"
        Me.qty.ReadOnly = True
        '
        'ordprice
        '
        Me.ordprice.DataPropertyName = "ordprice"
        Me.ordprice.HeaderText = "ordprice"
        Me.ordprice.Name = "ordprice"
        Me.ordprice.ReadOnly = True
        '
        'ordcancreason
        '
        Me.ordcancreason.DataPropertyName = "ordcancreason"
        Me.ordcancreason.HeaderText = "ordcancreason"
        Me.ordcancreason.Name = "ordcancreason"
        Me.ordcancreason.ReadOnly = True
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "Emp_Name"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        '
        'vTime
        '
        Me.vTime.DataPropertyName = "vTime"
        Me.vTime.HeaderText = "vTime"
        Me.vTime.Name = "vTime"
        Me.vTime.ReadOnly = True
        '
        'pos_date
        '
        Me.pos_date.DataPropertyName = "pos_date"
        Me.pos_date.HeaderText = "pos_date"
        Me.pos_date.Name = "pos_date"
        Me.pos_date.ReadOnly = True
        '
        'Rpt_cancel_Order
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.Crv_cancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "Rpt_cancel_Order"
        Me.Text = "รายงานแสดงรายละเอียดการยกเลิกอาหาร"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Crv_cancel As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CrysCancel_Order1 As POS_Restaurant.CrysCancel_Order
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tableno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordcancreason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pos_date As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
