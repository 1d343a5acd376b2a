<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventory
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.dgvStock = New System.Windows.Forms.DataGridView
        Me.item_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.item_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CatName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Real_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.smallunit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AvgCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pointlow = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ZoneName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DvgTran = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgvTran = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtQuanlity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.cbxItem = New System.Windows.Forms.TextBox
        Me.lblUnitName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbxItemId = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbxUnit = New System.Windows.Forms.ComboBox
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.item_name2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CatName2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Real_Qty2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.smallunit1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AvgCost2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateDate2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Remark2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.DvgTran.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvTran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 69)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = My.Resources.Resources.saveas31
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(156, 66)
        Me.ToolStripButton4.Text = "บันทึกการแก้ไข"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.save1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(158, 66)
        Me.ToolStripButton1.Text = "เพื่มข้อมูลลงคลัง"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = My.Resources.Resources.delete1
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(125, 66)
        Me.ToolStripButton5.Text = "ลบข้อมูล"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(173, 66)
        Me.ToolStripButton6.Text = "ค้นหาวัตถุดิบเพื่อเพิ่มลงคลัง"
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = My.Resources.Resources.clear2
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(142, 66)
        Me.ToolStripButton2.Text = "Clear หน้าจอ"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = My.Resources.Resources.exit13
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(140, 66)
        Me.ToolStripButton3.Text = "ปิดหน้าจอ"
        '
        'dgvStock
        '
        Me.dgvStock.AllowUserToAddRows = False
        Me.dgvStock.AllowUserToDeleteRows = False
        Me.dgvStock.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item_id, Me.item_name, Me.CatName, Me.Real_Qty, Me.smallunit, Me.Amount, Me.AvgCost, Me.Pointlow, Me.ZoneName, Me.UnitID})
        Me.dgvStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStock.GridColor = System.Drawing.Color.AliceBlue
        Me.dgvStock.Location = New System.Drawing.Point(3, 3)
        Me.dgvStock.Name = "dgvStock"
        Me.dgvStock.ReadOnly = True
        Me.dgvStock.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvStock.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dgvStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStock.Size = New System.Drawing.Size(996, 386)
        Me.dgvStock.TabIndex = 4
        '
        'item_id
        '
        Me.item_id.DataPropertyName = "item_id"
        Me.item_id.HeaderText = "รหัสวัตถุดิบ"
        Me.item_id.Name = "item_id"
        Me.item_id.ReadOnly = True
        Me.item_id.Visible = False
        Me.item_id.Width = 150
        '
        'item_name
        '
        Me.item_name.DataPropertyName = "item_name"
        Me.item_name.HeaderText = "ชื่อวัตถุดิบ"
        Me.item_name.Name = "item_name"
        Me.item_name.ReadOnly = True
        Me.item_name.Width = 150
        '
        'CatName
        '
        Me.CatName.DataPropertyName = "Cname"
        Me.CatName.HeaderText = "ประเภทวัตถุดิบ"
        Me.CatName.Name = "CatName"
        Me.CatName.ReadOnly = True
        Me.CatName.Width = 140
        '
        'Real_Qty
        '
        Me.Real_Qty.DataPropertyName = "Real_Qty"
        Me.Real_Qty.HeaderText = "ปริมาณวัตถุดิบ"
        Me.Real_Qty.Name = "Real_Qty"
        Me.Real_Qty.ReadOnly = True
        Me.Real_Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Real_Qty.Width = 250
        '
        'smallunit
        '
        Me.smallunit.DataPropertyName = "smallunit"
        Me.smallunit.HeaderText = "หน่วย"
        Me.smallunit.Name = "smallunit"
        Me.smallunit.ReadOnly = True
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        Me.Amount.HeaderText = "รวมเป็นเงิน(บาท)"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 140
        '
        'AvgCost
        '
        Me.AvgCost.DataPropertyName = "AvgCost"
        Me.AvgCost.HeaderText = "ราคาโดยเฉลี่ยต่อหน่วย"
        Me.AvgCost.Name = "AvgCost"
        Me.AvgCost.ReadOnly = True
        Me.AvgCost.Width = 180
        '
        'Pointlow
        '
        Me.Pointlow.DataPropertyName = "Pointlow"
        Me.Pointlow.HeaderText = "ระดับต่ำสุดที่ต้องสั่งซื้อ"
        Me.Pointlow.Name = "Pointlow"
        Me.Pointlow.ReadOnly = True
        Me.Pointlow.Width = 195
        '
        'ZoneName
        '
        Me.ZoneName.DataPropertyName = "ZoneName"
        Me.ZoneName.HeaderText = "พื้นที่จัดเก็บวัตถุดิบ"
        Me.ZoneName.Name = "ZoneName"
        Me.ZoneName.ReadOnly = True
        Me.ZoneName.Width = 150
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        Me.UnitID.HeaderText = "UnitID"
        Me.UnitID.Name = "UnitID"
        Me.UnitID.ReadOnly = True
        Me.UnitID.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.DvgTran)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1016, 443)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ข้อมูลวัตถุดิบทั้งหมดในคลัง"
        '
        'DvgTran
        '
        Me.DvgTran.Controls.Add(Me.TabPage1)
        Me.DvgTran.Controls.Add(Me.TabPage2)
        Me.DvgTran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DvgTran.Location = New System.Drawing.Point(3, 19)
        Me.DvgTran.Name = "DvgTran"
        Me.DvgTran.SelectedIndex = 0
        Me.DvgTran.Size = New System.Drawing.Size(1010, 421)
        Me.DvgTran.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvStock)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1002, 392)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลสินค้าคงคลังสุทธิ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvTran)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1002, 392)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ประวัติข้อมูลขาเข้าและขาออก ของสินค้าคงคลัง"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvTran
        '
        Me.dgvTran.AllowUserToAddRows = False
        Me.dgvTran.AllowUserToDeleteRows = False
        Me.dgvTran.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvTran.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTran.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.item_name2, Me.CatName2, Me.Real_Qty2, Me.Amount2, Me.smallunit1, Me.AvgCost2, Me.CreateDate2, Me.Remark2, Me.CreateUser})
        Me.dgvTran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTran.GridColor = System.Drawing.Color.AliceBlue
        Me.dgvTran.Location = New System.Drawing.Point(3, 3)
        Me.dgvTran.Name = "dgvTran"
        Me.dgvTran.ReadOnly = True
        Me.dgvTran.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTran.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dgvTran.Size = New System.Drawing.Size(996, 386)
        Me.dgvTran.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(66, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ปริมาณ : "
        '
        'txtQuanlity
        '
        Me.txtQuanlity.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtQuanlity.Location = New System.Drawing.Point(146, 92)
        Me.txtQuanlity.MaxLength = 50
        Me.txtQuanlity.Name = "txtQuanlity"
        Me.txtQuanlity.Size = New System.Drawing.Size(198, 23)
        Me.txtQuanlity.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "ชื่อวัตถุดิบ : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ราคาทั้งหมด : "
        '
        'txtCost
        '
        Me.txtCost.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCost.Location = New System.Drawing.Point(145, 155)
        Me.txtCost.MaxLength = 20
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(198, 23)
        Me.txtCost.TabIndex = 11
        '
        'cbxItem
        '
        Me.cbxItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxItem.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cbxItem.Location = New System.Drawing.Point(147, 38)
        Me.cbxItem.Multiline = True
        Me.cbxItem.Name = "cbxItem"
        Me.cbxItem.Size = New System.Drawing.Size(197, 47)
        Me.cbxItem.TabIndex = 12
        '
        'lblUnitName
        '
        Me.lblUnitName.AutoSize = True
        Me.lblUnitName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblUnitName.Location = New System.Drawing.Point(36, 124)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.Size = New System.Drawing.Size(94, 16)
        Me.lblUnitName.TabIndex = 13
        Me.lblUnitName.Text = "หน่วยที่ซื้อมา :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(347, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "บาท"
        '
        'tbxItemId
        '
        Me.tbxItemId.Location = New System.Drawing.Point(10, 22)
        Me.tbxItemId.Name = "tbxItemId"
        Me.tbxItemId.Size = New System.Drawing.Size(143, 23)
        Me.tbxItemId.TabIndex = 15
        Me.tbxItemId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.tbxItemId)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 223)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่มวัตถุดิบลงคลัง"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cbxUnit)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblUnitName)
        Me.Panel1.Controls.Add(Me.cbxItem)
        Me.Panel1.Controls.Add(Me.txtCost)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtQuanlity)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(273, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(530, 189)
        Me.Panel1.TabIndex = 18
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(147, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(185, 20)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "กำหนดเป็นรายการ Adjust"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Location = New System.Drawing.Point(370, 37)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 48)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "ค้นหา"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cbxUnit
        '
        Me.cbxUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUnit.FormattingEnabled = True
        Me.cbxUnit.Location = New System.Drawing.Point(146, 124)
        Me.cbxUnit.Name = "cbxUnit"
        Me.cbxUnit.Size = New System.Drawing.Size(197, 24)
        Me.cbxUnit.TabIndex = 16
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "item_id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "รหัสวัตถุดิบ"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'item_name2
        '
        Me.item_name2.DataPropertyName = "item_name"
        Me.item_name2.HeaderText = "ชื่อวัตถุดิบ"
        Me.item_name2.Name = "item_name2"
        Me.item_name2.ReadOnly = True
        Me.item_name2.Width = 150
        '
        'CatName2
        '
        Me.CatName2.DataPropertyName = "Cname"
        Me.CatName2.HeaderText = "ประเภทวัตถุดิบ"
        Me.CatName2.Name = "CatName2"
        Me.CatName2.ReadOnly = True
        Me.CatName2.Width = 140
        '
        'Real_Qty2
        '
        Me.Real_Qty2.DataPropertyName = "Real_Qty"
        Me.Real_Qty2.HeaderText = "ปริมาณวัตถุดิบ"
        Me.Real_Qty2.Name = "Real_Qty2"
        Me.Real_Qty2.ReadOnly = True
        Me.Real_Qty2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Real_Qty2.Width = 140
        '
        'Amount2
        '
        Me.Amount2.DataPropertyName = "Amount"
        Me.Amount2.HeaderText = "รวมเป็นเงิน (บาท)"
        Me.Amount2.Name = "Amount2"
        Me.Amount2.ReadOnly = True
        Me.Amount2.Width = 140
        '
        'smallunit1
        '
        Me.smallunit1.DataPropertyName = "smallunit"
        Me.smallunit1.HeaderText = "หน่วย"
        Me.smallunit1.Name = "smallunit1"
        Me.smallunit1.ReadOnly = True
        '
        'AvgCost2
        '
        Me.AvgCost2.DataPropertyName = "AvgCost"
        Me.AvgCost2.HeaderText = "ราคาโดยเฉลี่ยต่อหน่วย"
        Me.AvgCost2.Name = "AvgCost2"
        Me.AvgCost2.ReadOnly = True
        Me.AvgCost2.Width = 180
        '
        'CreateDate2
        '
        Me.CreateDate2.DataPropertyName = "CreateDate"
        Me.CreateDate2.HeaderText = "วันที่/เวลา"
        Me.CreateDate2.Name = "CreateDate2"
        Me.CreateDate2.ReadOnly = True
        '
        'Remark2
        '
        Me.Remark2.DataPropertyName = "Remark"
        Me.Remark2.HeaderText = "หมายเหตุ"
        Me.Remark2.Name = "Remark2"
        Me.Remark2.ReadOnly = True
        Me.Remark2.Width = 250
        '
        'CreateUser
        '
        Me.CreateUser.DataPropertyName = "CreateUser"
        Me.CreateUser.HeaderText = "ผู้สร้างข้อมูล"
        Me.CreateUser.Name = "CreateUser"
        Me.CreateUser.ReadOnly = True
        '
        'frmInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.menu_5_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 735)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmInventory"
        Me.Text = "Food Stock ( คลังอาหาร )"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.DvgTran.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvTran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DvgTran As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvTran As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQuanlity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents cbxItem As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbxItemId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents item_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents item_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Real_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents smallunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvgCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pointlow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZoneName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents item_name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CatName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Real_Qty2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents smallunit1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvgCost2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateUser As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
