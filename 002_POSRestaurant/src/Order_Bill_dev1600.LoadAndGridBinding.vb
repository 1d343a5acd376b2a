' Loads a table's ordered items, plus items merged in from other tables through active IncludeBill
' links, into tb_l, and shows them one page at a time in DataGrid_bill. The form load resets the
' discount and free-bill fields and calls LoadData. LoadData fills tb_l, then CreateTableTempOrder
' gives tb_ord_tmp and tb_r the same columns. BindBill picks a page window (min_ord, max_ord),
' GetDataOrder copies those rows into tb_ord_tmp, and BindBillGrid shows them. SumAmount totals
' all of tb_l, not just the visible page. LoadData must run before BindBill, because BindBill and
' GetDataOrder read tb_l and write into tb_ord_tmp.
Partial Public Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    Dim EngClass As New EngClass
    ''' <summary>
    ''' Resets the bill state before loading. The discount fields are first enabled, then disabled
    ''' again if CheckRole refuses "give discount". BindBill is called with page 0, which opens on
    ''' the last page of orders.
    ''' </summary>
    Private Sub Order_Bill_dev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_Order_Bill_dev1600()
        End If
        DataGrid_none.Rows.Clear()
        t_disper.Text = "0"
        t_discash.Text = "0.00"
        TextBox1.Text = "0"
        TextBox2.Text = "0"

        flag_free = "N"
        Me.Text = "พิมพ์บิล"
        Button4.Text = "บิลฟรี"
        t_disper.Enabled = True
        Button1.Enabled = True
        t_discash.Enabled = True
        Button2.Enabled = True

        t_table.Text = Order_dev.tb_name
        finddiscount(Order_dev.memid)
        page_ord = 0
        Call LoadData()

        t_total.Text = "0"
        t_net.Text = "0"
        Call BindBill("Load", 0)
        If CheckRole("give discount", False) = False Then
            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If
        FlagClose = False

    End Sub

    ''' <summary>
    ''' Fills DataGrid_bill from one page of rows. Numbering starts at min_ord + 1, so the second
    ''' page of 10 rows is numbered 11 to 20. Ends with SumAmount, which totals the whole of tb_l.
    ''' </summary>
    Public Sub BindBillGrid(ByVal tb As DataTable)
        Dim i, j As Integer
        j = min_ord + 1
        DataGrid_bill.Rows.Clear()
        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                DataGrid_bill.Rows.Add()
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = j
                j += 1
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i)("ordid")
                ' A row whose table or lot differs from this bill's tbname/lot is labelled with
                ' its source, e.g. "item < A5_2". For lot 0 it is just "item < A5".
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
                ' A blank fdiscount is shown as "Y" in the grid. SumAmount, however, only counts
                ' rows whose stored fdiscount is exactly "Y".
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i)("fodsusales"), "")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i)("ordfood")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i)("fodprom")
            Next
        End If
        Call SumAmount()
    End Sub

    ''' <summary>
    ''' Builds an IN list of bill keys and loads every matching order into tb_l. The own table's key
    ''' is tbname, or tbname_lot when lot is not 0. Each linked child adds its IncludeBill id joined
    ''' directly to its table key, e.g. id 7 with child A5 lot 2 gives '7A5_2'.
    ''' </summary>
    Public Sub LoadData()

        'Get Data From ordtrance
        Dim sql_tmp, dat_tmp, sql As String
        sql_tmp = ""
        dat_tmp = ""

        ' Finds the child tables linked to this table and lot with status A or H. The table itself
        ' is excluded. Single quotes in tbname are doubled so the name stays inside its SQL string
        ' literal.
        Dim sql2 As String = "select tableno_child,tablelot_child,id from IncludeBill where " & _
                            " tableno_parent='" & Replace(tbname, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & Replace(tbname, "'", "''") & "' or tablelot_child <> " & lot & ")"
        Dim tb_cutbill As New DataTable
        tb_cutbill = ObjAcc.GetDataTable(sql2, "")
        If tb_cutbill.Rows.Count > 0 Then
            For i As Integer = 0 To tb_cutbill.Rows.Count - 1
                If i = 0 Then
                    sql_tmp = "'" & IIf(lot = 0, Replace(tbname, "'", "''"), Replace(tbname, "'", "''") & "_" & lot) & "','" & tb_cutbill.Rows(i)("id") & _
                                    IIf(tb_cutbill.Rows(i)("tablelot_child") = 0, tb_cutbill.Rows(i)("tableno_child"), tb_cutbill.Rows(i)("tableno_child") & "_" & tb_cutbill.Rows(i)("tablelot_child")) & "'"
                Else
                    sql_tmp &= ",'" & tb_cutbill.Rows(i)("id") & _
                                IIf(tb_cutbill.Rows(i)("tablelot_child") = 0, tb_cutbill.Rows(i)("tableno_child"), tb_cutbill.Rows(i)("tableno_child") & "_" & tb_cutbill.Rows(i)("tablelot_child")) & "'"
                End If
            Next
        Else
            sql_tmp = "'" & IIf(lot = 0, Replace(tbname, "'", "''"), Replace(tbname, "'", "''") & "_" & lot) & "'"
        End If
        ' The WHERE key rebuilds the same format from each order: packbill_id as text (empty when
        ' it is 0) followed by ordbillto, plus "_" and the lot when the lot is not 0. So orders
        ' billed directly to this table match the bare table key. Rows are limited to two order
        ' statuses, exclude one food group by its description, and are sorted by ordid.
        sql = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto,  ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table " & _
                " FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid) left JOIN " & _
                " ( select * from IncludeBill where status in ('A','H'))  E  ON   (a.ordbillto_lotid =E.tablelot_child) AND (a.ordbillto = E.tableno_child) and  a.packbill_id = e.id " & _
                "  where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end +CASE WHEN a.ordbillto_lotid = 0 THEN a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" & sql_tmp & ") " & _
                " and a.ordstat in ('ครัว','ส่ง') and  c.grpdesc <> 'น้ำจิ้ม' order by a.ordid"
        tb_l = ObjAcc.GetDataTable(sql, "")
        ' Recreates tb_ord_tmp and tb_r with tb_l's columns, which discards any rows they held.
        Call CreateTableTempOrder()
    End Sub

    ''' <summary>
    ''' Type is "Load", "Next" or "Back". cur_page -1 means step relative to the current window. Any
    ''' other value jumps to that page, and 0 is first turned into the last page.
    ''' </summary>
    Public Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        If cur_page = 0 Then
            ' The last page is the row count divided by BillPerPage, rounded up. For example, 25
            ' rows at 10 per page give page 3. With no rows this stays 0 and falls into the jump
            ' branch below.
            cur_page = CInt(Math.Ceiling(tb_l.Rows.Count / BillPerPage))
        End If
        If cur_page = -1 Then
            If Type = "Load" Then
                min_ord = 0
                max_ord = BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord < tb_l.Rows.Count - 1 Then
                min_ord = max_ord + 1
                max_ord = min_ord + BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Back" And min_ord > 0 Then
                min_ord = min_ord - BillPerPage
                max_ord = min_ord + BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
            ElseIf Type = "Next" And max_ord >= tb_l.Rows.Count - 1 Then
                min_ord = 0
                max_ord = BillPerPage - 1
                Call GetDataOrder(min_ord, max_ord)
                page_ord = 0
            Else
                tb_ord_tmp.Rows.Clear()
            End If
            If tb_ord_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_ord += 1
                    Call BindBillGrid(tb_ord_tmp)
                Else
                    page_ord -= 1
                    Call BindBillGrid(tb_ord_tmp)
                End If
                Button18.Text = page_ord
            ElseIf tb_l.Rows.Count <= 0 Then
                Call BindBillGrid(tb_ord_tmp)
                Button18.Text = ""
            End If
        Else
            ' Walks forward page by page until it reaches cur_page or the next window would start
            ' past the last row. Trace with 25 rows, 10 per page, page 3: min starts at 10, the
            ' loop moves it to 20 and page to 3, then the test 30 <= 24 fails. The window becomes
            ' 20..30, and GetDataOrder trims it to 20..24.
            Dim min As Integer = BillPerPage
            Dim page As Integer = 2
            ' Page 1, or any table that fits on one page, uses rows 0..BillPerPage-1. With zero
            ' rows GetDataOrder copies nothing, and the branch below shows an empty grid with page
            ' 0.
            If cur_page = 1 Or tb_l.Rows.Count <= BillPerPage Then
                min_ord = 0
                max_ord = BillPerPage - 1
                cur_page = 1
                Call GetDataOrder(min_ord, max_ord)
            Else
                While min + BillPerPage <= tb_l.Rows.Count - 1

                    If page = cur_page Then
                        Exit While
                    End If
                    page += 1
                    min += BillPerPage
                End While
                min_ord = min
                max_ord = min + BillPerPage
                Call GetDataOrder(min_ord, max_ord)
            End If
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

    ''' <summary>
    ''' tb_r gets the same column names and types as tb_ord_tmp, but nothing in this file adds rows
    ''' to it.
    ''' </summary>
    Public Sub CreateTableTempOrder()
        tb_ord_tmp = New DataTable
        Dim col_l, col, col_r As DataColumn
        tb_r = New DataTable
        For i As Integer = 0 To tb_l.Columns.Count - 1
            col_l = tb_l.Columns(i)
            col = New DataColumn
            col_r = New DataColumn

            col.ColumnName = col_l.ColumnName
            col.DataType = col_l.DataType
            tb_ord_tmp.Columns.Add(col)

            col_r.ColumnName = col_l.ColumnName
            col_r.DataType = col_l.DataType
            tb_r.Columns.Add(col_r)
        Next
    End Sub

    ''' <summary>
    ''' Copies rows min..max of tb_l into tb_ord_tmp by column position, which relies on both tables
    ''' sharing the same column order. A negative min resets to the first page. A max past the end
    ''' is clamped to the last row, so an empty tb_l copies nothing.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_ord_tmp.Rows.Clear()
        Dim row_l, row As DataRow
        Dim i As Integer
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = BillPerPage - 1
        End If
        If max > tb_l.Rows.Count - 1 Then
            max = tb_l.Rows.Count - 1
        End If
        For k As Integer = min To max
            row_l = tb_l.Rows(k)
            row = tb_ord_tmp.NewRow
            For i = 0 To tb_l.Columns.Count - 1
                row(i) = row_l(i)
            Next
            tb_ord_tmp.Rows.Add(row)
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call BindBill("Back", -1)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Call BindBill("Next", -1)
    End Sub

    ''' <summary>
    ''' Recomputes t_total as the sum of all prices in tb_l and t_discount as the sum of prices
    ''' marked "Y". Null prices count as 0. Each value is formatted with thousands separators and
    ''' two decimals, e.g. 1234.5 becomes "1,234.50". TextBox3 mirrors the total, and CalDiscount
    ''' runs last so it sees the new values.
    ''' </summary>
    Public Sub SumAmount()
        Dim i As Integer
        t_total.Text = 0
        t_discount.Text = 0
        For i = 0 To tb_l.Rows.Count - 1
            Dim price As Decimal = CDec(IIf(IsDBNull(tb_l.Rows(i)("ordprice")), 0D, tb_l.Rows(i)("ordprice")))
            t_total.Text = CDec(t_total.Text) + price
            If ObjGen.CheckNull(tb_l.Rows(i)("fdiscount"), "") = "Y" Then
                t_discount.Text = CDec(t_discount.Text) + price
            End If
        Next
        t_total.Text = Format(CDec(t_total.Text), "0,0.00")
        TextBox3.Text = Format(CDec(t_total.Text), "0,0.00")
        t_discount.Text = Format(CDec(t_discount.Text), "0,0.00")
        Call CalDiscount()
    End Sub


    ''' <summary>
    ''' Renumbers the Index_r column 1, 2, 3 in current row order, for use after rows are added to
    ''' or removed from DataGrid_none.
    ''' </summary>
    Public Sub RerunIndexNone()
        For i As Integer = 0 To DataGrid_none.Rows.Count - 1
            DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Returns the first grid row whose cell in col equals ordid, or -1 when none does.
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
    ''' Returns the first table row index whose col value equals ordid, or -1 if none matches.
    ''' </summary>
    Public Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        For i As Integer = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i)(col) = ordid Then
                Return i
            End If
        Next
        Return -1
    End Function
End Class
