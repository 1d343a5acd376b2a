Namespace Prepare_data
Partial Public Class Prepare_datatoprint


#Region "Partial report"


#Region "Monthly report"

    ''' <summary>
    ''' Appends one row per figure to report_arraylist, each shaped "1;label;amount;unit;", and
    ''' returns True. Returns False and appends nothing when no paid bill in the range is counted as
    ''' non-free. It never clears the list.
    ''' </summary>
    Public Function sum_head(ByVal fdate As String, ByVal tdate As String) As Boolean
        ' temp builds one row at a time and is reset to "" after each Add, so every list entry
        ' holds exactly one "1;label;amount;unit;" row and no two rows run together.
        Dim temp As String = ""
        Dim Sqlstr, Sqlstr_freebill, Sqlstr2 As String
        Dim dt, dt_freebill As DataTable
        ' total holds the count from Sqlstr2. Only the total-bills row reads it, and it is never
        ' used to decide whether any rows are written.
        Dim total As Integer

        ' Dates are compared as style-112 text (yyyymmdd), so string order matches date order and
        ' the time of day is ignored. ChgDate(..., 2) must return the same eight-digit form. Bills
        ' with a null freebill count as non-free.
        Sqlstr = " SELECT    sum(bildiscountp_amount) AS discount_percent  , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total, " & _
                        " sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                        " , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc " & _
                         "  FROM billctrl " & _
                      " WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null)"

        ' This has the same columns as Sqlstr, but only for free bills. Only numberofbill and
        ' SumOfbilbeforetotal are read from it.
        Sqlstr_freebill = " SELECT   sum(bildiscountp_amount) AS discount_percent , Sum(bildiscountc) AS discount_cash, Sum(biltotal) AS total, " & _
                        " sum(case when billcash_receive > 0 then billcash_receive-bilchng-SV_value-Vat_Value else 0 end) as cash_get  , Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                        " , sum(bilchng) AS changex, Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal ,count(*) as numberofbill , sum(bildiscountpm_amount) as discount_member , sum(debt_amount) as debt , sum(deposit_amount) as deposit , sum(SV_value) as Service_charge , sum(Vat_Value) as Vatexc " & _
                         "  FROM billctrl " & _
                      " WHERE bilstatus='จ่าย'   and   convert(varchar(30),billctrl.pos_date,112) >= '" & ObjGen.ChgDate(fdate, 2) & "'   and   convert(varchar(30),billctrl.pos_date,112)  <='" & ObjGen.ChgDate(tdate, 2) & "' and freebill ='Y'"

        ' These empty tables are replaced by whatever GetDataTable or GetDataTableHis returns
        ' below.
        dt = New DataTable
        dt_freebill = New DataTable

        ' The same flag picks the database for all three queries, so every figure comes from one
        ' database.
        If ShareValue.select_database_history <> "Y" Then
            dt = ObjAcc.GetDataTable(Sqlstr, "tbreport2")
        Else
            dt = ObjAcc.GetDataTableHis(Sqlstr, "tbreport2")
        End If

        If ShareValue.select_database_history <> "Y" Then
            dt_freebill = ObjAcc.GetDataTable(Sqlstr_freebill, "tbreport")
        Else
            dt_freebill = ObjAcc.GetDataTableHis(Sqlstr_freebill, "tbreport")
        End If


        ' This is not filtered by bilstatus or freebill, so the total bill count also includes
        ' unpaid and free bills.
        Sqlstr2 = "select count(*) from billctrl where convert(varchar(30),billctrl.pos_date,112)  >= '" & ObjGen.ChgDate(fdate, 2) & "' and   convert(varchar(30),billctrl.pos_date,112)  <=  '" & ObjGen.ChgDate(tdate, 2) & "' "
        ' total starts at zero before either branch assigns the scalar result.
        total = 0
        If ShareValue.select_database_history <> "Y" Then
            ' count(*) always yields one value, so a range with no bills at all gives 0 rather
            ' than an empty result.
            total = ObjAcc.ExecScalar(Sqlstr2)
        Else
            total = ObjAcc.ExecScalarHis(Sqlstr2)
        End If


        ' An aggregate without GROUP BY always returns one row. A null SumOfbilbeforetotal is what
        ' shows there were no matching bills.
        If dt.Rows.Count > 0 Then
            ' CheckNull with a "" default turns a DBNull sum into "". A range with no paid,
            ' non-free bills therefore falls through to Return False before any row is added, and
            ' report_arraylist keeps whatever it held before the call.
            If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") <> "" Then

                ' The CheckNull default here is "0", so a null total becomes zero instead of
                ' failing the conversion to Double.
                Dim total_receive As Double = 0

                ' Every row in this method starts with type 1. Unlike genreporttoprint_sum, no
                ' "0;" header row with the from and to dates is added here.
                temp &= 1 & ";"
                temp &= "ยอดรับสุทธิ;"
                total_receive = ObjGen.CheckNull(dt.Rows(0).Item("total"), "0")
                ' This row has no separate "0.00" branch, so the total goes straight through
                ' Format.
                temp &= Format(CDbl(+total_receive), "#,###.00") & ";"
                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""


                ' Vatexc is the plain sum of Vat_Value on the paid, non-free bills. Types "E" and
                ' "I" exclude each other, so at most one VAT row is written, and any other
                ' Vat_Type writes none.
                If ShareValue.Vat_Type = "E" Then
                    temp &= 1 & ";"
                    temp &= "ภาษีมูลค่าเพิ่ม;"
                    ' Null or zero is written as "0.00" because "#,###.00" would print zero as
                    ' ".00". Amounts between 0 and 1 still print without a leading zero, for
                    ' example ".50".
                    If ObjGen.CheckNull(dt.Rows(0).Item("Vatexc"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("Vatexc"), "") = "0" Then
                        temp &= "0.00;"
                    Else
                        temp &= Format(CDbl(dt.Rows(0).Item("Vatexc")), "#,###.00") & ";"
                    End If
                    temp &= "บาท;"

                    report_arraylist.Add(temp)
                    temp = ""
                End If

                ' With VAT type I, VAT is not summed from the bills. It is derived from the gross
                ' total, for example 10,700 × 7 / 107 = 700.00.
                If ShareValue.Vat_Type = "I" Then
                    temp &= 1 & ";"
                    temp &= "ภาษีมูลค่าเพิ่ม;"
                    ' SumOfbilbeforetotal is known to be non-null at this point, so only the "0"
                    ' text case reaches the "0.00" branch.
                    If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                        temp &= "0.00;"
                    Else
                        ' Vat_Percent is converted with CDbl on each use, so it must hold numeric
                        ' text. A second example: 11,000 at Vat_Percent 10 gives 11,000 × 10 / 110
                        ' = 1,000.00.
                        temp &= Format(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)), "#,###.00") & ";"
                    End If
                    temp &= "บาท;"

                    report_arraylist.Add(temp)
                    temp = ""
                End If


                ' Service_charge is the sum of SV_value, and its row is written only when
                ' SV_Charge is "Y". Otherwise the service amount is still folded into cash_get and
                ' SumOfbilbeforetotal by the query.
                If ShareValue.SV_Charge = "Y" Then
                    temp &= 1 & ";"
                    temp &= "Service Charge;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("Service_charge"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("Service_charge"), "") = "0" Then
                        temp &= "0.00;"
                    Else
                        temp &= Format(CDbl(dt.Rows(0).Item("Service_charge")), "#,###.00") & ";"
                    End If
                    temp &= "บาท;"

                    report_arraylist.Add(temp)
                    temp = ""
                End If

                temp &= 1 & ";"
                temp &= "เงินสดรับมา;"

                ' cash_get counts only bills with some cash received, and subtracts change,
                ' service and VAT from each one. For example, 500 received, 20 change, 25 service
                ' and 35 VAT add 420. A bill paid without cash adds 0.
                If ObjGen.CheckNull(dt.Rows(0).Item("cash_get"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("cash_get"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("cash_get")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                temp &= 1 & ";"
                temp &= "เครดิตรับมา;"

                ' credit_get is the plain sum of billcredit_receive. Unlike cash, service and VAT
                ' are not taken out of it.
                If ObjGen.CheckNull(dt.Rows(0).Item("credit_get"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("credit_get"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("credit_get")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                temp &= 1 & ";"
                temp &= "Gift voucher รับมา;"

                ' voucher is the plain sum of billvoucher_receive for the same bills.
                If ObjGen.CheckNull(dt.Rows(0).Item("voucher"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("voucher"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("voucher")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""


                temp &= 1 & ";"
                temp &= "หนี้ค้างชำระ;"

                ' debt is the sum of debt_amount over paid, non-free bills only, so debt on bills
                ' in any other status is not included.
                If ObjGen.CheckNull(dt.Rows(0).Item("debt"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("debt"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("debt")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                temp &= 1 & ";"
                temp &= "มัดจำรับมา;"

                ' deposit is the sum of deposit_amount, filtered the same way as the rows above.
                If ObjGen.CheckNull(dt.Rows(0).Item("deposit"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("deposit"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("deposit")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                temp &= 1 & ";"
                temp &= "ส่วนลดเงินสด;"

                ' This row reads bildiscountc through the discount_cash alias.
                If ObjGen.CheckNull(dt.Rows(0).Item("discount_cash"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_cash"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("discount_cash")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                temp &= 1 & ";"
                temp &= "ส่วนลดเปอร์เซ็นต์;"

                ' discount_percent sums bildiscountp_amount, which is why this row carries a baht
                ' unit like the other amounts.
                If ObjGen.CheckNull(dt.Rows(0).Item("discount_percent"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_percent"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("discount_percent")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""


                temp &= 1 & ";"
                temp &= "ส่วนลดสมาชิก;"

                ' discount_member sums bildiscountpm_amount.
                If ObjGen.CheckNull(dt.Rows(0).Item("discount_member"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("discount_member"), "") = "0" Then
                    temp &= "0.00;"
                Else
                    temp &= Format(CDbl(dt.Rows(0).Item("discount_member")), "#,###.00") & ";"
                End If

                temp &= "บาท;"

                report_arraylist.Add(temp)
                temp = ""

                ' For type I, net sales is the gross total less the derived VAT, for example
                ' 10,700 − 700 = 10,000.00. With a zero VAT percent, no net-sales row is added at
                ' all.
                If ShareValue.Vat_Type = "I" Then
                    ' A Vat_Percent of zero or below fails this test, so the net-sales row is left
                    ' out instead of being printed equal to the gross.
                    If CDbl(ShareValue.Vat_Percent) > 0 Then
                        temp &= 1 & ";"
                        temp &= "ยอดขายสุทธิ;"
                        If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                            temp &= "0.00;"
                        Else
                            temp &= Format(CDbl(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) - (CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")) * CDbl(ShareValue.Vat_Percent) / (100 + CDbl(ShareValue.Vat_Percent)))), "#,###.00") & ";"
                        End If
                        temp &= "บาท;"

                        report_arraylist.Add(temp)
                        temp = ""
                    End If
                Else
                    ' For every Vat_Type other than "I", net sales is SumOfbilbeforetotal
                    ' unchanged. That value already has service and VAT added back by the query,
                    ' so bilbeforetotal 1,000 with SV 100 and VAT 77 prints 1,177.00.
                    temp &= 1 & ";"
                    temp &= "ยอดขายสุทธิ;"
                    If ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                        temp &= "0.00;"
                    Else
                        temp &= Format(CDbl(dt.Rows(0).Item("SumOfbilbeforetotal")), "#,###.00") & ";"
                    End If
                    temp &= "บาท;"

                    report_arraylist.Add(temp)
                    temp = ""
                End If


                temp &= 1 & ";"
                ' The bill count is written as a raw integer, without "#,###" grouping, so 1234
                ' prints as 1234.
                temp &= "จำนวนบิลทั้งหมด;"

                ' This uses the unfiltered count from Sqlstr2, not numberofbill from dt.
                temp &= total & ";"
                temp &= "บิล;"


                report_arraylist.Add(temp)
                temp = ""

                ' This is always true, because dt_freebill is an aggregate. With no free bills the count
                ' row shows 0 and the amount row shows 0.00.
                If dt_freebill.Rows.Count > 0 Then

                    temp &= 1 & ";"
                    temp &= "จำนวนบิลฟรี;"

                    ' count(*) in the free-bill query is never null, so with no free bills this
                    ' writes "0" rather than relying on the CheckNull default.
                    temp &= ObjGen.CheckNull(dt_freebill.Rows(0).Item("numberofbill"), "") & ";"
                    temp &= "บิล;"

                    report_arraylist.Add(temp)
                    temp = ""

                    temp &= 1 & ";"
                    temp &= "ยอดรวมสุทธิบิลฟรี;"

                    ' Like the paid figure, the free-bill amount includes SV_value and Vat_Value
                    ' added to bilbeforetotal.
                    If ObjGen.CheckNull(dt_freebill.Rows(0).Item("SumOfbilbeforetotal"), "") = "" OrElse ObjGen.CheckNull(dt_freebill.Rows(0).Item("SumOfbilbeforetotal"), "") = "0" Then
                        temp &= "0.00;"
                    Else
                        temp &= Format(CDbl(dt_freebill.Rows(0).Item("SumOfbilbeforetotal")), "#,###.00") & ";"
                    End If
                    temp &= "บาท;"

                    report_arraylist.Add(temp)
                    temp = ""

                End If
                ' On success the appended rows stay in report_arraylist. The caller is left to
                ' print or clear them, because this method neither prints nor clears.
                Return True

            Else
                ' A null paid-bill sum ends here with nothing appended, so the caller can tell an
                ' empty range by the False result.
                Return False
            End If
        Else
            ' This is reached only if the aggregate table comes back without rows. Like the branch
            ' above, it appends nothing.
            Return False
        End If
    End Function

#End Region



#End Region
End Class

End Namespace
