' Pages a table's order lines into a grid and builds a panel of coloured food-group buttons, both
' by slicing a fully loaded DataTable into a same-shaped temporary table one page at a time.
' BindOrder and BindFood hold the paging logic and keep the current window in shared form fields
' (min_ord/max_ord/page_ord and min_fg/max_fg/page_fg), which GetDataOrder and GetDataFG read into
' the temp tables. The temp tables must be created by CreateTableTempOrder or CreateTableTempFG
' before rows are copied, because the copy goes by column index. SelGrid loads the clicked order
' line into the selection fields, and the off-menu group button opens the special menu dialog.
Imports POS_Restaurant.Manage
Imports System.Management

Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Type "Load" re-queries the order lines, and "Next" or "Back" move through rows already
    ''' loaded. cur_page 0 means the last page, -1 means move relative to the current window, and
    ''' any other value jumps to that page number. For example, with no order lines, cur_page 0
    ''' becomes Ceiling(0) = 0 and takes the absolute branch. The end index is then clamped to -1,
    ''' so nothing is copied, and an empty grid is bound with a blank page label.
    ''' </summary>
    Public Sub BindOrder(ByVal Type As String, ByVal cur_page As Integer)
        Try
            Dim strSql As String
            strSql = "select a.ordid,a.ordfood,a.ordfname,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales,a.ordfname_eng,a.ordfnamesp_eng,a.ordprn,a.ordrcvnam,c.Emp_Name from ordtrans a inner join fodmast b on a.ordfood = b.fodid left join empmast c on a.ordrcvnam = c.Emp_ID where  isnull(memo2,'') <> 'รวมบิลกลับก่อน' and (( a.ordbillto = '" & Replace(t_name, "'", "''") & "' and a.ordbillto_lotid = " & lotid & " )) and a.ordstat in ('ปกติ','ครัว','ส่ง','บิล')  order by a.ordid "

            If Type = "Load" Then
                ' tb_ord is replaced only on "Load", so "Next" and "Back" page through the rows
                ' from the last load and do not see new orders until the next load.
                tb_ord = ObjAcc.GetDataTable(strSql, "")
                CreateTableTempOrder()
            End If


            If cur_page = 0 Then
                ' For example, 25 rows at 10 per page gives Ceiling(2.5) = 3, the last page.
                cur_page = CInt(Math.Ceiling(tb_ord.Rows.Count / ShareValue.OrderPerPage))
            End If

            If cur_page = -1 Then
                If Type = "Load" Then
                    min_ord = 0 : max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Next" And max_ord < tb_ord.Rows.Count - 1 Then
                    min_ord = max_ord + 1 : max_ord = min_ord + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Back" And min_ord > 0 Then
                    min_ord = min_ord - ShareValue.OrderPerPage : max_ord = min_ord + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Next" And max_ord >= tb_ord.Rows.Count - 1 Then
                    min_ord = 0 : max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                    page_ord = 0
                Else
                    ' Reached by "Back" on the first page. The temp table is emptied, and when
                    ' tb_ord still has rows neither branch below runs, so the grid and the page
                    ' label keep their previous contents.
                    tb_ord_tmp.Rows.Clear()
                End If


                If tb_ord_tmp.Rows.Count > 0 Then
                    If Type = "Load" Or Type = "Next" Then
                        ' The page number is counted relative to its previous value instead of
                        ' being derived from min_ord, so it stays correct only while every move
                        ' passes through this method.
                        page_ord += 1
                        BindOrderGrid(tb_ord_tmp)
                    Else
                        page_ord -= 1
                        BindOrderGrid(tb_ord_tmp)
                    End If
                    Button18.Text = page_ord
                ElseIf tb_ord.Rows.Count <= 0 Then
                    BindOrderGrid(tb_ord_tmp)
                    Button18.Text = ""
                End If

            Else
                Dim DEFAULT_RECORD As Integer
                DEFAULT_RECORD = ShareValue.OrderPerPage

                Dim vloop As Integer
                vloop = 2

                ' A single page of rows, or page 1, always shows the first window regardless of
                ' cur_page.
                If cur_page = 1 Or tb_ord.Rows.Count <= ShareValue.OrderPerPage Then
                    min_ord = 0 : max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                Else
                    ' Steps one page at a time from page 2 until cur_page is reached or the next
                    ' page start would pass the last row. For example, with 25 rows and 10 per
                    ' page, cur_page 3 stops at 20, and GetDataOrder clamps the end of 29 to row
                    ' 24.
                    While DEFAULT_RECORD + ShareValue.OrderPerPage <= tb_ord.Rows.Count - 1
                        If vloop = cur_page Then Exit While
                        vloop += 1
                        DEFAULT_RECORD += ShareValue.OrderPerPage
                    End While
                    min_ord = DEFAULT_RECORD : max_ord = DEFAULT_RECORD + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                End If

                If tb_ord_tmp.Rows.Count > 0 Then
                    BindOrderGrid(tb_ord_tmp)
                    ' The label shows the requested cur_page even when the loop stopped early at
                    ' the last full page start.
                    page_ord = cur_page
                    Button18.Text = page_ord
                ElseIf tb_ord.Rows.Count <= 0 Then
                    BindOrderGrid(tb_ord_tmp)
                    Button18.Text = ""
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Any failure in the query or the binding clears the current selection after the
            ' message.
            ClearOrder()
        End Try
    End Sub

    ''' <summary>
    ''' Copies only column names and types, with no rows, so that GetDataOrder can copy values by
    ''' position. It must run after tb_ord is loaded and again whenever its columns change.
    ''' </summary>
    Sub CreateTableTempOrder()
        tb_ord_tmp = New DataTable()
        Dim j As Integer

        For j = 0 To tb_ord.Columns.Count - 1
            Dim pcat As DataColumn = tb_ord.Columns(j)
            Dim dctemp As New DataColumn()
            dctemp.ColumnName = pcat.ColumnName
            dctemp.DataType = pcat.DataType
            tb_ord_tmp.Columns.Add(dctemp)
        Next

    End Sub

    ''' <summary>
    ''' Copies rows min through max of tb_ord into the emptied tb_ord_tmp. A negative start snaps to
    ''' the first page, and an end past the last row is clamped. When min ends up above max, for
    ''' example on an empty tb_ord where max becomes -1, the loop does not run and the temp table
    ''' stays empty.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_ord_tmp.Rows.Clear()
        If min < 0 Then
            min = 0 : min_ord = 0 : max_ord = ShareValue.OrderPerPage - 1
        End If

        If max > tb_ord.Rows.Count - 1 Then
            max = tb_ord.Rows.Count - 1
        End If

        For i As Integer = min To max
            Dim dr As DataRow, tmp_dr As DataRow
            dr = tb_ord.Rows(i)
            tmp_dr = tb_ord_tmp.NewRow()

            For j As Integer = 0 To tb_ord.Columns.Count - 1
                tmp_dr(j) = dr(j)
            Next

            tb_ord_tmp.Rows.Add(tmp_dr)
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back", -1)

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next", -1)
    End Sub

    Public Sub SelGrid(Optional ByVal row_idx As Integer = -1)
        ' Acts only when exactly one cell is selected. IIf evaluates both arguments, so
        ' SelectedCells(0) must exist even when a row index is passed in.
        If DataGridView1.SelectedCells.Count = 1 Then
            row_idx = IIf(row_idx = -1, DataGridView1.SelectedCells(0).RowIndex, row_idx)
            If row_idx <> -1 Then
                Dim temp As String
                temp = ObjAcc.ExecScalar("select fodgrp from dbo.fodmast where fodid = " & DataGridView1.Rows(row_idx).Cells("g_ordfood").Value)
                ' The second literal here is the same group caption that routes a group button to
                ' Button_fg_SP_Click.
                flag_fodset_on = IIf(temp = "อาหารชุด" Or temp = "นอกเมนู", "Y", "N")
                sel_food_status = DataGridView1.Rows(row_idx).Cells("g_stat").Value
                Label4.Text = DataGridView1.Rows(row_idx).Cells("Emp_Name").Value

                ' Only lines with this status load their details into the sel_* fields and their
                ' add-on ids from ordtrans_sp. Every other status shows the line's text but sets
                ' sel_food_id to 0 and empties l_arrSP.
                If sel_food_status = "ปกติ" Then
                    ClearOrder()
                    Dim dt As DataTable
                    dt = ObjAcc.GetDataTable("select * from dbo.ordtrans_sp where ordid = " & DataGridView1.Rows(row_idx).Cells("g_ordid").Value, "tb")
                    sel_food_id = DataGridView1.Rows(row_idx).Cells("g_ordfood").Value
                    sel_food_name = DataGridView1.Rows(row_idx).Cells("g_ordfname").Value
                    sel_food_name_sp = DataGridView1.Rows(row_idx).Cells("g_ordfnamesp").Value
                    sel_food_name_eng = DataGridView1.Rows(row_idx).Cells("g_ordfname_eng").Value
                    sel_food_name_eng_sp = DataGridView1.Rows(row_idx).Cells("g_ordfnamesp_eng").Value
                    sel_food_printer = DataGridView1.Rows(row_idx).Cells("g_ordprn").Value
                    sel_food_price = DataGridView1.Rows(row_idx).Cells("g_price").Value
                    sel_food_qty = DataGridView1.Rows(row_idx).Cells("g_qty").Value
                    sel_ordid = DataGridView1.Rows(row_idx).Cells("g_ordid").Value
                    sel_food_type = DataGridView1.Rows(row_idx).Cells("g_stat").Tag

                    l_oname.Text = sel_food_name_sp
                    l_oname_eng.Text = sel_food_name_eng_sp
                    l_oqty.Text = sel_food_qty
                    l_oprice.Text = sel_food_price
                    If dt.Rows.Count > 0 Then
                        ' l_arrSP is cleared and refilled only when the line has add-on rows.
                        l_arrSP.Clear()
                        For i As Integer = 0 To dt.Rows.Count - 1
                            l_arrSP.Add(dt.Rows(i).Item("spid"))
                        Next
                    End If
                Else
                    sel_food_id = 0
                    l_oname.Text = DataGridView1.Rows(row_idx).Cells("g_ordfnamesp").Value
                    l_oname_eng.Text = DataGridView1.Rows(row_idx).Cells("g_ordfnamesp_eng").Value
                    l_oqty.Text = DataGridView1.Rows(row_idx).Cells("g_qty").Value
                    l_oprice.Text = DataGridView1.Rows(row_idx).Cells("g_price").Value
                    l_arrSP.Clear()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty copy of tb_fg's column layout, which GetDataFG needs because it copies cells
    ''' by index.
    ''' </summary>
    Sub CreateTableTempFG()
        tb_fg_tmp = New DataTable()
        Dim j As Integer

        For j = 0 To tb_fg.Columns.Count - 1
            Dim pcat As DataColumn = tb_fg.Columns(j)
            Dim dctemp As New DataColumn()
            dctemp.ColumnName = pcat.ColumnName
            dctemp.DataType = pcat.DataType
            tb_fg_tmp.Columns.Add(dctemp)
        Next

    End Sub


    ''' <summary>
    ''' Same slice-and-clamp copy as GetDataOrder, applied to food groups: a negative start becomes
    ''' 0 and the end is capped at the last group row.
    ''' </summary>
    Public Sub GetDataFG(ByVal min As Integer, ByVal max As Integer)
        tb_fg_tmp.Rows.Clear()
        If min < 0 Then
            min = 0 : min_fl = 0 : max_fl = ShareValue.MaxFoodgroup - 1
        End If

        If max > tb_fg.Rows.Count - 1 Then
            max = tb_fg.Rows.Count - 1
        End If

        For i As Integer = min To max
            Dim dr As DataRow, tmp_dr As DataRow
            dr = tb_fg.Rows(i)
            tmp_dr = tb_fg_tmp.NewRow()

            For j As Integer = 0 To tb_fg.Columns.Count - 1
                tmp_dr(j) = dr(j)
            Next

            tb_fg_tmp.Rows.Add(tmp_dr)

        Next
    End Sub

    Private Sub b_Gnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gnext.Click
        BindFood("Next")
    End Sub

    Private Sub b_Gback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gback.Click
        BindFood("Back")
    End Sub
    ''' <summary>
    ''' Uses the same Load/Next/Back window rules as the relative branch of BindOrder, including the
    ''' wrap from the last page back to the first. Any exception is swallowed, so a failure leaves
    ''' the current buttons on screen without a message.
    ''' </summary>
    Public Sub BindFood(ByVal Type As String)
        Try
            If Type = "Load" Then
                min_fg = 0
                max_fg = ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)

            ElseIf Type = "Next" And max_fg < tb_fg.Rows.Count - 1 Then
                min_fg = max_fg + 1 : max_fg = min_fg + ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)

            ElseIf Type = "Back" And min_fg > 0 Then
                min_fg = min_fg - ShareValue.MaxFoodgroup : max_fg = min_fg + ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)

            ElseIf Type = "Next" And max_fg >= tb_fg.Rows.Count - 1 Then
                min_fg = 0 : max_fg = ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)
                page_fg = 0
            Else
                tb_fg_tmp.Rows.Clear()
            End If

            ' total_fg is stored for the "page/total" caption that CreateGroupFood draws.
            total_fg = tb_fg.Rows.Count
            If tb_fg_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fg += 1
                    CreateGroupFood()
                Else
                    ' Keeps the page counter at 1 or more when "Back" is pressed while the counter
                    ' is already 0.
                    If page_fg > 0 Then
                        page_fg -= 1
                    Else
                        page_fg = 1
                    End If
                    CreateGroupFood()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Public Sub CreateGroupFood()
        Dim x, count As Integer
        Dim bt As Button
        Dim next_s As Integer = 3

        Dim next_h As Integer = 0

        ' The panel is emptied first, so every call rebuilds all buttons for the current page from
        ' tb_fg_tmp.
        General.ClearControls(p_Gfood_dis)

        ' For example, page 2 with 25 groups and MaxFoodgroup 10 shows "2/3".
        l_Gfood.Text = page_fg & "/" & CInt(Math.Ceiling(total_fg / ShareValue.MaxFoodgroup))

        count = tb_fg_tmp.Rows.Count

        For x = 0 To count - 1
            bt = New Button
            bt.Name = "bg" & tb_fg_tmp.Rows(x)("grpid")
            bt.Tag = tb_fg_tmp.Rows(x)("grpid")
            bt.TextAlign = ContentAlignment.MiddleLeft
            bt.Text = ObjGen.CheckNull(tb_fg_tmp.Rows(x)("grpdesc"), "")
            ' Buttons are laid out left to right with 3-pixel gaps, and a new row starts after
            ' every PerPageFoodgroup-th button. For example, with PerPageFoodgroup 3 and width
            ' 100, buttons go at x = 3, 106 and 209, and then the fourth wraps to x = 3, y =
            ' H_foodgrp + 3.
            If (x + 1) Mod ShareValue.PerPageFoodgroup = 0 Then
                bt.SetBounds(next_s, next_h, ShareValue.W_foodgrp, ShareValue.H_foodgrp)
                next_h = next_h + ShareValue.H_foodgrp + 3
                next_s = 3
            Else
                bt.SetBounds(next_s, next_h, ShareValue.W_foodgrp, ShareValue.H_foodgrp)
                next_s = next_s + ShareValue.W_foodgrp + 3
            End If
            SetProperties(bt)

            ' Color.FromArgb throws when a channel is outside 0 to 255. Inside BindFood that
            ' exception is swallowed, leaving the panel partly built.
            bt.BackColor = Color.FromArgb(tb_fg_tmp.Rows(x)("Red"), tb_fg_tmp.Rows(x)("Green"), tb_fg_tmp.Rows(x)("Blue"))

            If ObjGen.CheckNull(tb_fg_tmp.Rows(x)("flag_hide"), "") = "Y" Then bt.Visible = False
            p_Gfood_dis.Controls.Add(bt)

            If bt.Text = "นอกเมนู" Then
                AddHandler bt.Click, AddressOf Button_fg_SP_Click
            Else
                AddHandler bt.Click, AddressOf Button_fg_Click
            End If


            If x = count - 1 Then

                ' The group box is resized to fit the last button plus a 20-pixel margin. With no
                ' groups on the page the loop does not run and the height stays unchanged.
                GroupBox1.Height = bt.Location.Y + ShareValue.H_foodgrp + 20
            End If
        Next

    End Sub

    Public Sub Button_fg_SP_Click(sender As Object, e As EventArgs)

        ' The clicked button is kept in button_fg_sp so its caption can be used to title the item
        ' list.
        button_fg_sp = CType(sender, System.Windows.Forms.Button)
        page_fl = 0


        ' When a waiter is required and none is chosen yet, the employee picker opens modally. The
        ' menu opens only if a waiter was picked, and otherwise the method returns with the
        ' selection untouched.
        If ShareValue.Force_entry_waiter = "Y" And order_empid = 0 Then
            MsgBox("โปรดเลือกพนักงานรับ order ก่อน")
            EmpList.StartPosition = FormStartPosition.CenterScreen
            EmpList.ShowDialog()
            Me.Text = "Order ของโต๊ะ :" & tb_name
            If order_empid = 0 Then Exit Sub
            ClearOrder()
            GroupBox3.Text = "รายการอาหารประเภท " & button_fg_sp.Text
            General.ClearControls(GroupBox3)
            ' In demo mode only a message is shown and SpecialMenu is not opened.
            If ShareValue.Demo = "Y" Then
                MsgBox("เวอร์ชั่นทดลองไม่อนุญาตให้ใช้งานฟังก์ชั่นอาหารนอกเมนู")
            Else
                SpecialMenu.ShowDialog()
            End If
        Else
            ClearOrder()
            GroupBox3.Text = "รายการอาหารประเภท " & button_fg_sp.Text
            General.ClearControls(GroupBox3)
            If ShareValue.Demo = "Y" Then
                MsgBox("เวอร์ชั่นทดลองไม่อนุญาตให้ใช้งานฟังก์ชั่นอาหารนอกเมนู")
            Else
                SpecialMenu.ShowDialog()
            End If
        End If
    End Sub

End Class
