<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class search_order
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.g_Index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_list = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_ordid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_stat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g_emp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_total = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.เปลยนรปพนหลงToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ไมใชรปพนหลงToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.DataGridView1)
        Me.GroupBox5.Controls.Add(Me.Panel3)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox5.Location = New System.Drawing.Point(173, 151)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(911, 713)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "รายการอาหารทั้งหมด"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.g_Index, Me.g_list, Me.g_qty, Me.g_price, Me.g_ordid, Me.g_stat, Me.g_date, Me.g_emp})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.Location = New System.Drawing.Point(2, 18)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowTemplate.Height = 35
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(907, 647)
        Me.DataGridView1.TabIndex = 0
        '
        'g_Index
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_Index.DefaultCellStyle = DataGridViewCellStyle2
        Me.g_Index.FillWeight = 36.33102!
        Me.g_Index.HeaderText = "ลำดับ"
        Me.g_Index.Name = "g_Index"
        Me.g_Index.ReadOnly = True
        Me.g_Index.Width = 43
        '
        'g_list
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        Me.g_list.DefaultCellStyle = DataGridViewCellStyle3
        Me.g_list.FillWeight = 243.0968!
        Me.g_list.HeaderText = "รายการ"
        Me.g_list.Name = "g_list"
        Me.g_list.ReadOnly = True
        Me.g_list.Width = 275
        '
        'g_qty
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.GhostWhite
        Me.g_qty.DefaultCellStyle = DataGridViewCellStyle4
        Me.g_qty.FillWeight = 42.41107!
        Me.g_qty.HeaderText = "จำนวน"
        Me.g_qty.Name = "g_qty"
        Me.g_qty.ReadOnly = True
        Me.g_qty.Width = 50
        '
        'g_price
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.GhostWhite
        Me.g_price.DefaultCellStyle = DataGridViewCellStyle5
        Me.g_price.FillWeight = 56.79796!
        Me.g_price.HeaderText = "ราคา"
        Me.g_price.Name = "g_price"
        Me.g_price.ReadOnly = True
        Me.g_price.Width = 67
        '
        'g_ordid
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.GhostWhite
        Me.g_ordid.DefaultCellStyle = DataGridViewCellStyle6
        Me.g_ordid.HeaderText = "ordid"
        Me.g_ordid.Name = "g_ordid"
        Me.g_ordid.ReadOnly = True
        Me.g_ordid.Visible = False
        '
        'g_stat
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.GhostWhite
        Me.g_stat.DefaultCellStyle = DataGridViewCellStyle7
        Me.g_stat.HeaderText = "Status"
        Me.g_stat.Name = "g_stat"
        Me.g_stat.ReadOnly = True
        Me.g_stat.Visible = False
        '
        'g_date
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.GhostWhite
        Me.g_date.DefaultCellStyle = DataGridViewCellStyle8
        Me.g_date.FillWeight = 198.3138!
        Me.g_date.HeaderText = "วัน/เวลาที่สั่งอาหาร"
        Me.g_date.Name = "g_date"
        Me.g_date.ReadOnly = True
        Me.g_date.Width = 235
        '
        'g_emp
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.GhostWhite
        Me.g_emp.DefaultCellStyle = DataGridViewCellStyle9
        Me.g_emp.FillWeight = 153.0494!
        Me.g_emp.HeaderText = "พนักงานรับ Order"
        Me.g_emp.Name = "g_emp"
        Me.g_emp.ReadOnly = True
        Me.g_emp.Width = 181
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Desktop
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.t_total)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(2, 665)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(907, 46)
        Me.Panel3.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(311, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ยอดรวม"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(532, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "บาท"
        '
        't_total
        '
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_total.Location = New System.Drawing.Point(384, 7)
        Me.t_total.Margin = New System.Windows.Forms.Padding(2)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t_total.Size = New System.Drawing.Size(144, 27)
        Me.t_total.TabIndex = 0
        Me.t_total.Text = "0.00"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.exit13
        Me.Button1.Location = New System.Drawing.Point(1151, 777)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 86)
        Me.Button1.TabIndex = 2
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.เปลยนรปพนหลงToolStripMenuItem, Me.ไมใชรปพนหลงToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(151, 48)
        '
        'เปลยนรปพนหลงToolStripMenuItem
        '
        Me.เปลยนรปพนหลงToolStripMenuItem.Name = "เปลยนรปพนหลงToolStripMenuItem"
        Me.เปลยนรปพนหลงToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.เปลยนรปพนหลงToolStripMenuItem.Text = "เปลี่ยนรูปพื้นหลัง"
        '
        'ไมใชรปพนหลงToolStripMenuItem
        '
        Me.ไมใชรปพนหลงToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ไมใชรปพนหลงToolStripMenuItem.Name = "ไมใชรปพนหลงToolStripMenuItem"
        Me.ไมใชรปพนหลงToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ไมใชรปพนหลงToolStripMenuItem.Text = "ไม่ใช้รูปพื้นหลัง"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'search_order
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1272, 878)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Name = "search_order"
        Me.Text = "search_order"
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents เปลยนรปพนหลงToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ไมใชรปพนหลงToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents g_Index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_list As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_stat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_emp As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
