Imports System.Data
Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form


    Public Sub CalDiscount()
        '======================================================
        'Prepare Discount price
        '======================================================
        Dim i As Integer
        Dim TotalDiscount As Double = 0
        Dim TotalFDis As Double = 0
        Dim SumDis As Decimal = 0

        ' For a free bill with a positive net, the cash discount is set to the whole total, so the
        ' net works out to zero below. The over-total check further down is skipped for free
        ' bills.
        If flag_free = "Y" Then
            If CInt(t_net.Text) > 0 Then
                t_discash.Text = t_total.Text  'field pve_cash in tarpv_detail = ordprice at tarpv_order
            End If
        End If


        ' The item loop runs only when a percentage rate or a member rate is set. Otherwise SumDis
        ' ends up as the cash discount alone.
        If CDec(t_disper.Text) > 0 OrElse CInt(Label5.Text) > 0 Then

            For i = 0 To tb_l.Rows.Count - 1
                '======================================================
                'Item discount
                '======================================================
                If tb_l.Rows(i)("fdiscount") = "Y" Then
                    ' This is the same cap split that UpdateOrder uses, but here it is summed
                    ' without rounding each row. For example, price 100, cap 15, member 10 and
                    ' percent 10 add 15 to SumDis, 10 to TotalFDis and 5 to TotalDiscount.
                    If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                        SumDis = SumDis + (tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice")
                        ' When both rates are set and the member rate alone reaches the cap, the
                        ' whole capped amount goes to the member total.
                        If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                            'or item discount < bill discount ---> def percent = item discount + 0 else percent = 0 + item discount
                            If CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                                TotalFDis = TotalFDis + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                                TotalDiscount = TotalDiscount + 0

                            ElseIf CInt(Label5.Text) < tb_l.Rows(i)("fodprom") Then
                                TotalFDis = TotalFDis + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice"))
                                If CDec(t_disper.Text) >= tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                    TotalDiscount = TotalDiscount + ((tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) / 100 * tb_l.Rows(i)("ordprice"))
                                ElseIf CDec(t_disper.Text) < tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                    TotalDiscount = TotalDiscount + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice"))
                                End If
                            End If


                        ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                            ' With only the member rate set, the capped amount all counts as
                            ' member discount.
                            TotalFDis = TotalFDis + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                            TotalDiscount = TotalDiscount + 0
                        ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                            TotalFDis = TotalFDis + 0
                            ' With only the percentage set, the capped amount all counts as
                            ' percentage discount.
                            TotalDiscount = TotalDiscount + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                        End If

                    Else
                        ' Below the cap, both rates apply in full. For example, price 100, percent
                        ' 5 and member 3 add 8 to SumDis, 5 to TotalDiscount and 3 to TotalFDis.
                        SumDis = SumDis + (((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i)("ordprice"))
                        TotalDiscount = TotalDiscount + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice"))
                        TotalFDis = TotalFDis + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice"))
                    End If
                End If
            Next
        End If

        ' The item discount is rounded up once for the whole bill, and then the cash discount is
        ' added. For example, 12.4 becomes 13, and with 20 cash the result is 33.
        SumDis = System.Math.Ceiling(SumDis) + CDec(t_discash.Text)
        ' When the discounts exceed the total, the net goes back to the total and the cash
        ' discount, percentage and both display totals are cleared. Label5, the member rate, is
        ' not cleared.
        If SumDis > CDec(t_total.Text) AndAlso flag_free <> "Y" Then

            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาสินค้าจริง")
            t_net.Text = t_total.Text
            t_discash.Text = 0
            t_disper.Text = 0
            TextBox1.Text = 0
            TextBox2.Text = 0

        Else
            If flag_free = "Y" Then
                t_net.Text = "0"
            Else
                ' The net is formatted with thousands grouping and two decimals, so later code
                ' that reads t_net converts this text.
                t_net.Text = Format(CDec(t_total.Text) - SumDis, "0,0.00")
            End If

            If Not CDbl(t_disper.Text) = 0 Then
                ' This compares the two texts. When a percentage is set but the net text still
                ' equals the total text, no item took the percentage, so the percentage is
                ' cleared.
                If t_total.Text = t_net.Text Then
                    MsgBox("ไม่มีรายการสินค้าใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้")
                    t_disper.Text = 0
                End If
            End If


            ' Each display total is rounded up on its own, so their sum can be larger than the
            ' rounded SumDis. For example, 2.3 and 1.3 show as 3 and 2, while SumDis rounds 3.6 to
            ' 4.
            TextBox1.Text = System.Math.Ceiling(TotalDiscount)
            TextBox2.Text = System.Math.Ceiling(TotalFDis)

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '======================================================
        'Prepare Increase by percent 
        '======================================================
        Calculator.ShowDialog()

        ' An empty calculator entry leaves every discount as it was.
        If Not Calculator.TextBox1.Text = "" Then
            If Not CDec(Calculator.TextBox1.Text) > 100 Then
                ' A percentage above the value in ShareValue.UserDetail(4) needs a second user.
                ' When this user cancels, only a recalculation runs and t_disper keeps its old
                ' value.
                If CDec(ShareValue.UserDetail(4)) < CDec(Calculator.TextBox1.Text) Then

                    Dim msg = MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel)

                    If msg = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Percent"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        ' The new percentage and the authorising user and role are taken only when
                        ' LogInauthen returns with a password entered. Otherwise nothing changes.
                        If Not LogInauthen.PasswordTextBox.Text = "" Then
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

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '======================================================
        'Prepare Increase by cash
        '======================================================
        Calculator.ShowDialog()

        If Not Calculator.TextBox1.Text = "" Then
            ' A cash discount may not exceed t_total. The limit for this user is
            ' ShareValue.UserDetail(5).
            If Not CDec(Calculator.TextBox1.Text) > CDec(t_total.Text) Then
                If CDec(ShareValue.UserDetail(5)) < CDec(Calculator.TextBox1.Text) Then

                    Dim msg = MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์ ใส่ รหัสผ่าน ", MsgBoxStyle.OkCancel)

                    If msg = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Cash"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        If Not LogInauthen.PasswordTextBox.Text = "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            ' Cash discounts are rounded up to a whole unit, so 12.3 is stored as
                            ' 13.
                            t_discash.Text = System.Math.Ceiling(CDec(Calculator.TextBox1.Text))
                            CalDiscount()
                        End If
                    Else
                        CalDiscount()
                    End If

                Else
                    t_discash.Text = System.Math.Ceiling(CDec(Calculator.TextBox1.Text))
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกินราคาสินค้า")
            End If
        End If
    End Sub

    Private Sub bt_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Bill.Click
        '======================================================
        'Update bill
        '======================================================
        SumAmount()
        ' These checks compare text, after SumAmount has run. The first one stops a bill that has
        ' a nonzero total but no amount received.
        If t_rtotal.Text = "0" AndAlso Not t_total.Text = "00.00" Then
            MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf CDec(t_rnet.Text) < 0 Then
            MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าสินค้า!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)


        ElseIf CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_net.Text) Then
            MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต  , Voucher", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else


            Dim bill_id As Integer
            Dim VatStatus As Integer = 0
            Dim vat As Integer = 0
            Dim amt_plus As Integer = 0
            Dim amt_plus_vat As Decimal = 0

            If CDec(t_net.Text) > 0 Then
                If ShareValue.SV_Charge = "Y" Then
                    If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                        ' VAT and service charge are floored into Integer variables. Each takes
                        ' t_net as its base when its *_cal setting is "D" and t_total otherwise.
                        ' For example, net 950, total 1000, service 10% on "D" and VAT 7% on
                        ' another setting give 95 and 70, so amt_plus_vat is 1115.
                        vat = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        amt_plus = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        amt_plus_vat = t_net.Text + vat + amt_plus
                    Else
                        amt_plus = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        amt_plus_vat = t_net.Text + amt_plus
                    End If

                Else
                    If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                        vat = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        amt_plus_vat = t_net.Text + vat
                    Else
                        amt_plus_vat = t_net.Text
                    End If
                End If
            Else
                ' A zero net bill carries no service charge or VAT.
                amt_plus_vat = "0.00"
            End If

            ' VatStatus is the VAT rate passed with the bill. It is 0 when invoices are off or
            ' Vat_Type is "N".
            If ShareValue.show_invoice = "N" Then
                VatStatus = 0
            Else
                If ShareValue.Vat_Type = "N" Then
                    VatStatus = 0
                Else
                    VatStatus = ShareValue.Vat_Percent
                End If
            End If

            If CDec(t_net.Text) < 0 Then
                MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ")
            Else
                ' bill_id is read after this call by UpdateOrder, Casheir and the print job. A
                ' False result only shows an error message, and the form stays open.
                If ObjAcc.NewPaidBill(bill_id, tbname, lot, CDec(t_total.Text), amt_plus_vat, t_disper.Text, t_discash.Text, t_discount.Text _
                                                   , txt_idm.Text, CInt(Label5.Text), IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0) _
                                                   , VatStatus, ShareValue.Vat_cal, ShareValue.SV_cal, amt_plus, vat, TextBox1.Text, TextBox2.Text, CDec(t_rcash.Text), CDec(t_rcreditcash.Text) _
                                                   , CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, 0, 0, "", credit_name, flag_free) Then

                    ' UpdateOrder must run before Casheir. It marks the billed rows as paid, and
                    ' Casheir's queries look only for unpaid or non-cancelled orders. If the order
                    ' were reversed, those orders would still count as open, so the lot would stay
                    ' active, the IncludeBill links would stay open and the seat record would not
                    ' close.
                    If UpdateOrder(bill_id) Then

                        Casheir(bill_id)
                        If ShareValue.Bill_Print = "Y" Then
                            m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                            ' Printing is queued on the shared MessageMonitorThread2 instance. The
                            ' received amounts are converted with CInt, which rounds to whole
                            ' numbers. A free bill sends 0 for both the service rate and the VAT
                            ' rate.
                            m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("จัดส่ง", "จ่าย", bill_id, t_disper.Text, CInt(t_discash.Text) _
                                                                                , amt_plus_vat, tbname, lot, txt_idm.Text, Label5.Text, IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)) _
                                                                                , IIf(flag_free = "Y", 0, VatStatus), ShareValue.Bill_copy, ShareValue.Bill_language _
                                                                                , ShareValue.Vat_Type, "", t_total.Text, TextBox3.Text, CInt(t_rcash.Text), CInt(t_rcreditcash.Text) _
                                                                                , CInt(t_rgif.Text), CInt(t_rnet.Text), ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo _
                                                                                , TextBox1.Text, TextBox2.Text, 0, 0, ""))


                            ' The form is closed before the table is released. The table key is
                            ' the bare table name when the lot is 0, and otherwise the name, an
                            ' underscore and the lot. The two branches differ only in the wait
                            ' cursor.
                            Cursor = Cursors.WaitCursor
                            Me.Close()
                            ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                            frm_dev_list.Show()
                            Cursor = Cursors.Default
                        Else
                            Me.Close()
                            ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                            frm_dev_list.Show()
                        End If
                    End If

                Else
                    MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If



            End If
        End If

    End Sub

End Class
