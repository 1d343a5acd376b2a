' Builds a summary of bill totals for a date range and either prints it or hands it to a viewer.
' It first counts every bill in the range. It then runs two aggregate queries over paid bills, one
' without free bills and one with free bills only, against the live or the history database as
' select_database_history directs. The totals become semicolon-separated lines in the shared
' report_arraylist: a "0" header line carries the two dates, and "1" lines carry label, amount and
' unit. With no viewreport the lines go to the printer looked up under the description 'Report';
' otherwise they are copied into monthly.myarray or daily.myarray. Vat_Type, Vat_Percent and
' SV_Charge decide which tax and service rows appear.
Namespace Prepare_data
Partial Public Class Prepare_datatoprint


#Region "report"


    ''' <summary>
    ''' Returns True after a successful print or after filling a view list, and False after any
    ''' message box. An empty viewreport means print; any other value means view, and rpt then picks
    ''' "M" for monthly or "D" for daily. Dates are compared as text against convert(varchar,
    ''' pos_date, 112), which gives yyyymmdd, so ObjGen.ChgDate(x, 2) must produce the same
    ''' eight-digit form for the range to order correctly.
    ''' </summary>
    Public Function genreporttoprint_sum(ByVal fdate As String, ByVal tdate As String, Optional ByVal viewreport As String = "", Optional ByVal rpt As String = "") As Boolean
        Dim printfile_name As String = ""
        Dim field_cash_include_type = "Y"
        Dim sqlstring1 As String
        Dim sqlstring2 As String
        Dim print_Str As String = ""

        ' report_arraylist is a shared field, so it is cleared first to keep lines from an earlier
        ' call out of this report.
        report_arraylist.Clear()
        Dim returndbtable1 As DataTable
        Dim returndbtable_free As DataTable
        Dim i As Integer
        Dim printid As Integer
        ' The printer id found here is passed to checkPrinter_print only on the print path.
        printid = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
        printid = IIf(IsDBNull(printid) = True, 0, printid)
        Dim sqlstringnumbill As String
        ' This count has no bilstatus or freebill filter, so the "all bills" row counts every bill
        ' in the range, paid or not and free or not.
        sqlstringnumbill = "select count(*) from billctrl where convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' and   convert(varchar(30),billctrl.pos_date,112)  <=  '" & ObjGen.ChgDate(tdate, 2) & "' "
        Dim numberofbill As Integer = 0

        ' Every query in this method picks the history variant of the call when
        ' select_database_history is "Y".
        If select_database_history <> "Y" Then
            numberofbill = ObjAcc.ExecScalar(sqlstringnumbill)
        Else
            numberofbill = ObjAcc.ExecScalarHis(sqlstringnumbill)
        End If
        ' For bills with a cash receipt, cash_get removes change, service charge and VAT, so 1,000
        ' received with 70 change, 50 SV and 60 VAT adds 820; bills without cash add 0.
        ' SumOfbilbeforetotal adds SV and VAT back onto the pre-total. The "is null" test is
        ' needed because "freebill <> 'Y'" is unknown for NULL in SQL, and those bills would
        ' otherwise drop out.
        sqlstring1 = " " & _
        "SELECT   sum(bildiscountp_amount) AS discount_percent  , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,  sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  ," & _
        " Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ," & _
        "count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge ," & _
        " sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย' " & _
        "  and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'    and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null)"

        ' The query is the same except for the last filter, freebill = 'Y', so the two result sets
        ' split the paid bills between them.
        sqlstring2 = " " & _
        "SELECT   sum(bildiscountp_amount) AS discount_percent , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,  sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  ," & _
        " Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc" & _
        "   FROM billctrl  WHERE bilstatus='จ่าย' " & _
        "  and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "' and freebill = 'Y'"

        returndbtable_free = New DataTable
        returndbtable1 = New DataTable
        If select_database_history <> "Y" Then
            returndbtable1 = ObjAcc.GetDataTable(sqlstring1, "tbreport")
        Else
            returndbtable1 = ObjAcc.GetDataTableHis(sqlstring1, "tbreport")
        End If
        If select_database_history <> "Y" Then
            returndbtable_free = ObjAcc.GetDataTable(sqlstring2, "tbreport")
        Else
            returndbtable_free = ObjAcc.GetDataTableHis(sqlstring2, "tbreport")
        End If

        ' An aggregate with no GROUP BY returns one row even when nothing matches, with NULL sums.
        ' The real empty-range test is therefore the next check on SumOfbilbeforetotal, which
        ' relies on CheckNull giving the "" default for NULL.
        If returndbtable1.Rows.Count > 0 Then
            If ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "" Then
                Dim sum_field As Double

                ' The header line is "0;from;to;", with both dates passed through ChgDate mode 1
                ' for display rather than the mode 2 form used in SQL.
                print_Str = print_Str & "0;"
                print_Str = print_Str & ObjGen.ChgDate(fdate, 1) & ";"
                print_Str = print_Str & ObjGen.ChgDate(tdate, 1) & ";"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' Every data row has four fields, "1;label;amount;unit;", each ending in a
                ' semicolon.
                print_Str = print_Str & "1;"
                print_Str = print_Str & "ยอดรับสุทธิ;"
                sum_field = 0
                sum_field = ObjGen.CheckNull(returndbtable1.Rows(0)("total"), "0")
                ' "#,###.00" puts in thousands separators and two decimals, so 12345.5 prints as
                ' 12,345.50. A value under 1 loses its leading zero, so 0.5 prints as .50.
                print_Str = print_Str & Format(sum_field, "#,###.00") & ";"
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' "E" prints the summed Vat_Value as stored, while "I" below derives the tax. Any
                ' other Vat_Type prints no VAT row.
                If Vat_Type = "E" Then
                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "ภาษีมูลค่าเพิ่ม;"
                    ' Every optional amount below follows this pattern: an empty or "0" value
                    ' writes the literal 0.00, and anything else goes through CDbl and Format.
                    If ObjGen.CheckNull(returndbtable1.Rows(0)("Vatexc"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("Vatexc"), "") <> "0" Then
                        print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("Vatexc")), "#,###.00") & ";"
                    Else
                        print_Str = print_Str & "0.00" & ";"
                    End If
                    print_Str = print_Str & "บาท;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""
                End If

                ' For inclusive VAT the tax is worked out from the summed total rather than read
                ' from Vat_Value. Example: 10,700 at Vat_Percent 7 gives 700.00.
                If Vat_Type = "I" Then
                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "ภาษีมูลค่าเพิ่ม;"
                    If ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then
                        ' The base here is SumOfbilbeforetotal, which already includes SV_value
                        ' and Vat_Value from the query, so service charge is inside the amount the
                        ' tax is taken from.
                        print_Str = print_Str & Format(((CDbl(returndbtable1.Rows(0)("SumOfbilbeforetotal")) * Vat_Percent) / (100 + Vat_Percent)), "#,###.00") & ";"
                    Else
                        print_Str = print_Str & "0.00" & ";"
                    End If
                    print_Str = print_Str & "บาท;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""
                End If

                ' The service charge row appears only when SV_Charge is "Y". Its amount is the
                ' summed SV_value.
                If SV_Charge = "Y" Then
                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "Service Charge;"
                    If ObjGen.CheckNull(returndbtable1.Rows(0)("Service_charge"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("Service_charge"), "") <> "0" Then
                        print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("Service_charge")), "#,###.00") & ";"
                    Else
                        print_Str = print_Str & "0.00" & ";"
                    End If
                    print_Str = print_Str & "บาท;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""
                End If
                'ยอดเงินสดที่รับมา
                print_Str = print_Str & "1;"
                ' cash_get is already net of change, service charge and VAT, as computed in the
                ' query, so this row is not the raw cash handed over.
                print_Str = print_Str & "เงินสดรับมา;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("cash_get"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("cash_get"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("cash_get")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                'ยอดเครดิตที่รับมา
                print_Str = print_Str & "1;"
                ' Credit receipts are summed as stored, with no deduction of change, SV or VAT,
                ' unlike the cash row.
                print_Str = print_Str & "เครดิตรับมา;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("credit_get"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("credit_get"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("credit_get")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                print_Str = print_Str & "1;"
                ' Voucher receipts are also summed as stored from billvoucher_receive.
                print_Str = print_Str & "Gift voucher รับมา;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("voucher"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("voucher"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("voucher")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' ยอดหนี้ค้างชำระ
                print_Str = print_Str & "1;"
                ' The debt row sums debt_amount over paid, non-free bills in the range.
                print_Str = print_Str & "หนี้ค้างชำระ;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("debt"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("debt"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("debt")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                'ยอดมัดจำรับมา
                print_Str = print_Str & "1;"
                ' The deposit row sums deposit_amount over the same set of bills.
                print_Str = print_Str & "มัดจำรับมา;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("deposit"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("deposit"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("deposit")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' ยอดส่วนลดเงินสด
                print_Str = print_Str & "1;"
                ' The three discount rows come from bildiscountc, bildiscountp_amount and
                ' bildiscountpm_amount in that order, and each prints in baht.
                print_Str = print_Str & "ส่วนลดเงินสด;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("discount_cash"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("discount_cash"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("discount_cash")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' ยอดส่วนลดเปอร์เซ็นต์
                print_Str = print_Str & "1;"
                ' The "percent" discount row prints the summed discount amount from
                ' bildiscountp_amount, not a rate.
                print_Str = print_Str & "ส่วนลดเปอร์เซ็นต์;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("discount_percent"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("discount_percent"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("discount_percent")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' ยอดส่วนลดสมาชิก
                print_Str = print_Str & "1;"
                print_Str = print_Str & "ส่วนลดสมาชิก;"
                If ObjGen.CheckNull(returndbtable1.Rows(0)("discount_member"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("discount_member"), "") <> "0" Then

                    print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("discount_member")), "#,###.00") & ";"
                Else
                    print_Str = print_Str & "0.00" & ";"
                End If
                print_Str = print_Str & "บาท;"
                report_arraylist.Add(print_Str)
                print_Str = ""


                ' Net sales is the same sum minus that computed tax, so 10,700 becomes 10,000.00.
                ' With Vat_Percent 0 no net sales line is printed at all. Any other Vat_Type
                ' prints the sum unchanged.
                If Vat_Type = "I" Then
                    If Vat_Percent > 0 Then
                        print_Str = print_Str & "1;"
                        print_Str = print_Str & "ยอดขายสุทธิ;"

                        If ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then
                            print_Str = print_Str & Format((CDbl(returndbtable1.Rows(0)("SumOfbilbeforetotal")) - ((CDbl(returndbtable1.Rows(0)("SumOfbilbeforetotal")) * Vat_Percent) / (100 + Vat_Percent))), "#,###.00") & ";"
                        Else
                            print_Str = print_Str & "0.00" & ";"
                        End If
                        print_Str = print_Str & "บาท;"
                        report_arraylist.Add(print_Str)
                        print_Str = ""
                    End If
                Else
                    ' For "E" the sum printed here still includes SV_value and Vat_Value from the
                    ' query, so this net sales figure carries the exclusive VAT.
                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "ยอดขายสุทธิ;"

                    If ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable1.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then
                        print_Str = print_Str & Format(CDbl(returndbtable1.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                    Else
                        print_Str = print_Str & "0.00" & ";"
                    End If
                    print_Str = print_Str & "บาท;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""
                End If


                ' The separator row keeps the four-field shape by leaving the amount and unit
                ' fields empty.
                print_Str = print_Str & "1;"
                print_Str = print_Str & "--------------------------------------------------------;"
                print_Str = print_Str & ";"
                print_Str = print_Str & ";"
                report_arraylist.Add(print_Str)
                print_Str = ""

                'จำนวนบิลทั้งหมด
                print_Str = print_Str & "1;"
                print_Str = print_Str & "จำนวนบิลทั้งหมด;"
                ' This is the unfiltered count from sqlstringnumbill, so it can be larger than the
                ' paid bills behind the amounts above.
                print_Str = print_Str & numberofbill & ";"
                print_Str = print_Str & "บิล;"
                report_arraylist.Add(print_Str)
                print_Str = ""

                'จำนวนบิลฟรี
                If returndbtable_free.Rows.Count > 0 Then
                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "จำนวนบิลฟรี;"
                    print_Str = print_Str & ObjGen.CheckNull(returndbtable_free.Rows(0)("numberofbill"), "") & ";"
                    print_Str = print_Str & "บิล;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""

                    print_Str = print_Str & "1;"
                    print_Str = print_Str & "ยอดรวมสุทธิบิลฟรี;"
                    If ObjGen.CheckNull(returndbtable_free.Rows(0)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(returndbtable_free.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then
                        ' This is the gross of free bills, including their SV and VAT, and it is
                        ' kept out of every amount above.
                        print_Str = print_Str & Format(CDbl(returndbtable_free.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                    Else
                        print_Str = print_Str & "0.00" & ";"
                    End If
                    print_Str = print_Str & "บาท;"
                    report_arraylist.Add(print_Str)
                    print_Str = ""


                End If

                print_Str = print_Str & "1;"
                print_Str = print_Str & "--------------------------------------------------------;"
                print_Str = print_Str & ";"
                print_Str = print_Str & ";"
                report_arraylist.Add(print_Str)
                print_Str = ""

                ' Both branches below add no more lines; they only decide where the finished list
                ' goes.
                If viewreport = "" Then

                    ' A trimmed result of ";;;" is taken to mean no printer is attached for the
                    ' report.
                    printfile_name = ObjAcc.checkPrinter_print(printid, "")


                    If Trim(printfile_name) <> ";;;" Then
                        ' The list is cleared only after a successful print. After a failure it
                        ' keeps its lines until the next call clears it at the start.
                        If objprint.print_command(report_arraylist, "report", report_type, printfile_name, 1, "T", "I", "N") = True Then
                            report_arraylist.Clear()
                            Return True
                        Else
                            MessageBox.Show("เกิดข้อผิดพลาดโปรดแจ้งเจ้าหน้าที่ระบบ!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                    Else
                        report_arraylist.Clear()
                        MessageBox.Show("ไม่ได้ต่อเครื่องพิมพ์สำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False

                    End If
                Else
                    ' Both view lists are emptied whatever rpt is. A monthly call therefore also
                    ' empties daily.myarray, and an rpt other than "M" or "D" leaves both empty
                    ' yet still returns True.
                    monthly.myarray.Clear()
                    daily.myarray.Clear()
                    If report_arraylist.Count > 1 Then
                        For i = 0 To report_arraylist.Count - 1
                            If rpt = "M" Then
                                monthly.myarray.Add(report_arraylist.Item(i))
                            ElseIf rpt = "D" Then
                                daily.myarray.Add(report_arraylist.Item(i))
                            End If

                        Next
                    End If

                    ' The lines have been copied into the view list, so the shared list is cleared
                    ' to leave it empty after a view call.
                    report_arraylist.Clear()
                    Return True
                End If

            Else
                ' This message is reached when rows came back but SumOfbilbeforetotal was empty,
                ' meaning no paid, non-free bill fell in the range.
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False

        End If

    End Function

#End Region

End Class
End Namespace
