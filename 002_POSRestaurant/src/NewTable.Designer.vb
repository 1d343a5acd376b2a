<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewTable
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_seat = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_memo1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.t_memo2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t_memo3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t_flag_n = New System.Windows.Forms.RadioButton()
        Me.t_flag_y = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.t_seat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "โต๊ะ/ห้อง"
        '
        't_name
        '
        Me.t_name.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_name.Location = New System.Drawing.Point(160, 15)
        Me.t_name.Name = "t_name"
        Me.t_name.Size = New System.Drawing.Size(200, 23)
        Me.t_name.TabIndex = 1
        Me.t_name.MaxLength = 50
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(15, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "จำนวนที่นั่ง"
        '
        't_seat
        '
        Me.t_seat.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_seat.Location = New System.Drawing.Point(160, 47)
        Me.t_seat.Name = "t_seat"
        Me.t_seat.Size = New System.Drawing.Size(80, 23)
        Me.t_seat.TabIndex = 3
        Me.t_seat.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(15, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "หมายเหตุ 1"
        '
        't_memo1
        '
        Me.t_memo1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_memo1.Location = New System.Drawing.Point(160, 79)
        Me.t_memo1.Name = "t_memo1"
        Me.t_memo1.Size = New System.Drawing.Size(200, 23)
        Me.t_memo1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(15, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "หมายเหตุ 2"
        '
        't_memo2
        '
        Me.t_memo2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_memo2.Location = New System.Drawing.Point(160, 111)
        Me.t_memo2.Name = "t_memo2"
        Me.t_memo2.Size = New System.Drawing.Size(200, 23)
        Me.t_memo2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(15, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "หมายเหตุ 3"
        '
        't_memo3
        '
        Me.t_memo3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_memo3.Location = New System.Drawing.Point(160, 143)
        Me.t_memo3.Name = "t_memo3"
        Me.t_memo3.Size = New System.Drawing.Size(200, 23)
        Me.t_memo3.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(15, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "แสดง/ไม่แสดงบนหน้าจอ"
        '
        't_flag_n
        '
        Me.t_flag_n.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_flag_n.Location = New System.Drawing.Point(160, 176)
        Me.t_flag_n.Name = "t_flag_n"
        Me.t_flag_n.Size = New System.Drawing.Size(90, 23)
        Me.t_flag_n.TabIndex = 11
        Me.t_flag_n.Text = "แสดง"
        Me.t_flag_n.Checked = True
        '
        't_flag_y
        '
        Me.t_flag_y.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.t_flag_y.Location = New System.Drawing.Point(255, 176)
        Me.t_flag_y.Name = "t_flag_y"
        Me.t_flag_y.Size = New System.Drawing.Size(100, 23)
        Me.t_flag_y.TabIndex = 12
        Me.t_flag_y.Text = "ไม่แสดง"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(15, 212)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "รูปภาพ :"
        '
        'PictureBox1
        '
        Me.PictureBox1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.PictureBox1.Location = New System.Drawing.Point(160, 210)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 65)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button3.Location = New System.Drawing.Point(260, 210)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "เลือกรูปภาพ"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.CheckBox1.Location = New System.Drawing.Point(260, 248)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 23)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "ไม่ใช้รูป"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(15, 284)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "ขนาดรูปที่แสดงบนปุ่ม กว้าง x ยาว"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(15, 304)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "ไม่เกิน 90x65 pixel"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(160, 304)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 19
        Me.Label23.Text = " png , jpg หรือ gif"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button1.Location = New System.Drawing.Point(90, 335)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 40)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "สร้างโต๊ะใหม่"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button2.Location = New System.Drawing.Point(230, 335)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 40)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "ยกเลิก"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'NewTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 390)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.t_flag_y)
        Me.Controls.Add(Me.t_flag_n)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.t_memo3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.t_memo2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.t_memo1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.t_seat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "NewTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "สร้างโต๊ะใหม่"
        CType(Me.t_seat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_seat As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_memo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_memo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_memo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_flag_n As System.Windows.Forms.RadioButton
    Friend WithEvents t_flag_y As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
