Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports System.Management

Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form

    Public Function UpdateOrder(ByVal nBill As Integer) As Boolean
        Dim i As Integer
        Dim sql_comm As String
        Dim tb_comm As DataTable
        Dim Commission_shop As Double
        Dim COMMISSION_EMP As Integer
        Dim dis_per As Double = 0
        Dim dis_baht As Double = 0
        Dim subtotal As Decimal

        Commission_shop = 0

        ' For each order line, work out a percentage discount (dis_per) and a member discount
        ' (dis_baht) in money, plus the staff commission, then write them to ordtrans and move the
        ' line onto bill nBill.
        For i = 0 To tb_l.Rows.Count - 1
            dis_per = 0
            dis_baht = 0

            ' Only lines flagged fdiscount = "Y" get a discount, and fodprom caps the combined
            ' percentage. Example: ordprice 100, fodprom 20, member 10, t_disper 15 gives a
            ' combined 25, which is at least 20. So dis_baht is 10 and dis_per takes the remaining
            ' 10, for 20 in total.
            If tb_l.Rows(i).Item("fdiscount") = "Y" Then
                ' คูณแยกส่วนลดเปอร์เซ็น กับ บาท  
                If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                    subtotal += (tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")

                    If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                        ' The member percentage (Label5) is applied first. If it alone reaches the
                        ' cap, the whole capped amount goes to dis_baht and nothing goes to
                        ' dis_per.
                        If CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                            'มีส่วนลดจาก สมาชิก
                            dis_baht = Math.Ceiling(dis_baht + ((tb_l.Rows(i).Item("fodprom")) / 100) * tb_l.Rows(i).Item("ordprice"))
                            dis_per += 0
                        ElseIf CInt(Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                            ' The member gets its full percentage. The percentage discount then
                            ' gets only what is left under the cap, or its own rate if that is
                            ' smaller. Each amount is rounded up with Math.Ceiling.
                            dis_baht = Math.Ceiling(dis_baht + (CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                            If CDec(t_disper.Text) >= tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text) Then
                                dis_per = Math.Ceiling(dis_per + ((tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice"))
                            ElseIf CDec(t_disper.Text) < tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text) Then
                                dis_per = Math.Ceiling(dis_per + (CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                            End If
                        End If
                    ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                        'ลดบาท
                        dis_baht = Math.Ceiling(dis_baht + (tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                        dis_per += 0
                    ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                        'ลดเปอร์เซ็น
                        dis_baht += 0

                        dis_per = Math.Ceiling(dis_per + (tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))

                    End If
                Else
                    ' If the combined percentage stays under the cap, both discounts apply in
                    ' full. Example: ordprice 100, fodprom 30, t_disper 10, member 5 gives dis_per
                    ' 10 and dis_baht 5.
                    subtotal += (CDec(t_disper.Text) + CInt(Label5.Text)) / 100 * tb_l.Rows(i).Item("ordprice")

                    dis_per = Math.Ceiling(dis_per + (CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                    dis_baht = Math.Ceiling(dis_baht + (CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))

                End If
            End If

            ' The SQL CASE turns a null Commission_emp into 0. The commission lookup only runs
            ' when show_Commission is "Y".
            sql_comm = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp from fodmast where fodid = " & tb_l.Rows(i).Item("ordfood")
            tb_comm = New DataTable
            COMMISSION_EMP = 0
            If show_Commission = "Y" Then

                tb_comm = ObjAcc.GetDataTable(sql_comm, "")

                If tb_comm.Rows.Count > 0 Then

                    COMMISSION_EMP = tb_comm.Rows.Item(0).Item("Commission_emp")
                End If

                ' With Com_after_discount = "Y", the commission percentage is taken on the price
                ' after both discounts. Example: price 100, discounts 10 and 5, Commission_emp 10
                ' gives 8.5. Format to "00.00" rounds the value to two decimals before it is
                ' stored back as a Double.
                If Com_after_discount = "Y" Then
                    Commission_shop = Format(CDbl(((tb_l.Rows(i).Item("ordprice") - dis_per - dis_baht) * COMMISSION_EMP) / 100), "00.00")
                Else
                    Commission_shop = Format(CDbl((tb_l.Rows(i).Item("ordprice") * COMMISSION_EMP) / 100), "00.00")
                End If
            End If


            ' This must run before the two updates below. It only matches the two pre-bill
            ' statuses, which those updates change to 'บิล'.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & Commission_shop & " , dis_percent = " & dis_per & ", dis_member = " & dis_baht & "  where ordstat in ('ส่ง','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))

            ' Lines in the sent status and lines still in the kitchen status are billed
            ' separately. The second update also stamps memo1 to record that the bill was
            ' requested before the item left the kitchen.
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'บิล' where ordstat = 'ส่ง' and ordid = " & tb_l.Rows(i).Item("ordid"))
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'บิล' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat = 'ครัว' and ordid = " & tb_l.Rows(i).Item("ordid"))


        Next

        Return True

    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The member-number keypad is reused with its password mask cleared, so the typed number
        ' stays visible.
        Member_cal.Text = "ระบุหมายเลขสมาชิก"

        Member_cal.TextBox1.PasswordChar = ""
        Member_cal.ShowDialog()

        ' Entering "0" means there is no member. It resets the displayed number to the placeholder
        ' and the member percentage to 0 before the totals are recalculated.
        If Member_cal.TextBox1.Text = "0" Then
            Label13.Text = "0000000"
            Label5.Text = 0
            CalDiscount()
        Else

            Label13.Text = Member_cal.TextBox1.Text
            finddiscount(Member_cal.TextBox1.Text)
            ' finddiscount already calls CalDiscount, so on this path the totals are recalculated
            ' twice.
            CalDiscount()

        End If
    End Sub
    Private Sub finddiscount(ByVal memberno As String)
        Dim str As String
        Dim table_comm As DataTable
        ' MemberType links the member to its privilege row, and BuyRateDiscount becomes the member
        ' percentage that UpdateOrder reads from Label5. Single quotes in the number are doubled
        ' to keep the SQL literal intact.
        str = "SELECT Member.MemberID, PrivilegeMember.BuyRateDiscount  FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType where MemberID = '" & Replace(Trim(memberno), "'", "''") & "' "
        table_comm = ObjAcc.GetDataTable(str, "")


        If table_comm.Rows.Count > 0 Then
            Label5.Text = table_comm.Rows(0).Item("BuyRateDiscount")
            CalDiscount()
        Else

            ' An unknown member number clears both the member percentage and the number, then
            ' warns the cashier.
            Label5.Text = 0
            Label13.Text = "0000000"
            MessageBox.Show("ระบุหมายเลขสมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalDiscount()

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The button text doubles as the free-bill state, so each click toggles between entering
        ' and leaving free-bill mode. Staff without the "billfree" role must authenticate first.
        If CheckRole("billfree", False) = True Then
            Me.Text = "พิมพ์บิล - บิลฟรี"
            If Button4.Text = "บิลฟรี" Then
                Button4.Text = "ยกเลิกบิลฟรี"
                flag_free = "Y"

                ' Free-bill mode zeroes the percentage discount and locks both discount inputs and
                ' their buttons, so no other discount can be entered while flag_free is "Y".
                t_disper.Text = "0"
                t_disper.Enabled = False
                Button1.Enabled = False

                t_discash.Enabled = False
                Button2.Enabled = False
                CalDiscount()
            Else
                Button4.Text = "บิลฟรี"
                Me.Text = "พิมพ์บิล"
                flag_free = "N"


                ' Leaving free-bill mode zeroes both discount fields and re-enables them, so no
                ' discount from before the toggle carries over.
                t_disper.Text = "0"
                t_discash.Text = "0"
                t_disper.Enabled = True
                Button1.Enabled = True
                t_discash.Enabled = True
                Button2.Enabled = True

                CalDiscount()
            End If
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์กำหนดบิลฟรี", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

                LogInauthen.type = "billfree"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ลงบัญชีรายรับ-รายจ่าย"
                LogInauthen.ShowDialog()

                ' The shown code only checks that the password box is not empty after the login
                ' dialog closes. The toggle itself repeats the same steps as the role-holder path
                ' above.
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
                        CalDiscount()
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

                        CalDiscount()
                    End If
                End If

            End If

        End If
    End Sub
End Class
