<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmpList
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.l_Gfood = New System.Windows.Forms.Label
        Me.p_Gfood_bt = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.b_Gback = New System.Windows.Forms.Button
        Me.b_Gnext = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.p_Gfood_bt.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(692, 433)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "พนักงานรับรายการ"
        '
        'l_Gfood
        '
        Me.l_Gfood.AutoSize = True
        Me.l_Gfood.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.l_Gfood.ForeColor = System.Drawing.Color.Black
        Me.l_Gfood.Location = New System.Drawing.Point(328, 40)
        Me.l_Gfood.Name = "l_Gfood"
        Me.l_Gfood.Size = New System.Drawing.Size(45, 23)
        Me.l_Gfood.TabIndex = 4
        Me.l_Gfood.Text = "0/0"
        Me.l_Gfood.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Gfood_bt
        '
        Me.p_Gfood_bt.BackColor = System.Drawing.Color.LightGray
        Me.p_Gfood_bt.Controls.Add(Me.Button2)
        Me.p_Gfood_bt.Controls.Add(Me.l_Gfood)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gback)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gnext)
        Me.p_Gfood_bt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Gfood_bt.Location = New System.Drawing.Point(0, 522)
        Me.p_Gfood_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.p_Gfood_bt.Name = "p_Gfood_bt"
        Me.p_Gfood_bt.Size = New System.Drawing.Size(692, 97)
        Me.p_Gfood_bt.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.Image = Global.POS_Restaurant.My.Resources.Resources.exit_1
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(570, 13)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 73)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "ยกเลิก"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'b_Gback
        '
        Me.b_Gback.Image = Global.POS_Restaurant.My.Resources.Resources._22_back
        Me.b_Gback.Location = New System.Drawing.Point(239, 16)
        Me.b_Gback.Name = "b_Gback"
        Me.b_Gback.Size = New System.Drawing.Size(79, 69)
        Me.b_Gback.TabIndex = 3
        Me.b_Gback.UseVisualStyleBackColor = True
        '
        'b_Gnext
        '
        Me.b_Gnext.BackColor = System.Drawing.Color.Transparent
        Me.b_Gnext.Image = Global.POS_Restaurant.My.Resources.Resources._22_next
        Me.b_Gnext.Location = New System.Drawing.Point(382, 16)
        Me.b_Gnext.Name = "b_Gnext"
        Me.b_Gnext.Size = New System.Drawing.Size(79, 69)
        Me.b_Gnext.TabIndex = 2
        Me.b_Gnext.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(692, 89)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(45, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 36)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "                    ระบุชื่อหรือ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "บางส่วนของชื่อเพื่อค้นหา :"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(242, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(225, 30)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Image = Global.POS_Restaurant.My.Resources.Resources.Search_Male_User_icon
        Me.Button1.Location = New System.Drawing.Point(478, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 78)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'EmpList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 619)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.p_Gfood_bt)
        Me.Name = "EmpList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "waiter"
        Me.p_Gfood_bt.ResumeLayout(False)
        Me.p_Gfood_bt.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents l_Gfood As System.Windows.Forms.Label
    Friend WithEvents b_Gback As System.Windows.Forms.Button
    Friend WithEvents p_Gfood_bt As System.Windows.Forms.Panel
    Friend WithEvents b_Gnext As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
