' Applies bill-level discounts and turns a table's order into a bill. The two discount buttons
' read a value from the Calculator dialog and check it against a hard ceiling and the user's limit
' in ShareValue.UserDetail. An over-limit value is passed to LogInauthen for a second password,
' then t_disper or t_discash is written and CalDiscount is called. bt_Bill_Click computes service
' charge and VAT from ShareValue settings and runs SpiltOrder to copy qualifying rows into new
' orders. It then creates the bill through ObjAcc, updates the orders, optionally queues printing,
' closes the table and returns to Table_frm.
Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> "" Then
            ' Percent ceiling is 100 inclusive, so 100 is accepted and 100.5 gets the warning;
            ' CDec throws on non-numeric text.
            If CDec(Calculator.TextBox1.Text) <= 100 Then
                ' The comparison is strict: with UserDetail(4) at 10, an entry of 10 applies
                ' directly and 15 asks for authorization.
                If CDec(ShareValue.UserDetail(4)) < CDec(Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        ' LogInauthen gets the amount, discount kind and scope before ShowDialog
                        ' so it has them while the approver logs in.
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Percent"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        ' A blank password after the dialog closes counts as cancelled, leaving
                        ' t_disper and the approver fields unchanged.
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            t_disper.Text = Calculator.TextBox1.Text
                            CalDiscount()
                        End If
                    Else
                        ' Declining the prompt still recalculates, but with the t_disper value
                        ' already on the form, so the over-limit entry is not applied.
                        CalDiscount()
                    End If
                Else
                    t_disper.Text = Calculator.TextBox1.Text
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกิน 100 %")
            End If

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> "" Then
            ' Cash ceiling is the food total: with t_total 450, an entry of 450 passes and 450.5
            ' is refused.
            If CDec(Calculator.TextBox1.Text) <= CDec(t_total.Text) Then
                If CDec(ShareValue.UserDetail(5)) < CDec(Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์ ใส่ รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Cash"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen

                            ' Math.Ceiling rounds cash up after the checks, so 12.10 becomes 13.
                            t_discash.Text = Math.Ceiling(CDec(Calculator.TextBox1.Text))
                            CalDiscount()
                        End If
                    Else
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
        SumAmount()

        Dim billid As Integer
        ' Charge and VAT amounts are Integers taken through Math.Floor, so fractions are dropped
        ' rather than rounded.
        Dim vatamt As Integer = 0
        Dim Chargeamt As Integer = 0
        Dim netamt As Decimal
        ' Charges and VAT apply only to a positive net; a zero or negative net gives netamt 0.
        If CDec(t_net.Text) > 0 Then
            If ShareValue.SV_Charge = "Y" Then
                ' VAT is added on top only when Vat_Type is "E" and show_invoice is "Y". Each base
                ' is t_net when its *_cal flag is "D", otherwise t_total. Example: t_net 900,
                ' t_total 1000, VAT 7 with Vat_cal "D" gives 63; service charge 10 with another
                ' SV_cal gives 100; netamt is 1063.
                If ShareValue.Vat_Type = "E" And ShareValue.show_invoice = "Y" Then
                    vatamt = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                    Chargeamt = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                    netamt = CDec(t_net.Text) + vatamt + Chargeamt
                Else
                    Chargeamt = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                    netamt = CDec(t_net.Text) + Chargeamt
                End If
            Else
                If ShareValue.Vat_Type = "E" And ShareValue.show_invoice = "Y" Then
                    vatamt = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                    netamt = CDec(t_net.Text) + vatamt
                Else
                    netamt = CDec(t_net.Text)
                End If
            End If
        Else
            netamt = CInt("0.00")
        End If

        ' Vat is the rate stored on the bill, not an amount. It is 0 when invoices are hidden or
        ' Vat_Type is "N", otherwise Vat_Percent, even when no VAT was added to netamt.
        Dim Vat As Integer
        If ShareValue.show_invoice = "N" Then
            Vat = 0
        Else
            If ShareValue.Vat_Type = "N" Then
                Vat = 0
            Else
                Vat = ShareValue.Vat_Percent
            End If
        End If

        ' A negative net only shows a warning. SpiltOrder runs only in the other case, so its
        ' database changes are made before the bill exists.
        If CDec(t_net.Text) < 0 Then
            MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ")
            'create boolean for spilt order of Kitchen

        ElseIf SpiltOrder() Then
            If flag_free = "Y" Then
                ' Complimentary bills go through NewFreeBill and all others through NewBill. A False
                ' result leaves billid unusable, hence the warning below.
                If ObjAcc.NewFreeBill(billid, tbname, lot, CDec(t_total.Text), netamt, CDec(t_disper.Text), CDec(t_discash.Text), CDec(t_discount.Text), Label13.Text, CInt(Label5.Text), IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), Vat, flag_free, ShareValue.Vat_cal, ShareValue.SV_cal, Chargeamt, vatamt, CInt(TextBox1.Text), CInt(TextBox2.Text), flag_free) Then
                    ' UpdateOrder is called with billid after the bill call; if it returns False
                    ' the form stays open with no message.
                    If UpdateOrder(billid) Then
                        If ShareValue.Bill_Print = "Y" Then
                            ' Printing is handed to the shared MessageMonitorThread2 instance.
                            ' CInt rounds the discounts to whole numbers (7.5 becomes 8), and a
                            ' complimentary bill prints 0 for service and VAT rates.
                            m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                            m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("บิล", "บิล", billid, CInt(t_disper.Text), CInt(t_discash.Text), netamt, tbname, lot, Label13.Text, CInt(Label5.Text), IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, Vat), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", 0, 0, 0, 0, 0, 0, "", "", "", "", CInt(TextBox1.Text), CInt(TextBox2.Text), 0, 0, ""))
                            Me.Cursor = Cursors.WaitCursor
                            ' The table key is tbname when lot is 0, otherwise tbname and lot
                            ' joined by an underscore, e.g. A5 with lot 2 gives A5_2.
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
                    MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' NewBill receives the same values as NewFreeBill except the extra flag_free
                ' passed there after Vat.
                If ObjAcc.NewBill(billid, tbname, lot, CDec(t_total.Text), netamt, CDec(t_disper.Text), CDec(t_discash.Text), CDec(t_discount.Text), Label13.Text, CInt(Label5.Text), IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), Vat, ShareValue.Vat_cal, ShareValue.SV_cal, Chargeamt, vatamt, CInt(TextBox1.Text), CInt(TextBox2.Text), flag_free) Then
                    If UpdateOrder(billid) Then
                        If ShareValue.Bill_Print = "Y" Then
                            m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                            m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("บิล", "บิล", billid, CInt(t_disper.Text), CInt(t_discash.Text), netamt, tbname, lot, Label13.Text, CInt(Label5.Text), IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, Vat), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", 0, 0, 0, 0, 0, 0, "", "", "", "", CInt(TextBox1.Text), CInt(TextBox2.Text), 0, 0, ""))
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
                    MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each tb_r row whose ordid is found in tb_l and whose fodsusales is "N", creates a new
    ''' order from the old one with the row's quantity and price. When the row has the kitchen
    ''' status and Show_Kitchen is "Y", its kitchen quantity moves to new kitstat rows. Returns True
    ''' when every copy succeeds, including when no row qualifies.
    ''' </summary>
    Function SpiltOrder() As Boolean
        Dim ordid_NEW As Integer
        Dim ordid_OLD As Integer
        ' arr holds new order ids and kitrows the tb_r indexes whose kitchen quantity was reduced;
        ' both exist only to undo this call's work on failure.
        Dim arr As New ArrayList
        Dim i As Integer
        Dim j_delete As Integer
        Dim sql As String
        Dim sql_kit, sql_kit_set As String
        Dim kitrows As New ArrayList
        For i = 0 To tb_r.Rows.Count - 1 Step 1
            ' A result of -1 from CheckIndex means the ordid is absent from tb_l, and the row is
            ' skipped.
            ordid_OLD = CheckIndex(tb_l, "ordid", tb_r.Rows(i).Item("ordid"))
            If tb_r.Rows(i).Item("fodsusales") = "N" And ordid_OLD <> -1 Then
                ' Reset before each call so a failed copy cannot leave the previous id in place.
                ordid_NEW = 0
                If Not ObjAcc.NewOrder_ByOLDid(ordid_NEW, tb_r.Rows(i).Item("ordid"), tb_r.Rows(i).Item("ordqty"), tb_r.Rows(i).Item("ordprice")) Then
                    ' Undoes this call's earlier copies by deleting, for each new id, its kitstat,
                    ' ordtrans_sp and ordtrans rows in that order.
                    For j_delete = 0 To arr.Count - 1 Step 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", arr.Item(j_delete))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & arr.Item(j_delete))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & arr.Item(j_delete))
                    Next
                    ' Adds back the quantities subtracted from the old kitchen rows earlier in the
                    ' loop.
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k).Item("ordqty"), tb_r.Rows(k).Item("ordid"))
                    Next

                    Return False
                Else
                    If tb_r.Rows(i).Item("ordstat") = "ครัว" Then
                        If ShareValue.Show_Kitchen = "Y" Then

                            ' Subtracts the copied quantity from the old order's kitchen row, e.g.
                            ' kstqty 5 with ordqty 2 leaves 3.
                            sql = "Update kitstat  set  kstqty = kstqty - " & tb_r.Rows(i).Item("ordqty") & " WHERE kstordid = " & tb_r.Rows(i).Item("ordid")
                            ObjAcc.ExecNonquery(sql)
                            kitrows.Add(i)

                            ' The two inserts split on fodgrp. Rows outside the group named by the
                            ' literal use ordfnamesp, while rows in it join fodsetmast and use
                            ' fodsetname, so a new order matches at most one insert.
                            sql_kit = "INSERT INTO kitstat " & _
                                        "( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " & _
                                        " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent " & _
                                       " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
                                        " WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "
                            ' The placeholder takes the new id, so kitstat is built from the new
                            ' order's ordtrans row with the fixed status literal and its ordqty.
                            sql_kit = sql_kit.Replace("<ordid>", ordid_NEW)
                            ObjAcc.ExecNonquery(sql_kit)

                            sql_kit_set = "INSERT INTO kitstat " & _
                                       "( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " & _
                                       " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent " & _
                                      " FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid " & _
                                       " WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                            sql_kit_set = sql_kit_set.Replace("<ordid>", ordid_NEW)
                            ObjAcc.ExecNonquery(sql_kit_set)

                        End If
                    End If
                    ' Every successfully created id is recorded, whether or not it went to the
                    ' kitchen, so a later failure removes all of them.
                    arr.Add(ordid_NEW)
                End If
            End If
        Next
        Return True

    End Function
End Class
