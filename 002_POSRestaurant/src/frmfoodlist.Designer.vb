<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmfoodlist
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
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtName = New System.Windows.Forms.TextBox
        Me.dgvfood = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.foodgroup_tbx = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.op_tbx = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.fodid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodgrp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.formula = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvfood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.exit13
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(563, 55)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 75)
        Me.Button3.TabIndex = 70
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(177, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "ชื่ออาหาร"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.search
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(475, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 75)
        Me.Button2.TabIndex = 68
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtName.Location = New System.Drawing.Point(252, 45)
        Me.txtName.MaxLength = 12
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 21)
        Me.txtName.TabIndex = 67
        '
        'dgvfood
        '
        Me.dgvfood.AllowUserToAddRows = False
        Me.dgvfood.AllowUserToDeleteRows = False
        Me.dgvfood.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvfood.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fodid, Me.fodname, Me.fodprice, Me.fodgrp, Me.formula})
        Me.dgvfood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvfood.Location = New System.Drawing.Point(3, 19)
        Me.dgvfood.Name = "dgvfood"
        Me.dgvfood.ReadOnly = True
        Me.dgvfood.Size = New System.Drawing.Size(758, 371)
        Me.dgvfood.TabIndex = 71
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.foodgroup_tbx)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.op_tbx)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 178)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ค้นหา"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(178, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "และ/หรือ"
        '
        'foodgroup_tbx
        '
        Me.foodgroup_tbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.foodgroup_tbx.FormattingEnabled = True
        Me.foodgroup_tbx.Location = New System.Drawing.Point(252, 119)
        Me.foodgroup_tbx.Name = "foodgroup_tbx"
        Me.foodgroup_tbx.Size = New System.Drawing.Size(165, 23)
        Me.foodgroup_tbx.TabIndex = 77
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(159, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "หมวดอาหาร"
        '
        'op_tbx
        '
        Me.op_tbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(252, 82)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 23)
        Me.op_tbx.TabIndex = 75
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvfood)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 178)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(764, 393)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "รายการอาหาร"
        '
        'fodid
        '
        Me.fodid.DataPropertyName = "fodid"
        Me.fodid.HeaderText = "รหัสอาหาร"
        Me.fodid.Name = "fodid"
        Me.fodid.ReadOnly = True
        '
        'fodname
        '
        Me.fodname.DataPropertyName = "fodname"
        Me.fodname.HeaderText = "ชื่ออาหาร"
        Me.fodname.Name = "fodname"
        Me.fodname.ReadOnly = True
        Me.fodname.Width = 200
        '
        'fodprice
        '
        Me.fodprice.DataPropertyName = "fodprice"
        Me.fodprice.HeaderText = "ราคา"
        Me.fodprice.Name = "fodprice"
        Me.fodprice.ReadOnly = True
        '
        'fodgrp
        '
        Me.fodgrp.DataPropertyName = "fodgrp"
        Me.fodgrp.HeaderText = "หมวดอาหาร"
        Me.fodgrp.Name = "fodgrp"
        Me.fodgrp.ReadOnly = True
        Me.fodgrp.Width = 150
        '
        'formula
        '
        Me.formula.DataPropertyName = "formula"
        Me.formula.HeaderText = "สูตรอาหาร"
        Me.formula.Name = "formula"
        Me.formula.ReadOnly = True
        Me.formula.Width = 150
        '
        'frmfoodlist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_14_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(764, 571)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmfoodlist"
        Me.Text = "รายการอาหาร"
        CType(Me.dgvfood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents dgvfood As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents foodgroup_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents fodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodgrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents formula As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
