<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogIn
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogIn))
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.b0 = New System.Windows.Forms.Button
        Me.b1 = New System.Windows.Forms.Button
        Me.b2 = New System.Windows.Forms.Button
        Me.b3 = New System.Windows.Forms.Button
        Me.b4 = New System.Windows.Forms.Button
        Me.b9 = New System.Windows.Forms.Button
        Me.b8 = New System.Windows.Forms.Button
        Me.b7 = New System.Windows.Forms.Button
        Me.b6 = New System.Windows.Forms.Button
        Me.b5 = New System.Windows.Forms.Button
        Me.bc = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ใสLOGOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ไมใสLOGOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.เปลยนภาพพนหลงToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ไมใสภาพพนหลงToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PasswordTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PasswordTextBox.Location = New System.Drawing.Point(179, 116)
        Me.PasswordTextBox.MaxLength = 12
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(223, 29)
        Me.PasswordTextBox.TabIndex = 0
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.Blue
        Me.PasswordLabel.Location = New System.Drawing.Point(176, 90)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(111, 23)
        Me.PasswordLabel.TabIndex = 17
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(173, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 32)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Melmevik POS"
        '
        'b0
        '
        Me.b0.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b0.Location = New System.Drawing.Point(133, 410)
        Me.b0.Margin = New System.Windows.Forms.Padding(2)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(87, 79)
        Me.b0.TabIndex = 10
        Me.b0.Text = "0"
        Me.b0.UseVisualStyleBackColor = True
        '
        'b1
        '
        Me.b1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b1.Location = New System.Drawing.Point(42, 161)
        Me.b1.Margin = New System.Windows.Forms.Padding(2)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(87, 79)
        Me.b1.TabIndex = 1
        Me.b1.Text = "1"
        Me.b1.UseVisualStyleBackColor = True
        '
        'b2
        '
        Me.b2.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b2.Location = New System.Drawing.Point(133, 161)
        Me.b2.Margin = New System.Windows.Forms.Padding(2)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(87, 79)
        Me.b2.TabIndex = 2
        Me.b2.Text = "2"
        Me.b2.UseVisualStyleBackColor = True
        '
        'b3
        '
        Me.b3.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b3.Location = New System.Drawing.Point(224, 161)
        Me.b3.Margin = New System.Windows.Forms.Padding(2)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(87, 79)
        Me.b3.TabIndex = 3
        Me.b3.Text = "3"
        Me.b3.UseVisualStyleBackColor = True
        '
        'b4
        '
        Me.b4.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b4.Location = New System.Drawing.Point(42, 244)
        Me.b4.Margin = New System.Windows.Forms.Padding(2)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(87, 79)
        Me.b4.TabIndex = 4
        Me.b4.Text = "4"
        Me.b4.UseVisualStyleBackColor = True
        '
        'b9
        '
        Me.b9.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b9.Location = New System.Drawing.Point(224, 327)
        Me.b9.Margin = New System.Windows.Forms.Padding(2)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(87, 79)
        Me.b9.TabIndex = 9
        Me.b9.Text = "9"
        Me.b9.UseVisualStyleBackColor = True
        '
        'b8
        '
        Me.b8.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b8.Location = New System.Drawing.Point(133, 327)
        Me.b8.Margin = New System.Windows.Forms.Padding(2)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(87, 79)
        Me.b8.TabIndex = 8
        Me.b8.Text = "8"
        Me.b8.UseVisualStyleBackColor = True
        '
        'b7
        '
        Me.b7.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b7.Location = New System.Drawing.Point(42, 327)
        Me.b7.Margin = New System.Windows.Forms.Padding(2)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(87, 79)
        Me.b7.TabIndex = 7
        Me.b7.Text = "7"
        Me.b7.UseVisualStyleBackColor = True
        '
        'b6
        '
        Me.b6.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b6.Location = New System.Drawing.Point(224, 244)
        Me.b6.Margin = New System.Windows.Forms.Padding(2)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(87, 79)
        Me.b6.TabIndex = 6
        Me.b6.Text = "6"
        Me.b6.UseVisualStyleBackColor = True
        '
        'b5
        '
        Me.b5.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b5.Location = New System.Drawing.Point(133, 244)
        Me.b5.Margin = New System.Windows.Forms.Padding(2)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(87, 79)
        Me.b5.TabIndex = 5
        Me.b5.Text = "5"
        Me.b5.UseVisualStyleBackColor = True
        '
        'bc
        '
        Me.bc.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bc.ForeColor = System.Drawing.Color.Red
        Me.bc.Location = New System.Drawing.Point(224, 410)
        Me.bc.Margin = New System.Windows.Forms.Padding(2)
        Me.bc.Name = "bc"
        Me.bc.Size = New System.Drawing.Size(87, 79)
        Me.bc.TabIndex = 12
        Me.bc.Text = "CLR"
        Me.bc.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cancel.ForeColor = System.Drawing.Color.Crimson
        Me.Cancel.Image = CType(resources.GetObject("Cancel.Image"), System.Drawing.Image)
        Me.Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel.Location = New System.Drawing.Point(316, 161)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(87, 79)
        Me.Cancel.TabIndex = 13
        Me.Cancel.Text = "&Exit"
        Me.Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OK
        '
        Me.OK.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.OK.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.OK.Image = My.Resources.Resources.flag_a
        Me.OK.Location = New System.Drawing.Point(316, 368)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(87, 122)
        Me.OK.TabIndex = 11
        Me.OK.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Thai" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.melmevik_logo1
        Me.PictureBox1.Location = New System.Drawing.Point(33, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(124, 137)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(42, 410)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 79)
        Me.Button1.TabIndex = 34
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.bg2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.PasswordLabel)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.PasswordTextBox)
        Me.Panel1.Controls.Add(Me.bc)
        Me.Panel1.Controls.Add(Me.OK)
        Me.Panel1.Controls.Add(Me.b9)
        Me.Panel1.Controls.Add(Me.Cancel)
        Me.Panel1.Controls.Add(Me.b8)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.b7)
        Me.Panel1.Controls.Add(Me.b0)
        Me.Panel1.Controls.Add(Me.b6)
        Me.Panel1.Controls.Add(Me.b1)
        Me.Panel1.Controls.Add(Me.b5)
        Me.Panel1.Controls.Add(Me.b2)
        Me.Panel1.Controls.Add(Me.b4)
        Me.Panel1.Controls.Add(Me.b3)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(250, 212)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 516)
        Me.Panel1.TabIndex = 36
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button3.Image = My.Resources.Resources.english_flag3
        Me.Button3.Location = New System.Drawing.Point(316, 244)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(87, 121)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Eng"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(907, 212)
        Me.Panel2.TabIndex = 37
        '
        'PictureBox2
        '
        Me.PictureBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(456, 212)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ใสLOGOToolStripMenuItem, Me.ไมใสLOGOToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(131, 48)
        '
        'ใสLOGOToolStripMenuItem
        '
        Me.ใสLOGOToolStripMenuItem.Name = "ใสLOGOToolStripMenuItem"
        Me.ใสLOGOToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ใสLOGOToolStripMenuItem.Text = "ใส่ LOGO"
        '
        'ไมใสLOGOToolStripMenuItem
        '
        Me.ไมใสLOGOToolStripMenuItem.Name = "ไมใสLOGOToolStripMenuItem"
        Me.ไมใสLOGOToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ไมใสLOGOToolStripMenuItem.Text = "ไม่ใส่ LOGO"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 212)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(229, 534)
        Me.Panel3.TabIndex = 38
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(700, 212)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(207, 534)
        Me.Panel4.TabIndex = 39
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.เปลยนภาพพนหลงToolStripMenuItem, Me.ไมใสภาพพนหลงToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(171, 48)
        '
        'เปลยนภาพพนหลงToolStripMenuItem
        '
        Me.เปลยนภาพพนหลงToolStripMenuItem.Name = "เปลยนภาพพนหลงToolStripMenuItem"
        Me.เปลยนภาพพนหลงToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.เปลยนภาพพนหลงToolStripMenuItem.Text = "เปลี่ยนภาพพื้นหลัง"
        '
        'ไมใสภาพพนหลงToolStripMenuItem
        '
        Me.ไมใสภาพพนหลงToolStripMenuItem.Name = "ไมใสภาพพนหลงToolStripMenuItem"
        Me.ไมใสภาพพนหลงToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ไมใสภาพพนหลงToolStripMenuItem.Text = "ใช้ภาพพื้นหลัง Defult"
        '
        'LogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Food_Meat_2956_b
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(907, 746)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.MinimizeBox = False
        Me.Name = "LogIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Melmevik POS - Login"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents b0 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents bc As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ใสLOGOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไมใสLOGOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents เปลยนภาพพนหลงToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไมใสภาพพนหลงToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button

End Class
