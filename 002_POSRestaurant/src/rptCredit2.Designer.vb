<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptCredit2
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TbReport = New System.Windows.Forms.ToolStripButton()
        Me.tbExport = New System.Windows.Forms.ToolStripButton()
        Me.TbClose = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.op_tbx = New System.Windows.Forms.ComboBox()
        Me.cbxType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvCredit = New System.Windows.Forms.DataGridView()
        Me.billid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bilcdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.biltblnm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bildiscountc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bildiscountp_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bildiscountpm_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.biltotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.credit_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.billcredit_receive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fdate = New System.Windows.Forms.DateTimePicker()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.crvCredit2 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CrysCredit1 = New POS_Restaurant.CrysCredit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbReport, Me.tbExport, Me.TbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 71)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TbReport
        '
        Me.TbReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbReport.Image = My.Resources.Resources.Colorful_Chart64
        Me.TbReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbReport.Name = "TbReport"
        Me.TbReport.Size = New System.Drawing.Size(154, 68)
        Me.TbReport.Text = "แสดงรายงาน"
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.op_tbx)
        Me.Panel1.Controls.Add(Me.cbxType)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dgvCredit)
        Me.Panel1.Controls.Add(Me.fdate)
        Me.Panel1.Controls.Add(Me.tdate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 132)
        Me.Panel1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(296, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "และ/หรือ"
        '
        'op_tbx
        '
        Me.op_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.op_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(367, 66)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 24)
        Me.op_tbx.TabIndex = 85
        '
        'cbxType
        '
        Me.cbxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbxType.FormattingEnabled = True
        Me.cbxType.Items.AddRange(New Object() {"ไม่ระบุ", "ทั้งหมด", "SCB", "KBANK", "Master Card", "American Express", "VISA"})
        Me.cbxType.Location = New System.Drawing.Point(368, 97)
        Me.cbxType.Name = "cbxType"
        Me.cbxType.Size = New System.Drawing.Size(200, 24)
        Me.cbxType.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(261, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "ประเภทของบัตร"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(296, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "ตั้งแต่วันที่"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(579, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "ถึงวันที่"
        '
        'dgvCredit
        '
        Me.dgvCredit.AllowUserToAddRows = False
        Me.dgvCredit.AllowUserToDeleteRows = False
        Me.dgvCredit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCredit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.billid, Me.bilcdate, Me.biltblnm, Me.Emp_Name, Me.bilbeforetotal, Me.bildiscountc, Me.bildiscountp_amount, Me.bildiscountpm_amount, Me.biltotal, Me.credit_type, Me.billcredit_receive})
        Me.dgvCredit.Location = New System.Drawing.Point(12, 15)
        Me.dgvCredit.Name = "dgvCredit"
        Me.dgvCredit.ReadOnly = True
        Me.dgvCredit.Size = New System.Drawing.Size(243, 101)
        Me.dgvCredit.TabIndex = 1
        Me.dgvCredit.Visible = False
        '
        'billid
        '
        Me.billid.DataPropertyName = "billid"
        Me.billid.HeaderText = "billid"
        Me.billid.Name = "billid"
        Me.billid.ReadOnly = True
        '
        'bilcdate
        '
        Me.bilcdate.DataPropertyName = "bilcdate"
        Me.bilcdate.HeaderText = "วัน/เวลา"
        Me.bilcdate.Name = "bilcdate"
        Me.bilcdate.ReadOnly = True
        '
        'biltblnm
        '
        Me.biltblnm.DataPropertyName = "biltblnm"
        Me.biltblnm.HeaderText = "โต๊ะ"
        Me.biltblnm.Name = "biltblnm"
        Me.biltblnm.ReadOnly = True
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "ผู้ออกบิล"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        '
        'bilbeforetotal
        '
        Me.bilbeforetotal.DataPropertyName = "bilbeforetotal"
        Me.bilbeforetotal.HeaderText = "bilbeforetotal"
        Me.bilbeforetotal.Name = "bilbeforetotal"
        Me.bilbeforetotal.ReadOnly = True
        '
        'bildiscountc
        '
        Me.bildiscountc.DataPropertyName = "bildiscountc"
        Me.bildiscountc.HeaderText = "ส่วนลดเงินสด"
        Me.bildiscountc.Name = "bildiscountc"
        Me.bildiscountc.ReadOnly = True
        '
        'bildiscountp_amount
        '
        Me.bildiscountp_amount.DataPropertyName = "bildiscountp_amount"
        Me.bildiscountp_amount.HeaderText = "ส่วนลดเปอร์เซ็นต์"
        Me.bildiscountp_amount.Name = "bildiscountp_amount"
        Me.bildiscountp_amount.ReadOnly = True
        '
        'bildiscountpm_amount
        '
        Me.bildiscountpm_amount.DataPropertyName = "bildiscountpm_amount"
        Me.bildiscountpm_amount.HeaderText = "ส่วนลดสมาชิก"
        Me.bildiscountpm_amount.Name = "bildiscountpm_amount"
        Me.bildiscountpm_amount.ReadOnly = True
        '
        'biltotal
        '
        Me.biltotal.DataPropertyName = "biltotal"
        Me.biltotal.HeaderText = "ยอดรวมสุทธิ"
        Me.biltotal.Name = "biltotal"
        Me.biltotal.ReadOnly = True
        '
        'credit_type
        '
        Me.credit_type.DataPropertyName = "credit_type"
        Me.credit_type.HeaderText = "credit_type"
        Me.credit_type.Name = "credit_type"
        Me.credit_type.ReadOnly = True
        '
        'billcredit_receive
        '
        Me.billcredit_receive.DataPropertyName = "billcredit_receive"
        Me.billcredit_receive.HeaderText = "billcredit_receive"
        Me.billcredit_receive.Name = "billcredit_receive"
        Me.billcredit_receive.ReadOnly = True
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(368, 36)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(200, 23)
        Me.fdate.TabIndex = 9
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(643, 36)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(200, 23)
        Me.tdate.TabIndex = 10
        '
        'crvCredit2
        '
        Me.crvCredit2.ActiveViewIndex = 0
        Me.crvCredit2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvCredit2.DisplayGroupTree = False
        Me.crvCredit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvCredit2.Location = New System.Drawing.Point(0, 203)
        Me.crvCredit2.Name = "crvCredit2"
        Me.crvCredit2.ReportSource = Me.CrysCredit1
        Me.crvCredit2.Size = New System.Drawing.Size(1016, 531)
        Me.crvCredit2.TabIndex = 8
        '
        'rptCredit2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvCredit2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "rptCredit2"
        Me.Text = "รายงานแสดงข้อมูลการรับชำระด้วยบัตรเครดิต"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TbReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents cbxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvCredit As System.Windows.Forms.DataGridView
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents crvCredit2 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CrysCredit1 As POS_Restaurant.CrysCredit
    Friend WithEvents billid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltblnm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountp_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountpm_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents credit_type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billcredit_receive As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
