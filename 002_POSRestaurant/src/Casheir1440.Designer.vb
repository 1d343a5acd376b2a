<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Casheir1440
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGrid_Bill = New System.Windows.Forms.DataGridView
        Me.billids = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.biltblnm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.billtbllot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.biltotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountpm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.memid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountp_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bildiscountpm_amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.t_total = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_table = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_rtotal = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.t_rcreditcash = New System.Windows.Forms.TextBox
        Me.t_rgif = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.t_rcreditno = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_rnet = New System.Windows.Forms.TextBox
        Me.t_rcash = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.g_Index = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.g_list = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.g_qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.g_price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.g_ordid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.g_stat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vateexc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ServiceCharge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.t_disp_amt = New System.Windows.Forms.TextBox
        Me.t_dispm_amt = New System.Windows.Forms.TextBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.t_sv = New System.Windows.Forms.TextBox
        Me.T_memid = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.t_vat = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_dispm = New System.Windows.Forms.TextBox
        Me.t_bilbeforetotal = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.t_disp = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.t_disc = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.B_Cash = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.dep_tbx1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.debt_tbx1 = New System.Windows.Forms.TextBox
        Me.dep_btn = New System.Windows.Forms.Button
        Me.debt_btn = New System.Windows.Forms.Button
        Me.B_Credit = New System.Windows.Forms.Button
        Me.B_Gif = New System.Windows.Forms.Button
        Me.B_Close = New System.Windows.Forms.Button
        Me.B_Recieve = New System.Windows.Forms.Button
        Me.B_Clear = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        CType(Me.DataGrid_Bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid_Bill
        '
        Me.DataGrid_Bill.AllowUserToAddRows = False
        Me.DataGrid_Bill.AllowUserToDeleteRows = False
        Me.DataGrid_Bill.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_Bill.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid_Bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_Bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.billids, Me.biltblnm, Me.billtbllot, Me.bilbeforetotal, Me.biltotal, Me.bildiscountp, Me.bildiscountc, Me.bildiscountpm, Me.memid, Me.Column1, Me.Column2, Me.bildiscountp_amount, Me.bildiscountpm_amount})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid_Bill.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGrid_Bill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_Bill.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGrid_Bill.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid_Bill.Name = "DataGrid_Bill"
        Me.DataGrid_Bill.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_Bill.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.DataGrid_Bill.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGrid_Bill.RowTemplate.Height = 40
        Me.DataGrid_Bill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_Bill.Size = New System.Drawing.Size(680, 126)
        Me.DataGrid_Bill.TabIndex = 12
        '
        'billids
        '
        Me.billids.DataPropertyName = "billid"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.billids.DefaultCellStyle = DataGridViewCellStyle5
        Me.billids.FillWeight = 120.0!
        Me.billids.HeaderText = "หมายเลขบิล"
        Me.billids.Name = "billids"
        Me.billids.ReadOnly = True
        Me.billids.Width = 650
        '
        'biltblnm
        '
        Me.biltblnm.DataPropertyName = "biltblnm"
        Me.biltblnm.HeaderText = "biltblnm"
        Me.biltblnm.Name = "biltblnm"
        Me.biltblnm.ReadOnly = True
        Me.biltblnm.Visible = False
        '
        'billtbllot
        '
        Me.billtbllot.DataPropertyName = "billtbllot"
        Me.billtbllot.HeaderText = "billtbllot"
        Me.billtbllot.Name = "billtbllot"
        Me.billtbllot.ReadOnly = True
        Me.billtbllot.Visible = False
        '
        'bilbeforetotal
        '
        Me.bilbeforetotal.DataPropertyName = "bilbeforetotal"
        Me.bilbeforetotal.HeaderText = "bilbeforetotal"
        Me.bilbeforetotal.Name = "bilbeforetotal"
        Me.bilbeforetotal.ReadOnly = True
        Me.bilbeforetotal.Visible = False
        '
        'biltotal
        '
        Me.biltotal.DataPropertyName = "biltotal"
        Me.biltotal.HeaderText = "biltotal"
        Me.biltotal.Name = "biltotal"
        Me.biltotal.ReadOnly = True
        Me.biltotal.Visible = False
        '
        'bildiscountp
        '
        Me.bildiscountp.DataPropertyName = "bildiscountp"
        Me.bildiscountp.HeaderText = "bildiscountp"
        Me.bildiscountp.Name = "bildiscountp"
        Me.bildiscountp.ReadOnly = True
        Me.bildiscountp.Visible = False
        '
        'bildiscountc
        '
        Me.bildiscountc.DataPropertyName = "bildiscountc"
        Me.bildiscountc.HeaderText = "bildiscountc"
        Me.bildiscountc.Name = "bildiscountc"
        Me.bildiscountc.ReadOnly = True
        Me.bildiscountc.Visible = False
        '
        'bildiscountpm
        '
        Me.bildiscountpm.DataPropertyName = "bildiscountpm"
        Me.bildiscountpm.HeaderText = "bildiscountpm"
        Me.bildiscountpm.Name = "bildiscountpm"
        Me.bildiscountpm.ReadOnly = True
        Me.bildiscountpm.Visible = False
        '
        'memid
        '
        Me.memid.DataPropertyName = "memid"
        Me.memid.HeaderText = "memid"
        Me.memid.Name = "memid"
        Me.memid.ReadOnly = True
        Me.memid.Visible = False
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "Vateexc"
        Me.Column1.HeaderText = "Vateexc"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "ServiceCharge"
        Me.Column2.HeaderText = "ServiceCharge"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'bildiscountp_amount
        '
        Me.bildiscountp_amount.DataPropertyName = "bildiscountp_amount"
        Me.bildiscountp_amount.HeaderText = "bildiscountp_amount"
        Me.bildiscountp_amount.Name = "bildiscountp_amount"
        Me.bildiscountp_amount.ReadOnly = True
        Me.bildiscountp_amount.Visible = False
        '
        'bildiscountpm_amount
        '
        Me.bildiscountpm_amount.DataPropertyName = "bildiscountpm_amount"
        Me.bildiscountpm_amount.HeaderText = "bildiscountpm_amount"
        Me.bildiscountpm_amount.Name = "bildiscountpm_amount"
        Me.bildiscountpm_amount.ReadOnly = True
        Me.bildiscountpm_amount.Visible = False
        '
        't_total
        '
        Me.t_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_total.ForeColor = System.Drawing.Color.Black
        Me.t_total.Location = New System.Drawing.Point(225, 149)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.Size = New System.Drawing.Size(348, 36)
        Me.t_total.TabIndex = 11
        Me.t_total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(61, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 29)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "ยอดตามบิล :"
        '
        't_table
        '
        Me.t_table.BackColor = System.Drawing.Color.AliceBlue
        Me.t_table.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_table.ForeColor = System.Drawing.Color.Black
        Me.t_table.Location = New System.Drawing.Point(225, 109)
        Me.t_table.Name = "t_table"
        Me.t_table.ReadOnly = True
        Me.t_table.Size = New System.Drawing.Size(348, 36)
        Me.t_table.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(147, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "โต๊ะ :"
        '
        't_rtotal
        '
        Me.t_rtotal.BackColor = System.Drawing.Color.Snow
        Me.t_rtotal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rtotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t_rtotal.Location = New System.Drawing.Point(225, 392)
        Me.t_rtotal.Name = "t_rtotal"
        Me.t_rtotal.ReadOnly = True
        Me.t_rtotal.Size = New System.Drawing.Size(348, 30)
        Me.t_rtotal.TabIndex = 28
        Me.t_rtotal.Text = "0"
        Me.t_rtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(82, 395)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 23)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "เงินรับมารวม :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(46, 262)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 23)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "บัตรเครดิตรับมา  :"
        '
        't_rcreditcash
        '
        Me.t_rcreditcash.BackColor = System.Drawing.Color.Snow
        Me.t_rcreditcash.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcreditcash.ForeColor = System.Drawing.Color.Black
        Me.t_rcreditcash.Location = New System.Drawing.Point(225, 260)
        Me.t_rcreditcash.Name = "t_rcreditcash"
        Me.t_rcreditcash.ReadOnly = True
        Me.t_rcreditcash.Size = New System.Drawing.Size(348, 30)
        Me.t_rcreditcash.TabIndex = 25
        Me.t_rcreditcash.Text = "0"
        Me.t_rcreditcash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_rgif
        '
        Me.t_rgif.BackColor = System.Drawing.Color.Snow
        Me.t_rgif.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rgif.ForeColor = System.Drawing.Color.Black
        Me.t_rgif.Location = New System.Drawing.Point(225, 293)
        Me.t_rgif.Name = "t_rgif"
        Me.t_rgif.ReadOnly = True
        Me.t_rgif.Size = New System.Drawing.Size(348, 30)
        Me.t_rgif.TabIndex = 24
        Me.t_rgif.Text = "0"
        Me.t_rgif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(18, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(196, 23)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "gift voucher รับมา  :"
        '
        't_rcreditno
        '
        Me.t_rcreditno.BackColor = System.Drawing.Color.Snow
        Me.t_rcreditno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcreditno.ForeColor = System.Drawing.Color.Black
        Me.t_rcreditno.Location = New System.Drawing.Point(225, 227)
        Me.t_rcreditno.Name = "t_rcreditno"
        Me.t_rcreditno.ReadOnly = True
        Me.t_rcreditno.Size = New System.Drawing.Size(348, 30)
        Me.t_rcreditno.TabIndex = 20
        Me.t_rcreditno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 23)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "หมายเลขบัตรเครดิต  :"
        '
        't_rnet
        '
        Me.t_rnet.BackColor = System.Drawing.Color.Black
        Me.t_rnet.Font = New System.Drawing.Font("Tahoma", 84.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rnet.ForeColor = System.Drawing.Color.Yellow
        Me.t_rnet.Location = New System.Drawing.Point(24, 485)
        Me.t_rnet.Name = "t_rnet"
        Me.t_rnet.ReadOnly = True
        Me.t_rnet.Size = New System.Drawing.Size(705, 144)
        Me.t_rnet.TabIndex = 15
        Me.t_rnet.Text = "0"
        Me.t_rnet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_rcash
        '
        Me.t_rcash.BackColor = System.Drawing.Color.Snow
        Me.t_rcash.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.t_rcash.ForeColor = System.Drawing.Color.Black
        Me.t_rcash.Location = New System.Drawing.Point(225, 194)
        Me.t_rcash.Name = "t_rcash"
        Me.t_rcash.ReadOnly = True
        Me.t_rcash.Size = New System.Drawing.Size(348, 30)
        Me.t_rcash.TabIndex = 13
        Me.t_rcash.Text = "0"
        Me.t_rcash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(82, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 23)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "เงินสดรับมา  :"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.DataGridView1)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(686, 748)
        Me.Panel3.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.OldLace
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.g_Index, Me.g_list, Me.g_qty, Me.g_price, Me.g_ordid, Me.g_stat, Me.Vateexc, Me.ServiceCharge})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowTemplate.Height = 45
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(686, 524)
        Me.DataGridView1.TabIndex = 1
        '
        'g_Index
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.g_Index.DefaultCellStyle = DataGridViewCellStyle10
        Me.g_Index.FillWeight = 70.0!
        Me.g_Index.HeaderText = "ลำดับ"
        Me.g_Index.Name = "g_Index"
        Me.g_Index.ReadOnly = True
        Me.g_Index.Width = 50
        '
        'g_list
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.g_list.DefaultCellStyle = DataGridViewCellStyle11
        Me.g_list.FillWeight = 280.0!
        Me.g_list.HeaderText = "รายการ"
        Me.g_list.Name = "g_list"
        Me.g_list.ReadOnly = True
        Me.g_list.Width = 350
        '
        'g_qty
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        Me.g_qty.DefaultCellStyle = DataGridViewCellStyle12
        Me.g_qty.FillWeight = 80.0!
        Me.g_qty.HeaderText = "จำนวน"
        Me.g_qty.Name = "g_qty"
        Me.g_qty.ReadOnly = True
        '
        'g_price
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        Me.g_price.DefaultCellStyle = DataGridViewCellStyle13
        Me.g_price.HeaderText = "ราคา"
        Me.g_price.Name = "g_price"
        Me.g_price.ReadOnly = True
        '
        'g_ordid
        '
        Me.g_ordid.HeaderText = "ordid"
        Me.g_ordid.Name = "g_ordid"
        Me.g_ordid.ReadOnly = True
        Me.g_ordid.Visible = False
        '
        'g_stat
        '
        Me.g_stat.HeaderText = "Status"
        Me.g_stat.Name = "g_stat"
        Me.g_stat.ReadOnly = True
        Me.g_stat.Visible = False
        '
        'Vateexc
        '
        Me.Vateexc.DataPropertyName = "Vateexc"
        Me.Vateexc.HeaderText = "Vateexc"
        Me.Vateexc.Name = "Vateexc"
        Me.Vateexc.ReadOnly = True
        Me.Vateexc.Visible = False
        '
        'ServiceCharge
        '
        Me.ServiceCharge.DataPropertyName = "ServiceCharge"
        Me.ServiceCharge.HeaderText = "ServiceCharge"
        Me.ServiceCharge.Name = "ServiceCharge"
        Me.ServiceCharge.ReadOnly = True
        Me.ServiceCharge.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.t_disp_amt)
        Me.Panel2.Controls.Add(Me.t_dispm_amt)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.t_sv)
        Me.Panel2.Controls.Add(Me.T_memid)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.t_vat)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.t_dispm)
        Me.Panel2.Controls.Add(Me.t_bilbeforetotal)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.t_disp)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.t_disc)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 524)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(686, 224)
        Me.Panel2.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(274, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 18)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "คิดเป็นเงิน"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(274, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 18)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "คิดเป็นเงิน"
        '
        't_disp_amt
        '
        Me.t_disp_amt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_disp_amt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disp_amt.ForeColor = System.Drawing.Color.Black
        Me.t_disp_amt.Location = New System.Drawing.Point(350, 100)
        Me.t_disp_amt.Name = "t_disp_amt"
        Me.t_disp_amt.ReadOnly = True
        Me.t_disp_amt.Size = New System.Drawing.Size(99, 26)
        Me.t_disp_amt.TabIndex = 35
        '
        't_dispm_amt
        '
        Me.t_dispm_amt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_dispm_amt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dispm_amt.ForeColor = System.Drawing.Color.Black
        Me.t_dispm_amt.Location = New System.Drawing.Point(350, 130)
        Me.t_dispm_amt.Name = "t_dispm_amt"
        Me.t_dispm_amt.ReadOnly = True
        Me.t_dispm_amt.Size = New System.Drawing.Size(99, 26)
        Me.t_dispm_amt.TabIndex = 34
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.LavenderBlush
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.LavenderBlush
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = My.Resources.clear2
        Me.Button18.Location = New System.Drawing.Point(508, 4)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(44, 61)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Arrow1_downred
        Me.Button6.Location = New System.Drawing.Point(558, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 61)
        Me.Button6.TabIndex = 22
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = My.Resources.Arrow1_red
        Me.Button17.Location = New System.Drawing.Point(614, 4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 61)
        Me.Button17.TabIndex = 23
        Me.Button17.UseVisualStyleBackColor = True
        '
        't_sv
        '
        Me.t_sv.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_sv.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sv.ForeColor = System.Drawing.Color.Black
        Me.t_sv.Location = New System.Drawing.Point(205, 187)
        Me.t_sv.Name = "t_sv"
        Me.t_sv.ReadOnly = True
        Me.t_sv.Size = New System.Drawing.Size(244, 26)
        Me.t_sv.TabIndex = 21
        '
        'T_memid
        '
        Me.T_memid.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T_memid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_memid.ForeColor = System.Drawing.Color.Black
        Me.T_memid.Location = New System.Drawing.Point(205, 11)
        Me.T_memid.Name = "T_memid"
        Me.T_memid.ReadOnly = True
        Me.T_memid.Size = New System.Drawing.Size(244, 26)
        Me.T_memid.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(73, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 18)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Service Charge :"
        '
        't_vat
        '
        Me.t_vat.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_vat.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_vat.ForeColor = System.Drawing.Color.Black
        Me.t_vat.Location = New System.Drawing.Point(205, 158)
        Me.t_vat.Name = "t_vat"
        Me.t_vat.ReadOnly = True
        Me.t_vat.Size = New System.Drawing.Size(244, 26)
        Me.t_vat.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(93, 161)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 18)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "ภาษีมูลค่าเพิ่ม :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ยอดรวม :"
        '
        't_dispm
        '
        Me.t_dispm.AcceptsReturn = True
        Me.t_dispm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_dispm.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dispm.ForeColor = System.Drawing.Color.Black
        Me.t_dispm.Location = New System.Drawing.Point(205, 129)
        Me.t_dispm.Name = "t_dispm"
        Me.t_dispm.ReadOnly = True
        Me.t_dispm.Size = New System.Drawing.Size(69, 26)
        Me.t_dispm.TabIndex = 17
        '
        't_bilbeforetotal
        '
        Me.t_bilbeforetotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_bilbeforetotal.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_bilbeforetotal.ForeColor = System.Drawing.Color.Black
        Me.t_bilbeforetotal.Location = New System.Drawing.Point(205, 42)
        Me.t_bilbeforetotal.Name = "t_bilbeforetotal"
        Me.t_bilbeforetotal.ReadOnly = True
        Me.t_bilbeforetotal.Size = New System.Drawing.Size(244, 26)
        Me.t_bilbeforetotal.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(50, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(154, 18)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "ส่วนลด (%) สมาชิก :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(99, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ส่วนลด (%)  :"
        '
        't_disp
        '
        Me.t_disp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_disp.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disp.ForeColor = System.Drawing.Color.Black
        Me.t_disp.Location = New System.Drawing.Point(205, 100)
        Me.t_disp.Name = "t_disp"
        Me.t_disp.ReadOnly = True
        Me.t_disp.Size = New System.Drawing.Size(69, 26)
        Me.t_disp.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(75, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 18)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "หมายเลขสมาชิก :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(96, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ส่วนลดเงินสด :"
        '
        't_disc
        '
        Me.t_disc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.t_disc.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disc.ForeColor = System.Drawing.Color.Black
        Me.t_disc.Location = New System.Drawing.Point(205, 71)
        Me.t_disc.Name = "t_disc"
        Me.t_disc.ReadOnly = True
        Me.t_disc.Size = New System.Drawing.Size(244, 26)
        Me.t_disc.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(686, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 748)
        Me.Panel1.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(680, 748)
        Me.Panel4.TabIndex = 30
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.Button3)
        Me.Panel6.Controls.Add(Me.Button2)
        Me.Panel6.Controls.Add(Me.Button1)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.B_Cash)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.dep_tbx1)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.debt_tbx1)
        Me.Panel6.Controls.Add(Me.dep_btn)
        Me.Panel6.Controls.Add(Me.debt_btn)
        Me.Panel6.Controls.Add(Me.B_Credit)
        Me.Panel6.Controls.Add(Me.B_Gif)
        Me.Panel6.Controls.Add(Me.B_Close)
        Me.Panel6.Controls.Add(Me.t_rtotal)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.B_Recieve)
        Me.Panel6.Controls.Add(Me.B_Clear)
        Me.Panel6.Controls.Add(Me.t_table)
        Me.Panel6.Controls.Add(Me.t_rnet)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.t_rcreditno)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.t_rcreditcash)
        Me.Panel6.Controls.Add(Me.t_total)
        Me.Panel6.Controls.Add(Me.t_rgif)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.t_rcash)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(12, 126)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(658, 622)
        Me.Panel6.TabIndex = 31
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Image = My.Resources.gift_card1
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(9, 86)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 60)
        Me.Button3.TabIndex = 48
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Carrefour_Card_Platinum3
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(40, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(135, 100)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "บัตรไทยพาณิชย์"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.mastercard
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(318, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 100)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "บัตรเครดิต"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(9, 429)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(214, 30)
        Me.TextBox1.TabIndex = 45
        Me.TextBox1.Visible = False
        '
        'B_Cash
        '
        Me.B_Cash.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.B_Cash.ForeColor = System.Drawing.Color.Green
        Me.B_Cash.Image = My.Resources.M2
        Me.B_Cash.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.B_Cash.Location = New System.Drawing.Point(594, 5)
        Me.B_Cash.Name = "B_Cash"
        Me.B_Cash.Size = New System.Drawing.Size(135, 187)
        Me.B_Cash.TabIndex = 44
        Me.B_Cash.Text = "เงินสด"
        Me.B_Cash.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.B_Cash.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(96, 328)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 23)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "มัดจำรับมา :"
        '
        'dep_tbx1
        '
        Me.dep_tbx1.BackColor = System.Drawing.Color.Snow
        Me.dep_tbx1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dep_tbx1.ForeColor = System.Drawing.Color.Black
        Me.dep_tbx1.Location = New System.Drawing.Point(225, 326)
        Me.dep_tbx1.Name = "dep_tbx1"
        Me.dep_tbx1.ReadOnly = True
        Me.dep_tbx1.Size = New System.Drawing.Size(348, 30)
        Me.dep_tbx1.TabIndex = 36
        Me.dep_tbx1.Text = "0"
        Me.dep_tbx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(88, 361)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(125, 23)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "หนี้ค้างชำระ :"
        '
        'debt_tbx1
        '
        Me.debt_tbx1.BackColor = System.Drawing.Color.Snow
        Me.debt_tbx1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.debt_tbx1.ForeColor = System.Drawing.Color.Black
        Me.debt_tbx1.Location = New System.Drawing.Point(225, 359)
        Me.debt_tbx1.Name = "debt_tbx1"
        Me.debt_tbx1.ReadOnly = True
        Me.debt_tbx1.Size = New System.Drawing.Size(348, 30)
        Me.debt_tbx1.TabIndex = 34
        Me.debt_tbx1.Text = "0"
        Me.debt_tbx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dep_btn
        '
        Me.dep_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dep_btn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dep_btn.Image = My.Resources.deposit
        Me.dep_btn.Location = New System.Drawing.Point(594, 307)
        Me.dep_btn.Name = "dep_btn"
        Me.dep_btn.Size = New System.Drawing.Size(135, 110)
        Me.dep_btn.TabIndex = 32
        Me.dep_btn.Text = "มัดจำ"
        Me.dep_btn.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dep_btn.UseVisualStyleBackColor = True
        '
        'debt_btn
        '
        Me.debt_btn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.debt_btn.ForeColor = System.Drawing.Color.Red
        Me.debt_btn.Image = My.Resources.iconDebt
        Me.debt_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.debt_btn.Location = New System.Drawing.Point(594, 194)
        Me.debt_btn.Name = "debt_btn"
        Me.debt_btn.Size = New System.Drawing.Size(135, 110)
        Me.debt_btn.TabIndex = 31
        Me.debt_btn.Text = "หนี้ค้างชำระ"
        Me.debt_btn.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.debt_btn.UseVisualStyleBackColor = True
        '
        'B_Credit
        '
        Me.B_Credit.Image = My.Resources.Carrefour_Card_Platinum
        Me.B_Credit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B_Credit.Location = New System.Drawing.Point(179, 5)
        Me.B_Credit.Name = "B_Credit"
        Me.B_Credit.Size = New System.Drawing.Size(135, 100)
        Me.B_Credit.TabIndex = 17
        Me.B_Credit.Text = "บัตรกสิกรไทย"
        Me.B_Credit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Credit.UseVisualStyleBackColor = True
        '
        'B_Gif
        '
        Me.B_Gif.Image = My.Resources.gift
        Me.B_Gif.Location = New System.Drawing.Point(456, 6)
        Me.B_Gif.Name = "B_Gif"
        Me.B_Gif.Size = New System.Drawing.Size(135, 100)
        Me.B_Gif.TabIndex = 18
        Me.B_Gif.Text = "Gift Voucher"
        Me.B_Gif.UseVisualStyleBackColor = True
        '
        'B_Close
        '
        Me.B_Close.Image = My.Resources.exit_1
        Me.B_Close.Location = New System.Drawing.Point(24, 635)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(102, 100)
        Me.B_Close.TabIndex = 22
        Me.B_Close.Text = "ยกเลิก"
        Me.B_Close.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Close.UseVisualStyleBackColor = True
        '
        'B_Recieve
        '
        Me.B_Recieve.Image = My.Resources._109_cashbox
        Me.B_Recieve.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Recieve.Location = New System.Drawing.Point(559, 635)
        Me.B_Recieve.Name = "B_Recieve"
        Me.B_Recieve.Size = New System.Drawing.Size(170, 100)
        Me.B_Recieve.TabIndex = 21
        Me.B_Recieve.Text = "รับเงิน"
        Me.B_Recieve.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Recieve.UseVisualStyleBackColor = True
        '
        'B_Clear
        '
        Me.B_Clear.Image = My.Resources.icon_Erase
        Me.B_Clear.Location = New System.Drawing.Point(127, 635)
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(102, 100)
        Me.B_Clear.TabIndex = 29
        Me.B_Clear.Text = "Clear"
        Me.B_Clear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B_Clear.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(546, 426)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(198, 58)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "เงินทอน"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(670, 126)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 622)
        Me.Panel7.TabIndex = 32
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 126)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(12, 622)
        Me.Panel5.TabIndex = 30
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.DataGrid_Bill)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(680, 126)
        Me.Panel8.TabIndex = 33
        '
        'Casheir1440
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1366, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "Casheir1440"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "รับชำระ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGrid_Bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGrid_Bill As System.Windows.Forms.DataGridView
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_disc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_disp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_bilbeforetotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_table As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_rnet As System.Windows.Forms.TextBox
    Friend WithEvents t_rcash As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_rcreditno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents B_Gif As System.Windows.Forms.Button
    Friend WithEvents B_Credit As System.Windows.Forms.Button
    Friend WithEvents B_Close As System.Windows.Forms.Button
    Friend WithEvents B_Recieve As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents t_rcreditcash As System.Windows.Forms.TextBox
    Friend WithEvents t_rgif As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t_rtotal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents B_Clear As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents t_dispm As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents T_memid As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents t_sv As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents t_vat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_disp_amt As System.Windows.Forms.TextBox
    Friend WithEvents t_dispm_amt As System.Windows.Forms.TextBox
    Friend WithEvents billids As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltblnm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billtbllot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents biltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountpm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents memid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountp_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountpm_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dep_btn As System.Windows.Forms.Button
    Friend WithEvents debt_btn As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dep_tbx1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents debt_tbx1 As System.Windows.Forms.TextBox
    Friend WithEvents B_Cash As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents g_Index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_list As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_stat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vateexc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceCharge As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
