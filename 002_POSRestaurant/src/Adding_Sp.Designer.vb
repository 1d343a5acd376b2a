<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Adding_Sp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Adding_Sp))
        Me.dgvSpec = New System.Windows.Forms.DataGridView
        Me.msp_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.specgrp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msp_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msp_name_eng = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msp_price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msp_grpid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msp_background = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.flag_hide = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.printbill = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.allfood = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sp_id_tbx = New System.Windows.Forms.TextBox
        Me.filter_cmb = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.sp_grpid_tbx = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.sp_name_tbx = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.sp_price_tbx = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.sp_grp_cmb = New System.Windows.Forms.ComboBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.printbill_chk = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.sp_nameeng_tbx = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.flag_hide_tbx = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pic_select_btn = New System.Windows.Forms.Button
        Me.t_picture = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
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
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.msp_id, Me.specgrp, Me.msp_name, Me.msp_name_eng, Me.msp_price, Me.msp_grpid, Me.msp_background, Me.flag_hide, Me.printbill, Me.allfood})
        Me.dgvSpec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpec.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpec.MultiSelect = False
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.ReadOnly = True
        Me.dgvSpec.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvSpec.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSpec.Size = New System.Drawing.Size(1012, 362)
        Me.dgvSpec.TabIndex = 10
        '
        'msp_id
        '
        Me.msp_id.DataPropertyName = "msp_id"
        Me.msp_id.HeaderText = "รหัสรายการพิเศษ"
        Me.msp_id.Name = "msp_id"
        Me.msp_id.ReadOnly = True
        '
        'specgrp
        '
        Me.specgrp.DataPropertyName = "specgrp"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.specgrp.DefaultCellStyle = DataGridViewCellStyle3
        Me.specgrp.HeaderText = "กลุ่มรายการพิเศษ"
        Me.specgrp.Name = "specgrp"
        Me.specgrp.ReadOnly = True
        Me.specgrp.Width = 150
        '
        'msp_name
        '
        Me.msp_name.DataPropertyName = "msp_name"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.msp_name.DefaultCellStyle = DataGridViewCellStyle5
        Me.msp_name.HeaderText = "รายการพิเศษภาษาไทย"
        Me.msp_name.Name = "msp_name"
        Me.msp_name.ReadOnly = True
        Me.msp_name.Width = 250
        '
        'msp_name_eng
        '
        Me.msp_name_eng.DataPropertyName = "msp_name_eng"
        Me.msp_name_eng.HeaderText = "รายการพิเศษภาษาอังกฤษ"
        Me.msp_name_eng.Name = "msp_name_eng"
        Me.msp_name_eng.ReadOnly = True
        Me.msp_name_eng.Width = 250
        '
        'msp_price
        '
        Me.msp_price.DataPropertyName = "msp_price"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.msp_price.DefaultCellStyle = DataGridViewCellStyle4
        Me.msp_price.HeaderText = "ราคา"
        Me.msp_price.Name = "msp_price"
        Me.msp_price.ReadOnly = True
        '
        'msp_grpid
        '
        Me.msp_grpid.DataPropertyName = "msp_grpid"
        Me.msp_grpid.HeaderText = "msp_grpid"
        Me.msp_grpid.Name = "msp_grpid"
        Me.msp_grpid.ReadOnly = True
        Me.msp_grpid.Visible = False
        '
        'msp_background
        '
        Me.msp_background.DataPropertyName = "msp_background"
        Me.msp_background.HeaderText = "msp_background"
        Me.msp_background.Name = "msp_background"
        Me.msp_background.ReadOnly = True
        Me.msp_background.Visible = False
        '
        'flag_hide
        '
        Me.flag_hide.DataPropertyName = "flag_hide"
        Me.flag_hide.HeaderText = "ซ่อน/แสดง ปุ่ม"
        Me.flag_hide.Name = "flag_hide"
        Me.flag_hide.ReadOnly = True
        '
        'printbill
        '
        Me.printbill.DataPropertyName = "printbill"
        Me.printbill.HeaderText = "printbill"
        Me.printbill.Name = "printbill"
        Me.printbill.ReadOnly = True
        '
        'allfood
        '
        Me.allfood.DataPropertyName = "allfood"
        Me.allfood.HeaderText = "แสดงในทุกรายการอาหาร"
        Me.allfood.Name = "allfood"
        Me.allfood.ReadOnly = True
        Me.allfood.Width = 250
        '
        'sp_id_tbx
        '
        Me.sp_id_tbx.Location = New System.Drawing.Point(1065, 35)
        Me.sp_id_tbx.Name = "sp_id_tbx"
        Me.sp_id_tbx.Size = New System.Drawing.Size(89, 23)
        Me.sp_id_tbx.TabIndex = 23
        Me.sp_id_tbx.Visible = False
        '
        'filter_cmb
        '
        Me.filter_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.filter_cmb.FormattingEnabled = True
        Me.filter_cmb.Location = New System.Drawing.Point(5, 60)
        Me.filter_cmb.Name = "filter_cmb"
        Me.filter_cmb.Size = New System.Drawing.Size(116, 21)
        Me.filter_cmb.TabIndex = 21
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(3, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(118, 50)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "ดูข้อมูลตามกลุ่ม"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'sp_grpid_tbx
        '
        Me.sp_grpid_tbx.Location = New System.Drawing.Point(1030, 63)
        Me.sp_grpid_tbx.Name = "sp_grpid_tbx"
        Me.sp_grpid_tbx.Size = New System.Drawing.Size(126, 23)
        Me.sp_grpid_tbx.TabIndex = 19
        Me.sp_grpid_tbx.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(646, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(646, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(356, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "ราคา :"
        '
        'sp_name_tbx
        '
        Me.sp_name_tbx.Location = New System.Drawing.Point(413, 56)
        Me.sp_name_tbx.MaxLength = 19
        Me.sp_name_tbx.Multiline = True
        Me.sp_name_tbx.Name = "sp_name_tbx"
        Me.sp_name_tbx.Size = New System.Drawing.Size(230, 45)
        Me.sp_name_tbx.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(250, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "รายการพิเศษภาษาไทย :"
        '
        'sp_price_tbx
        '
        Me.sp_price_tbx.Location = New System.Drawing.Point(413, 161)
        Me.sp_price_tbx.MaxLength = 20
        Me.sp_price_tbx.Name = "sp_price_tbx"
        Me.sp_price_tbx.Size = New System.Drawing.Size(160, 23)
        Me.sp_price_tbx.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(263, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "ชื่อกลุ่มรายการพิเศษ :"
        '
        'sp_grp_cmb
        '
        Me.sp_grp_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sp_grp_cmb.FormattingEnabled = True
        Me.sp_grp_cmb.Location = New System.Drawing.Point(413, 26)
        Me.sp_grp_cmb.Name = "sp_grp_cmb"
        Me.sp_grp_cmb.Size = New System.Drawing.Size(230, 24)
        Me.sp_grp_cmb.TabIndex = 9
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1177, 69)
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(154, 66)
        Me.ToolStripButton1.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = My.Resources.Resources.saveas31
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(192, 66)
        Me.ToolStripButton2.Text = "บันทึกเป็นรายการใหม่"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = My.Resources.Resources.delete2
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(137, 66)
        Me.ToolStripButton3.Text = "ลบรายการ"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = My.Resources.Resources.clear2
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(142, 66)
        Me.ToolStripButton4.Text = "Clear หน้าจอ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = My.Resources.Resources.exit13
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(140, 66)
        Me.ToolStripButton5.Text = "ปิดหน้าจอ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.printbill_chk)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.sp_nameeng_tbx)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.flag_hide_tbx)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.pic_select_btn)
        Me.GroupBox1.Controls.Add(Me.t_picture)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.sp_id_tbx)
        Me.GroupBox1.Controls.Add(Me.sp_name_tbx)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.sp_price_tbx)
        Me.GroupBox1.Controls.Add(Me.sp_grpid_tbx)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.sp_grp_cmb)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1177, 286)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่ม/แก้ไข/ลบรายการ"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(413, 225)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 74
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(92, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(310, 16)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "กำหนดให้รายการอาหารทุกรายการมีรายการพิเศษนี้"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(290, 75)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(103, 13)
        Me.Label30.TabIndex = 72
        Me.Label30.Text = "(ไม่เกิน 19 ตัวอักษร)"
        '
        'printbill_chk
        '
        Me.printbill_chk.AutoSize = True
        Me.printbill_chk.Location = New System.Drawing.Point(413, 254)
        Me.printbill_chk.Name = "printbill_chk"
        Me.printbill_chk.Size = New System.Drawing.Size(15, 14)
        Me.printbill_chk.TabIndex = 71
        Me.printbill_chk.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(286, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 16)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "พิมพ์รายการบนบิล"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = My.Resources.Resources.RTF
        Me.Button1.Location = New System.Drawing.Point(662, 107)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 50)
        Me.Button1.TabIndex = 69
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ingre
        Me.PictureBox1.Location = New System.Drawing.Point(57, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(154, 154)
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'sp_nameeng_tbx
        '
        Me.sp_nameeng_tbx.Location = New System.Drawing.Point(413, 106)
        Me.sp_nameeng_tbx.MaxLength = 19
        Me.sp_nameeng_tbx.Multiline = True
        Me.sp_nameeng_tbx.Name = "sp_nameeng_tbx"
        Me.sp_nameeng_tbx.Size = New System.Drawing.Size(230, 50)
        Me.sp_nameeng_tbx.TabIndex = 66
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(234, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 16)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "รายการพิเศษภาษาอังกฤษ :"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(902, 87)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox1.TabIndex = 64
        Me.CheckBox1.Text = "ไม่ใส่รูป"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(580, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 16)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "N=แสดง/Y=ซ่อน"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(797, 134)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(173, 16)
        Me.Label23.TabIndex = 62
        Me.Label23.Text = "ไฟล์ชนิด png , jpg  หรือ gif"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(797, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(347, 16)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "ขนาดรูปภาพที่แสดงบนปุ่ม กว้างxยาว ไม่เกิน  90x65 pixel"
        '
        'flag_hide_tbx
        '
        Me.flag_hide_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flag_hide_tbx.FormattingEnabled = True
        Me.flag_hide_tbx.Items.AddRange(New Object() {"N", "Y"})
        Me.flag_hide_tbx.Location = New System.Drawing.Point(413, 189)
        Me.flag_hide_tbx.Name = "flag_hide_tbx"
        Me.flag_hide_tbx.Size = New System.Drawing.Size(160, 24)
        Me.flag_hide_tbx.TabIndex = 60
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(237, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "ซ่อน/แสดง ปุ่มบนหน้าจอ :"
        '
        'pic_select_btn
        '
        Me.pic_select_btn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_select_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.pic_select_btn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pic_select_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pic_select_btn.Location = New System.Drawing.Point(899, 29)
        Me.pic_select_btn.Name = "pic_select_btn"
        Me.pic_select_btn.Size = New System.Drawing.Size(84, 50)
        Me.pic_select_btn.TabIndex = 57
        Me.pic_select_btn.Text = "เลือกรูปภาพ"
        Me.pic_select_btn.UseVisualStyleBackColor = False
        '
        't_picture
        '
        Me.t_picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_picture.ErrorImage = My.Resources.Resources.Photo1
        Me.t_picture.Image = My.Resources.Resources.Photo65
        Me.t_picture.ImageLocation = ""
        Me.t_picture.Location = New System.Drawing.Point(800, 32)
        Me.t_picture.Margin = New System.Windows.Forms.Padding(2)
        Me.t_picture.Name = "t_picture"
        Me.t_picture.Size = New System.Drawing.Size(90, 65)
        Me.t_picture.TabIndex = 56
        Me.t_picture.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(732, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 16)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "รูปอาหาร  "
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 355)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvSpec)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1177, 391)
        Me.SplitContainer1.SplitterDistance = 37
        Me.SplitContainer1.TabIndex = 26
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 362)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1012, 29)
        Me.Panel2.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.filter_cmb)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(1012, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(124, 391)
        Me.Panel1.TabIndex = 11
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Adding_Sp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1177, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Adding_Sp"
        Me.Text = "เพิ่ม/ลบ/แก้ไข รายการพิเศษ"
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sp_id_tbx As System.Windows.Forms.TextBox
    Friend WithEvents filter_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents sp_grpid_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sp_name_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sp_price_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sp_grp_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents dgvSpec As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pic_select_btn As System.Windows.Forms.Button
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents flag_hide_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents sp_nameeng_tbx As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents printbill_chk As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents msp_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents specgrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_name_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_grpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msp_background As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag_hide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printbill As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents allfood As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
