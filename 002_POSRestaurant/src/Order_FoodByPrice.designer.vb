<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Order_FoodByPrice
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.l_Lfood = New System.Windows.Forms.Label
        Me.b_Lnext = New System.Windows.Forms.Button
        Me.b_Lback = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(626, 623)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.l_Lfood)
        Me.Panel2.Controls.Add(Me.b_Lnext)
        Me.Panel2.Controls.Add(Me.b_Lback)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 623)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(626, 123)
        Me.Panel2.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.Image = My.Resources.exit_1
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(511, 10)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 73)
        Me.Button1.TabIndex = 10
        Me.Button1.TabStop = False
        Me.Button1.Text = "ยกเลิก"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'l_Lfood
        '
        Me.l_Lfood.AutoSize = True
        Me.l_Lfood.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.l_Lfood.ForeColor = System.Drawing.Color.White
        Me.l_Lfood.Location = New System.Drawing.Point(312, 32)
        Me.l_Lfood.Name = "l_Lfood"
        Me.l_Lfood.Size = New System.Drawing.Size(45, 23)
        Me.l_Lfood.TabIndex = 9
        Me.l_Lfood.Text = "0/0"
        '
        'b_Lnext
        '
        Me.b_Lnext.BackColor = System.Drawing.Color.Transparent
        Me.b_Lnext.Image = My.Resources._22_next
        Me.b_Lnext.Location = New System.Drawing.Point(374, 10)
        Me.b_Lnext.Name = "b_Lnext"
        Me.b_Lnext.Size = New System.Drawing.Size(79, 69)
        Me.b_Lnext.TabIndex = 7
        Me.b_Lnext.UseVisualStyleBackColor = False
        '
        'b_Lback
        '
        Me.b_Lback.Image = My.Resources._22_back
        Me.b_Lback.Location = New System.Drawing.Point(215, 12)
        Me.b_Lback.Name = "b_Lback"
        Me.b_Lback.Size = New System.Drawing.Size(79, 69)
        Me.b_Lback.TabIndex = 8
        Me.b_Lback.UseVisualStyleBackColor = True
        '
        'Order_FoodByPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(626, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Order_FoodByPrice"
        Me.Text = "กรุณาเลือกราคา"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents b_Lnext As System.Windows.Forms.Button
    Friend WithEvents b_Lback As System.Windows.Forms.Button
    Friend WithEvents l_Lfood As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
