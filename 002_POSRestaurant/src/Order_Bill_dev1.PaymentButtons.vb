Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles free-bill mode based on Button4's current caption. Free mode sets flag_free to "Y",
    ''' zeroes the percentage discount and disables all four discount controls, then CalDiscount
    ''' recalculates. Cancelling sets flag_free to "N", zeroes both discount fields, re-enables the
    ''' controls and recalculates. Users with the "billfree" role toggle directly.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        If CheckRole("billfree", False) = True Then
            Me.Text = "พิมพ์บิล - บิลฟรี"
            If Button4.Text = "บิลฟรี" Then
                Button4.Text = "ยกเลิกบิลฟรี"
                flag_free = "Y"
                t_disper.Text = "0"
                t_disper.Enabled = False
                Button1.Enabled = False
                t_discash.Enabled = False
                Button2.Enabled = False
                Call CalDiscount()
            Else
                Button4.Text = "บิลฟรี"
                Me.Text = "พิมพ์บิล"
                flag_free = "N"
                t_disper.Text = "0"
                t_discash.Text = "0"
                t_disper.Enabled = True
                Button1.Enabled = True
                t_discash.Enabled = True
                Button2.Enabled = True
                Call CalDiscount()
            End If
        Else
            ' Users without the role can press OK to open the LogInauthen dialog. Only a non-empty
            ' password box after that dialog closes lets the same toggle run. Cancel, or an empty
            ' box, leaves the bill unchanged.
            If MsgBox("พนักงานไม่มีสิทธิ์์กำหนดบิลฟรี", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "billfree"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลงบัญชีรายรับ-รายจ่าย"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Text = "พิมพ์บิล - บิลฟรี"
                    If Button4.Text = "บิลฟรี" Then
                        Button4.Text = "ยกเลิกบิลฟรี"
                        flag_free = "Y"
                        t_disper.Text = "0"
                        t_disper.Enabled = False
                        Button1.Enabled = False
                        t_discash.Enabled = False
                        Button2.Enabled = False
                        Call CalDiscount()
                    Else
                        Button4.Text = "บิลฟรี"
                        Me.Text = "พิมพ์บิล"
                        flag_free = "N"
                        t_disper.Text = "0"
                        t_discash.Text = "0"
                        t_disper.Enabled = True
                        Button1.Enabled = True
                        t_discash.Enabled = True
                        Button2.Enabled = True
                        Call CalDiscount()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for the gift voucher amount on the shared casheir_calculator form. Empty input records
    ''' 0. Other input goes through CDec, which throws on non-numeric text. Format "0,0.00" adds
    ''' group separators, for example 1234.5 shows as "1,234.50". SumMoney then refreshes the
    ''' totals.
    ''' </summary>
    Private Sub B_Gif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Gif.Click
        casheir_calculator.Text = "ระบุจำนวนเงินของ Gift Voucher"
        casheir_calculator.type = "Gift"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rgif.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rgif.Text = "0"
        End If
        SumMoney()
    End Sub

    Private Sub B_Recieve_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Same flow as the gift voucher, but stores the cash received in t_rcash.
    ''' </summary>
    Private Sub B_Cash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cash.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rcash.Text = "0"
        End If

        SumMoney()
    End Sub

    ''' <summary>
    ''' Adds cash, card, gift voucher, debt and deposit amounts. CDec reads the formatted text back,
    ''' so every one of these boxes must hold numeric text. t_rnet is the total minus the bill net,
    ''' unformatted: received 500 against a net of 420 gives 80. A negative result means the payment
    ''' falls short.
    ''' </summary>
    Function SumMoney() As Boolean
        Dim total As Decimal
        total = CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text)
        t_rtotal.Text = Format(total, "0,0.00")
        t_rnet.Text = CStr(CDec(t_rtotal.Text) - CDec(t_net.Text))

    End Function

    ''' <summary>
    ''' Returns to the order screen. The table key gets a "_lot" suffix only when lot is non-zero,
    ''' for example table A1 lot 2 gives "A1_2" and lot 0 gives "A1". The member id is passed along
    ''' before this form closes.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_dev.tb_name = CStr(IIf(lot <> 0, tbname & "_" & lot, tbname))
        Order_dev.memid = txt_idm.Text
        Order_dev.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the received amounts to "0" rather than blank, so SumMoney can still parse them.
    ''' debt_tbx1, dep_tbx1 and credit_name are left as they are, and totals are not recalculated
    ''' here.
    ''' </summary>
    Public Sub ClearRecieve()
        t_rcash.Text = "0"
        t_rcreditcash.Text = "0"
        t_rcreditno.Text = ""
        t_rgif.Text = "0"
        t_rnet.Text = "0"
        t_rtotal.Text = "0"
    End Sub

    Private Sub B_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        Call ClearRecieve()
    End Sub

    ''' <summary>
    ''' Card payment runs in two dialogs: the card number on Calculator, then the amount on
    ''' casheir_calculator. A number of "0" is stored as blank. An empty amount clears the number,
    ''' the amount and credit_name. Each card payment overwrites t_rcreditcash, so only one card
    ''' amount is held at a time.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            credit_name = "American Express"
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        ' Clears the "CreditNo" mode set on the shared Calculator form.
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Same two-dialog card flow as Button5, recording "VISA" as the card name.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            credit_name = "VISA"
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()

    End Sub

    ''' <summary>
    ''' Same two-dialog card flow as Button5, recording "Master Card" as the card name.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click

        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            credit_name = "Master Card"
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' A debt amount is asked for only after a responsible person's name is entered. The name is
    ''' copied into TextBox1. Without a name, a message is shown and debt_tbx1 keeps its earlier
    ''' value. SumMoney runs in both cases.
    ''' </summary>
    Private Sub debt_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debt_btn.Click
        dept_name.ShowDialog()
        If dept_name.TextBox1.Text <> "" Then
            TextBox1.Text = dept_name.TextBox1.Text
            casheir_calculator.Text = "ระบุจำนวนเงิน"
            casheir_calculator.type = "Cash"
            casheir_calculator.ShowDialog()
            If casheir_calculator.TextBox1.Text <> "" Then
                debt_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            Else
                debt_tbx1.Text = "0"
            End If
        Else
            TextBox1.Text = ""
            MessageBox.Show("ไม่สามารถค้างชำระได้ เนื่องจากคุณไม่ได้ระบุชื่อผู้รับผิดชอบภาระหนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Deposit amount uses the same cash-entry dialog. An empty entry records 0 before the totals
    ''' are refreshed.
    ''' </summary>
    Private Sub dep_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dep_btn.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            dep_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            dep_tbx1.Text = "0"
        End If
        SumMoney()
    End Sub

End Class
