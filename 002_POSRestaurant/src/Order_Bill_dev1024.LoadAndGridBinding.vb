' Builds the bill-printing view for the current table and lot: it loads the order lines, shows
' them one page at a time in DataGrid_bill and totals them. Load calls LoadData, which queries the
' orders into tb_l and then has CreateTableTempOrder give tb_ord_tmp and tb_r the same columns.
' BindBill then picks a row window (min_ord to max_ord), GetDataOrder copies that slice into
' tb_ord_tmp, and BindBillGrid shows it and calls SumAmount. These methods share form-level state
' (tbname, lot, tb_l, tb_ord_tmp, min_ord, max_ord, page_ord), so LoadData must run before any
' BindBill call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Order_Bill_dev1024
    Inherits System.Windows.Forms.Form

#Region "event"
    Dim EngClass As New EngClass
    Private Sub Order_Bill_dev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' EngClass.CheckLang_Order_Bill_dev1024 runs only when ShareValue.POS_language is exactly
        ' "English".
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_Bill_dev1024()
        End If

        DataGrid_none.Rows.Clear()

        t_disper.Text = "0"
        t_discash.Text = "0.00"
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        flag_free = "N"
        Me.Text = "พิมพ์บิล"
        Button4.Text = "บิลฟรี"
        ' These enables are only a starting state; the role check at the end of Load may disable
        ' the two discount boxes again.
        t_disper.Enabled = True
        Button1.Enabled = True
        t_discash.Enabled = True
        Button2.Enabled = True
        t_table.Text = Order_dev.tb_name
        finddiscount(Order_dev.memid)
        page_ord = 0
        ' LoadData must come before BindBill, which reads tb_l and copies rows into tb_ord_tmp,
        ' both of which LoadData rebuilds.
        Call LoadData()
        t_total.Text = "0"
        t_net.Text = "0"
        ' Passing 0 makes BindBill open the last page, not the first. With 25 rows and 10 per page
        ' it gets page 3 and shows rows 20–24.
        BindBill("Load", 0)

        ' Without the "give discount" role, the percent and cash discount boxes stay read-only.
        If ShareValue.CheckRole("give discount", False) = False Then
            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If
        FlagClose = False
    End Sub

    Public Sub BindBillGrid(ByVal tb As DataTable)
        Dim i As Integer = 0
        ' Numbering starts at min_ord + 1, so the row numbers run on across pages (the second page
        ' of 10 starts at 11).
        Dim idx As Integer = min_ord + 1
        DataGrid_bill.Rows.Clear()
        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                DataGrid_bill.Rows.Add()
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = idx
                idx = idx + 1
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i)("ordid")
                ' A line from another table or lot gets its origin appended. For an item from
                ' table B2 lot 1 it reads "name < B2_1", and for lot 0 it reads "name < B2".
                If tb.Rows(i)("ordtableno") <> tbname OrElse tb.Rows(i)("ordlot") <> lot Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp") & " < " & tb.Rows(i)("ordtableno") & IIf(tb.Rows(i)("ordlot") = 0, "", "_" & tb.Rows(i)("ordlot"))
                ElseIf tb.Rows(i)("ordtableno") = tbname AndAlso tb.Rows(i)("ordlot") = lot Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp")
                ElseIf tb.Rows(i)("ordtableno") = tb.Rows(i)("ordbillto") AndAlso tb.Rows(i)("ordlot") = tb.Rows(i)("ordbillto_lotid") Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp")
                Else
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp") & " < " & tb.Rows(i)("ordtableno") & IIf(tb.Rows(i)("ordlot") = 0, "", "_" & tb.Rows(i)("ordlot"))
                End If

                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordqty_l").Value = tb.Rows(i)("ordqty")
                ' A null or empty price is shown as 0.0.
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordprice_l").Value = IIf(ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "", 0.0, ObjGen.CheckNull(tb.Rows(i)("ordprice"), ""))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordstat_l").Value = tb.Rows(i)("ordstat")
                ' A blank or null fdiscount is shown as "Y".
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i)("fodsusales"), "")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i)("ordfood")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i)("fodprom")
            Next
        End If

        ' The totals come from all of tb_l, not just the rows on this page.
        Call SumAmount()
    End Sub

    Public Sub LoadData()
        Dim StrSql_s As String = ""
        Dim StrSql_t As String = ""
        Dim where_str As String = ""
        Dim cur_page As Integer
        Dim tb_pack As New DataTable
        ' Finds the child tables billed together under this table and lot (status A or H), leaving
        ' out the table itself. Quotes in tbname are doubled.
        StrSql_s = "select tableno_child,tablelot_child,id from IncludeBill where  tableno_parent='" & Replace(tbname, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & Replace(tbname, "'", "''") & "' or tablelot_child <> " & lot & ")"
        tb_pack = ObjAcc.GetDataTable(StrSql_s, "")
        If tb_pack.Rows.Count > 0 Then
            For cur_page = 0 To tb_pack.Rows.Count - 1
                ' Builds the key list for the IN clause. The first key is the table itself
                ' (tbname, with "_lot" when lot is not 0). Each child key is its IncludeBill id
                ' followed by its table and lot. For A1 lot 0 with child id 7, table B2, lot 1,
                ' the list is 'A1','7B2_1'.
                If cur_page = 0 Then where_str = "'" & IIf(lot = 0, Replace(tbname, "'", "''"), Replace(tbname, "'", "''") & "_" & lot) & "','" & tb_pack.Rows(cur_page)("id") & IIf(tb_pack.Rows(cur_page)("tablelot_child") = 0, tb_pack.Rows(cur_page)("tableno_child"), tb_pack.Rows(cur_page)("tableno_child") & "_" & tb_pack.Rows(cur_page)("tablelot_child")) & "'" Else where_str = where_str & ",'" & tb_pack.Rows(cur_page)("id") & IIf(tb_pack.Rows(cur_page)("tablelot_child") = 0, tb_pack.Rows(cur_page)("tableno_child"), tb_pack.Rows(cur_page)("tableno_child") & "_" & tb_pack.Rows(cur_page)("tablelot_child")) & "'"
            Next
        Else
            where_str = "'" & IIf(lot = 0, Replace(tbname, "'", "''"), Replace(tbname, "'", "''") & "_" & lot) & "'"
        End If
        ' The WHERE side builds the same key: the packbill_id prefix (empty when it is 0) plus
        ' ordbillto, with "_lotid" added when the lot id is not 0. It keeps only the two listed
        ' order states and leaves out one food group by its description. Sorting by ordid keeps
        ' the page slices stable.
        StrSql_t = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto,  ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table  FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid) " & _
                "left JOIN  ( select * from IncludeBill where status in ('A','H'))  E  ON   (a.ordbillto_lotid =E.tablelot_child) AND (a.ordbillto = E.tableno_child) and  a.packbill_id = e.id   where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end +" & _
                "CASE WHEN a.ordbillto_lotid = 0 THEN a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" & where_str & ")  and a.ordstat in ('ครัว','ส่ง') and  c.grpdesc <> 'น้ำจิ้ม' order by a.ordid"
        tb_l = ObjAcc.GetDataTable(StrSql_t, "")

        ' tb_ord_tmp and tb_r are rebuilt to match tb_l's columns after every reload.
        Call CreateTableTempOrder()
    End Sub

    Public Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim tmp_size As Integer
        Dim tmp_page As Integer
        ' A page number of 0 means the last page: Ceiling(rows / BillPerPage). With no rows this
        ' stays 0, and the lower branch falls back to page 1.
        If cur_page = 0 Then cur_page = Math.Ceiling(tb_l.Rows.Count / ShareValue.BillPerPage)
        ' -1 means a move relative to the current window, chosen by Type ("Load", "Next" or
        ' "Back").
        If cur_page = -1 Then

            '-------------Load-----------------------------------------------------------
            If Type = "Load" Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)

                '-------------Next-----------------------------------------------------------
            ElseIf Type = "Next" And max_ord < tb_l.Rows.Count - 1 Then
                min_ord = max_ord + 1
                max_ord = min_ord + ShareValue.BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
                '-------------Back-----------------------------------------------------------
            ElseIf Type = "Back" And min_ord > 0 Then
                min_ord = min_ord - ShareValue.BillPerPage
                max_ord = min_ord + ShareValue.BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord >= tb_l.Rows.Count - 1 Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
                page_ord = 0
            Else
                ' "Back" on the first page ends here. When tb_l has rows, neither branch below
                ' runs, so the grid and page label keep their current content.
                tb_ord_tmp.Rows.Clear()
            End If
            If tb_ord_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    ' page_ord is a running counter: Load and Next add one, and Back subtracts
                    ' one.
                    page_ord = page_ord + 1
                    Call BindBillGrid(tb_ord_tmp)
                Else
                    page_ord = page_ord - 1
                    Call BindBillGrid(tb_ord_tmp)
                End If
                Button18.Text = page_ord
            ElseIf tb_l.Rows.Count <= 0 Then
                Call BindBillGrid(tb_ord_tmp)
                Button18.Text = ""
            End If

        Else
            tmp_size = ShareValue.BillPerPage
            tmp_page = 2
            ' Page 1, or a list that fits on one page, always uses the first window.
            If cur_page = 1 Or tb_l.Rows.Count <= ShareValue.BillPerPage Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                cur_page = 1
            Else
                ' Moves forward one page per loop until it reaches the requested page or no full
                ' page is left. For 35 rows, 10 per page and page 4, tmp_size goes 10, 20, 30, so
                ' the window starts at row 30 and GetDataOrder stops it at row 34.
                While tmp_size + ShareValue.BillPerPage <= tb_l.Rows.Count - 1
                    If tmp_page = cur_page Then
                        Exit While
                    End If
                    tmp_page = tmp_page + 1
                    tmp_size = tmp_size + ShareValue.BillPerPage
                End While
                min_ord = tmp_size
                max_ord = tmp_size + ShareValue.BillPerPage
            End If
            Call GetDataOrder(min_ord, max_ord)

            If tb_ord_tmp.Rows.Count > 0 Then
                Call BindBillGrid(tb_ord_tmp)
                page_ord = cur_page
                Button18.Text = page_ord
            ElseIf tb_l.Rows.Count <= 0 Then
                Call BindBillGrid(tb_ord_tmp)
                page_ord = 0
                Button18.Text = page_ord
            End If
        End If
    End Sub

    Public Sub CreateTableTempOrder()
        Dim i As Integer
        Dim tbcol As DataColumn
        Dim tbcol_t As DataColumn
        Dim tbcol_r As DataColumn
        ' Both tables copy tb_l's column names, types and order, so GetDataOrder can copy values
        ' by position.
        tb_ord_tmp = New DataTable
        tb_r = New DataTable
        For i = 0 To tb_l.Columns.Count - 1

            tbcol = tb_l.Columns(i)
            tbcol_t = New DataColumn
            tbcol_r = New DataColumn

            tbcol_t.ColumnName = tbcol.ColumnName
            tbcol_t.DataType = tbcol.DataType
            tb_ord_tmp.Columns.Add(tbcol_t)

            tbcol_r.ColumnName = tbcol.ColumnName
            tbcol_r.DataType = tbcol.DataType
            tb_r.Columns.Add(tbcol_r)

        Next
    End Sub

    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_ord_tmp.Rows.Clear()
        Dim i As Integer
        Dim j As Integer
        Dim rowtemp As DataRow
        Dim rownew As DataRow
        ' A negative start, such as Back from a short first window, resets both the argument and
        ' the shared window to the first page.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.BillPerPage - 1
        End If
        ' The end index is clamped to the last row. With an empty tb_l it becomes -1, the loop
        ' does not run, and tb_ord_tmp stays empty.
        If max > tb_l.Rows.Count - 1 Then max = tb_l.Rows.Count - 1
        For i = min To max
            rowtemp = tb_l.Rows(i)
            rownew = tb_ord_tmp.NewRow
            For j = 0 To tb_l.Columns.Count - 1
                rownew.Item(j) = rowtemp.Item(j)
            Next
            tb_ord_tmp.Rows.Add(rownew)
        Next
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Back button: goes back one page from the current window.
        BindBill("Back", -1)
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Next button: goes forward one page and wraps to the first page after the last.
        BindBill("Next", -1)
    End Sub
    Public Sub SumAmount()
        Dim i As Integer = 0
        t_total.Text = "0"
        t_discount.Text = "0"
        For i = 0 To tb_l.Rows.Count - 1
            ' The text boxes are used as running totals, so each row's price is read as Decimal,
            ' and a null price counts as 0.
            Dim price As Decimal = CDec(IIf(IsDBNull(tb_l.Rows(i)("ordprice")), 0D, tb_l.Rows(i)("ordprice")))
            t_total.Text = CDec(t_total.Text) + price

            ' Only rows whose fdiscount is exactly "Y" add to the discountable amount. Unlike
            ' BindBillGrid, a blank fdiscount is not counted here.
            If ObjGen.CheckNull(tb_l.Rows(i)("fdiscount"), "") = "Y" Then
                t_discount.Text = CDec(t_discount.Text) + price
            End If
        Next
        ' Formats with thousands separators and two decimals, so 1234.5 becomes "1,234.50".
        ' TextBox3 gets the same total.
        t_total.Text = Format((CDec(t_total.Text)), "0,0.00")
        TextBox3.Text = Format((CDec(t_total.Text)), "0,0.00")
        t_discount.Text = Format((CDec(t_discount.Text)), "0,0.00")

        Call CalDiscount()
    End Sub

    Public Sub RerunIndexNone()
        Dim i As Integer = 0
        For i = 0 To DataGrid_none.Rows.Count - 1
            ' Renumbers the Index_r column from 1 in grid order, for example after rows are
            ' removed from DataGrid_none.
            DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Linear search that returns the index of the first grid row whose cell in col equals ordid,
    ''' or -1 when none does.
    ''' </summary>
    Public Function CheckIndex(ByVal objgrid As DataGridView, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim i As Integer = 0
        For i = 0 To objgrid.Rows.Count - 1
            If objgrid.Rows(i).Cells(col).Value = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The same search over DataTable rows: it returns the first matching row index, or -1.
    ''' </summary>
    Public Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim i As Integer = 0
        For i = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i).Item(col) = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
#End Region
End Class
