<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class deposit_frm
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvSpec = New System.Windows.Forms.DataGridView
        Me.dep_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dep_surname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dep_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dep_tel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dep_fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.remark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dep_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.depid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.t_depid = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_date = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_fax = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.t_tel = New System.Windows.Forms.TextBox
        Me.t_remark = New System.Windows.Forms.TextBox
        Me.t_amount = New System.Windows.Forms.TextBox
        Me.t_surname = New System.Windows.Forms.TextBox
        Me.t_name = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSpec.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSpec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dep_name, Me.dep_surname, Me.dep_amount, Me.dep_tel, Me.dep_fax, Me.remark, Me.dep_date, Me.depid, Me.CreateDate})
        Me.dgvSpec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpec.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSpec.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSpec.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvSpec.Size = New System.Drawing.Size(913, 292)
        Me.dgvSpec.TabIndex = 8
        '
        'dep_name
        '
        Me.dep_name.DataPropertyName = "dep_name"
        Me.dep_name.HeaderText = "ชื่อผู้วางมัดจำ"
        Me.dep_name.Name = "dep_name"
        Me.dep_name.ReadOnly = True
        Me.dep_name.Width = 150
        '
        'dep_surname
        '
        Me.dep_surname.DataPropertyName = "dep_surname"
        Me.dep_surname.HeaderText = "นามสกุล"
        Me.dep_surname.Name = "dep_surname"
        Me.dep_surname.ReadOnly = True
        Me.dep_surname.Width = 150
        '
        'dep_amount
        '
        Me.dep_amount.DataPropertyName = "dep_amount"
        Me.dep_amount.HeaderText = "เงินมัดจำ"
        Me.dep_amount.Name = "dep_amount"
        Me.dep_amount.ReadOnly = True
        '
        'dep_tel
        '
        Me.dep_tel.DataPropertyName = "dep_tel"
        Me.dep_tel.HeaderText = "หมายเลขโทรศัพท์"
        Me.dep_tel.Name = "dep_tel"
        Me.dep_tel.ReadOnly = True
        Me.dep_tel.Width = 150
        '
        'dep_fax
        '
        Me.dep_fax.DataPropertyName = "dep_fax"
        Me.dep_fax.HeaderText = "หมายเลขโทรสาร"
        Me.dep_fax.Name = "dep_fax"
        Me.dep_fax.ReadOnly = True
        Me.dep_fax.Width = 150
        '
        'remark
        '
        Me.remark.DataPropertyName = "remark"
        Me.remark.HeaderText = "หมายเหตุ"
        Me.remark.Name = "remark"
        Me.remark.ReadOnly = True
        '
        'dep_date
        '
        Me.dep_date.DataPropertyName = "dep_date"
        Me.dep_date.HeaderText = "วางมัดจำสำหรับวันที่"
        Me.dep_date.Name = "dep_date"
        Me.dep_date.ReadOnly = True
        Me.dep_date.Width = 150
        '
        'depid
        '
        Me.depid.DataPropertyName = "depid"
        Me.depid.HeaderText = "depid"
        Me.depid.Name = "depid"
        Me.depid.ReadOnly = True
        Me.depid.Visible = False
        '
        'CreateDate
        '
        Me.CreateDate.DataPropertyName = "CreateDate"
        Me.CreateDate.HeaderText = "วันที่บันทึกข้อมูล"
        Me.CreateDate.Name = "CreateDate"
        Me.CreateDate.ReadOnly = True
        Me.CreateDate.Width = 150
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvSpec)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 280)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(913, 292)
        Me.Panel2.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.t_depid)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.t_date)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.t_fax)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.t_tel)
        Me.Panel1.Controls.Add(Me.t_remark)
        Me.Panel1.Controls.Add(Me.t_amount)
        Me.Panel1.Controls.Add(Me.t_surname)
        Me.Panel1.Controls.Add(Me.t_name)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(913, 280)
        Me.Panel1.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.POS_Restaurant.My.Resources.Resources.dep
        Me.PictureBox1.Location = New System.Drawing.Point(93, 142)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 83)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        't_depid
        '
        Me.t_depid.Location = New System.Drawing.Point(77, 99)
        Me.t_depid.Name = "t_depid"
        Me.t_depid.Size = New System.Drawing.Size(102, 20)
        Me.t_depid.TabIndex = 18
        Me.t_depid.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(913, 69)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = Global.POS_Restaurant.My.Resources.Resources.save11
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(154, 66)
        Me.ToolStripButton2.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.saveas31
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(170, 66)
        Me.ToolStripButton1.Text = "บันทึกรายการใหม่"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = Global.POS_Restaurant.My.Resources.Resources.delete1
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(137, 66)
        Me.ToolStripButton3.Text = "ลบรายการ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(97, 66)
        Me.ToolStripButton5.Text = "Clear"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(99, 66)
        Me.ToolStripButton4.Text = "ปิด"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(549, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 18)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "บาท"
        '
        't_date
        '
        Me.t_date.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_date.Location = New System.Drawing.Point(347, 146)
        Me.t_date.Name = "t_date"
        Me.t_date.Size = New System.Drawing.Size(198, 26)
        Me.t_date.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(191, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 18)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "วางมัดจำสำหรับวันที่ :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(210, 207)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "หมายเลขโทรสาร :"
        '
        't_fax
        '
        Me.t_fax.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_fax.Location = New System.Drawing.Point(347, 205)
        Me.t_fax.MaxLength = 10
        Me.t_fax.Name = "t_fax"
        Me.t_fax.Size = New System.Drawing.Size(198, 26)
        Me.t_fax.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(205, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "หมายเลขโทรศัพท์ :"
        '
        't_tel
        '
        Me.t_tel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_tel.Location = New System.Drawing.Point(347, 176)
        Me.t_tel.MaxLength = 10
        Me.t_tel.Name = "t_tel"
        Me.t_tel.Size = New System.Drawing.Size(198, 26)
        Me.t_tel.TabIndex = 9
        '
        't_remark
        '
        Me.t_remark.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_remark.Location = New System.Drawing.Point(347, 235)
        Me.t_remark.Name = "t_remark"
        Me.t_remark.Size = New System.Drawing.Size(462, 26)
        Me.t_remark.TabIndex = 7
        '
        't_amount
        '
        Me.t_amount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_amount.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_amount.Location = New System.Drawing.Point(347, 116)
        Me.t_amount.Name = "t_amount"
        Me.t_amount.Size = New System.Drawing.Size(198, 26)
        Me.t_amount.TabIndex = 6
        '
        't_surname
        '
        Me.t_surname.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_surname.Location = New System.Drawing.Point(595, 86)
        Me.t_surname.Name = "t_surname"
        Me.t_surname.Size = New System.Drawing.Size(214, 26)
        Me.t_surname.TabIndex = 5
        '
        't_name
        '
        Me.t_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_name.Location = New System.Drawing.Point(347, 86)
        Me.t_name.Name = "t_name"
        Me.t_name.Size = New System.Drawing.Size(198, 26)
        Me.t_name.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(261, 236)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "หมายเหตุ :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(268, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "เงินมัดจำ :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(550, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "สกุล :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(308, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ชื่อ :"
        '
        'deposit_frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "deposit_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "วางเงินมัดจำ"
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_name As System.Windows.Forms.TextBox
    Friend WithEvents t_surname As System.Windows.Forms.TextBox
    Friend WithEvents t_amount As System.Windows.Forms.TextBox
    Friend WithEvents t_remark As System.Windows.Forms.TextBox
    Friend WithEvents dgvSpec As System.Windows.Forms.DataGridView
    Friend WithEvents t_tel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_fax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_depid As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dep_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_surname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_tel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
