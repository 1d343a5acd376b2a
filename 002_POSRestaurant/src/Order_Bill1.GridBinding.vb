' Loads the open order lines of the current table and lot, plus lines from bills attached to it,
' into tb_l, then shows them a page at a time in DataGrid_bill with totals. LoadData runs the
' queries and calls CreateTableTempOrder, which rebuilds tb_ord_tmp and tb_r with tb_l's column
' names, types and order. BindBill moves the window min_ord..max_ord, GetDataOrder copies that
' slice into tb_ord_tmp, and BindBillGrid fills the grid and calls SumAmount, which totals all of
' tb_l, not just the page. RemoveFrom_L and RemoveFrom_R move or split lines between tb_l and tb_r
' by ordid. LoadData must run before the others, since they read the tables it creates.
Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    Public Sub BindBillGrid(ByVal tb As DataTable)
        Dim i As Integer
        ' Numbering starts at min_ord + 1 so it carries on across pages; with BillPerPage 10 and
        ' min_ord 10 the first row shows 11.
        Dim ord_index As Integer = min_ord + 1
        Me.DataGrid_bill.Rows.Clear()
        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                Me.DataGrid_bill.Rows.Add()
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = ord_index
                ord_index = ord_index + 1
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i).Item("ordid")
                ' A line whose table or lot differs from the current tbname/lot gets its origin
                ' appended, with "_lot" only when lot is nonzero; an item from table 5 lot 2 shows
                ' "name < 5_2", and from table 5 lot 0 "name < 5".
                If tb.Rows(i).Item("ordtableno") <> tbname Or tb.Rows(i).Item("ordlot") <> lot Then
                    Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))
                ElseIf tb.Rows(i).Item("ordtableno") = tbname And tb.Rows(i).Item("ordlot") = lot Then
                    Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                ElseIf tb.Rows(i).Item("ordtableno") = tb.Rows(i).Item("ordbillto") And tb.Rows(i).Item("ordlot") = tb.Rows(i).Item("ordbillto_lotid") Then
                    Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                Else
                    Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))
                End If
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordqty_l").Value = tb.Rows(i).Item("ordqty")
                ' A null or empty price is shown as 0.0 instead of being left blank.
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordprice_l").Value = IIf(ObjGen.CheckNull(tb.Rows(i).Item("ordprice"), "") = "", 0.0, ObjGen.CheckNull(tb.Rows(i).Item("ordprice"), ""))
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordstat_l").Value = tb.Rows(i).Item("ordstat")
                ' A blank discount flag is shown as "Y".
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")))
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i).Item("fodsusales"), "")
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i).Item("ordfood")
                Me.DataGrid_bill.Rows(Me.DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i).Item("fodprom")
            Next
        End If
        ' Totals are recalculated from the whole of tb_l, so they stay the same whichever page is
        ' displayed.
        SumAmount()
    End Sub
    Public Sub LoadData()
        Dim strin, strmain, strold As String
        Dim tb_lot As New DataTable
        Dim i As Integer
        ' Single quotes in the table name are doubled before it is embedded in SQL text.
        Dim tbname_sql As String = Replace(tbname, "'", "''")
        strmain = ""
        strin = ""
        ' Finds child bills attached to this table and lot with status A or H, leaving out any row
        ' that points back to the same table and lot.
        strmain = "select tableno_child,tablelot_child,id from IncludeBill where  tableno_parent='" & tbname_sql & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & tbname_sql & "' or tablelot_child <> " & lot & ")"
        tb_lot = ObjAcc.GetDataTable(strmain, "")
        If tb_lot.Rows.Count > 0 Then
            For i = 0 To tb_lot.Rows.Count - 1
                If i = 0 Then
                    ' Builds the IN list of bill keys. The first key is this table (with "_lot"
                    ' when lot is nonzero), and each child adds its include id followed by its
                    ' table key; table "A1" lot 0 with child id 7, table "B2" lot 1 gives
                    ' 'A1','7B2_1'.
                    strin = "'" & IIf(lot = 0, tbname_sql, tbname_sql & "_" & lot) & "','" & tb_lot.Rows(i).Item("id") & IIf(tb_lot.Rows(i).Item("tablelot_child") = 0, tb_lot.Rows(i).Item("tableno_child"), tb_lot.Rows(i).Item("tableno_child") & "_" & tb_lot.Rows(i).Item("tablelot_child")) & "'"
                Else
                    strin = strin & ",'" & tb_lot.Rows(i).Item("id") & IIf(tb_lot.Rows(i).Item("tablelot_child") = 0, tb_lot.Rows(i).Item("tableno_child"), tb_lot.Rows(i).Item("tableno_child") & "_" & tb_lot.Rows(i).Item("tablelot_child")) & "'"
                End If
            Next
        Else
            ' With no attached bills, only this table's own key is searched.
            strin = "'" & IIf(lot = 0, tbname_sql, tbname_sql & "_" & lot) & "'"
        End If
        ' The WHERE clause builds the same key shape from each order line: packbill_id as text
        ' (empty when 0) followed by the bill-to table and lot, so it lines up with the keys in
        ' strin. Only two status values are kept, one food group is excluded, and rows are sorted
        ' by ordid so paging is stable.
        strold = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto,  ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, " & _
        "CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , " & _
        "CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table  " & _
        "FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid) " & _
        "left JOIN  ( select * from IncludeBill where status in ('A','H'))  E  ON   (a.ordbillto_lotid =E.tablelot_child) AND (a.ordbillto = E.tableno_child) and  a.packbill_id = e.id  " & _
        " where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end " & _
        "+CASE WHEN a.ordbillto_lotid = 0 THEN a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" & strin & ") " & _
        " and a.ordstat in ('ครัว','ส่ง') and  c.grpdesc <> 'น้ำจิ้ม' order by a.ordid"
        ' The result replaces tb_l. The next call rebuilds the page and right-side tables, which
        ' drops any rows they held.
        tb_l = ObjAcc.GetDataTable(strold, "")
        CreateTableTempOrder()
    End Sub
    ''' <summary>
    ''' With cur_page -1, Type "Load", "Next" or "Back" moves the page window one step. Any other
    ''' cur_page jumps straight to that page.
    ''' </summary>
    Public Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        Dim k As Integer
        If cur_page = 0 Then
            ' cur_page 0 means the last page; 23 rows with 10 per page gives Ceiling(2.3) = 3.
            cur_page = Math.Ceiling(tb_l.Rows.Count / ShareValue.BillPerPage)
        End If
        If cur_page = -1 Then
            If Type = "Load" Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord < tb_l.Rows.Count - 1 Then
                min_ord = max_ord + 1
                max_ord = min_ord + ShareValue.BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Back" And min_ord > 0 Then
                min_ord = min_ord - ShareValue.BillPerPage
                max_ord = min_ord + ShareValue.BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord >= tb_l.Rows.Count - 1 Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
                page_ord = 0
            Else
                ' "Back" on the first page, or an unrecognised Type, empties tb_ord_tmp, and the
                ' grid then keeps its current rows unless tb_l has none.
                tb_ord_tmp.Rows.Clear()
            End If
            ' The displayed page counter only moves when rows were actually fetched.
            If tb_ord_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_ord = page_ord + 1
                    BindBillGrid(tb_ord_tmp)
                Else
                    page_ord = page_ord - 1
                    BindBillGrid(tb_ord_tmp)
                End If
                Me.Button18.Text = page_ord
            Else
                ' The grid is cleared and the counter blanked only when there are no lines at all.
                If tb_l.Rows.Count <= 0 Then
                    BindBillGrid(tb_ord_tmp)
                    Me.Button18.Text = ""
                End If
            End If
        Else
            ' max starts at the first row index of page 2 and advances one page per pass until k
            ' reaches cur_page or there is no room for a further page.
            Dim max As Integer = ShareValue.BillPerPage
            k = 2
            If cur_page = 1 Or tb_l.Rows.Count <= ShareValue.BillPerPage Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                cur_page = 1
                GetDataOrder(min_ord, max_ord)
            Else
                ' With 10 per page and 35 rows, cur_page 3 stops at max 20 (rows 20–29). cur_page
                ' 4 stops at max 30, and GetDataOrder then trims max_ord 39 to row 34.
                While max + ShareValue.BillPerPage <= tb_l.Rows.Count - 1
                    If k <> cur_page Then
                        k = k + 1
                        max = max + ShareValue.BillPerPage
                    Else
                        Exit While
                    End If
                End While
                min_ord = max
                max_ord = max + ShareValue.BillPerPage - 1
                GetDataOrder(min_ord, max_ord)
            End If
            If tb_ord_tmp.Rows.Count > 0 Then
                BindBillGrid(tb_ord_tmp)
                page_ord = cur_page
                Me.Button18.Text = page_ord
            Else
                ' When nothing is fetched and tb_l is empty, the grid is cleared and the page
                ' shown as 0.
                If tb_l.Rows.Count <= 0 Then
                    BindBillGrid(tb_ord_tmp)
                    page_ord = 0
                    Me.Button18.Text = page_ord
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Each column is created twice with the same name and type because a DataColumn can belong to
    ''' only one DataTable. Keeping tb_l's column order lets the copy loops elsewhere copy by
    ''' position.
    ''' </summary>
    Public Sub CreateTableTempOrder()
        tb_ord_tmp = New DataTable
        tb_r = New DataTable
        Dim i As Integer
        For i = 0 To tb_l.Columns.Count - 1
            Dim odc As DataColumn = tb_l.Columns(i)
            Dim tmp_dc, tmp_dc_r As DataColumn
            tmp_dc = New DataColumn
            tmp_dc_r = New DataColumn
            tmp_dc.ColumnName = odc.ColumnName
            tmp_dc.DataType = odc.DataType
            tb_ord_tmp.Columns.Add(tmp_dc)
            tmp_dc_r.ColumnName = odc.ColumnName
            tmp_dc_r.DataType = odc.DataType
            tb_r.Columns.Add(tmp_dc_r)
        Next
    End Sub
    ''' <summary>
    ''' Fills tb_ord_tmp with rows min..max of tb_l. A negative min is raised to 0 and the window is
    ''' reset to the first page, and max is trimmed to the last row. When min exceeds max, for
    ''' example on an empty tb_l, the loop does not run and tb_ord_tmp stays empty.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_ord_tmp.Rows.Clear()
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.BillPerPage - 1
        End If
        If max > tb_l.Rows.Count - 1 Then max = tb_l.Rows.Count - 1
        Dim i, k As Integer
        For i = min To max
            Dim od As DataRow = tb_l.Rows(i)
            Dim newode As DataRow = tb_ord_tmp.NewRow()
            For k = 0 To tb_l.Columns.Count - 1
                ' Copies by column index, which relies on tb_ord_tmp having tb_l's column order.
                newode.Item(k) = od.Item(k)
            Next
            tb_ord_tmp.Rows.Add(newode)
        Next
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Steps back one page.
        BindBill("Back", -1)
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Steps forward one page, wrapping to the first page after the last.
        BindBill("Next", -1)
    End Sub
    Public Sub SumAmount()
        ' The running sums are kept in the text boxes themselves, so they are reset to "0" before
        ' every recalculation.
        Me.t_total.Text = "0"
        Me.t_discount.Text = "0"
        Me.t_net.Text = "0"
        Dim idx As Integer
        For idx = 0 To tb_l.Rows.Count - 1
            ' A DBNull price counts as 0 in both totals.
            Dim price As Decimal = CDec(IIf(IsDBNull(tb_l.Rows(idx).Item("ordprice")), 0D, tb_l.Rows(idx).Item("ordprice")))
            Me.t_total.Text = CDec(Me.t_total.Text) + price
            ' Only lines whose raw fdiscount value is "Y" add to the discount total.
            If ObjGen.CheckNull(tb_l.Rows(idx).Item("fdiscount"), "") = "Y" Then
                Me.t_discount.Text = CDec(Me.t_discount.Text) + price
            End If
        Next
        Me.t_total.Text = Format(CDec(Me.t_total.Text), "0,0.00")
        Me.t_discount.Text = Format(CDec(Me.t_discount.Text), "0,0.00")
        ' Runs after both totals have been formatted as "0,0.00".
        CalDiscount()

    End Sub
    Public Sub RerunIndexNone()
        Dim i As Integer
        For i = 0 To Me.DataGrid_none.Rows.Count - 1
            ' Renumbers DataGrid_none from 1 so the numbers stay continuous after rows are added
            ' or removed.
            Me.DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Linear search that returns the index of the first grid row whose column value equals ordid,
    ''' or -1 when there is none.
    ''' </summary>
    Public Function CheckIndex(ByVal objgrid As DataGridView, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim i As Integer
        For i = 0 To objgrid.Rows.Count - 1
            If objgrid.Rows(i).Cells(col).Value = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Same search over a DataTable's rows, returning -1 when there is no match.
    ''' </summary>
    Public Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim i As Integer
        For i = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i).Item(col) = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' "Remove" moves the whole line from tb_l to tb_r. "Spilt" copies it to tb_r with
    ''' r_QTY/r_Price and leaves l_QTY/l_Price in tb_l. "Add" overwrites both sides where tb_r
    ''' already holds the ordid. Any other Type updates the tb_r line and deletes the tb_l line.
    ''' Quantities and prices are stored as given; splitting qty 3 price 300 as 1 and 2 needs the
    ''' caller to pass 100 and 200.
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        Dim i As Integer
        For i = 0 To tb_l.Rows.Count - 1
            Dim j, k As Integer
            If tb_l.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim odr As DataRow = tb_l.Rows(i)
                    Dim newodr As DataRow = tb_r.NewRow
                    ' Copies by position, relying on tb_r having tb_l's column order from
                    ' CreateTableTempOrder.
                    For j = 0 To tb_l.Columns.Count - 1
                        newodr.Item(j) = odr.Item(j)
                    Next
                    tb_r.Rows.Add(newodr)
                    tb_l.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim odr1 As DataRow = tb_l.Rows(i)
                    Dim newodr2 As DataRow = tb_r.NewRow
                    For j = 0 To tb_l.Columns.Count - 1
                        newodr2.Item(j) = odr1.Item(j)
                    Next
                    tb_r.Rows.Add(newodr2)
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordqty") = r_QTY
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordprice") = r_Price
                    tb_l.Rows(i).Item("ordqty") = l_QTY
                    tb_l.Rows(i).Item("ordprice") = l_Price
                ElseIf Type = "Add" Then
                    For k = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(k).Item("ordid") = ordid Then
                            tb_r.Rows(k).Item("ordqty") = r_QTY
                            tb_r.Rows(k).Item("ordprice") = r_Price
                            tb_l.Rows(i).Item("ordqty") = l_QTY
                            tb_l.Rows(i).Item("ordprice") = l_Price
                        End If
                    Next
                Else
                    For k = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(k).Item("ordid") = ordid Then
                            tb_r.Rows(k).Item("ordqty") = r_QTY
                            tb_r.Rows(k).Item("ordprice") = r_Price
                            tb_l.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                ' Only the first tb_l row with this ordid is handled. Leaving here also stops the
                ' loop from reading the index of a row that was just removed.
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of RemoveFrom_L, moving lines from tb_r back to tb_l. In "Spilt", the copy placed in
    ''' tb_l gets l_QTY/l_Price and the tb_r line keeps r_QTY/r_Price.
    ''' </summary>
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        Dim i As Integer
        For i = 0 To tb_r.Rows.Count - 1
            Dim j, k As Integer
            If tb_r.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim odr As DataRow = tb_r.Rows(i)
                    Dim newodr As DataRow = tb_l.NewRow
                    For j = 0 To tb_r.Columns.Count - 1
                        newodr.Item(j) = odr.Item(j)
                    Next
                    tb_l.Rows.Add(newodr)
                    tb_r.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim odr1 As DataRow = tb_r.Rows(i)
                    Dim newodr2 As DataRow = tb_l.NewRow
                    For j = 0 To tb_r.Columns.Count - 1
                        newodr2.Item(j) = odr1.Item(j)
                    Next
                    tb_l.Rows.Add(newodr2)
                    ' The copied line is the last row just added to tb_l, so it is addressed as
                    ' Count - 1.
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordqty") = l_QTY
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordprice") = l_Price
                    tb_r.Rows(i).Item("ordqty") = r_QTY
                    tb_r.Rows(i).Item("ordprice") = r_Price
                ElseIf Type = "Add" Then
                    For k = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(k).Item("ordid") = ordid Then
                            tb_l.Rows(k).Item("ordqty") = l_QTY
                            tb_l.Rows(k).Item("ordprice") = l_Price
                            tb_r.Rows(i).Item("ordqty") = r_QTY
                            tb_r.Rows(i).Item("ordprice") = r_Price
                        End If
                    Next
                Else
                    ' The final branch merges back: it overwrites the matching tb_l line's
                    ' quantity and price, then deletes the tb_r line.
                    For k = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(k).Item("ordid") = ordid Then
                            tb_l.Rows(k).Item("ordqty") = l_QTY
                            tb_l.Rows(k).Item("ordprice") = l_Price
                            tb_r.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                ' Only the first tb_r row with this ordid is handled.
                Exit Sub
            End If
        Next
    End Sub
End Class
