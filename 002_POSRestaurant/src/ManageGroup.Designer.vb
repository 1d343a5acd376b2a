<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageGroup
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
        Me.dgvGroup = New System.Windows.Forms.DataGridView()
        Me.B_Save = New System.Windows.Forms.ToolStripButton()
        Me.B_SaveAS = New System.Windows.Forms.ToolStripButton()
        Me.b_cancel = New System.Windows.Forms.ToolStripButton()
        Me.B_Del = New System.Windows.Forms.ToolStripButton()
        Me.B_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.GroupID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Save, Me.B_SaveAS, Me.b_cancel, Me.B_Del, Me.B_Exit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 69)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDesc)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 110)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่ม/ลบ/แก้ไขระดับสิทธิ์"
        '
        'dgvGroup
        '
        Me.dgvGroup.AllowUserToAddRows = False
        Me.dgvGroup.AllowUserToDeleteRows = False
        Me.dgvGroup.AutoGenerateColumns = False
        Me.dgvGroup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GroupID, Me.GroupName, Me.GroupDesc})
        Me.dgvGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvGroup.Name = "dgvGroup"
        Me.dgvGroup.ReadOnly = True
        Me.dgvGroup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGroup.TabIndex = 3
        '
        'B_Save
        '
        Me.B_Save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Save.Image = My.Resources.Resources.save12
        Me.B_Save.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Text = "บันทึกการแก้ไข"
        '
        'B_SaveAS
        '
        Me.B_SaveAS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_SaveAS.Image = My.Resources.Resources.saveas31
        Me.B_SaveAS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_SaveAS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_SaveAS.Name = "B_SaveAS"
        Me.B_SaveAS.Text = "บันทึกเป็นรายการใหม่"
        '
        'b_cancel
        '
        Me.b_cancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.b_cancel.Image = My.Resources.Resources.clear2
        Me.b_cancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.b_cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.Text = "Clear หน้าจอ"
        '
        'B_Del
        '
        Me.B_Del.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Del.Image = My.Resources.Resources.delete1
        Me.B_Del.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Del.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Del.Name = "B_Del"
        Me.B_Del.Text = "ลบกลุ่ม"
        '
        'B_Exit
        '
        Me.B_Exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.B_Exit.Image = My.Resources.Resources.exit13
        Me.B_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Exit.Name = "B_Exit"
        Me.B_Exit.Text = "ปิดหน้าจอ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ระดับสิทธิ์ :"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(180, 30)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 23)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "รายละเอียด :"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(180, 65)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(500, 23)
        '
        'GroupID
        '
        Me.GroupID.DataPropertyName = "GroupID"
        Me.GroupID.HeaderText = "รหัส"
        Me.GroupID.Name = "GroupID"
        Me.GroupID.ReadOnly = True
        Me.GroupID.Width = 60
        Me.GroupID.Visible = False
        '
        'GroupName
        '
        Me.GroupName.DataPropertyName = "GroupName"
        Me.GroupName.HeaderText = "ระดับสิทธิ์"
        Me.GroupName.Name = "GroupName"
        Me.GroupName.ReadOnly = True
        Me.GroupName.Width = 250
        '
        'GroupDesc
        '
        Me.GroupDesc.DataPropertyName = "GroupDesc"
        Me.GroupDesc.HeaderText = "รายละเอียด"
        Me.GroupDesc.Name = "GroupDesc"
        Me.GroupDesc.ReadOnly = True
        Me.GroupDesc.Width = 450
        '
        'ManageGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(900, 630)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvGroup)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ManageGroup"
        Me.Text = "เพิ่ม/ลบ/แก้ไขระดับสิทธิ์"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvGroup As System.Windows.Forms.DataGridView
    Friend WithEvents B_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_SaveAS As System.Windows.Forms.ToolStripButton
    Friend WithEvents b_cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Del As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupDesc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
