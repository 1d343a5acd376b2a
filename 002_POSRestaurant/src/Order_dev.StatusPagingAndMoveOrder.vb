Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports POS_Restaurant.Manage

Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels order line oid, then checks whether the merged bill this table belongs to still has
    ''' open orders and, if none remain, offers to end the merge. The table and lot come from the
    ''' form's t_name and lotid, and the reason from Reason.TextBox1, so that dialog must be filled
    ''' before this runs.
    ''' </summary>
    Private Sub update_status(ByVal oid As Integer)
        Dim include_tableparent As Boolean
        Dim cnt As Integer
        ' ObjAcc.last_record decides whether this order is the table's last record; only then is
        ' the customer logging data cleared through DelDataIntblCust.
        include_tableparent = ObjAcc.last_record(oid, tb_name)

        If include_tableparent Then 'clear datalogging
            Call DelDataIntblCust()
        End If

        'update orderstatus in ordtrans
        ObjAcc.ExecNonquery("update ordtrans set ordstat = 'ยกเลิก' , ordccldate = '" & ObjGen.ChgDate(CStr(Now), 0) & "' ,ordcancreason ='" & Replace(Reason.TextBox1.Text, "'", "''") & "'," & " ordcclnam = '" & Replace(UserDetail(0), "'", "''") & "' where ordid = " & oid)
        ' The update above marks the line cancelled ('ยกเลิก'), stamps the cancel date, the reason
        ' typed into the shared Reason dialog and the current user name, and doubles single quotes
        ' in both texts so they stay literal. With the kitchen display on, the order's kitchen
        ' status rows are deleted as well.
        If Show_Kitchen = "Y" Then
            If Show_Kitchen = "Y" Then
                ObjAcc.ExecNonquery("delete from kitstat where kstordid = " & oid)
            End If

        End If
        ' join_tb becomes a comma-separated list of quoted table keys, each the table name, or
        ' name_lot when the lot is nonzero, which is the same form the count query's CASE builds
        ' from ordtrans.
        Dim join_tb As String
        Dim join_tbName As String
        join_tbName = ""
        join_tb = ""

        Dim all_Tbcus1 As New DataTable
        Dim keys As Integer

        ' When parant_table is empty, t_name is looked up as the parent in IncludeBill and its
        ' other tables are collected; otherwise it is looked up as the child and its parent is
        ' added. Status A or H marks the link rows that are still in force.
        If parant_table = "" Then 'child
            ' The last condition drops the row that links the table to itself.
            join_tbName = "select tableno_child,tablelot_child from IncludeBill where  tableno_parent='" & Replace(t_name, "'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & Replace(t_name, "'", "''") & "' or tablelot_child <> " & lotid & ")"
            all_Tbcus1 = ObjAcc.GetDataTable(join_tbName, "")
            If all_Tbcus1.Rows.Count > 0 Then
                For keys = 0 To all_Tbcus1.Rows.Count - 1

                    ' Worked example: t_name "A3", parent_lot 0 and child rows (B1, 2) and (C4, 0)
                    ' give 'A3','B1_2','C4'. The first entry uses parent_lot, while the fallback
                    ' without partners below uses lotid.
                    If keys = 0 Then
                        join_tb = "'" & Replace(IIf(parent_lot = 0, t_name, t_name & "_" & parent_lot), "'", "''") & "','" & Replace(IIf(all_Tbcus1.Rows(keys)("tablelot_child") = 0, all_Tbcus1.Rows(keys)("tableno_child"), all_Tbcus1.Rows(keys)("tableno_child") & "_" & all_Tbcus1.Rows(keys)("tablelot_child")), "'", "''") & "'"
                    Else
                        join_tb = join_tb & ",'" & Replace(IIf(all_Tbcus1.Rows(keys)("tablelot_child") = 0, all_Tbcus1.Rows(keys)("tableno_child"), all_Tbcus1.Rows(keys)("tableno_child") & "_" & all_Tbcus1.Rows(keys)("tablelot_child")), "'", "''") & "'"
                    End If

                Next

            Else
                ' With no merged partners the list holds only this table's own key.
                join_tb = "'" & Replace(IIf(lotid = 0, t_name, t_name & "_" & lotid), "'", "''") & "'"
            End If
        Else 'parant
            join_tbName = "select tableno_parent,tablelot_parent from IncludeBill where  tableno_child='" & Replace(t_name, "'", "''") & "' and tablelot_child = " & lotid & " and status in ('A','H') "
            all_Tbcus1 = ObjAcc.GetDataTable(join_tbName, "")
            If all_Tbcus1.Rows.Count > 0 Then

                ' Only the first parent row is used; the list pairs this table's key with its
                ' parent's, e.g. 'B1_2','A3'.
                join_tb = "'" & Replace(IIf(lotid = 0, t_name, t_name & "_" & lotid), "'", "''") & "'" & ",'" & Replace(IIf(all_Tbcus1.Rows(0)("tablelot_parent") = 0, all_Tbcus1.Rows(0)("tableno_parent"), all_Tbcus1.Rows(0)("tableno_parent") & "_" & all_Tbcus1.Rows(0)("tablelot_parent")), "'", "''") & "'"

            Else
                join_tb = "'" & Replace(IIf(lotid = 0, t_name, t_name & "_" & lotid), "'", "''") & "'"
            End If
        End If

        ' The open-order check runs only when the form title contains the merged-bill text at
        ' index 2 or later.
        If Me.Text.IndexOf("รวมบิล") > 1 Then
            Dim sql As String
            ' Counts orders on any listed table that are neither paid ('จ่าย') nor cancelled; the
            ' CASE rebuilds each row's key as ordtableno or ordtableno_ordlot so it can be
            ' compared with join_tb.
            sql = "select count(*) from ordtrans where CASE WHEN  ordlot>0 THEN cast(ordtableno as varchar)+ '_'+ cast(ordlot as varchar) ELSE ordtableno END in (" & join_tb & ") and ordstat not in('จ่าย','ยกเลิก')"
            cnt = 0

            cnt = ObjAcc.ExecScalar(sql)

            ' Any open order leaves the merge untouched; only a count of zero leads to the prompt.
            If cnt > 0 Then
            Else
                If (MessageBox.Show("คุณต้องการยกเลิกการรวมบิลด้วยหรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes) Then
                    'child
                    Dim strsql As String
                    strsql = ""
                    ' Ending the merge sets status 'C' on the active IncludeBill rows both where
                    ' this table is the child and where it is the parent, so the link ends in both
                    ' directions.
                    strsql = "Update IncludeBill set status = 'C' where  tableno_child='" & Replace(t_name, "'", "''") & "' and tablelot_child = " & lotid & " and status in ('A','H') "
                    ObjAcc.ExecNonquery(strsql)

                    Dim strsql2 As String
                    strsql2 = ""

                    strsql2 = "Update IncludeBill set status = 'C' where  tableno_parent='" & Replace(t_name, "'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strsql2)
                    ' After the merge ends, the form closes, the table is released through
                    ' close_table and the list form is shown again.
                    Me.Close()
                    ObjAcc.close_table(tb_name)

                    Call frm_dev_list.Show()


                End If

            End If

        End If



    End Sub

    ''' <summary>
    ''' The paging buttons only pass a direction to BindFoodList.
    ''' </summary>
    Private Sub b_Lnext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_Lnext.Click
        BindFoodList("Next")
    End Sub

    Private Sub b_Lback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_Lback.Click
        BindFoodList("Back")
    End Sub

    Private Sub Button10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click
        ' Clearing needs the clear order role. Without it, an authorised employee can log in
        ' through LogInauthen, and a non-empty password field after that dialog lets ClearOrder
        ' run.
        If CheckRole("clear order", False) Then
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
    ''' Returns True when any order in status normal, kitchen or sent is billed to this table name
    ''' under a lot other than Lot. MoveOrder uses the result to tell whether the table still has
    ''' other open orders.
    ''' </summary>
    Public Function CheckOrderAllTable(ByVal table As String, ByVal Lot As Integer) As Boolean
        Dim sql As String
        sql = "select * from ordtrans   where (( ordbillto = '" & Replace(table, "'", "''") & "' and ordbillto_lotid <> " & Lot & " )) and ordstat in ('ปกติ','ครัว','ส่ง') "
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Moves the selected grid line to a table picked in Table_List, either whole or split by
    ''' quantity. res, read from the status cell's Tag, is "Y" or "N". Together with the quantity
    ''' and the grid's row count it picks one of the branches below.
    ''' </summary>
    Public Sub MoveOrder(ByVal sts As String, ByVal reason As String)
        Dim oid, qty, cur_qty As Integer
        Dim res As String
        Dim new_ord_id As Integer
        oid = CInt(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value)
        qty = CInt(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value)
        cur_qty = qty
        res = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag

        Table_List.Text = "รายชื่อโต๊ะที่สามารถย้ายไปได้ (เป็นโต๊ะที่มีการรับ Order แล้วเท่านั้น)"

        Table_List.cur_tbname = t_name
        Table_List.cur_lotid = lotid

        Table_List.check_module = "move"
        Table_List.ShowDialog()

        ' An empty table name with lot 0 means the picker closed without a choice.
        If Table_List.tbname = "" And Table_List.lotid = 0 Then
            Return
        End If

        ' Refuses to move the only line when all of it would leave and the table has no other open
        ' orders. The message sends the user to the table layout to move the whole table instead.
        If (res = "Y" Or (qty = 1 And res = "N")) And (DataGridView1.Rows.Count = 1) AndAlso (CheckOrderAllTable(t_name, lotid) = False) Then
            MessageBox.Show("รายการสุดท้ายไม่สามารถย้ายรายการไปโต๊ะอื่นได้" & vbCrLf & "ขอให้ใช้ฟังก์ชั่นย้ายโต๊ะ ในหน้าแผนผังโต๊ะ เพื่อจะได้ Clear สถานะโต๊ะเป็นโต๊ะว่าง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf qty > 1 And res = "N" And DataGridView1.Rows.Count = 1 Then    'qty>1 แล้วมีสถานะ "ส่ง" ให้เข้าเลือกรายการ qty ใน f_qty
            ' With a single row, at most qty - 1 may be moved, e.g. qty 4 allows 1 to 3, so at
            ' least one unit stays on this table.
            Order_QTY.Max = qty - 1
            Order_QTY.ShowDialog()
            If Order_QTY.selQTY <> 0 Then
                ' Blocks a chosen quantity that would leave fewer than one unit on the line.
                If qty - Order_QTY.selQTY < 1 Then

                    MessageBox.Show("จำนวนรายการที่จะย้ายไปทำให้จำนวนปัจจุบันเหลือน้อยกว่า 1 ไม่สามารถย้ายได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Exit Sub


                End If

                ' Split: SpiltOrder creates the new line on the target table and a kitchen entry
                ' is made for it. The original line is adjusted by the negative moved count and
                ' its kitchen entry is set to the remainder, e.g. 5 minus 2 leaves 3.
                ObjAcc.SpiltOrder(new_ord_id, oid, t_name, Table_List.tbname, Table_List.lotid, Order_QTY.selQTY, sts)
                ObjAcc.manage_kit(new_ord_id, "new", 0, "", 0)
                UpdateFood(-(Order_QTY.selQTY), "Add", oid)
                ObjAcc.manage_kit(oid, "update", (cur_qty - Order_QTY.selQTY), "", 0)


                ' Queues a move ticket for the kitchen, headed in Thai or English by
                ' Ticket_language, naming the target as name or name_lot.
                Prapare_data.gendata(new_ord_id, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, oid)

                BindOrder("Load", page_ord)

            End If
            Exit Sub
        ElseIf (qty = 1 Or res = "Y") And DataGridView1.Rows.Count > 1 Then
            ' Moves the whole line when several rows exist and the line is a single unit or
            ' flagged "Y"; the ticket gets quantity 0.
            MoveOrder(oid, Table_List.tbname, Table_List.lotid, reason)

            Prapare_data.gendata(oid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", 0, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, oid)

        ElseIf qty > 1 And res <> "Y" And DataGridView1.Rows.Count > 1 Then
            Order_QTY.StartPosition = FormStartPosition.CenterParent
            ' Here the whole qty may be chosen. Choosing all of it becomes a whole-line move, and
            ' anything less becomes a split.
            Order_QTY.Max = qty
            Order_QTY.ShowDialog()
            If Order_QTY.selQTY <> 0 Then
                If Order_QTY.selQTY = qty Then


                    MoveOrder(oid, Table_List.tbname, Table_List.lotid, reason)

                    Prapare_data.gendata(oid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, oid)

                Else

                    ObjAcc.SpiltOrder(new_ord_id, oid, t_name, Table_List.tbname, Table_List.lotid, Order_QTY.selQTY, sts)
                    ObjAcc.manage_kit(new_ord_id, "new", 0, "", 0)
                    UpdateFood(-(Order_QTY.selQTY), "Add", oid)
                    ObjAcc.manage_kit(oid, "update", (cur_qty - Order_QTY.selQTY), "", 0)
                    Prapare_data.gendata(new_ord_id, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", Order_QTY.selQTY, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, oid)
                    BindOrder("Load", page_ord)

                End If


            End If
        ElseIf qty = 1 And res = "N" Then
            ' Reached with one row, qty 1 and "N" only when CheckOrderAllTable found other open
            ' orders, so the first branch did not block the move.
            MoveOrder(oid, Table_List.tbname, Table_List.lotid, reason)
            Prapare_data.gendata(oid, IIf(Ticket_language = "T", "ย้ายโต๊ะ", "Move"), "ครัว", 0, IIf(Table_List.lotid <> 0, Table_List.tbname & "_" & Table_List.lotid, Table_List.tbname), "", 1, Ticket_language, oid)


        End If

    End Sub
    Private Sub create_thread(ByVal old_id As Integer, ByVal move_oid As Integer, ByVal reason As String, ByVal status_k As String, ByVal qty_k As Integer, ByVal tablename_k As String)

    End Sub


    ''' <summary>
    ''' Starts the move flow for the selected line unless its status is billed ('บิล') or cancelled.
    ''' </summary>
    Private Sub Button14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button14.Click
        Dim status As String
        If DataGridView1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Try
            status = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value

            If status <> "บิล" And status <> "ยกเลิก" Then


                ' Needs the move order record role or an override login. A reason must be entered,
                ' and the box is emptied afterwards so the shared Reason dialog starts blank next
                ' time.
                If CheckRole("move order record", False) Then
                    Reason.group = "ย้ายโต๊ะ"
                    Reason.ShowDialog()
                    If Reason.TextBox1.Text <> "" Then
                        MoveOrder(status, Reason.TextBox1.Text)
                    End If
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
                                MoveOrder(status, Reason.TextBox1.Text)
                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If
                End If


            Else
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถย้ายรายการไปโต๊ะอื่นได้")

            End If

        Catch ex As Exception
            ' The text matches the framework's out-of-range index message, which is taken to mean
            ' the grid has no order lines. Other errors are shown as they are, including the
            ' failure thrown by MoveOrder.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Overload that moves a whole line through ObjAcc.MoveOrder, then reloads the grid at page_ord
    ''' and updates the kitchen entry to the new table and lot.
    ''' </summary>
    Public Sub MoveOrder(ByVal ordid As Integer, ByVal tbname As String, ByVal lot As Integer, ByVal reason As String)

        If ObjAcc.MoveOrder(ordid, tbname, lot, reason) Then
            BindOrder("Load", page_ord)
            ObjAcc.manage_kit(ordid, "update2", 0, tbname, lot)
        Else
            ' The thrown exception lets the calling handler show the failure.
            Throw New Exception("ย้ายรายการไม่สำเร็จ")
        End If


    End Sub


End Class
