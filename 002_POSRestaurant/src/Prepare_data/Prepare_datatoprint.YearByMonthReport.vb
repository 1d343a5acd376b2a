' Builds a per-month sales summary for a date range as a list of semicolon-separated rows, then
' either sends it to the report printer or hands it to a monthly or daily viewer array.
' genreport_year_bymonth fills the shared report_arraylist with one header row. It then adds a
' block of totals for each month that has paid, non-free bills, and ends each block with a
' free-bill count and sum from a second query and a count of all bills from a third.
' chk_month_name turns each grouped month number into the label at the top of its block. Every
' query reads the history database instead of the live one when ShareValue.select_database_history
' is "Y".
Imports POS_Restaurant.Manage
Imports POS_Restaurant.Manage_kitchen
Namespace Prepare_data
Partial Public Class Prepare_datatoprint
    ''' <summary>
    ''' Returns True when the rows were printed or handed to a viewer. Returns False, after a
    ''' message box, when sum_head gives False, no month has paid bills, no printer is set or
    ''' printing fails. An empty viewreport means print; any other value means view, and then rpt
    ''' "M" fills monthly.myarray while "D" fills daily.myarray. fdate and tdate pass through
    ''' ObjGen.ChgDate with mode 1 for the header row and mode 2 for the SQL comparisons.
    ''' </summary>
    Public Function genreport_year_bymonth(ByVal fdate As String, ByVal tdate As String, Optional ByVal viewreport As String = "", Optional ByVal rpt As String = "") As Boolean
        Dim strSQL, strtbname, strPrinter, tmp, subtemp As String
        Dim printerid As Integer
        Dim rows, month_n, i As Integer
        Dim number As Double
        Dim show_cst As Boolean
        Dim dt2, dt1 As DataTable
        strPrinter = ""
        tmp = "Y"
        subtemp = ""
        ' report_arraylist is shared across calls, so clearing it first keeps rows from an earlier
        ' report, including one whose printing failed, out of this one.
        report_arraylist.Clear()
        ' The output printer is the one registered in printmast under the description 'Report';
        ' its id is used only on the print path.
        printerid = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
        printerid = IIf(IsDBNull(printerid), 0, printerid)
        ' Every row has the form type;field;field;field; the leading 0 marks this header row
        ' carrying the two range dates, while the body rows below start with 1 followed by label,
        ' value and unit.
        subtemp = subtemp & "0;"
        subtemp = subtemp & ObjGen.ChgDate(fdate, 1) & ";"
        subtemp = subtemp & ObjGen.ChgDate(tdate, 1) & ";"
        report_arraylist.Add(subtemp)
        subtemp = ""
        ' show_cst first holds the result of sum_head, which gates the whole report, and is reused
        ' later for the print result.
        show_cst = sum_head(fdate, tdate)

        If show_cst = True Then
            ' Sums paid, non-free bills by the month number of pos_date. Style 112 renders
            ' pos_date as yyyymmdd, so the string comparisons order correctly only if ChgDate mode
            ' 2 yields that same form. Grouping is by month number alone, so a range spanning more
            ' than a year merges the same month of different years into one row. cash_get counts
            ' only bills with cash received, net of change, service charge and VAT: 1,000 received
            ' with 50 change, 30 service and 60 VAT gives 860.
            strSQL = " SELECT    month(pos_date) as tdate, sum(bildiscountp_amount) AS discount_percent , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total, " & _
                       " sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, " & _
                       "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย' " & _
                       "  and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' " & _
                       "  and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "'" & _
                       " and ( freebill <> 'Y' or freebill is null) group by  month(pos_date)"
            ' dt2 is refilled once per month inside the loop below.
            dt2 = New DataTable
            dt1 = New DataTable

            ' Any value other than "Y" reads the live tables, and the same switch picks
            ' GetDataTableHis or ExecScalarHis for every later query.
            If ShareValue.select_database_history <> "Y" Then
                dt1 = ObjAcc.GetDataTable(strSQL, "tbreport")
            Else
                dt1 = ObjAcc.GetDataTableHis(strSQL, "tbreport")
            End If

            ' With no month rows, the else branch shows the no-data message and returns False
            ' without touching the printer.
            If dt1.Rows.Count > 0 Then
                ' Each month row yields one block in fixed order: blank row, separator, month
                ' name, totals, bill counts and a closing separator.
                For month_n = 0 To dt1.Rows.Count - 1
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & ";"
                    subtemp = subtemp & ";"
                    subtemp = subtemp & ";"
                    report_arraylist.Add(subtemp)
                    subtemp = ""

                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "--------------------------------------------------------;"
                    subtemp = subtemp & ";"
                    subtemp = subtemp & ";"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    ' tdate here is the grouped month number, not a date; chk_month_name gives an
                    ' empty label for anything outside 1 to 12.
                    subtemp = subtemp & chk_month_name(dt1.Rows(month_n)("tdate")) & ";"
                    subtemp = subtemp & ";"
                    subtemp = subtemp & ";"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "ยอดรับสุทธิ;"
                    number = 0
                    ' A null total falls back to 0 before formatting.
                    number = ObjGen.CheckNull(dt1.Rows(month_n)("total"), ("0"))
                    subtemp = subtemp & Format(number, "#,###.00") & ";"
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    ' Exclusive VAT ("E") prints the summed Vat_Value as recorded, while inclusive
                    ' VAT ("I") below derives the tax from the gross sum; any other Vat_Type
                    ' prints no VAT row.
                    If ShareValue.Vat_Type = "E" Then
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "ภาษีมูลค่าเพิ่ม;"
                        ' The explicit 0.00 branch matters because the pattern #,###.00 has no
                        ' required integer digit, so zero would format as .00; a value such as
                        ' 1234.5 gives 1,234.50. Null and zero both take this branch, here and in
                        ' every row below that repeats the check.
                        If ObjGen.CheckNull(dt1.Rows(month_n)("Vatexc"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("Vatexc"), "") <> "0" Then
                            subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("Vatexc")), "#,###.00") & ";"
                        Else
                            subtemp = subtemp & "0.00;"
                        End If
                        subtemp = subtemp & "บาท;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""
                    End If
                    If ShareValue.Vat_Type = "I" Then
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "ภาษีมูลค่าเพิ่ม;"
                        If ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "0" Then
                            ' Inclusive tax is the share Vat_Percent / (100 + Vat_Percent) of the
                            ' summed amount: 10,700 × 7 / 107 gives 700.00.
                            subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)), "#,###.00") & ";"
                        Else
                            subtemp = subtemp & "0.00;"
                        End If
                        subtemp = subtemp & "บาท;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""
                    End If
                    ' The service charge row appears only when the service charge setting is "Y".
                    If ShareValue.SV_Charge = "Y" Then
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "Service Charge;"
                        If ObjGen.CheckNull(dt1.Rows(month_n)("Service_charge"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("Service_charge"), "") <> "0" Then
                            subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("Service_charge")), "#,###.00") & ";"
                        Else
                            subtemp = subtemp & "0.00;"
                        End If
                        subtemp = subtemp & "บาท;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""
                    End If
                    ' The payment and discount rows that follow always appear, in this fixed
                    ' order, whatever the VAT or service settings.
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "เงินสดรับมา;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("cash_get"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("cash_get"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("cash_get")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "เครดิตรับมา;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("credit_get"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("credit_get"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("credit_get")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "Gift voucher รับมา;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("voucher"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("voucher"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("voucher")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "หนี้ค้างชำระ;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("debt"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("debt"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("debt")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "มัดจำรับมา;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("deposit"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("deposit"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("deposit")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "ส่วนลดเงินสด;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("discount_cash"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("discount_cash"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("discount_cash")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "ส่วนลดเปอร์เซ็นต์;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("discount_percent"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("discount_percent"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("discount_percent")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "ส่วนลดสมาชิก;"
                    If ObjGen.CheckNull(dt1.Rows(month_n)("discount_member"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("discount_member"), "") <> "0" Then
                        subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("discount_member")), "#,###.00") & ";"
                    Else
                        subtemp = subtemp & "0.00;"
                    End If
                    subtemp = subtemp & "บาท;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""

                    ' Net sales depend on the VAT mode. Inclusive VAT with a positive rate strips
                    ' the tax back out. Inclusive VAT with a rate of zero or less prints no
                    ' net-sales row at all. Every other mode prints the gross sum of
                    ' bilbeforetotal, service charge and VAT.
                    If ShareValue.Vat_Type = "I" Then
                        If CDbl(ShareValue.Vat_Percent) > 0 Then
                            subtemp = subtemp & "1;"
                            subtemp = subtemp & "ยอดขายสุทธิ;"
                            If ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "0" Then
                                ' Net sales subtract that same figure: 10,700 − 700 gives
                                ' 10,000.00.
                                subtemp = subtemp & Format(((CDbl(dt1.Rows(month_n)("SumOfbilbeforetotal")) - (CDbl(dt1.Rows(month_n)("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent))))), "#,###.00") & ";"
                            Else
                                subtemp = subtemp & "0.00;"
                            End If
                            subtemp = subtemp & "บาท;"
                            report_arraylist.Add(subtemp)
                            subtemp = ""
                        End If
                    Else
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "ยอดขายสุทธิ;"
                        If ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(dt1.Rows(month_n)("SumOfbilbeforetotal"), "") <> "0" Then
                            subtemp = subtemp & Format(CDbl(dt1.Rows(month_n)("SumOfbilbeforetotal")), "#,###.00") & ";"
                        Else
                            subtemp = subtemp & "0.00;"
                        End If
                        subtemp = subtemp & "บาท;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""
                    End If

                    ' Repeats the aggregate for paid free bills in the current month within the
                    ' same range. With no GROUP BY it returns a single row even when no bill
                    ' matches, with a count of 0 and null sums, so the free-bill rows print 0 and
                    ' 0.00 in that case.
                    strSQL = " SELECT  sum(bildiscountp_amount) AS discount_percent  , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total, " & _
                    " sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, " & _
                    "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member  , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย' " & _
                    "  and   month(billctrl.pos_date) = '" & dt1.Rows(month_n)("tdate").ToString & "'  " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "'" & _
                    " and freebill = 'Y'"
                    If ShareValue.select_database_history <> "Y" Then
                        dt2 = ObjAcc.GetDataTable(strSQL, "tbreport")
                    Else
                        dt2 = ObjAcc.GetDataTableHis(strSQL, "tbreport")
                    End If
                    ' Counts every billctrl row for the month within the range, with no status or
                    ' free-bill filter, so this total can exceed the number of paid bills summed
                    ' above.
                    strtbname = "select count(*) from billctrl where  month(billctrl.pos_date) = '" & dt1.Rows(month_n)("tdate").ToString & "'  " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "'"
                    rows = 0
                    If ShareValue.select_database_history <> "Y" Then
                        rows = ObjAcc.ExecScalar(strtbname)
                    Else
                        rows = ObjAcc.ExecScalarHis(strtbname)
                    End If
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "จำนวนบิลทั้งหมด;"
                    ' rows comes straight from the count query, so it prints with no thousands
                    ' separator, unlike the amounts.
                    subtemp = subtemp & CStr(rows) & ";"
                    subtemp = subtemp & "บิล;"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                    ' The free-bill count is printed as the query returns it, while the free-bill
                    ' sum follows the same 0.00 rule as the amounts above.
                    If dt2.Rows.Count > 0 Then
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "จำนวนบิลฟรี;"
                        subtemp = subtemp & ObjGen.CheckNull(dt2.Rows(0)("numberofbill"), "") & ";"
                        subtemp = subtemp & "บิล;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""
                        subtemp = subtemp & "1;"
                        subtemp = subtemp & "ยอดรวมสุทธิบิลฟรี;"
                        If ObjGen.CheckNull(dt2.Rows(0)("SumOfbilbeforetotal"), "") <> "" AndAlso ObjGen.CheckNull(dt2.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then
                            subtemp = subtemp & Format(CDbl(dt2.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                        Else
                            subtemp = subtemp & "0.00;"
                        End If
                        subtemp = subtemp & "บาท;"
                        report_arraylist.Add(subtemp)
                        subtemp = ""

                    End If

                    ' The closing separator ends the month's block, so consecutive months print as
                    ' separate framed sections.
                    subtemp = subtemp & "1;"
                    subtemp = subtemp & "--------------------------------------------------------;"
                    subtemp = subtemp & ";"
                    subtemp = subtemp & ";"
                    report_arraylist.Add(subtemp)
                    subtemp = ""
                Next
                ' An empty viewreport sends the rows to the printer; any other value routes them
                ' to a viewer array instead.
                If viewreport = "" Then
                    strPrinter = ObjAcc.checkPrinter_print(printerid, "")
                    ' A printer string of just three separators is treated as no configured
                    ' printer, so the rows are discarded and False is returned.
                    If Trim(strPrinter) <> ";;;" Then
                        ' On success the shared list is cleared; on failure it keeps its rows
                        ' until the next report clears it at the start.
                        show_cst = objprint.print_command(report_arraylist, "report", CStr(ShareValue.report_type), strPrinter, 1, "T", "I", "N")
                        If show_cst = True Then
                            report_arraylist.Clear()
                            Return True
                        Else
                            MessageBox.Show("เกิดข้อผิดพลาดโปรดแจ้งเจ้าหน้าที่ระบบ!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If
                    Else
                        report_arraylist.Clear()
                        MessageBox.Show("ไม่ได้ต่อเครื่องพิมพ์สำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                Else
                    ' Both viewer arrays are emptied whatever rpt is, so no earlier report lingers
                    ' in either; rpt values other than "M" or "D" leave both empty.
                    monthly.myarray.Clear()
                    daily.myarray.Clear()
                    ' More than one row means at least one month block beyond the header, which
                    ' always holds here because dt1 had rows.
                    If report_arraylist.Count > 1 Then
                        For i = 0 To report_arraylist.Count - 1

                            If rpt = "M" Then
                                monthly.myarray.Add(report_arraylist(i))
                            ElseIf rpt = "D" Then
                                daily.myarray.Add(report_arraylist(i))
                            End If
                        Next
                    End If
                    ' The rows now live in the viewer array, so the shared list is cleared and
                    ' True returned.
                    report_arraylist.Clear()
                    Return True
                End If
            Else
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Else
            MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Maps a month number given as text, such as the grouped month column, to its Thai month name.
    ''' The match is on exact text, so "01" or any value outside 1 to 12 returns an empty string.
    ''' </summary>
    Public Function chk_month_name(ByVal mum As String) As String
        Dim tmp As String
        tmp = ""
        Select Case mum
            Case "1"
                tmp = "มกราคม"
            Case "2"
                tmp = "กุมภาพันธ์"
            Case "3"
                tmp = "มีนาคม"
            Case "4"
                tmp = "เมษายน"
            Case "5"
                tmp = "พฤษภาคม"
            Case "6"
                tmp = "มิถุนายน"
            Case "7"
                tmp = "กรกฎาคม"
            Case "8"
                tmp = "สิงหาคม"
            Case "9"
                tmp = "กันยายน"
            Case "10"
                tmp = "ตุลาคม"
            Case "11"
                tmp = "พฤศจิกายน"
            Case "12"
                tmp = "ธันวาคม"
        End Select
        Return tmp
    End Function

End Class
End Namespace
