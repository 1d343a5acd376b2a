' Builds the printable rows for three food sections of a sales report over a date range. The
' sections are paid items grouped by food group, cancelled items grouped by cancellation reason,
' and items on bills flagged as free. Each method builds a SQL query from the two dates, reads it
' with ObjAcc.GetDataTable or ObjAcc.GetDataTableHis depending on
' ShareValue.select_database_history, and appends rows to the shared report_arraylist. Every row
' is one string of four semicolon-terminated fields that starts with 2, such as
' "2;name;qty;price;". Blank or space-only fields make separator and heading rows. All three
' methods append to the same list, so the sections appear in the order the methods are called.
Imports POS_Restaurant.Manage
Imports System.Data.SqlClient
Imports POS_Restaurant.Printing_Format
Imports POS_Restaurant.ClassBank.Prepare_data

Namespace Prepare_data
    Partial Public Class Prepare_datatoprint



        ''' <summary>
        ''' Lists the total quantity and price per item name for bills that are not free, with a
        ''' heading row each time the food group changes.
        ''' </summary>
        Private Sub food_detail_byfoodgrp(ByVal fdate As String, ByVal tdate As String)
            Dim foodkey As String = ""
            Dim msglist As String = ""
            ' Style 112 renders pos_date as an eight-digit yyyymmdd string, so the range test is a
            ' string comparison and is only correct when ChgDate(…, 2) returns that same form.
            ' Doubling single quotes keeps a quote in the date text inside the SQL literal. The
            ' freebill IS NULL test is needed because NULL <> 'Y' is not true, so bills with no
            ' flag would otherwise drop out. The inner joins leave out orders with no fodmast row
            ' and orders whose bill is not in the filtered billctrl set.
            Dim sql = " select  fodgrp,ordfname, Sum(ordqty) AS qty, Sum(ordprice) AS tprice   " & _
                   "from (  SELECT ordtrans.ordfname, ordtrans.ordqty, ordtrans.ordprice, fodmast.fodgrp, ordtrans.pos_date  as tdate, A.billid, A.bilstatus, ordtrans.ordid " & _
                   " FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) INNER JOIN (select distinct billid,billctrl.pos_date,bilstatus,biltblnm from billctrl " & _
                   "where bilstatus = 'จ่าย' and convert(varchar(8),billctrl.pos_date,112)    >= '" & Replace(ObjGen.ChgDate(fdate, 2), "'", "''") & "' And convert(varchar(8),billctrl.pos_date,112)   <= '" & Replace(ObjGen.ChgDate(tdate, 2), "'", "''") & "' and  " & _
                   "( freebill <> 'Y' or freebill is null) ) A ON   (ordtrans.ordbill = A.billid)  where  ordstat = 'จ่าย'  and convert(varchar(30),A.pos_date,112)   >= '" & Replace(ObjGen.ChgDate(fdate, 2), "'", "''") & "'  " & _
                   " And convert(varchar(30),A.pos_date,112)   <= '" & Replace(ObjGen.ChgDate(tdate, 2), "'", "''") & "'  ) A  group by  fodgrp,ordfname   order by  fodgrp,ordfname"
            Dim tb As DataTable
            ' Any value other than "Y", including an empty one, reads through GetDataTable.
            If ShareValue.select_database_history <> "Y" Then
                tb = ObjAcc.GetDataTable(sql, "tbreport")
            Else
                tb = ObjAcc.GetDataTableHis(sql, "tbreport")
            End If

            ' An empty result adds nothing to report_arraylist, not even a heading.
            If tb.Rows.Count > 0 Then

                For i As Integer = 0 To tb.Rows.Count - 1


                    ' The rows are ordered by fodgrp, so a group heading appears once per group.
                    ' For rows (A,x), (A,y), (B,z) the output is: heading A, x, y, separator,
                    ' heading B, z. foodkey starts empty, so a first group whose fodgrp is empty
                    ' gets no heading.
                    If foodkey <> tb.Rows(i)("fodgrp") Then
                        ' The separator goes only between groups, never before the first heading.
                        If i > 0 Then
                            msglist += "2;"
                            msglist += " ;"
                            msglist += " ;"
                            msglist += " ;"

                            report_arraylist.Add(msglist)
                            msglist = ""

                        End If
                        msglist += "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("fodgrp"), "") + ";"
                        msglist += "     ;"
                        msglist += "      ;"


                        report_arraylist.Add(msglist)
                        msglist = ""
                        ' The group is remembered only after its heading is written, so the next
                        ' row of the same group skips this block.
                        foodkey = tb.Rows(i)("fodgrp")

                    End If


                    ' Either branch writes one item row as 2;name;qty;price;.
                    If ObjGen.CheckNull(tb.Rows(i)("ordfname"), "").Length > 14 Then
                        msglist += "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("qty"), "") + ";"
                        ' An empty or "0" total prints as 0. An empty total covers a NULL SUM,
                        ' which occurs when every price in the group is null. Any other value is
                        ' appended unchanged.
                        If ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("tprice") & ";"
                        End If


                    Else

                        msglist += "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("qty"), "") + ";"
                        If ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("tprice") & ";"
                        End If

                    End If


                    ' The item row is added after any heading, so the item always follows its
                    ' group's heading.
                    report_arraylist.Add(msglist)
                    msglist = ""

                Next

            End If


        End Sub

        ''' <summary>
        ''' Lists each cancelled order line individually, without summing, under one title that
        ''' gives the total count, with a heading per cancellation reason.
        ''' </summary>
        Private Sub food_cancel(ByVal fdate As String, ByVal tdate As String)
            Dim msglist As String = ""
            Dim ordcancreason As String = ""

            ' This query filters on ordtrans.pos_date itself and does not join billctrl or
            ' fodmast, so cancelled lines are included whatever their bill's state.
            Dim sql = " SELECT ordfname, ordqty , ordprice, ordcancreason from  ordtrans " & _
               " where  ordstat = 'ยกเลิก'  and convert(varchar(8),ordtrans.pos_date,112)   >= '" & Replace(ObjGen.ChgDate(fdate, 2), "'", "''") & "'  " & _
               " And convert(varchar(8),ordtrans.pos_date,112)  <= '" & Replace(ObjGen.ChgDate(tdate, 2), "'", "''") & "'  order by  ordcancreason,ordfname "


            Dim tb As DataTable
            If ShareValue.select_database_history <> "Y" Then
                tb = ObjAcc.GetDataTable(sql, "tbreport")
            Else
                tb = ObjAcc.GetDataTableHis(sql, "tbreport")
            End If

            If tb.Rows.Count > 0 Then

                For i As Integer = 0 To tb.Rows.Count - 1


                    ' The blank row and the title are written once, before the first row.
                    ' tb.Rows.Count gives the number of order lines in the title, for example 5
                    ' when five lines were cancelled.
                    If i = 0 Then
                        msglist = "2;"
                        msglist += ";"
                        msglist += ";"
                        msglist += " ;"
                        report_arraylist.Add(msglist)
                        msglist = ""


                        msglist = "2;"
                        msglist += "ยกเลิกอาหารทั้งหมด " & tb.Rows.Count & " รายการดังนี้;"
                        msglist += "     ;"
                        msglist += "      ;"


                        report_arraylist.Add(msglist)
                        msglist = ""
                    End If

                    ' ordcancreason starts empty, so lines with a null or empty reason get no
                    ' reason heading. SQL Server sorts NULL and '' first, so those lines come
                    ' right after the title.
                    If ordcancreason <> ObjGen.CheckNull(tb.Rows(i)("ordcancreason"), "") Then

                        ' The separator row comes only after a group that had a non-empty reason.
                        If ordcancreason <> "" Then
                            msglist += "2;"
                            msglist += ";"
                            msglist += ";"
                            msglist += " ;"
                            report_arraylist.Add(msglist)
                            msglist = ""
                        End If

                        msglist = "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordcancreason"), "") + ";"
                        msglist += "     ;"
                        msglist += "      ;"


                        report_arraylist.Add(msglist)
                        msglist = ""

                        ' A dashed rule row goes under each reason heading.
                        msglist = "2;"
                        msglist += "--------------------------------------------------------;"
                        msglist += "     ;"
                        msglist += "      ;"


                        report_arraylist.Add(msglist)
                        msglist = ""

                        ' The reason is stored as its CheckNull text, so a null reason compares
                        ' equal to the starting empty value.
                        ordcancreason = ObjGen.CheckNull(tb.Rows(i)("ordcancreason"), "")

                    End If

                    ' Item rows use the per-line ordqty and ordprice, not sums, with an empty or
                    ' "0" price printed as 0.
                    If ObjGen.CheckNull(tb.Rows(i)("ordfname"), "").Length > 14 Then
                        msglist = msglist & "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordqty"), "") + ";"
                        If ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("ordprice") & ";"
                        End If
                    Else

                        msglist = msglist & "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordqty"), "") + ";"
                        If ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("ordprice") & ";"
                        End If
                    End If

                    report_arraylist.Add(msglist)
                    msglist = ""

                Next

            End If

        End Sub

        ''' <summary>
        ''' Lists the total quantity and price per item name for paid bills whose freebill is 'Y',
        ''' with no food-group headings.
        ''' </summary>
        Private Sub food_detail_feebill(ByVal fdate As String, ByVal tdate As String)
            Dim msglist As String = ""
            ' This uses the same joins and date rules as food_detail_byfoodgrp, except that the
            ' bill filter is freebill = 'Y'. The grouping is by ordfname only, so items with the
            ' same name from different food groups are summed into one row.
            Dim sql = " select  ordfname, Sum(ordqty) AS qty, Sum(ordprice) AS tprice   " & _
                   "from (  SELECT ordtrans.ordfname, ordtrans.ordqty, ordtrans.ordprice, fodmast.fodgrp, ordtrans.pos_date  as tdate, A.billid, A.bilstatus, ordtrans.ordid " & _
                   " FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) INNER JOIN (select distinct billid,billctrl.pos_date,bilstatus,biltblnm from billctrl " & _
                   "where bilstatus = 'จ่าย' and  convert(varchar(8),billctrl.pos_date,112)   >= '" & Replace(ObjGen.ChgDate(fdate, 2), "'", "''") & "' And convert(varchar(8),billctrl.pos_date,112)  <= '" & Replace(ObjGen.ChgDate(tdate, 2), "'", "''") & "' and  " & _
                   "freebill = 'Y' ) A ON   (ordtrans.ordbill = A.billid)  where  ordstat = 'จ่าย'  and  convert(varchar(8),A.pos_date,112)  >= '" & Replace(ObjGen.ChgDate(fdate, 2), "'", "''") & "'  " & _
                   " And  convert(varchar(8),A.pos_date,112)  <= '" & Replace(ObjGen.ChgDate(tdate, 2), "'", "''") & "'  ) A  group by  ordfname order by  ordfname"
            Dim tb As DataTable
            If ShareValue.select_database_history <> "Y" Then
                tb = ObjAcc.GetDataTable(sql, "tbreport")
            Else
                tb = ObjAcc.GetDataTableHis(sql, "tbreport")
            End If

            ' The blank row, title and dashed rule are written only when at least one free-bill
            ' item exists.
            If tb.Rows.Count > 0 Then
                msglist = msglist & "2;"
                msglist += ";"
                msglist += ";"
                msglist += ";"
                report_arraylist.Add(msglist)
                msglist = ""

                msglist = "2;"
                msglist += "รายละเอียดอาหารบิลฟรี;"
                msglist += ";"
                msglist += ";"
                report_arraylist.Add(msglist)
                msglist = ""

                msglist = "2;"
                msglist += "--------------------------------------------------------;"
                msglist += ";"
                msglist += ";"
                report_arraylist.Add(msglist)
                msglist = ""

                ' Each row becomes 2;name;qty;price;, with an empty or "0" total printed as 0.
                For i As Integer = 0 To tb.Rows.Count - 1
                    If ObjGen.CheckNull(tb.Rows(i)("ordfname"), "").Length > 14 Then
                        msglist = msglist & "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("qty"), "") + ";"
                        If ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("tprice") & ";"
                        End If
                    Else
                        msglist = msglist & "2;"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("ordfname"), "") + ";"
                        msglist += ObjGen.CheckNull(tb.Rows(i)("qty"), "") + ";"
                        If ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "" Or ObjGen.CheckNull(tb.Rows(i)("tprice"), "") = "0" Then
                            msglist += "0" & ";"
                        Else
                            msglist = msglist & tb.Rows(i)("tprice") & ";"
                        End If
                    End If


                    report_arraylist.Add(msglist)
                    msglist = ""

                Next

            End If


        End Sub


    End Class
End Namespace
