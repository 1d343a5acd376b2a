<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Order_Bill_Cancel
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.b_exit = New System.Windows.Forms.Button()
        Me.t_disp = New System.Windows.Forms.TextBox()
        Me.b_submit = New System.Windows.Forms.Button()
        Me.t_disc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_total = New System.Windows.Forms.TextBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.billid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bilbeforetotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bildiscountp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bildiscountc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_list = New System.Windows.Forms.DataGridView()
        Me.index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordfnamesp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 588)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1028, 125)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.b_exit)
        Me.Panel2.Controls.Add(Me.t_disp)
        Me.Panel2.Controls.Add(Me.b_submit)
        Me.Panel2.Controls.Add(Me.t_disc)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.t_total)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(357, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(669, 123)
        Me.Panel2.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(178, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ส่วนลด (%)"
        '
        'b_exit
        '
        Me.b_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.b_exit.ForeColor = System.Drawing.Color.Red
        Me.b_exit.Image = Global.POS_Restaurant.My.Resources.Resources.exit13
        Me.b_exit.Location = New System.Drawing.Point(584, 8)
        Me.b_exit.Margin = New System.Windows.Forms.Padding(2)
        Me.b_exit.Name = "b_exit"
        Me.b_exit.Size = New System.Drawing.Size(81, 85)
        Me.b_exit.TabIndex = 15
        Me.b_exit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.b_exit.UseVisualStyleBackColor = True
        '
        't_disp
        '
        Me.t_disp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_disp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disp.Location = New System.Drawing.Point(298, 9)
        Me.t_disp.Margin = New System.Windows.Forms.Padding(2)
        Me.t_disp.Name = "t_disp"
        Me.t_disp.ReadOnly = True
        Me.t_disp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t_disp.Size = New System.Drawing.Size(178, 27)
        Me.t_disp.TabIndex = 3
        Me.t_disp.Text = "0.00"
        '
        'b_submit
        '
        Me.b_submit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.b_submit.ForeColor = System.Drawing.Color.Blue
        Me.b_submit.Image = Global.POS_Restaurant.My.Resources.Resources.bill
        Me.b_submit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_submit.Location = New System.Drawing.Point(499, 8)
        Me.b_submit.Margin = New System.Windows.Forms.Padding(2)
        Me.b_submit.Name = "b_submit"
        Me.b_submit.Size = New System.Drawing.Size(81, 85)
        Me.b_submit.TabIndex = 14
        Me.b_submit.Text = "ยกเลิกบิล"
        Me.b_submit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.b_submit.UseVisualStyleBackColor = True
        '
        't_disc
        '
        Me.t_disc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_disc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_disc.Location = New System.Drawing.Point(298, 38)
        Me.t_disc.Margin = New System.Windows.Forms.Padding(2)
        Me.t_disc.Name = "t_disc"
        Me.t_disc.ReadOnly = True
        Me.t_disc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t_disc.Size = New System.Drawing.Size(178, 27)
        Me.t_disc.TabIndex = 6
        Me.t_disc.Text = "0.00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(178, 66)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "ยอดเงินทั้งสิ้น"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(178, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ส่วนลด (บาท)"
        '
        't_total
        '
        Me.t_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.t_total.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_total.Location = New System.Drawing.Point(298, 67)
        Me.t_total.Margin = New System.Windows.Forms.Padding(2)
        Me.t_total.Name = "t_total"
        Me.t_total.ReadOnly = True
        Me.t_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t_total.Size = New System.Drawing.Size(178, 27)
        Me.t_total.TabIndex = 8
        Me.t_total.Text = "0.00"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button18.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = Global.POS_Restaurant.My.Resources.Resources.clear2
        Me.Button18.Location = New System.Drawing.Point(0, 0)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(44, 64)
        Me.Button18.TabIndex = 27
        Me.Button18.Text = "1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = Global.POS_Restaurant.My.Resources.Resources.Arrow2
        Me.Button6.Location = New System.Drawing.Point(691, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 64)
        Me.Button6.TabIndex = 25
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = Global.POS_Restaurant.My.Resources.Resources.Arrow1
        Me.Button17.Location = New System.Drawing.Point(748, 0)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 64)
        Me.Button17.TabIndex = 26
        Me.Button17.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGrid_list)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 588)
        Me.SplitContainer1.SplitterDistance = 218
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.billid, Me.bilbeforetotal, Me.bildiscountp, Me.bildiscountc})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 45
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(216, 586)
        Me.DataGridView1.TabIndex = 0
        '
        'billid
        '
        Me.billid.DataPropertyName = "billid"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.billid.DefaultCellStyle = DataGridViewCellStyle5
        Me.billid.FillWeight = 120.0!
        Me.billid.HeaderText = "หมายเลขบิล"
        Me.billid.Name = "billid"
        Me.billid.ReadOnly = True
        Me.billid.Width = 225
        '
        'bilbeforetotal
        '
        Me.bilbeforetotal.DataPropertyName = "bilbeforetotal"
        Me.bilbeforetotal.HeaderText = "bilbeforetotal"
        Me.bilbeforetotal.Name = "bilbeforetotal"
        Me.bilbeforetotal.ReadOnly = True
        Me.bilbeforetotal.Visible = False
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
        'DataGrid_list
        '
        Me.DataGrid_list.AllowUserToAddRows = False
        Me.DataGrid_list.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGrid_list.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGrid_list.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGrid_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.index, Me.ordid, Me.ordfnamesp, Me.ordqty, Me.ordprice})
        Me.DataGrid_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_list.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGrid_list.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid_list.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGrid_list.Name = "DataGrid_list"
        Me.DataGrid_list.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_list.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGrid_list.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DataGrid_list.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid_list.RowTemplate.Height = 45
        Me.DataGrid_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_list.Size = New System.Drawing.Size(805, 522)
        Me.DataGrid_list.TabIndex = 1
        '
        'index
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.index.DefaultCellStyle = DataGridViewCellStyle4
        Me.index.FillWeight = 70.0!
        Me.index.HeaderText = "ลำดับ"
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        '
        'ordid
        '
        Me.ordid.HeaderText = "ID"
        Me.ordid.Name = "ordid"
        Me.ordid.ReadOnly = True
        Me.ordid.Visible = False
        '
        'ordfnamesp
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.ordfnamesp.DefaultCellStyle = DataGridViewCellStyle3
        Me.ordfnamesp.FillWeight = 280.0!
        Me.ordfnamesp.HeaderText = "รายการอาหาร"
        Me.ordfnamesp.Name = "ordfnamesp"
        Me.ordfnamesp.ReadOnly = True
        Me.ordfnamesp.Width = 350
        '
        'ordqty
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        Me.ordqty.DefaultCellStyle = DataGridViewCellStyle9
        Me.ordqty.FillWeight = 80.0!
        Me.ordqty.HeaderText = "จำนวน"
        Me.ordqty.Name = "ordqty"
        Me.ordqty.ReadOnly = True
        Me.ordqty.Width = 150
        '
        'ordprice
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        Me.ordprice.DefaultCellStyle = DataGridViewCellStyle10
        Me.ordprice.HeaderText = "ราคา"
        Me.ordprice.Name = "ordprice"
        Me.ordprice.ReadOnly = True
        Me.ordprice.Width = 150
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button18)
        Me.Panel3.Controls.Add(Me.Button17)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 522)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(805, 64)
        Me.Panel3.TabIndex = 2
        '
        'Order_Bill_Cancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImage = Global.POS_Restaurant.My.Resources.Resources.menu_5_back1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimizeBox = False
        Me.Name = "Order_Bill_Cancel"
        Me.Text = "ยกเลิกบิล"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DataGrid_list As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_disc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_disp As System.Windows.Forms.TextBox
    Friend WithEvents b_exit As System.Windows.Forms.Button
    Friend WithEvents b_submit As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents billid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bilbeforetotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bildiscountc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfnamesp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
