<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Member_cal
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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(789, 65)
        Me.TextBox1.TabIndex = 37
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.Black
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Button43.Image = Global.POS_Restaurant.My.Resources.Resources.pad2
        Me.Button43.Location = New System.Drawing.Point(647, 205)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(120, 68)
        Me.Button43.TabIndex = 44
        Me.Button43.Text = "Enter"
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button42.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button42.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button42.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button42.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button42.Location = New System.Drawing.Point(718, 3)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(65, 68)
        Me.Button42.TabIndex = 43
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button41.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button41.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button41.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button41.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button41.Location = New System.Drawing.Point(4, 3)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(65, 68)
        Me.Button41.TabIndex = 42
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button40.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button40.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button40.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button40.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button40.Location = New System.Drawing.Point(37, 71)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(65, 68)
        Me.Button40.TabIndex = 41
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button39.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button39.Location = New System.Drawing.Point(582, 205)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(65, 68)
        Me.Button39.TabIndex = 40
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button37.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button37.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button37.Location = New System.Drawing.Point(687, 71)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(65, 68)
        Me.Button37.TabIndex = 38
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button36.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button36.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button36.Location = New System.Drawing.Point(517, 206)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(65, 68)
        Me.Button36.TabIndex = 36
        Me.Button36.Text = "Z"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button7.Location = New System.Drawing.Point(452, 206)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(65, 68)
        Me.Button7.TabIndex = 35
        Me.Button7.Text = "Y"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button29.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button29.Location = New System.Drawing.Point(387, 206)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(65, 68)
        Me.Button29.TabIndex = 34
        Me.Button29.Text = "X"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button30.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button30.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button30.Location = New System.Drawing.Point(322, 206)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(65, 68)
        Me.Button30.TabIndex = 33
        Me.Button30.Text = "W"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button31.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button31.Location = New System.Drawing.Point(257, 206)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(65, 68)
        Me.Button31.TabIndex = 32
        Me.Button31.Text = "V"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button32.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button32.Location = New System.Drawing.Point(192, 206)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(65, 68)
        Me.Button32.TabIndex = 31
        Me.Button32.Text = "U"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button33.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button33.Location = New System.Drawing.Point(127, 206)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(65, 68)
        Me.Button33.TabIndex = 30
        Me.Button33.Text = "T"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button34.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button34.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button34.Location = New System.Drawing.Point(646, 139)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 68)
        Me.Button34.TabIndex = 29
        Me.Button34.Text = "S"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button35.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button35.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button35.Location = New System.Drawing.Point(581, 139)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(65, 68)
        Me.Button35.TabIndex = 28
        Me.Button35.Text = "R"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button21.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button21.Location = New System.Drawing.Point(516, 139)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(65, 68)
        Me.Button21.TabIndex = 27
        Me.Button21.Text = "Q"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button22.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button22.Location = New System.Drawing.Point(451, 139)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(65, 68)
        Me.Button22.TabIndex = 26
        Me.Button22.Text = "P"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button23.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button23.Location = New System.Drawing.Point(386, 139)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(65, 68)
        Me.Button23.TabIndex = 25
        Me.Button23.Text = "O"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button24.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button24.Location = New System.Drawing.Point(321, 139)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(65, 68)
        Me.Button24.TabIndex = 24
        Me.Button24.Text = "N"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button25.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button25.Location = New System.Drawing.Point(256, 139)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(65, 68)
        Me.Button25.TabIndex = 23
        Me.Button25.Text = "M"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button26.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button26.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button26.Location = New System.Drawing.Point(191, 139)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(65, 68)
        Me.Button26.TabIndex = 22
        Me.Button26.Text = "L"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button27.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button27.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button27.Location = New System.Drawing.Point(126, 139)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(65, 68)
        Me.Button27.TabIndex = 21
        Me.Button27.Text = "K"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button28.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button28.Location = New System.Drawing.Point(61, 139)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(65, 68)
        Me.Button28.TabIndex = 20
        Me.Button28.Text = "J"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button8.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button8.Location = New System.Drawing.Point(622, 71)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(65, 68)
        Me.Button8.TabIndex = 19
        Me.Button8.Text = "I"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button13.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button13.Location = New System.Drawing.Point(557, 71)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 68)
        Me.Button13.TabIndex = 18
        Me.Button13.Text = "H"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button14.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button14.Location = New System.Drawing.Point(492, 71)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(65, 68)
        Me.Button14.TabIndex = 17
        Me.Button14.Text = "G"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button15.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button15.Location = New System.Drawing.Point(427, 71)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(65, 68)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "F"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button16.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button16.Location = New System.Drawing.Point(362, 71)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(65, 68)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "E"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button17.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button17.Location = New System.Drawing.Point(297, 71)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(65, 68)
        Me.Button17.TabIndex = 14
        Me.Button17.Text = "D"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button18.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button18.Location = New System.Drawing.Point(232, 71)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(65, 68)
        Me.Button18.TabIndex = 13
        Me.Button18.Text = "C"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button19.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button19.Location = New System.Drawing.Point(167, 71)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(65, 68)
        Me.Button19.TabIndex = 12
        Me.Button19.Text = "B"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button20.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button20.Location = New System.Drawing.Point(102, 71)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(65, 68)
        Me.Button20.TabIndex = 11
        Me.Button20.Text = "A"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button9.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button9.Location = New System.Drawing.Point(653, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(65, 68)
        Me.Button9.TabIndex = 10
        Me.Button9.Text = "0"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button10.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button10.Location = New System.Drawing.Point(588, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(65, 68)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "9"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button11.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button11.Location = New System.Drawing.Point(523, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(65, 68)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "8"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button12.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button12.Location = New System.Drawing.Point(458, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 68)
        Me.Button12.TabIndex = 7
        Me.Button12.Text = "7"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button4.Location = New System.Drawing.Point(393, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(65, 68)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "6"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button5.Location = New System.Drawing.Point(328, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 68)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button6.Location = New System.Drawing.Point(263, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 68)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "4"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button3.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button3.Location = New System.Drawing.Point(198, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 68)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button1.Location = New System.Drawing.Point(133, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 68)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "2"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button2.Location = New System.Drawing.Point(68, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 68)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "1"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.Black
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button44.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Yellow
        Me.Button44.Image = Global.POS_Restaurant.My.Resources.Resources.pad2
        Me.Button44.Location = New System.Drawing.Point(7, 206)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(120, 68)
        Me.Button44.TabIndex = 45
        Me.Button44.Text = "Exit"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button45.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button45.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button45.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button45.Image = Global.POS_Restaurant.My.Resources.Resources.pad
        Me.Button45.Location = New System.Drawing.Point(711, 138)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(65, 68)
        Me.Button45.TabIndex = 47
        Me.Button45.Text = "CLR"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Button41)
        Me.Panel1.Controls.Add(Me.Button45)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button44)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button43)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button42)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button40)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button39)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button37)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button36)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Controls.Add(Me.Button19)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Controls.Add(Me.Button18)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Controls.Add(Me.Button17)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Button33)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button35)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button21)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button22)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button23)
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.Button25)
        Me.Panel1.Location = New System.Drawing.Point(0, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 277)
        Me.Panel1.TabIndex = 48
        '
        'Member_cal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(789, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Member_cal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "โปรดระบุหมายเลขสมาชิก"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
