' Applies discounts to an open bill and settles it. Button1 and Button2 read a percentage or cash
' discount from the Calculator dialog and check it against the current user's limits in
' ShareValue.UserDetail. An amount over the limit goes to LogInauthen first. Both buttons then
' call CalDiscount, which recomputes t_net and splits the percentage discount into TextBox1 and
' TextBox2. bt_Bill_Click checks the received payments and adds service charge and VAT to the net.
' It then saves the bill through ObjAcc.NewPaidBill, updates the order, can queue a printout, and
' closes the table.
Imports System.Math
Imports POS_Restaurant.Manage

Partial Public Class Order_Bill_dev1024
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the net from t_total, the percentage in t_disper, the promotional percentage in
    ''' Label5 and the cash amount in t_discash. The buttons call it after every change, so it reads
    ''' every input again each time.
    ''' </summary>
    Sub CalDiscount()

        ' For a free bill the cash discount becomes the whole total. Because flag_free is "Y", the
        ' over-total check below is skipped and the net is forced to "0".
        If flag_free = "Y" Then
            If CInt(t_net.Text) > 0 Then
                t_discash.Text = t_total.Text
            End If
        End If
        Dim t As Integer
        Dim sum_amt As Double = 0
        Dim sum_amt2 As Double = 0
        Dim Sum_discount As Decimal = 0

        ' The loop runs only when a percentage applies. Otherwise Sum_discount stays 0, so the net
        ' is just the total minus the cash discount.
        If CDec(t_disper.Text) > 0 OrElse CInt(Label5.Text) > 0 Then
            For t = 0 To tb_l.Rows.Count - 1
                'เฉพาะรายการที่ ลดราคาได้ตามโปรโมชั่น

                If tb_l.Rows(t).Item("fdiscount") = "Y" Then
                    ' fodprom caps the combined percentage for each line. Example: ordprice 200,
                    ' fodprom 20, Label5 15, t_disper 10. The sum of 25 is over the cap, so
                    ' Sum_discount gains 40.
                    If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(t).Item("fodprom") Then
                        'ลดเท่าส่วนลดโปรโมชั่น label5.Text หรือ textbox  DEV 1.04.2023 
                        'ส่วนลดเต็มจำนวน
                        Sum_discount += (tb_l.Rows(t).Item("fodprom") / 100) * tb_l.Rows(t).Item("ordprice")
                        'ลดเท่าส่วนลดสะสม   (ส่วนลดโปรโมชั่น+ส่วนลดพิเศษ)
                        If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                            ' Label5 takes its share first, up to the cap, and t_disper gets what
                            ' is left. In the example, sum_amt2 gains 15% of 200 (30) and sum_amt
                            ' gains the remaining 5% (10), which matches the 40.
                            If CInt(Label5.Text) >= tb_l.Rows(t).Item("fodprom") Then
                                sum_amt2 += (tb_l.Rows(t).Item("fodprom") / 100) * tb_l.Rows(t).Item("ordprice")
                                sum_amt += 0
                            ElseIf CInt(Label5.Text) < tb_l.Rows(t).Item("fodprom") Then
                                sum_amt2 += (CDec(Label5.Text) / 100) * tb_l.Rows(t).Item("ordprice")
                                If CDec(t_disper.Text) >= tb_l.Rows(t).Item("fodprom") - CInt(Label5.Text) Then
                                    sum_amt += ((tb_l.Rows(t).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(t).Item("ordprice")
                                ElseIf CDec(t_disper.Text) < tb_l.Rows(t).Item("fodprom") - CInt(Label5.Text) Then
                                    sum_amt += (CDec(t_disper.Text) / 100) * tb_l.Rows(t).Item("ordprice")
                                End If
                            End If
                        ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                            sum_amt2 += (tb_l.Rows(t).Item("fodprom") / 100) * tb_l.Rows(t).Item("ordprice")
                            sum_amt += 0
                        ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                            sum_amt2 += 0
                            sum_amt += (tb_l.Rows(t).Item("fodprom") / 100) * tb_l.Rows(t).Item("ordprice")
                        End If
                    Else
                        '-- ลดตามส่วนลดปกติ 100%
                        Sum_discount += (((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(t).Item("ordprice"))
                        'ลดเท่าส่วนลดสะสม   (ส่วนลดโปรโมชั่น+ส่วนลดพิเศษ) 100%
                        sum_amt += (CDec(t_disper.Text) / 100) * tb_l.Rows(t).Item("ordprice")
                        ' Under the cap each percentage is applied in full to its own sum. For
                        ' example, 5% + 5% on 200 adds 10 to each sum and 20 to Sum_discount.
                        sum_amt2 += (CDec(Label5.Text) / 100) * tb_l.Rows(t).Item("ordprice")

                    End If
                End If

            Next
        End If


        ' Only the percentage part is rounded up to a whole amount. The cash discount is already
        ' whole, because both buttons round it up before storing it.
        Sum_discount = Ceiling(Sum_discount) + CDec(t_discash.Text)

        ' If discounts exceed the total, both discount entries are zeroed and net goes back to the
        ' total, and TextBox1 and TextBox2 are cleared.
        If Sum_discount > CDec(t_total.Text) AndAlso flag_free <> "Y" Then
            ' The reset also clears a percentage or cash amount that was approved earlier, so
            ' pressing the button again starts from zero.
            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาสินค้าจริง")
            t_net.Text = t_total.Text
            t_discash.Text = 0   'กรณีก่อนหน้าอนุมัติ กดซ้ำ
            t_disper.Text = 0   'กรณีก่อนหน้าอนุมัติ กดซ้ำ
            TextBox1.Text = 0
            TextBox2.Text = 0
        Else

            ' A free bill shows a net of "0" whatever the discounts add up to.
            If flag_free = "Y" Then
                t_net.Text = "0"

            Else
                t_net.Text = Format(CDec(t_total.Text) - Sum_discount, "0,0.00")
            End If

            'ไม่มีการลดตามเงื่อนไข %
            If t_disper.Text <> 0 Then
                ' This compares the text of the two boxes. If the net still reads the same as the
                ' total, no line accepted the percentage, so t_disper is cleared.
                If t_total.Text = t_net.Text Then
                    MsgBox("ไม่มีรายการสินค้าใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้")
                    t_disper.Text = 0
                End If
            End If

            ' Both shares are rounded up on their own. Their sum can therefore exceed the rounded
            ' Sum_discount by one.
            TextBox1.Text = Math.Ceiling(sum_amt)
            TextBox2.Text = Math.Ceiling(sum_amt2)
        End If
    End Sub
    ''' <summary>
    ''' Percentage discount. Input above 100 is refused. Input above the user's limit in
    ''' UserDetail(4) needs another user's password.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> "" Then


            If CDec(Calculator.TextBox1.Text) <= 100 Then

                If CDec(ShareValue.UserDetail(4)) < CDec(Calculator.TextBox1.Text) Then
                    ' If the user picks Cancel, the discount is recalculated with the old t_disper
                    ' unchanged. If the login dialog closes with an empty password, nothing
                    ' changes at all.
                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Percent"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            t_disper.Text = Calculator.TextBox1.Text
                            CalDiscount()
                        End If

                    Else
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
    ''' <summary>
    ''' Cash discount. It must not exceed t_total, and the limit is UserDetail(5). The accepted
    ''' amount is rounded up, so 49.25 becomes 50.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> "" Then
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

                            t_discash.Text = Ceiling(CDec(Calculator.TextBox1.Text))
                            CalDiscount()
                        End If

                    Else
                        CalDiscount()
                    End If
                Else
                    t_discash.Text = Ceiling(CDec(Calculator.TextBox1.Text))
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกินราคาสินค้า")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates and saves the payment. Every check that fails exits before anything is written.
    ''' </summary>
    Private Sub bt_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Bill.Click

        ' SumAmount runs first. The checks below read t_rtotal and t_rnet.
        SumAmount()

        ' A total that reads "00.00" is allowed through with nothing received.
        If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
            MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If CDec(t_rnet.Text) < 0 Then
            MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าสินค้า!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Card, voucher, deposit and debt amounts give no change, so together they may not exceed
        ' the net.
        If CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_net.Text) Then
            MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต  , Voucher", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        ' i_service1 and i_vat1 are Integers and are floored, so the surcharges are whole amounts.
        ' i_service1 and i_vat1 stay 0 when their branch does not run.
        Dim i_net2 As Decimal, i_service1, i_vat1, i_vat2 As Integer

        If Not CDec(t_net.Text) > 0 Then
            i_net2 = "0.00"
        Else

            ' Each surcharge uses the net as its base when its _cal setting is "D", and the total
            ' otherwise. Example: net 1000, total 1100, VAT 7% on net gives 70, and service 10% on
            ' total gives 110, so i_net2 is 1180.
            If ShareValue.SV_Charge = "Y" Then
                ' VAT is added to i_net2 only for type "E" when invoices are shown. In every other
                ' case i_vat1 stays 0.
                If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                    i_vat1 = Math.Floor((IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent) / 100)
                    i_service1 = Math.Floor((IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent) / 100)
                    i_net2 = t_net.Text + i_vat1 + i_service1
                Else
                    i_service1 = Math.Floor((IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent) / 100)
                    i_net2 = t_net.Text + i_service1
                End If

            Else
                If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                    i_vat1 = Math.Floor((IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent) / 100)
                    i_net2 = t_net.Text + i_vat1
                Else
                    i_net2 = t_net.Text
                End If

            End If
        End If

        ' i_vat2 records the VAT rate, not an amount. It is 0 when invoices are hidden or the type
        ' is "N", and Vat_Percent otherwise.
        If ShareValue.show_invoice = "N" Then
            i_vat2 = 0
        ElseIf ShareValue.Vat_Type = "N" Then
            i_vat2 = 0
        Else
            i_vat2 = ShareValue.Vat_Percent
        End If

        If CDec(t_net.Text) < 0 Then
            MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ")
            Exit Sub
        End If
        ' billid1 starts at 0. UpdateOrder, Casheir and the print job all receive it after
        ' NewPaidBill.
        Dim billid1 As Integer

        'เพิ่ม column ใหม่ใน bill_tmp deV 18/02/2563
        If ObjAcc.NewPaidBill(billid1, tbname, lot, CDec(t_total.Text), i_net2, CDec(t_disper.Text), CDec(t_discash.Text), CDec(t_discount.Text), txt_idm.Text, Label5.Text, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), i_vat2, ShareValue.Vat_cal, ShareValue.SV_cal, i_service1, i_vat1, TextBox1.Text, TextBox2.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, t_rcreditno.Text, 0, 0, "", credit_name, flag_free) Then
            ' If UpdateOrder returns False, the form stays open and nothing further runs.
            Dim chk As Boolean = UpdateOrder(billid1)

            If chk Then

                Casheir(billid1)
                If ShareValue.Bill_Print = "Y" Then

                    m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                    ' The job goes to a single shared monitor instance, and the form's values are
                    ' read into it before the form closes. A free bill prints with zero service
                    ' and VAT rates.
                    m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("จัดส่ง", "จ่าย", billid1, t_disper.Text, t_discash.Text, i_net2, tbname, lot, txt_idm.Text, Label5.Text, IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, i_vat2), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", t_total.Text, TextBox3.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo, TextBox1.Text, TextBox2.Text, 0, 0, ""))
                    Me.Cursor = Cursors.WaitCursor
                    Me.Close()
                    ' The table is closed by its plain name when lot is 0, and by name_lot
                    ' otherwise, for example T5_2. Both branches close the form, close the table
                    ' and show frm_dev_list.
                    ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                    frm_dev_list.Show()
                    Me.Cursor = Cursors.Default

                Else

                    Me.Close()
                    ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                    frm_dev_list.Show()
                End If
            End If
        Else
            ' When NewPaidBill fails, nothing else runs, and the order and table stay as they were.
            MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

    End Sub
End Class
