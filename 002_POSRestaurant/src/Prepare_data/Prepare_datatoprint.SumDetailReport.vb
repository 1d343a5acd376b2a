' Builds a day-by-day sales summary for a date range as semicolon-delimited text rows, then either
' prints it on the report printer or copies it into a preview list. genreport_sum_detail fills the
' shared report_arraylist with a header row tagged 0 that holds the range. For each day that has
' paid, non-free bills, it then adds rows tagged 1, each holding a label, an amount and a unit.
' sum_head must succeed for the same range before any of this runs. The ShareValue settings decide
' which VAT, service charge and net-sales lines appear, and two extra queries per day supply the
' free-bill figures and the total bill count.
Namespace Prepare_data
    Partial Public Class Prepare_datatoprint

        ''' <summary>
        ''' fdate and tdate are the range as text handed to ObjGen.ChgDate. An empty viewreport
        ''' means print; any other value means preview, and rpt then picks the preview list. Returns
        ''' True when the rows were printed or copied. Returns False, after a warning box, when
        ''' there is no data, no report printer or a print failure.
        ''' </summary>
        Public Function genreport_sum_detail(ByVal fdate As String, ByVal tdate As String, Optional ByVal viewreport As String = "", Optional ByVal rpt As String = "") As Boolean
            Dim strPrinter As String = ""
            Dim vatmode As String = "Y"
            Dim tmp As String = ""

            ' Clearing first matters because report_arraylist belongs to the class, and the
            ' print-failure and no-data paths return without clearing it, so their rows would
            ' otherwise lead this report.
            report_arraylist.Clear()
            ' Looks up the id of the printer registered under the description 'Report'. Only the
            ' print path uses it, passing it to checkPrinter_print.
            Dim printreport_idx As Integer = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
            printreport_idx = IIf(IsDBNull(printreport_idx), 0, printreport_idx)
            ' Header row: tag 0, then the from and to dates converted with ChgDate mode 1. Every
            ' field, the last included, ends with a semicolon, and body rows follow the same shape
            ' with tag 1, label, value and unit.
            tmp = tmp & "0;"
            tmp = tmp & ObjGen.ChgDate(fdate, 1) & ";"
            tmp = tmp & ObjGen.ChgDate(tdate, 1) & ";"
            report_arraylist.Add(tmp)
            tmp = ""

            ' sum_head runs for the same range before anything else. When it returns False, the
            ' method shows the no-data message and adds no day rows.
            If sum_head(fdate, tdate) = True Then

                Dim sql As String
                ' Only bills with status จ่าย that are not flagged free (freebill null or not 'Y')
                ' are summed, one row per day. The range test compares style 112 text (yyyymmdd),
                ' which sorts like a date, so ChgDate mode 2 must yield that form. Grouping uses
                ' style 103 text (dd/mm/yyyy), which the per-day queries later match exactly.
                ' SumOfbilbeforetotal adds service charge and VAT back onto bilbeforetotal. There
                ' is no ORDER BY, so day order is whatever the server returns.
                sql = " SELECT   convert(varchar(30),billctrl.pos_date,103) as tdate, " + _
                      " sum(bildiscountp_amount) AS discount_percent , " + _
                      " Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,   " + _
                      " sum(case when billcash_receive > 0 then billcash_receive-bilchng else 0 end) as cash_get     , " + _
                      " Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , " + _
                      " sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , " + _
                      " sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , " + _
                      " sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   " + _
                      " FROM billctrl  WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null) " & _
                      " group by  convert(varchar(30),billctrl.pos_date,103)"

                Dim tbbillfree, tbrep As New DataTable

                ' Every query here uses the same switch: "Y" in select_database_history reads
                ' through the His variants from the history database, and anything else reads the
                ' live one.
                If Not ShareValue.select_database_history = "Y" Then
                    tbrep = ObjAcc.GetDataTable(sql, "tbreport")
                Else
                    tbrep = ObjAcc.GetDataTableHis(sql, "tbreport")
                End If

                If tbrep.Rows.Count > 0 Then
                    ' Each day adds one block: a blank row, a dashed rule, the date, the money
                    ' lines, the bill counts and a closing rule. A money line writes 0.00 when the
                    ' value's text is empty or "0". Otherwise it formats the value with #,###.00,
                    ' so 12345.6 becomes 12,345.60.
                    For j As Integer = 0 To tbrep.Rows.Count - 1

                        'ยอดขาย-------------------------------------------------------------------------------
                        tmp = tmp & "1;"
                        tmp = tmp & ";"
                        tmp = tmp & ";"
                        tmp = tmp & ";"
                        report_arraylist.Add(tmp)
                        tmp = ""
                        tmp = tmp & "1;"
                        tmp = tmp & "--------------------------------------------------------;"
                        tmp = tmp & ";"
                        tmp = tmp & ";"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        ' The date comes back from the query as dd/mm/yyyy text. Only the first
                        ' ten characters of the ChgDate mode 1 result are kept, so that result
                        ' must be at least ten long or Substring throws.
                        tmp = tmp & ObjGen.ChgDate(tbrep.Rows(j)("tdate").ToString, 1).Substring(0, 10) & ";"
                        tmp = tmp & ";"
                        tmp = tmp & ";"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "ยอดรับสุทธิ;"
                        Dim totalbil As Double = 0
                        ' Net received is read with a "0" default and formatted directly, without
                        ' the empty/zero test the lines below use.
                        totalbil = ObjGen.CheckNull(tbrep.Rows(j)("total"), "0")
                        tmp = tmp & Format(totalbil, "#,###.00") & ";"
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        ' Exclusive VAT prints the day's summed Vat_Value as stored. The inclusive
                        ' setting "I" is handled below, and any other Vat_Type writes no VAT line.
                        If ShareValue.Vat_Type = "E" Then
                            tmp = tmp & "1;"
                            tmp = tmp & "ภาษีมูลค่าเพิ่ม;"
                            If ObjGen.CheckNull(tbrep.Rows(j)("Vatexc"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("Vatexc"), "") = "0" Then
                                tmp = tmp & "0.00;"
                            Else
                                tmp = tmp & Format(CDbl(tbrep.Rows(j)("Vatexc")), "#,###.00") & ";"
                            End If
                            tmp = tmp & "บาท;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                        End If

                        ' With inclusive VAT, the VAT is taken as the Vat_Percent share of the
                        ' VAT-inclusive SumOfbilbeforetotal rather than read from Vat_Value. For
                        ' example, 10,700 at 7 gives 700.00.
                        If ShareValue.Vat_Type = "I" Then
                            tmp = tmp & "1;"
                            tmp = tmp & "ภาษีมูลค่าเพิ่ม;"
                            If ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "0" Then
                                tmp = tmp & "0.00;"
                            Else
                                tmp = tmp & Format(CDbl(tbrep.Rows(j)("SumOfbilbeforetotal")) * ShareValue.Vat_Percent / (100 + ShareValue.Vat_Percent), "#,###.00") & ";"
                            End If
                            tmp = tmp & "บาท;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                        End If

                        ' The service charge line appears only when SV_Charge is "Y". Its amount
                        ' is the day's summed SV_value.
                        If ShareValue.SV_Charge = "Y" Then
                            tmp = tmp & "1;"
                            tmp = tmp & "Service Charge;"
                            If ObjGen.CheckNull(tbrep.Rows(j)("Service_charge"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("Service_charge"), "") = "0" Then
                                tmp = tmp & "0.00;"
                            Else
                                tmp = tmp & Format(CDbl(tbrep.Rows(j)("Service_charge")), "#,###.00") & ";"
                            End If
                            tmp = tmp & "บาท;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                        End If

                        tmp = tmp & "1;"
                        tmp = tmp & "เงินสดรับมา;"
                        ' The query takes the change off the cash received, and only for bills
                        ' that took cash, so this is the cash kept rather than the cash handed
                        ' over.
                        If ObjGen.CheckNull(tbrep.Rows(j)("cash_get"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("cash_get"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("cash_get")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "เครดิตรับมา;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("credit_get"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("credit_get"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("credit_get")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "Gift voucher รับมา;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("voucher"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("voucher"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("voucher")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "หนี้ค้างชำระ;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("debt"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("debt"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("debt")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "มัดจำรับมา;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("deposit"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("deposit"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("deposit")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""
                        tmp = tmp & "1;"
                        tmp = tmp & "ส่วนลดเงินสด;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("discount_cash"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("discount_cash"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("discount_cash")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "ส่วนลดเปอร์เซ็นต์;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("discount_percent"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("discount_percent"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("discount_percent")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        tmp = tmp & "1;"
                        tmp = tmp & "ส่วนลดสมาชิก;"
                        If ObjGen.CheckNull(tbrep.Rows(j)("discount_member"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("discount_member"), "") = "0" Then
                            tmp = tmp & "0.00;"
                        Else
                            tmp = tmp & Format(CDbl(tbrep.Rows(j)("discount_member")), "#,###.00") & ";"
                        End If
                        tmp = tmp & "บาท;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        ' With inclusive VAT, net sales is the gross less the VAT worked out as
                        ' above, so 10,700 at 7 gives 10,000.00. When Vat_Percent is 0, no net
                        ' sales line is written at all.
                        If ShareValue.Vat_Type = "I" Then
                            If ShareValue.Vat_Percent > 0 Then
                                tmp = tmp & "1;"
                                tmp = tmp & "ยอดขายสุทธิ;"
                                If ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "0" Then
                                    tmp = tmp & "0.00;"
                                Else
                                    tmp = tmp & Format(CDbl(tbrep.Rows(j)("SumOfbilbeforetotal")) - CDbl(tbrep.Rows(j)("SumOfbilbeforetotal")) * ShareValue.Vat_Percent / (100 + ShareValue.Vat_Percent), "#,###.00") & ";"
                                End If
                                tmp = tmp & "บาท;"
                                report_arraylist.Add(tmp)
                                tmp = ""
                            End If
                        Else
                            ' For any Vat_Type other than "I", net sales is SumOfbilbeforetotal as
                            ' summed, which still includes service charge and VAT.
                            tmp = tmp & "1;"
                            tmp = tmp & "ยอดขายสุทธิ;"
                            If ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(tbrep.Rows(j)("SumOfbilbeforetotal"), "") = "0" Then
                                tmp = tmp & "0.00;"
                            Else
                                tmp = tmp & Format(CDbl(tbrep.Rows(j)("SumOfbilbeforetotal")), "#,###.00") & ";"
                            End If
                            tmp = tmp & "บาท;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                        End If

                        ' Free bills for the same day are summed separately, matching the exact
                        ' dd/mm/yyyy text from the main row. Unlike the main query, cash_get here
                        ' also subtracts service charge and VAT.
                        Dim sqlbillfree As String = " SELECT  sum(bildiscountp_amount) AS discount_percent  , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total,  sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher  , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member  , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc   FROM billctrl  WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,103) = '" & tbrep.Rows(j)("tdate").ToString & "'   and freebill = '" & "Y" & "'"

                        If Not ShareValue.select_database_history = "Y" Then
                            tbbillfree = ObjAcc.GetDataTable(sqlbillfree, "tbreport")
                        Else
                            tbbillfree = ObjAcc.GetDataTableHis(sqlbillfree, "tbreport")
                        End If

                        ' This count covers every bill dated that day, whatever its status or free
                        ' flag. It can therefore be larger than the number of paid, non-free bills
                        ' summed above.
                        Dim sqlbillall As String = "select count(*) from billctrl where  convert(varchar(30),pos_date,103) = '" & tbrep.Rows(j)("tdate").ToString & "'  "
                        Dim nobill As Integer = 0
                        If Not ShareValue.select_database_history = "Y" Then
                            nobill = ObjAcc.ExecScalar(sqlbillall)
                        Else
                            nobill = ObjAcc.ExecScalarHis(sqlbillall)
                        End If

                        tmp = tmp & "1;"
                        tmp = tmp & "จำนวนบิลทั้งหมด;"
                        tmp = tmp & nobill & ";"
                        tmp = tmp & "บิล;"
                        report_arraylist.Add(tmp)
                        tmp = ""

                        ' An aggregate without GROUP BY returns one row even when the day has no
                        ' free bills, so this block is written for every day. In that case the
                        ' count is 0 and the null sum prints as 0.00.
                        If tbbillfree.Rows.Count > 0 Then
                            tmp = tmp & "1;"
                            tmp = tmp & "จำนวนบิลฟรี;"
                            tmp = tmp & ObjGen.CheckNull(tbbillfree.Rows(0)("numberofbill"), "") & ";"
                            tmp = tmp & "บิล;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                            tmp = tmp & "1;"
                            tmp = tmp & "ยอดรวมสุทธิบิลฟรี;"
                            If ObjGen.CheckNull(tbbillfree.Rows(0)("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(tbbillfree.Rows(0)("SumOfbilbeforetotal"), "") = "0" Then
                                tmp = tmp & "0.00;"
                            Else
                                tmp = tmp & Format(CDbl(tbbillfree.Rows(0)("SumOfbilbeforetotal")), "#,###.00") & ";"
                            End If
                            tmp = tmp & "บาท;"
                            report_arraylist.Add(tmp)
                            tmp = ""
                        End If

                        tmp = tmp & "1;"
                        tmp = tmp & "--------------------------------------------------------;"
                        tmp = tmp & ";"
                        tmp = tmp & ";"
                        report_arraylist.Add(tmp)
                        tmp = ""
                    Next

                    ' An empty viewreport sends the rows to the printer. Any other value copies
                    ' them into a preview list instead.
                    If viewreport = "" Then

                        strPrinter = ObjAcc.checkPrinter_print(printreport_idx, "")
                        ' After trimming, ";;;" means no report printer is set up. The rows are
                        ' then discarded and False is returned.
                        If Trim(strPrinter) <> ";;;" Then

                            ' On success the list is cleared. On failure it is left as it is, and
                            ' the next call clears it at the start.
                            If objprint.print_command(report_arraylist, "report", CStr(ShareValue.report_type), strPrinter, 1, "T", "I", "N") = True Then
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

                        ' Both preview lists are emptied whatever rpt is. Every row, header
                        ' included, then goes to monthly.myarray for "M" or to daily.myarray for
                        ' "D". Any other rpt leaves both lists empty yet still returns True.
                        monthly.myarray.Clear()
                        daily.myarray.Clear()
                        If report_arraylist.Count > 1 Then
                            For i As Integer = 0 To report_arraylist.Count - 1
                                If rpt = "M" Then
                                    monthly.myarray.Add(report_arraylist(i))
                                ElseIf rpt = "D" Then
                                    daily.myarray.Add(report_arraylist(i))
                                End If
                            Next
                        End If


                        report_arraylist.Clear()
                        Return True
                    End If

                Else
                    ' Reached when sum_head succeeded but no paid, non-free bills fall in the
                    ' range.
                    MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False

                End If

            Else
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If


        End Function

    End Class

End Namespace
