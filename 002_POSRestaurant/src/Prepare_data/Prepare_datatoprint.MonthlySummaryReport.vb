' Builds a monthly summary report for a date range as a list of semicolon-delimited text lines,
' then sends them to the report printer or copies them into a preview list.
' genreporttoprint_monthly reads aggregate totals from billctrl for paid non-free bills and for
' free bills, plus a bill count, and appends one line per figure to the shared report_arraylist.
' ShareValue.select_database_history chooses the live or history database for every query. The
' function calls food_detail_byfoodgrp before output, so the printout or preview carries both
' parts. moneyofday appends one opening-cash line to the same list, taken from money_of_day.
Namespace Prepare_data
    Partial Public Class Prepare_datatoprint

        ''' <summary>
        ''' Returns True when the report was printed or copied for preview. Returns False when there
        ''' is no data, no report printer, or printing failed. fdate and tdate are both inclusive.
        ''' Any non-empty preview value selects preview mode instead of printing.
        ''' </summary>
        Public Function genreporttoprint_monthly(ByVal fdate As String, ByVal tdate As String, Optional ByVal preview As String = "") As Boolean
            Dim reportByPrinter As String = ""
            Dim header As String = "Y"
            Dim data As String = ""
            ' report_arraylist is shared class state. Clearing it here drops lines left by an
            ' earlier call, including one whose print failed.
            report_arraylist.Clear()
            Dim printerid As Integer
            ' The printer is the printmast row whose description is 'Report'. A NULL result
            ' becomes 0 before it is passed to checkPrinter_print.
            printerid = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
            printerid = IIf(IsDBNull(printerid), 0, printerid)

            Dim sql As String
            Dim sql_isfree As String
            Dim sql_isnotfree As String
            Dim money_right As Double
            Dim datarow As Integer
            Dim count_mon As Integer = 0
            Dim count_bill As String
            ' Dates are compared as text produced by SQL Server style 112 (yyyymmdd), so the
            ' bounds from ChgDate(..., 2) must use that form for text order to match date order.
            ' This count has no status or freebill filter, so it covers every billctrl row in the
            ' range, unlike the sums below.
            count_bill = "select count(*) from billctrl where convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' and   convert(varchar(30),billctrl.pos_date,112)  <=  '" & ObjGen.ChgDate(tdate, 2) & "' "


            count_mon = 0
            ' Each query below makes the same choice on select_database_history, so every figure
            ' in one report comes from the same database.
            If ShareValue.select_database_history <> "Y" Then
                count_mon = ObjAcc.ExecScalar(count_bill)
            Else
                count_mon = ObjAcc.ExecScalarHis(count_bill)
            End If


            ' The two queries differ only in the freebill condition. The "or freebill is null"
            ' test is needed because NULL <> 'Y' is not true in SQL, so bills with no flag would
            ' otherwise drop out. cash_get counts only bills with cash received and subtracts
            ' change, service charge and VAT from that cash. SumOfbilbeforetotal adds service
            ' charge and VAT back onto the pre-total.
            sql = " SELECT  sum(bildiscountp_amount) AS discount_percent , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,  sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112)  <=  '" & ObjGen.ChgDate(tdate, 2) & "'  and   ( freebill <> 'Y' or freebill is null)"
            sql_isfree = " SELECT   sum(bildiscountp_amount) AS discount_percent , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,  sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112) <=  '" & ObjGen.ChgDate(tdate, 2) & "'  and  freebill ='Y'"
            Dim dt As New DataTable
            Dim dt_isfree As New DataTable

            If ShareValue.select_database_history <> "Y" Then
                dt = ObjAcc.GetDataTable(sql, "tbreport")
            Else
                dt = ObjAcc.GetDataTableHis(sql, "tbreport")
            End If

            If ShareValue.select_database_history <> "Y" Then
                dt_isfree = ObjAcc.GetDataTable(sql_isfree, "tbreport")
            Else
                dt_isfree = ObjAcc.GetDataTableHis(sql_isfree, "tbreport")
            End If


            ' An aggregate query without GROUP BY returns one row even when nothing matches. This
            ' test therefore passes for an empty range, and the real emptiness check is the NULL
            ' SumOfbilbeforetotal on the next line.
            If dt.Rows.Count > 0 Then

                If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") <> "" Then

                    ' Each line is semicolon-separated: a record type, then label, value and unit.
                    ' Type 0 is the header and carries the two display dates. Type 1 is a body
                    ' line. Separator lines put dashes in the label field and leave value and unit
                    ' empty.
                    data += "0;"
                    data = data + ObjGen.ChgDate(fdate, 1) + ";"
                    data = data + ObjGen.ChgDate(tdate, 1) + ";"
                    report_arraylist.Add(data)
                    data = ""

                    data += "1;"
                    data += "ยอดรับสุทธิ;"
                    money_right = 0

                    ' total is read with a "0" default and formatted directly. The other amounts
                    ' go through the empty-or-zero check instead.
                    money_right = ObjGen.CheckNull(dt.Rows(0).Item("total"), "0")
                    data = data + Format(money_right, "#,###.00") + ";"
                    data += "บาท;"

                    report_arraylist.Add(data)
                    data = ""

                    ' When Vat_Type is "E" or "I", exactly one of the two VAT blocks runs. For
                    ' exclusive VAT the stored Vat_Value sum is printed as is. Any other Vat_Type
                    ' prints no VAT line.
                    If ShareValue.Vat_Type = "E" Then
                        data += "1;"
                        data += "ภาษีมูลค่าเพิ่ม;"
                        ' NULL and zero are written as a literal "0.00" because the "#,###.00"
                        ' pattern has no required integer digit. Formatted directly, 0 would print
                        ' as ".00" and 0.5 as ".50".
                        If ObjGen.CheckNull(dt.Rows(0).Item("Vatexc"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("Vatexc"), "") = "0" Then
                            data += "0.00" + ";"
                        Else
                            data = data + Format(CDbl(dt.Rows(0).Item("Vatexc")), "#,###.00") + ";"
                        End If

                        data += "บาท;"

                        report_arraylist.Add(data)
                        data = ""
                    End If

                    ' With inclusive VAT, the VAT line is computed from the gross, not read from
                    ' the bills. For example, 10,700 × 7 / 107 = 700.00.
                    If ShareValue.Vat_Type = "I" Then
                        data += "1;"
                        data += "ภาษีมูลค่าเพิ่ม;"
                        If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                            data += "0.00" + ";"
                        Else
                            data = data + Format(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)), "#,###.00") + ";"

                        End If

                        data += "บาท;"

                        report_arraylist.Add(data)
                        data = ""
                    End If

                    ' The service-charge line appears only when SV_Charge is "Y". The
                    ' Service_charge sum is still included in SumOfbilbeforetotal either way.
                    If ShareValue.SV_Charge = "Y" Then
                        data += "1;"
                        data += "Service Charge;"
                        If ObjGen.CheckNull(dt.Rows(0).Item("Service_charge"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("Service_charge"), "") = "0" Then
                            data += "0.00" + ";"
                        Else
                            data = data + Format(CDbl(dt.Rows(0).Item("Service_charge")), "#,###.00") + ";"
                        End If

                        data += "บาท;"

                        report_arraylist.Add(data)
                        data = ""
                    End If

                    ' The payment lines that follow (cash, credit, voucher, debt, deposit) are
                    ' always printed in this fixed order, each with the same zero handling.
                    data += "1;"
                    data += "เงินสดรับมา;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("cash_get"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("cash_get"), "") = "0" Then
                        data += "0.00" + ";"
                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("cash_get")), "#,###.00") + ";"
                    End If


                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "เครดิตรับมา;"

                    If ObjGen.CheckNull(dt.Rows(0).Item("credit_get"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("credit_get"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("credit_get")), "#,###.00") + ";"


                    End If

                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "Gift voucher รับมา;"

                    If ObjGen.CheckNull(dt.Rows(0).Item("voucher"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("voucher"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("voucher")), "#,###.00") + ";"


                    End If

                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "หนี้ค้างชำระ;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("debt"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("debt"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("debt")), "#,###.00") + ";"


                    End If
                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "มัดจำรับมา;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("deposit"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("deposit"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("deposit")), "#,###.00") + ";"


                    End If

                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "--------------------------------------------------------;"
                    data += ";"
                    data += ";"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "ส่วนลดเงินสด;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("discount_cash"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_cash"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("discount_cash")), "#,###.00") + ";"


                    End If

                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "ส่วนลดเปอร์เซ็นต์;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("discount_percent"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_percent"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("discount_percent")), "#,###.00") + ";"


                    End If
                    data += "บาท;"
                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "ส่วนลดสมาชิก;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("discount_member"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_member"), "") = "0" Then
                        data += "0.00" + ";"

                    Else
                        data = data + Format(CDbl(dt.Rows(0).Item("discount_member")), "#,###.00") + ";"


                    End If

                    data += "บาท;"

                    report_arraylist.Add(data)
                    data = ""
                    data += "1;"
                    data += "--------------------------------------------------------;"
                    data += ";"
                    data += ";"
                    report_arraylist.Add(data)
                    data = ""

                    ' With inclusive VAT, net sales is the gross less that same VAT amount, for
                    ' example 10,700 − 700 = 10,000.00. When Vat_Percent is 0, no net-sales line is
                    ' printed at all.
                    If ShareValue.Vat_Type = "I" Then
                        If ShareValue.Vat_Percent > 0 Then
                            data += "1;"
                            data += "ยอดขายสุทธิ;"
                            If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                                data += "0.00" + ";"
                            Else
                                data = data + Format(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) - (CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent))), "#,###.00") + ";"
                            End If

                            data += "บาท;"

                            report_arraylist.Add(data)
                            data = ""
                        End If
                    Else
                        ' For any VAT type other than "I", net sales is SumOfbilbeforetotal
                        ' unchanged, which already includes service charge and VAT.
                        data += "1;"
                        data += "ยอดขายสุทธิ;"
                        If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                            data += "0.00" + ";"
                        Else
                            data = data + Format(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")), "#,###.00") + ";"
                        End If

                        data += "บาท;"

                        report_arraylist.Add(data)
                        data = ""
                    End If

                    data += "1;"
                    data += "--------------------------------------------------------;"
                    data += ";"
                    data += ";"
                    report_arraylist.Add(data)
                    data = ""

                    data += "1;"
                    data += "จำนวนบิลทั้งหมด;"
                    ' count_mon comes from the unfiltered count, so it can exceed the number of
                    ' bills in the sums. For example, 120 bills in range, with 5 free and 3 of
                    ' another status, still prints 120 here.
                    data = data & count_mon & ";"
                    data += "บิล;"
                    report_arraylist.Add(data)
                    data = ""


                    ' A type-1 line with every field empty, which acts as a blank spacer line.
                    data += "1;"
                    data += ";"
                    data += ";"
                    data += ";"
                    report_arraylist.Add(data)
                    data = ""

                    ' Like dt, dt_isfree always has one row, so this block prints even when there
                    ' are no free bills. In that case it shows count 0 and amount 0.00.
                    If dt_isfree.Rows.Count > 0 Then
                        data += "1;"
                        data += "จำนวนบิลฟรี;"
                        data = data & ObjGen.CheckNull(dt_isfree.Rows(0).Item("numberofbill"), "") & ";"
                        data += "บิล;"
                        report_arraylist.Add(data)
                        data = ""
                        data += "1;"
                        data += "ยอดรวมสุทธิบิลฟรี;"
                        If ObjGen.CheckNull(dt_isfree.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt_isfree.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                            data += "0.00" + ";"
                        Else
                            data = data + Format(CDbl(dt_isfree.Rows(0).Item("SumOfbilbeforetotal")), "#,###.00") + ";"
                        End If

                        data += "บาท;"

                        report_arraylist.Add(data)
                        data = ""
                        data += "1;"
                        data += "--------------------------------------------------------;"
                        data += ";"
                        data += ";"
                        report_arraylist.Add(data)
                        data = ""
                    End If

                    ' This is called after all summary lines are in report_arraylist and before
                    ' output, so anything it appends follows the summary on the same printout or
                    ' preview.
                    Call food_detail_byfoodgrp(fdate, tdate)

                    If preview = "" Then
                        reportByPrinter = ObjAcc.checkPrinter_print(printerid, "")

                        ' After trimming, a checkPrinter_print result of ";;;" is treated as no
                        ' report printer configured. The list is then cleared and the call returns
                        ' False.
                        If Trim(reportByPrinter) <> ";;;" Then

                            ' print_command receives the whole list. The list is cleared only on
                            ' success; after a failure it stays until the next call clears it at
                            ' the start.
                            If objprint.print_command(report_arraylist, "report", ShareValue.report_type, reportByPrinter, 1, "T", "I", "N") = True Then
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
                        ' daily.myarray is cleared first so the preview holds only this run's
                        ' lines.
                        daily.myarray.Clear()
                        ' By this point the list holds the header and the fixed summary lines, so
                        ' this count test passes whenever this branch is reached.
                        If report_arraylist.Count > 1 Then
                            For datarow = 0 To report_arraylist.Count - 1
                                daily.myarray.Add(report_arraylist.Item(datarow))
                            Next
                        End If


                        report_arraylist.Clear()
                        Return True
                    End If
                Else
                    MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False

                End If
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Appends one opening-cash line to report_arraylist without clearing the list, so the
        ''' caller's order of calls decides where the line falls.
        ''' </summary>
        Private Sub moneyofday(ByVal fdate As String, ByVal tdate As String)
            Dim data As String = ""
            Dim sql_mon As String
            Dim dt_mon As DataTable
            ' The subquery picks the highest id for each calendar day in the range, so only the
            ' latest money_of_day entry of each day is summed. For example, ids 3 and 5 on the
            ' first day and id 7 on the second sum the u_money of rows 5 and 7.
            sql_mon = "select sum(u_money) as t_mon  from money_of_day  " &
            "where id in (select  max(id)   from  money_of_day where   CONVERT(VARCHAR(10),u_date,112) >= '" & ObjGen.ChgDate(fdate, 2) & "' and  CONVERT(VARCHAR(10),u_date,112) <= '" & ObjGen.ChgDate(tdate, 2) & "' group by  CONVERT(VARCHAR(10),u_date,112) ) "

            If ShareValue.select_database_history <> "Y" Then
                dt_mon = ObjAcc.GetDataTable(sql_mon, "tbreport")
            Else
                dt_mon = ObjAcc.GetDataTableHis(sql_mon, "tbreport")
            End If

            ' SUM over no rows still returns one row holding NULL, so an empty range normally
            ' reaches this branch and prints 0.00 through the null check. The else branch writes
            ' the same zero line.
            If dt_mon.Rows.Count > 0 Then
                data += "1;"
                data += "ยอดเงินตั้งต้น;"
                If ObjGen.CheckNull(dt_mon.Rows(0).Item("t_mon"), "") = "" Or ObjGen.CheckNull(dt_mon.Rows(0).Item("t_mon"), "") = "0" Then
                    data += "0.00" + ";"

                Else
                    data = data + Format(CDbl(dt_mon.Rows(0).Item("t_mon")), "#,###.00") + ";"


                End If
                data += "บาท;"
                report_arraylist.Add(data)
                data = ""
            Else
                data += "1;"
                data += "ยอดเงินตั้งต้น;"

                data += "0.00" + ";"


                data += "บาท;"
                report_arraylist.Add(data)
                data = ""

            End If
        End Sub
    End Class
End Namespace
