<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calculator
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonSeven = New System.Windows.Forms.Button()
        Me.ButtonEight = New System.Windows.Forms.Button()
        Me.ButtonNine = New System.Windows.Forms.Button()
        Me.ButtonFour = New System.Windows.Forms.Button()
        Me.ButtonFive = New System.Windows.Forms.Button()
        Me.ButtonSix = New System.Windows.Forms.Button()
        Me.ButtonOne = New System.Windows.Forms.Button()
        Me.ButtonTwo = New System.Windows.Forms.Button()
        Me.ButtonThree = New System.Windows.Forms.Button()
        Me.ButtonZero = New System.Windows.Forms.Button()
        Me.ButtonDot = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Chartreuse
        Me.TextBox1.Location = New System.Drawing.Point(22, 7)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(383, 62)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonSeven
        '
        Me.ButtonSeven.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSeven.ForeColor = System.Drawing.Color.Black
        Me.ButtonSeven.Location = New System.Drawing.Point(21, 79)
        Me.ButtonSeven.Name = "ButtonSeven"
        Me.ButtonSeven.Size = New System.Drawing.Size(93, 80)
        Me.ButtonSeven.TabIndex = 1
        Me.ButtonSeven.TabStop = False
        Me.ButtonSeven.Text = "7"
        Me.ButtonSeven.UseVisualStyleBackColor = True
        '
        'ButtonEight
        '
        Me.ButtonEight.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEight.ForeColor = System.Drawing.Color.Black
        Me.ButtonEight.Location = New System.Drawing.Point(118, 79)
        Me.ButtonEight.Name = "ButtonEight"
        Me.ButtonEight.Size = New System.Drawing.Size(93, 80)
        Me.ButtonEight.TabIndex = 2
        Me.ButtonEight.TabStop = False
        Me.ButtonEight.Text = "8"
        Me.ButtonEight.UseVisualStyleBackColor = True
        '
        'ButtonNine
        '
        Me.ButtonNine.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNine.ForeColor = System.Drawing.Color.Black
        Me.ButtonNine.Location = New System.Drawing.Point(215, 79)
        Me.ButtonNine.Name = "ButtonNine"
        Me.ButtonNine.Size = New System.Drawing.Size(93, 80)
        Me.ButtonNine.TabIndex = 3
        Me.ButtonNine.TabStop = False
        Me.ButtonNine.Text = "9"
        Me.ButtonNine.UseVisualStyleBackColor = True
        '
        'ButtonFour
        '
        Me.ButtonFour.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFour.ForeColor = System.Drawing.Color.Black
        Me.ButtonFour.Location = New System.Drawing.Point(21, 161)
        Me.ButtonFour.Name = "ButtonFour"
        Me.ButtonFour.Size = New System.Drawing.Size(93, 80)
        Me.ButtonFour.TabIndex = 4
        Me.ButtonFour.TabStop = False
        Me.ButtonFour.Text = "4"
        Me.ButtonFour.UseVisualStyleBackColor = True
        '
        'ButtonFive
        '
        Me.ButtonFive.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFive.ForeColor = System.Drawing.Color.Black
        Me.ButtonFive.Location = New System.Drawing.Point(118, 161)
        Me.ButtonFive.Name = "ButtonFive"
        Me.ButtonFive.Size = New System.Drawing.Size(93, 80)
        Me.ButtonFive.TabIndex = 5
        Me.ButtonFive.TabStop = False
        Me.ButtonFive.Text = "5"
        Me.ButtonFive.UseVisualStyleBackColor = True
        '
        'ButtonSix
        '
        Me.ButtonSix.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSix.ForeColor = System.Drawing.Color.Black
        Me.ButtonSix.Location = New System.Drawing.Point(215, 161)
        Me.ButtonSix.Name = "ButtonSix"
        Me.ButtonSix.Size = New System.Drawing.Size(93, 80)
        Me.ButtonSix.TabIndex = 6
        Me.ButtonSix.TabStop = False
        Me.ButtonSix.Text = "6"
        Me.ButtonSix.UseVisualStyleBackColor = True
        '
        'ButtonOne
        '
        Me.ButtonOne.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOne.ForeColor = System.Drawing.Color.Black
        Me.ButtonOne.Location = New System.Drawing.Point(21, 243)
        Me.ButtonOne.Name = "ButtonOne"
        Me.ButtonOne.Size = New System.Drawing.Size(93, 80)
        Me.ButtonOne.TabIndex = 7
        Me.ButtonOne.TabStop = False
        Me.ButtonOne.Text = "1"
        Me.ButtonOne.UseVisualStyleBackColor = True
        '
        'ButtonTwo
        '
        Me.ButtonTwo.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTwo.ForeColor = System.Drawing.Color.Black
        Me.ButtonTwo.Location = New System.Drawing.Point(118, 243)
        Me.ButtonTwo.Name = "ButtonTwo"
        Me.ButtonTwo.Size = New System.Drawing.Size(93, 80)
        Me.ButtonTwo.TabIndex = 8
        Me.ButtonTwo.TabStop = False
        Me.ButtonTwo.Text = "2"
        Me.ButtonTwo.UseVisualStyleBackColor = True
        '
        'ButtonThree
        '
        Me.ButtonThree.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonThree.ForeColor = System.Drawing.Color.Black
        Me.ButtonThree.Location = New System.Drawing.Point(215, 243)
        Me.ButtonThree.Name = "ButtonThree"
        Me.ButtonThree.Size = New System.Drawing.Size(93, 80)
        Me.ButtonThree.TabIndex = 9
        Me.ButtonThree.TabStop = False
        Me.ButtonThree.Text = "3"
        Me.ButtonThree.UseVisualStyleBackColor = True
        '
        'ButtonZero
        '
        Me.ButtonZero.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero.ForeColor = System.Drawing.Color.Black
        Me.ButtonZero.Location = New System.Drawing.Point(21, 325)
        Me.ButtonZero.Name = "ButtonZero"
        Me.ButtonZero.Size = New System.Drawing.Size(190, 80)
        Me.ButtonZero.TabIndex = 10
        Me.ButtonZero.TabStop = False
        Me.ButtonZero.Text = "0"
        Me.ButtonZero.UseVisualStyleBackColor = True
        '
        'ButtonDot
        '
        Me.ButtonDot.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDot.ForeColor = System.Drawing.Color.Black
        Me.ButtonDot.Location = New System.Drawing.Point(215, 325)
        Me.ButtonDot.Name = "ButtonDot"
        Me.ButtonDot.Size = New System.Drawing.Size(93, 80)
        Me.ButtonDot.TabIndex = 11
        Me.ButtonDot.TabStop = False
        Me.ButtonDot.Text = "."
        Me.ButtonDot.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClear.ForeColor = System.Drawing.Color.Red
        Me.ButtonClear.Location = New System.Drawing.Point(311, 161)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(93, 80)
        Me.ButtonClear.TabIndex = 12
        Me.ButtonClear.TabStop = False
        Me.ButtonClear.Text = "C"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(311, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 80)
        Me.Button2.TabIndex = 13
        Me.Button2.TabStop = False
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(311, 243)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(93, 162)
        Me.Button3.TabIndex = 14
        Me.Button3.TabStop = False
        Me.Button3.Text = "OK"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.ButtonDot)
        Me.Controls.Add(Me.ButtonZero)
        Me.Controls.Add(Me.ButtonThree)
        Me.Controls.Add(Me.ButtonTwo)
        Me.Controls.Add(Me.ButtonOne)
        Me.Controls.Add(Me.ButtonSix)
        Me.Controls.Add(Me.ButtonFive)
        Me.Controls.Add(Me.ButtonFour)
        Me.Controls.Add(Me.ButtonNine)
        Me.Controls.Add(Me.ButtonEight)
        Me.Controls.Add(Me.ButtonSeven)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Calculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "กรุณาระบุจำนวนที่ต้องการ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSeven As System.Windows.Forms.Button
    Friend WithEvents ButtonEight As System.Windows.Forms.Button
    Friend WithEvents ButtonNine As System.Windows.Forms.Button
    Friend WithEvents ButtonFour As System.Windows.Forms.Button
    Friend WithEvents ButtonFive As System.Windows.Forms.Button
    Friend WithEvents ButtonSix As System.Windows.Forms.Button
    Friend WithEvents ButtonOne As System.Windows.Forms.Button
    Friend WithEvents ButtonTwo As System.Windows.Forms.Button
    Friend WithEvents ButtonThree As System.Windows.Forms.Button
    Friend WithEvents ButtonZero As System.Windows.Forms.Button
    Friend WithEvents ButtonDot As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
