<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Database_utilities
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.เปลยนฐานขอมลสำหรบToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ใชฐานขอมลHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ใชฐานขอมลปจจบนToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.เปลยนฐานขอมลสำหรบToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 1
        '
        'เปลยนฐานขอมลสำหรบToolStripMenuItem
        '
        Me.เปลยนฐานขอมลสำหรบToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ใชฐานขอมลHistoryToolStripMenuItem, Me.ใชฐานขอมลปจจบนToolStripMenuItem})
        Me.เปลยนฐานขอมลสำหรบToolStripMenuItem.Name = "เปลยนฐานขอมลสำหรบToolStripMenuItem"
        Me.เปลยนฐานขอมลสำหรบToolStripMenuItem.Text = "เปลี่ยนฐานข้อมูลสำหรับ..."
        '
        'ใชฐานขอมลHistoryToolStripMenuItem
        '
        Me.ใชฐานขอมลHistoryToolStripMenuItem.Name = "ใชฐานขอมลHistoryToolStripMenuItem"
        Me.ใชฐานขอมลHistoryToolStripMenuItem.Text = "ใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        '
        'ใชฐานขอมลปจจบนToolStripMenuItem
        '
        Me.ใชฐานขอมลปจจบนToolStripMenuItem.Name = "ใชฐานขอมลปจจบนToolStripMenuItem"
        Me.ใชฐานขอมลปจจบนToolStripMenuItem.Text = "ใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Image = My.Resources.Resources.database_import
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(60, 161)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(224, 79)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "          สำเนาข้อมูลไปเก็บใน" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          ฐานข้อมูล History"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = My.Resources.Resources.database_backup
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(292, 161)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(224, 79)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "          เลือกฐานข้อมูล" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          History"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = My.Resources.Resources.database_backup
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(60, 331)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(224, 79)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "          สำรองฐานข้อมูล"
        Me.Button2.Enabled = False
        Me.Button2.Visible = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = My.Resources.Resources.database_clean3
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(60, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(224, 79)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "          ลบข้อมูลใน" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          ฐานข้อมูลปัจจุบัน"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = My.Resources.Resources.exit13
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(292, 246)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(224, 79)
        Me.Button8.TabIndex = 5
        Me.Button8.Text = "            &กลับหน้าจอหลัก"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.melmevik_logo1
        Me.PictureBox2.Location = New System.Drawing.Point(31, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(143, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Location = New System.Drawing.Point(360, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(608, 430)
        Me.Panel1.TabIndex = 0
        '
        'Database_utilities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.Name = "Database_utilities"
        Me.Text = "จัดการฐานข้อมูล"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents เปลยนฐานขอมลสำหรบToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ใชฐานขอมลHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ใชฐานขอมลปจจบนToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
