' Discount and payment handling for the order-bill form. CalDiscount splits percentage discounts
' over the discountable lines of tb_l, adds the cash discount and writes the net and the two
' discount shares back to the form. Button1 and Button2 read a value from the Calculator dialog,
' check it against the user's limit (asking for another login when it is exceeded), store it and
' then call CalDiscount. bt_Bill_Click checks the received amounts, adds service charge and VAT,
' saves the bill through ObjAcc, queues printing and closes the table.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports POS_Restaurant.Print_Document
Imports POS_Restaurant.Manage

Partial Public Class Order_Bill_dev800
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds t_net, TextBox1 (percent share) and TextBox2 (Label5 share) from t_disper, Label5,
    ''' t_discash and the rows of tb_l, so it must run again after any of those change. Only rows
    ''' with fdiscount "Y" are discounted, and a row's fodprom caps the combined rate for that row.
    ''' </summary>
    Public Sub CalDiscount()
        Dim i As Integer
        Dim disPercent, disMember As Double
        Dim sumDiscount As Decimal

        ' A free bill with a positive net turns the whole total into cash discount, so the sum
        ' below can reach the full total.
        If flag_free = "Y" Then
            If CInt(t_net.Text) > 0 Then
                t_discash.Text = t_total.Text
            End If
        End If
        disPercent = 0
        disMember = 0
        sumDiscount = 0
        If CDec(t_disper.Text) > 0 OrElse CInt(Label5.Text) > 0 Then
            For i = 0 To tb_l.Rows.Count - 1
                If tb_l.Rows(i)("fdiscount") = "Y" Then
                    ' Combined rate at or above the cap: the row gets exactly fodprom percent.
                    ' Label5 takes its share first and t_disper gets what remains. Example:
                    ' fodprom 20, Label5 15, t_disper 10, ordprice 200 gives 40 in all, 30 to the
                    ' member share and 10 (5%) to the percent share.
                    If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                        sumDiscount = sumDiscount + tb_l.Rows(i)("fodprom") / 100 * tb_l.Rows(i)("ordprice")
                        If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                            If CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                                disMember = disMember + tb_l.Rows(i)("fodprom") / 100 * tb_l.Rows(i)("ordprice")
                                disPercent = disPercent + 0
                            ElseIf CInt(Label5.Text) < tb_l.Rows(i)("fodprom") Then
                                disMember = disMember + CDec(Label5.Text) / 100 * tb_l.Rows(i)("ordprice")
                                If CDec(t_disper.Text) >= tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                    disPercent = disPercent + (tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) / 100 * tb_l.Rows(i)("ordprice")
                                ElseIf CDec(t_disper.Text) < tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                    disPercent = disPercent + CDec(t_disper.Text) / 100 * tb_l.Rows(i)("ordprice")
                                End If
                            End If
                        ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                            disMember = disMember + tb_l.Rows(i)("fodprom") / 100 * tb_l.Rows(i)("ordprice")
                            disPercent = disPercent + 0
                        ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                            disMember = disMember + 0
                            disPercent = disPercent + tb_l.Rows(i)("fodprom") / 100 * tb_l.Rows(i)("ordprice")
                        End If
                    Else
                        sumDiscount = sumDiscount + (CDec(t_disper.Text) + CInt(Label5.Text)) / 100 * tb_l.Rows(i)("ordprice")
                        disPercent = disPercent + CDec(t_disper.Text) / 100 * tb_l.Rows(i)("ordprice")
                        disMember = disMember + CDec(Label5.Text) / 100 * tb_l.Rows(i)("ordprice")
                    End If
                End If
            Next
        End If

        ' The percentage total is rounded up to a whole amount before the cash discount is added,
        ' so 40.2 plus 10 cash becomes 51.
        sumDiscount = Math.Ceiling(sumDiscount) + CDec(t_discash.Text)
        ' When the discounts exceed the total on a normal bill, every discount input and share is
        ' reset to zero and the net falls back to the total. A free bill skips this check.
        If sumDiscount > CDec(t_total.Text) AndAlso flag_free <> "Y" Then
            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาสินค้าจริง", MsgBoxStyle.OkOnly)
            t_net.Text = t_total.Text
            t_discash.Text = 0
            t_disper.Text = 0
            TextBox1.Text = 0
            TextBox2.Text = 0
        Else
            If flag_free = "Y" Then
                t_net.Text = "0"
            Else
                t_net.Text = Format(CDec(t_total.Text) - sumDiscount, "0,0.00")
            End If
            ' A percentage was entered but the net did not move, meaning no row accepted it, so
            ' the percentage is cleared while the cash discount stays.
            If CDbl(t_disper.Text) <> 0 Then
                If t_total.Text = t_net.Text Then
                    MsgBox("ไม่มีรายการสินค้าใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้", MsgBoxStyle.OkOnly)
                    t_disper.Text = 0
                End If
            End If
            ' Each share is rounded up on its own, so the two shares together can be one more than
            ' the rounded sum.
            TextBox1.Text = Math.Ceiling(disPercent)
            TextBox2.Text = Math.Ceiling(disMember)
        End If
    End Sub

    ''' <summary>
    ''' Sets the percentage discount. Values over 100 are rejected. A value above the logged-in
    ''' user's limit in UserDetail(4) is applied only after LogInauthen returns with a password
    ''' entered. That approval is recorded in UserAuthen and RoleAuthen. Cancelling the prompt
    ''' recalculates with the unchanged fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.Calculator.ShowDialog()
        If My.Forms.Calculator.TextBox1.Text <> "" Then
            If CDec(My.Forms.Calculator.TextBox1.Text) <= 100 Then
                If CDec(ShareValue.UserDetail(4)) < CDec(My.Forms.Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        My.Forms.LogInauthen.amt = CDec(My.Forms.Calculator.TextBox1.Text)
                        My.Forms.LogInauthen.discount = "Percent"
                        My.Forms.LogInauthen.type = "Bill"
                        My.Forms.LogInauthen.ShowDialog()
                        If My.Forms.LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = My.Forms.LogInauthen.UserAuthen
                            RoleAuthen = My.Forms.LogInauthen.RoleAuthen
                            t_disper.Text = My.Forms.Calculator.TextBox1.Text
                            CalDiscount()
                        End If
                    Else
                        CalDiscount()
                    End If
                Else
                    t_disper.Text = My.Forms.Calculator.TextBox1.Text
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกิน 100 %", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the cash discount. Like Button1, but the ceiling is the bill total and the user's limit
    ''' is UserDetail(5). The stored value is rounded up to a whole amount before CalDiscount runs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Forms.Calculator.ShowDialog()
        If My.Forms.Calculator.TextBox1.Text <> "" Then
            If CDec(My.Forms.Calculator.TextBox1.Text) <= CDec(t_total.Text) Then
                If CDec(ShareValue.UserDetail(5)) < CDec(My.Forms.Calculator.TextBox1.Text) Then
                    If MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์ ใส่ รหัสผ่าน ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        My.Forms.LogInauthen.amt = CDec(My.Forms.Calculator.TextBox1.Text)
                        My.Forms.LogInauthen.discount = "Cash"
                        My.Forms.LogInauthen.type = "Bill"
                        My.Forms.LogInauthen.ShowDialog()
                        If My.Forms.LogInauthen.PasswordTextBox.Text <> "" Then
                            UserAuthen = My.Forms.LogInauthen.UserAuthen
                            RoleAuthen = My.Forms.LogInauthen.RoleAuthen
                            t_discash.Text = Math.Ceiling(CDec(My.Forms.Calculator.TextBox1.Text))
                            CalDiscount()
                        End If
                    Else
                        CalDiscount()
                    End If
                Else
                    t_discash.Text = Math.Ceiling(CDec(My.Forms.Calculator.TextBox1.Text))
                    CalDiscount()
                End If
            Else
                MsgBox("ไม่สามารถให้ส่วนลดเกินราคาสินค้า", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' SumAmount runs first so that the received and change fields are current before they are
    ''' checked.
    ''' </summary>
    Private Sub bt_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Bill.Click
        SumAmount()
        ' VAT and service charge are whole numbers, floored, so 7% of 1,234.00 is 86. The net
        ' keeps its satang.
        Dim svAmount, vatAmount, vatPercent As Integer
        Dim netAmount As Decimal
        Dim billId As Integer

        ' Refuses to bill when nothing was received on a non-empty bill, when the change t_rnet is
        ' negative, or when credit, gift, deposit and debt payments together exceed the net, since
        ' those payments cannot give change.
        If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
            MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf CDec(t_rnet.Text) < 0 Then
            MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าสินค้า!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_net.Text) Then
            MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต  , Voucher", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            netAmount = 0
            vatAmount = 0
            svAmount = 0
            ' Service charge is always added when SV_Charge is "Y". VAT is added only for an
            ' exclusive type "E" with invoices shown. Each uses t_net as its base when its cal
            ' flag is "D", otherwise t_total. Example: net 1000, total 1100, 10% service on "D"
            ' and 7% VAT on total gives 100 + 77, so netAmount is 1177.
            If CDec(t_net.Text) > 0 Then
                If ShareValue.SV_Charge = "Y" Then
                    If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                        vatAmount = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        svAmount = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        netAmount = CDec(t_net.Text) + vatAmount + svAmount
                    Else
                        svAmount = Math.Floor(IIf(ShareValue.SV_cal = "D", t_net.Text, t_total.Text) * ShareValue.SV_Percent / 100)
                        netAmount = CDec(t_net.Text) + svAmount
                    End If
                Else
                    If ShareValue.Vat_Type = "E" AndAlso ShareValue.show_invoice = "Y" Then
                        vatAmount = Math.Floor(IIf(ShareValue.Vat_cal = "D", t_net.Text, t_total.Text) * ShareValue.Vat_Percent / 100)
                        netAmount = CDec(t_net.Text) + vatAmount
                    Else
                        netAmount = CDec(t_net.Text)
                    End If
                End If
            Else
                netAmount = CInt("0.00")
            End If

            ' The stored VAT rate is zero when invoices are hidden or the VAT type is "N", even
            ' though netAmount was computed above.
            If ShareValue.show_invoice = "N" Then
                vatPercent = 0
            ElseIf ShareValue.Vat_Type = "N" Then
                vatPercent = 0
            Else
                vatPercent = CInt(ShareValue.Vat_Percent)
            End If

            If CDec(t_net.Text) < 0 Then
                MsgBox("ยอดเงินที่ลูกค้าต้องจ่ายติดลบกรุณาตรวจสอบ", MsgBoxStyle.OkOnly)
            Else
                ' Saves the bill with the totals, discounts, shares and payments. After this
                ' succeeds, billId is passed on to UpdateOrder, Casheir and the print job. A false
                ' result only shows an error, and the form stays open.
                If ObjAcc.NewPaidBill(billId, tbname, lot, CDec(t_total.Text), netAmount, CDec(t_disper.Text), CDec(t_discash.Text), CDec(t_discount.Text), txt_idm.Text, CInt(Label5.Text), CInt(IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0)), vatPercent, ShareValue.Vat_cal, ShareValue.SV_cal, svAmount, vatAmount, TextBox1.Text, TextBox2.Text, CDec(t_rcash.Text), CDec(t_rcreditcash.Text), CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, 0, 0, "", credit_name, flag_free) Then
                    If UpdateOrder(billId) Then
                        Me.Casheir(billId)
                        If ShareValue.Bill_Print = "Y" Then
                            m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                            ' The bill print is queued on the shared MessageMonitorThread2
                            ' instance, not printed here. A free bill is printed with service and
                            ' VAT rates of zero.
                            m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("จัดส่ง", "จ่าย", billId, CInt(t_disper.Text), CInt(t_discash.Text), netAmount, tbname, lot, txt_idm.Text, CInt(Label5.Text), CInt(IIf(flag_free = "Y", 0, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0))), CInt(IIf(flag_free = "Y", 0, vatPercent)), CInt(ShareValue.Bill_copy), ShareValue.Bill_language, ShareValue.Vat_Type, "", CInt(t_total.Text), CInt(TextBox3.Text), CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), CInt(t_rnet.Text), ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo, CInt(TextBox1.Text), CInt(TextBox2.Text), 0, 0, ""))
                            Me.Cursor = Cursors.WaitCursor
                            Close()
                            ' The table key is tbname alone when lot is 0, otherwise tbname, an
                            ' underscore and the lot, for example T5_2. Both branches close the
                            ' form and then show frm_dev_list.
                            ObjAcc.close_table(CStr(IIf(lot = 0, tbname, tbname & "_" & CStr(lot))))
                            My.Forms.frm_dev_list.Show()
                            Me.Cursor = Cursors.Default
                        Else
                            Close()
                            ObjAcc.close_table(CStr(IIf(lot = 0, tbname, tbname & "_" & CStr(lot))))
                            My.Forms.frm_dev_list.Show()
                        End If
                    End If
                Else
                    MessageBox.Show("โปรดแจ้งเจ้าหน้าที่ระบบเนื่องจาก ระบบสร้าง Billid ที่มีค่าเป็น 0", "โปรดตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub
End Class
