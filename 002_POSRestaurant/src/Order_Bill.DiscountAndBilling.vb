' Applies bill-level percent and cash discounts and turns the current table's orders into a bill.
' Each discount button reads a value from the Calculator dialog and checks it against a cap and
' the user's limit in UserDetail. Going over that limit needs a LogInauthen override, and every
' accepted path ends in CalDiscount. bt_Bill reads t_net and t_total, calls SpiltOrder to copy
' order rows, and creates a normal or free bill. It then runs UpdateOrder, may queue a print job,
' closes the table and returns to Table_frm. The form-level state shared by these steps is tb_r,
' tb_l, tbname, lot, flag_free and the discount and total text boxes.
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.ShowDialog()
        ' An empty Calculator box means no value was entered, so nothing changes and CalDiscount
        ' is not called.
        If Calculator.TextBox1.Text <> "" Then
            If CDec(Calculator.TextBox1.Text) <= 100 Then
                ' UserDetail.Item(4) is the current user's percent limit; for example, a limit of
                ' 10 with an entry of 15 takes the override path, while an entry of 10 is applied
                ' directly.
                If CDec(UserDetail.Item(4)) < CDec(Calculator.TextBox1.Text) Then

                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Percent"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        ' The override counts as granted only if LogInauthen's password box is
                        ' non-empty after the dialog closes; otherwise t_disper keeps its old
                        ' value.
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            t_disper.Text = Calculator.TextBox1.Text
                            CalDiscount()

                        End If
                    Else
                        ' On Cancel, t_disper is left unchanged and CalDiscount simply
                        ' recalculates with the existing percent.
                        CalDiscount()
                    End If
                Else
                    t_disper.Text = Calculator.TextBox1.Text
                    CalDiscount()
                End If
            Else
                ' Entries above 100 are rejected here, so no percent over 100 reaches t_disper.
                MsgBox("ไม่สามารถให้ส่วนลดเกิน 100 %")
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> "" Then
            ' The cash cap is t_total, not t_net, so any other discount already applied does not
            ' lower this limit.
            If CDec(Calculator.TextBox1.Text) <= CDec(t_total.Text) Then
                ' UserDetail.Item(5) is the current user's cash limit, compared with the raw entry
                ' before rounding.
                If CDec(UserDetail.Item(5)) < CDec(Calculator.TextBox1.Text) Then

                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์ ใส่ รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Cash"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            ' Cash discounts are rounded up to whole units, so 25.10 becomes 26.
                            t_discash.Text = Math.Ceiling(CDec(Calculator.TextBox1.Text))
                            CalDiscount()

                        End If
                    Else
                        ' On Cancel, the previous t_discash stays and CalDiscount recalculates
                        ' with it.
                        CalDiscount()
                    End If
                Else
                    t_discash.Text = Math.Ceiling(CDec(Calculator.TextBox1.Text))
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกินราคาอาหาร")
            End If
        End If
    End Sub

    Private Sub bt_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Bill.Click
        ' SumAmount runs first so that t_net and t_total hold current values before the amounts
        ' below are derived from them.
        SumAmount()
        Dim servicecharge As Decimal = 0
        ' Both amounts are Integers produced by Math.Floor, so fractions are dropped; for example,
        ' 7% of 1015 gives 71.
        Dim Vat_amount As Integer = 0
        Dim SV_amount As Integer = 0
        Dim vat As Integer


        ' Despite its name, servicecharge holds the grand total of net plus VAT plus service
        ' charge. With t_net 1000, both bases set to "D", VAT 7 and SV 10, this gives VAT 70, SV
        ' 100 and a total of 1170.
        If CDec(t_net.Text) > 0 Then
            If ShareValue.SV_Charge = "Y" Then
                If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                    ' A Vat_cal of "D" bases VAT on t_net; any other value bases it on t_total.
                    Vat_amount = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                    SV_amount = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                    servicecharge = t_net.Text + Vat_amount + SV_amount
                Else
                    ' VAT is added only when Vat_Type is "E" and show_invoice is "Y"; otherwise
                    ' only the service charge is added.
                    SV_amount = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                    servicecharge = t_net.Text + SV_amount

                End If
            Else
                If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                    Vat_amount = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                    servicecharge = t_net.Text + Vat_amount
                Else
                    servicecharge = t_net.Text
                End If
            End If
        Else
            ' When t_net is zero or negative, the total is set to 0.
            servicecharge = CInt("0.00")
        End If
        ' The vat rate sent to the bill is 0 when show_invoice is "N" or Vat_Type is "N", and
        ' Vat_Percent otherwise. This means a Vat_Type other than "E" can pass a rate even though
        ' no VAT amount was added above.
        If ShareValue.show_invoice = "N" Then
            vat = 0
        Else
            If ShareValue.Vat_Type = "N" Then
                vat = 0
            Else
                vat = ShareValue.Vat_Percent
            End If
        End If

        ' A negative net amount blocks billing; the form stays open so the discounts can be
        ' corrected.
        If CDec(t_net.Text) < 0 Then
            MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ")
        Else
            ' SpiltOrder must copy all qualifying rows before any bill record is created; if it
            ' fails, it has already removed the rows it created.
            If SpiltOrder() = True Then
                Dim billid As Integer
                If flag_free = "Y" Then
                    ' A free bill ("Y") is created through NewFreeBill. The flag is passed twice, so
                    ' both of its flag parameters get the same value.
                    If ObjAcc.NewFreeBill(billid, tbname, lot, t_total.Text, servicecharge, t_disper.Text, t_discash.Text, t_discount.Text, Label13.Text, Label5.Text, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), vat, flag_free, ShareValue.Vat_cal, ShareValue.SV_cal, SV_amount, Vat_amount, TextBox1.Text, TextBox2.Text, flag_free) = True Then
                        ' If UpdateOrder returns False, nothing more happens: the table stays open
                        ' and the form remains on screen.
                        If UpdateOrder(billid) = True Then
                            If ShareValue.Bill_Print = "Y" Then
                                m_MessageMonitorThread = MessageMonitorThread2.GetInstance
                                ' Because this branch runs only when flag_free is "Y", both IIf
                                ' calls yield 0, so a free bill is printed without a
                                ' service-charge percent or VAT rate.
                                m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("บิล", "บิล", billid, t_disper.Text, t_discash.Text, servicecharge, tbname, lot, Label13.Text, Label5.Text, IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, vat), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", 0, 0, 0, 0, 0, 0, "", "", "", "", TextBox1.Text, TextBox2.Text, 0, 0, ""))
                                Me.Cursor = Cursors.WaitCursor
                                ' The table key is tbname alone when lot is 0, otherwise tbname
                                ' plus "_" plus lot, so table "A1" with lot 2 becomes "A1_2".
                                ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                                Me.Close()
                                Table_frm.Show()
                                Me.Cursor = Cursors.Default

                            Else

                                ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                                Me.Close()
                                Table_frm.Show()
                            End If
                        End If
                    Else
                        ' If creating a free bill returns False, only this warning is shown and
                        ' nothing is closed.
                        MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End If
                Else
                    ' NewBill takes the same values as NewFreeBill except for the second flag
                    ' argument.
                    If ObjAcc.NewBill(billid, tbname, lot, t_total.Text, servicecharge, t_disper.Text, t_discash.Text, t_discount.Text, Label13.Text, Label5.Text, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), vat, ShareValue.Vat_cal, ShareValue.SV_cal, SV_amount, Vat_amount, TextBox1.Text, TextBox2.Text, flag_free) = True Then
                        If UpdateOrder(billid) = True Then
                            If ShareValue.Bill_Print = "Y" Then
                                m_MessageMonitorThread = MessageMonitorThread2.GetInstance
                                m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("บิล", "บิล", billid, t_disper.Text, t_discash.Text, servicecharge, tbname, lot, Label13.Text, Label5.Text, IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, vat), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", 0, 0, 0, 0, 0, 0, "", "", "", "", TextBox1.Text, TextBox2.Text, 0, 0, ""))
                                Me.Cursor = Cursors.WaitCursor
                                ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                                Me.Close()
                                Table_frm.Show()
                                Me.Cursor = Cursors.Default

                            Else

                                ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                                Me.Close()
                                Table_frm.Show()
                            End If
                        End If
                    Else
                        ' If creating a normal bill returns False, the same warning is shown and
                        ' the form stays open.
                        MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End If

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies into new orders each tb_r row that has fodsusales "N" and whose ordid is also in
    ''' tb_l, then moves kitchen quantities onto the copies. It returns False after undoing the work
    ''' if any copy fails, and True otherwise, including when tb_r is empty.
    ''' </summary>
    Public Function SpiltOrder() As Boolean
        ' allid collects the new order ids and kitrows the tb_r indexes whose kitchen quantity was
        ' reduced. Both are used only for the rollback below.
        Dim allid As New ArrayList
        Dim kitrows As New ArrayList

        For r As Integer = 0 To tb_r.Rows.Count - 1

            ' CheckIndex returns -1 when the ordid is not found in tb_l, and such rows are
            ' skipped.
            Dim n As Integer = CheckIndex(tb_l, "ordid", tb_r.Rows(r)("ordid"))
            If tb_r.Rows(r)("fodsusales") = "N" And n <> -1 Then
                Dim j As Integer = 0
                ' j receives the id of the copied order, created with this row's quantity and
                ' price.
                If ObjAcc.NewOrder_ByOLDid(j, tb_r.Rows(r)("ordid"), tb_r.Rows(r)("ordqty"), tb_r.Rows(r)("ordprice")) = False Then
                    ' Rollback deletes the kitstat, ordtrans_sp and ordtrans rows of every copy
                    ' made so far. The failing row's j is not in allid yet, so it is not deleted.
                    For i As Integer = 0 To allid.Count - 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", allid(i))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & allid(i))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & allid(i))
                    Next
                    ' Restores the kitchen quantity of each original order that was reduced
                    ' earlier in this loop, using the same ordqty that was subtracted.
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k)("ordqty"), tb_r.Rows(k)("ordid"))
                    Next
                    Return False
                ElseIf tb_r.Rows(r)("ordstat") = "ครัว" Then
                    ' The kitstat adjustment runs only when Show_Kitchen is "Y"; otherwise the
                    ' copy is made without touching kitstat.
                    If ShareValue.Show_Kitchen = "Y" Then
                        Dim sql As String
                        Dim sql_food As String
                        Dim sql_foodset As String
                        ' Moves the row's quantity off the original order's kitstat entry, for
                        ' example from 5 to 2 when ordqty is 3.
                        sql = "Update kitstat  set  kstqty = kstqty - " & tb_r.Rows(r)("ordqty") & " WHERE kstordid = " & tb_r.Rows(r)("ordid")
                        ObjAcc.ExecNonquery(sql)
                        ' The row index is recorded right after the decrement so that a later
                        ' failure can add the quantity back.
                        kitrows.Add(r)

                        sql_food = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  " & _
                                  "SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent  " & _
                                  "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid  " & _
                                   "WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "

                        ' The two inserts split by fodgrp, so each copied order gets kitstat rows
                        ' from exactly one of them, depending on whether its food belongs to that
                        ' group.
                        sql_food = sql_food.Replace("<ordid>", j)
                        ObjAcc.ExecNonquery(sql_food)

                        ' Set items take their name from fodsetmast.fodsetname instead of
                        ' ordfnamesp, joining fodsetmast and fodmast on the same fodid.
                        sql_foodset = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  " & _
                                "SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent  " & _
                                "FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid  " & _
                                "WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "

                        sql_foodset = sql_foodset.Replace("<ordid>", j)
                        ObjAcc.ExecNonquery(sql_foodset)
                    End If
                End If
                ' Every successfully copied id is recorded, kitchen row or not, so a later failure
                ' deletes it too.
                allid.Add(j)
            End If
        Next
        Return True
    End Function
End Class
