' Builds text lines for a printed sales report and appends them to report_arraylist. Each routine
' reads billctrl for a date range, and food_detail also reads ordtrans and fodmast. Each query
' goes to the current database, or to the history one through the *His calls when
' select_database_history is "Y". Each line is a semicolon-separated record whose first field is a
' layout code ("1", "2" or "4"), followed by the text and number columns for that layout. The
' routines do not depend on each other; the caller decides which sections to print and in what
' order.
Imports CrystalDecisions.CrystalReports.Engine

Namespace Prepare_data
Partial Public Class Prepare_datatoprint
    '-----------------------------------------------------------------------
    '   reason_detail
    '-----------------------------------------------------------------------
    Private Sub reason_detail(ByVal fdate As String, ByVal tdate As String, ByVal typ As String)
        ' str accumulates one report line at a time and is reset to "" after each Add. reason
        ' remembers the last discount group header printed, so each discount kind gets only one
        ' header.
        Dim str As String = ""
        Dim strcmp_dis As String
        Dim objdata As DataTable
        Dim objdata_dis As New DataTable
        Dim reason As String = ""
        Dim strsel As String = ""
        Dim objdata_cash As New DataTable
        Dim strsel_cash As String = ""
        ' Three discount kinds are merged into one result, each tagged with a fixed reason label.
        ' Ordering by reason keeps rows of the same kind together, which the header logic in the
        ' loop needs. Only paid, non-free bills count; a NULL freebill is treated as not free.
        If typ = "dis" Then
            ' Each query compares convert(...,112) output (yyyymmdd text) with ChgDate(...,2) as
            ' strings, so the range works only when ChgDate returns the same yyyymmdd layout.
            strsel = " SELECT  billid,'ส่วนลดเปอร์เซ็นต์' as reason,bilcdate AS tdate," + _
                      " biltblnm as vtable,bildiscountp_amount as v_amount FROM billctrl  " + _
                      "WHERE bilstatus ='จ่าย' and  bildiscountp <> 0   and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " <=  '" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null) UNION " + _
                      " SELECT  billid,'ส่วนลดเงินสด' as reason,bilcdate AS tdate," + _
                      " biltblnm as vtable,bildiscountc  as v_amount FROM billctrl  " + _
                      "WHERE  bilstatus ='จ่าย' and  bildiscountc <> 0   and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " <=  '" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null) UNION " + _
                      " SELECT  billid,'ส่วนลดสมาชิก' as reason,bilcdate AS tdate," + _
                      " biltblnm as vtable,bildiscountpm_amount as v_amount FROM billctrl  " + _
                      "WHERE bilstatus ='จ่าย' and  bildiscountpm <> 0   and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                      " <=  '" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null) order by reason "
        ElseIf typ = "cancel" Then
            ' Cancelled bills use the cancel reason column as the group key, and the whole bill
            ' total as the amount. Ordering by bilcclrs lets the generic branch of the loop print
            ' one header per reason.
            strsel = " SELECT  billid,bilcclrs AS reason, bilcdate AS tdate, biltblnm as vtable,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='ยกเลิก' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' " + _
                     " order by bilcclrs "
        ElseIf typ = "billfree" Then
            ' Free bills report bilbeforetotal as their amount, because the pre-total is the
            ' meaningful figure for a bill marked free.
            strsel = " SELECT  billid,'บิลฟรี' AS reason, bilcdate AS tdate, biltblnm as vtable,bilbeforetotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and freebill = 'Y'" + _
                     " order by bilcclrs "
        ElseIf typ = "cash_bill1" Then
            ' Cash-register variants select paid bills whose table name contains the register tag,
            ' and expose that table name as reason. They have no vtable column, so the cash branch
            ' of the loop never reads one.
            strsel = " SELECT  billid, biltblnm AS reason, bilcdate AS tdate,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด1%'" + _
                     " order by biltblnm "
            ' This companion aggregate gives the bill count shown in the section header. It runs
            ' before the detail query because the header is written when the first detail row is
            ' reached.
            strsel_cash = " SELECT  count(*) as cnt,sum(biltotal) as amount " + _
               "FROM billctrl" + _
               "  WHERE  bilstatus='จ่าย' " + _
               " and   convert(varchar(30),billctrl.pos_date,112) " + _
               " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
               " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด1%'"
            ' The same current-or-history choice is repeated for every query in this file.
            If select_database_history <> "Y" Then
                objdata_cash = ObjAcc.GetDataTable(strsel_cash, "tbreport")
            Else
                objdata_cash = ObjAcc.GetDataTableHis(strsel_cash, "tbreport")
            End If
        ElseIf typ = "cash_bill2" Then
            strsel = " SELECT  billid, biltblnm AS reason, bilcdate AS tdate,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112) " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด2%'" + _
                     " order by biltblnm "
            strsel_cash = " SELECT   count(*) as cnt,sum(biltotal) as amount " + _
              "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด2%'"
            If select_database_history <> "Y" Then
                objdata_cash = ObjAcc.GetDataTable(strsel_cash, "tbreport")
            Else
                objdata_cash = ObjAcc.GetDataTableHis(strsel_cash, "tbreport")
            End If
        ElseIf typ = "cash_bill3" Then
            strsel = " SELECT  billid, biltblnm AS reason, bilcdate AS tdate,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด3%'" + _
                     " order by biltblnm "
            strsel_cash = " SELECT  count(*) as cnt,sum(biltotal) as amount " + _
             "FROM billctrl" + _
                            "  WHERE  bilstatus='จ่าย' " + _
                            " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด3%'"
            If select_database_history <> "Y" Then
                objdata_cash = ObjAcc.GetDataTable(strsel_cash, "tbreport")
            Else
                objdata_cash = ObjAcc.GetDataTableHis(strsel_cash, "tbreport")
            End If
        ElseIf typ = "cash_bill4" Then
            strsel = " SELECT  billid, biltblnm AS reason, bilcdate AS tdate,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด4%'" + _
                     " order by biltblnm "
            strsel_cash = " SELECT  count(*) as cnt,sum(biltotal) as amount " + _
           "FROM billctrl" + _
                            "  WHERE  bilstatus='จ่าย' " + _
                            " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด4%'"
            If select_database_history <> "Y" Then
                objdata_cash = ObjAcc.GetDataTable(strsel_cash, "tbreport")
            Else
                objdata_cash = ObjAcc.GetDataTableHis(strsel_cash, "tbreport")
            End If
        ElseIf typ = "cash_bill5" Then
            strsel = " SELECT  billid, biltblnm AS reason, bilcdate AS tdate,biltotal as v_amount " + _
                     "FROM billctrl" + _
                     "  WHERE  bilstatus='จ่าย' " + _
                     " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                     " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด5%'" + _
                     " order by biltblnm "
            strsel_cash = " SELECT   count(*) as cnt,sum(biltotal) as amount " + _
             "FROM billctrl" + _
                            "  WHERE  bilstatus='จ่าย' " + _
                            " and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                            " <= '" & ObjGen.ChgDate(tdate, 2) & "' and biltblnm like '%เงินสด5%'"
            If select_database_history <> "Y" Then
                objdata_cash = ObjAcc.GetDataTable(strsel_cash, "tbreport")
            Else
                objdata_cash = ObjAcc.GetDataTableHis(strsel_cash, "tbreport")
            End If
        End If

        ' The header count for the "dis" section comes from this query, which only selects bills
        ' with a nonzero bildiscountp, under the same paid, non-free and date filters.
        strcmp_dis = "SELECT * FROM billctrl  WHERE bilstatus ='จ่าย' and  bildiscountp <> 0   and   convert(varchar(30),billctrl.pos_date,112)  " + _
                      " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  " + _
                      " <=  '" & ObjGen.ChgDate(tdate, 2) & "' and ( freebill <> 'Y' or freebill is null)"
        ' This count query runs only for "dis", since only that header uses objdata_dis.
        If typ = "dis" Then
            If select_database_history <> "Y" Then
                objdata_dis = ObjAcc.GetDataTable(strcmp_dis, "tbreport_dis")
            Else
                objdata_dis = ObjAcc.GetDataTableHis(strcmp_dis, "tbreport_dis")
            End If
        End If
        ' The main detail query runs for every typ, after any header count tables have been
        ' filled.
        If select_database_history <> "Y" Then
            objdata = ObjAcc.GetDataTable(strsel, "tbreport")
        Else
            objdata = ObjAcc.GetDataTableHis(strsel, "tbreport")
        End If
        ' strcmp_cash holds the last group key printed by the cash and generic branches, just as
        ' reason does for "dis".
        Dim strcmp_cash As String = ""
        ' If the detail query returns no rows, nothing is appended, not even the section header.
        If objdata.Rows.Count > 0 Then
            For cnt As Integer = 0 To objdata.Rows.Count - 1
                ' The header is emitted only on the first row. It is a spacer line "4;;;" followed
                ' by the total discount-bill count from objdata_dis, for example 12 →
                ' "4;ส่วนลดทั้งหมด12<tab><tab>บิล;;".
                If cnt = 0 And typ = "dis" Then
                    str += "4;"
                    str += ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                    str += "4;"
                    str += "ส่วนลดทั้งหมด" & objdata_dis.Rows.Count & "" & vbTab & vbTab & "บิล" & ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                ElseIf cnt = 0 And (typ = "cash_bill1" OrElse typ = "cash_bill2" OrElse typ = "cash_bill3" OrElse typ = "cash_bill4" OrElse typ = "cash_bill5") Then
                    str += "2;"
                    str += ";"
                    str += ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                    str += "2;"
                    str &= ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") & " ทั้งหมด " & objdata_cash.Rows(0)("cnt") & "บิล" & ";"
                    str += ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                End If

                ' Because rows arrive sorted by reason, a new label is printed only when the value
                ' changes. For example, rows labelled A, A, B produce header A, two details,
                ' header B, one detail.
                If typ = "dis" Then
                    If reason <> ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") Then
                        str += "4;"
                        str &= ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") & ";"
                        str += ";"
                        report_arraylist.Add(str)
                        str = ""
                        reason = ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "")
                    End If
                    str += "4;"
                    ' The amount is printed with ToString, so it keeps the database's own number
                    ' formatting rather than the grouped format used for cash rows.
                    str &= "โต๊ะ: " & ObjGen.CheckNull(objdata.Rows(cnt)("vtable"), "") & " เลขบิล: " & ObjGen.CheckNull(objdata.Rows(cnt)("billid"), "") & " ,รวม " & objdata.Rows(cnt)("v_amount").ToString & " บาท" & ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                ElseIf typ = "billfree" Then

                    str += "4;"
                    str &= "โต๊ะ: " & ObjGen.CheckNull(objdata.Rows(cnt)("vtable"), "") & " เลขบิล: " & ObjGen.CheckNull(objdata.Rows(cnt)("billid"), "") & " ,รวม " & objdata.Rows(cnt)("v_amount").ToString & " บาท" & ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                ElseIf typ = "cash_bill1" OrElse typ = "cash_bill2" OrElse typ = "cash_bill3" OrElse typ = "cash_bill4" OrElse typ = "cash_bill5" Then
                    ' Rows are ordered by table name, so a "มีดังนี้" sub-header appears once for
                    ' each distinct table name in the result.
                    If Not strcmp_cash = ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") Then
                        str += "2;"
                        str &= "มีดังนี้" & ";"
                        str += ";"
                        str += ";"
                        report_arraylist.Add(str)
                        str = ""
                        strcmp_cash = ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "")
                    End If

                    str += "2;"
                    str &= "เลขบิล: " & ObjGen.CheckNull(objdata.Rows(cnt)("billid"), "") & ",รวมเป็นเงิน " & ";"
                    ' Cash amounts go in their own field, formatted with thousands separators and
                    ' two decimals. For example, 1234.5 → "1,234.50" and 0.5 → ".50".
                    str &= Format(CDbl(objdata.Rows(cnt)("v_amount")), "#,###.00") & ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                Else
                    If Not strcmp_cash = ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") Then
                        str += "4;"
                        str &= ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") & " ดังนี้" & ";"
                        str += ";"
                        report_arraylist.Add(str)
                        str = ""
                        strcmp_cash = ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "")
                    End If

                    str += "4;"
                    ' Detail lines here have the same shape as the discount and free-bill lines:
                    ' table, bill number and raw amount in one text field.
                    str &= "โต๊ะ: " & ObjGen.CheckNull(objdata.Rows(cnt)("vtable"), "") & " เลขบิล: " & ObjGen.CheckNull(objdata.Rows(cnt)("billid"), "") & " ,รวม " & objdata.Rows(cnt)("v_amount").ToString & " บาท" & ";"
                    str += ";"
                    report_arraylist.Add(str)
                    str = ""
                End If
            Next
        End If

    End Sub
    '-----------------------------------------------------------------------
    '   cancelbill_sum
    '-----------------------------------------------------------------------
    Private Sub cancelbill_sum(ByVal fdate As String, ByVal tdate As String)
        ' count_bill holds the total number of cancelled bills in the range. It is written into
        ' the report before the per-reason breakdown.
        Dim str As String = ""
        Dim count_bill As Integer = 0
        ' ExecScalar returns the count, which is stored in the Integer through implicit
        ' conversion.
        If select_database_history <> "Y" Then
            count_bill = ObjAcc.ExecScalar("select count(*)  from billctrl  WHERE    " + _
                                          " bilstatus='ยกเลิก' " + _
                                          " and       convert(varchar(30),billctrl.pos_date,112) " + _
                                          " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and       convert(varchar(30),billctrl.pos_date,112)  " + _
                                          " <= '" & ObjGen.ChgDate(tdate, 2) & "' ")
        Else
            count_bill = ObjAcc.ExecScalarHis("select count(*)  from billctrl  WHERE    " + _
                                          " bilstatus='ยกเลิก' " + _
                                          " and       convert(varchar(30),billctrl.pos_date,112) " + _
                                          " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and       convert(varchar(30),billctrl.pos_date,112)  " + _
                                          " <= '" & ObjGen.ChgDate(tdate, 2) & "' ")
        End If

        count_bill = IIf(IsDBNull(count_bill), 0, count_bill)
        ' A four-field spacer comes first, then the total line with the count in its own field,
        ' for example "1;ยกเลิกบิล ทั้งหมด;5;บิล".
        report_arraylist.Add("1;;;")
        report_arraylist.Add("1;ยกเลิกบิล ทั้งหมด" & ";" & count_bill & ";บิล")
        str = ""

        ' Cancelled bills are grouped by reason, giving one row per distinct bilcclrs. NULL
        ' reasons form their own group.
        Dim strcmp As String = "SELECT bilcclrs AS reason,   Count(*) AS num_of_bill  FROM billctrl  WHERE    " + _
                               " bilstatus='ยกเลิก' " + _
                               " and       convert(varchar(30),billctrl.pos_date,112)  " + _
                               " >= '" & ObjGen.ChgDate(fdate, 2) & "'  and       convert(varchar(30),billctrl.pos_date,112)  " + _
                               " <=  '" & ObjGen.ChgDate(tdate, 2) & "'  GROUP BY  bilcclrs "
        Dim objdata As DataTable
        If select_database_history <> "Y" Then
            objdata = ObjAcc.GetDataTable(strcmp, "tbreport")
        Else
            objdata = ObjAcc.GetDataTableHis(strcmp, "tbreport")
        End If
        ' With no cancelled bills in the range, only the spacer and the total line (with 0) are
        ' printed.
        If objdata.Rows.Count > 0 Then
            For cnt As Integer = 0 To objdata.Rows.Count - 1
                str &= "1" & ";"
                ' Reasons longer than 14 characters are cut to their first 14 to fit the printed
                ' column. For example, a 20-character reason prints its first 14 characters inside
                ' parentheses. A NULL reason prints as "()".
                If Len(ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "")) > 14 Then
                    str &= "(" & ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "").Substring(0, 14) & ")" & ";"
                Else
                    str &= "(" & ObjGen.CheckNull(objdata.Rows(cnt)("reason"), "") & ")" & ";"
                End If
                ' The per-reason count goes in its own field, followed by the unit field, so each
                ' line has five fields: "1;(reason);n;บิล;".
                str &= ObjGen.CheckNull(objdata.Rows(cnt)("num_of_bill"), "") & ";"
                str &= "บิล;"
                count_bill += ObjGen.CheckNull(objdata.Rows(cnt)("num_of_bill"), "")
                report_arraylist.Add(str)
                str = ""
            Next
        End If
    End Sub
    '-----------------------------------------------------------------------
    '   food_detail
    '-----------------------------------------------------------------------
    Private Sub food_detail(ByVal fdate As String, ByVal tdate As String)
        Dim str As String = ""
        ' The inner derived table A keeps distinct paid, non-free bills in the date range. Order
        ' lines join to it on ordbill, and to fodmast on the food id, so orders whose food has no
        ' fodmast row drop out. Only paid order lines remain. The outer query totals quantity and
        ' price per food name, sorted by name.
        Dim strcmp As String = " select  ordfname, Sum(ordqty) AS qty, Sum(ordprice) AS tprice  " & _
                               " from (  SELECT ordtrans.ordfname, ordtrans.ordqty, ordtrans.ordprice, fodmast.fodgrp," & _
                               " ordtrans.pos_date  as tdate, A.billid, A.bilstatus, ordtrans.ordid  FROM" & _
                               " (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) INNER JOIN " & _
                               "(select distinct billid,billctrl.pos_date,bilstatus,biltblnm from billctrl where bilstatus = 'จ่าย' and convert(varchar(8),billctrl.pos_date,112)    >= '" & ObjGen.ChgDate(fdate, 2) & "' And convert(varchar(8),billctrl.pos_date,112)   <= '" & ObjGen.ChgDate(tdate, 2) & "' and  ( freebill <> 'Y' or freebill is null) ) A ON" & _
                               "   (ordbill = A.billid) " & _
                               " where  ordstat = 'จ่าย' " + _
                               " and convert(varchar(30),A.pos_date,112)  " + _
                               " >= '" & ObjGen.ChgDate(fdate, 2) & "'   And convert(varchar(30),A.pos_date,112)  " + _
                               " <= '" & ObjGen.ChgDate(tdate, 2) & "'  ) A " + _
                               " group by  ordfname   order by  ordfname"


        Dim objdata As DataTable
        If select_database_history <> "Y" Then
            objdata = ObjAcc.GetDataTable(strcmp, "tbreport")
        Else
            objdata = ObjAcc.GetDataTableHis(strcmp, "tbreport")
        End If
        ' Each food name produces one five-field line "2;name;qty;price;". An empty result adds
        ' nothing.
        If objdata.Rows.Count > 0 Then
            For cnt As Integer = 0 To objdata.Rows.Count - 1
                ' Both branches build the same line, so the 14-character test does not change the
                ' output.
                If ObjGen.CheckNull(objdata.Rows(cnt)("ordfname"), "").Length > 14 Then
                    str += "2;"
                    str &= ObjGen.CheckNull(objdata.Rows(cnt)("ordfname"), "") & ";"
                    str &= ObjGen.CheckNull(objdata.Rows(cnt)("qty"), "") & ";"
                    ' A missing or "0" total price is written as the literal "0". Any other value
                    ' is written as stored.
                    If ObjGen.CheckNull(objdata.Rows(cnt)("tprice"), "") = "" Or ObjGen.CheckNull(objdata.Rows(cnt)("tprice"), "") = "0" Then
                        str &= "0;"
                    Else
                        str &= objdata.Rows(cnt)("tprice") & ";"
                    End If

                Else
                    str += "2;"
                    str &= ObjGen.CheckNull(objdata.Rows(cnt)("ordfname"), "") & ";"
                    str &= ObjGen.CheckNull(objdata.Rows(cnt)("qty"), "") & ";"
                    If ObjGen.CheckNull(objdata.Rows(cnt)("tprice"), "") = "" Or ObjGen.CheckNull(objdata.Rows(cnt)("tprice"), "") = "0" Then
                        str &= "0;"
                    Else
                        str &= objdata.Rows(cnt)("tprice") & ";"
                    End If
                End If

                ' Each food name is appended as soon as it is built, so the report keeps the
                ' alphabetical order from the query.
                report_arraylist.Add(str)
                str = ""
            Next
        End If
    End Sub
End Class
End Namespace
