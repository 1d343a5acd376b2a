<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchBook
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvBook = New System.Windows.Forms.DataGridView
        Me.ResID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResTableno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Remark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Res_Blockdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Res_ReleaseDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.dtpBook = New System.Windows.Forms.DateTimePicker
        Me.btnSearch = New System.Windows.Forms.Button
        Me.BtnOrder = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.btnBook = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.dgvBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvBook
        '
        Me.dgvBook.AllowUserToAddRows = False
        Me.dgvBook.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.dgvBook.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvBook.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvBook.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBook.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResID, Me.ResTableno, Me.ResName, Me.ResNum, Me.ResDate, Me.Remark, Me.CreateDate, Me.Res_Blockdate, Me.Res_ReleaseDate, Me.CreateUser})
        Me.dgvBook.Location = New System.Drawing.Point(19, 25)
        Me.dgvBook.Name = "dgvBook"
        Me.dgvBook.ReadOnly = True
        Me.dgvBook.Size = New System.Drawing.Size(845, 517)
        Me.dgvBook.TabIndex = 67
        '
        'ResID
        '
        Me.ResID.DataPropertyName = "ResID"
        Me.ResID.HeaderText = "รหัสการจอง"
        Me.ResID.Name = "ResID"
        Me.ResID.ReadOnly = True
        '
        'ResTableno
        '
        Me.ResTableno.DataPropertyName = "ResTableno"
        Me.ResTableno.HeaderText = "ชื่อโต๊ะ"
        Me.ResTableno.Name = "ResTableno"
        Me.ResTableno.ReadOnly = True
        Me.ResTableno.Width = 80
        '
        'ResName
        '
        Me.ResName.DataPropertyName = "ResName"
        Me.ResName.HeaderText = "ชื่อผู้จอง"
        Me.ResName.Name = "ResName"
        Me.ResName.ReadOnly = True
        '
        'ResNum
        '
        Me.ResNum.DataPropertyName = "ResNum"
        Me.ResNum.HeaderText = "จำนวน"
        Me.ResNum.Name = "ResNum"
        Me.ResNum.ReadOnly = True
        Me.ResNum.Width = 60
        '
        'ResDate
        '
        Me.ResDate.DataPropertyName = "ResDate"
        Me.ResDate.HeaderText = "วันเวลาที่จอง"
        Me.ResDate.Name = "ResDate"
        Me.ResDate.ReadOnly = True
        Me.ResDate.Width = 180
        '
        'Remark
        '
        Me.Remark.DataPropertyName = "Remark"
        Me.Remark.HeaderText = "หมายเหตุ"
        Me.Remark.Name = "Remark"
        Me.Remark.ReadOnly = True
        '
        'CreateDate
        '
        Me.CreateDate.DataPropertyName = "CreateDate"
        Me.CreateDate.HeaderText = "วันที่บันทึกข้อมูล"
        Me.CreateDate.Name = "CreateDate"
        Me.CreateDate.ReadOnly = True
        Me.CreateDate.Width = 130
        '
        'Res_Blockdate
        '
        Me.Res_Blockdate.DataPropertyName = "Res_Blockdate"
        Me.Res_Blockdate.HeaderText = "เวลากันโต๊ะจอง"
        Me.Res_Blockdate.Name = "Res_Blockdate"
        Me.Res_Blockdate.ReadOnly = True
        '
        'Res_ReleaseDate
        '
        Me.Res_ReleaseDate.DataPropertyName = "Res_ReleaseDate"
        Me.Res_ReleaseDate.HeaderText = "เวลาปล่อยโต๊ะ"
        Me.Res_ReleaseDate.Name = "Res_ReleaseDate"
        Me.Res_ReleaseDate.ReadOnly = True
        '
        'CreateUser
        '
        Me.CreateUser.DataPropertyName = "CreateUser"
        Me.CreateUser.HeaderText = "ชื่อพนักงานรับจอง"
        Me.CreateUser.Name = "CreateUser"
        Me.CreateUser.ReadOnly = True
        Me.CreateUser.Width = 130
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(19, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 16)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "ข้อมูลการจองโต๊ะ"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(362, 22)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(183, 23)
        Me.txtName.TabIndex = 71
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(296, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "ชื่อผู้จอง"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(298, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "วันที่จอง"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.dtpBook)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 119)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ค้นหาข้อมูลโต๊ะจอง"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(362, 83)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 20)
        Me.CheckBox1.TabIndex = 77
        Me.CheckBox1.Text = "แสดงข้อมูลทั้งหมด"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'dtpBook
        '
        Me.dtpBook.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dtpBook.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBook.Location = New System.Drawing.Point(362, 53)
        Me.dtpBook.Name = "dtpBook"
        Me.dtpBook.Size = New System.Drawing.Size(138, 23)
        Me.dtpBook.TabIndex = 76
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnSearch.Image = My.Resources.Resources.search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(572, 14)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(114, 77)
        Me.btnSearch.TabIndex = 73
        Me.btnSearch.Text = "ค้นหา"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'BtnOrder
        '
        Me.BtnOrder.Enabled = False
        Me.BtnOrder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnOrder.Location = New System.Drawing.Point(870, 258)
        Me.BtnOrder.Name = "BtnOrder"
        Me.BtnOrder.Size = New System.Drawing.Size(138, 72)
        Me.BtnOrder.TabIndex = 80
        Me.BtnOrder.Text = "ข้อมูลการรับ Order"
        Me.BtnOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOrder.UseVisualStyleBackColor = True
        Me.BtnOrder.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDel.Image = My.Resources.Resources.exit_1
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(870, 180)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(138, 72)
        Me.BtnDel.TabIndex = 78
        Me.BtnDel.Text = "ยกเลิก" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "การจอง"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'btnBook
        '
        Me.btnBook.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnBook.Image = My.Resources.Resources.Date_and_Time2
        Me.btnBook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBook.Location = New System.Drawing.Point(870, 24)
        Me.btnBook.Name = "btnBook"
        Me.btnBook.Size = New System.Drawing.Size(138, 72)
        Me.btnBook.TabIndex = 77
        Me.btnBook.Text = "จองโต๊ะ"
        Me.btnBook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBook.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnEdit.Image = My.Resources.Resources.Text_Editor
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEdit.Location = New System.Drawing.Point(870, 102)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(138, 72)
        Me.btnEdit.TabIndex = 81
        Me.btnEdit.Text = "แก้ไขการจอง"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 68)
        Me.ToolStrip1.TabIndex = 82
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.exit13
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(99, 65)
        Me.ToolStripButton1.Text = "ปิด"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BtnDel)
        Me.Panel1.Controls.Add(Me.dgvBook)
        Me.Panel1.Controls.Add(Me.btnBook)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnEdit)
        Me.Panel1.Controls.Add(Me.BtnOrder)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 547)
        Me.Panel1.TabIndex = 83
        '
        'frmSearchBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmSearchBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ค้นหาข้อมูลโต๊ะจอง"
        CType(Me.dgvBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvBook As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpBook As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnBook As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnOrder As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ResID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResTableno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Res_Blockdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Res_ReleaseDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateUser As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
