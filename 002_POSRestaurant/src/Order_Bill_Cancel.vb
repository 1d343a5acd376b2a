''' <summary>
''' Lists the open bills for one table and lot, shows the billed order lines of the chosen bill one
''' page at a time, and cancels that bill once a reason is entered. On load the bill grid is filled
''' and its first row is selected through BindValue, which sets the private Bill id.
''' BindOrder("Load") then reads that bill's lines into tb_bill and copies one page into tb_bill_tmp
''' for display. min_ord, max_ord and page_ord hold the paging state that BindOrder, GetDataOrder
''' and BindOrderGrid share. CancelBill updates the bill and its lines, closes the table and opens
''' Table_frm, while the exit button returns to Order_frm.
''' </summary>
Public Class Order_Bill_Cancel
    Public tbname As String
    Public lot As Integer
    Private Bill As Integer
    Public FlagClose As Boolean = False
    Public empid As Integer = 0
    Public flag_billcancel As String = ""
    Private ObjAcc As New manage.ManageCon
    Private ObjGen As New General

    Private Sub b_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_exit.Click
        Me.Close()
        ' Order_frm receives the table name with "_lot" added only when lot is nonzero: tbname
        ' "A1" with lot 2 gives "A1_2", and with lot 0 gives "A1".
        Order_frm.tb_name = IIf(lot <> 0, tbname & "_" & CStr(lot), tbname)
        Order_frm.Show()
    End Sub
    Dim EngClass As New EngClass
    Private Sub Order_Bill_Cancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_Bill_Cancel()
        End If
        FlagClose = False
        BindBill()
        ' Reads row 0 of the bill grid, so at least one open bill must be listed for this table
        ' and lot.
        BindValue(0)
        BindOrder("Load")
    End Sub
    Public Sub BindBill()
        Dim sql As String
        ' A bill counts as open when bilstatus is null or empty. Quotes in tbname are doubled to
        ' fit the SQL literal, and ordering by billid puts the lowest open bill in row 0.
        sql = "select billid,bilbeforetotal,bildiscountp,bildiscountc from billctrl where (bilstatus is null or bilstatus = '') and biltblnm = '" & Replace(tbname, "'", "''") & "' and billtbllot = " & CStr(lot) & " order by billid"
        DataGridView1.DataSource = ObjAcc.GetDataTable(sql, "billctrl")
    End Sub
    Public Sub BindValue(ByVal idx As Integer)
        t_disc.Text = DataGridView1.Rows(idx).Cells("bildiscountc").Value
        t_disp.Text = DataGridView1.Rows(idx).Cells("bildiscountp").Value
        t_total.Text = DataGridView1.Rows(idx).Cells("bilbeforetotal").Value
        ' Bill is the id that LoadData reads lines for and that CancelBill updates.
        Bill = DataGridView1.Rows(idx).Cells("billid").Value
    End Sub
    Public Sub LoadData()
        Dim sql As String
        ' Only lines of the selected bill whose status is 'บิล' are read, joined to fodmast.
        ' Ordering by ordid keeps page contents stable between calls.
        sql = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales " & _
              "from ordtrans a inner join fodmast b on a.ordfood = b.fodid  where ordbill = " & Bill & " and a.ordstat = 'บิล' order by a.ordid "
        tb_bill = ObjAcc.GetDataTable(sql, "")
        CreateTableTempOrder()
    End Sub
    Public Sub CreateTableTempOrder()
        ' The page table copies only the column names and data types of tb_bill, so GetDataOrder
        ' can copy rows column by column by index.
        tb_bill_tmp = New DataTable
        Dim colm, colm_tmp As DataColumn
        For c As Integer = 0 To tb_bill.Columns.Count - 1
            colm = tb_bill.Columns(c)
            colm_tmp = New DataColumn
            colm_tmp.ColumnName = colm.ColumnName
            colm_tmp.DataType = colm.DataType
            tb_bill_tmp.Columns.Add(colm_tmp)
        Next
    End Sub

    Private tb_bill As DataTable
    Private tb_bill_tmp As DataTable
    Public page_ord As Integer  ' จำนวนครั้งที่กด Next หรือย้อนกลับของการ Order
    Public min_ord As Integer
    Public max_ord As Integer
    ''' <summary>
    ''' Copies rows min through max inclusive. A negative min is clamped to the first page and
    ''' resets min_ord and max_ord. max is cut to the last row, so with 23 rows and a page size of
    ''' 10, the range 20..29 yields rows 20..22.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_bill_tmp.Rows.Clear()
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = OrderPerPage - 1
        End If
        If max > tb_bill.Rows.Count - 1 Then max = tb_bill.Rows.Count - 1
        Dim r, r_tmp As DataRow
        For x As Integer = min To max
            r = tb_bill.Rows(x)
            r_tmp = tb_bill_tmp.NewRow
            For c As Integer = 0 To tb_bill.Columns.Count - 1
                r_tmp(c) = r(c)
            Next
            tb_bill_tmp.Rows.Add(r_tmp)
        Next
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back")
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next")
    End Sub
    ''' <summary>
    ''' "Next" past the last page wraps to the first page and resets page_ord to 0, which the
    ''' increment below makes 1. "Back" on the first page, or any other case, only clears
    ''' tb_bill_tmp.
    ''' </summary>
    Public Sub BindOrder(ByVal Type As String)
        If Type = "Load" Then
            page_ord = 0
            LoadData()
            min_ord = 0
            max_ord = OrderPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Next" And max_ord < tb_bill.Rows.Count - 1 Then
            min_ord = max_ord + 1
            max_ord = min_ord + OrderPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Back" And min_ord > 0 Then
            min_ord = min_ord - OrderPerPage
            max_ord = min_ord + OrderPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Next" And max_ord >= tb_bill.Rows.Count - 1 Then
            min_ord = 0
            max_ord = OrderPerPage - 1
            GetDataOrder(min_ord, max_ord)
            page_ord = 0
        Else
            tb_bill_tmp.Rows.Clear()
        End If
        ' Load and Next raise the page counter and Back lowers it, and Button18 shows the result.
        ' If the page came out empty while tb_bill still has rows, the grid and the label keep
        ' showing the previous page.
        If tb_bill_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_ord = page_ord + 1
                BindOrderGrid(tb_bill_tmp)
            Else
                page_ord = page_ord - 1
                BindOrderGrid(tb_bill_tmp)
            End If
            Button18.Text = CStr(page_ord)
        ElseIf tb_bill.Rows.Count <= 0 Then
            BindOrderGrid(tb_bill_tmp)
            Button18.Text = ""
        Else

        End If
    End Sub

    Public Sub BindOrderGrid(ByVal tbo As DataTable)
        ' Row numbers continue across pages: a page starting at min_ord 10 numbers its rows from
        ' 11.
        Dim i As Integer = min_ord + 1
        DataGrid_list.Rows.Clear()
        If tbo.Rows.Count > 0 Then
            For x As Integer = 0 To tbo.Rows.Count - 1
                DataGrid_list.Rows.Add()
                DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("index").Value = i
                DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordid").Value = tbo.Rows(x).Item("ordid")
                i = i + 1

                ' A line whose table or lot differs from this form's gets " < table" appended,
                ' plus "_lot" when that lot is nonzero. This shows which table the line came from.
                If tbo.Rows(x).Item("ordtableno") <> tbname OrElse tbo.Rows(x).Item("ordlot") <> lot Then
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = tbo.Rows(x).Item("ordfnamesp") & " < " & tbo.Rows(x).Item("ordtableno") & IIf(tbo.Rows(x).Item("ordlot") = 0, "", "_" & tbo.Rows(x).Item("ordlot"))
                Else
                    If tbo.Rows(x).Item("ordtableno") = tbname AndAlso tbo.Rows(x).Item("ordlot") = lot Then
                        DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = tbo.Rows(x).Item("ordfnamesp")
                    Else
                        If tbo.Rows(x).Item("ordtableno") = tbo.Rows(x).Item("ordbillto") AndAlso tbo.Rows(x).Item("ordlot") = tbo.Rows(x).Item("ordbillto_lotid") Then
                            DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = tbo.Rows(x).Item("ordfnamesp")
                        Else
                            DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = tbo.Rows(x).Item("ordfnamesp") & " < " & tbo.Rows(x).Item("ordtableno") & IIf(tbo.Rows(x).Item("ordlot") = 0, "", "_" & tbo.Rows(x).Item("ordlot"))
                        End If
                    End If
                End If
                DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordprice").Value = tbo.Rows(x).Item("ordprice")
                DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordqty").Value = tbo.Rows(x).Item("ordqty")
            Next
        End If
    End Sub

    Public Sub CancelBill()
        ' The Reason dialog is modal, and flag_billcancel is "Y" only while it is open. An empty
        ' reason text leaves the bill and its lines unchanged.
        Reason.group = "ยกเลิกบิล"
        flag_billcancel = "Y"
        Reason.ShowDialog()
        flag_billcancel = ""
        If Reason.TextBox1.Text <> "" Then
            Dim sql As String
            Dim sql_root As String
            Dim sql_exc As String
            Dim sqlc As String
            Dim num As Integer
            ' Counts active ('A') IncludeBill links in which this table and lot is the child.
            sqlc = "select count(*) from IncludeBill  where  tableno_child ='" & Replace(tbname, "'", "''") & "' and tablelot_child = " & lot & " and status in ('A') "
            num = 0
            num = ObjAcc.ExecScalar(sqlc)
            ' Setting bilstatus to 'ยกเลิก' removes the bill from BindBill's open list. The reason
            ' is stored with quotes doubled, along with the date from ObjGen.ChgDate and the
            ' employee id as text.
            sql = "update billctrl SET billctrl.bilstatus = 'ยกเลิก', bilcclrs = '" & Replace(Reason.TextBox1.Text, "'", "''") & "', bilccldt = '" & ObjGen.ChgDate(CStr(Now), 0) & "',  bilcclnm = '" & CStr(empid) & "' WHERE billid = " & Bill
            sql_exc = ""
            sql_root = ""
            If num > 0 Then
                ' Lines whose memo1 is 'สั่งเช็คบิลก่อนออกของ' go to 'ครัว' and all others go to
                ' 'ส่ง'. Either way they leave 'บิล', so LoadData no longer returns them for this
                ' bill.
                sql_exc = "Update ordtrans set ordstat = 'ครัว' where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & Bill
                sql_root = "Update ordtrans set ordstat = 'ส่ง'  where   ( memo1  <>'สั่งเช็คบิลก่อนออกของ'  or memo1  is null) and ordbill = " & Bill

            Else
                sql_exc = "Update ordtrans set ordstat = 'ครัว' where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & Bill
                sql_root = "Update ordtrans set ordstat = 'ส่ง'  where   ( memo1  <>'สั่งเช็คบิลก่อนออกของ'  or memo1  is null) and ordbill = " & Bill

            End If

            ObjAcc.ExecNonquery(sql)
            ObjAcc.ExecNonquery(sql_exc)
            ObjAcc.ExecNonquery(sql_root)
            ' The name passed to close_table uses the same table or table_lot format as the exit
            ' path.
            FlagClose = True
            ObjAcc.close_table(IIf(lot = 0, tbname, tbname & "_" & CStr(lot)))
            Me.Close()
            Table_frm.Show()
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click has RowIndex -1 and is ignored. Picking a bill reloads its lines starting
        ' from the first page.
        If e.RowIndex <> -1 Then
            BindValue(e.RowIndex)

            BindOrder("Load")
        End If
    End Sub

    Private Sub b_submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_submit.Click
        ' Cancelling acts on the bill last selected through BindValue.
        CancelBill()
    End Sub
End Class
