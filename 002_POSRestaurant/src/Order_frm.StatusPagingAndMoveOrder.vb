Imports System.Data.SqlClient
Imports POS_Restaurant.Prepare_data


Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels order oid by writing the status 'ยกเลิก', the cancel date, the reason from the
    ''' shared Reason dialog and the current user's name from UserDetail(0). It then gathers the
    ''' table keys linked to this table by bill merging. When the form caption shows a merged bill
    ''' and none of those tables has an open order left, it offers to dissolve the merge.
    ''' </summary>
    Private Sub update_status(ByVal oid As Integer)

        ' This check runs before the status update below, so last_record sees the order as it was
        ' before it was cancelled.
        If ObjAcc.last_record(oid, tb_name) = True Then DelDataIntblCust()
        ' The reason text has its single quotes doubled so it stays inside its SQL literal, like
        ' QuoteSql does for the user name.
        ObjAcc.ExecNonquery("update ordtrans set ordstat = 'ยกเลิก' , ordccldate = '" & ObjGen.ChgDate(Now, 0) & "' ,ordcancreason ='" & Reason.TextBox1.Text.Replace("'", "''") & "'," & " ordcclnam = " & QuoteSql(UserDetail(0)) & " where ordid = " & oid)

        '--------KITCHEN-------------
        If Show_Kitchen = "Y" Then
            If Show_Kitchen = "Y" Then
                ' Kitchen status rows for the order are removed only when the kitchen display is
                ' on.
                ObjAcc.ExecNonquery("delete from kitstat where kstordid = " & oid)
            End If
        End If

        Dim sql As String = ""
        Dim cur_tbname As String = ""
        Dim da As New DataTable
        Dim i As Integer
        ' cur_tbname becomes a comma-separated list of quoted table keys, where a key is the table
        ' number alone or number_lot when the lot is non-zero. For example, table 5 lot 2 gives
        ' '5_2'. With no parent table set, this table is treated as a parent, and its active
        ' ('A','H') child links are read.
        If parant_table = "" Then
            sql = "select tableno_child,tablelot_child from IncludeBill where  tableno_parent=" & QuoteSql(t_name) & " and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> " & QuoteSql(t_name) & " or tablelot_child <> " & lotid & ")"
            da = ObjAcc.GetDataTable(sql, "")
            If da.Rows.Count > 0 Then
                For i = 0 To da.Rows.Count - 1
                    If i = 0 Then
                        ' The first entry is this table keyed by parent_lot, followed by each
                        ' child; later rows only append children.
                        cur_tbname = QuoteSql(IIf(parent_lot = 0, t_name, t_name & "_" & parent_lot)) & "," & _
                        QuoteSql(IIf(da.Rows(i).Item("tablelot_child") = 0, da.Rows(i).Item("tableno_child"), da.Rows(i).Item("tableno_child") & "_" & da.Rows(i).Item("tablelot_child")))
                    Else
                        cur_tbname = cur_tbname & "," & QuoteSql(IIf(da.Rows(i).Item("tablelot_child") = 0, da.Rows(i).Item("tableno_child"), da.Rows(i).Item("tableno_child") & "_" & da.Rows(i).Item("tablelot_child")))
                    End If
                Next
            Else
                ' With no active children, only this table's own key is used.
                cur_tbname = QuoteSql(IIf(lotid = 0, t_name, t_name & "_" & lotid))
            End If
        Else
            ' This table is a child, so only the first active parent row returned is added after
            ' its own key.
            sql = "select tableno_parent,tablelot_parent from IncludeBill where  tableno_child=" & QuoteSql(t_name) & " and tablelot_child = " & lotid & " and status in ('A','H') "
            da = ObjAcc.GetDataTable(sql, "")
            If da.Rows.Count > 0 Then
                cur_tbname = QuoteSql(IIf(lotid = 0, t_name, t_name & "_" & lotid)) & _
                        "," & QuoteSql(IIf(da.Rows(0).Item("tablelot_parent") = 0, da.Rows(0).Item("tableno_parent"), da.Rows(0).Item("tableno_parent") & "_" & da.Rows(0).Item("tablelot_parent")))
            Else
                cur_tbname = QuoteSql(IIf(lotid = 0, t_name, t_name & "_" & lotid))
            End If
        End If
        ' IndexOf must be greater than 1, so the text only counts when it starts at index 2 or
        ' later in the caption.
        If Text.IndexOf("รวมบิล") > 1 Then
            Dim str_sql As String
            Dim rc As Integer = 0
            ' The CASE builds keys in the same number_lot form as cur_tbname so the IN list
            ' matches. For example, ordtableno 5 with ordlot 2 gives '5_2'. Orders that are
            ' neither paid nor cancelled are counted.
            str_sql = "select count(*) from ordtrans where CASE WHEN  ordlot>0 THEN cast(ordtableno as varchar)+ '_'+ cast(ordlot as varchar) ELSE ordtableno END in (" & cur_tbname & ") and ordstat not in('จ่าย','ยกเลิก')"
            rc = 0
            rc = ObjAcc.ExecScalar(str_sql)
            ' While any linked table still has an open order, the merge is left in place.
            If rc > 0 Then
                Exit Sub
            Else
                If MessageBox.Show("คุณต้องการยกเลิกการรวมบิลด้วยหรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Dim str_sql2 As String = ""
                    ' Links are closed with status 'C' in both directions: first where this table
                    ' is the child, then where it is the parent.
                    str_sql2 = "Update IncludeBill set status = 'C' where  tableno_child=" & QuoteSql(t_name) & " and tablelot_child = " & lotid & " and status in ('A','H') "
                    ObjAcc.ExecNonquery(str_sql2)
                    Dim str_sql3 As String = ""
                    str_sql3 = "Update IncludeBill set status = 'C' where  tableno_parent=" & QuoteSql(t_name) & " and tablelot_parent = " & lotid & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(str_sql3)
                    ' After dissolving, the form closes, the table is released by close_table and
                    ' the table plan is shown.
                    Me.Close()
                    ObjAcc.close_table(tb_name)
                    Table_frm.Show()
                End If
            End If
        End If


    End Sub
    Private Sub b_Lnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lnext.Click
        BindFoodList("Next")
    End Sub
    Private Sub b_Lback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lback.Click
        BindFoodList("Back")
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' Without the role, the staff member is asked to have an authorised user log in.
        ' ClearOrder runs only if LogInauthen's password box is non-empty after the dialog closes.
        If CheckRole("clear order", False) = True Then
            ClearOrder()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์ล้าง Orderกรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "clear order"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ล้าง Order"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    ClearOrder()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Wraps the value in single quotes and doubles any quote inside it, so O'Neil becomes
    ''' 'O''Neil'. Convert.ToString turns Nothing and DBNull into an empty string, giving ''.
    ''' </summary>
    Private Function QuoteSql(ByVal value As Object) As String
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Returns True when some order billed to this table under a different lot is still in status
    ''' 'ปกติ', 'ครัว' or 'ส่ง'. MoveOrder uses this to decide whether the grid's only row may leave
    ''' the table.
    ''' </summary>
    Function CheckOrderAllTable(ByVal table As String, ByVal Lot As Integer) As Boolean
        Dim sql As String = "select * from ordtrans   where (( ordbillto = " & QuoteSql(table) & " and ordbillto_lotid <> " & Lot & " )) and ordstat in ('ปกติ','ครัว','ส่ง') "
        Dim dt As DataTable = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Moves the selected grid row to a table picked in Table_List, either whole through the
    ''' overload below or split with SpiltOrder. k_status comes from the g_stat cell's Tag, not its
    ''' text. Every completed branch calls gendata to produce a kitchen move ticket that names the
    ''' target key.
    ''' </summary>
    Sub MoveOrder(ByVal sts As String, ByVal reason As String)
        Dim ordid As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value
        Dim qty As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value
        Dim oldqty As Integer = qty
        Dim k_status As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag
        Dim newID As Integer
        Table_List.Text = "รายชื่อโต๊ะที่สามารถย้ายไปได้ (เป็นโต๊ะที่มีการรับ Order แล้วเท่านั้น)"
        Table_List.cur_tbname = t_name
        Table_List.cur_lotid = lotid
        Table_List.check_module = "move"
        Table_List.ShowDialog()
        ' An empty table name together with lot 0 is taken to mean the picker was dismissed.
        If Table_List.tbname = "" And Table_List.lotid = 0 Then Exit Sub

        ' And binds tighter than Or, so this reads k_status = "Y" Or (qty = 1 And k_status = "N").
        ' The last row may leave only if CheckOrderAllTable finds other open orders billed to this
        ' table.
        If k_status = "Y" Or qty = 1 And k_status = "N" Then
            If DataGridView1.Rows.Count = 1 Then
                If Not CheckOrderAllTable(t_name, lotid) Then
                    MessageBox.Show("รายการสุดท้ายไม่สามารถย้ายรายการไปโต๊ะอื่นได้" & vbCrLf & "ขอให้ใช้ฟังก์ชั่นย้ายโต๊ะ ในหน้าแผนผังโต๊ะ เพื่อจะได้ Clear สถานะโต๊ะเป็นโต๊ะว่าง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If


        End If

        ' With one row whose quantity is above 1 and not yet sent, at most qty − 1 may move, so at
        ' least one stays. For example, a quantity of 4 gives a maximum of 3.
        If qty > 1 AndAlso k_status = "N" AndAlso DataGridView1.Rows.Count = 1 Then
            Order_QTY.Max = qty - 1
            Order_QTY.ShowDialog()
            If Order_QTY.selQTY <> 0 Then
                ' For example, qty 4 with 4 selected would leave 0 and is refused.
                If qty - Order_QTY.selQTY < 1 Then
                    MessageBox.Show("จำนวนรายการที่จะย้ายไปทำให้จำนวนปัจจุบันเหลือน้อยกว่า 1 ไม่สามารถย้ายได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If

                ' The moved portion becomes a new order. newID is then registered with the kitchen
                ' as new, UpdateFood gets the negated count, and the original's kitchen row is set
                ' to oldqty minus the moved count (4 − 3 = 1).
                ObjAcc.SpiltOrder(newID, ordid, t_name, Table_List.tbname, Table_List.lotid, Order_QTY.selQTY, sts)
                ObjAcc.manage_kit(newID, "new", 0, "", 0)
                UpdateFood(-Order_QTY.selQTY, "Add", ordid)
                ObjAcc.manage_kit(ordid, "update", oldqty - Order_QTY.selQTY, "", 0)

                Prapare_data.gendata(newID, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, ordid)
                BindOrder("Load", page_ord)


            End If

        Else
            ' An order of one item, or one already marked "Y", moves whole when other rows remain.
            ' Its ticket is sent with quantity 0.
            If (qty = 1 OrElse k_status = "Y") AndAlso DataGridView1.Rows.Count > 1 Then
                Call MoveOrder(ordid, Table_List.tbname, Table_List.lotid, reason)
                Prapare_data.gendata(ordid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", 0, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, ordid)

            Else
                ' With other rows present, up to the full quantity may be chosen. Choosing all of
                ' it moves the order whole, and any smaller choice splits it as above.
                If qty > 1 AndAlso k_status <> "Y" AndAlso DataGridView1.Rows.Count > 1 Then
                    Order_QTY.StartPosition = FormStartPosition.CenterParent
                    Order_QTY.Max = qty
                    Order_QTY.ShowDialog()
                    If Order_QTY.selQTY <> 0 Then
                        If Order_QTY.selQTY = qty Then
                            Call MoveOrder(ordid, Table_List.tbname, Table_List.lotid, reason)
                            Prapare_data.gendata(ordid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, ordid)
                        Else
                            ObjAcc.SpiltOrder(newID, ordid, t_name, Table_List.tbname, Table_List.lotid, Order_QTY.selQTY, sts)
                            ObjAcc.manage_kit(newID, "new", 0, "", 0)
                            UpdateFood(-Order_QTY.selQTY, "Add", ordid)
                            ObjAcc.manage_kit(ordid, "update", oldqty - Order_QTY.selQTY, "", 0)
                            Prapare_data.gendata(newID, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, ordid)
                            BindOrder("Load", page_ord)
                        End If
                    End If
                Else
                    ' Only a single-row, one-item, unsent order reaches this point, after
                    ' CheckOrderAllTable allowed it above.
                    If qty = 1 And k_status = "N" Then
                        Call MoveOrder(ordid, Table_List.tbname, Table_List.lotid, reason)
                        Prapare_data.gendata(ordid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", 0, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, ordid)

                    End If
                End If

            End If
        End If
    End Sub

    Private Sub create_thread(ByVal old_id As Integer, ByVal move_oid As Integer, ByVal reason As String, ByVal status_k As String, ByVal qty_k As Integer, ByVal tablename_k As String)

    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click


        If DataGridView1.SelectedCells.Count = 0 Then Exit Sub
        Try
            ' The g_stat cell's text is read here, while MoveOrder reads its Tag. Rows in status
            ' 'บิล' or 'ยกเลิก' cannot be moved.
            Dim k_status As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
            If k_status <> "บิล" And k_status <> "ยกเลิก" Then

                If CheckRole("move order record", False) = True Then
                    Reason.group = "ย้ายโต๊ะ"
                    Reason.ShowDialog()
                    If Reason.TextBox1.Text <> "" Then
                        MoveOrder(k_status, Reason.TextBox1.Text)
                    End If
                    ' Reason is a shared form instance, so its text is cleared to stop it carrying
                    ' into the next use, including update_status, which reads the same box.
                    Reason.TextBox1.Text = ""
                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์ย้ายรายการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "move order record"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ย้ายรายการอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "ย้ายโต๊ะ"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then
                                MoveOrder(k_status, Reason.TextBox1.Text)
                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If

                End If


            Else
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถย้ายรายการไปโต๊ะอื่นได้")

            End If
        Catch ex As Exception
            ' An out-of-range index, matched by its message text, is shown as "no order taken
            ' yet". Any other error, including the failure thrown by the overload below, shows its
            ' own message.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Moves the whole order to table tbname with lot lot. On success it rebinds the grid and
    ''' updates the order's kitchen row with the new table and lot. On failure it throws, and the
    ''' caller's Try reports the error.
    ''' </summary>
    Sub MoveOrder(ByVal ordid As Integer, ByVal tbname As String, ByVal lot As Integer, ByVal reason As String)
        If ObjAcc.MoveOrder(ordid, tbname, lot, reason) Then
            BindOrder("Load", page_ord)
            ObjAcc.manage_kit(ordid, "update2", 0, tbname, lot)
        Else
            Throw New Exception("ย้ายรายการไม่สำเร็จ")
        End If

    End Sub

End Class
