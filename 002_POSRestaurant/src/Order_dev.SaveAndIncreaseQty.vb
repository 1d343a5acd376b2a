' Handles the order screen's actions for attaching special options to the selected dish, changing
' the quantity of an order line and putting a table's order on hold. Each action reads the current
' selection from DataGridView1 or from form-level fields such as sel_food_id, t_name and lotid,
' writes through ObjAcc, and then calls BindOrder to redraw the current page. A quantity change
' runs UpQTY first, which checks the line's status and the "add order before kit" role, and then
' UpdateFood, which reprices the row from fodmast. When a role check fails, LogInauthen is shown
' modally, and a non-empty password field after it closes lets the action continue.
Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    Public Sub Button_sp_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs)

        button_sp = CType(sender, Button)
        If sel_food_id <> 0 Then
            If flag_fodset_on <> "Y" Then

                Order_special.GroupBox1.Text = "ประเภท " & button_sp.Text
                ' The pressed button's Text and Tag become the dialog's group caption and tag.
                Order_special.GroupBox1.Tag = button_sp.Tag
                Order_special.foodid = sel_food_id
                Order_special.StartPosition = FormStartPosition.CenterScreen
                ' The dialog works on a copy of the list, and its result is copied back only when
                ' TextBox1 comes back non-empty, so an empty result leaves l_arrSP unchanged.
                Order_special.l_arrSP = New ArrayList(l_arrSP)
                Order_special.ShowDialog()


                If Order_special.TextBox1.Text <> "" Then
                    l_arrSP = New ArrayList(Order_special.l_arrSP)
                    ' Each accepted special appends ";" and its text to both name fields and adds
                    ' TextBox2's amount to the price. For example, 120 plus 15 gives 135.00 with
                    ' the baht sign.
                    sel_food_name_sp = sel_food_name_sp & ";" & Order_special.TextBox1.Text
                    sel_food_name_eng_sp = sel_food_name_eng_sp & ";" & Order_special.TextBox1_eng.Text
                    sel_food_price = Format(Convert.ToDouble(sel_food_price) + CDbl(Order_special.TextBox2.Text), "0,0.00 ฿")
                    ' The specials are saved before BindOrder reloads, so the redrawn grid
                    ' includes them.
                    UpdateOrderSP()
                    BindOrder("Load", page_ord)
                End If
            Else
                MsgBox("อาหารชุด / อาหารนอกเมนู ไม่สามารถเพิ่มรายการพิเศษได้")
            End If
        Else
            ' A sel_food_id of 0 means no dish is chosen. An empty status prompts for a selection,
            ' a status other than the normal one reports that specials can't be added, and the
            ' normal status shows nothing.
            If sel_food_status = "" Then
                MsgBox("กรุณาเลือกรายการอาหารก่อน")
            Else
                If sel_food_status <> "ปกติ" Then
                    MsgBox("ไม่สามารถเพิ่มรายการพิเศษได้")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first entry equal to id. Otherwise the loop ends and the Boolean
    ''' default, False, is returned, which also happens for an empty list.
    ''' </summary>
    Function CheckSP(ByVal id As String) As Boolean
        For iss As Integer = 0 To l_arrSP.Count - 1
            If l_arrSP(iss) = id Then

                CheckSP = True
                Exit Function
            End If
        Next

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ObjAcc.close_table(t_name)
        frm_dev_list.Show()
        Me.Close()
    End Sub

    Private Sub b_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_save.Click
        Try
            ' Counts this table and lot's rows that are in the normal status. Quotes in t_name are
            ' doubled, and lotid is inserted as it stands.
            Dim chk_num = CType(ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & Replace(t_name, "'", "''") & "'  and ordbillto_lotid = " & lotid & " and ordstat = 'ปกติ'  "), Integer)

            If chk_num > 0 Then

                If ShareValue.CheckRole("print ticket", False) = True Then

                    ' The hold flag is set on every normal-status row of this table and lot at
                    ' once.
                    ObjAcc.ExecNonquery("Update ordtrans set Holdorder = 'Y' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")
                    ObjAcc.close_table(tb_name)
                    frm_dev_list.Show()
                    Me.Close()

                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()
                        ' If the dialog closes with an empty password, nothing is held and the
                        ' form stays open.
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            ObjAcc.ExecNonquery("Update ordtrans set Holdorder = 'Y' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")
                            ObjAcc.close_table(tb_name)
                            frm_dev_list.Show()
                            Me.Close()
                        End If
                    End If
                End If
            Else
                MessageBox.Show("ไม่มีข้อมูลสำหรับ Hold order", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub UpdateFood(ByVal qty As Decimal, ByVal Type As String, ByVal oid As Integer)
        ' fodid and ordstat both come from the row of the first selected cell.
        Dim fodid As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordfood").Value
        Dim fodprice As Decimal
        Dim fodprice_sp As String
        Dim sql As String
        Dim dt As DataTable
        Dim ordstat As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value

        dt = ObjAcc.GetDataTable("select * from fodmast where fodid = " & fodid, "")

        If dt.Rows.Count > 0 Then
            ' "Add" increases the stored quantity. Any other Type overwrites the quantity with qty
            ' and recomputes the whole price.
            If Type = "Add" Then
                If dt.Rows(0).Item("fodsusales") = "Y" Then

                    ' For fodsusales "Y", the price is scaled by fodunit. For example, qty 2,
                    ' fodprice 100 and fodunit 4 add 50.
                    fodprice = (qty * CDec(dt.Rows(0).Item("fodprice"))) / CDec(dt.Rows(0).Item("fodunit"))
                    ObjAcc.ExecNonquery("Update ordtrans set  ordprice = ordprice + " & fodprice & ",ordqty = ordqty + " & qty & " where ordid = " & oid) 'update qty
                Else
                    ' Keeps the per-unit price already stored on the row. For example, ordprice
                    ' 300, ordqty 2 and qty 1 give 150 × 3 = 450. An ordqty of 0 would divide by
                    ' zero in SQL.
                    sql = "Update ordtrans  set ordprice = (ordprice/ordqty) * (ordqty + " & qty & "), ordqty = ordqty + " & qty & " where ordid = " & oid
                    ObjAcc.ExecNonquery(sql) 'update qty

                End If


            Else
                ' Sums the surcharges for this dish's name whose description matches a special
                ' recorded for this order line. isnull turns "no match" into 0.
                fodprice_sp = ObjAcc.ExecScalar("select isnull(sum(specprice),0) as specprices from special_spec_order where spfodname = '" & Replace(dt.Rows(0).Item("fodname").ToString(), "'", "''") & "' and specialdesc in (select specialfoodname from ordtrans_sp where ordid = " & oid & ")")
                IIf(fodprice_sp Is Nothing, 0, fodprice_sp)

                If dt.Rows(0).Item("fodsusales") = "Y" Then
                    ' The surcharge is added once, not per unit.
                    fodprice = ((qty * CDec(dt.Rows(0).Item("fodprice"))) / CDec(dt.Rows(0).Item("fodunit"))) + fodprice_sp
                    ObjAcc.ExecNonquery("Update ordtrans set ordqty = " & qty & ", ordprice = " & fodprice & " where ordid = " & oid)
                Else
                    ' Here the surcharge is charged per unit. For example, qty 3, price 50 and
                    ' surcharge 10 give 150 + 30 = 180.
                    fodprice = (qty * CDec(dt.Rows(0).Item("fodprice"))) + (fodprice_sp * qty)
                    ObjAcc.ExecNonquery("Update ordtrans set ordqty = " & qty & ", ordprice = " & fodprice & " where ordid = " & oid)
                End If

            End If
        End If
    End Sub

    Public Sub UpQTY(ByVal qty As Decimal, ByVal eventtype As String)
        Try

            ' The order id comes from g_ordid, and the flag that permits increments comes from
            ' g_stat's Tag.
            Dim oid As Integer = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value
            Dim ordno As String = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag

            ' Both paths require the normal status. eventtype "123" always goes to the
            ' set-quantity path, and any other eventtype may increment only when the Tag is "N".
            If (eventtype = "123" AndAlso DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value = "ปกติ") Or (ordno = "N" AndAlso DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value = "ปกติ") Then

                If ShareValue.CheckRole("add order before kit", False) = True Then

                    If eventtype = "123" Then
                        UpdateFood(qty, "Edit", oid)
                    Else
                        UpdateFood(qty, "Add", oid)
                    End If
                    BindOrder("Load", page_ord)
                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์เพิ่มจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "add order before kit"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์เพิ่มจำนวนอาหาร"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then

                            If eventtype = "123" Then
                                UpdateFood(qty, "Edit", oid)
                            Else
                                UpdateFood(qty, "Add", oid)
                            End If
                            BindOrder("Load", page_ord)
                        End If
                    End If
                End If

            Else
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถเพิ่มจำนวนได้")
            End If

        Catch ex As Exception
            ' SelectedCells(0) throws when nothing is selected, and that exception's message text
            ' is matched to show the "no order yet" notice instead of the raw error.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


            Else
                MsgBox(ex.Message)
            End If

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Runs only when exactly one cell is selected, and then adds one unit through the
        ' increment path.
        If DataGridView1.SelectedCells.Count = 1 Then _
        UpQTY(1, "")
    End Sub

    Private Sub DelDataIntblCust()
        ' Builds the key as tablename_tablelot when the lot is nonzero and as the bare tablename
        ' otherwise, then compares it with tb_name. For example, table A5 with lot 2 matches
        ' "A5_2". Rows whose Status is Close are not deleted.
        Dim sql As String = "Delete from tbCustNum where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END  = '" & Replace(tb_name, "'", "''") & "' and Status <>  'Close' "
        ObjAcc.ExecNonquery(sql)
    End Sub
End Class
