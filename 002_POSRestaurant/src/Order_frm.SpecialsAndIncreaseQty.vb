Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.IO
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the quantity and extras of the selected order row, holds the table's open orders and
    ''' leaves the form. UpQTY reads the selected grid row, checks its status and the user's role
    ''' (or a password through LogInauthen), then has UpdateFood rewrite ordqty and ordprice and
    ''' reloads the grid with BindOrder at page_ord. BindSpecial pages visible special groups nine
    ''' at a time by specgrpid, and CreateSpecial turns each into a button. Clicking one opens
    ''' Order_special for the food that SelGrid put in sel_food_id, appends the chosen extras to the
    ''' sel_food_* fields, then calls UpdateOrderSP and reloads.
    ''' </summary>
    Public Function UpdateOrderQTY(ByVal QTY As Decimal) As Boolean

        If ((CheckRole("save order", False)) = True) Then

            UpdateOrderQTY = ObjAcc.UpdateOrderQTY_One(sel_ordid, order_empid, QTY)

        Else
            ' No value is assigned on this path, so the function returns its default, False.
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")

        End If

    End Function

    Dim min_sp, max_sp As Integer ' the lowest and highest special group id on the page, for Next and Back
    ''' <summary>
    ''' Pages by key rather than by offset: Next takes the nine ids above max_sp, and Back takes the
    ''' nine ids just below min_sp, sorted descending. GroupBox7 is cleared first, so a query with
    ''' no rows leaves the panel empty while min_sp and max_sp keep their old values.
    ''' </summary>
    Public Sub BindSpecial(ByVal Type As String)

        Try

            General.ClearControls(GroupBox7)

            If Type = "Load" Then
                food_l = "select top " & 9 & " * from specgrp_tbl where  flag_hide = 'N' order by specgrpid "
            ElseIf Type = "Next" Then
                food_l = "select top " & 9 & " * from specgrp_tbl where  specgrpid > " & max_sp & " and flag_hide = 'N' " & " order by specgrpid"
            Else
                food_l = "select top " & 9 & " * from specgrp_tbl where  specgrpid < " & min_sp & " and flag_hide = 'N'" & " order by specgrpid desc"
            End If

            tb_fl = ObjAcc.GetDataTable(food_l, "specgrp_tbl")

            If tb_fl.Rows.Count > 0 Then
                ' Compute returns an Object that VB converts to Integer. For example, a page with
                ' ids 12, 15 and 30 gives min_sp 12 and max_sp 30.
                min_sp = tb_fl.Compute("min(specgrpid)", "")
                max_sp = tb_fl.Compute("max(specgrpid)", "")
                CreateSpecial()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Builds one button for each row of tb_fl with a nonzero specgrpid. The view sorts ascending,
    ''' so a Back page that was fetched in descending order is shown in ascending order.
    ''' </summary>
    Public Sub CreateSpecial()

        Dim x As Integer = 5
        Dim y As Integer = 10

        Dim dv = New DataView(tb_fl, "specgrpid <> 0", "specgrpid", DataViewRowState.CurrentRows)
        For i = 0 To dv.Count - 1

            Dim btn As New Button

            btn.Name = "bs" & dv(i)("specgrpid")
            btn.Tag = dv(i)("specgrpid")
            btn.Text = ObjGen.CheckNull(dv(i)("specgrp"), "")

            Dim buttonsize As Integer = 11
            Dim buttonsize2 As Integer = 10

            Dim my_Font As Font = New Drawing.Font("Tahoma", buttonsize, FontStyle.Bold)
            Dim my_Font2 As Font = New Drawing.Font("Tahoma", buttonsize2, FontStyle.Bold)


            ' With a background image, the text goes bottom-left in the 10 pt font, and the image
            ' sits middle-right. The image itself is loaded only when the file exists under
            ' SavePath.
            If ObjGen.CheckNull(dv(i)("spec_background"), "") <> "" Then

                Dim fileOrd As New FileInfo(SavePath & dv(i)("spec_background"))

                If fileOrd.Exists Then
                    btn.Image = System.Drawing.Image.FromStream(IO.File.OpenRead(SavePath & dv(i)("spec_background")))
                End If

                btn.TextAlign = ContentAlignment.BottomLeft
                btn.Font = my_Font2


            Else

                btn.TextAlign = ContentAlignment.MiddleCenter
                btn.Font = my_Font

            End If

            btn.ImageAlign = ContentAlignment.MiddleRight
            btn.BackgroundImageLayout = ImageLayout.Center
            btn.BackColor = Color.WhiteSmoke

            ' Every ninth button ends a row, and the next button starts at x 5, H_foodSp + 2
            ' lower. A full page of nine fills exactly one row.
            If ((i + 1) Mod 9 = 0) Then
                btn.SetBounds(x, y, W_foodSp, H_foodSp)
                y += H_foodSp + 2
                x = 5             '// Reset X ;
            Else

                btn.SetBounds(x, y, W_foodSp, H_foodSp)
                x += W_foodSp + 2

            End If


            GroupBox7.Controls.Add(btn)
            AddHandler btn.Click, AddressOf Button_sp_Click

        Next

    End Sub

    ''' <summary>
    ''' Acts only when sel_food_id is nonzero. SelGrid sets it to 0 for any status other than
    ''' "ปกติ", which leads to the messages in the Else branch.
    ''' </summary>
    Public Sub Button_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button_sp = CType(CType(sender, System.Windows.Forms.Button), System.Windows.Forms.Button)

        If sel_food_id <> 0 Then

            If flag_fodset_on <> "Y" Then 'ใน if นี้บอกว่าไม่ใช่อาหารชุด

                Order_special.GroupBox1.Text = "ประเภท " & button_sp.Text
                Order_special.GroupBox1.Tag = button_sp.Tag

                Order_special.foodid = sel_food_id
                Order_special.StartPosition = FormStartPosition.CenterScreen

                ' Order_special gets a copy of l_arrSP, so the form's list changes only when the
                ' dialog returns text.
                Order_special.l_arrSP = New ArrayList(l_arrSP)

                Order_special.ShowDialog()

                'ถ้าใน txtbox เป็นค่าว่างจะไม่นำข้อมูลมาแสดง
                If Order_special.TextBox1.Text <> "" Then
                    Me.l_arrSP = New ArrayList(Order_special.l_arrSP)
                    sel_food_name_sp = sel_food_name_sp & ";" & Order_special.TextBox1.Text
                    sel_food_name_eng_sp = sel_food_name_eng_sp & ";" & Order_special.TextBox1_eng.Text
                    ' TextBox2 is added to the current price, and the sum is formatted back into a
                    ' string. For example, 120 plus "20" gives "140.00 ฿".
                    sel_food_price = Format((Convert.ToDouble(sel_food_price) + Order_special.TextBox2.Text), "0,0.00 ฿")

                    ' BindOrder reloads tb_ord and goes back to page_ord. A page_ord of 0 shows
                    ' the last page.
                    UpdateOrderSP()
                    BindOrder("Load", page_ord)

                End If
            Else
                MsgBox("อาหารชุด / อาหารนอกเมนู ไม่สามารถเพิ่มรายการพิเศษได้")
            End If

        Else
            ' sel_food_status is empty when no row has been picked yet.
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
    ''' Returns True at the first element of l_arrSP that equals id, with VB converting the values
    ''' to compare them. An empty list or no match returns the default, False.
    ''' </summary>
    Public Function CheckSP(ByVal id As String) As Boolean

        For i = 0 To l_arrSP.Count - 1
            If l_arrSP(i) = id Then
                CheckSP = True
                Exit For
            End If
        Next


    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ObjAcc.close_table(tb_name)


        Table_frm.Show()

        Me.Close()
    End Sub

    Private Sub b_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_save.Click

        Dim cnt As Integer
        Try
            ' Holding goes ahead only when this table and lot have at least one row with status
            ' "ปกติ".
            cnt = ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & Replace(t_name, "'", "''") & "' " & " and ordbillto_lotid = " & lotid & " and ordstat = 'ปกติ'  ")
            If cnt > 0 Then


                Dim flag_user_role As Boolean = CheckRole("print ticket", False)
                If flag_user_role = True Then

                    ' Marks only the "ปกติ" rows of this table and lot as held, then closes the
                    ' table and returns to Table_frm.
                    ObjAcc.ExecNonquery("Update ordtrans set Holdorder = 'Y' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")

                    ObjAcc.close_table(tb_name)
                    Table_frm.Show()

                    Me.Close()

                Else
                    ' cnt is reused for the dialog result. On OK, LogInauthen asks for a user with
                    ' the "print ticket" role, and a non-empty PasswordTextBox after it closes
                    ' lets the hold go ahead.
                    cnt = MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel)
                    If cnt = MsgBoxResult.Ok Then
                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()

                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            '11 Sep 2014 Change hold order only table ordstat = 'ปกติ'
                            ObjAcc.ExecNonquery("Update ordtrans set Holdorder = 'Y' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")

                            ObjAcc.close_table(tb_name)
                            Table_frm.Show()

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
    ''' <summary>
    ''' foodid is read from the selected cell's row, not looked up from oid, so oid must belong to
    ''' that row.
    ''' </summary>
    Public Sub UpdateFood(ByVal qty As Decimal, ByVal Type As String, ByVal oid As Integer)
        Dim foodid As Integer = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordfood").Value

        Dim total_price As Decimal
        Dim statustt As String = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
        Dim tmp_fd As DataTable
        tmp_fd = ObjAcc.GetDataTable("select * from fodmast where fodid = " & foodid, "")

        If tmp_fd.Rows.Count > 0 Then
            'ต้อง Update ราคาด้วยแหม ฮ่าๆๆๆ
            Dim SQL2 As String
            If Type = "Add" Then


                ' Under fodsusales "Y", price is counted per fodunit: fodprice 100, fodunit 2 and
                ' qty 1 add 50. Otherwise the current unit price ordprice/ordqty is kept, so
                ' extras already in ordprice carry over: ordprice 150 at qty 1, plus 1, gives 300.
                If tmp_fd.Rows(0).Item("fodsusales") = "Y" Then
                    total_price = (qty * CDec(tmp_fd.Rows(0).Item("fodprice"))) / CDec(tmp_fd.Rows(0).Item("fodunit"))
                    ObjAcc.ExecNonquery("Update ordtrans set  ordprice = ordprice + " & total_price & ",ordqty = ordqty + " & qty & " where ordid = " & oid)
                Else
                    SQL2 = "Update ordtrans  set ordprice = (ordprice/ordqty) * (ordqty + " & qty & "), ordqty = ordqty + " & qty & " where ordid = " & oid
                    ObjAcc.ExecNonquery(SQL2)

                End If

            Else
                ' Edit sets the quantity outright and recomputes the price. sp_price sums
                ' specprice over the extras recorded in ordtrans_sp for this order, matched on the
                ' food's fodname.
                Dim sp_price As String = ObjAcc.ExecScalar("select isnull(sum(specprice),0) as specprices from special_spec_order where spfodname = '" & Replace(tmp_fd.Rows(0).Item("fodname").ToString(), "'", "''") & "' and specialdesc in (select specialfoodname from ordtrans_sp where ordid = " & oid & ")")


                If tmp_fd.Rows(0).Item("fodsusales") = "Y" Then
                    ' The per-unit case adds the extras once, while the other case adds them once
                    ' per item. For example, fodprice 60, extras 10 and qty 3 give 210.
                    total_price = ((qty * CDec(tmp_fd.Rows(0).Item("fodprice"))) / CDec(tmp_fd.Rows(0).Item("fodunit"))) + sp_price
                    ObjAcc.ExecNonquery("Update ordtrans set ordqty = " & qty & ", ordprice = " & total_price & " where ordid = " & oid)
                Else

                    total_price = (qty * CDec(tmp_fd.Rows(0).Item("fodprice"))) + (sp_price * qty)
                    ObjAcc.ExecNonquery("Update ordtrans set ordqty = " & qty & ", ordprice = " & total_price & " where ordid = " & oid)

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' An eventtype of "123" sets the quantity to qty; any other value adds qty, and that is
    ''' allowed only when the g_stat Tag is "N". In both cases the row's status must be "ปกติ".
    ''' </summary>
    Public Sub UpQTY(ByVal qty As Decimal, ByVal eventtype As String)

        Try

            Dim oid As Integer = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value


            Dim oStat As String = Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Tag


            If (eventtype = "123" AndAlso Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value = "ปกติ") Or (oStat = "N" AndAlso Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value = "ปกติ") Then

                ' Without the "add order before kit" role, a password from another user through
                ' LogInauthen lets the same update run.
                Dim flag_user_role As Boolean = CheckRole("add order before kit", False)
                If flag_user_role = True Then
                    If eventtype = "123" Then
                        UpdateFood(qty, "Edit", oid)
                    Else
                        UpdateFood(qty, "Add", oid)
                    End If


                    BindOrder("Load", page_ord)
                Else

                    Dim cnt As Integer = MsgBox("พนักงานไม่มีสิทธิ์์เพิ่มจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel)
                    If cnt = MsgBoxResult.Ok Then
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

            'Order Not OK
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                ' This branch is chosen by matching the exception text, which occurs when the grid
                ' has no selected cell, so it depends on the wording of that message.
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try


    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.DataGridView1.SelectedCells.Count = 1 Then
            ' Adds one to the selected row's quantity.
            UpQTY(1, "")
        End If
    End Sub

    Private Sub DelDataIntblCust()
        ' A nonzero tablelot makes the compared name tablename_tablelot. For example, table 5 with
        ' lot 2 matches "5_2". Rows with Status 'Close' are kept.
        Dim SQL As String = "Delete from tbCustNum where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END  = '" & Replace(tb_name, "'", "''") & "' and Status <>  'Close' "
        ObjAcc.ExecNonquery(SQL)

    End Sub

End Class
