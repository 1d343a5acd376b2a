Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

#Region "   ลดจำนวน"
    ''' <summary>
    ''' Lowers the quantity of the order line in the selected grid row, and qty means one of two
    ''' things. With eventtype "123" (from Button5) it is the new total typed into the Calculator.
    ''' Otherwise it is -1 from Button3, a one-unit step. The line's status picks the path: "ปกติ"
    ''' needs the before-kitchen role; "ครัว" or "ส่ง" with tag "N" needs the at-kitchen role, a
    ''' reason, a cancel ticket and a cancel record; "บิล" only gets a message.
    ''' </summary>
    Public Sub DownQTY(ByVal qty As Decimal, ByVal eventtype As String)
        Try
            ' Every read uses the row of the first selected cell. With no selection this indexing
            ' throws, and the Catch below turns that into a "no order data" message.
            Dim ordid As Integer = CInt(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value)
            Dim status As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
            ' J_off comes from the Tag of the status cell, not its Value, and is compared with "N"
            ' in the branches below.
            Dim J_off As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag


            ' AndAlso binds tighter than Or, so this is (eventtype "123" and status "ปกติ") or
            ' (tag "N" and status "ปกติ"). Status must be "ปกติ", and either the call came from
            ' the Calculator or the tag is "N". A "ปกติ" row tagged "Y" that is reduced from
            ' Button3 falls to the last Else message.
            If eventtype = "123" AndAlso status = "ปกติ" Or J_off = "N" AndAlso status = "ปกติ" Then '//สั่งพักอาหารปรับลดจำนวน
                ' Without this role, the Else branch asks for another employee's password and then
                ' repeats exactly the same steps.
                If ShareValue.CheckRole("sub order qty before kit", False) Then
                    If eventtype = "123" Then '//ปรับลดจำนวน เหลือกี่ให้ใส่ตรงนี้
                        ' Edit mode receives the new total itself. For example, lowering 5 to 3
                        ' passes 3, not the difference.
                        UpdateFood(qty, "Edit", ordid)
                    Else
                        ' When one unit is left, the line is deleted outright instead of being
                        ' stepped down to zero.
                        If DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value = 1 Then
                            ' last_record is checked before the two deletes, while the line is
                            ' still stored. When it returns true, DelDataIntblCust runs as well.
                            If ObjAcc.last_record(ordid, tb_name) Then
                                DelDataIntblCust()
                            End If
                            ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                            ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                        Else
                            ' Add mode is given qty, which on this path is always -1 from Button3.
                            UpdateFood(qty, "Add", ordid)
                        End If

                    End If
                    ' Reloads the grid on the current page_ord so the changed quantity shows.
                    BindOrder("Load", page_ord) '/อัพเดท ออเดอร์


                Else '//  ถ้าไม่มีสิทธ์์ ให้เด้งไปที่หน้าปรับสิทธิ์
                    ' The override only continues if the user presses OK and then leaves a
                    ' non-empty password box in LogInauthen. Its type names the role being
                    ' requested.
                    If MsgBox("พนักงานไม่มีสิทธิ์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", vbOKCancel) = vbOK Then
                        LogInauthen.type = "sub order qty before kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then

                            If eventtype = "123" Then '//ปรับลดจำนวน เหลือกี่ให้ใส่ตรงนี้
                                UpdateFood(qty, "Edit", ordid)
                            Else
                                If DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value = 1 Then
                                    If ObjAcc.last_record(ordid, tb_name) Then
                                        DelDataIntblCust()
                                    End If
                                    ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                                    ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                                Else
                                    UpdateFood(qty, "Add", ordid)
                                End If

                            End If
                            BindOrder("Load", page_ord) '/อัพเดท ออเดอร์
                        End If
                    End If
                End If

            ElseIf J_off = "N" AndAlso (status = "ครัว" Or status = "ส่ง") Then

                ' Lines already sent to the kitchen are never deleted here. Each reduction writes
                ' a cancel record and a kitchen cancel ticket, so a reason is required first.
                If ShareValue.CheckRole("sub order qty at kit", True) Then
                    Reason.group = "ลดจำนวนอาหาร"
                    Reason.ShowDialog()
                    ' An empty reason, for example when the dialog is closed, ends the action with
                    ' nothing changed.
                    If Reason.TextBox1.Text <> "" Then

                        If eventtype = "123" Then '//ปรับลดจำนวน เหลือกี่ให้ใส่ตรงนี้
                            ' canceqty is the number of units removed: row quantity minus the new
                            ' total, e.g. 5 - 3 = 2. The Decimal difference is rounded when stored
                            ' in an Integer, so a difference of 1.5 becomes 2.
                            Dim canceqty As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value - qty
                            ' The ticket text is Thai when Ticket_language is "T" and English
                            ' otherwise.
                            Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", canceqty, "", "", 1, ShareValue.Ticket_language, 0)
                            ' Records the cancelled units together with the reason and the current
                            ' user (UserDetail(0)), before the line itself is edited down.
                            ObjAcc.NewOrder_ByOLDid_Cancel(Nothing, ordid, canceqty, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                            UpdateFood(qty, "Edit", ordid)
                            If status = "ครัว" Then
                                If ShareValue.Show_Kitchen = "Y" Then
                                    ' When the kitchen display is on and the line is still in the
                                    ' kitchen, the kitstat count is set to the new total so it
                                    ' matches the order.
                                    ObjAcc.ExecNonquery("update kitstat set kstqty = " & qty & " where kstordid = " & ordid)
                                End If
                            End If

                            BindOrder("Load", page_ord)
                        Else

                            ' For the last unit, a cancel ticket for 1 is printed and the line
                            ' goes through update_status instead of the deletes used before the
                            ' kitchen.
                            If DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value = 1 Then
                                Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", 1, "", "", 1, ShareValue.Ticket_language, 0)
                                If ObjAcc.last_record(ordid, tb_name) Then
                                    DelDataIntblCust()
                                End If
                                update_status(ordid)
                                BindOrder("Load", page_ord)
                            Else
                                UpdateFood(qty, "Add", ordid)
                                ' qty * -1 turns the -1 step into a positive 1 for both the cancel
                                ' record and the ticket.
                                ObjAcc.NewOrder_ByOLDid_Cancel(Nothing, ordid, qty * -1, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", qty * -1, "", "", 1, ShareValue.Ticket_language, 0)
                                If status = "ครัว" Then
                                    If ShareValue.Show_Kitchen = "Y" Then
                                        ' The kitchen count drops by exactly one, matching the
                                        ' one-unit step of this path.
                                        ObjAcc.ExecNonquery("update kitstat set kstqty = kstqty - 1 where kstordid = " & ordid)
                                    End If
                                End If
                                BindOrder("Load", page_ord)
                            End If

                        End If
                    End If
                    ' Reason is a shared form, so its text is cleared here. The next time it opens
                    ' it starts empty, and the emptiness test then reflects new input.
                    Reason.TextBox1.Text = ""
                Else '//  ถ้าไม่มีสิทธ์์ ให้เด้งไปที่หน้าปรับสิทธิ์
                    ' The password override for at-kitchen reductions, after which the steps are
                    ' the same as in the authorized branch above.
                    If MsgBox("พนักงานไม่มีสิทธิ์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", vbOKCancel) = vbOK Then
                        LogInauthen.type = "sub order qty at kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "ยกเลิกอาหาร"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then
                                If eventtype = "123" Then '//ปรับลดจำนวน เหลือกี่ให้ใส่ตรงนี้
                                    Dim canceqty As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value - qty
                                    Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", canceqty, "", "", 1, ShareValue.Ticket_language, 0)
                                    ObjAcc.NewOrder_ByOLDid_Cancel(Nothing, ordid, canceqty, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                    UpdateFood(qty, "Edit", ordid)
                                    If status = "ครัว" Then
                                        If ShareValue.Show_Kitchen = "Y" Then
                                            ObjAcc.ExecNonquery("update kitstat set kstqty = " & qty & " where kstordid = " & ordid)
                                        End If
                                    End If
                                    BindOrder("Load", page_ord)
                                Else

                                    If DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value = 1 Then
                                        Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", 1, "", "", 1, ShareValue.Ticket_language, 0)
                                        If ObjAcc.last_record(ordid, tb_name) Then
                                            DelDataIntblCust()
                                        End If
                                        update_status(ordid)
                                        BindOrder("Load", page_ord)
                                    Else
                                        UpdateFood(qty, "Add", ordid)
                                        ObjAcc.NewOrder_ByOLDid_Cancel(Nothing, ordid, qty * -1, Reason.TextBox1.Text, ShareValue.UserDetail(0))
                                        Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel "), "ครัว", qty * -1, "", "", 1, ShareValue.Ticket_language, 0)
                                        If status = "ครัว" Then
                                            If ShareValue.Show_Kitchen = "Y" Then
                                                ObjAcc.ExecNonquery("update kitstat set kstqty = kstqty - 1 where kstordid = " & ordid)
                                            End If
                                        End If
                                        BindOrder("Load", page_ord)
                                    End If

                                End If

                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If
                End If
            ElseIf status = "บิล" Then

                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้ หากยืนยันจะทำการแก้ไข ให้ยกเลิกบิลก่อน")
            Else
                ' Reached for any status other than "ปกติ", "ครัว", "ส่ง" or "บิล", for kitchen
                ' rows whose tag is not "N", and for "ปกติ" rows that failed the test at the top.
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถลดจำนวนได้" & vbCrLf & "ถ้าเป็นอาหารที่ขายตามน้ำหนักให้ใช้ปุ่มยกเลิกรายการแทน")
            End If
        Catch ex As Exception
            ' Detects the out-of-range error raised by indexing an empty selection by its message
            ' text. Any other error is shown as it is.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' One-unit decrease. It runs only when exactly one cell is selected, so the target row is
    ''' unambiguous.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '//สั่งพักอาหารปรับลดจำนวน
        If DataGridView1.SelectedCells.Count = 1 Then
            ' -1 with an empty eventtype makes DownQTY take its one-unit step paths instead of its
            ' set-new-total paths.
            DownQTY(-1, "")
        End If

    End Sub
#End Region

#Region "   ชั่ง อาหาร"
    ''' <summary>
    ''' Sets an exact quantity through the Calculator. The entered value is compared with the
    ''' current quantity, and the call goes to UpQTY or DownQTY with "123", so both treat the value
    ''' as the new total.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DataGridView1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Try
            Dim status As String
            Dim ordid As Integer
            Dim J_off As String


            Dim sq_ord As Decimal
            status = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
            ' Uses the same row-of-first-selected-cell reads as DownQTY. The same out-of-range
            ' handling applies if the grid holds no rows.
            ordid = CInt(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value)
            J_off = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag
            'เนื่องจากเราใช้ Calculetor มาจาก Payment form เราจะต้อง การ validdate type ก่อนว่าเรียกใช้เฉพาะสำหรับหน้าชั่งน้ำหนักอาหาร หรือ จากการหารบิล
            Calculator.type = ""

            ' Lines with status "บิล" are refused before the Calculator opens. Every other status,
            ' including an empty cell, continues.
            If status <> "บิล" Then
                sq_ord = CDec(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_qty").Value)
                ' The Calculator's type follows the status cell's tag: "" for tag "Y", "123" for
                ' any other tag.
                If J_off = "Y" Then
                    Calculator.type = ""
                Else
                    Calculator.type = "123"
                End If
                Calculator.ShowDialog()
                ' Zero means no change. Non-numeric text makes CDbl throw, and the Catch reports
                ' it.
                If CDbl(Calculator.TextBox1.Text) <> 0 Then
                    ' "ปกติ" lines may move either way whatever their tag. Kitchen or sent lines
                    ' are allowed only with tag "N". An equal value calls neither method.
                    If status = "ปกติ" Then
                        If CDbl(Calculator.TextBox1.Text) > sq_ord Then
                            UpQTY(CDec(Calculator.TextBox1.Text), "123")
                        ElseIf CDbl(Calculator.TextBox1.Text) < sq_ord Then
                            DownQTY(CDec(Calculator.TextBox1.Text), "123")
                        End If
                    ElseIf (status = "ครัว" OrElse status = "ส่ง") AndAlso J_off = "N" Then
                        If CDbl(Calculator.TextBox1.Text) > sq_ord Then
                            UpQTY(CDec(Calculator.TextBox1.Text), "123")
                        ElseIf CDbl(Calculator.TextBox1.Text) < sq_ord Then
                            DownQTY(CDec(Calculator.TextBox1.Text), "123")
                        End If

                    Else
                        MsgBox("อาหารไม่อยู่ในสถานะที่สามารถเพิ่มจำนวนได้")
                    End If
                End If
            ElseIf status = "บิล" Then

                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้ หากยืนยันจะทำการแก้ไข ให้ยกเลิกบิลก่อน")
            Else
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถแก้ไขจำนวนได้")
            End If
            ' The Calculator is shared with the payment form, so its type is reset here. Otherwise
            ' the payment form would open in this mode next time.
            Calculator.type = ""
        Catch ex As Exception
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub
#End Region

#Region "   ยกเลิก"
    ''' <summary>
    ''' Cancels the whole selected line. Lines not yet in the kitchen are deleted; lines already in
    ''' the kitchen are kept and marked through update_status with a cancel ticket.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If DataGridView1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Try
            Dim status As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
            Dim ordid As Integer = CInt(DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value)

            If status = "ปกติ" Then '//สั่งพักอาหาร
                If ShareValue.CheckRole("cancel order before kit", False) Then
                    ' When this is the last record, page_ord is reset to 0 along with
                    ' DelDataIntblCust. The reload then starts from the first page instead of a
                    ' page that may now be empty.
                    If ObjAcc.last_record(ordid, tb_name) Then
                        DelDataIntblCust()
                        page_ord = 0
                    End If
                    ' Removes the line's rows from both tables, ordtrans_sp first, so nothing for
                    ' this ordid remains in either table.
                    ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                    ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                    BindOrder("Load", page_ord) '/อัพเดท ออเดอร์
                Else '//  ถ้าไม่มีสิทธ์์ ให้เด้งไปที่หน้าปรับสิทธิ์
                    ' The password override for cancelling before the kitchen. It continues only
                    ' on OK and a non-empty password.
                    If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกรายการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", vbOKCancel) = vbOK Then
                        LogInauthen.type = "cancel order before kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            If ObjAcc.last_record(ordid, tb_name) Then
                                DelDataIntblCust()
                            End If
                            ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & ordid)
                            ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & ordid)
                            BindOrder("Load", page_ord) '/อัพเดท ออเดอร์

                        End If
                    End If

                End If

            ElseIf status = "ครัว" OrElse status = "ส่ง" Then
                '/พักอาหารครัว

                If ShareValue.CheckRole("cancel order at kit", True) Then
                    ' A reason is required before a kitchen or sent line is cancelled. An empty
                    ' reason leaves the line unchanged.
                    Reason.group = "ยกเลิกอาหาร"
                    Reason.ShowDialog()
                    If Reason.TextBox1.Text <> "" Then
                        ' Passes 0 as the ticket quantity, whereas DownQTY passes the number of
                        ' units removed.
                        Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel"), "ครัว", 0, "", "", 1, ShareValue.Ticket_language, 0)
                        update_status(ordid)
                        BindOrder("Load", page_ord)

                    End If
                    Reason.TextBox1.Text = ""
                Else '//  ถ้าไม่มีสิทธ์์ ให้เด้งไปที่หน้าปรับสิทธิ์
                    If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกรายการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", vbOKCancel) = vbOK Then
                        LogInauthen.type = "cancel order at kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลดจำนวนอาหาร"
                        LogInauthen.ShowDialog()

                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "ยกเลิกอาหาร"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then


                                Prapare_data.gendata(ordid, IIf(ShareValue.Ticket_language = "T", "ยกเลิก ", "Cancel"), "ครัว", 0, "", "", 1, ShareValue.Ticket_language, 0)
                                update_status(ordid)
                                BindOrder("Load", page_ord)

                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If
                End If
            ElseIf status = "บิล" OrElse status = "ยกเลิก" Then
                ' Lines already billed or cancelled are refused with this message. Any other
                ' status does nothing.
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถยกเลิกได้" & _
                       " ถ้ารายการเป็นสีแดงและยืนยันจะทำการยกเลิกอาหาร ให้ยกเลิกบิลก่อน")

            End If
        Catch ex As Exception
            ' Same handling as in the other two handlers: the empty-grid indexing error gets a
            ' friendly message, and everything else shows the raw text.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try

    End Sub
#End Region


End Class
