' Builds the bill-printing form's order list for the current table and lot, and shows it one page
' at a time. On load, LoadData queries every order billed to this table, or packed into it from
' child tables, into tb_l. CreateTableTempOrder then gives tb_ord_tmp and tb_r the same columns.
' BindBill picks a window of rows (min_ord..max_ord), GetDataOrder copies that window into
' tb_ord_tmp, and BindBillGrid draws it. SumAmount always totals all of tb_l, not only the visible
' page. The shared fields min_ord, max_ord and page_ord carry the paging position between the Back
' and Next clicks.
Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form

    Dim EngClass As New EngClass
    Private Sub Order_Bill_dev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English captions are applied first, so the Thai title and free-bill button text set
        ' a few lines below still override them.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_Bill_dev1()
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
        ' The discount lookup runs before LoadData, so it relies only on the member id from the
        ' order screen and not on any loaded rows.
        finddiscount(Order_dev.memid)

        page_ord = 0
        LoadData()
        t_total.Text = "0"
        t_net.Text = "0"

        ' Passing 0 makes BindBill compute the last page, so the bill opens on its most recent
        ' orders. BindBillGrid then recalculates the totals that were just zeroed.
        BindBill("Load", 0)

        ' The role check runs after the enable steps above, so it has the final say on whether
        ' discounts can be typed.
        If ShareValue.CheckRole("give discount", False) = False Then


            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If

        FlagClose = False

    End Sub

#Region "Bind Bill"

    Sub BindBillGrid(ByVal tb As DataTable)
        Dim i As Integer
        ' Row numbers start from the window's first row, so page 2 with 10 rows per page is
        ' numbered from 11 and not from 1.
        Dim index As Integer = min_ord + 1
        DataGrid_bill.Rows.Clear()
        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                DataGrid_bill.Rows.Add()
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("Index_l").Value = index
                index = index + 1

                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordid_l").Value = tb.Rows(i)("ordid")


                ' Items ordered at another table or lot are tagged with their source, for example
                ' "name < B2_1", or "name < B2" when the lot is 0.
                If tb.Rows(i)("ordtableno") <> tbname OrElse tb.Rows(i)("ordlot") <> lot Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp") & " < " & tb.Rows(i)("ordtableno") & IIf(tb.Rows(i)("ordlot") = 0, "", "_" & tb.Rows(i)("ordlot"))

                ElseIf tb.Rows(i)("ordtableno") = tbname AndAlso tb.Rows(i)("ordlot") = lot Then
                    DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp")
                Else
                    If tb.Rows(i)("ordtableno") = tb.Rows(i)("ordbillto") AndAlso tb.Rows(i)("ordlot") = tb.Rows(i)("ordbillto_lotid") Then
                        DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp")
                    Else
                        DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfnamesp_l").Value = tb.Rows(i)("ordfnamesp") & " < " & tb.Rows(i)("ordtableno") & IIf(tb.Rows(i)("ordlot") = 0, "", "_" & tb.Rows(i)("ordlot"))
                    End If

                End If


                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordqty_l").Value = tb.Rows(i)("ordqty")
                ' A missing price is shown as 0.0 rather than left blank.
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordprice_l").Value = IIf(ObjGen.CheckNull(tb.Rows(i)("ordprice"), "") = "", 0.0, ObjGen.CheckNull(tb.Rows(i)("ordprice"), ""))
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordstat_l").Value = tb.Rows(i)("ordstat")
                ' A blank discount flag is shown as "Y". SumAmount, however, counts only a stored
                ' "Y".
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fdiscount_l").Value = IIf(Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")) = "", "Y", Trim(ObjGen.CheckNull(tb.Rows(i)("fdiscount"), "")))

                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodsusales_l").Value = ObjGen.CheckNull(tb.Rows(i)("fodsusales"), "")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("ordfood_l").Value = tb.Rows(i)("ordfood")
                DataGrid_bill.Rows(DataGrid_bill.Rows.Count - 1).Cells("fodprom_l").Value = tb.Rows(i)("fodprom")

            Next
        End If

        ' The totals come from the whole of tb_l, so they are the same on every page.
        SumAmount()
    End Sub

    Sub LoadData()
        Dim str As String = ""
        Dim str_tb As String = ""
        Dim tb As DataTable = New DataTable()
        ' Single quotes in the table name are doubled before the name is put into the SQL text.
        Dim tbname_sql As String = Replace(tbname, "'", "''")
        ' Finds the active (A or H) child tables whose bills are packed into this table and lot,
        ' leaving out the table's own entry.
        str = "select tableno_child,tablelot_child,id from IncludeBill where " & _
            " tableno_parent='" & tbname_sql & "' and tablelot_parent = " & lot & " and status in ('A','H') " & _
            "and (tableno_child <> '" & tbname_sql & "' or tablelot_child <> " & lot & ")"


        tb = ObjAcc.GetDataTable(str, "")
        If tb.Rows.Count > 0 Then
            For i As Integer = 0 To tb.Rows.Count - 1

                If i = 0 Then
                    ' Each key matches the computed key in the next query. The own table is "A1"
                    ' (or "A1_2" when lot is 2). A child with id 5, table B2 and lot 1 becomes
                    ' "5B2_1". The own key is added only with the first child.
                    str_tb = "'" & IIf(lot = 0, tbname_sql, tbname_sql & "_" & lot) & "','" & tb.Rows(i)("id") & IIf(tb.Rows(i)("tablelot_child") = 0, tb.Rows(i)("tableno_child"), tb.Rows(i)("tableno_child") & "_" & tb.Rows(i)("tablelot_child")) & "'"
                Else
                    str_tb = str_tb + ",'" & tb.Rows(i)("id") & IIf(tb.Rows(i)("tablelot_child") = 0, tb.Rows(i)("tableno_child"), tb.Rows(i)("tableno_child") & "_" & tb.Rows(i)("tablelot_child")) & "'"
                End If

            Next
        Else
            ' With no packed children, only the table's own key is searched.
            str_tb = "'" & IIf(lot = 0, tbname_sql, tbname_sql + "_" + CStr(lot)) & "'"

        End If

        ' The where clause rebuilds the same key: packbill_id as a prefix when it is non-zero,
        ' then the bill-to table with "_lot" appended when the lot is not 0. Only rows with one of
        ' the two listed statuses and outside the excluded food group are kept, ordered by ordid.
        str = "select ordid,ordfood,ordfnamesp,ordqty,ordprice,ordstat,ordtableno,ordlot,ordbillto, " & _
              " ordbillto_lotid, b.fdiscount,b.fodsusales,b.fodprom, " & _
              "CASE WHEN a.ordbillto_lotid = 0 then a.ordbillto else a.ordbillto+'_'+ cast(a.ordbillto_lotid as varchar) END as real_table , " & _
              "CASE WHEN a.ordlot = 0 then a.ordtableno else a.ordtableno+'_'+ cast(a.ordlot as varchar) END as old_table " & _
              " FROM (ordtrans AS a INNER JOIN (fodmast AS b INNER JOIN foodgrp AS c ON b.grpid = c.grpid) ON a.ordfood = b.fodid) " & _
              "left JOIN  ( select * from IncludeBill where status in ('A','H'))  E " & _
              " ON   (a.ordbillto_lotid =E.tablelot_child) AND (a.ordbillto = E.tableno_child) and " & _
              " a.packbill_id = e.id  " & _
              " where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end +CASE WHEN a.ordbillto_lotid = 0 " & _
              "THEN a.ordbillto ELSE  a.ordbillto+'_'+cast(a.ordbillto_lotid as varchar) END in (" + _
              str_tb + ")  and a.ordstat in ('ครัว','ส่ง') and " & _
               " c.grpdesc <> 'น้ำจิ้ม' " & _
              "order by a.ordid"

        tb_l = ObjAcc.GetDataTable(str, "")

        ' The page buffers are rebuilt from the new result's columns, so GetDataOrder can copy
        ' rows by column position.
        CreateTableTempOrder()
    End Sub

    ''' <summary>
    ''' A Type of "Load", "Next" or "Back" with a cur_page of -1 moves relative to the current
    ''' window. A positive cur_page jumps to that page, and 0 means the last page.
    ''' </summary>
    Sub BindBill(ByVal Type As String, ByVal cur_page As Integer)
        Dim num_of_ord_per_page As Integer = ShareValue.BillPerPage
        Dim count_page As Integer = 2
        If cur_page = 0 Then       ' เช็ค กรณีไม่ส่งหน้ามา  
            ' Example: 25 rows with 10 per page gives Ceiling(2.5) = 3.
            cur_page = Math.Ceiling(tb_l.Rows.Count / ShareValue.BillPerPage)
        End If

        If cur_page = -1 Then ' ตรวจสอบ กรณีที่เป็น next หรือ back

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
                ' This is reached by Back on the first page. The buffer is emptied and the grid is
                ' left as it was.
                tb_ord_tmp.Rows.Clear()
            End If


            If tb_ord_tmp.Rows.Count > 0 Then

                If Type = "Load" Or Type = "Next" Then
                    page_ord = page_ord + 1
                    BindBillGrid(tb_ord_tmp)
                Else
                    page_ord = page_ord - 1
                    BindBillGrid(tb_ord_tmp)
                End If
                Button18.Text = page_ord
            Else
                ' The grid is cleared only when there are no orders at all. Otherwise an empty
                ' window leaves the current page showing.
                If tb_l.Rows.Count <= 0 Then
                    BindBillGrid(tb_ord_tmp)
                    Button18.Text = ""

                Else

                End If
            End If

        Else

            If cur_page = 1 Or tb_l.Rows.Count <= ShareValue.BillPerPage Then
                min_ord = 0
                max_ord = ShareValue.BillPerPage - 1
                cur_page = 1
                GetDataOrder(min_ord, max_ord)
            Else

                ' This steps forward one page at a time until it reaches cur_page, or until no
                ' full page fits after it. Example: 25 rows, 10 per page, cur_page 3. The loop
                ' goes from 10 to 20, then stops because 30 > 24, so min_ord is 20. The top of the
                ' window is clamped to row 24 in GetDataOrder.
                While (num_of_ord_per_page + ShareValue.BillPerPage) <= tb_l.Rows.Count - 1
                    If count_page = cur_page Then
                        Exit While
                    End If
                    count_page = count_page + 1
                    num_of_ord_per_page = num_of_ord_per_page + ShareValue.BillPerPage

                End While

                min_ord = num_of_ord_per_page
                max_ord = num_of_ord_per_page + ShareValue.BillPerPage
                GetDataOrder(min_ord, max_ord)
            End If


            If tb_ord_tmp.Rows.Count > 0 Then
                BindBillGrid(tb_ord_tmp)
                page_ord = cur_page
                Button18.Text = page_ord
            Else
                If tb_l.Rows.Count <= 0 Then
                    BindBillGrid(tb_ord_tmp)
                    page_ord = 0
                    Button18.Text = page_ord
                End If
            End If
        End If
    End Sub

    Sub CreateTableTempOrder()
        Dim col_table As DataColumn
        Dim new_col As DataColumn
        Dim new_col_r As DataColumn
        tb_ord_tmp = New DataTable
        tb_r = New DataTable
        'Loop for create new columns
        For i As Integer = 0 To tb_l.Columns.Count - 1

            col_table = tb_l.Columns(i)
            new_col = New DataColumn
            new_col_r = New DataColumn
            new_col.ColumnName = col_table.ColumnName
            new_col.DataType = col_table.DataType
            tb_ord_tmp.Columns.Add(new_col)
            new_col_r.ColumnName = col_table.ColumnName
            new_col_r.DataType = col_table.DataType
            tb_r.Columns.Add(new_col_r)
        Next
    End Sub

    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)

        Dim row_i, row_l As DataRow
        ' The buffer is cleared first, so a window that falls outside tb_l leaves it empty.
        tb_ord_tmp.Rows.Clear()

        ' A negative start, for example after Back from a window that did not begin on a page
        ' boundary, is reset to the first page. The shared bounds are reset as well.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.BillPerPage - 1

        End If

        ' The end is clamped to the last row, so a short last page copies only the rows that
        ' exist. When tb_l is empty, the loop does not run.
        If max > tb_l.Rows.Count - 1 Then
            max = tb_l.Rows.Count - 1
        End If

        For i As Integer = min To max
            row_l = tb_l.Rows(i)

            row_i = tb_ord_tmp.NewRow()
            For j As Integer = 0 To tb_l.Columns.Count - 1
                row_i(j) = row_l(j)

            Next

            tb_ord_tmp.Rows.Add(row_i)

        Next

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindBill("Back", -1)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindBill("Next", -1)
    End Sub

    Sub SumAmount()
        t_total.Text = "0"
        t_discount.Text = "0"
        For i As Integer = 0 To tb_l.Rows.Count - 1
            ' A null price counts as 0. The text box is used as the running sum and converted back
            ' with CDec on each pass.
            Dim price As Decimal = CDec(IIf(ObjGen.CheckNull(tb_l.Rows(i)("ordprice"), "") = "", 0, tb_l.Rows(i)("ordprice")))
            t_total.Text = CDec(t_total.Text) + price

            If ObjGen.CheckNull(tb_l.Rows(i)("fdiscount"), "") = "Y" Then
                t_discount.Text = CDec(t_discount.Text) + price
            End If
        Next
        ' "0,0.00" adds thousands separators and two decimals. TextBox3 gets the same grand total.
        t_total.Text = Format(CDec(t_total.Text), "0,0.00")
        TextBox3.Text = Format(CDec(t_total.Text), "0,0.00")
        t_discount.Text = Format(CDec(t_discount.Text), "0,0.00")
        ' CalDiscount runs after the discountable base in t_discount has been formatted.
        CalDiscount()
    End Sub

    ''' <summary>
    ''' Renumbers the Index_r column from 1 in grid order, so the numbers stay continuous after rows
    ''' are added or removed.
    ''' </summary>
    Sub RerunIndexNone()

        For i As Integer = 0 To DataGrid_none.Rows.Count - 1

            DataGrid_none.Rows(i).Cells("Index_r").Value = i + 1

        Next

    End Sub

    ''' <summary>
    ''' Returns the first grid row whose cell in col equals ordid, or -1 if there is none. The
    ''' comparison is VB's loose equality on the cell value.
    ''' </summary>
    Function CheckIndex(ByVal objgrid As DataGridView, ByVal col As String, ByVal ordid As Integer) As Integer
        For i As Integer = 0 To objgrid.Rows.Count - 1
            If objgrid.Rows(i).Cells(col).Value = ordid Then

                Return i
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' This is the same search over a DataTable column. It returns the row position, or -1 when no
    ''' row matches.
    ''' </summary>
    Function CheckIndex(ByVal objtb As DataTable, ByVal col As String, ByVal ordid As Integer) As Integer
        For i As Integer = 0 To objtb.Rows.Count - 1
            If objtb.Rows(i)(col) = ordid Then

                Return i
            End If
        Next

        Return -1
    End Function



#End Region

End Class
