' Manages the bill form's order lists, held in shared tables: tb_l (the bill grid's orders), tb_r
' (orders moved off it) and tb_ord_tmp (the page being shown). LoadData queries the orders for the
' current table and lot, plus any tables merged into it, and stores them in tb_l. It then calls
' CreateTableTempOrder, which builds empty tb_ord_tmp and tb_r tables with the same columns, so
' LoadData must run before any paging or moving. BindBill chooses a window of rows, GetDataOrder
' copies it into tb_ord_tmp, and BindBillGrid fills DataGrid_bill and calls SumAmount.
' RemoveFrom_L and RemoveFrom_R move, split or merge rows between tb_l and tb_r.
Imports POS_Restaurant.Manage

Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form

    Public Sub BindBillGrid(ByVal tb As DataTable)
        ' Row numbers continue from the page offset, so when min_ord is 10 the first row on the
        ' page shows 11.
        Dim j As Integer = min_ord + 1
        DataGrid_bill.Rows.Clear()
        If tb.Rows.Count > 0 Then
            For i As Integer = 0 To tb.Rows.Count - 1
                DataGrid_bill.Rows.Add()
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = j
                j += 1
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i).Item("ordid")
                '-- show table after รวมบิล
                If tb.Rows(i).Item("ordtableno") <> tbname OrElse tb.Rows(i).Item("ordlot") <> lot Then
                    ' Rows from a different table or lot get their source appended to the name,
                    ' plus "_lot" when the lot is nonzero; an item from table A5 lot 2 shows as
                    ' "name < A5_2", and one from lot 0 shows as "name < A5".
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))

                ElseIf tb.Rows(i).Item("ordtableno") = tbname AndAlso tb.Rows(i).Item("ordlot") = lot Then
                    ' Items ordered at this table and lot show the plain food name.
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                Else
                    ' When neither test above matched, the row's own table and lot are compared
                    ' with its bill-to target; a row billed to itself shows the plain name.
                    If tb.Rows(i).Item("ordtableno") = tb.Rows(i).Item("ordbillto") AndAlso tb.Rows(i).Item("ordlot") = tb.Rows(i).Item("ordbillto_lotid") Then
                        DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                    Else
                        DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))
                    End If
                End If
                '--
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordqty_l").Value = tb.Rows(i).Item("ordqty")
                ' An empty price is shown as 0.0.
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordprice_l").Value = IIf(ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "", 0.0, ObjGen.CheckNull(tb.Rows(i)("ordprice"), ""))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordstat_l").Value = tb.Rows(i).Item("ordstat")
                ' A blank discount flag is shown as "Y" in the grid.
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i).Item("fodsusales"), "")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i).Item("ordfood")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i).Item("fodprom")

            Next
        End If
        ' Totals are computed from all of tb_l, not just the rows on this page.
        SumAmount()
    End Sub
    Public Sub LoadData()
        '--------- find all table ที่รวมบิล----------'
        Dim sqlg As String = ""
        Dim table As String = ""
        Dim sql As String
        Dim objData As DataTable = New DataTable
        ' Single quotes are doubled so the table name can sit inside the quoted SQL literals below
        ' without ending them early.
        Dim tbkey As String = Replace(tbname, "'", "''")
        ' Finds the child tables merged into this table and lot with status A or H, leaving out
        ' the table's own row.
        sqlg = "select tableno_child,tablelot_child,id from IncludeBill where " + _
        " tableno_parent='" & tbkey & "' and tablelot_parent = " & lot & _
         " and status in ('A','H') and (tableno_child <> '" & tbkey & "'" + _
         " or tablelot_child <> " & lot & ")"
        objData = ObjAcc.GetDataTable(sqlg, "")
        If objData.Rows.Count > 0 Then
            For k As Integer = 0 To objData.Rows.Count - 1
                If k = 0 Then
                    ' The IN list starts with this table's own key ("T1" or "T1_2") and adds one
                    ' entry per child: the merge id followed by the child key. Table T1 lot 0 with
                    ' child id 7, table T2, lot 1 gives 'T1','7T2_1'.
                    table = "'" & IIf(lot = 0, tbkey, tbkey & "_" & lot) & "','" & objData.Rows(k).Item("id") & IIf(objData.Rows(k).Item("tablelot_child") = 0, objData.Rows(k).Item("tableno_child"), objData.Rows(k).Item("tableno_child") & "_" & objData.Rows(k).Item("tablelot_child")) & "'"
                Else
                    table = table & ",'" & objData.Rows(k).Item("id") & IIf(objData.Rows(k).Item("tablelot_child") = 0, objData.Rows(k).Item("tableno_child"), objData.Rows(k).Item("tableno_child") & "_" & objData.Rows(k).Item("tablelot_child")) & "'"
                End If
            Next
        Else
            ' With no merged children, only this table's own key is matched.
            table = "'" & IIf(lot = 0, tbkey, tbkey & "_" & lot) & "'"
        End If

        ' The WHERE clause builds each order's key in the same form as the IN list: the
        ' packbill_id when it is nonzero, followed by ordbillto and "_lot" when lot is nonzero.
        ' Direct orders and orders arriving through a merge both match. Only two order statuses
        ' are kept, one food group is excluded, and rows are sorted by ordid so page windows stay
        ' stable.
        sql = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto,  ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, " + _
             "CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , " + _
           "CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table  " + _
           "FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid)" + _
           " left JOIN  ( select * from IncludeBill where status in ('A','H'))  E  ON   (a.ordbillto_lotid =E.tablelot_child) AND" + _
           " (a.ordbillto = E.tableno_child) and  a.packbill_id = e.id   where CASE WHEN packbill_id <> 0 THEN " + _
           " cast(packbill_id as varchar) else cast('' as varchar) end +CASE WHEN a.ordbillto_lotid = 0 THEN" + _
           " a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" & table & ") " + _
           " and a.ordstat in ('ครัว','ส่ง') and  c.grpdesc <> 'น้ำจิ้ม'" + _
           " order by a.ordid"
        ' Replacing tb_l also discards the previous tb_r and tb_ord_tmp, because
        ' CreateTableTempOrder recreates both empty.
        tb_l = ObjAcc.GetDataTable(sql, "")
        CreateTableTempOrder()

    End Sub
    ''' <summary>
    ''' A cur_page of 0 jumps to the last page, -1 moves relative to the current window according to
    ''' Type, and any other value selects that page number.
    ''' </summary>
    Public Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        If cur_page = 0 Then
            ' With 25 rows and 10 per page this gives 3.
            cur_page = Math.Ceiling(tb_l.Rows.Count / BillPerPage)
        End If

        If cur_page = -1 Then
            If Type = "Load" Then
                min_ord = 0
                max_ord = BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord < tb_l.Rows.Count - 1 Then

                ' Next moves the window forward while rows remain past max_ord.
                min_ord = max_ord + 1
                max_ord = min_ord + BillPerPage - 1

                GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Back" And min_ord > 0 Then

                ' Back can take min_ord below zero; GetDataOrder then resets the window to the
                ' first page.
                min_ord = min_ord - BillPerPage
                max_ord = min_ord + BillPerPage - 1

                GetDataOrder(min_ord, max_ord)

            ElseIf Type = "Next" And max_ord >= tb_l.Rows.Count - 1 Then

                ' Next from the last window wraps to the first page; page_ord becomes 0 so the
                ' increment below sets it to 1.
                min_ord = 0
                max_ord = BillPerPage - 1

                GetDataOrder(min_ord, max_ord)
                page_ord = 0
            Else
                ' For Back on the first page or an unknown Type, the temp table is emptied; the
                ' grid is only rebound below when tb_l itself is empty.
                tb_ord_tmp.Rows.Clear()
            End If

            If tb_ord_tmp.Rows.Count > 0 Then

                If Type = "Load" Or Type = "Next" Then
                    ' page_ord only tracks position through these relative moves and is shown on
                    ' Button18.
                    page_ord += 1
                    BindBillGrid(tb_ord_tmp)
                Else
                    page_ord -= 1
                    BindBillGrid(tb_ord_tmp)
                End If
                Button18.Text = page_ord
            ElseIf tb_l.Rows.Count <= 0 Then
                BindBillGrid(tb_ord_tmp)
                Button18.Text = ""
            Else

            End If
        Else
            Dim max As Integer = BillPerPage
            Dim n As Integer = 2
            If cur_page = 1 Or tb_l.Rows.Count <= BillPerPage Then
                min_ord = 0
                max_ord = BillPerPage - 1
                cur_page = 1
                GetDataOrder(min_ord, max_ord)
            Else
                ' Starting from the second page's offset, max advances one page at a time until it
                ' reaches cur_page or no further page can start. With 10 per page and 35 rows,
                ' page 3 gives rows 20–29 and page 4 gives rows 30–39, which GetDataOrder trims to
                ' 30–34.
                While max + BillPerPage <= tb_l.Rows.Count - 1

                    If n = cur_page Then Exit While
                    n += 1
                    max += BillPerPage
                End While

                min_ord = max
                max_ord = max + BillPerPage - 1

                GetDataOrder(min_ord, max_ord)
            End If

            If tb_ord_tmp.Rows.Count > 0 Then
                BindBillGrid(tb_ord_tmp)
                page_ord = cur_page
                Button18.Text = page_ord
            ElseIf tb_l.Rows.Count <= 0 Then
                BindBillGrid(tb_ord_tmp)
                page_ord = 0
                Button18.Text = page_ord
            End If

        End If

    End Sub
    Public Sub CreateTableTempOrder()
        ' tb_ord_tmp and tb_r copy tb_l's column names and types in the same order, so rows can be
        ' copied between them by column index.
        tb_ord_tmp = New DataTable

        tb_r = New DataTable

        For i As Integer = 0 To tb_l.Columns.Count - 1
            Dim dtc As DataColumn = tb_l.Columns(i)
            Dim cc As New DataColumn
            Dim cr As New DataColumn
            ' add column in table template table

            cc.ColumnName = dtc.ColumnName
            cc.DataType = dtc.DataType
            tb_ord_tmp.Columns.Add(cc)

            cr.ColumnName = dtc.ColumnName
            cr.DataType = dtc.DataType
            tb_r.Columns.Add(cr)

        Next
    End Sub
    ''' <summary>
    ''' Copies rows min through max of tb_l, inclusive, into tb_ord_tmp. A negative min resets the
    ''' shared window to the first page, and max is trimmed to the last row. If min is past the end,
    ''' nothing is copied and tb_ord_tmp stays empty.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)

        tb_ord_tmp.Rows.Clear()
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = BillPerPage - 1
        End If
        If max > tb_l.Rows.Count - 1 Then
            max = tb_l.Rows.Count - 1
        End If

        For i As Integer = min To max

            Dim dr_obj As DataRow = tb_l.Rows(i)
            Dim dr_ord As DataRow = tb_ord_tmp.NewRow

            For j As Integer = 0 To tb_l.Columns.Count - 1
                ' Copying by index depends on tb_ord_tmp having tb_l's column order.
                dr_ord(j) = dr_obj(j)
            Next

            tb_ord_tmp.Rows.Add(dr_ord)
        Next

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Previous-page button.
        BindBill("Back", -1)
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        ' Next-page button.
        BindBill("Next", -1)

    End Sub

    ''' <summary>
    ''' The text boxes double as accumulators. The total adds each row's ordprice, with DBNull
    ''' counted as 0, and the discount base adds the prices of rows whose flag is "Y".
    ''' </summary>
    Public Sub SumAmount()
        t_total.Text = "0"
        t_discount.Text = "0"
        t_net.Text = "0"

        For i As Integer = 0 To tb_l.Rows.Count - 1
            Dim price As Decimal = CDec(IIf(IsDBNull(tb_l.Rows(i).Item("ordprice")), 0D, tb_l.Rows(i).Item("ordprice")))
            t_total.Text = CDec(t_total.Text) + price
            If ObjGen.CheckNull(tb_l.Rows(i).Item("fdiscount"), "") = "Y" Then
                t_discount.Text = CDec(t_discount.Text) + price
            End If
        Next
        ' The format "0,0.00" turns 1234.5 into "1,234.50".
        t_total.Text = Format(CDec(t_total.Text), "0,0.00")
        t_discount.Text = Format(CDec(t_discount.Text), "0,0.00")
        ' CalDiscount runs after both totals are formatted.
        CalDiscount()
    End Sub

    ''' <summary>
    ''' Renumbers DataGrid_none from 1 in row order.
    ''' </summary>
    Public Sub RerunIndexNone()

        For i As Integer = 0 To DataGrid_none.Rows.Count - 1
            DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Returns the first grid row whose cell in col equals ordid, or -1 when there is none.
    ''' </summary>
    Public Function CheckIndex(ByVal objgrid As DataGridView, ByVal col As String, ByVal ordid As Integer) As Integer
        For i As Integer = 0 To objgrid.Rows.Count - 1
            If objgrid.Rows(i).Cells(col).Value = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Same search over a DataTable column, giving -1 when no row matches.
    ''' </summary>
    Public Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        For i As Integer = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i).Item(col) = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Finds the tb_l row for ordid. "Remove" moves the whole row to tb_r. "Spilt" copies it to
    ''' tb_r with r_QTY and r_Price and leaves l_QTY and l_Price in tb_l. "Add" updates the matching
    ''' tb_r row and this row. Any other Type updates tb_r and drops the row from tb_l. Type must
    ''' match these strings exactly, including the spelling "Spilt".
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, _
                       ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        For i As Integer = 0 To tb_l.Rows.Count - 1
            If tb_l.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim dr_obj As DataRow = tb_l.Rows(i)
                    Dim dr_order As DataRow = tb_r.NewRow
                    For j As Integer = 0 To tb_l.Columns.Count - 1
                        dr_order(j) = dr_obj(j)
                    Next
                    tb_r.Rows.Add(dr_order)
                    ' A copy is added before the original is removed, so the order is never absent
                    ' from both tables.
                    tb_l.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim dr_obj As DataRow = tb_l.Rows(i)
                    Dim dr_order As DataRow = tb_r.NewRow
                    For j As Integer = 0 To tb_l.Columns.Count - 1
                        dr_order(j) = dr_obj(j)
                    Next
                    tb_r.Rows.Add(dr_order)
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordqty") = r_QTY
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordprice") = r_Price


                    tb_l.Rows(i).Item("ordqty") = l_QTY
                    tb_l.Rows(i).Item("ordprice") = l_Price
                ElseIf Type = "Add" Then

                    For j As Integer = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price


                            tb_l.Rows(i).Item("ordqty") = l_QTY
                            tb_l.Rows(i).Item("ordprice") = l_Price
                        End If
                    Next
                Else
                    For j As Integer = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price

                            tb_l.Rows.RemoveAt(i)

                        End If
                    Next


                End If

                ' Stops after the first matching ordid; without it the loop would continue over
                ' indexes shifted by a removed row.
                Exit For
            End If
        Next

    End Sub
    '--------------------------
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, _
                      ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        ' Mirror of RemoveFrom_L with the tables swapped: it finds the tb_r row for ordid and
        ' moves, splits or merges its quantity and price back into tb_l.
        For i As Integer = 0 To tb_r.Rows.Count - 1
            If tb_r.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim dr_obj As DataRow = tb_r.Rows(i)
                    Dim dr_order As DataRow = tb_l.NewRow
                    For j As Integer = 0 To tb_r.Columns.Count - 1
                        dr_order(j) = dr_obj(j)
                    Next
                    tb_l.Rows.Add(dr_order)
                    tb_r.Rows.RemoveAt(i)

                ElseIf Type = "Spilt" Then

                    Dim dr_obj As DataRow = tb_r.Rows(i)
                    Dim dr_order As DataRow = tb_l.NewRow
                    For j As Integer = 0 To tb_r.Columns.Count - 1
                        dr_order(j) = dr_obj(j)
                    Next
                    tb_l.Rows.Add(dr_order)
                    ' The split copy in tb_l takes the left quantity and price, and the original
                    ' in tb_r keeps the right ones.
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordqty") = l_QTY
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordprice") = l_Price

                    tb_r.Rows(i).Item("ordqty") = r_QTY
                    tb_r.Rows(i).Item("ordprice") = r_Price

                ElseIf Type = "Add" Then
                    For j As Integer = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then

                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price


                            tb_r.Rows(i).Item("ordqty") = r_QTY
                            tb_r.Rows(i).Item("ordprice") = r_Price

                        End If
                    Next

                Else


                    For j As Integer = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then

                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price

                            ' Once tb_l's row holds the merged quantity and price, the tb_r copy
                            ' is dropped.
                            tb_r.Rows.RemoveAt(i)

                        End If
                    Next

                End If

                ' Ends the search at the first match because tb_r may have just lost a row.
                Exit For

            End If
        Next
    End Sub
    '-----------------------------

End Class
