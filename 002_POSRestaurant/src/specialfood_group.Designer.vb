<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class specialfood_group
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(specialfood_group))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.chk2 = New System.Windows.Forms.RadioButton
        Me.chk1 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_gspname_eng = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pic_select_btn = New System.Windows.Forms.Button
        Me.t_picture = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.t_memo2 = New System.Windows.Forms.TextBox
        Me.t_memo1 = New System.Windows.Forms.TextBox
        Me.t_gspname = New System.Windows.Forms.TextBox
        Me.t_gspid = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvprinter = New System.Windows.Forms.DataGridView
        Me.specgrpid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.specgrp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.specgrp_eng = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.memo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.memo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.spec_background = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.flag_hide = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvprinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.chk2)
        Me.GroupBox1.Controls.Add(Me.chk1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_gspname_eng)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.pic_select_btn)
        Me.GroupBox1.Controls.Add(Me.t_picture)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.t_memo2)
        Me.GroupBox1.Controls.Add(Me.t_memo1)
        Me.GroupBox1.Controls.Add(Me.t_gspname)
        Me.GroupBox1.Controls.Add(Me.t_gspid)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1035, 235)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(814, 86)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox1.TabIndex = 74
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = Global.POS_Restaurant.My.Resources.Resources.RTF
        Me.Button4.Location = New System.Drawing.Point(601, 77)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 50)
        Me.Button4.TabIndex = 73
        Me.Button4.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk2.Location = New System.Drawing.Point(509, 195)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(135, 20)
        Me.chk2.TabIndex = 72
        Me.chk2.TabStop = True
        Me.chk2.Text = "แสดงปุ่มบนหน้าจอ"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chk1.Location = New System.Drawing.Point(355, 195)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(130, 20)
        Me.chk1.TabIndex = 71
        Me.chk1.TabStop = True
        Me.chk1.Text = "ซ่อนปุ่มบนหน้าจอ"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(151, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "ชื่อกลุ่มรายการพิเศษภาษาไทย"
        '
        't_gspname_eng
        '
        Me.t_gspname_eng.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gspname_eng.Location = New System.Drawing.Point(354, 93)
        Me.t_gspname_eng.MaxLength = 50
        Me.t_gspname_eng.Name = "t_gspname_eng"
        Me.t_gspname_eng.Size = New System.Drawing.Size(241, 26)
        Me.t_gspname_eng.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(133, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(204, 16)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "ชื่อกลุ่มรายการพิเศษภาษาอังกฤษ"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.POS_Restaurant.My.Resources.Resources.sp128
        Me.PictureBox1.Location = New System.Drawing.Point(0, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 128)
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(714, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(182, 16)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "หากรูปมีขนาดใหญ่จะหลุดจอภาพ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(712, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(313, 16)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว ไม่เกิน  90x65 pixel"
        '
        'pic_select_btn
        '
        Me.pic_select_btn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_select_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.pic_select_btn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pic_select_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pic_select_btn.Location = New System.Drawing.Point(814, 31)
        Me.pic_select_btn.Name = "pic_select_btn"
        Me.pic_select_btn.Size = New System.Drawing.Size(84, 50)
        Me.pic_select_btn.TabIndex = 65
        Me.pic_select_btn.Text = "เลือกรูปภาพ"
        Me.pic_select_btn.UseVisualStyleBackColor = False
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = Global.POS_Restaurant.My.Resources.Resources.Photo65
        Me.t_picture.Image = Global.POS_Restaurant.My.Resources.Resources.Photo65
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(715, 34)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(90, 65)
        Me.t_picture.TabIndex = 64
        Me.t_picture.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(642, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 16)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "รูปอาหาร  "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(259, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "หมายเหตุ 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(259, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "หมายเหตุ 1"
        '
        't_memo2
        '
        Me.t_memo2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_memo2.Location = New System.Drawing.Point(354, 163)
        Me.t_memo2.MaxLength = 500
        Me.t_memo2.Name = "t_memo2"
        Me.t_memo2.Size = New System.Drawing.Size(299, 26)
        Me.t_memo2.TabIndex = 27
        '
        't_memo1
        '
        Me.t_memo1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_memo1.Location = New System.Drawing.Point(354, 133)
        Me.t_memo1.MaxLength = 500
        Me.t_memo1.Name = "t_memo1"
        Me.t_memo1.Size = New System.Drawing.Size(299, 26)
        Me.t_memo1.TabIndex = 26
        '
        't_gspname
        '
        Me.t_gspname.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gspname.Location = New System.Drawing.Point(354, 62)
        Me.t_gspname.MaxLength = 50
        Me.t_gspname.Name = "t_gspname"
        Me.t_gspname.Size = New System.Drawing.Size(241, 26)
        Me.t_gspname.TabIndex = 25
        '
        't_gspid
        '
        Me.t_gspid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_gspid.Enabled = False
        Me.t_gspid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gspid.Location = New System.Drawing.Point(355, 32)
        Me.t_gspid.Name = "t_gspid"
        Me.t_gspid.Size = New System.Drawing.Size(241, 26)
        Me.t_gspid.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(201, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "รหัสกลุ่มรายการพิเศษ"
        '
        'dgvprinter
        '
        Me.dgvprinter.AllowUserToAddRows = False
        Me.dgvprinter.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.dgvprinter.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvprinter.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvprinter.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvprinter.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.specgrpid, Me.specgrp, Me.specgrp_eng, Me.memo1, Me.memo2, Me.spec_background, Me.flag_hide})
        Me.dgvprinter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvprinter.Location = New System.Drawing.Point(0, 0)
        Me.dgvprinter.MultiSelect = False
        Me.dgvprinter.Name = "dgvprinter"
        Me.dgvprinter.ReadOnly = True
        Me.dgvprinter.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvprinter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvprinter.Size = New System.Drawing.Size(1035, 361)
        Me.dgvprinter.TabIndex = 10
        '
        'specgrpid
        '
        Me.specgrpid.DataPropertyName = "specgrpid"
        Me.specgrpid.HeaderText = "รหัสกลุ่มรายการพิเศษ"
        Me.specgrpid.Name = "specgrpid"
        Me.specgrpid.ReadOnly = True
        Me.specgrpid.Width = 150
        '
        'specgrp
        '
        Me.specgrp.DataPropertyName = "specgrp"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.specgrp.DefaultCellStyle = DataGridViewCellStyle3
        Me.specgrp.HeaderText = "ชื่อกลุ่มรายการพิเศษภาษาไทย"
        Me.specgrp.Name = "specgrp"
        Me.specgrp.ReadOnly = True
        Me.specgrp.Width = 250
        '
        'specgrp_eng
        '
        Me.specgrp_eng.DataPropertyName = "specgrp_eng"
        Me.specgrp_eng.HeaderText = "ชื่อกลุ่มรายการพิเศษภาษาอังกฤษ"
        Me.specgrp_eng.Name = "specgrp_eng"
        Me.specgrp_eng.ReadOnly = True
        Me.specgrp_eng.Width = 250
        '
        'memo1
        '
        Me.memo1.DataPropertyName = "memo1"
        Me.memo1.HeaderText = "หมายเหตุ 1"
        Me.memo1.Name = "memo1"
        Me.memo1.ReadOnly = True
        Me.memo1.Width = 120
        '
        'memo2
        '
        Me.memo2.DataPropertyName = "memo2"
        Me.memo2.HeaderText = "หมายเหตุ 2"
        Me.memo2.Name = "memo2"
        Me.memo2.ReadOnly = True
        Me.memo2.Width = 120
        '
        'spec_background
        '
        Me.spec_background.DataPropertyName = "spec_background"
        Me.spec_background.HeaderText = "spec_background"
        Me.spec_background.Name = "spec_background"
        Me.spec_background.ReadOnly = True
        Me.spec_background.Visible = False
        '
        'flag_hide
        '
        Me.flag_hide.DataPropertyName = "flag_hide"
        Me.flag_hide.HeaderText = "ซ่อน/แสดงปุ่ม"
        Me.flag_hide.Name = "flag_hide"
        Me.flag_hide.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1035, 68)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(154, 65)
        Me.ToolStripButton1.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(142, 65)
        Me.ToolStripButton4.Text = "Clear หน้าจอ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(140, 65)
        Me.ToolStripButton5.Text = "ปิดหน้าจอ"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.dgvprinter)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 303)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1035, 361)
        Me.Panel1.TabIndex = 32
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 664)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1035, 22)
        Me.Panel2.TabIndex = 33
        '
        'specialfood_group
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1035, 686)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "specialfood_group"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "จัดการกลุ่มรายการพิเศษ จำกัดให้มีเพียง 9 กลุ่มรายการพิเศษ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvprinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvprinter As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents t_gspname As System.Windows.Forms.TextBox
    Friend WithEvents t_gspid As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_memo2 As System.Windows.Forms.TextBox
    Friend WithEvents t_memo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pic_select_btn As System.Windows.Forms.Button
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents t_gspname_eng As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk2 As System.Windows.Forms.RadioButton
    Friend WithEvents chk1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents specgrpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents specgrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents specgrp_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents memo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents memo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents spec_background As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag_hide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
