' Builds one printable bill document on a worker thread and sends it to the ticket printer.
' WorkItem.Doctype picks the layout: a new bill, a reprint of a dated bill, a short receipt of
' amounts and payments, or a delivery slip with the member's address. Work_Process copies the
' WorkItem fields to locals and looks up the printer registered under printdesc 'Bill'. For the
' item layouts it then queries ordtrans joined to fodmast, grouping order lines by destination
' table, name and options. Each printed line is a semicolon-separated string whose first field
' gives its kind: 1 header, 2 item or option, 3 totals, 4 member id, 5 member address. The lines
' collect in instance ArrayLists and go to print_command with a layout name, copy count, language
' and VAT type.
Imports System.Threading

''' <summary>
''' The generic base is typed with ThreadParms_Bill, so WorkItem arrives as that type and every bill
''' parameter comes in as one object. The class adds the printing work in the Work_Process override
''' plus the helper objects and lists it uses.
''' </summary>
Public Class PrintBill_ThreadWorker
    Inherits ThreadWorker(Of ThreadParms_Bill)
    Dim DataModel As ThreadParms_Bill
    ''' <summary>
    ''' objacc carries every database and printer lookup in this class. ExecScalar fetches the
    ''' printer id, GetDataTable and GetDataTableHis fetch order, shop, option and member rows, and
    ''' checkPrinter_print resolves the id to the printer text passed to print_command.
    ''' </summary>
    Dim objacc As New Manage.ManageCon()
    ''' <summary>
    ''' ObjGen.CheckNull wraps every read of an order-row column, called with "" as its second
    ''' argument. ChgDate builds the date text that the reprint query compares with orddate.
    ''' </summary>
    Dim ObjGen As New General
    ''' <summary>
    ''' Output list for the bill, reprint and delivery layouts. It lives on the instance, not in
    ''' Work_Process, so each of those branches clears it before building. It is cleared again after
    ''' a successful print or when no printer text is found.
    ''' </summary>
    Dim bill_arraylist As New ArrayList
    ''' <summary>
    ''' Holds the option lines of the current item only, so they can be added to bill_arraylist
    ''' after that item's own line and print beneath it. It is cleared before each item's options
    ''' are collected and again once they are copied out.
    ''' </summary>
    Dim bill_arraylist2 As New ArrayList
    ''' <summary>
    ''' print_command returns a Boolean. When it is True, the branch clears its list and, for the
    ''' item layouts, pauses the thread.
    ''' </summary>
    Dim objprint As New Manage_kitchen.Print_Ticket
    ''' <summary>
    ''' Output list for the short receipt layout only. It is built and printed independently of
    ''' bill_arraylist.
    ''' </summary>
    Dim receipt_arraylist As New ArrayList
    ''' <summary>
    ''' Hands the work item and optional reset event to the ThreadWorker base; Work_Process then
    ''' reads the parameters back through WorkItem.
    ''' </summary>
    Sub New(ByVal WorkItem As ThreadParms_Bill, Optional ByRef ResetEvent As ManualResetEvent = Nothing)
        MyBase.New(WorkItem, ResetEvent)
    End Sub

    ''' <summary>
    ''' Compares Doctype with four different literal values, so at most one branch runs per call,
    ''' and any other value builds and prints nothing. All inputs are copied from WorkItem into
    ''' locals first; the branches then use the locals only.
    ''' </summary>
    Protected Overrides Sub Work_Process()

        ' Sums the full grouped price of every item row, options included, for the bill and
        ' reprint summary line.
        Dim total_price As Integer
        Dim sumcountordfnamesp As Integer
        ' Label of the table an item was billed to when it is not the current table, e.g. "12_3",
        ' appended after a "<" on the item line.
        Dim str_toc As String
        Dim sumchar_ifordfnamesp As Integer
        Dim printername As String
        Dim sql_select_toc As String
        ' name_table feeds only the short receipt header; the bill, reprint and delivery headers
        ' use t_table.
        Dim name_table As String = WorkItem.tb_name
        Dim t_bilbeforetotal As Integer = WorkItem.t_bilbeforetotal
        Dim total As Integer = WorkItem.t_total
        Dim rcash As Integer = WorkItem.t_rcash
        Dim rcreditcash As Integer = WorkItem.t_rcreditcash
        Dim rgif As Integer = WorkItem.t_rgif
        Dim rnet As Integer = WorkItem.t_rnet
        Dim vatcal As String = WorkItem.Vat_cal
        Dim Svcal As String = WorkItem.SV_cal
        Dim SvCharge As String = WorkItem.SV_Charge
        Dim Print_logo As String = WorkItem.Print_logo ' flag_check print logo
        Dim debt As Integer = WorkItem.debt
        Dim deposite As Integer = WorkItem.deposit

        Dim Doctype As String = WorkItem.Doctype
        Dim reprint_billdate As String = WorkItem.reprint_billDate
        Dim bill_typ As String = WorkItem.bill_typ
        Dim nBill As Integer = WorkItem.nBill
        Dim t_disper As Integer = WorkItem.t_disper
        Dim t_discash As Integer = WorkItem.t_discash
        Dim t_net As Decimal = WorkItem.t_net
        Dim t_table As String = WorkItem.t_table
        Dim t_lot As Integer = WorkItem.t_lot
        Dim t_memid As String = WorkItem.t_memid
        Dim t_dispm As Integer = WorkItem.t_dispm
        Dim vat_percent As Integer = WorkItem.vat_percent
        Dim sv_percent As Integer = WorkItem.sv_percent
        Dim numof_copy As Integer = WorkItem.numof_copy
        Dim Bill_lang As String = WorkItem.Bill_lang
        Dim vat_type As String = WorkItem.vat_type


        ' Printer id looked up from printmast; all four branches use the entry whose printdesc is
        ' 'Bill', including the delivery slip.
        Dim run_printmast_id As Integer
        Dim str As String = ""
        ' Starts as "Y" so the first order row also writes the header line, then switches to "N".
        ' It is not reset between branches, and only one branch matches a given Doctype.
        Dim key_in As String = "Y"
        Dim str_fnamesp As String = ""
        Dim sum_fnamesp As Integer = 0

        ' New-bill branch: header, item lines with their option lines, one summary line and a
        ' member line, printed with the "bill" layout.
        If Doctype = "บิล" Then '''''''''''''''''''''''''''''''''''' print bill'''''''''''
            total_price = 0
            sum_fnamesp = 0
            str = ""
            printername = ""
            bill_arraylist.Clear()
            ' ExecScalar returns the printer id of the 'Bill' entry; a DBNull result becomes 0
            ' before it is passed to checkPrinter_print.
            run_printmast_id = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")
            run_printmast_id = IIf(IsDBNull(run_printmast_id), 0, run_printmast_id)

            sql_select_toc = ""

            ' The query language comes from ShareValue.Bill_language, while the header and labels
            ' use WorkItem.Bill_lang, so the two can differ. With "E" the _eng columns are aliased
            ' back to ordfname and ordfnamesp, so the loop reads the same column names in both
            ' cases.
            If ShareValue.Bill_language <> "E" Then
                ' Rows are grouped by billed-to table and lot, bill, name and option text, summing
                ' price and quantity. min(ordid) as A orders groups by their earliest order line.
                ' Example: two separate orders of one dish, same table and same options, merge
                ' into one line with summed quantity and price, placed where the first order
                ' appeared.
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & "   group by  ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp order by A"
            Else
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname_eng as ordfname,ordfnamesp_eng as ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & "   group by  ordbillto,ordbillto_lotid,ordbill,ordfname_eng,ordfnamesp_eng order by A"
            End If


            Dim tableprintorder As New DataTable()
            ' bill_typ is placed between single quotes inside the IN list and nBill is
            ' concatenated as a number, so the row set depends on both values exactly as passed.
            tableprintorder = objacc.GetDataTable(sql_select_toc, "tbbill")

            ' With no order rows nothing is added and nothing is printed; the list stays as
            ' cleared above.
            If tableprintorder.Rows.Count > 0 Then
                For i As Integer = 0 To tableprintorder.Rows.Count - 1
                    ' Runs only on the first row, so the header is written once before any item
                    ' line.
                    If key_in = "Y" Then

                        ' Only the first row of the current_shop = 'Y' result is used for the
                        ' header.
                        Dim sql_select_checkshop As String = "select * from Shop_detail where current_shop = 'Y'"
                        Dim table_eng_show As New DataTable
                        table_eng_show = objacc.GetDataTable(sql_select_checkshop, "")

                        ' Header layout: 1; name; branch; address; province; postcode; tel; fax;
                        ' tax id; bill number; table label; print time.
                        str = str & "1" & ";"
                        If Not table_eng_show Is Nothing Then
                            If table_eng_show.Rows.Count > 0 Then
                                ' Bill_lang "T" takes the Thai name, branch, address and province
                                ' columns; any other value takes the _eng columns. Postcode,
                                ' phone, fax and tax id come from the same row in both cases.
                                If Bill_lang = "T" Then
                                    str = str & table_eng_show.Rows(0).Item("shopName") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province") & ";"
                                Else
                                    str = str & table_eng_show.Rows(0).Item("ShopName_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province_eng") & ";"
                                End If

                                str = str & table_eng_show.Rows(0).Item("Postcode") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_tel") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_fax") & ";"
                                str = str & table_eng_show.Rows(0).Item("ShopTaxID") & ";"
                            Else
                                ' With no shop row, blank fields are written instead, with "0" in
                                ' one position, so the bill number, table and time still follow.
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & "0" & ";"
                                str = str & ";"
                                str = str & ";"
                            End If
                        Else
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & "0" & ";"
                            str = str & ";"
                            str = str & ";"
                        End If

                        ' The bill number comes from the first order row; every row shares it
                        ' because the query filters on ordbill = nBill.
                        str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbill"), "") & ";"
                        ' Table label: with t_table "5" and t_lot 2 this gives "5_2"; with t_lot 0
                        ' it gives "5".
                        str = str & IIf(t_lot <> 0, t_table & "_" & t_lot, t_table) & ";"

                        ' Now is the moment of printing, not a stored order time.
                        str = str & Now & ";"
                        bill_arraylist.Add(str)

                        str = ""
                        key_in = "N"

                    End If
                    ''''''''''''''setfname print bill detall
                    If ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfnamesp"), "") <> "" Then 'set name special item
                        Dim strsplitfnamesp As String = ""
                        bill_arraylist2.Clear()
                        Dim stringsplit As String() = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfnamesp"), "").ToString.Split(";")
                        ' Options are processed only when the split gives more than one piece,
                        ' i.e. the text contains a ";". Text without a separator adds no option
                        ' lines, and the full grouped price stays on the item line.
                        If stringsplit.Length > 1 Then
                            For t As Integer = 0 To stringsplit.Length - 1
                                If ShareValue.Bill_language <> "E" Then
                                    ' Single quotes in the piece are doubled before it goes into
                                    ' the SQL literal. Only options marked printbill = 'Y' match,
                                    ' and the column searched follows ShareValue.Bill_language.
                                    strsplitfnamesp = "select * from master_special where msp_name = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                Else
                                    strsplitfnamesp = "select * from master_special where msp_name_eng = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                End If
                                Dim table_eng_show As New DataTable
                                table_eng_show = objacc.GetDataTable(strsplitfnamesp, "")
                                If table_eng_show.Rows.Count > 0 Then
                                    ' Option line layout: 2; option name; empty quantity field;
                                    ' option price.
                                    str_fnamesp = str_fnamesp & "2" & ";"
                                    str_fnamesp = str_fnamesp & stringsplit(t) & ";"
                                    str_fnamesp = str_fnamesp & ";"
                                    str_fnamesp = str_fnamesp & table_eng_show.Rows(0).Item("msp_price") & ";"
                                    bill_arraylist2.Add(str_fnamesp)
                                    ' Running total of this item's printable option prices,
                                    ' subtracted from the item price below and reset after the
                                    ' item.
                                    sum_fnamesp = sum_fnamesp + table_eng_show.Rows(0).Item("msp_price")
                                End If
                                str_fnamesp = ""
                            Next
                        End If
                    End If
                    '''''set name printbill for specail and find price special 
                    str = str & "2" & ";"

                    ' The row belongs to the current table and lot, so the name is printed alone,
                    ' cut to its first 20 characters if longer.
                    If t_table = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto_lotid"), "") Then
                        If ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Length > 20 Then
                            str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                        Else
                            str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "") & ";"
                        End If
                    Else

                        ' The row was billed to another table, so its label is built from
                        ' ordbillto plus "_" and the lot when the lot is not 0. Example: ordbillto
                        ' "12", lot 3 gives "12_3"; lot 0 gives "12".
                        str_toc = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto"), "") & IIf(ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto_lotid"), "") = 0, "", "_" & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto_lotid"), ""))

                        If ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Length > 20 Then

                            ' This repeats the test that sent execution into this Else, so with
                            ' unchanged values it gives 1 and the truncated name with the table
                            ' suffix is printed.
                            Dim flag_show_tbebill As Integer = IIf(t_table = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordbillto_lotid"), ""), 0, 1)
                            If flag_show_tbebill <> 0 Then
                                ' Leaves room for "<" plus the label within 20 characters.
                                ' Example: label "12_3" (4 characters) keeps 20-4-1 = 15 name
                                ' characters, then "<12_3", 20 in total.
                                sumchar_ifordfnamesp = 20 - str_toc.Length - 1
                                str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Substring(0, sumchar_ifordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                            End If


                        Else
                            ' For names of 20 characters or fewer, the suffix is added and any
                            ' excess over 20 is taken off the name. Example: an 18-character name
                            ' plus "<12_3" is 23 characters, so 3 are dropped and 15 remain. A
                            ' 15-character name makes exactly 20 and is kept whole.
                            If (ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length > 20 Then
                                sumcountordfnamesp = (ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length - 20
                                str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Substring(0, ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "").Length - sumcountordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordfname"), "") & "<" & str_toc & ";"
                            End If
                        End If
                    End If

                    ' Quantity is the sum of ordqty over the grouped order lines.
                    str = str & ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordqty2"), "") & ";"
                    ' An empty price prints as 0; otherwise the option total is subtracted.
                    ' Example: grouped price 120 with options at 10 and 15 prints 95 here and 10
                    ' and 15 on the option lines, so the printed lines still add up to 120.
                    str = str & (IIf(ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordprice2"), "") = "", 0, ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordprice2"), "")) - sum_fnamesp) & ";"
                    sum_fnamesp = 0
                    ' The item line is added before its buffered option lines, which follow in the
                    ' loop below.
                    bill_arraylist.Add(str)

                    For k As Integer = 0 To bill_arraylist2.Count - 1
                        bill_arraylist.Add(bill_arraylist2.Item(k))
                    Next
                    bill_arraylist2.Clear()
                    str = ""
                    str_fnamesp = ""
                    ' Adds the full grouped price, options included, so total_price matches the
                    ' sum of all printed item and option amounts.
                    total_price = total_price + ObjGen.CheckNull(tableprintorder.Rows(i).Item("ordprice2"), "")

                Next

                ' Summary layout: 3; item total; cash discount; member discount; other discount;
                ' service percent; VAT percent; net. Money uses "#,##0.00", e.g. 1234 prints
                ' "1,234.00"; the percentages print as plain integers.
                str = str & "3" & ";"
                str = str & Format(total_price, "#,##0.00") & ";"
                str = str & Format(t_discash, "#,##0.00") & ";"
                str = str & t_dispm & ";"
                str = str & t_disper & ";"
                str = str & sv_percent & ";"
                str = str & vat_percent & ";"
                str = str & Format(t_net, "#,##0.00") & ";"
                bill_arraylist.Add(str)

                str = ""

                ' Member line: 4; member id exactly as passed in.
                str = str & "4" & ";"
                str = str & t_memid & ";"
                bill_arraylist.Add(str)
                str = ""

                ' Printing is attempted only after the whole list is built, so a failed shop or
                ' option lookup above never reaches the printer.
                printername = objacc.checkPrinter_print(run_printmast_id, "")

                ' A trimmed printer text of exactly ";;;" is treated as nothing to print to: the
                ' list is dropped without calling print_command.
                If Trim(printername) <> ";;;" Then

                    ' Sends the lines with the "bill" layout, the copy count, the bill language
                    ' and VAT type; the last argument is "N" here, while the short receipt passes
                    ' Print_logo.
                    If objprint.print_command(bill_arraylist, "bill", "", printername, numof_copy, Bill_lang, vat_type, "N") = True Then
                        bill_arraylist.Clear()
                        ' After a successful print the worker thread pauses 2000 ms before
                        ' Work_Process continues.
                        System.Threading.Thread.Sleep(2000)
                    End If
                Else
                    bill_arraylist.Clear()
                End If
            End If
        End If
''''''''''''''''''''''''''''''''''''''' Reprint print
        If Doctype = "บิลซ้ำ" Then '''''''''''''''''''''''''''''''''''' reprint bill'''''''''''
            ' Reprint branch: builds the same lines as the new bill. The query also filters on the
            ' bill's date and can read the history source; the result is printed with the "bill"
            ' layout.
            total_price = 0
            sum_fnamesp = 0
            str = ""
            printername = ""
            bill_arraylist.Clear()
            run_printmast_id = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")
            run_printmast_id = IIf(IsDBNull(run_printmast_id), 0, run_printmast_id)

            sql_select_toc = ""

            If ShareValue.Bill_language <> "E" Then
                ' convert(varchar(30), orddate, 112) turns orddate into yyyymmdd text in SQL
                ' Server, so ObjGen.ChgDate(reprint_billdate, 2) must give that same form for rows
                ' to match. Only order lines from that day are printed.
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & " and convert(varchar(30),orddate,112) = '" & ObjGen.ChgDate(reprint_billdate, 2) & "'  group by  ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp order by A"
            Else
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname_eng as ordfname,ordfnamesp_eng as ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & " and convert(varchar(30),orddate,112) = '" & ObjGen.ChgDate(reprint_billdate, 2) & "'   group by  ordbillto,ordbillto_lotid,ordbill,ordfname_eng,ordfnamesp_eng order by A"
            End If

            Dim tableprintorderreprint As New DataTable()

            ' When ShareValue.select_database_history is "Y", the order rows come through
            ' GetDataTableHis; otherwise the current source is used as for a new bill.
            If ShareValue.select_database_history <> "Y" Then
                tableprintorderreprint = objacc.GetDataTable(sql_select_toc, "tbbill")
            Else
                tableprintorderreprint = objacc.GetDataTableHis(sql_select_toc, "tbbill")
            End If

            If tableprintorderreprint.Rows.Count > 0 Then
                For i As Integer = 0 To tableprintorderreprint.Rows.Count - 1
                    If key_in = "Y" Then
                        Dim sql_select_checkshop As String = "select * from Shop_detail where current_shop = 'Y'"
                        Dim table_eng_show As New DataTable
                        ' Shop details are read with GetDataTable even when the order rows come
                        ' from the history source.
                        table_eng_show = objacc.GetDataTable(sql_select_checkshop, "")

                        str = str & "1" & ";"
                        If Not table_eng_show Is Nothing Then
                            If table_eng_show.Rows.Count > 0 Then
                                If Bill_lang = "T" Then
                                    str = str & table_eng_show.Rows(0).Item("shopName") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province") & ";"
                                Else
                                    str = str & table_eng_show.Rows(0).Item("ShopName_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province_eng") & ";"
                                End If

                                str = str & table_eng_show.Rows(0).Item("Postcode") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_tel") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_fax") & ";"
                                str = str & table_eng_show.Rows(0).Item("ShopTaxID") & ";"
                            Else
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & "0" & ";"
                                str = str & ";"
                                str = str & ";"
                            End If
                        Else
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & "0" & ";"
                            str = str & ";"
                            str = str & ";"
                        End If

                        str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbill"), "") & ";"
                        str = str & IIf(t_lot <> 0, t_table & "_" & t_lot, t_table) & ";"

                        ' The header time is the moment of reprinting, not the time of the
                        ' original bill.
                        str = str & Now & ";"
                        bill_arraylist.Add(str)

                        str = ""
                        key_in = "N"

                    End If

                    If ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfnamesp"), "") <> "" Then 'set name special item
                        Dim strsplitfnamesp As String = ""
                        bill_arraylist2.Clear()
                        Dim stringsplit As String() = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfnamesp"), "").ToString.Split(";")
                        ' Same option rule as the new bill: only option text containing ";"
                        ' produces priced option lines.
                        If stringsplit.Length > 1 Then
                            For t As Integer = 0 To stringsplit.Length - 1
                                If ShareValue.Bill_language <> "E" Then
                                    strsplitfnamesp = "select * from master_special where msp_name = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                Else
                                    strsplitfnamesp = "select * from master_special where msp_name_eng = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                End If
                                Dim table_eng_show As New DataTable
                                table_eng_show = objacc.GetDataTable(strsplitfnamesp, "")
                                If table_eng_show.Rows.Count > 0 Then
                                    str_fnamesp = str_fnamesp & "2" & ";"
                                    str_fnamesp = str_fnamesp & stringsplit(t) & ";"
                                    str_fnamesp = str_fnamesp & ";"
                                    str_fnamesp = str_fnamesp & table_eng_show.Rows(0).Item("msp_price") & ";"
                                    bill_arraylist2.Add(str_fnamesp)
                                    sum_fnamesp = sum_fnamesp + table_eng_show.Rows(0).Item("msp_price")
                                End If
                                str_fnamesp = ""
                            Next
                        End If
                    End If

                    str = str & "2" & ";"

                    If t_table = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto_lotid"), "") Then
                        If ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Length > 20 Then
                            str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                        Else
                            str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "") & ";"
                        End If
                    Else

                        str_toc = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto"), "") & IIf(ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto_lotid"), "") = 0, "", "_" & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto_lotid"), ""))

                        If ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Length > 20 Then

                            Dim flag_show_tbebill As Integer = IIf(t_table = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordbillto_lotid"), ""), 0, 1)
                            If flag_show_tbebill <> 0 Then
                                sumchar_ifordfnamesp = 20 - str_toc.Length - 1
                                ' Same width rule as the new bill: 20 characters in total
                                ' including "<" and the table label.
                                str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Substring(0, sumchar_ifordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                            End If
                        Else
                            If (ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length > 20 Then
                                sumcountordfnamesp = (ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length - 20
                                str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Substring(0, ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "").Length - sumcountordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordfname"), "") & "<" & str_toc & ";"
                            End If

                        End If
                    End If

                    str = str & ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordqty2"), "") & ";"
                    ' Item price minus its printable option prices; sum_fnamesp is reset right
                    ' after so the next item starts from 0.
                    str = str & (IIf(ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordprice2"), "") = "", 0, ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordprice2"), "")) - sum_fnamesp) & ";"
                    sum_fnamesp = 0
                    bill_arraylist.Add(str)
                    For k As Integer = 0 To bill_arraylist2.Count - 1
                        bill_arraylist.Add(bill_arraylist2.Item(k))
                    Next
                    bill_arraylist2.Clear()

                    str = ""
                    str_fnamesp = ""
                    total_price = total_price + ObjGen.CheckNull(tableprintorderreprint.Rows(i).Item("ordprice2"), "")

                Next

                str = str & "3" & ";"
                str = str & Format(total_price, "#,##0.00") & ";"
                str = str & Format(t_discash, "#,##0.00") & ";"
                str = str & t_dispm & ";"
                str = str & t_disper & ";"
                str = str & sv_percent & ";"
                str = str & vat_percent & ";"
                str = str & Format(t_net, "#,##0.00") & ";"
                bill_arraylist.Add(str)

                str = ""

                str = str & "4" & ";"
                str = str & t_memid & ";"
                bill_arraylist.Add(str)
                str = ""

                printername = objacc.checkPrinter_print(run_printmast_id, "")

                If Trim(printername) <> ";;;" Then

                    ' On success the reprint list is cleared and the thread pauses 2000 ms, as for
                    ' a new bill.
                    If objprint.print_command(bill_arraylist, "bill", "", printername, numof_copy, Bill_lang, vat_type, "N") = True Then
                        bill_arraylist.Clear()
                        System.Threading.Thread.Sleep(2000)
                    End If
                Else
                    bill_arraylist.Clear()
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''' print Easy_receipt
        If Doctype = "ใบเสร็จอย่างง่าย" Then '''''''''''''''''''''''''''''''''''''' print Easy_receipt
            ' Short receipt branch: no order query. Header, amount lines and payment lines are
            ' built from WorkItem values alone and printed with the "Easy_Receipt" layout.
            receipt_arraylist.Clear()
            str = ""
            printername = ""

            ' The short receipt uses the same 'Bill' printer entry as the other layouts.
            run_printmast_id = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")

            run_printmast_id = IIf(IsDBNull(run_printmast_id), 0, run_printmast_id)
            Dim sql_select_checkshop As String = "select * from Shop_detail where current_shop = 'Y'"
            Dim table_eng_show As New DataTable
            table_eng_show = objacc.GetDataTable(sql_select_checkshop, "")

            ' Header fields match the bill header up to the tax id; fallback blanks apply when no
            ' shop row exists.
            str = str & "1" & ";"
            If Not table_eng_show Is Nothing Then
                If table_eng_show.Rows.Count > 0 Then
                    If Bill_lang = "T" Then
                        str = str & table_eng_show.Rows(0).Item("shopName") & ";"
                        str = str & table_eng_show.Rows(0).Item("ShopBranch") & ";"
                        str = str & table_eng_show.Rows(0).Item("Shop_Add") & ";"
                        str = str & table_eng_show.Rows(0).Item("Province") & ";"
                    Else
                        str = str & table_eng_show.Rows(0).Item("ShopName_eng") & ";"
                        str = str & table_eng_show.Rows(0).Item("ShopBranch_eng") & ";"
                        str = str & table_eng_show.Rows(0).Item("Shop_Add_eng") & ";"
                        str = str & table_eng_show.Rows(0).Item("Province_eng") & ";"
                    End If

                    str = str & table_eng_show.Rows(0).Item("Postcode") & ";"
                    str = str & table_eng_show.Rows(0).Item("Shop_tel") & ";"
                    str = str & table_eng_show.Rows(0).Item("Shop_fax") & ";"
                    str = str & table_eng_show.Rows(0).Item("ShopTaxID") & ";"
                Else
                    str = str & ";"
                    str = str & ";"
                    str = str & ";"
                    str = str & ";"
                    str = str & "0" & ";"
                    str = str & ";"
                    str = str & ";"
                End If
            Else
                str = str & ";"
                str = str & ";"
                str = str & ";"
                str = str & ";"
                str = str & "0" & ";"
                str = str & ";"
                str = str & ";"
            End If

            ' Unlike the bill header, this takes nBill directly and name_table rather than
            ' t_table, and adds no print time.
            str = str & nBill & ";"
            ' Table label: name_table "A1" with t_lot 2 gives "A1_2"; with t_lot 0 just "A1".
            str = str & name_table & IIf(t_lot <> 0, "_" & t_lot, "") & ";"
            receipt_arraylist.Add(str)

            str = ""

            ' Amount line layout: 3; label; value; unit, where the label and unit follow
            ' Bill_lang. This first line shows the pre-total amount t_bilbeforetotal.
            str = str & "3" & ";"
            str = str & IIf(Bill_lang = "T", "อาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
            str = str & Format(t_bilbeforetotal, "#,##0.00") & ";"
            str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(str)
            str = ""

            ' Optional lines appear only when their value is not 0. The cash discount prints as
            ' money; the member and other discounts below print as raw integers with "%" as their
            ' unit.
            If t_discash <> 0 Then
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "ส่วนลดเงินสด", "Cash Disc.") & ";"
                str = str & Format(t_discash, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If

            If t_dispm <> 0 Then
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "ส่วนลดสมาชิก", "Member Disc.") & ";"
                str = str & t_dispm & ";"
                str = str & "%;"
                receipt_arraylist.Add(str)
                str = ""


            End If
            If t_disper <> 0 Then
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "ส่วนลดอื่นๆ", "Other Disc.") & ";"
                str = str & t_disper & ";"
                str = str & "%;"
                receipt_arraylist.Add(str)
                str = ""


            End If
            ' VAT line only for vat_type "E" with a nonzero rate. Its base is total when vatcal is
            ' "D", else t_bilbeforetotal, and Math.Floor drops fractions. Example: base 1,070 at
            ' 7% is 74.9, printed "74.00".
            If vat_type = "E" And vat_percent <> 0 Then
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "ภาษีมูลค่าเพิ่ม", "Vat Exc.") & ";"
                str = str & Format(Math.Floor(((IIf(vatcal = "D", total, t_bilbeforetotal) * vat_percent) / 100)), "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""

            End If
            ' Service charge line only when SvCharge is "Y" and the rate is nonzero. Its base is
            ' total when Svcal is "D", else t_bilbeforetotal, floored the same way; the label is
            ' English in both languages.
            If SvCharge = "Y" And sv_percent <> 0 Then
                str = str & "3" & ";"
                str = str & "Service Charge" & ";"
                str = str & Format(Math.Floor(((IIf(Svcal = "D", total, t_bilbeforetotal) * sv_percent) / 100)), "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""
            End If

            ' The amount due line prints total as passed in; it is not recomputed from the lines
            ' above.
            str = str & "3" & ";"
            str = str & IIf(Bill_lang = "T", "ยอดที่ต้องชำระ", "Total Amount") & ";"
            str = str & Format(total, "#,##0.00") & ";"
            str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(str)
            str = ""

            ' Each payment kind gets a line only when nonzero. The credit card and gift voucher
            ' labels are English, and the debt and deposit labels are Thai, in both languages.
            If rcash <> 0 Then
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "เงินสดรับมา", "Cash     ") & ";"
                str = str & Format(rcash, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If
            If rcreditcash <> 0 Then
                str = str & "3" & ";"
                str = str & "Credit card" & ";"
                str = str & Format(rcreditcash, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If
            If rgif <> 0 Then
                str = str & "3" & ";"
                str = str & "gift voucher" & ";"
                str = str & Format(rgif, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If
            If debt <> 0 Then
                str = str & "3" & ";"
                str = str & "หนี้ค้างชำระ" & ";"
                str = str & Format(debt, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If
            If deposite <> 0 Then
                str = str & "3" & ";"
                str = str & "มัดจำรับมา" & ";"
                str = str & Format(deposite, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                receipt_arraylist.Add(str)
                str = ""


            End If

            ' The change line is added even when rnet is 0.
            str = str & "3" & ";"
            str = str & IIf(Bill_lang = "T", "เงินทอน       ", "Change ") & ";"
            str = str & Format(rnet, "#,##0.00") & ";"
            str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(str)
            str = ""
            ' The printer is resolved only after all lines are built; ";;;" again means the list
            ' is dropped unprinted.
            printername = objacc.checkPrinter_print(run_printmast_id, "")
            If Trim(printername) <> ";;;" Then

                ' Passes Print_logo as the last argument, where the bill and delivery layouts pass
                ' "N". There is no pause after the receipt prints.
                If objprint.print_command(receipt_arraylist, "Easy_Receipt", "", printername, numof_copy, Bill_lang, vat_type, Print_logo) = True Then
                    receipt_arraylist.Clear()
                End If
            Else
                receipt_arraylist.Clear()
            End If

        End If
        ''''''''''''''''''''''''''''''''''''''' print ใบส่ง delivery
        If Doctype = "จัดส่ง" Then '''''''''''''''''''''''''''''''''''' delivery'''''''''''
            ' Delivery branch: item lines as on a new bill, then receipt-style amount and payment
            ' lines, the member id and, for a real member id, the address. Printed with the
            ' "Delivery" layout.
            total_price = 0
            sum_fnamesp = 0
            str = ""
            printername = ""
            bill_arraylist.Clear()


            run_printmast_id = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")
            run_printmast_id = IIf(IsDBNull(run_printmast_id), 0, run_printmast_id)

            sql_select_toc = ""

            If ShareValue.Bill_language <> "E" Then
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & "   group by  ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp order by A"
            Else
                sql_select_toc = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname_eng as ordfname,ordfnamesp_eng as ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 ,min(ordid) as A  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid)  where ordstat in ('" & bill_typ & "') and ordbill = " & nBill & "   group by  ordbillto,ordbillto_lotid,ordbill,ordfname_eng,ordfnamesp_eng order by A"
            End If

            Dim tableprintdelivery As New DataTable()
            ' Delivery rows always come from the current source; there is no history switch here.
            tableprintdelivery = objacc.GetDataTable(sql_select_toc, "tbbill")

            If tableprintdelivery.Rows.Count > 0 Then
                For i As Integer = 0 To tableprintdelivery.Rows.Count - 1
                    If key_in = "Y" Then
                        Dim sql_select_checkshop As String = "select * from Shop_detail where current_shop = 'Y'"
                        Dim table_eng_show As New DataTable
                        table_eng_show = objacc.GetDataTable(sql_select_checkshop, "")

                        str = str & "1" & ";"
                        If Not table_eng_show Is Nothing Then
                            If table_eng_show.Rows.Count > 0 Then
                                If Bill_lang = "T" Then
                                    str = str & table_eng_show.Rows(0).Item("shopName") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province") & ";"
                                Else
                                    str = str & table_eng_show.Rows(0).Item("ShopName_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("ShopBranch_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Shop_Add_eng") & ";"
                                    str = str & table_eng_show.Rows(0).Item("Province_eng") & ";"
                                End If

                                str = str & table_eng_show.Rows(0).Item("Postcode") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_tel") & ";"
                                str = str & table_eng_show.Rows(0).Item("Shop_fax") & ";"
                                str = str & table_eng_show.Rows(0).Item("ShopTaxID") & ";"
                            Else
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & ";"
                                str = str & "0" & ";"
                                str = str & ";"
                                str = str & ";"
                            End If
                        Else
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & ";"
                            str = str & "0" & ";"
                            str = str & ";"
                            str = str & ";"
                        End If

                        str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbill"), "") & ";"
                        str = str & IIf(t_lot <> 0, t_table & "_" & t_lot, t_table) & ";"

                        str = str & Now & ";"
                        bill_arraylist.Add(str)

                        str = ""
                        key_in = "N"

                    End If
                    ''''''''''''''setfname print bill detall
                    If ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfnamesp"), "") <> "" Then 'set name special item
                        Dim strsplitfnamesp As String = ""
                        bill_arraylist2.Clear()
                        Dim stringsplit As String() = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfnamesp"), "").ToString.Split(";")
                        ' Same option rule as the bill: only option text containing ";" is split
                        ' into priced option lines.
                        If stringsplit.Length > 1 Then
                            For t As Integer = 0 To stringsplit.Length - 1
                                If ShareValue.Bill_language <> "E" Then
                                    strsplitfnamesp = "select * from master_special where msp_name = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                Else
                                    strsplitfnamesp = "select * from master_special where msp_name_eng = '" & Replace(stringsplit(t), "'", "''") & "' and printbill ='Y' "
                                End If
                                Dim table_eng_show As New DataTable
                                table_eng_show = objacc.GetDataTable(strsplitfnamesp, "")
                                If table_eng_show.Rows.Count > 0 Then
                                    str_fnamesp = str_fnamesp & "2" & ";"
                                    str_fnamesp = str_fnamesp & stringsplit(t) & ";"
                                    str_fnamesp = str_fnamesp & ";"
                                    str_fnamesp = str_fnamesp & table_eng_show.Rows(0).Item("msp_price") & ";"
                                    bill_arraylist2.Add(str_fnamesp)
                                    sum_fnamesp = sum_fnamesp + table_eng_show.Rows(0).Item("msp_price")
                                End If
                                str_fnamesp = ""
                            Next
                        End If
                    End If
                    '''''set name printbill for specail and find price special 
                    str = str & "2" & ";"

                    If t_table = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto_lotid"), "") Then
                        If ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Length > 20 Then
                            str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                        Else
                            str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "") & ";"
                        End If
                    Else

                        str_toc = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto"), "") & IIf(ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto_lotid"), "") = 0, "", "_" & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto_lotid"), ""))

                        If ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Length > 20 Then

                            Dim flag_show_tbebill As Integer = IIf(t_table = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto"), "") And t_lot = ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordbillto_lotid"), ""), 0, 1)
                            If flag_show_tbebill <> 0 Then
                                sumchar_ifordfnamesp = 20 - str_toc.Length - 1
                                ' Same 20-character layout for items billed to another table: name
                                ' cut to fit, then "<" and the label.
                                str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Substring(0, sumchar_ifordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Substring(0, 20) & ";"
                            End If
                        Else
                            If (ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length > 20 Then
                                sumcountordfnamesp = (ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "") & "<" & str_toc).Length - 20
                                str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Substring(0, ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "").Length - sumcountordfnamesp) & "<" & str_toc & ";"
                            Else
                                str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordfname"), "") & "<" & str_toc & ";"
                            End If

                        End If
                    End If

                    str = str & ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordqty2"), "") & ";"
                    ' The item price loses its option prices; those appear on the option lines
                    ' added right after this one.
                    str = str & (IIf(ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordprice2"), "") = "", 0, ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordprice2"), "")) - sum_fnamesp) & ";"
                    sum_fnamesp = 0
                    bill_arraylist.Add(str)

                    For k As Integer = 0 To bill_arraylist2.Count - 1
                        bill_arraylist.Add(bill_arraylist2.Item(k))
                    Next
                    bill_arraylist2.Clear()
                    str = ""
                    str_fnamesp = ""
                    total_price = total_price + ObjGen.CheckNull(tableprintdelivery.Rows(i).Item("ordprice2"), "")

                Next

                ' After the items, amount lines follow in the "3; label; value; unit" form used by
                ' the short receipt, starting with t_bilbeforetotal.
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "อาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
                str = str & Format(t_bilbeforetotal, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                bill_arraylist.Add(str)
                str = ""
                If t_discash <> 0 Then
                    str = str & "3" & ";"
                    str = str & IIf(Bill_lang = "T", "ส่วนลดเงินสด", "Cash Disc.") & ";"
                    str = str & Format(t_discash, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                ' Member and other discounts print as raw integers with "%" as their unit, and
                ' only when nonzero.
                If t_dispm <> 0 Then

                    str = str & "3" & ";"
                    str = str & IIf(Bill_lang = "T", "ส่วนลดสมาชิก", "Member Disc.") & ";"
                    str = str & t_dispm & ";"
                    str = str & "%;"
                    bill_arraylist.Add(str)
                    str = ""


                End If

                If t_disper <> 0 Then

                    str = str & "3" & ";"
                    str = str & IIf(Bill_lang = "T", "ส่วนลดอื่นๆ", "Other Disc.") & ";"
                    str = str & t_disper & ";"
                    str = str & "%;"
                    bill_arraylist.Add(str)
                    str = ""


                End If

                If vat_type = "E" And vat_percent <> 0 Then
                    str = str & "3" & ";"
                    str = str & IIf(Bill_lang = "T", "ภาษีมูลค่าเพิ่ม", "Vat Exc.") & ";"
                    ' Here the "D" base is t_net, whereas the short receipt uses total. Otherwise
                    ' t_bilbeforetotal is the base, and Math.Floor drops fractions.
                    str = str & Format(Math.Floor(((IIf(vatcal = "D", t_net, t_bilbeforetotal) * vat_percent) / 100)), "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""
                End If
                If SvCharge = "Y" And sv_percent <> 0 Then
                    str = str & "3" & ";"
                    str = str & "Service Charge" & ";"
                    ' Service charge uses t_net or t_bilbeforetotal by Svcal, floored like the VAT
                    ' line.
                    str = str & Format(Math.Floor(((IIf(Svcal = "D", t_net, t_bilbeforetotal) * sv_percent) / 100)), "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""
                End If
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "ยอดที่ต้องชำระ", "Total Amount") & ";"
                ' The amount due on the delivery slip is t_net.
                str = str & Format(t_net, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                bill_arraylist.Add(str)
                str = ""

                ' Payment lines follow the short receipt rules: each kind is printed only when
                ' nonzero.
                If rcash <> 0 Then
                    str = str & "3" & ";"
                    str = str & IIf(Bill_lang = "T", "เงินสดรับมา", "Cash     ") & ";"
                    str = str & Format(rcash, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                If rcreditcash <> 0 Then
                    str = str & "3" & ";"
                    str = str & "Credit card" & ";"
                    str = str & Format(rcreditcash, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                If rgif <> 0 Then
                    str = str & "3" & ";"
                    str = str & "gift voucher" & ";"
                    str = str & Format(rgif, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                If debt <> 0 Then
                    str = str & "3" & ";"
                    str = str & "หนี้ค้างชำระ" & ";"
                    str = str & Format(debt, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                If deposite <> 0 Then
                    str = str & "3" & ";"
                    str = str & "มัดจำรับมา" & ";"
                    str = str & Format(deposite, "#,##0.00") & ";"
                    str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                    bill_arraylist.Add(str)
                    str = ""


                End If
                ' The change line is added whether or not rnet is 0.
                str = str & "3" & ";"
                str = str & IIf(Bill_lang = "T", "เงินทอน       ", "Change ") & ";"
                str = str & Format(rnet, "#,##0.00") & ";"
                str = str & IIf(Bill_lang = "T", "บาท", "฿") & ";"
                bill_arraylist.Add(str)
                str = ""

                ' The member id line comes before the address line so the address can follow it on
                ' the slip.
                str = str & "4" & ";"
                str = str & t_memid & ";"
                bill_arraylist.Add(str)
                str = ""

                ' The address is looked up only for member ids other than "00000"; with "00000" no
                ' 5 line is added.
                If t_memid <> "00000" Then
                    ' The member id is quoted with single quotes doubled. The LEFT JOIN keeps
                    ' members whose InitialID has no Initial row, in which case InitialName comes
                    ' back null.
                    Dim select_addr_member As String = "select Member.*, Initial.InitialName FROM Member left JOIN Initial ON Member.InitialID = Initial.InitialID where MemberID = '" & Replace(t_memid, "'", "''") & "' "
                    Dim tableaddr_member As New DataTable
                    tableaddr_member = objacc.GetDataTable(select_addr_member, "")
                    ' The 5 line is added even when no member row is found, holding only the "5;"
                    ' prefix.
                    str = str & "5" & ";"
                    If tableaddr_member.Rows.Count > 0 Then
                        ' Address layout after 5: full name, Address2, Home2, Moo2, Soi2,
                        ' townname2, floor2, room2, road2, place2, canton2, Province2, PostCode2,
                        ' mobile, InitialName, Detial.
                        str = str & tableaddr_member.Rows(0).Item("FullName") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Address2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Home2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Moo2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Soi2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("townname2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("floor2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("room2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("road2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("place2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("canton2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Province2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("PostCode2") & ";"
                        str = str & tableaddr_member.Rows(0).Item("mobile") & ";"
                        str = str & tableaddr_member.Rows(0).Item("InitialName") & ";"
                        str = str & tableaddr_member.Rows(0).Item("Detial") & ";"
                    End If
                    bill_arraylist.Add(str)
                    str = ""
                End If
                ' Printed with the "Delivery" layout. On success the list is cleared and the
                ' thread pauses 2000 ms; with ";;;" it is dropped unprinted.
                printername = objacc.checkPrinter_print(run_printmast_id, "")
                If Trim(printername) <> ";;;" Then

                    If objprint.print_command(bill_arraylist, "Delivery", "", printername, numof_copy, Bill_lang, vat_type, "N") = True Then
                        bill_arraylist.Clear()
                        System.Threading.Thread.Sleep(2000)
                    End If
                Else
                    bill_arraylist.Clear()
                End If

            End If
        End If

    End Sub

End Class
