<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FoodGroup_Detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FoodGroup_Detail))
        Me.t_gdesc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_flag_n = New System.Windows.Forms.RadioButton
        Me.t_flag_y = New System.Windows.Forms.RadioButton
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_R = New System.Windows.Forms.TextBox
        Me.t_G = New System.Windows.Forms.TextBox
        Me.t_B = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.Button5 = New System.Windows.Forms.Button
        Me.dgvSpec = New System.Windows.Forms.DataGridView
        Me.grpid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpdesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpdesc_eng = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Red = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Green = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Blue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Flag_hide = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.t_grpid = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.t_color = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_gdesc_eng = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        't_gdesc
        '
        Me.t_gdesc.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_gdesc.Location = New System.Drawing.Point(402, 55)
        Me.t_gdesc.Margin = New System.Windows.Forms.Padding(2)
        Me.t_gdesc.MaxLength = 45
        Me.t_gdesc.Multiline = True
        Me.t_gdesc.Name = "t_gdesc"
        Me.t_gdesc.Size = New System.Drawing.Size(200, 33)
        Me.t_gdesc.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(211, 59)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ชื่อกลุ่มอาหารภาษาไทย :"
        '
        't_flag_n
        '
        Me.t_flag_n.AutoSize = True
        Me.t_flag_n.BackColor = System.Drawing.Color.Transparent
        Me.t_flag_n.Checked = True
        Me.t_flag_n.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_flag_n.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.t_flag_n.Location = New System.Drawing.Point(338, 181)
        Me.t_flag_n.Margin = New System.Windows.Forms.Padding(2)
        Me.t_flag_n.Name = "t_flag_n"
        Me.t_flag_n.Size = New System.Drawing.Size(151, 22)
        Me.t_flag_n.TabIndex = 5
        Me.t_flag_n.TabStop = True
        Me.t_flag_n.Text = "แสดงปุ่มบนหน้าจอ"
        Me.t_flag_n.UseVisualStyleBackColor = False
        '
        't_flag_y
        '
        Me.t_flag_y.AutoSize = True
        Me.t_flag_y.BackColor = System.Drawing.Color.Transparent
        Me.t_flag_y.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_flag_y.ForeColor = System.Drawing.Color.Black
        Me.t_flag_y.Location = New System.Drawing.Point(505, 181)
        Me.t_flag_y.Margin = New System.Windows.Forms.Padding(2)
        Me.t_flag_y.Name = "t_flag_y"
        Me.t_flag_y.Size = New System.Drawing.Size(146, 22)
        Me.t_flag_y.TabIndex = 6
        Me.t_flag_y.Text = "ซ่อนปุ่มบนหน้าจอ"
        Me.t_flag_y.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = Global.POS_Restaurant.My.Resources.Resources.palette2
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(608, 136)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 41)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "        เลือกสี"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(287, 142)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 18)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "สีกลุ่มอาหาร :"
        '
        't_R
        '
        Me.t_R.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_R.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_R.Location = New System.Drawing.Point(882, 81)
        Me.t_R.Margin = New System.Windows.Forms.Padding(2)
        Me.t_R.Name = "t_R"
        Me.t_R.ReadOnly = True
        Me.t_R.Size = New System.Drawing.Size(42, 25)
        Me.t_R.TabIndex = 20
        Me.t_R.Visible = False
        '
        't_G
        '
        Me.t_G.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_G.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_G.Location = New System.Drawing.Point(926, 81)
        Me.t_G.Margin = New System.Windows.Forms.Padding(2)
        Me.t_G.Name = "t_G"
        Me.t_G.ReadOnly = True
        Me.t_G.Size = New System.Drawing.Size(42, 25)
        Me.t_G.TabIndex = 24
        Me.t_G.Visible = False
        '
        't_B
        '
        Me.t_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_B.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_B.Location = New System.Drawing.Point(972, 81)
        Me.t_B.Margin = New System.Windows.Forms.Padding(2)
        Me.t_B.Name = "t_B"
        Me.t_B.ReadOnly = True
        Me.t_B.Size = New System.Drawing.Size(42, 25)
        Me.t_B.TabIndex = 25
        Me.t_B.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(893, 113)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "R"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(941, 113)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "G"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(981, 113)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "B"
        Me.Label5.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripButton5, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1085, 69)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(166, 66)
        Me.ToolStripButton1.Text = "   บันทึกการแก้ไข"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton4.Image = Global.POS_Restaurant.My.Resources.Resources.saveas31
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(192, 66)
        Me.ToolStripButton4.Text = "บันทึกเป็นรายการใหม่"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton2.Image = Global.POS_Restaurant.My.Resources.Resources.delete2
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(115, 66)
        Me.ToolStripButton2.Text = "ลบ      "
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton5.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(142, 66)
        Me.ToolStripButton5.Text = "Clear หน้าจอ"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton3.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(141, 66)
        Me.ToolStripButton3.Text = "ปิดจอภาพ"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.Location = New System.Drawing.Point(880, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(141, 46)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "จัดตำปุ่มแหน่งบนจอภาพ"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToDeleteRows = False
        Me.dgvSpec.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.dgvSpec.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSpec.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSpec.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSpec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grpid, Me.grpdesc, Me.grpdesc_eng, Me.Red, Me.Green, Me.Blue, Me.Flag_hide})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSpec.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSpec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpec.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpec.MultiSelect = False
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.ReadOnly = True
        Me.dgvSpec.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvSpec.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSpec.Size = New System.Drawing.Size(1085, 366)
        Me.dgvSpec.TabIndex = 32
        '
        'grpid
        '
        Me.grpid.DataPropertyName = "grpid"
        Me.grpid.HeaderText = "รหัสอาหาร"
        Me.grpid.Name = "grpid"
        Me.grpid.ReadOnly = True
        '
        'grpdesc
        '
        Me.grpdesc.DataPropertyName = "grpdesc"
        Me.grpdesc.HeaderText = "ชื่อกลุ่มอาหารภาษาไทย"
        Me.grpdesc.Name = "grpdesc"
        Me.grpdesc.ReadOnly = True
        Me.grpdesc.Width = 250
        '
        'grpdesc_eng
        '
        Me.grpdesc_eng.DataPropertyName = "grpdesc_eng"
        Me.grpdesc_eng.HeaderText = "ชื่อกลุ่มอาหารภาษาอังกฤษ"
        Me.grpdesc_eng.Name = "grpdesc_eng"
        Me.grpdesc_eng.ReadOnly = True
        Me.grpdesc_eng.Width = 250
        '
        'Red
        '
        Me.Red.DataPropertyName = "Red"
        Me.Red.HeaderText = "Red"
        Me.Red.Name = "Red"
        Me.Red.ReadOnly = True
        '
        'Green
        '
        Me.Green.DataPropertyName = "Green"
        Me.Green.HeaderText = "Green"
        Me.Green.Name = "Green"
        Me.Green.ReadOnly = True
        '
        'Blue
        '
        Me.Blue.DataPropertyName = "Blue"
        Me.Blue.HeaderText = "Blue"
        Me.Blue.Name = "Blue"
        Me.Blue.ReadOnly = True
        '
        'Flag_hide
        '
        Me.Flag_hide.DataPropertyName = "Flag_hide"
        Me.Flag_hide.HeaderText = "ซ่อน/แสดงปุ่ม"
        Me.Flag_hide.Name = "Flag_hide"
        Me.Flag_hide.ReadOnly = True
        Me.Flag_hide.Width = 140
        '
        't_grpid
        '
        Me.t_grpid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_grpid.Enabled = False
        Me.t_grpid.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_grpid.Location = New System.Drawing.Point(403, 24)
        Me.t_grpid.Margin = New System.Windows.Forms.Padding(2)
        Me.t_grpid.MaxLength = 45
        Me.t_grpid.Name = "t_grpid"
        Me.t_grpid.Size = New System.Drawing.Size(200, 25)
        Me.t_grpid.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(269, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 18)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "รหัสกลุ่มอาหาร :"
        '
        't_color
        '
        Me.t_color.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.t_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_color.Location = New System.Drawing.Point(403, 137)
        Me.t_color.Multiline = True
        Me.t_color.Name = "t_color"
        Me.t_color.ReadOnly = True
        Me.t_color.Size = New System.Drawing.Size(200, 37)
        Me.t_color.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(191, 95)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 18)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "ชื่อกลุ่มอาหารภาษาอังกฤษ :"
        '
        't_gdesc_eng
        '
        Me.t_gdesc_eng.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_gdesc_eng.Location = New System.Drawing.Point(402, 95)
        Me.t_gdesc_eng.Margin = New System.Windows.Forms.Padding(2)
        Me.t_gdesc_eng.MaxLength = 45
        Me.t_gdesc_eng.Multiline = True
        Me.t_gdesc_eng.Name = "t_gdesc_eng"
        Me.t_gdesc_eng.Size = New System.Drawing.Size(200, 33)
        Me.t_gdesc_eng.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.t_grpid)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.t_gdesc)
        Me.GroupBox1.Controls.Add(Me.t_gdesc_eng)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.t_color)
        Me.GroupBox1.Controls.Add(Me.t_flag_y)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.t_flag_n)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.t_R)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_G)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.t_B)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1085, 218)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = Global.POS_Restaurant.My.Resources.Resources.RTF
        Me.Button4.Location = New System.Drawing.Point(608, 85)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 50)
        Me.Button4.TabIndex = 2
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.dgvSpec)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 287)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1085, 366)
        Me.Panel1.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 653)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1085, 33)
        Me.Panel2.TabIndex = 40
        '
        'FoodGroup_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1085, 686)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimizeBox = False
        Me.Name = "FoodGroup_Detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เพิ่ม/ลบ/แก้ไข ข้อมูลกลุ่มอาหาร"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_gdesc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_flag_n As System.Windows.Forms.RadioButton
    Friend WithEvents t_flag_y As System.Windows.Forms.RadioButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_R As System.Windows.Forms.TextBox
    Friend WithEvents t_G As System.Windows.Forms.TextBox
    Friend WithEvents t_B As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvSpec As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_grpid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_color As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_gdesc_eng As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents grpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpdesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpdesc_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Red As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Green As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Blue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Flag_hide As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
