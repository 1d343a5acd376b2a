Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes t_net from t_total, the percentage in t_disper, the percentage in Label5 and the
    ''' cash discount in t_discash, walking every row of tb_l. SumAmount calls it after refreshing
    ''' the totals, and both discount buttons call it after changing an input.
    ''' </summary>
    Public Sub CalDiscount()
        Dim i As Integer
        Dim disPercent As Double
        Dim disMember As Double
        Dim sumDiscount As New Decimal

        ' On a free bill with a positive net, the cash discount is set to the whole total, so the
        ' subtraction further down brings the net to zero.
        If flag_free = "Y" Then
            If CInt(t_net.Text) > 0 Then
                t_discash.Text = t_total.Text
            End If

        End If

        'DISPERCENT
        disPercent = 0
        disMember = 0
        sumDiscount = 0
        ' Only rows whose fdiscount is Y take a percentage discount. Each row's fodprom caps the
        ' combined percentage that row can receive.
        If CDec(t_disper.Text) > 0 OrElse CInt(Label5.Text) > 0 Then
            For i = 0 To tb_l.Rows.Count - 1
                If tb_l.Rows(i).Item("fdiscount") = "Y" Then
                    ' Example: t_disper 10, Label5 5, fodprom 12, price 200. Since 15 >= 12, the
                    ' row adds 12% (24) to sumDiscount. Label5 takes 5% (10) first, and t_disper
                    ' gets the remaining 7% (14), so the two shares add up to 24.
                    If (CDec(t_disper.Text) + CInt(Label5.Text)) >= tb_l.Rows(i).Item("fodprom") Then
                        sumDiscount = sumDiscount + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                        If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                            ' When Label5 alone reaches the cap, it takes the whole capped amount
                            ' and t_disper adds nothing for this row.
                            If CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                                disMember = disMember + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                                disPercent = disPercent + 0
                            ElseIf CInt(Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                                disMember = disMember + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                                If CDec(t_disper.Text) >= (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                    disPercent = disPercent + (((tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice"))
                                ElseIf CDec(t_disper.Text) < (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                    disPercent = disPercent + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                                End If

                            End If
                        ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                            disMember = disMember + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                            disPercent = disPercent + 0
                        ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                            disMember = disMember + 0
                            disPercent = disPercent + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                        End If
                    Else
                        ' Below the cap, the full combined rate applies and is split by source.
                        ' For example, 5% plus 3% on a price of 100 adds 8 to sumDiscount: 5 to
                        ' disPercent and 3 to disMember.
                        sumDiscount = sumDiscount + (((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice"))
                        disPercent = disPercent + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                        disMember = disMember + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                    End If

                End If
            Next
        End If


        ' The percentage total is rounded up to a whole unit before the cash discount is added.
        ' For example, 23.2 becomes 24, and with 10 cash the total discount is 34.
        sumDiscount = Math.Ceiling(sumDiscount) + CDec(t_discash.Text)
        ' Free bills skip this check, because their cash discount was already set equal to the
        ' total.
        If sumDiscount > CDec(t_total.Text) AndAlso flag_free <> "Y" Then
            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาสินค้าจริง")
            ' Rejecting the discount clears every discount input and both per-source shares, and
            ' the net goes back to the full total.
            t_net.Text = t_total.Text
            t_discash.Text = 0
            t_disper.Text = 0
            TextBox1.Text = 0
            TextBox2.Text = 0
        Else
            If flag_free = "Y" Then
                t_net.Text = "0"
            Else
                ' The "0,0.00" format adds thousands separators, so t_net has the same shape as
                ' t_total.
                t_net.Text = Format(CDec(t_total.Text) - sumDiscount, "0,0.00")
            End If
            ' If a percentage was entered but the net still equals the total, no row took it, so
            ' the percentage field is reset to 0.
            If t_disper.Text <> 0.0 Then
                If t_total.Text = t_net.Text Then
                    MsgBox("ไม่มีรายการสินค้าใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้")
                    t_disper.Text = 0
                End If
            End If

            ' These rounded-up shares per source are what bt_Bill passes to NewPaidBill and to the
            ' print job.
            TextBox1.Text = Math.Ceiling(disPercent)
            TextBox2.Text = Math.Ceiling(disMember)
        End If
    End Sub

    ''' <summary>
    ''' Reads a percentage from the Calculator dialog. An empty result changes nothing, and anything
    ''' above 100 is refused.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.ShowDialog()

        If Calculator.TextBox1.Text <> "" Then
            If CDec(Calculator.TextBox1.Text) <= 100 Then
                ' UserDetail Item(4) is compared as the highest percentage this user may give. A
                ' larger value needs another user's authorisation through LogInauthen.
                If CDec(ShareValue.UserDetail.Item(4)) < CDec(Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!" _
                         & "หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Percent"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()
                        ' Authorisation counts as given when the password box is non-empty after
                        ' the dialog closes. Only then is the authorising user and role kept and
                        ' the new percentage applied.
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            t_disper.Text = Calculator.TextBox1.Text
                            CalDiscount()
                        End If
                    Else

                        ' Declining keeps the previous t_disper and only recomputes with it.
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
    ''' Reads a cash discount from the Calculator dialog. It may not exceed t_total, and UserDetail
    ''' Item(5) is the limit above which authorisation is required.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.ShowDialog()

        If Calculator.TextBox1.Text <> "" Then
            If CDec(Calculator.TextBox1.Text) <= CDec(t_total.Text) Then
                If CDec(ShareValue.UserDetail.Item(5)) < CDec(Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!" _
                         & "หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์ ใส่ รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.amt = CDec(Calculator.TextBox1.Text)
                        LogInauthen.discount = "Cash"
                        LogInauthen.type = "Bill"
                        LogInauthen.ShowDialog()

                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = LogInauthen.UserAuthen
                            RoleAuthen = LogInauthen.RoleAuthen
                            ' The cash amount is rounded up, so 12.3 is stored as 13.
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
                MsgBox("ไม่สามารถให้ส่วนลดเกินราคาสินค้า")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Settles the bill. It refreshes the totals, checks the amounts received, adds service charge
    ''' and VAT to the net, saves the paid bill, then updates the orders, queues printing and closes
    ''' the table.
    ''' </summary>
    Private Sub bt_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Bill.Click
        Dim billid As Integer
        Dim vatcharge As Integer
        Dim servicecharge As Integer

        ' SumAmount runs first so every check below sees the current total, discounts and net.
        SumAmount()
        ' The "0,0.00" format renders zero as "00.00", so a zero-total bill is not asked for an
        ' amount received.
        If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
            MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf CDec(t_rnet.Text) < 0 Then
            MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าสินค้า!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_net.Text) Then
            MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต  , Voucher", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim net As Decimal
            Dim paperbill As Integer
            net = 0
            vatcharge = 0
            servicecharge = 0
            If CDec(t_net.Text) > 0 Then
                If ShareValue.SV_Charge = "Y" Then
                    If ShareValue.Vat_Type = "E" And ShareValue.show_invoice = "Y" Then
                        ' A setting of "D" bases the charge on the discounted net; any other value
                        ' bases it on the gross total. For example, with net 1000, total 1100, VAT
                        ' 7% on net and service 10% on total, VAT is 70 and service is 110, so net
                        ' becomes 1180. Floor drops the fractions.
                        vatcharge = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        servicecharge = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        net = t_net.Text + vatcharge + servicecharge
                    Else
                        servicecharge = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        net = t_net.Text + servicecharge
                    End If
                Else
                    If ShareValue.Vat_Type = "E" And ShareValue.show_invoice = "Y" Then
                        vatcharge = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        net = t_net.Text + vatcharge
                    Else
                        net = t_net.Text
                    End If
                End If
            Else
                net = "0.00"
            End If
            ' paperbill carries the VAT percentage to the saved and printed bill. It is 0 when
            ' invoices are off or the VAT type is N.
            If ShareValue.show_invoice = "N" Then
                paperbill = 0
            ElseIf ShareValue.Vat_Type = "N" Then
                paperbill = 0
            Else
                paperbill = ShareValue.Vat_Percent
            End If
            If CDec(t_net.Text) < 0 Then
                MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ")
                Exit Sub
            End If

            ' The order update, cashier step and printing happen only when NewPaidBill returns
            ' True. Otherwise the error message below is shown.
            If ObjAcc.NewPaidBill(billid, tbname, lot, t_total.Text, net, t_disper.Text, t_discash.Text, t_discount.Text, txt_idm.Text, Label5.Text, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), paperbill, ShareValue.Vat_cal, ShareValue.SV_cal, servicecharge, vatcharge, TextBox1.Text, TextBox2.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, t_rcreditno.Text, 0, 0, "", credit_name, flag_free) = True Then
                If UpdateOrder(billid) Then
                    Call Casheir(billid)

                    If ShareValue.Bill_Print = "Y" Then
                        m_MessageMonitorThread = MessageMonitorThread2.GetInstance
                        ' On a free bill, the printed service and VAT percentages are forced to 0.
                        m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("จัดส่ง", "จ่าย", billid, t_disper.Text, t_discash.Text, net, tbname, lot, txt_idm.Text, Label5.Text, IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), IIf(flag_free = "Y", 0, paperbill), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", t_total.Text, TextBox3.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo, TextBox1.Text, TextBox2.Text, 0, 0, ""))
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        Me.Close()
                        ' The table key is tbname alone when lot is 0, otherwise tbname and lot
                        ' joined by an underscore, such as T5_2.
                        ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & lot))
                        frm_dev_list.Show()
                        Me.Cursor = System.Windows.Forms.Cursors.Default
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
    End Sub

End Class
