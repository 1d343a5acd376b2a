' Builds a daily summary report for a date range as semicolon-separated rows in report_arraylist.
' It then sends the rows to the report printer, or copies them into daily.myarray for preview. Two
' aggregate queries over billctrl, one for regular paid bills and one for free bills, read from
' the live or the history database depending on ShareValue.select_database_history. Their sums
' become label;amount;unit rows, and ShareValue settings decide whether the VAT, service charge
' and cash checker parts are included. The helper routines for reasons, cancellations and food
' details are called in a fixed order after the totals. report_arraylist is cleared at the start,
' so each call rebuilds the list from scratch.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Math

Namespace Prepare_data
Partial Public Class Prepare_datatoprint

    ''' <summary>
    ''' Returns True when the rows were printed or copied for preview. Returns False when no paid
    ''' regular bills fall in the range, no report printer is set, or printing fails. fdate and
    ''' tdate go through ObjGen.ChgDate both for the query bounds and for the header row. Any
    ''' non-empty preview value switches from printing to preview.
    ''' </summary>
    Public Function genreporttoprint_daily(ByVal fdate As String, ByVal tdate As String, Optional ByVal preview As String = "") As Boolean
        Dim printername As String = ""
        Dim discount As String
        ' Holds the count of every billctrl row in the range, whatever its status or free flag,
        ' and feeds the total bills row further down.
        Dim count_free_cash As Integer
        Dim format_date As String
        Dim dt, dt2 As DataTable
        Dim sql_string, sql_string2, numberofbill As String
        Dim i As Integer
        Dim temp_str As String
        Dim total_length As Integer


        discount = "Y"
        temp_str = ""
        ' The list is shared with the helper routines. A failed print leaves rows behind, so the
        ' list is emptied before any new rows are added.
        report_arraylist.Clear()
        Dim printerid As Integer
        ' Finds the printer whose printmast description is 'Report'. It is handed to
        ' checkPrinter_print only when printing, not when previewing.
        printerid = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
        ' A null lookup result becomes printer id 0.
        printerid = IIf(IsDBNull(printerid), 0, printerid)
        Dim str_numbill As String

        ' Both bounds are inclusive, so equal fdate and tdate select a single day. Style 112 turns
        ' pos_date into yyyymmdd text, so the string comparison orders like dates only if
        ' ChgDate(..., 2) returns the same eight-digit form. No status or freebill filter is
        ' applied here.
        str_numbill = "select count(*) from billctrl where convert(varchar(30),billctrl.pos_date,112)  >= '" + ObjGen.ChgDate(fdate, 2) + "' and   convert(varchar(30),billctrl.pos_date,112)  <=  '" + ObjGen.ChgDate(tdate, 2) + "' "
        count_free_cash = 0
        ' The same flag chooses between the live and history database for every query in this
        ' method.
        If ShareValue.select_database_history <> "Y" Then
            count_free_cash = ObjAcc.ExecScalar(str_numbill)
        Else
            count_free_cash = ObjAcc.ExecScalarHis(str_numbill)

        End If

        ' Totals for paid bills that are not free. The "or freebill is null" clause is needed
        ' because NULL <> 'Y' is not true in SQL, so bills with no flag would otherwise drop out.
        ' cash_get counts only bills with cash received, net of change, service charge and VAT:
        ' 1,000 cash, 50 change, 80 service and 70 VAT gives 800. There is no GROUP BY, so the
        ' query yields exactly one row even when nothing matches, with NULL sums and a count of 0.
        sql_string = " " + _
                    "SELECT " + _
                    " sum(bildiscountp_amount) AS discount_percent , " + _
                    "Sum(bildiscountc) AS discount_cash, " + _
                    "Sum(biltotal) AS total, " + _
                    "sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , " + _
                    "Sum(billcredit_receive) as credit_get ," + _
                    "Sum(billvoucher_receive) as voucher  ," + _
                    " sum(bilchng) AS changex, " + _
                    "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , " + _
                    "sum(bildiscountpm_amount) as discount_member , " + _
                    "sum(debt_amount) as debt , " + _
                    "sum(deposit_amount) as deposit , " + _
                    "sum(SV_value) as Service_charge , " + _
                    "sum(Vat_Value) as Vatexc   " + _
                    "FROM billctrl  WHERE bilstatus='จ่าย'" + _
                    "   and   convert(varchar(30),billctrl.pos_date,112)  >= '" + ObjGen.ChgDate(fdate, 2) + "'" + _
                    "   and   convert(varchar(30),billctrl.pos_date,112)  <=  '" + ObjGen.ChgDate(tdate, 2) + "'" + _
                    "  and   ( freebill <> 'Y' or freebill is null)"

        dt = New DataTable

        ' Has the same columns as sql_string, but limited to freebill = 'Y', so dt2 is read with
        ' the same column names.
        sql_string2 = " " + _
                    "SELECT  " + _
                    " sum(bildiscountp_amount) AS discount_percent , " + _
                    "Sum(bildiscountc) AS discount_cash, " + _
                    "Sum(biltotal) AS total, " + _
                    " sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , " + _
                    "Sum(billcredit_receive) as credit_get ," + _
                    "Sum(billvoucher_receive) as voucher  ," + _
                    " sum(bilchng) AS changex, " + _
                    "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , " + _
                    "sum(bildiscountpm_amount) as discount_member , " + _
                    "sum(debt_amount) as debt , " + _
                    "sum(deposit_amount) as deposit , " + _
                    "sum(SV_value) as Service_charge , " + _
                    "sum(Vat_Value) as Vatexc   " + _
                    "FROM billctrl  WHERE bilstatus='จ่าย'" + _
                    "   and   convert(varchar(30),billctrl.pos_date,112)  >= '" + ObjGen.ChgDate(fdate, 2) + "'" + _
                    "   and   convert(varchar(30),billctrl.pos_date,112) <=  '" + ObjGen.ChgDate(tdate, 2) + "'" + _
                    "  and  freebill ='Y'"
        dt2 = New DataTable

        ' Both result tables come from the same database, chosen by the history flag.
        If ShareValue.select_database_history <> "Y" Then
            dt = ObjAcc.GetDataTable(sql_string, "tbreport")
        Else
            dt = ObjAcc.GetDataTableHis(sql_string, "tbreport")
        End If
        If ShareValue.select_database_history <> "Y" Then
            dt2 = ObjAcc.GetDataTable(sql_string2, "tbreport")
        Else
            dt2 = ObjAcc.GetDataTableHis(sql_string2, "tbreport")
        End If
        ' The aggregate query always returns one row, so the final Return False below is reached
        ' only if no row comes back at all.
        If dt.Rows.Count > 0 Then
            ' With no matching bills the row still exists but its sums are NULL. A null gross sum
            ' is therefore the sign that there is nothing to report, and it leads to the message
            ' in the Else branch.
            If ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "" Then


                ' Row type 0 is the header, "0;<from>;<to>;", using ChgDate mode 1 for display.
                ' Every later row starts with "1;" and carries label;value;unit; fields.
                temp_str = temp_str & "0;"
                temp_str = temp_str & ObjGen.ChgDate(fdate, 1) & ";"
                temp_str = temp_str & ObjGen.ChgDate(tdate, 1) & ";"

                report_arraylist.Add(temp_str)
                temp_str = ""


                ' Runs after the header is added and before any total row, so anything it appends
                ' to report_arraylist sits between them.
                Call moneyofday(fdate, tdate)

                temp_str = temp_str & "1;"
                temp_str = temp_str & "ยอดรับสุทธิ;"

                Dim sumofthis As Double = 0
                ' Uses the total column rather than the gross sum, and falls back to 0 when it is
                ' null.
                sumofthis = ObjGen.CheckNull(dt.Rows(0)("total"), "0")
                ' "#,###.00" adds thousands separators and two decimals but omits the leading zero
                ' below one: 0.5 prints as ".50" and 0 as ".00". This is why the null and "0"
                ' branches below write a literal "0.00".
                temp_str = temp_str & Format(sumofthis, "#,###.00") & ";"

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""


                ' Vat_Type holds one value, so at most one of the E and I VAT rows appears. Any
                ' other type prints no VAT row.
                If ShareValue.Vat_Type = "E" Then
                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "ภาษีมูลค่าเพิ่ม;"
                    ' Under exclusive VAT the row shows the summed Vat_Value of the regular bills,
                    ' and 0.00 when the sum is null or "0".
                    If ObjGen.CheckNull(dt.Rows(0)("Vatexc"), "") <> "" And _
                                        ObjGen.CheckNull(dt.Rows(0)("Vatexc"), "") <> "0" Then

                        temp_str = temp_str & Format(CDbl(dt.Rows(0)("Vatexc")), "#,###.00") & ";"
                    Else
                        temp_str = temp_str & "0.00;"
                    End If

                    temp_str = temp_str & "บาท;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""
                End If

                ' Under inclusive VAT the amount is not read from Vat_Value but extracted from
                ' SumOfbilbeforetotal, which already has the service charge and VAT added in.
                If ShareValue.Vat_Type = "I" Then

                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "ภาษีมูลค่าเพิ่ม;"
                    If ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "" And _
                                        ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then

                        ' VAT here is the share Vat_Percent / (100 + Vat_Percent) of the gross. For
                        ' example, a gross of 10,700 at 7 gives 700.00.
                        temp_str = temp_str & Format(CDbl(dt.Rows(0)("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)), "#,###.00") & ";"
                    Else
                        temp_str = temp_str & "0.00;"
                    End If

                    temp_str = temp_str & "บาท;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""
                End If

                ' The service charge row appears only when SV_Charge is "Y", and shows the summed
                ' SV_value.
                If ShareValue.SV_Charge = "Y" Then

                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "Service Charge;"
                    If ObjGen.CheckNull(dt.Rows(0)("Service_charge"), "") <> "" And _
                                        ObjGen.CheckNull(dt.Rows(0)("Service_charge"), "") <> "0" Then

                        temp_str = temp_str & Format(CDbl(dt.Rows(0)("Service_charge")), "#,###.00") & ";"
                    Else
                        temp_str = temp_str & "0.00;"
                    End If

                    temp_str = temp_str & "บาท;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""
                End If

                temp_str = temp_str & "1;"
                temp_str = temp_str & "เงินสดรับมา;"
                ' Shows cash_get as computed in sql_string, which already has change, service
                ' charge and VAT removed per bill.
                If ObjGen.CheckNull(dt.Rows(0)("cash_get"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("cash_get"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("cash_get")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "เครดิตรับมา;"
                ' The credit, voucher, debt and deposit rows below follow the same pattern. Each
                ' prints its column's sum over regular paid bills, and 0.00 when that sum is null
                ' or "0".
                If ObjGen.CheckNull(dt.Rows(0)("credit_get"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("credit_get"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("credit_get")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "Gift voucher รับมา;"
                If ObjGen.CheckNull(dt.Rows(0)("voucher"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("voucher"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("voucher")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "หนี้ค้างชำระ;"
                If ObjGen.CheckNull(dt.Rows(0)("debt"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("debt"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("debt")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "มัดจำรับมา;"
                If ObjGen.CheckNull(dt.Rows(0)("deposit"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("deposit"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("deposit")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                ' Separator rows keep the same number of fields as data rows, with empty value and
                ' unit fields, so the printer sees a consistent column count.
                temp_str = temp_str & "--------------------------------------------------------;"
                temp_str = temp_str & ";"
                temp_str = temp_str & ";"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "ส่วนลดเงินสด;"

                ' The three discount rows show the cash, percent and member discount sums, each
                ' falling back to 0.00 in the same way.
                If ObjGen.CheckNull(dt.Rows(0)("discount_cash"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("discount_cash"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("discount_cash")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "ส่วนลดเปอร์เซ็นต์;"

                If ObjGen.CheckNull(dt.Rows(0)("discount_percent"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("discount_percent"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("discount_percent")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                temp_str = temp_str & "1;"
                temp_str = temp_str & "ส่วนลดสมาชิก;"

                If ObjGen.CheckNull(dt.Rows(0)("discount_member"), "") <> "" And _
                                    ObjGen.CheckNull(dt.Rows(0)("discount_member"), "") <> "0" Then

                    temp_str = temp_str & Format(CDbl(dt.Rows(0)("discount_member")), "#,###.00") & ";"
                Else
                    temp_str = temp_str & "0.00;"
                End If

                temp_str = temp_str & "บาท;"

                report_arraylist.Add(temp_str)
                temp_str = ""
                temp_str = temp_str & "1;"
                temp_str = temp_str & "--------------------------------------------------------;"
                temp_str = temp_str & ";"
                temp_str = temp_str & ";"

                report_arraylist.Add(temp_str)
                temp_str = ""
                ' Under inclusive VAT, net sales is the gross less the VAT worked out above:
                ' 10,700 at 7 gives 10,000.00. If Vat_Percent is 0 or below, no net sales row is
                ' printed at all. Other VAT types print the gross unchanged.
                If ShareValue.Vat_Type = "I" Then

                    If ShareValue.Vat_Percent > 0 Then
                        temp_str = temp_str & "1;"
                        temp_str = temp_str & "ยอดขายสุทธิ;"

                        If ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "" And _
                                                ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then

                            temp_str = temp_str & Format(CDbl(dt.Rows(0)("SumOfbilbeforetotal")) - CDbl(dt.Rows(0)("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)), "#,###.00") & ";"
                        Else
                            temp_str = temp_str & "0.00;"
                        End If

                        temp_str = temp_str & "บาท;"

                        report_arraylist.Add(temp_str)
                        temp_str = ""
                    End If
                Else

                    ' This branch covers every Vat_Type other than "I".
                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "ยอดขายสุทธิ;"

                    If ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "" And _
                                            ObjGen.CheckNull(dt.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then

                        temp_str = temp_str & Format(CDbl(dt.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                    Else
                        temp_str = temp_str & "0.00;"
                    End If

                    temp_str = temp_str & "บาท;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""

                End If

                temp_str = temp_str & "1;"
                temp_str = temp_str & "--------------------------------------------------------;"
                temp_str = temp_str & ";"
                temp_str = temp_str & ";"

                report_arraylist.Add(temp_str)
                temp_str = ""


                temp_str = temp_str & "1;"
                temp_str = temp_str & "จำนวนบิลทั้งหมด;"

                ' The bill count comes from str_numbill, which ignores status and the free flag.
                ' It is not taken from the numberofbill column of dt, which counts only paid
                ' regular bills.
                temp_str = temp_str & CStr(count_free_cash) & ";"

                temp_str = temp_str & "บิล;"

                report_arraylist.Add(temp_str)
                temp_str = ""

                ' An empty row, "1;;;;", used as a spacer before the free bill block.
                temp_str = temp_str & "1;"
                temp_str = temp_str & ";"
                temp_str = temp_str & ";"
                temp_str = temp_str & ";"

                report_arraylist.Add(temp_str)
                temp_str = ""

                ' The free bill query is also an aggregate, so this block prints even when there
                ' are no free bills, showing a count of 0 and 0.00.
                If dt2.Rows.Count > 0 Then
                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "จำนวนบิลฟรี;"


                    ' The free bill count is printed as returned, without number formatting.
                    temp_str = temp_str & ObjGen.CheckNull(dt2.Rows(0)("numberofbill"), "") & ";"


                    temp_str = temp_str & "บิล;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""
                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "ยอดรวมสุทธิบิลฟรี;"


                    If ObjGen.CheckNull(dt2.Rows(0)("SumOfbilbeforetotal"), "") <> "" And _
                                                                    ObjGen.CheckNull(dt2.Rows(0)("SumOfbilbeforetotal"), "") <> "0" Then

                        temp_str = temp_str & Format(CDbl(dt2.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                    Else
                        temp_str = temp_str & "0.00;"
                    End If


                    temp_str = temp_str & "บาท;"

                    report_arraylist.Add(temp_str)
                    temp_str = ""


                    temp_str = temp_str & "1;"
                    temp_str = temp_str & "--------------------------------------------------------;"
                    temp_str = temp_str & ";"
                    temp_str = temp_str & ";"

                    report_arraylist.Add(temp_str)
                    temp_str = ""
                End If

                ' These helpers run in this fixed order after the totals, each given the same date
                ' range. reason_detail is called with a different key each time.
                Call reason_detail(fdate, tdate, "billfree")

                Call reason_detail(fdate, tdate, "dis")

                Call cancelbill_sum(fdate, tdate)
                Call reason_detail(fdate, tdate, "cancel")

                Call food_detail(fdate, tdate)
                Call food_detail_feebill(fdate, tdate)
                Call food_cancel(fdate, tdate)
                ' The five cash_bill sections are requested only when show_cashchecker_on_report
                ' is "Y".
                If ShareValue.show_cashchecker_on_report = "Y" Then

                    Call reason_detail(fdate, tdate, "cash_bill1")
                    Call reason_detail(fdate, tdate, "cash_bill2")
                    Call reason_detail(fdate, tdate, "cash_bill3")
                    Call reason_detail(fdate, tdate, "cash_bill4")
                    Call reason_detail(fdate, tdate, "cash_bill5")

                End If

                ' The default empty preview means print directly.
                If preview = "" Then

                    ' A result of ";;;" after trimming is treated as no printer configured for
                    ' reports.
                    printername = ObjAcc.checkPrinter_print(printerid, "")

                    If Trim(printername) <> ";;;" Then

                        ' Sends the whole list under the "report" type with
                        ' ShareValue.report_type. On success the list is cleared and the method
                        ' returns True.
                        If objprint.print_command(report_arraylist, "report", ShareValue.report_type, printername, 1, "T", "I", "N") = True Then
                            report_arraylist.Clear()
                            Return True


                        Else
                            ' On failure the rows are left in the list, and the next call empties
                            ' it at the start.
                            MessageBox.Show("เกิดข้อผิดพลาดโปรดแจ้งเจ้าหน้าที่ระบบ!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                            Return False

                        End If
                    Else
                        ' With no report printer, the rows are discarded before the warning.
                        report_arraylist.Clear()
                        MessageBox.Show("ไม่ได้ต่อเครื่องพิมพ์สำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                Else
                    'copy data of daily to daily preview and print
                    daily.myarray.Clear()
                    ' By this point the header and total rows have been added, so the count is
                    ' above one and the copy runs, row by row, in the same order.
                    If report_arraylist.Count > 1 Then
                        For i = 0 To report_arraylist.Count - 1
                            daily.myarray.Add(report_arraylist(i))
                        Next
                    End If
                    ' Only the copy in daily.myarray remains once the shared list is cleared.
                    report_arraylist.Clear()
                    Return True
                End If
            Else
                ' Reached when the range has no paid regular bills. Nothing is printed or copied.
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If
        ' Reached only when the regular bill query returns no row at all.
        Return False


    End Function

End Class
End Namespace
