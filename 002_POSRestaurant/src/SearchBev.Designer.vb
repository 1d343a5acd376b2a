<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchBev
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Foodname_tbx = New System.Windows.Forms.TextBox
        Me.op_tbx = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dvgFood = New System.Windows.Forms.DataGridView
        Me.foodgroup_tbx = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.fodid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodcdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodgrp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodcat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodset = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdiscount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodprom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodsusales = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.outofstock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.printername = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodmemo3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.diagram = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fod_image = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.flag_hide = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fodname_eng = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dvgFood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Foodname_tbx
        '
        Me.Foodname_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Foodname_tbx.Location = New System.Drawing.Point(288, 22)
        Me.Foodname_tbx.Name = "Foodname_tbx"
        Me.Foodname_tbx.Size = New System.Drawing.Size(166, 23)
        Me.Foodname_tbx.TabIndex = 1
        '
        'op_tbx
        '
        Me.op_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.op_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.op_tbx.FormattingEnabled = True
        Me.op_tbx.Items.AddRange(New Object() {"ไม่ระบุ", "หรือ", "และ"})
        Me.op_tbx.Location = New System.Drawing.Point(288, 49)
        Me.op_tbx.Name = "op_tbx"
        Me.op_tbx.Size = New System.Drawing.Size(69, 24)
        Me.op_tbx.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(63, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ชื่ออาหารภาษาไทยหรือภาษาอังกฤษ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(202, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "หมวดอาหาร"
        '
        'dvgFood
        '
        Me.dvgFood.AllowUserToAddRows = False
        Me.dvgFood.AllowUserToDeleteRows = False
        Me.dvgFood.AllowUserToOrderColumns = True
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LavenderBlush
        Me.dvgFood.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dvgFood.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dvgFood.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvgFood.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fodcdate, Me.fodname, Me.fodgrp, Me.fodcat, Me.fodprice, Me.fodset, Me.fdiscount, Me.fodprom, Me.fodsusales, Me.outofstock, Me.printername, Me.fodmemo1, Me.fodmemo2, Me.fodmemo3, Me.diagram, Me.fodid, Me.fod_image, Me.flag_hide, Me.grpid, Me.fodname_eng})
        Me.dvgFood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvgFood.Location = New System.Drawing.Point(3, 19)
        Me.dvgFood.MultiSelect = False
        Me.dvgFood.Name = "dvgFood"
        Me.dvgFood.ReadOnly = True
        Me.dvgFood.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dvgFood.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgFood.Size = New System.Drawing.Size(740, 613)
        Me.dvgFood.TabIndex = 34
        '
        'foodgroup_tbx
        '
        Me.foodgroup_tbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.foodgroup_tbx.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.foodgroup_tbx.FormattingEnabled = True
        Me.foodgroup_tbx.Location = New System.Drawing.Point(288, 78)
        Me.foodgroup_tbx.Name = "foodgroup_tbx"
        Me.foodgroup_tbx.Size = New System.Drawing.Size(165, 24)
        Me.foodgroup_tbx.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Crimson
        Me.Label3.Location = New System.Drawing.Point(139, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(499, 14)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "** พิมพ์ชื่ออาหาร หรือ เฉพาะบางส่วนของชื่ออาหาร หรือ ปล่อยว่างไว้หากต้องการดูทั้งหม" & _
            "ด"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(220, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "และ/หรือ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.foodgroup_tbx)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.op_tbx)
        Me.GroupBox1.Controls.Add(Me.Foodname_tbx)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(746, 143)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ค้นหา"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.exit13
        Me.Button2.Location = New System.Drawing.Point(592, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 75)
        Me.Button2.TabIndex = 39
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.search
        Me.Button1.Location = New System.Drawing.Point(504, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 75)
        Me.Button1.TabIndex = 35
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.dvgFood)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(746, 635)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ผลการค้นหา"
        '
        'fodid
        '
        Me.fodid.DataPropertyName = "fodid"
        Me.fodid.HeaderText = "รหัสอาหาร"
        Me.fodid.Name = "fodid"
        Me.fodid.ReadOnly = True
        Me.fodid.Width = 80
        '
        'fodcdate
        '
        Me.fodcdate.DataPropertyName = "fodcdate"
        Me.fodcdate.HeaderText = "วันที่สร้าง"
        Me.fodcdate.Name = "fodcdate"
        Me.fodcdate.ReadOnly = True
        Me.fodcdate.Visible = False
        '
        'fodname
        '
        Me.fodname.DataPropertyName = "fodname"
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.fodname.DefaultCellStyle = DataGridViewCellStyle12
        Me.fodname.HeaderText = "ชื่ออาหาร"
        Me.fodname.Name = "fodname"
        Me.fodname.ReadOnly = True
        Me.fodname.Width = 300
        '
        'fodgrp
        '
        Me.fodgrp.DataPropertyName = "fodgrp"
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fodgrp.DefaultCellStyle = DataGridViewCellStyle13
        Me.fodgrp.HeaderText = "หมวดอาหาร"
        Me.fodgrp.Name = "fodgrp"
        Me.fodgrp.ReadOnly = True
        Me.fodgrp.Visible = False
        Me.fodgrp.Width = 120
        '
        'fodcat
        '
        Me.fodcat.DataPropertyName = "fodcat"
        Me.fodcat.HeaderText = "หมวดย่อย"
        Me.fodcat.Name = "fodcat"
        Me.fodcat.ReadOnly = True
        Me.fodcat.Visible = False
        '
        'fodprice
        '
        Me.fodprice.DataPropertyName = "fodprice"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.fodprice.DefaultCellStyle = DataGridViewCellStyle14
        Me.fodprice.HeaderText = "ราคา"
        Me.fodprice.Name = "fodprice"
        Me.fodprice.ReadOnly = True
        Me.fodprice.Visible = False
        Me.fodprice.Width = 80
        '
        'fodset
        '
        Me.fodset.DataPropertyName = "fodset"
        Me.fodset.HeaderText = "เป็นอาหารชุดหรือไม่"
        Me.fodset.Name = "fodset"
        Me.fodset.ReadOnly = True
        Me.fodset.Visible = False
        Me.fodset.Width = 120
        '
        'fdiscount
        '
        Me.fdiscount.DataPropertyName = "fdiscount"
        Me.fdiscount.HeaderText = "กำหนดให้มีส่วนลดหรือไม่"
        Me.fdiscount.Name = "fdiscount"
        Me.fdiscount.ReadOnly = True
        Me.fdiscount.Visible = False
        Me.fdiscount.Width = 150
        '
        'fodprom
        '
        Me.fodprom.DataPropertyName = "fodprom"
        Me.fodprom.HeaderText = "ส่วนลดสูงสุด"
        Me.fodprom.Name = "fodprom"
        Me.fodprom.ReadOnly = True
        Me.fodprom.Visible = False
        '
        'fodsusales
        '
        Me.fodsusales.DataPropertyName = "fodsusales"
        Me.fodsusales.HeaderText = "กำหนดให้ขายตามหน่วยหรือไม่"
        Me.fodsusales.Name = "fodsusales"
        Me.fodsusales.ReadOnly = True
        Me.fodsusales.Visible = False
        Me.fodsusales.Width = 160
        '
        'outofstock
        '
        Me.outofstock.DataPropertyName = "outofstock"
        Me.outofstock.HeaderText = "สินค้าหมด"
        Me.outofstock.Name = "outofstock"
        Me.outofstock.ReadOnly = True
        Me.outofstock.Visible = False
        '
        'printername
        '
        Me.printername.DataPropertyName = "printername"
        Me.printername.HeaderText = "เครื่องพิมพ์"
        Me.printername.Name = "printername"
        Me.printername.ReadOnly = True
        Me.printername.Visible = False
        Me.printername.Width = 80
        '
        'fodmemo1
        '
        Me.fodmemo1.DataPropertyName = "fodmemo1"
        Me.fodmemo1.HeaderText = "Memo1"
        Me.fodmemo1.Name = "fodmemo1"
        Me.fodmemo1.ReadOnly = True
        Me.fodmemo1.Visible = False
        '
        'fodmemo2
        '
        Me.fodmemo2.DataPropertyName = "fodmemo2"
        Me.fodmemo2.HeaderText = "memo2"
        Me.fodmemo2.Name = "fodmemo2"
        Me.fodmemo2.ReadOnly = True
        Me.fodmemo2.Visible = False
        '
        'fodmemo3
        '
        Me.fodmemo3.DataPropertyName = "fodmemo3"
        Me.fodmemo3.HeaderText = "memo3"
        Me.fodmemo3.Name = "fodmemo3"
        Me.fodmemo3.ReadOnly = True
        Me.fodmemo3.Visible = False
        '
        'diagram
        '
        Me.diagram.DataPropertyName = "diagram"
        Me.diagram.HeaderText = "ตำแหน่งปุ่มบนจอภาพ"
        Me.diagram.Name = "diagram"
        Me.diagram.ReadOnly = True
        Me.diagram.Visible = False
        '
        'fod_image
        '
        Me.fod_image.DataPropertyName = "fod_image"
        Me.fod_image.HeaderText = "fod_image"
        Me.fod_image.Name = "fod_image"
        Me.fod_image.ReadOnly = True
        Me.fod_image.Visible = False
        '
        'flag_hide
        '
        Me.flag_hide.DataPropertyName = "flag_hide"
        Me.flag_hide.HeaderText = "ซ่อน/แสดงปุ่ม"
        Me.flag_hide.Name = "flag_hide"
        Me.flag_hide.ReadOnly = True
        Me.flag_hide.Visible = False
        '
        'grpid
        '
        Me.grpid.DataPropertyName = "grpid"
        Me.grpid.HeaderText = "grpid"
        Me.grpid.Name = "grpid"
        Me.grpid.ReadOnly = True
        Me.grpid.Visible = False
        '
        'fodname_eng
        '
        Me.fodname_eng.DataPropertyName = "fodname_eng"
        Me.fodname_eng.HeaderText = "ชื่ออาหารภาษาอังกฤษ"
        Me.fodname_eng.Name = "fodname_eng"
        Me.fodname_eng.ReadOnly = True
        Me.fodname_eng.Width = 300
        '
        'SearchFoodDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_14_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(746, 778)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SearchFoodDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ค้นหาข้อมูลอาหาร"
        CType(Me.dvgFood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Foodname_tbx As System.Windows.Forms.TextBox
    Friend WithEvents op_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dvgFood As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents foodgroup_tbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents fodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodgrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodcat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodsusales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents outofstock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents printername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodmemo3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents diagram As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fod_image As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag_hide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodname_eng As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
