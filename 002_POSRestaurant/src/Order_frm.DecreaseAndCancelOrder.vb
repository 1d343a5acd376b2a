' Lowers, edits or cancels the quantity of the order line selected in DataGridView1, choosing a
' path by the line's status cell value and that cell's Tag. Lines with status "ปกติ" are changed
' through UpdateFood or deleted from ordtrans_sp and ordtrans. Lines with status "ครัว" or "ส่ง"
' and Tag "N" need a reason from the Reason dialog, and each change also produces a cancel ticket
' through Prapare_data.gendata and a record through ObjAcc.NewOrder_ByOLDid_Cancel. Every action
' first asks ShareValue.CheckRole; when that fails, another user can authorise through
' LogInauthen. Button3 steps down by one, Button5 sets a typed quantity through Calculator and
' hands it to UpQTY or DownQTY, and Button4 cancels the whole line; each change ends with
' BindOrder("Load", page_ord).
Imports POS_Restaurant.Prepare_data
Imports POS_Restaurant.Manage
Imports System.Data.OleDb
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' qty means one of two things, depending on eventtype: with "123" it is the new target
    ''' quantity typed into Calculator (from Button5); otherwise it is the step -1 (from Button3),
    ''' used with UpdateFood "Add". Order id, status and tag all come from the row of the first
    ''' selected cell, so with no selection the index error is caught at the end.
    ''' </summary>
    Sub DownQTY(ByVal qty As Decimal, ByVal eventtype As String)
        Try
            Dim ordid As Integer
            ordid = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_ordid").Value
            Dim statord As String
            statord = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Value
            Dim ksttag As String
            ' ksttag is read from the status cell's Tag, not its Value; only "N" lets a "ครัว" or
            ' "ส่ง" line be reduced below.
            ksttag = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Tag
            ' AndAlso binds tighter than Or, so this reads (eventtype "123" and status "ปกติ") or
            ' (tag "N" and status "ปกติ"); a "ปกติ" line whose tag is not "N" gets through only
            ' from the calculator path.
            If eventtype = "123" AndAlso statord = "ปกติ" Or ksttag = "N" AndAlso statord = "ปกติ" Then
                If ShareValue.CheckRole("sub order qty before kit", False) = True Then
                    ' On the edit path the typed target goes to UpdateFood with "Edit", for
                    ' example 5 typed down to 3.
                    If eventtype = "123" Then
                        UpdateFood(qty, "Edit", ordid)
                    Else
                        ' A line at quantity 1 is removed instead of stepped down to 0: its rows
                        ' keyed by ordid are deleted from ordtrans_sp and ordtrans. last_record is
                        ' checked before those deletes run, and DelDataIntblCust runs only when it
                        ' returns True.
                        If DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value = 1 Then
                            If ObjAcc.last_record(ordid, tb_name) = True Then
                                Call DelDataIntblCust()
                            End If
                            ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                            ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                        Else
                            ' Here qty is -1, so UpdateFood "Add" steps the line down by one, for
                            ' example 3 to 2.
                            UpdateFood(qty, "Add", ordid)
                        End If
                    End If
                    ' Rebinding with page_ord after the change redraws the grid from the database.
                    Call BindOrder("Load", page_ord)
                Else
                    ' Without the role, the same steps run only after OK and a non-empty password
                    ' in LogInauthen; LogInauthen.type carries the role name being asked for. The
                    ' emptiness of PasswordTextBox is the only thing tested here.
                    If MsgBox("พนักงานไม่มีสิทธิ์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "sub order qty before kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            If eventtype = "123" Then
                                UpdateFood(qty, "Edit", ordid)
                            Else
                                If DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value = 1 Then
                                    If ObjAcc.last_record(ordid, tb_name) = True Then
                                        Call DelDataIntblCust()
                                    End If
                                    ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                                    ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                                Else
                                    UpdateFood(qty, "Add", ordid)
                                End If
                            End If
                            Call BindOrder("Load", page_ord)
                        End If
                    End If
                End If
            Else
                ' Only Tag "N" lines in "ครัว" or "ส่ง" reach this branch; anything else falls to
                ' the messages at the end.
                If ksttag = "N" AndAlso (statord = "ครัว" Or statord = "ส่ง") Then
                    If ShareValue.CheckRole("sub order qty at kit", True) = True Then
                        ' The reduction proceeds only when the Reason dialog leaves TextBox1
                        ' non-empty; the box is cleared afterwards so a later dialog closed
                        ' without input is not read as a reason.
                        Reason.group = "ลดจำนวนอาหาร"
                        Reason.ShowDialog()
                        If Reason.TextBox1.Text <> "" Then
                            If eventtype = "123" Then
                                ' remqty is the amount being removed: current 5 and target 3 give
                                ' 2. That 2 goes on the cancel ticket and into the cancel record
                                ' before UpdateFood stores the target 3. Being an Integer, a
                                ' fractional Decimal difference is rounded by the implicit
                                ' conversion.
                                Dim remqty As Integer
                                remqty = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value - qty
                                Dim lastid As Integer
                                ' The ticket label depends on Ticket_language: "T" gives the Thai
                                ' word, any other value gives "Cancel ".
                                Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", remqty, "", "", 1, ShareValue.Ticket_language, 0)
                                ObjAcc.NewOrder_ByOLDid_Cancel(lastid, ordid, remqty, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                UpdateFood(qty, "Edit", ordid)
                                ' kitstat is touched only while the line is still "ครัว" and
                                ' Show_Kitchen is "Y"; on this edit path kstqty is set to the new
                                ' target, for example 3.
                                If statord = "ครัว" Then
                                    If ShareValue.Show_Kitchen = "Y" Then
                                        ObjAcc.ExecNonquery("update kitstat set kstqty = " & qty & " where kstordid = " & ordid)
                                    End If

                                End If
                                Call BindOrder("Load", page_ord)
                            Else
                                ' At quantity 1 the kitchen line is not deleted: a cancel ticket
                                ' for 1 is printed and update_status(ordid) runs instead.
                                If DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value = 1 Then
                                    Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", 1, "", "", 1, ShareValue.Ticket_language, 0)
                                    If ObjAcc.last_record(ordid, tb_name) = True Then
                                        Call DelDataIntblCust()
                                    End If
                                    update_status(ordid)
                                    Call BindOrder("Load", page_ord)
                                Else
                                    ' qty is -1 here, so qty * -1 is 1: the cancel record and the
                                    ' ticket each count one, and kitstat loses exactly 1.
                                    UpdateFood(qty, "Add", ordid)
                                    Dim lastid As Integer
                                    ObjAcc.NewOrder_ByOLDid_Cancel(lastid, ordid, qty * -1, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                    Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", qty * -1, "", "", 1, ShareValue.Ticket_language, 0)
                                    If statord = "ครัว" Then
                                        If ShareValue.Show_Kitchen = "Y" Then
                                            ObjAcc.ExecNonquery("update kitstat set kstqty = kstqty - 1 where kstordid = " & ordid)
                                        End If
                                    End If
                                    Call BindOrder("Load", page_ord)
                                End If
                            End If
                        End If
                        ' The reset runs whether or not a reason was given, so the next Reason
                        ' dialog starts empty.
                        Reason.TextBox1.Text = ""
                    Else
                        ' Authorisation by another user, then the same kitchen steps as above; the
                        ' Reason group here is "ยกเลิกอาหาร" rather than "ลดจำนวนอาหาร".
                        If MsgBox("พนักงานไม่มีสิทธิ์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                            LogInauthen.type = "sub order qty at kit"
                            LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                            LogInauthen.ShowDialog()
                            If LogInauthen.PasswordTextBox.Text <> "" Then
                                Reason.group = "ยกเลิกอาหาร"
                                Reason.ShowDialog()
                                If Reason.TextBox1.Text <> "" Then
                                    If eventtype = "123" Then
                                        Dim remqty As Integer
                                        remqty = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value - qty
                                        Dim lastid As Integer
                                        Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", remqty, "", "", 1, ShareValue.Ticket_language, 0)
                                        ObjAcc.NewOrder_ByOLDid_Cancel(lastid, ordid, remqty, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                        UpdateFood(qty, "Edit", ordid)
                                        If statord = "ครัว" Then
                                            If ShareValue.Show_Kitchen = "Y" Then
                                                ObjAcc.ExecNonquery("update kitstat set kstqty = " & qty & " where kstordid = " & ordid)
                                            End If

                                        End If
                                        Call BindOrder("Load", page_ord)
                                    Else
                                        If DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value = 1 Then
                                            Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", 1, "", "", 1, ShareValue.Ticket_language, 0)
                                            If ObjAcc.last_record(ordid, tb_name) = True Then
                                                Call DelDataIntblCust()
                                            End If
                                            update_status(ordid)
                                            Call BindOrder("Load", page_ord)
                                        Else
                                            UpdateFood(qty, "Add", ordid)
                                            Dim lastid As Integer
                                            ObjAcc.NewOrder_ByOLDid_Cancel(lastid, ordid, qty * -1, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                            Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", qty * -1, "", "", 1, ShareValue.Ticket_language, 0)
                                            If statord = "ครัว" Then
                                                If ShareValue.Show_Kitchen = "Y" Then
                                                    ObjAcc.ExecNonquery("update kitstat set kstqty = kstqty - 1 where kstordid = " & ordid)
                                                End If
                                            End If
                                            Call BindOrder("Load", page_ord)
                                        End If
                                    End If
                                End If
                                Reason.TextBox1.Text = ""
                            End If
                        End If

                    End If
                Else
                    ' Lines with status "บิล" get the message to cancel the bill first. Every
                    ' other refused line, such as a Tag "Y" line, gets the general message, which
                    ' points weight-sold items to the cancel-item button.
                    If statord = "บิล" Then
                        MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้ หากยืนยันจะทำการแก้ไข ให้ยกเลิกบิลก่อน")
                    Else
                        MsgBox("อาหารไม่อยู่ในสถานะที่สามารถลดจำนวนได้" & vbCrLf & "ถ้าเป็นอาหารที่ขายตามน้ำหนักให้ใช้ปุ่มยกเลิกรายการแทน")
                    End If

                End If
            End If

        Catch ex As Exception
            ' The exception is matched by message text; the collection-index error raised when
            ' SelectedCells or Rows is indexed with nothing there is shown as a no-order-data
            ' notice, and any other error shows its own message.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when exactly one cell is selected; a selection of several cells does nothing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGridView1.SelectedCells.Count = 1 Then
            Call DownQTY(-1, "")
        End If

    End Sub

    ''' <summary>
    ''' Opens Calculator for a new quantity and compares it with the current one to decide between
    ''' raising and lowering.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DataGridView1.SelectedCells.Count = 0 Then Exit Sub
        Try
            Dim statord As String
            statord = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Value
            Dim ordid As Integer
            ordid = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_ordid").Value
            Dim ksttag As String
            ksttag = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Tag
            ' Calculator.type is "123" unless the tag is "Y". The reset at the end leaves the
            ' shared dialog at "" for other callers; an exception skips that reset.
            Calculator.type = ""
            If statord <> "บิล" Then
                Dim qty As Decimal
                ' qty holds the current quantity, used only for the comparison with the typed
                ' value.
                qty = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_qty").Value
                If ksttag = "Y" Then
                    Calculator.type = ""
                Else
                    Calculator.type = "123"
                End If
                Calculator.ShowDialog()
                ' The text is compared with numbers through implicit conversion, so non-numeric
                ' input throws and is caught below. "0" changes nothing, and a value equal to qty
                ' calls neither method. With current 4, typing 6 calls UpQTY(6, "123") and typing
                ' 2 calls DownQTY(2, "123"), which on a kitchen line cancels 2.
                If Calculator.TextBox1.Text <> 0 Then
                    If statord = "ปกติ" Then
                        If Calculator.TextBox1.Text > qty Then
                            UpQTY(Calculator.TextBox1.Text, "123")
                        ElseIf Calculator.TextBox1.Text < qty Then
                            DownQTY(Calculator.TextBox1.Text, "123")
                        End If
                    ElseIf (statord = "ครัว" OrElse statord = "ส่ง") AndAlso ksttag = "N" Then
                        If Calculator.TextBox1.Text > qty Then
                            UpQTY(Calculator.TextBox1.Text, "123")
                        ElseIf Calculator.TextBox1.Text < qty Then
                            DownQTY(Calculator.TextBox1.Text, "123")
                        End If
                    Else
                        MsgBox("อาหารไม่อยู่ในสถานะที่สามารถเพิ่มจำนวนได้")
                    End If
                End If

            Else
                ' Lines with status "บิล" are refused with the message asking for the bill to be
                ' cancelled first.
                If statord = "บิล" Then
                    MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้ หากยืนยันจะทำการแก้ไข ให้ยกเลิกบิลก่อน")
                Else

                    MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้")
                End If
            End If


            Calculator.type = ""
        Catch ex As Exception
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the whole selected line whatever its quantity; for a "ปกติ" line this means deleting
    ''' its rows.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            If DataGridView1.SelectedCells.Count = 0 Then Exit Sub

            Dim statord As String
            statord = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_stat").Value
            Dim ordid As Integer
            ordid = DataGridView1.Rows(DataGridView1.SelectedCells.Item(0).RowIndex).Cells("g_ordid").Value
            If statord = "ปกติ" Then
                If ShareValue.CheckRole("cancel order before kit", False) = True Then
                    ' When last_record returns True, DelDataIntblCust runs and page_ord goes back
                    ' to 0 before the rebind.
                    If ObjAcc.last_record(ordid, tb_name) = True Then
                        Call DelDataIntblCust()
                        page_ord = 0
                    End If
                    ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                    ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                    Call BindOrder("Load", page_ord)
                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกรายการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "cancel order before kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            If ObjAcc.last_record(ordid, tb_name) = True Then
                                Call DelDataIntblCust()
                            End If
                            ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                            ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                            Call BindOrder("Load", page_ord)
                        End If
                    End If
                End If
            ElseIf statord = "ครัว" OrElse statord = "ส่ง" Then
                ' A kitchen or sent line is not deleted: with a reason given, a cancel ticket with
                ' quantity 0 is printed and update_status(ordid) runs.
                If ShareValue.CheckRole("cancel order at kit", True) = True Then
                    Reason.group = "ยกเลิกอาหาร"
                    Reason.ShowDialog()
                    If Reason.TextBox1.Text <> "" Then
                        Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel"), "ครัว", 0, "", "", 1, ShareValue.Ticket_language, 0)
                        update_status(ordid)
                        Call BindOrder("Load", page_ord)
                    End If
                    Reason.TextBox1.Text = ""
                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกรายการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "cancel order at kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "ยกเลิกอาหาร"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then
                                Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel"), "ครัว", 0, "", "", 1, ShareValue.Ticket_language, 0)
                                update_status(ordid)
                                Call BindOrder("Load", page_ord)
                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If

                End If
            ElseIf statord = "บิล" OrElse statord = "ยกเลิก" Then
                ' Lines that are billed or already cancelled get this message; a status outside
                ' all the listed values does nothing.
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถยกเลิกได้ ถ้ารายการเป็นสีแดงและยืนยันจะทำการยกเลิกอาหาร ให้ยกเลิกบิลก่อน")
            End If
        Catch ex As Exception
            ' Same text-based handling of the empty-selection index error as in DownQTY.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub

End Class
