<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Order_special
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
        Me.TextBox1_eng = New System.Windows.Forms.TextBox
        Me.p_Gfood_bt = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.l_Gfood = New System.Windows.Forms.Label
        Me.b_Gback = New System.Windows.Forms.Button
        Me.b_Gnext = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.p_Gfood_bt.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TextBox1_eng)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(712, 575)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ประเภทอาหาร"
        '
        'TextBox1_eng
        '
        Me.TextBox1_eng.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TextBox1_eng.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox1_eng.Location = New System.Drawing.Point(114, 18)
        Me.TextBox1_eng.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1_eng.Multiline = True
        Me.TextBox1_eng.Name = "TextBox1_eng"
        Me.TextBox1_eng.Size = New System.Drawing.Size(393, 42)
        Me.TextBox1_eng.TabIndex = 16
        '
        'p_Gfood_bt
        '
        Me.p_Gfood_bt.BackColor = System.Drawing.Color.LightGray
        Me.p_Gfood_bt.Controls.Add(Me.Button3)
        Me.p_Gfood_bt.Controls.Add(Me.Button1)
        Me.p_Gfood_bt.Controls.Add(Me.Button2)
        Me.p_Gfood_bt.Controls.Add(Me.l_Gfood)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gback)
        Me.p_Gfood_bt.Controls.Add(Me.b_Gnext)
        Me.p_Gfood_bt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Gfood_bt.Location = New System.Drawing.Point(0, 638)
        Me.p_Gfood_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.p_Gfood_bt.Name = "p_Gfood_bt"
        Me.p_Gfood_bt.Size = New System.Drawing.Size(712, 97)
        Me.p_Gfood_bt.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button3.Image = My.Resources.clear2
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(12, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(119, 73)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "  ล้างข้อมูล"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.Image = My.Resources.mark11
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(476, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 73)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "   ยืนยัน "
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.Image = My.Resources.exit_1
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(594, 13)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 73)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "ยกเลิก"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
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
        'b_Gback
        '
        Me.b_Gback.Image = My.Resources._22_back
        Me.b_Gback.Location = New System.Drawing.Point(239, 16)
        Me.b_Gback.Name = "b_Gback"
        Me.b_Gback.Size = New System.Drawing.Size(79, 69)
        Me.b_Gback.TabIndex = 3
        Me.b_Gback.UseVisualStyleBackColor = True
        '
        'b_Gnext
        '
        Me.b_Gnext.BackColor = System.Drawing.Color.Transparent
        Me.b_Gnext.Image = My.Resources._22_next
        Me.b_Gnext.Location = New System.Drawing.Point(382, 16)
        Me.b_Gnext.Name = "b_Gnext"
        Me.b_Gnext.Size = New System.Drawing.Size(79, 69)
        Me.b_Gnext.TabIndex = 2
        Me.b_Gnext.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.Location = New System.Drawing.Point(590, 17)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(113, 30)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(102, 7)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(405, 42)
        Me.TextBox1.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 63)
        Me.Panel1.TabIndex = 4
        Me.Panel1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(518, 27)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 18)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "ราคารวม"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 18)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "รายการพิเศษ"
        '
        'Order_special
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 735)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.p_Gfood_bt)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Order_special"
        Me.Text = "รายการพิเศษ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.p_Gfood_bt.ResumeLayout(False)
        Me.p_Gfood_bt.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents p_Gfood_bt As System.Windows.Forms.Panel
    Friend WithEvents l_Gfood As System.Windows.Forms.Label
    Friend WithEvents b_Gback As System.Windows.Forms.Button
    Friend WithEvents b_Gnext As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_eng As System.Windows.Forms.TextBox
End Class
