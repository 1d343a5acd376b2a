' Loads the orders billed to the current table and lot, plus those of tables merged into it
' through IncludeBill, and shows them page by page in the bill grid. On load the form resets its
' discount fields and runs LoadData to fill tb_l and build the empty page tables; BindBill then
' opens the last page. BindBill picks a row window in the shared min_ord and max_ord, GetDataOrder
' copies that window of tb_l into tb_ord_tmp, and BindBillGrid shows it and calls SumAmount, which
' totals all of tb_l rather than only the visible page. The Back and Next buttons move the window
' by calling BindBill with page -1.
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class Order_Bill_dev800
    Inherits System.Windows.Forms.Form

    Dim EngClass As New EngClass
    Private Sub Order_Bill_dev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_Bill_dev800()
        End If
        ' clear row index_r
        DataGrid_none.Rows.Clear()

        t_disper.Text = "0"
        t_discash.Text = "0.00"
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        flag_free = "N"

        Me.Text = "พิมพ์บิล"
        Button4.Text = "บิลฟรี"
        ' These four controls are enabled unconditionally here; the role check below decides the
        ' two discount boxes again, while Button1 and Button2 stay enabled.
        t_disper.Enabled = True
        Button1.Enabled = True
        t_discash.Enabled = True
        Button2.Enabled = True

        t_table.Text = Order_dev.tb_name
        finddiscount(Order_dev.memid)

        page_ord = 0

        ' LoadData must run before BindBill, because BindBill and SumAmount read tb_l and
        ' GetDataOrder writes into the tables that LoadData creates.
        LoadData()

        t_total.Text = "0"
        t_net.Text = "0"

        ' Page 0 makes BindBill compute the page count and open the last page, e.g. 23 orders at
        ' 10 per page opens page 3.
        BindBill("Load", 0)

        ' Without the "give discount" role the percent and cash discount boxes are locked,
        ' overriding the enabling done above.
        If ShareValue.CheckRole("give discount", False) = False Then
            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If

        FlagClose = False
    End Sub

    Sub BindBillGrid(ByVal tb As DataTable)
        Dim sid As Integer

        ' Numbering starts one past min_ord so row numbers continue across pages, e.g. a page
        ' whose window starts at row 20 is numbered from 21.
        sid = min_ord + 1

        DataGrid_bill.Rows.Clear()

        If tb.Rows.Count > 0 Then
            For i As Integer = 0 To tb.Rows.Count - 1
                DataGrid_bill.Rows.Add()
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = sid
                sid += 1
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i).Item("ordid")

                ' Orders from another table or lot get their origin appended, e.g. an item from
                ' table 5 lot 2 shows as "name < 5_2"; lot 0 adds no suffix.
                If (tb.Rows(i).Item("ordtableno") <> tbname) OrElse (tb.Rows(i).Item("ordlot") <> lot) Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & _
                                        IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))

                ElseIf tb.Rows(i).Item("ordtableno") = tbname AndAlso tb.Rows(i).Item("ordlot") = lot Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                ElseIf tb.Rows(i).Item("ordtableno") = tb.Rows(i).Item("ordbillto") AndAlso tb.Rows(i).Item("ordlot") = tb.Rows(i).Item("ordbillto_lotid") Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp")
                Else
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i).Item("ordfnamesp") & " < " & tb.Rows(i).Item("ordtableno") & _
                                        IIf(tb.Rows(i).Item("ordlot") = 0, "", "_" & tb.Rows(i).Item("ordlot"))
                End If
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordqty_l").Value = tb.Rows(i).Item("ordqty")
                ' A null or empty price is shown as 0.
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordprice_l").Value = IIf(ObjGen.CheckNull(tb.Rows(i).Item("ordprice"), "") = "", 0.0, ObjGen.CheckNull(tb.Rows(i).Item("ordprice"), ""))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordstat_l").Value = tb.Rows(i).Item("ordstat")
                ' A blank fdiscount is displayed as "Y".
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i).Item("fdiscount"), "")))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i).Item("fodsusales"), "")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i).Item("ordfood")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i).Item("fodprom")
            Next
        End If

        SumAmount()
    End Sub

    Sub LoadData()
        Dim str, prti, str_in As String
        Dim tb_in As New DataTable
        ' Single quotes are doubled because the table name is concatenated straight into the SQL
        ' text below.
        Dim tbname_q As String = Replace(tbname, "'", "''")
        str = ""
        str_in = ""
        prti = ""

        ' Finds the active or held child bills merged into this table and lot, leaving out a row
        ' that points back to the table itself.
        str = "select tableno_child,tablelot_child,id from IncludeBill where  tableno_parent='" & tbname_q & "' and tablelot_parent = " & lot & " and status in ('A','H')" & _
       " and (tableno_child <> '" & tbname_q & "' or tablelot_child <> " & lot & ")"
        tb_in = ObjAcc.GetDataTable(str, "")

        If tb_in.Rows.Count > 0 Then
            For i = 0 To tb_in.Rows.Count - 1
                ' A child key is the IncludeBill id followed by the child table, plus "_lot" when
                ' the lot is non-zero, e.g. id 7, table B3, lot 1 gives "7B3_1"; it matches the
                ' packbill_id prefix built in the WHERE clause below.
                Dim child_q As String = Replace(CStr(tb_in.Rows(i).Item("id") & IIf(tb_in.Rows(i).Item("tablelot_child") = 0, tb_in.Rows(i).Item("tableno_child"), tb_in.Rows(i).Item("tableno_child") & "_" & tb_in.Rows(i).Item("tablelot_child"))), "'", "''")
                If i = 0 Then
                    ' The table's own key goes first and has no id prefix, so it matches its own
                    ' orders whose packbill_id is 0.
                    str_in = "'" & IIf(lot = 0, tbname_q, tbname_q & "_" & lot) & "','" & child_q & "'"
                Else
                    str_in = str_in & ",'" & child_q & "'"
                End If
            Next
        Else
            str_in = "'" & IIf(lot = 0, tbname_q, tbname_q & "_" & lot) & "'"
        End If

        ' Each order's bill key is rebuilt in SQL as the optional packbill_id prefix plus
        ' ordbillto and lot, then tested against the IN list; only the two listed order statuses
        ' are kept, one food group is excluded, and rows are ordered by ordid so page windows stay
        ' stable.
        prti = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto,  ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, " & _
             "CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , " & _
               "CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table  " & _
                  "FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid)" & _
                   " left JOIN  ( select * from IncludeBill where status in ('A','H'))  E  ON   (a.ordbillto_lotid =E.tablelot_child) AND (a.ordbillto = E.tableno_child)" & _
                   " and  a.packbill_id = e.id   where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end +" & _
                   "CASE WHEN a.ordbillto_lotid = 0 THEN a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" & str_in & ") " & _
                   " and a.ordstat in ('ครัว','ส่ง') and  c.grpdesc <> 'น้ำจิ้ม' order by a.ordid"
        tb_l = ObjAcc.GetDataTable(prti, "")

        ' The page tables copy tb_l's column layout, so they must be rebuilt after every reload of
        ' tb_l.
        CreateTableTempOrder()
    End Sub

    Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        Dim start_rec, cur_rec As Integer

        If cur_page = 0 Then
            cur_page = Math.Ceiling(tb_l.Rows.Count / ShareValue.BillPerPage)
        End If

        ' -1 means navigation from the Back and Next buttons, which moves relative to the current
        ' window.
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
                tb_ord_tmp.Rows.Clear()
            End If

            If tb_ord_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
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
            End If


        Else
            ' Walks forward one page at a time from the second page until it reaches cur_page or
            ' no full page follows.
            start_rec = ShareValue.BillPerPage
            cur_rec = 2
            If cur_page = 1 Or tb_l.Rows.Count <= ShareValue.BillPerPage Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                cur_page = 1
                GetDataOrder(min_ord, max_ord)
            Else
                ' Trace with 23 rows and 10 per page, cur_page 3: 10+10 <= 22 so the walk moves to
                ' start 20, then 30 > 22 stops it, giving min 20 and max 30, which GetDataOrder
                ' clamps to 22.
                While (start_rec + ShareValue.BillPerPage <= tb_l.Rows.Count - 1)
                    If cur_rec = cur_page Then
                        Exit While
                    End If
                    cur_rec += 1
                    start_rec += ShareValue.BillPerPage
                End While

                min_ord = start_rec
                max_ord = start_rec + ShareValue.BillPerPage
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

    Sub CreateTableTempOrder()
        Dim dcSource, dcTarget1, dcTarget2 As DataColumn

        ' Both tables get only column names and types, no rows; GetDataOrder fills tb_ord_tmp by
        ' column position, so the layouts must match tb_l.
        tb_ord_tmp = New DataTable
        tb_r = New DataTable

        For j As Integer = 0 To tb_l.Columns.Count - 1
            dcSource = tb_l.Columns(j)
            dcTarget1 = New DataColumn()
            dcTarget2 = New DataColumn()
            dcTarget1.ColumnName = dcSource.ColumnName
            dcTarget1.DataType = dcSource.DataType
            tb_ord_tmp.Columns.Add(dcTarget1)

            dcTarget2.ColumnName = dcSource.ColumnName
            dcTarget2.DataType = dcSource.DataType
            tb_r.Columns.Add(dcTarget2)
        Next
    End Sub

    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        Dim drNew As DataRow
        Dim drSource As DataRow

        tb_ord_tmp.Rows.Clear()

        ' A negative start also resets the shared window to the first page.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.BillPerPage - 1
        End If
        ' Only the local bound is clamped to the last row; max_ord keeps the value the caller set.
        If max > tb_l.Rows.Count - 1 Then
            max = tb_l.Rows.Count - 1
        End If
        For i As Integer = min To max
            drSource = tb_l.Rows(i)
            drNew = tb_ord_tmp.NewRow
            For j As Integer = 0 To tb_l.Columns.Count - 1
                drNew(j) = drSource(j)
            Next
            tb_ord_tmp.Rows.Add(drNew)
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindBill("Back", -1)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindBill("Next", -1)
    End Sub

    Sub SumAmount()
        Dim i As Integer

        t_total.Text = "0"
        t_discount.Text = "0"

        For i = 0 To tb_l.Rows.Count - 1
            ' Null prices count as 0; ordprice is added as it is, not multiplied by ordqty.
            Dim price As Decimal = CDec(IIf(IsDBNull(tb_l.Rows(i).Item("ordprice")), 0D, tb_l.Rows(i).Item("ordprice")))
            t_total.Text = CDec(t_total.Text) + price
            ' Only rows whose fdiscount is exactly "Y" add to the discountable amount.
            If ObjGen.CheckNull(tb_l.Rows(i).Item("fdiscount"), "") = "Y" Then t_discount.Text = CDec(t_discount.Text) + price
        Next
        ' Round-trips through CDec and formats with grouping, e.g. 1234.5 becomes "1,234.50".
        t_total.Text = Format(CDec(t_total.Text), "0,0.00")
        TextBox3.Text = Format(CDec(t_total.Text), "0,0.00")
        t_discount.Text = Format(CDec(t_discount.Text), "0,0.00")
        ' CalDiscount runs after t_total and t_discount hold their formatted values.
        CalDiscount()

    End Sub

    ''' <summary>
    ''' Renumbers the Index_r column from 1 in the current row order.
    ''' </summary>
    Sub RerunIndexNone()
        For i As Integer = 0 To DataGrid_none.Rows.Count - 1
            DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Linear search returning the first row whose column equals ordid, or -1 when none matches or
    ''' the grid is empty.
    ''' </summary>
    Function CheckIndex(ByVal objgrid As DataGridView, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim found As Integer = -1
        For i As Integer = 0 To objgrid.Rows.Count - 1
            If objgrid.Rows(i).Cells(col).Value = ordid Then
                found = i
                Exit For
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' Same search over a DataTable's rows, with -1 when not found.
    ''' </summary>
    Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        Dim found As Integer = -1
        For i As Integer = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i).Item(col) = ordid Then
                found = i
                Exit For
            End If
        Next
        Return found
    End Function
End Class
