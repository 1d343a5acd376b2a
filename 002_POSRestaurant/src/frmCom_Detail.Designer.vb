<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCom_Detail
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvcom = New System.Windows.Forms.DataGridView
        Me.ordbill = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordtableno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Emp_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordfname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordqty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.disPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Real_commission = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.orddate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pos_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cbx_Emp = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.op_tbx = New System.Windows.Forms.ComboBox
        Me.fdate = New System.Windows.Forms.DateTimePicker
        Me.tdate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.crvCom = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CrysCom_Detail1 = New CrysCom_Detail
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
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = Global.POS_Restaurant.My.Resources.Resources.Chart_bar
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(138, 68)
        Me.ToolStripButton1.Text = "แสดงรายงาน"
        '
        'tbExport
        '
        Me.tbExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExport.Image = Global.POS_Restaurant.My.Resources.Resources.XLS_64
        Me.tbExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExport.Name = "tbExport"
        Me.tbExport.Size = New System.Drawing.Size(156, 68)
        Me.tbExport.Text = "Export ข้อมูล"
        '
        'TbClose
        '
        Me.TbClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbClose.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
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
        Me.GroupBox1.Controls.Add(Me.cbx_Emp)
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
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 130)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "กรุณาเลือก"
        '
        'dgvcom
        '
        Me.dgvcom.AllowUserToAddRows = False
        Me.dgvcom.AllowUserToDeleteRows = False
        Me.dgvcom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ordbill, Me.ordtableno, Me.Emp_Name, Me.ordfname, Me.ordqty, Me.disPrice, Me.Real_commission, Me.orddate, Me.pos_date})
        Me.dgvcom.Location = New System.Drawing.Point(27, 21)
        Me.dgvcom.Name = "dgvcom"
        Me.dgvcom.ReadOnly = True
        Me.dgvcom.Size = New System.Drawing.Size(240, 102)
        Me.dgvcom.TabIndex = 79
        Me.dgvcom.Visible = False
        '
        'ordbill
        '
        Me.ordbill.DataPropertyName = "ordbill"
        Me.ordbill.HeaderText = "ordbill"
        Me.ordbill.Name = "ordbill"
        Me.ordbill.ReadOnly = True
        '
        'ordtableno
        '
        Me.ordtableno.DataPropertyName = "ordtableno"
        Me.ordtableno.HeaderText = "ordtableno"
        Me.ordtableno.Name = "ordtableno"
        Me.ordtableno.ReadOnly = True
        '
        'Emp_Name
        '
        Me.Emp_Name.DataPropertyName = "Emp_Name"
        Me.Emp_Name.HeaderText = "Emp_Name"
        Me.Emp_Name.Name = "Emp_Name"
        Me.Emp_Name.ReadOnly = True
        '
        'ordfname
        '
        Me.ordfname.DataPropertyName = "ordfname"
        Me.ordfname.HeaderText = "ordfname"
        Me.ordfname.Name = "ordfname"
        Me.ordfname.ReadOnly = True
        '
        'ordqty
        '
        Me.ordqty.DataPropertyName = "ordqty"
        Me.ordqty.HeaderText = "ordqty"
        Me.ordqty.Name = "ordqty"
        Me.ordqty.ReadOnly = True
        '
        'disPrice
        '
        Me.disPrice.DataPropertyName = "disPrice"
        Me.disPrice.HeaderText = "disPrice"
        Me.disPrice.Name = "disPrice"
        Me.disPrice.ReadOnly = True
        '
        'Real_commission
        '
        Me.Real_commission.DataPropertyName = "Real_commission"
        Me.Real_commission.HeaderText = "Real_commission"
        Me.Real_commission.Name = "Real_commission"
        Me.Real_commission.ReadOnly = True
        '
        'orddate
        '
        Me.orddate.DataPropertyName = "orddate"
        Me.orddate.HeaderText = "orddate"
        Me.orddate.Name = "orddate"
        Me.orddate.ReadOnly = True
        '
        'pos_date
        '
        Me.pos_date.DataPropertyName = "pos_date"
        Me.pos_date.HeaderText = "Column1"
        Me.pos_date.Name = "pos_date"
        Me.pos_date.ReadOnly = True
        '
        'cbx_Emp
        '
        Me.cbx_Emp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_Emp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbx_Emp.FormattingEnabled = True
        Me.cbx_Emp.Location = New System.Drawing.Point(457, 88)
        Me.cbx_Emp.Name = "cbx_Emp"
        Me.cbx_Emp.Size = New System.Drawing.Size(165, 24)
        Me.cbx_Emp.TabIndex = 78
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(317, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 16)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "พนักงานรับรายการ : "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(376, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "และ/หรือ"
        '
        'op_tbx
        '
        Me.op_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(457, 54)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 24)
        Me.op_tbx.TabIndex = 75
        '
        'fdate
        '
        Me.fdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fdate.Location = New System.Drawing.Point(457, 22)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(171, 23)
        Me.fdate.TabIndex = 5
        '
        'tdate
        '
        Me.tdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdate.Location = New System.Drawing.Point(684, 22)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(171, 23)
        Me.tdate.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(644, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "ถึง"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(335, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "วันที่ที่ทำรายการ :"
        '
        'crvCom
        '
        Me.crvCom.ActiveViewIndex = 0
        Me.crvCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvCom.DisplayGroupTree = False
        Me.crvCom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvCom.Location = New System.Drawing.Point(0, 201)
        Me.crvCom.Name = "crvCom"
        Me.crvCom.ReportSource = Me.CrysCom_Detail1
        Me.crvCom.Size = New System.Drawing.Size(1028, 545)
        Me.crvCom.TabIndex = 6
        '
        'frmCom_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.crvCom)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "frmCom_Detail"
        Me.Text = "รายงานแสดงรายละเอียดค่าคอมมิสชั่น "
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvcom As System.Windows.Forms.DataGridView
    Friend WithEvents cbx_Emp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents fdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents crvCom As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CrysCom_Detail1 As POS_Restaurant.CrysCom_Detail
    Friend WithEvents ordbill As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordtableno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents disPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Real_commission As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orddate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pos_date As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
