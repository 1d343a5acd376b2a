<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_movetable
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TbReport = New System.Windows.Forms.ToolStripButton
        Me.tbExport = New System.Windows.Forms.ToolStripButton
        Me.TbClose = New System.Windows.Forms.ToolStripButton
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.order = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ftable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ttable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.move_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UserCreate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1272, 71)
        Me.ToolStrip1.TabIndex = 4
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
        Me.tbExport.Visible = False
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
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(402, 28)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(171, 23)
        Me.fdate.TabIndex = 87
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(629, 28)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(171, 23)
        Me.tdate.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(589, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "ถึง"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.fdate)
        Me.Panel1.Controls.Add(Me.tdate)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1272, 73)
        Me.Panel1.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(363, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 16)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "วันที่"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.order, Me.ftable, Me.ttable, Me.move_date, Me.UserCreate})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 144)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridView1.RowTemplate.Height = 40
        Me.DataGridView1.Size = New System.Drawing.Size(1272, 545)
        Me.DataGridView1.TabIndex = 91
        '
        'order
        '
        Me.order.DataPropertyName = "order"
        Me.order.HeaderText = "ลำดับที่"
        Me.order.Name = "order"
        Me.order.ReadOnly = True
        '
        'ftable
        '
        Me.ftable.DataPropertyName = "ftable"
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        Me.ftable.DefaultCellStyle = DataGridViewCellStyle3
        Me.ftable.HeaderText = "โต๊ะ"
        Me.ftable.Name = "ftable"
        Me.ftable.ReadOnly = True
        Me.ftable.Width = 220
        '
        'ttable
        '
        Me.ttable.DataPropertyName = "ttable"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ttable.DefaultCellStyle = DataGridViewCellStyle4
        Me.ttable.HeaderText = "ย้ายไปโต๊ะ"
        Me.ttable.Name = "ttable"
        Me.ttable.ReadOnly = True
        Me.ttable.Width = 220
        '
        'move_date
        '
        Me.move_date.DataPropertyName = "move_date"
        Me.move_date.HeaderText = "เวลาที่ย้าย"
        Me.move_date.Name = "move_date"
        Me.move_date.ReadOnly = True
        Me.move_date.Width = 250
        '
        'UserCreate
        '
        Me.UserCreate.DataPropertyName = "UserCreate"
        Me.UserCreate.HeaderText = "ผู้ย้าย"
        Me.UserCreate.Name = "UserCreate"
        Me.UserCreate.ReadOnly = True
        Me.UserCreate.Width = 280
        '
        'frm_movetable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1272, 689)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frm_movetable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "รายละเอียดการย้ายโต๊ะ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ftable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ttable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents move_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserCreate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
