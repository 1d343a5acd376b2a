<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class casheir_calculator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(casheir_calculator))
        Me.LabelMemoryDisplay = New System.Windows.Forms.Label()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonClearLast = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonMemoryClear = New System.Windows.Forms.Button()
        Me.ButtonMemoryReplay = New System.Windows.Forms.Button()
        Me.ButtonMemoryLast = New System.Windows.Forms.Button()
        Me.ButtonMemory = New System.Windows.Forms.Button()
        Me.ButtonSeven = New System.Windows.Forms.Button()
        Me.ButtonFour = New System.Windows.Forms.Button()
        Me.ButtonOne = New System.Windows.Forms.Button()
        Me.ButtonZero = New System.Windows.Forms.Button()
        Me.ButtonPluseMinuse = New System.Windows.Forms.Button()
        Me.ButtonDot = New System.Windows.Forms.Button()
        Me.ButtonTwo = New System.Windows.Forms.Button()
        Me.ButtonThree = New System.Windows.Forms.Button()
        Me.ButtonFive = New System.Windows.Forms.Button()
        Me.ButtonSix = New System.Windows.Forms.Button()
        Me.ButtonEight = New System.Windows.Forms.Button()
        Me.ButtonNine = New System.Windows.Forms.Button()
        Me.ButtonDevide = New System.Windows.Forms.Button()
        Me.ButtonMultyPly = New System.Windows.Forms.Button()
        Me.ButtonDeducte = New System.Windows.Forms.Button()
        Me.ButtonAddition = New System.Windows.Forms.Button()
        Me.ButtonSqurt = New System.Windows.Forms.Button()
        Me.ButtonPercantage = New System.Windows.Forms.Button()
        Me.ButtonDevideByX = New System.Windows.Forms.Button()
        Me.ButtonEqual = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1000 = New System.Windows.Forms.Button()
        Me.Button500 = New System.Windows.Forms.Button()
        Me.button100 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.button50 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelMemoryDisplay
        '
        Me.LabelMemoryDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelMemoryDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMemoryDisplay.ForeColor = System.Drawing.Color.Red
        Me.LabelMemoryDisplay.Location = New System.Drawing.Point(413, 395)
        Me.LabelMemoryDisplay.Name = "LabelMemoryDisplay"
        Me.LabelMemoryDisplay.Size = New System.Drawing.Size(25, 25)
        Me.LabelMemoryDisplay.TabIndex = 1
        Me.LabelMemoryDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonBack
        '
        Me.ButtonBack.Enabled = False
        Me.ButtonBack.ForeColor = System.Drawing.Color.Red
        Me.ButtonBack.Location = New System.Drawing.Point(416, 351)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(33, 32)
        Me.ButtonBack.TabIndex = 2
        Me.ButtonBack.TabStop = False
        Me.ButtonBack.Text = "Backspace"
        Me.ButtonBack.UseVisualStyleBackColor = True
        Me.ButtonBack.Visible = False
        '
        'ButtonClearLast
        '
        Me.ButtonClearLast.Enabled = False
        Me.ButtonClearLast.ForeColor = System.Drawing.Color.Red
        Me.ButtonClearLast.Location = New System.Drawing.Point(416, 313)
        Me.ButtonClearLast.Name = "ButtonClearLast"
        Me.ButtonClearLast.Size = New System.Drawing.Size(56, 32)
        Me.ButtonClearLast.TabIndex = 3
        Me.ButtonClearLast.TabStop = False
        Me.ButtonClearLast.Text = "CE"
        Me.ButtonClearLast.UseVisualStyleBackColor = True
        Me.ButtonClearLast.Visible = False
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClear.ForeColor = System.Drawing.Color.Red
        Me.ButtonClear.Location = New System.Drawing.Point(311, 161)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(93, 80)
        Me.ButtonClear.TabIndex = 4
        Me.ButtonClear.TabStop = False
        Me.ButtonClear.Text = "C"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonMemoryClear
        '
        Me.ButtonMemoryClear.Enabled = False
        Me.ButtonMemoryClear.ForeColor = System.Drawing.Color.Red
        Me.ButtonMemoryClear.Location = New System.Drawing.Point(418, 152)
        Me.ButtonMemoryClear.Name = "ButtonMemoryClear"
        Me.ButtonMemoryClear.Size = New System.Drawing.Size(40, 32)
        Me.ButtonMemoryClear.TabIndex = 5
        Me.ButtonMemoryClear.TabStop = False
        Me.ButtonMemoryClear.Text = "MC"
        Me.ButtonMemoryClear.UseVisualStyleBackColor = True
        Me.ButtonMemoryClear.Visible = False
        '
        'ButtonMemoryReplay
        '
        Me.ButtonMemoryReplay.Enabled = False
        Me.ButtonMemoryReplay.ForeColor = System.Drawing.Color.Red
        Me.ButtonMemoryReplay.Location = New System.Drawing.Point(418, 184)
        Me.ButtonMemoryReplay.Name = "ButtonMemoryReplay"
        Me.ButtonMemoryReplay.Size = New System.Drawing.Size(40, 32)
        Me.ButtonMemoryReplay.TabIndex = 6
        Me.ButtonMemoryReplay.TabStop = False
        Me.ButtonMemoryReplay.Text = "MR"
        Me.ButtonMemoryReplay.UseVisualStyleBackColor = True
        Me.ButtonMemoryReplay.Visible = False
        '
        'ButtonMemoryLast
        '
        Me.ButtonMemoryLast.Enabled = False
        Me.ButtonMemoryLast.ForeColor = System.Drawing.Color.Red
        Me.ButtonMemoryLast.Location = New System.Drawing.Point(418, 216)
        Me.ButtonMemoryLast.Name = "ButtonMemoryLast"
        Me.ButtonMemoryLast.Size = New System.Drawing.Size(40, 32)
        Me.ButtonMemoryLast.TabIndex = 7
        Me.ButtonMemoryLast.TabStop = False
        Me.ButtonMemoryLast.Text = "MS"
        Me.ButtonMemoryLast.UseVisualStyleBackColor = True
        Me.ButtonMemoryLast.Visible = False
        '
        'ButtonMemory
        '
        Me.ButtonMemory.Enabled = False
        Me.ButtonMemory.ForeColor = System.Drawing.Color.Red
        Me.ButtonMemory.Location = New System.Drawing.Point(418, 248)
        Me.ButtonMemory.Name = "ButtonMemory"
        Me.ButtonMemory.Size = New System.Drawing.Size(40, 32)
        Me.ButtonMemory.TabIndex = 8
        Me.ButtonMemory.TabStop = False
        Me.ButtonMemory.Text = "M+"
        Me.ButtonMemory.UseVisualStyleBackColor = True
        Me.ButtonMemory.Visible = False
        '
        'ButtonSeven
        '
        Me.ButtonSeven.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSeven.ForeColor = System.Drawing.Color.Black
        Me.ButtonSeven.Location = New System.Drawing.Point(21, 79)
        Me.ButtonSeven.Name = "ButtonSeven"
        Me.ButtonSeven.Size = New System.Drawing.Size(93, 80)
        Me.ButtonSeven.TabIndex = 18
        Me.ButtonSeven.TabStop = False
        Me.ButtonSeven.Text = "7"
        Me.ButtonSeven.UseVisualStyleBackColor = True
        '
        'ButtonFour
        '
        Me.ButtonFour.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFour.ForeColor = System.Drawing.Color.Black
        Me.ButtonFour.Location = New System.Drawing.Point(21, 161)
        Me.ButtonFour.Name = "ButtonFour"
        Me.ButtonFour.Size = New System.Drawing.Size(93, 80)
        Me.ButtonFour.TabIndex = 15
        Me.ButtonFour.TabStop = False
        Me.ButtonFour.Text = "4"
        Me.ButtonFour.UseVisualStyleBackColor = True
        '
        'ButtonOne
        '
        Me.ButtonOne.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOne.ForeColor = System.Drawing.Color.Black
        Me.ButtonOne.Location = New System.Drawing.Point(21, 243)
        Me.ButtonOne.Name = "ButtonOne"
        Me.ButtonOne.Size = New System.Drawing.Size(93, 80)
        Me.ButtonOne.TabIndex = 12
        Me.ButtonOne.TabStop = False
        Me.ButtonOne.Text = "1"
        Me.ButtonOne.UseVisualStyleBackColor = True
        '
        'ButtonZero
        '
        Me.ButtonZero.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero.ForeColor = System.Drawing.Color.Black
        Me.ButtonZero.Location = New System.Drawing.Point(22, 325)
        Me.ButtonZero.Name = "ButtonZero"
        Me.ButtonZero.Size = New System.Drawing.Size(93, 80)
        Me.ButtonZero.TabIndex = 9
        Me.ButtonZero.TabStop = False
        Me.ButtonZero.Text = "0"
        Me.ButtonZero.UseVisualStyleBackColor = True
        '
        'ButtonPluseMinuse
        '
        Me.ButtonPluseMinuse.Enabled = False
        Me.ButtonPluseMinuse.ForeColor = System.Drawing.Color.Maroon
        Me.ButtonPluseMinuse.Location = New System.Drawing.Point(413, 12)
        Me.ButtonPluseMinuse.Name = "ButtonPluseMinuse"
        Me.ButtonPluseMinuse.Size = New System.Drawing.Size(45, 32)
        Me.ButtonPluseMinuse.TabIndex = 10
        Me.ButtonPluseMinuse.TabStop = False
        Me.ButtonPluseMinuse.Text = "+/-"
        Me.ButtonPluseMinuse.UseVisualStyleBackColor = True
        Me.ButtonPluseMinuse.Visible = False
        '
        'ButtonDot
        '
        Me.ButtonDot.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDot.ForeColor = System.Drawing.Color.Black
        Me.ButtonDot.Location = New System.Drawing.Point(118, 325)
        Me.ButtonDot.Name = "ButtonDot"
        Me.ButtonDot.Size = New System.Drawing.Size(93, 80)
        Me.ButtonDot.TabIndex = 11
        Me.ButtonDot.TabStop = False
        Me.ButtonDot.Text = "."
        Me.ButtonDot.UseVisualStyleBackColor = True
        '
        'ButtonTwo
        '
        Me.ButtonTwo.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTwo.ForeColor = System.Drawing.Color.Black
        Me.ButtonTwo.Location = New System.Drawing.Point(118, 243)
        Me.ButtonTwo.Name = "ButtonTwo"
        Me.ButtonTwo.Size = New System.Drawing.Size(93, 80)
        Me.ButtonTwo.TabIndex = 13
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
        Me.ButtonThree.TabIndex = 14
        Me.ButtonThree.TabStop = False
        Me.ButtonThree.Text = "3"
        Me.ButtonThree.UseVisualStyleBackColor = True
        '
        'ButtonFive
        '
        Me.ButtonFive.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFive.ForeColor = System.Drawing.Color.Black
        Me.ButtonFive.Location = New System.Drawing.Point(118, 161)
        Me.ButtonFive.Name = "ButtonFive"
        Me.ButtonFive.Size = New System.Drawing.Size(93, 80)
        Me.ButtonFive.TabIndex = 16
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
        Me.ButtonSix.TabIndex = 17
        Me.ButtonSix.TabStop = False
        Me.ButtonSix.Text = "6"
        Me.ButtonSix.UseVisualStyleBackColor = True
        '
        'ButtonEight
        '
        Me.ButtonEight.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEight.ForeColor = System.Drawing.Color.Black
        Me.ButtonEight.Location = New System.Drawing.Point(118, 79)
        Me.ButtonEight.Name = "ButtonEight"
        Me.ButtonEight.Size = New System.Drawing.Size(93, 80)
        Me.ButtonEight.TabIndex = 19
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
        Me.ButtonNine.TabIndex = 20
        Me.ButtonNine.TabStop = False
        Me.ButtonNine.Text = "9"
        Me.ButtonNine.UseVisualStyleBackColor = True
        '
        'ButtonDevide
        '
        Me.ButtonDevide.Enabled = False
        Me.ButtonDevide.ForeColor = System.Drawing.Color.Red
        Me.ButtonDevide.Location = New System.Drawing.Point(413, 286)
        Me.ButtonDevide.Name = "ButtonDevide"
        Me.ButtonDevide.Size = New System.Drawing.Size(40, 32)
        Me.ButtonDevide.TabIndex = 21
        Me.ButtonDevide.TabStop = False
        Me.ButtonDevide.Text = "/"
        Me.ButtonDevide.UseVisualStyleBackColor = True
        Me.ButtonDevide.Visible = False
        '
        'ButtonMultyPly
        '
        Me.ButtonMultyPly.Enabled = False
        Me.ButtonMultyPly.ForeColor = System.Drawing.Color.Red
        Me.ButtonMultyPly.Location = New System.Drawing.Point(409, 42)
        Me.ButtonMultyPly.Name = "ButtonMultyPly"
        Me.ButtonMultyPly.Size = New System.Drawing.Size(15, 34)
        Me.ButtonMultyPly.TabIndex = 22
        Me.ButtonMultyPly.TabStop = False
        Me.ButtonMultyPly.Text = "X"
        Me.ButtonMultyPly.UseVisualStyleBackColor = True
        Me.ButtonMultyPly.Visible = False
        '
        'ButtonDeducte
        '
        Me.ButtonDeducte.Enabled = False
        Me.ButtonDeducte.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeducte.ForeColor = System.Drawing.Color.Red
        Me.ButtonDeducte.Location = New System.Drawing.Point(411, 264)
        Me.ButtonDeducte.Name = "ButtonDeducte"
        Me.ButtonDeducte.Size = New System.Drawing.Size(47, 47)
        Me.ButtonDeducte.TabIndex = 23
        Me.ButtonDeducte.TabStop = False
        Me.ButtonDeducte.Text = "-"
        Me.ButtonDeducte.UseVisualStyleBackColor = True
        Me.ButtonDeducte.Visible = False
        '
        'ButtonAddition
        '
        Me.ButtonAddition.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddition.ForeColor = System.Drawing.Color.MediumBlue
        Me.ButtonAddition.Location = New System.Drawing.Point(311, 243)
        Me.ButtonAddition.Name = "ButtonAddition"
        Me.ButtonAddition.Size = New System.Drawing.Size(93, 80)
        Me.ButtonAddition.TabIndex = 24
        Me.ButtonAddition.TabStop = False
        Me.ButtonAddition.Text = "+"
        Me.ButtonAddition.UseVisualStyleBackColor = True
        '
        'ButtonSqurt
        '
        Me.ButtonSqurt.Enabled = False
        Me.ButtonSqurt.ForeColor = System.Drawing.Color.Blue
        Me.ButtonSqurt.Location = New System.Drawing.Point(418, 50)
        Me.ButtonSqurt.Name = "ButtonSqurt"
        Me.ButtonSqurt.Size = New System.Drawing.Size(40, 32)
        Me.ButtonSqurt.TabIndex = 25
        Me.ButtonSqurt.TabStop = False
        Me.ButtonSqurt.Text = "Sqrt"
        Me.ButtonSqurt.UseVisualStyleBackColor = True
        Me.ButtonSqurt.Visible = False
        '
        'ButtonPercantage
        '
        Me.ButtonPercantage.Enabled = False
        Me.ButtonPercantage.ForeColor = System.Drawing.Color.Blue
        Me.ButtonPercantage.Location = New System.Drawing.Point(418, 82)
        Me.ButtonPercantage.Name = "ButtonPercantage"
        Me.ButtonPercantage.Size = New System.Drawing.Size(40, 32)
        Me.ButtonPercantage.TabIndex = 26
        Me.ButtonPercantage.TabStop = False
        Me.ButtonPercantage.Text = "%"
        Me.ButtonPercantage.UseVisualStyleBackColor = True
        Me.ButtonPercantage.Visible = False
        '
        'ButtonDevideByX
        '
        Me.ButtonDevideByX.Enabled = False
        Me.ButtonDevideByX.ForeColor = System.Drawing.Color.Blue
        Me.ButtonDevideByX.Location = New System.Drawing.Point(418, 114)
        Me.ButtonDevideByX.Name = "ButtonDevideByX"
        Me.ButtonDevideByX.Size = New System.Drawing.Size(40, 32)
        Me.ButtonDevideByX.TabIndex = 27
        Me.ButtonDevideByX.TabStop = False
        Me.ButtonDevideByX.Text = "1/x"
        Me.ButtonDevideByX.UseVisualStyleBackColor = True
        Me.ButtonDevideByX.Visible = False
        '
        'ButtonEqual
        '
        Me.ButtonEqual.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEqual.ForeColor = System.Drawing.Color.MediumBlue
        Me.ButtonEqual.Location = New System.Drawing.Point(312, 325)
        Me.ButtonEqual.Name = "ButtonEqual"
        Me.ButtonEqual.Size = New System.Drawing.Size(93, 80)
        Me.ButtonEqual.TabIndex = 28
        Me.ButtonEqual.TabStop = False
        Me.ButtonEqual.Text = "="
        Me.ButtonEqual.UseVisualStyleBackColor = True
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
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(311, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 80)
        Me.Button2.TabIndex = 30
        Me.Button2.TabStop = False
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1000
        '
        Me.Button1000.Image = My.Resources.Resources._1004
        Me.Button1000.Location = New System.Drawing.Point(168, 77)
        Me.Button1000.Name = "Button1000"
        Me.Button1000.Size = New System.Drawing.Size(140, 72)
        Me.Button1000.TabIndex = 34
        Me.Button1000.UseVisualStyleBackColor = True
        '
        'Button500
        '
        Me.Button500.Image = My.Resources.Resources._5002
        Me.Button500.Location = New System.Drawing.Point(23, 77)
        Me.Button500.Name = "Button500"
        Me.Button500.Size = New System.Drawing.Size(140, 72)
        Me.Button500.TabIndex = 33
        Me.Button500.UseVisualStyleBackColor = True
        '
        'button100
        '
        Me.button100.Image = My.Resources.Resources._100
        Me.button100.Location = New System.Drawing.Point(168, 4)
        Me.button100.Name = "button100"
        Me.button100.Size = New System.Drawing.Size(140, 72)
        Me.button100.TabIndex = 32
        Me.button100.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(215, 325)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 80)
        Me.Button1.TabIndex = 35
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'button50
        '
        Me.button50.Image = My.Resources.Resources._50
        Me.button50.Location = New System.Drawing.Point(23, 4)
        Me.button50.Name = "button50"
        Me.button50.Size = New System.Drawing.Size(140, 72)
        Me.button50.TabIndex = 31
        Me.button50.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(313, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(93, 145)
        Me.Button3.TabIndex = 36
        Me.Button3.TabStop = False
        Me.Button3.Text = "OK"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.button50)
        Me.Panel1.Controls.Add(Me.Button1000)
        Me.Panel1.Controls.Add(Me.Button500)
        Me.Panel1.Controls.Add(Me.button100)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 426)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 164)
        Me.Panel1.TabIndex = 37
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.ButtonEqual)
        Me.Panel2.Controls.Add(Me.ButtonAddition)
        Me.Panel2.Controls.Add(Me.ButtonNine)
        Me.Panel2.Controls.Add(Me.ButtonEight)
        Me.Panel2.Controls.Add(Me.ButtonSix)
        Me.Panel2.Controls.Add(Me.ButtonFive)
        Me.Panel2.Controls.Add(Me.ButtonThree)
        Me.Panel2.Controls.Add(Me.ButtonTwo)
        Me.Panel2.Controls.Add(Me.ButtonDot)
        Me.Panel2.Controls.Add(Me.ButtonZero)
        Me.Panel2.Controls.Add(Me.ButtonOne)
        Me.Panel2.Controls.Add(Me.ButtonFour)
        Me.Panel2.Controls.Add(Me.ButtonSeven)
        Me.Panel2.Controls.Add(Me.ButtonClear)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(424, 426)
        Me.Panel2.TabIndex = 38
        '
        'casheir_calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(424, 590)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonDevideByX)
        Me.Controls.Add(Me.ButtonPercantage)
        Me.Controls.Add(Me.ButtonSqurt)
        Me.Controls.Add(Me.ButtonDeducte)
        Me.Controls.Add(Me.ButtonMultyPly)
        Me.Controls.Add(Me.ButtonDevide)
        Me.Controls.Add(Me.ButtonPluseMinuse)
        Me.Controls.Add(Me.ButtonMemory)
        Me.Controls.Add(Me.ButtonMemoryLast)
        Me.Controls.Add(Me.ButtonMemoryReplay)
        Me.Controls.Add(Me.ButtonMemoryClear)
        Me.Controls.Add(Me.ButtonClearLast)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.LabelMemoryDisplay)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "casheir_calculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ระบุจำนวนเงินรับมา"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelMemoryDisplay As System.Windows.Forms.Label
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents ButtonClearLast As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonMemoryClear As System.Windows.Forms.Button
    Friend WithEvents ButtonMemoryReplay As System.Windows.Forms.Button
    Friend WithEvents ButtonMemoryLast As System.Windows.Forms.Button
    Friend WithEvents ButtonMemory As System.Windows.Forms.Button
    Friend WithEvents ButtonSeven As System.Windows.Forms.Button
    Friend WithEvents ButtonFour As System.Windows.Forms.Button
    Friend WithEvents ButtonOne As System.Windows.Forms.Button
    Friend WithEvents ButtonZero As System.Windows.Forms.Button
    Friend WithEvents ButtonPluseMinuse As System.Windows.Forms.Button
    Friend WithEvents ButtonDot As System.Windows.Forms.Button
    Friend WithEvents ButtonTwo As System.Windows.Forms.Button
    Friend WithEvents ButtonThree As System.Windows.Forms.Button
    Friend WithEvents ButtonFive As System.Windows.Forms.Button
    Friend WithEvents ButtonSix As System.Windows.Forms.Button
    Friend WithEvents ButtonEight As System.Windows.Forms.Button
    Friend WithEvents ButtonNine As System.Windows.Forms.Button
    Friend WithEvents ButtonDevide As System.Windows.Forms.Button
    Friend WithEvents ButtonMultyPly As System.Windows.Forms.Button
    Friend WithEvents ButtonDeducte As System.Windows.Forms.Button
    Friend WithEvents ButtonAddition As System.Windows.Forms.Button
    Friend WithEvents ButtonSqurt As System.Windows.Forms.Button
    Friend WithEvents ButtonPercantage As System.Windows.Forms.Button
    Friend WithEvents ButtonDevideByX As System.Windows.Forms.Button
    Friend WithEvents ButtonEqual As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents button50 As System.Windows.Forms.Button
    Friend WithEvents Button1000 As System.Windows.Forms.Button
    Friend WithEvents Button500 As System.Windows.Forms.Button
    Friend WithEvents button100 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
