''' <summary>
''' Lets staff pick or register a member, edit that member's delivery address and contact details,
''' and start a delivery order for them. A member chosen from frmMemberList is loaded into the form
''' by BindMemberDeliveryDetail. Saving writes the fields back to that member's row, keyed by
''' lblMem. Starting an order inserts a Devmast row under a new "D"-prefixed id, marks that id Open
''' in trn_open_table under this machine's host name, and passes the id and member to Order_dev.
''' lblMem.Text is the shared key: while it is empty, both save and order show a message instead.
''' Once Dev_ID is set, the close button releases it through close_table.
''' </summary>
Public Class frm_dev_detail
    Dim ObjAcc As New Manage.ManageCon
    Dim ObjGen As New POS_Restaurant.General
    ''' <summary>
    ''' Holds the result of the last member lookup; only its first row is read.
    ''' </summary>
    Dim tbMember As DataTable
    Dim Old_memid As String = ""
    Dim dt As New DataTable
    ''' <summary>
    ''' Public, and set by InsertDev just before the Devmast insert runs. It therefore stays set
    ''' even when that insert fails, and the close button later passes it to close_table.
    ''' </summary>
    Public Dev_ID As String = ""


    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub frm_dev_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English captions are applied only on the first load of this instance; later loads of
        ' the same form object skip them because flag_eng stays True.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frm_dev_detail()
            flag_eng = True
        End If
        ' Each load starts from an empty form, so nothing from a previous member shows until one
        ' is chosen again.
        ClearData()
    End Sub

    Sub ClearData()
        ' The location is cleared before the preview resource is assigned, so the placeholder
        ' image is what shows rather than a stale member photo.
        t_picture.ImageLocation = ""
        t_picture.Image = My.Resources.Preview2
        lblMem.Text = ""
        lblName.Text = ""
        lblBD.Text = ""
        txtDeName.Text = ""
        ' An index of -1 removes the current selection, leaving the address-type box blank.
        cbxAddtype.SelectedIndex = -1
        txthome2.Text = ""
        txtmoo2.Text = ""
        txtsoi2.Text = ""
        txttown2.Text = ""
        txtfloor2.Text = ""
        txtroom2.Text = ""
        txtroad2.Text = ""
        txtT2.Text = ""
        txtA2.Text = ""
        txtProvice2.Text = ""
        txtPostcode2.Text = ""
        txttel1.Text = ""
        txttel2.Text = ""
        txtmobile.Text = ""
        txtDetail.Text = ""
        txtRemark.Text = ""
        ' txtEmp_ID is cleared here but never filled from the member row; InsertDev reads whatever
        ' is typed into it.
        txtEmp_ID.Text = ""
    End Sub

    Private Sub search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Looks up one member with their name prefix and privilege-type columns joined in, then copies
    ''' the first row into the labels and text boxes. CheckNull turns database nulls into empty
    ''' text. When the query returns no table or no rows, the form is cleared instead, so a missing
    ''' id leaves lblMem empty.
    ''' </summary>
    Sub BindMemberDeliveryDetail(ByVal MemberSel As String)
        ' Single quotes in the id are doubled so the value stays inside its SQL string literal;
        ' for example, A'1 becomes A''1.
        Dim sql As String = "SELECT Member.*, Initial.InitialName, PrivilegeMember.MemberTypeName, " & _
                            "PrivilegeMember.AdmitMemberfee, PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, " & _
                            "PrivilegeMember.BuyRateDiscount,MemberUpgrade,YearRenew " & _
                            " FROM (Member left JOIN Initial ON Member.InitialID = Initial.InitialID) " & _
                            "left JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType " & _
                             " where Member.MemberID = '" & Replace(MemberSel, "'", "''") & "'"
        tbMember = ObjAcc.GetDataTable(sql, "tb")
        If Not tbMember Is Nothing Then
            If tbMember.Rows.Count > 0 Then
                lblMem.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberID"), "")
                Old_memid = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberID"), "")
                lblName.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("FullName"), "")
                ' The birthday is converted with ChgDate format 1 and only its first ten
                ' characters are shown.
                lblBD.Text = ObjGen.ChgDate(tbMember.Rows(0).Item("Birthday").ToString, 1).Substring(0, 10)
                txtDeName.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("DeliveryName"), "")
                ' The stored Address2 value is set as the combo box's text rather than picked by
                ' index.
                cbxAddtype.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Address2"), "")
                txthome2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Home2"), "")
                txtmoo2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Moo2"), "")
                txtsoi2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Soi2"), "")
                txttown2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("townname2"), "")
                txtfloor2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("floor2"), "")
                txtroom2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("room2"), "")
                txtroad2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("road2"), "")
                ' The column place2 is shown in txtT2 and canton2 in txtA2; UpdateMemberDev writes
                ' them back the same way.
                txtT2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("place2"), "")
                txtA2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("canton2"), "")
                txtProvice2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Province2"), "")
                txtPostcode2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("PostCode2"), "")
                txttel1.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Tel"), "")
                txttel2.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Tel2"), "")
                txtmobile.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("mobile"), "")
                txtDetail.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Detial"), "")
                txtRemark.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Remark"), "")
                ' The photo path is ShareValue.SavePath followed by the stored file name. An empty
                ' MemberPic leaves the location empty.
                t_picture.ImageLocation = IIf(ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), ""), "")
            Else
                ClearData()
            End If
        Else
            ClearData()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub signup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmMember.Type_Member = "Delivery"
        frmMember.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the UPDATE from a template of &lt;name&gt; placeholders, replacing each with its
    ''' field's text after single quotes are doubled. It returns ExecNonquery's result, which the
    ''' save button compares to True. For example, a road typed as O'Neil reaches the SQL as
    ''' O''Neil.
    ''' </summary>
    Function UpdateMemberDev()
        Dim sql As String = "Update Member Set DeliveryName = '<DeliveryName>'," & _
                                                  "Address2 = '<Address2>'," & _
                                                  "Home2 = '<Home2>'," & _
                                                  "Moo2 = '<Moo2>'," & _
                                                  "Soi2 = '<Soi2>'," & _
                                                  "townname2 = '<townname2>'," & _
                                                  "floor2 = '<floor2>'," & _
                                                  "room2 = '<room2>'," & _
                                                  "road2 = '<road2>'," & _
                                                  "place2 = '<place2>', " & _
                                                  "canton2 = '<canton2>'," & _
                                                  "Province2 = '<Province2>'," & _
                                                  "PostCode2 = '<PostCode2>'," & _
                                                  "Tel = '<Tel>'," & _
                                                  "Tel2 = '<Tel2>'," & _
                                                  "mobile = '<mobile>'," & _
                                                  "Detial = '<Detial>'," & _
                                                  "Remark = '<Remark>'," & _
                                                  "copy_flag = '<copy_flag>' " & _
                     " where MemberID = '" & Replace(lblMem.Text, "'", "''") & "'"
        sql = sql.Replace("<DeliveryName>", Replace(txtDeName.Text, "'", "''"))
        ' Address2 receives the combo box's text, not an index, matching how
        ' BindMemberDeliveryDetail restores it.
        sql = sql.Replace("<Address2>", Replace(cbxAddtype.Text, "'", "''"))
        sql = sql.Replace("<Home2>", Replace(txthome2.Text, "'", "''"))
        sql = sql.Replace("<Moo2>", Replace(txtmoo2.Text, "'", "''"))
        sql = sql.Replace("<Soi2>", Replace(txtsoi2.Text, "'", "''"))
        sql = sql.Replace("<townname2>", Replace(txttown2.Text, "'", "''"))
        sql = sql.Replace("<floor2>", Replace(txtfloor2.Text, "'", "''"))
        sql = sql.Replace("<room2>", Replace(txtroom2.Text, "'", "''"))
        sql = sql.Replace("<road2>", Replace(txtroad2.Text, "'", "''"))
        sql = sql.Replace("<place2>", Replace(txtT2.Text, "'", "''"))
        sql = sql.Replace("<canton2>", Replace(txtA2.Text, "'", "''"))
        sql = sql.Replace("<Province2>", Replace(txtProvice2.Text, "'", "''"))
        sql = sql.Replace("<PostCode2>", Replace(txtPostcode2.Text, "'", "''"))
        sql = sql.Replace("<Tel>", Replace(txttel1.Text, "'", "''"))
        sql = sql.Replace("<Tel2>", Replace(txttel2.Text, "'", "''"))
        sql = sql.Replace("<mobile>", Replace(txtmobile.Text, "'", "''"))
        sql = sql.Replace("<Detial>", Replace(txtDetail.Text, "'", "''"))
        sql = sql.Replace("<Remark>", Replace(txtRemark.Text, "'", "''"))
        ' The delivery address is typed here, not copied from the member's own address, so the
        ' flag behind frmMember's copy box is written as "N".
        sql = sql.Replace("<copy_flag>", "N")
        Return ObjAcc.ExecNonquery(sql)
    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Makes the next delivery id by reading the number after the first character of every Dev_id
    ''' and adding one to the largest. With D7 and D12 stored, the query returns 13, giving D13. An
    ''' empty Devmast makes the CASE return 0, which becomes D1.
    ''' </summary>
    Function InsertDev()
        Dim Max As Integer = ObjAcc.ExecScalar("select case when max(cast(SUBSTRING(Dev_id,2,len(Dev_id)) as int))+1 is null then 0 else " & _
                                               " max(cast(SUBSTRING(Dev_id,2,len(Dev_id)) as int))+1  end from Devmast ")
        If Max = 0 Then
            Dev_ID = "D" & "1"
        Else
            Dev_ID = "D" & Max
        End If
        Dim sql As String = "Insert Into Devmast(Dev_id,Mem_id,Emp_ID,CreateDate,pos_date)" & _
            " values('<Dev_id>','<Mem_id>','<Emp_ID>',getdate(),'" & ObjGen.ChgDate(ShareValue.pos_date, 0) & "')"
        sql = sql.Replace("<Dev_id>", Dev_ID)
        sql = sql.Replace("<Mem_id>", Replace(lblMem.Text, "'", "''"))
        sql = sql.Replace("<Emp_ID>", Replace(txtEmp_ID.Text, "'", "''"))
        Return ObjAcc.ExecNonquery(sql)
    End Function

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Opens the member form modally in its Delivery mode, so the code after it waits until
        ' that form is closed.
        frmMember.Type_Member = "Delivery"
        frmMember.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        frmMemberList.ShowDialog()
        ' frmMemberList reports "0" when no member was chosen, and then the form is left as it
        ' was.
        If frmMemberList.memID <> "0" Then
            ' The selected id is kept in GroupBox2.Tag.
            GroupBox2.Tag = frmMemberList.memID
            BindMemberDeliveryDetail(GroupBox2.Tag)
        Else

        End If
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Without a loaded customer the update matches no row, so nothing would be saved.
        If lblMem.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลลูกค้าและสถานที่จัดส่งก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        ElseIf UpdateMemberDev() = True Then
            MessageBox.Show("แก้ไขข้อมูลการจัดส่งเรียบร้อยแล้ว", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Reloading from the database shows what was actually stored rather than what was
            ' typed, for the member just saved (frmMember's sign-up fills lblMem, not GroupBox2.Tag).
            BindMemberDeliveryDetail(lblMem.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only runs with a member loaded. It first inserts the Devmast row, which also sets Dev_ID. It
    ''' then checks trn_open_table for that id: a row already Open stops here with a message naming
    ''' the terminal, any other status is reset to Open, and no row gets a new Open row. The open
    ''' entry stores the current time and this machine's host name.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If lblMem.Text <> "" Then
            If InsertDev() = True Then
                Dim SqlStatement As String = "select * from trn_open_table where tableno = '" & Dev_ID & "'"
                Dim SqlInsertTemp As String = "insert into trn_open_table(tableno,tstatus,createdate,Terminal) values('" & _
                                              Dev_ID & "','Open',  '" & ObjAcc.ChgDate(Now, 0) & "','" & System.Net.Dns.GetHostName() & "')"
                Dim SqlUpdateTemp As String = "Update trn_open_table set tstatus = 'Open',createdate = '" & ObjAcc.ChgDate(Now, 0) & "',Terminal = '" & _
                                              System.Net.Dns.GetHostName() & "' where tableno = '" & Dev_ID & "'"
                Dim ResultTemp As New DataTable
                ResultTemp = ObjAcc.GetDataTable(SqlStatement, "")
                ' An existing trn_open_table row means the freshly generated id was already used
                ' as a table number there.
                If ResultTemp.Rows.Count > 0 Then
                    If ResultTemp.Rows(0).Item("tstatus") = "Open" Then
                        MessageBox.Show("เครื่อง " & ResultTemp.Rows(0).Item("Terminal") & " กำลังเปิดใช้งานบิลนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    Else
                        ObjAcc.ExecNonquery(SqlUpdateTemp)
                    End If
                Else
                    ObjAcc.ExecNonquery(SqlInsertTemp)
                End If
            Else
                ' A failed Devmast insert ends here without a message, and the form stays open.
                Exit Sub
            End If
            ' Order_dev receives the delivery id as its table name, along with the member id,
            ' before it is shown.
            Order_dev.tb_name = Dev_ID
            Order_dev.memid = lblMem.Text
            Order_dev.Show()
            ' The fields are cleared before closing, so the next display of this form starts
            ' empty.
            ClearData()
            Me.Close()
        Else
            MessageBox.Show("กรุณาระบุข้อมูลลูกค้าและสถานที่จัดส่งก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Dev_ID <> "" Then
            ObjAcc.close_table(Dev_ID)
        End If
        ClearData()
        frm_dev_list.Show()
    End Sub

    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        ' Releases the delivery id taken by InsertDev before returning to the delivery list.
        If Dev_ID <> "" Then
            ObjAcc.close_table(Dev_ID)
        End If
        ClearData()
        Me.Close()
        frm_dev_list.Show()
    End Sub

    ''' <summary>
    ''' Resets only the visible fields; Dev_ID and GroupBox2.Tag keep their values.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ClearData()
    End Sub
End Class
