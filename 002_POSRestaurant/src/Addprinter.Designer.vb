<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Addprinter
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvPrinter = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbxType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxVersion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxDesc = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPC = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbxStyle = New System.Windows.Forms.ComboBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.printerid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.printername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.printerType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.printdesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.order_style = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.memo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sendtoprint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.print_version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 69)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbxName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbxType)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbxVersion)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbxDesc)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPC)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cbxStyle)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 245)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่ม/ลบ/แก้ไขรายการ"
        '
        'dgvPrinter
        '
        Me.dgvPrinter.AllowUserToAddRows = False
        Me.dgvPrinter.AllowUserToDeleteRows = False
        Me.dgvPrinter.AutoGenerateColumns = False
        Me.dgvPrinter.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.printerid, Me.printername, Me.printerType, Me.printdesc, Me.pcname, Me.order_style, Me.memo1, Me.sendtoprint, Me.print_version})
        Me.dgvPrinter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPrinter.Name = "dgvPrinter"
        Me.dgvPrinter.ReadOnly = True
        Me.dgvPrinter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPrinter.TabIndex = 3
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton1.Image = My.Resources.Resources.save12
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton2.Image = My.Resources.Resources.saveas31
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "บันทึกเป็นรายการใหม่"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton3.Image = My.Resources.Resources.delete1
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "ลบรายการ"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton4.Image = My.Resources.Resources.clear2
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Clear หน้าจอ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton5.Image = My.Resources.Resources.exit13
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "ปิดหน้าจอ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "รหัสเครื่องพิมพ์ :"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(270, 27)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 23)
        Me.txtID.BackColor = System.Drawing.Color.Silver
        Me.txtID.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ชื่อเครื่องพิมพ์ :"
        '
        'cbxName
        '
        Me.cbxName.Location = New System.Drawing.Point(270, 57)
        Me.cbxName.Name = "cbxName"
        Me.cbxName.Size = New System.Drawing.Size(300, 24)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "ประเภทเครื่องพิมพ์ :"
        '
        'cbxType
        '
        Me.cbxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxType.Items.AddRange(New Object() {"Thermal", "Impact"})
        Me.cbxType.Location = New System.Drawing.Point(270, 87)
        Me.cbxType.Name = "cbxType"
        Me.cbxType.Size = New System.Drawing.Size(120, 24)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(420, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "รุ่น :"
        '
        'cbxVersion
        '
        Me.cbxVersion.Items.AddRange(New Object() {"SRP-270", "SRP-275", "SRP-350", "SRP-370", "TM-T88IV", "TM-U220B_Cut_byprogram"})
        Me.cbxVersion.Location = New System.Drawing.Point(480, 87)
        Me.cbxVersion.Name = "cbxVersion"
        Me.cbxVersion.Size = New System.Drawing.Size(220, 24)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "ใช้สำหรับ :"
        '
        'cbxDesc
        '
        Me.cbxDesc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDesc.Items.AddRange(New Object() {"Bill", "Report", "Kit", "Dressing", "Outofmenu"})
        Me.cbxDesc.Location = New System.Drawing.Point(270, 117)
        Me.cbxDesc.Name = "cbxDesc"
        Me.cbxDesc.Size = New System.Drawing.Size(120, 24)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "เครื่องคอมพิวเตอร์ที่ต่อเครื่องพิมพ์ :"
        '
        'txtPC
        '
        Me.txtPC.Location = New System.Drawing.Point(270, 147)
        Me.txtPC.Name = "txtPC"
        Me.txtPC.Size = New System.Drawing.Size(200, 23)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "รูปแบบการพิมพ์ตั๋ว :"
        '
        'cbxStyle
        '
        Me.cbxStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStyle.Items.AddRange(New Object() {"1 ตั๋ว/1 รายการอาหาร", "1 ตั๋ว/1 ชุดรายการอาหาร"})
        Me.cbxStyle.Location = New System.Drawing.Point(270, 177)
        Me.cbxStyle.Name = "cbxStyle"
        Me.cbxStyle.Size = New System.Drawing.Size(220, 24)
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(520, 180)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "พิมพ์"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(600, 180)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "ไม่พิมพ์"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "หมายเหตุ :"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(270, 207)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(400, 23)
        '
        'printerid
        '
        Me.printerid.DataPropertyName = "printerid"
        Me.printerid.HeaderText = "รหัส"
        Me.printerid.Name = "printerid"
        Me.printerid.ReadOnly = True
        Me.printerid.Width = 60
        '
        'printername
        '
        Me.printername.DataPropertyName = "printername"
        Me.printername.HeaderText = "ชื่อเครื่องพิมพ์"
        Me.printername.Name = "printername"
        Me.printername.ReadOnly = True
        Me.printername.Width = 180
        '
        'printerType
        '
        Me.printerType.DataPropertyName = "printerType"
        Me.printerType.HeaderText = "ประเภท"
        Me.printerType.Name = "printerType"
        Me.printerType.ReadOnly = True
        Me.printerType.Width = 80
        '
        'printdesc
        '
        Me.printdesc.DataPropertyName = "printdesc"
        Me.printdesc.HeaderText = "ใช้สำหรับ"
        Me.printdesc.Name = "printdesc"
        Me.printdesc.ReadOnly = True
        Me.printdesc.Width = 80
        '
        'pcname
        '
        Me.pcname.DataPropertyName = "pcname"
        Me.pcname.HeaderText = "เครื่องคอมพิวเตอร์"
        Me.pcname.Name = "pcname"
        Me.pcname.ReadOnly = True
        Me.pcname.Width = 120
        '
        'order_style
        '
        Me.order_style.DataPropertyName = "order_style"
        Me.order_style.HeaderText = "รูปแบบตั๋ว"
        Me.order_style.Name = "order_style"
        Me.order_style.ReadOnly = True
        Me.order_style.Width = 170
        '
        'memo1
        '
        Me.memo1.DataPropertyName = "memo1"
        Me.memo1.HeaderText = "หมายเหตุ"
        Me.memo1.Name = "memo1"
        Me.memo1.ReadOnly = True
        Me.memo1.Width = 120
        '
        'sendtoprint
        '
        Me.sendtoprint.DataPropertyName = "sendtoprint"
        Me.sendtoprint.HeaderText = "พิมพ์ตั๋ว"
        Me.sendtoprint.Name = "sendtoprint"
        Me.sendtoprint.ReadOnly = True
        Me.sendtoprint.Width = 70
        '
        'print_version
        '
        Me.print_version.DataPropertyName = "print_version"
        Me.print_version.HeaderText = "รุ่น"
        Me.print_version.Name = "print_version"
        Me.print_version.ReadOnly = True
        Me.print_version.Width = 80
        Me.print_version.Visible = False
        '
        'Addprinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(900, 630)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvPrinter)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Addprinter"
        Me.Text = "จัดการเครื่องพิมพ์"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPrinter As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxName As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxVersion As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxDesc As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPC As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbxStyle As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents printerid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printerType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printdesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents order_style As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents memo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sendtoprint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents print_version As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
