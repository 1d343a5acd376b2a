Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns each bill line's discount into a member part (from Label5) and a manual percent part
    ''' (from t_disper), stores them with the employee commission in ordtrans, and then moves the
    ''' line to the billed status under the bill number. Button3 asks for a member number through
    ''' Member_cal, finddiscount looks up its BuyRateDiscount into Label5, and CalDiscount
    ''' recomputes the totals. Button4 switches free-bill mode on and off, either directly when
    ''' CheckRole allows "billfree" or after the LogInauthen dialog. Label5 and t_disper are read as
    ''' numbers throughout, so they must hold numeric text before UpdateOrder runs.
    ''' </summary>
    Function UpdateOrder(ByVal nBill As Integer) As Boolean
        'อัพเดท ordtrans ordstat='บิล'
        Dim i As Integer

        Dim Dis_per As Double = 0
        Dim Dis_member As Double = 0

        Dim Real_Commission As Double = 0
        Dim dis_per1 As Decimal = 0

        For i = 0 To Me.tb_l.Rows.Count - 1
            ' Resets both parts for each row, because every rounding step below builds one line's
            ' discount only.
            Dis_per = 0 : Dis_member = 0
            'มีปุ่มส่วนลดไหม
            If Me.tb_l.Rows(i)("fdiscount") = "Y" Then
                'คำนวณ ส่วนลด ทั้ง 2 ค่า
                If CDec(t_disper.Text) + CInt(Label5.Text) >= Me.tb_l.Rows(i)("fodprom") Then
                    dis_per1 += (Me.tb_l.Rows(i)("fodprom") / 100) * Me.tb_l.Rows(i)("ordprice")

                    ' The two rates together reach the item's cap fodprom, so the member rate is
                    ' used first and the manual rate only fills what is left. Example with
                    ' Label5=5, t_disper=10, fodprom=12 and ordprice=100: the member part is 5,
                    ' the remaining room is 7, and 10 ≥ 7 gives a percent part of 7, for a total
                    ' of 12.
                    If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                        If CInt(Label5.Text) >= Me.tb_l.Rows(i)("fodprom") Then
                            ' Math.Ceiling rounds each part up to a whole unit. For example, 5% of
                            ' 45 is 2.25, which becomes 3.
                            Dis_member = Math.Ceiling(Dis_member + ((Me.tb_l.Rows(i)("fodprom") / 100) * Me.tb_l.Rows(i)("ordprice")))

                            Dis_per += 0
                        ElseIf CInt(Label5.Text) < Me.tb_l.Rows(i)("fodprom") Then
                            Dis_member = Math.Ceiling(Dis_member + ((CDec(Label5.Text) / 100) * Me.tb_l.Rows(i)("ordprice")))
                            If CDec(t_disper.Text) >= Me.tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                Dis_per = Math.Ceiling(Dis_per + (((Me.tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) / 100) * Me.tb_l.Rows(i)("ordprice")))
                            ElseIf CDec(t_disper.Text) < Me.tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                Dis_per = Math.Ceiling(Dis_per + ((CDec(t_disper.Text) / 100) * Me.tb_l.Rows(i)("ordprice")))
                            End If
                        End If

                    ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                        ' With only a member rate, reaching the cap means Label5 ≥ fodprom, so the
                        ' member part is limited to fodprom percent.
                        Dis_member = Math.Ceiling(Dis_member + ((Me.tb_l.Rows(i)("fodprom") / 100) * Me.tb_l.Rows(i)("ordprice")))

                        Dis_per += 0
                    ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                        Dis_member += 0
                        ' With only a manual rate, the percent part is limited to fodprom percent.
                        Dis_per = Math.Ceiling(Dis_per + ((Me.tb_l.Rows(i)("fodprom") / 100) * Me.tb_l.Rows(i)("ordprice")))
                    End If
                Else
                    dis_per1 = dis_per1 + ((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * Me.tb_l.Rows(i)("ordprice")
                    ' Below the cap, both rates apply in full. For example, fodprom=20,
                    ' t_disper=10, Label5=5 and price 100 give 10 and 5.
                    Dis_per = Math.Ceiling(Dis_per + ((CDec(t_disper.Text) / 100) * Me.tb_l.Rows(i)("ordprice")))
                    Dis_member = Math.Ceiling(Dis_member + ((CDec(Label5.Text) / 100) * Me.tb_l.Rows(i)("ordprice")))
                End If

            End If
            ' A null Commission_emp is read as 0, and a food id with no row leaves the rate at 0.
            Dim sql5 As String = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp" _
            & " from fodmast where fodid = " & Me.tb_l.Rows(i)("ordfood")
            Dim tb_food1 As New DataTable : Dim Commission_emp1 As Integer = 0
            If ShareValue.show_Commission = "Y" Then
                tb_food1 = ObjAcc.GetDataTable(sql5, "")
                If tb_food1.Rows.Count > 0 Then Commission_emp1 = tb_food1.Rows(0)("Commission_emp")
                If ShareValue.Com_after_discount = "Y" Then
                    ' When Com_after_discount is "Y", commission is charged on the price after
                    ' both discounts. For example, (100-7-5)×10/100 = 8.8, formatted as "08.80".
                    Real_Commission = Format(CDbl(((Me.tb_l.Rows(i)("ordprice") - Dis_per - Dis_member) * Commission_emp1) / 100), "00.00")
                Else
                    Real_Commission = Format(CDbl((Me.tb_l.Rows(i)("ordprice") * Commission_emp1) / 100), "00.00")
                End If
            End If

            ' Writes the discounts and commission while the row still has status 'ส่ง' or 'ครัว'.
            ' Once the next two updates change ordstat to 'บิล', this filter would no longer
            ' match.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & Real_Commission & " , dis_percent = " & Dis_per & ", dis_member = " & Dis_member & "  where ordstat in ('ส่ง','ครัว') and ordid = " & Me.tb_l.Rows(i)("ordid"))

            'END('Dis_member,Dis_per') in ordstat = 'ส่ง' and 'ครัว'

            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & Me.tb_l.Rows(i)("ordqty") & ", ordprice = " & Me.tb_l.Rows(i)("ordprice") & " , ordstat = 'บิล' where ordstat = 'ส่ง' and ordid = " & Me.tb_l.Rows(i)("ordid"))
            ' Each of these two updates matches only one status, so at most one applies to a row.
            ' Rows in 'ครัว' also get the memo1 note.
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & Me.tb_l.Rows(i)("ordqty") & ", ordprice = " & Me.tb_l.Rows(i)("ordprice") & " , ordstat = 'บิล' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat = 'ครัว' and ordid = " & Me.tb_l.Rows(i)("ordid"))
        Next
        ' The result is True for every input; failures are not reflected in it.
        Return True
    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Member_cal.Text = "ระบุหมายเลขสมาชิก"
        ' Clears the password mask so the typed member number stays visible.
        Member_cal.TextBox1.PasswordChar = Nothing

        Call Member_cal.ShowDialog()
        ' An entry of "0" means no member, so the member code display and the member rate are
        ' reset before recalculating.
        If Member_cal.TextBox1.Text = "0" Then
            Label13.Text = "0000000"
            Label5.Text = 0
            Call CalDiscount()
        Else
            Label13.Text = Member_cal.TextBox1.Text
            ' finddiscount already calls CalDiscount itself, so a valid member triggers the
            ' recalculation twice.
            Call finddiscount(Member_cal.TextBox1.Text)
            Call CalDiscount()
        End If

    End Sub
    Private Sub finddiscount(ByVal memberno As String)
        ' The member number is trimmed and its single quotes are doubled before it is placed into
        ' the SQL text.
        Dim sql As String = "SELECT Member.MemberID, PrivilegeMember.BuyRateDiscount " & _
        " FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType " & _
        "where MemberID = '" & Replace(Trim(memberno), "'", "''") & "' "
        Dim tb As DataTable = ObjAcc.GetDataTable(sql, "")
        If tb.Rows.Count > 0 Then
            ' Only the first matching row's BuyRateDiscount is used as the member rate.
            Label5.Text = tb.Rows(0).Item("BuyRateDiscount")
            Call CalDiscount()
        Else
            ' An unknown member number resets the rate to 0 and the code display to the
            ' placeholder, and shows a warning.
            Label5.Text = 0
            Label13.Text = "0000000"
            MessageBox.Show("ระบุหมายเลขสมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call CalDiscount()
            Exit Sub
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ShareValue.CheckRole("billfree", False) = True Then
            Me.Text = "พิมพ์บิล - บิลฟรี"
            ' The button caption holds the toggle state. Turning free-bill mode on sets flag_free
            ' to "Y", zeroes the percent discount and disables the manual discount controls.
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
                ' Turning free-bill mode off also clears the cash discount and re-enables the
                ' manual discount controls.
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
            Exit Sub
        End If

        ' Without the role, confirming with OK opens LogInauthen with type "billfree".
        If MsgBox("พนักงานไม่มีสิทธิ์์กำหนดบิลฟรี", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            LogInauthen.type = "billfree"
            LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลงบัญชีรายรับ-รายจ่าย"
            LogInauthen.ShowDialog()
            ' The toggle then runs only if the password box is non-empty once the dialog closes.
            If LogInauthen.PasswordTextBox.Text <> "" Then

                'เพื่อเปิด login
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

    End Sub

End Class
