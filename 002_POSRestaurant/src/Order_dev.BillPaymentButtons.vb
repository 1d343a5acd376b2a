' Partial Public Class Order_dev handles the bill buttons of the order screen for one table,
' identified by t_name and lot lotid: issuing a bill, cancelling one, taking payment, reprinting a
' kitchen ticket, showing the employee list and setting the customer count. Most handlers first
' query through ObjAcc to confirm there is something to act on. They then call CheckRole for the
' current user; on refusal they offer LogInauthen and continue only if its password box comes back
' non-empty. The billing and payment handlers pick a form variant from screenWidth and
' screenHeight, pass it the table and lot, show it and close this form.
Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim sql As String = ""
        Dim sql_str As String = ""
        ' Returns the tables merged into this table's bill (status 'A' or 'H'), leaving out the
        ' row that links the table to itself.
        sql = "select tableno_child,tablelot_child,id from IncludeBill where  tableno_parent='" & Replace(t_name, "'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & Replace(t_name, "'", "''") & "' or tablelot_child <> " & lotid & ")"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        sql_str = ""
        ' Builds a quoted, comma-separated list of bill keys for the IN clause below. A table's
        ' own key is its name, or name_lot when the lot is not 0. For example, t_name "A1" with
        ' lotid 2 gives 'A1_2'. A merged table's key is prefixed with the IncludeBill id, so id 15
        ' for table B3 at lot 0 gives '15B3'.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If i = 0 Then
                    ' Only the first merged row also adds the parent's own key, so that key
                    ' appears once at the head of the list.
                    sql_str = "'" & Replace(IIf(lotid = 0, t_name, t_name & "_" & lotid), "'", "''") & "','" & Replace(dt.Rows(i)("id") & IIf(dt.Rows(i)("tablelot_child") = 0, dt.Rows(i)("tableno_child"), dt.Rows(i)("tableno_child") & "_" & dt.Rows(i)("tablelot_child")), "'", "''") & "'"
                Else
                    sql_str = sql_str & ",'" & Replace(dt.Rows(i)("id") & IIf(dt.Rows(i)("tablelot_child") = 0, dt.Rows(i)("tableno_child"), dt.Rows(i)("tableno_child") & "_" & dt.Rows(i)("tablelot_child")), "'", "''") & "'"
                End If
            Next
        Else
            ' With no merged tables, only this table's own key is matched.
            sql_str = "'" & Replace(IIf(lotid = 0, t_name, t_name & "_" & lotid), "'", "''") & "'"
        End If

        Dim sql_01 As String
        Dim cnt As Integer
        sql_01 = ""
        ' Rebuilds the same key on each order line: packbill_id when it is non-zero, then
        ' ordbillto, and _lot when the lot is not 0. This must stay in step with the keys built
        ' above. Only lines in the two listed ordstat values count, and lines whose food group
        ' matches the excluded grpdesc are not counted.
        sql_01 = "select count(*) as cnt FROM ordtrans INNER JOIN (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) ON ordtrans.ordfood = fodmast.fodid  WHERE CASE when packbill_id <> 0  THEN cast(packbill_id as varchar)  ELSE cast('' as varchar) END+CASE WHEN ordbillto_lotid = 0 THEN cast(ordbillto as varchar) ELSE cast(ordbillto as varchar)+'_'+cast(ordbillto_lotid as varchar) END   in (" & sql_str & ") and ordstat in ('ครัว','ส่ง')  and grpdesc <> 'น้ำจิ้ม' "
        cnt = ObjAcc.ExecScalar(sql_01)
        ' The bill form opens only when at least one countable line exists; otherwise the message
        ' at the end is shown.
        If cnt > 0 Then
            If CheckRole("print bill", False) Then
                ' The form is chosen by resolution: 1600x900, then 1280x1024, then 1280 wide with
                ' a height up to 800, and anything else gets the default variant. The same chain
                ' is repeated in the authorised branch below, so both copies must change together.
                If screenWidth = 1600 AndAlso screenHeight = 900 Then
                    Order_Bill_dev1600.tbname = Me.t_name
                    Order_Bill_dev1600.lot = Me.lotid
                    Order_Bill_dev1600.Show()
                ElseIf screenWidth = 1280 AndAlso screenHeight = 1024 Then
                    Order_Bill_dev1024.tbname = Me.t_name
                    Order_Bill_dev1024.lot = Me.lotid
                    Order_Bill_dev1024.Show()
                ElseIf screenWidth = 1280 AndAlso screenHeight <= 800 Then
                    Order_Bill_dev800.tbname = Me.t_name
                    Order_Bill_dev800.lot = Me.lotid
                    Order_Bill_dev800.Show()
                Else
                    Order_Bill_dev1.tbname = Me.t_name
                    Order_Bill_dev1.lot = Me.lotid
                    Order_Bill_dev1.Show()
                End If
                ' This form is closed right after the bill form is shown, so the bill form
                ' receives the table and lot before the close.
                Me.Close()
            Else
                If MsgBox("พนักงานไม่มีสิทธิ์์เช็คบิลกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    LogInauthen.type = "print bill"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์เช็คบิล"
                    LogInauthen.ShowDialog()
                    ' Continues only when the password box is non-empty after the dialog closes.
                    ' Cancelling with an empty box silently ends the handler.
                    If LogInauthen.PasswordTextBox.Text <> "" Then

                        If screenWidth = 1600 AndAlso screenHeight = 900 Then
                            Order_Bill_dev1600.tbname = Me.t_name
                            Order_Bill_dev1600.lot = Me.lotid
                            Order_Bill_dev1600.Show()
                        ElseIf screenWidth = 1280 AndAlso screenHeight = 1024 Then
                            Order_Bill_dev1024.tbname = Me.t_name
                            Order_Bill_dev1024.lot = Me.lotid
                            Order_Bill_dev1024.Show()
                        ElseIf screenWidth = 1280 AndAlso screenHeight <= 800 Then
                            Order_Bill_dev800.tbname = Me.t_name
                            Order_Bill_dev800.lot = Me.lotid
                            Order_Bill_dev800.Show()
                        Else
                            Order_Bill_dev1.tbname = Me.t_name
                            Order_Bill_dev1.lot = Me.lotid
                            Order_Bill_dev1.Show()
                        End If
                        Me.Close()
                    End If
                End If
            End If
        Else
            MsgBox("ไม่มีข้อมูลสำหรับออกบิล")
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim sql As String
        ' An open bill is one whose bilstatus is null or empty, for this table and lot.
        sql = "select * from billctrl where (bilstatus is null or bilstatus = '') and biltblnm = '" & Replace(Me.t_name, "'", "''") & "' and billtbllot = " & lotid & " order by billid"
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            ' Only the existence of an open bill is used here; the cancel form receives just the
            ' table, the lot and the employee id.
            If CheckRole("cancel bill", False) Then
                Order_Bill_Cancel.tbname = Me.t_name
                Order_Bill_Cancel.lot = Me.lotid
                ' The acting employee is the logged-in user here, but in the authorised branch it
                ' is the employee returned by LogInauthen.
                Order_Bill_Cancel.empid = UserDetail(0)
                Order_Bill_Cancel.Show()
                Me.Close()
                ' Show is not modal and returns at once, so FlagClose is read as it stands
                ' immediately after the cancel form opens. When it is set, the table is released
                ' by tb_name and the table list is shown.
                If Order_Bill_Cancel.FlagClose = True Then
                    ObjAcc.close_table(tb_name)
                    frm_dev_list.Show()
                End If
            Else
                If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกบิลกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    LogInauthen.type = "cancel bill"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ยกเลิกบิล"
                    LogInauthen.ShowDialog()
                    If LogInauthen.PasswordTextBox.Text <> "" Then
                        Order_Bill_Cancel.tbname = Me.t_name
                        Order_Bill_Cancel.lot = Me.lotid
                        Order_Bill_Cancel.empid = LogInauthen.UserAuthen(0)
                        Order_Bill_Cancel.Show()
                        Me.Close()
                        If Order_Bill_Cancel.FlagClose = True Then
                            ObjAcc.close_table(tb_name)
                            frm_dev_list.Show()
                        End If
                    End If
                End If
            End If
        Else
            MsgBox("ไม่พบรายการทีจะยกเลิกบิลได้")
        End If


    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim sql As String

        ' Selects the open, unpaid bills for this table and lot; only the row count decides
        ' whether payment can start.
        sql = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" & Replace(t_name, "'", "''") & "' and billtbllot = " & lotid
        Dim dt_Bill As DataTable
        dt_Bill = ObjAcc.GetDataTable(sql, "bill")
        If dt_Bill.Rows.Count > 0 Then
            If CheckRole("get money", False) Then
                ' Cashier variant by resolution, tested in order: 1600x900, then width at least
                ' 1280 with height above 800, then exactly 1280x800, then width under 1024 or
                ' height up to 800, otherwise the default. For example, 1366x768 falls through to
                ' Casheir1, while 1152x864 reaches the final Else and gets Casheir.
                If screenWidth = 1600 AndAlso screenHeight = 900 Then
                    Casheir1600.tb_name = t_name
                    Casheir1600.lot = lotid
                    Casheir1600.empid = UserDetail(0)
                    Casheir1600.Show()
                    Me.Close()
                    If Casheir1600.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        frm_dev_list.Show()
                    End If
                ElseIf screenWidth >= 1280 AndAlso screenHeight > 800 Then
                    Casheir.tb_name = t_name
                    Casheir.lot = lotid
                    Casheir.empid = UserDetail(0)
                    Casheir.Show()
                    Me.Close()
                    If Casheir.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        frm_dev_list.Show()
                    End If
                ElseIf screenWidth = 1280 AndAlso screenHeight = 800 Then
                    Casheir800.tb_name = t_name
                    Casheir800.lot = lotid
                    Casheir800.empid = UserDetail(0)
                    Casheir800.Show()
                    Me.Close()
                    If Casheir800.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        frm_dev_list.Show()
                    End If
                ElseIf screenWidth < 1024 OrElse screenHeight <= 800 Then
                    Casheir1.tb_name = t_name
                    Casheir1.lot = lotid
                    Casheir1.empid = UserDetail(0)
                    Casheir1.Show()
                    Me.Close()
                    If Casheir1.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        frm_dev_list.Show()
                    End If
                Else
                    Casheir.tb_name = t_name
                    Casheir.lot = lotid
                    Casheir.empid = UserDetail(0)
                    Casheir.Show()
                    Me.Close()
                    If Casheir.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        frm_dev_list.Show()
                    End If
                End If
            Else
                If MsgBox("พนักงานไม่มีสิทธิ์์รับชำระกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    LogInauthen.type = "get money"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์รับชำระ"
                    LogInauthen.ShowDialog()
                    If LogInauthen.PasswordTextBox.Text <> "" Then
                        ' In the authorised branch the 1600x900 case is not tested first, so that
                        ' screen matches this condition and gets Casheir.
                        If screenWidth >= 1280 AndAlso screenHeight > 800 Then
                            Casheir.tb_name = t_name
                            Casheir.lot = lotid
                            Casheir.empid = LogInauthen.UserAuthen(0)
                            Casheir.Show()
                            Me.Close()
                            If Casheir.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                frm_dev_list.Show()
                            End If
                        ElseIf screenWidth = 1280 AndAlso screenHeight = 800 Then
                            Casheir800.tb_name = t_name
                            Casheir800.lot = lotid
                            Casheir800.empid = LogInauthen.UserAuthen(0)
                            Casheir800.Show()
                            Me.Close()
                            If Casheir800.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                frm_dev_list.Show()
                            End If
                        ElseIf screenWidth < 1024 OrElse screenHeight <= 800 Then
                            Casheir1.tb_name = t_name
                            Casheir1.lot = lotid
                            Casheir1.empid = LogInauthen.UserAuthen(0)
                            Casheir1.Show()
                            Me.Close()
                            If Casheir1.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                frm_dev_list.Show()
                            End If
                        Else
                            Casheir.tb_name = t_name
                            Casheir.lot = lotid
                            Casheir.empid = LogInauthen.UserAuthen(0)
                            Casheir.Show()
                            Me.Close()
                            If Casheir.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                frm_dev_list.Show()
                            End If
                        End If
                    End If
                End If
            End If
        Else
            MsgBox("ไม่พบรายการรอเก็บเงิน")
        End If

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If DataGridView1.SelectedCells.Count = 0 Then
            Exit Sub
        End If

        Try

            ' Status and order id are read from the row of the first selected cell. With an empty
            ' grid, this indexing throws the out-of-range error handled in Catch.
            Dim selectstatus As String = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Value
            Dim selectid As Integer = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_ordid").Value
            Dim sql As String
            ' Lines that still have this status have never been sent to the kitchen, so the user
            ' is directed to the normal kitchen-print button.
            If selectstatus = "ปกติ" Then
                MsgBox("กรุณาใช้ปุ่มพิมพ์ครัวแทน เนื่องจากเป็นการสั่งพิมพ์ครัวครั้งที่ 1")

            ElseIf selectstatus = "ครัว" Or selectstatus = "ส่ง" Then
                If CheckRole("re-print ticket", False) = True Then
                    Reason.group = "พิมพ์ซ้ำ"
                    Reason.ShowDialog()
                    ' An empty reason aborts the reprint. Otherwise the reason is saved on the
                    ' order line before the ticket is generated.
                    If Reason.TextBox1.Text <> "" Then
                        sql = "update ordtrans set ordreprintreason = '" & Replace(Reason.TextBox1.Text, "'", "''") & "' where ordid = " & selectid & " "
                        ObjAcc.ExecNonquery(sql)
                        MsgBox("พิมพ์รายการเข้าครัวเรียบร้อย")

                        ' The ticket heading prefix follows ShareValue.Ticket_language: "T"
                        ' selects the Thai text, and any other value selects "Re-Print ".
                        Prapare_data.gendata(selectid, IIf(ShareValue.Ticket_language = "T", "ย้ำรายการ ", "Re-Print "), "ครัว','ส่ง", 0, "", "", 1, ShareValue.Ticket_language, selectid)
                    End If
                    ' Reason is a shared form instance whose text survives between showings, so it
                    ' is cleared after each use, whether or not anything was printed.
                    Reason.TextBox1.Text = ""

                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์สั่งพิมพ์ครัวซ้ำ" & vbCrLf & "กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

                        LogInauthen.type = "re-print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์สั่งพิมพ์ครัวซ้ำ"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "พิมพ์ซ้ำ"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then
                                sql = "update ordtrans set ordreprintreason = '" & Replace(Reason.TextBox1.Text, "'", "''") & "' where ordid = " & selectid & " "
                                ObjAcc.ExecNonquery(sql)
                                MsgBox("พิมพ์รายการเข้าครัวเรียบร้อย")

                                Prapare_data.gendata(selectid, IIf(ShareValue.Ticket_language = "T", "ย้ำรายการ ", "Re-Print "), "ครัว','ส่ง", 0, "", "", 1, ShareValue.Ticket_language, selectid)

                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If
                End If
            ElseIf selectstatus = "บิล" OrElse selectstatus = "ยกเลิก" Then
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถสั่งพิมพ์ครัวซ้ำได้")
            End If
        Catch ex As Exception
            ' Recognises the empty-grid case by the text of the out-of-range exception message.
            ' Any other error is shown as-is.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MsgBox(ex.Message)
            End If

            Exit Sub
        End Try
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        EmpList.StartPosition = FormStartPosition.CenterScreen
        ' The employee list is modal, and the title is reset with tb_name after it closes.
        EmpList.ShowDialog()
        Me.Text = "Order ของโต๊ะ :" & tb_name
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim sql As String = ""
        ' Calculator is a shared instance, so its type is set before showing and cleared at the
        ' end, keeping this mode from reaching other callers.
        Calculator.type = "123"
        Calculator.ShowDialog()
        ' A zero entry leaves the customer count unchanged.
        If Calculator.TextBox1.Text <> 0 Then
            Dim custNum As Decimal = CDec(Calculator.TextBox1.Text)
            ' The number is formatted with the invariant culture so the decimal separator is
            ' always '.' in the SQL. The WHERE clause rebuilds name or name_lot and matches it to
            ' tb_name, updating only rows whose Status is 'Open'.
            sql = "update tbCustNum set NumberofCust= " & custNum.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END = '" & Replace(tb_name, "'", "''") & "' and Status =  'Open'"
            If ObjAcc.ExecNonquery(sql) = True Then
                MessageBox.Show("บักทึกข้อมูลเรียบร้อย!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Calculator.type = ""
    End Sub

End Class
