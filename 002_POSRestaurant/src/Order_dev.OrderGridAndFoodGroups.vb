' Pages the current bill's order lines and the food-group buttons on the order form, and loads a
' group's food list when a group button is clicked. Each list follows one pattern: a full
' DataTable (tb_ord, tb_fg, tb_fl) is loaded, an empty table with the same columns is built, and
' the rows between a min and a max index are copied into it for display. Next and Back move that
' window by a page size taken from ShareValue, and Next after the last page wraps to the first.
' Picking a grid row fills the sel_ fields and labels that ClearOrder resets. The column-copy step
' must follow each reload of a full table and come before any row copy.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Management

Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Type is "Load", "Next" or "Back". A cur_page of -1 means move relative to the current
    ''' window, 0 means jump to the last page, and a positive value means jump to that page number.
    ''' </summary>
    Sub BindOrder(ByVal Type As String, ByVal cur_page As Integer)
        Try
            ' Selects the lines billed to t_name and lotid whose status is one of the four listed
            ' values and whose memo2 is not the marker text, in ordid order. Single quotes in
            ' t_name are doubled so the name stays inside its SQL literal.
            Dim sql_ord As String = "select a.ordid,a.ordfood,a.ordfname,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales,a.ordfname_eng,a.ordfnamesp_eng,a.ordprn,a.ordrcvnam,c.Emp_Name from ordtrans a inner join fodmast b on a.ordfood = b.fodid left join empmast c on a.ordrcvnam = c.Emp_ID where  isnull(memo2,'') <> 'รวมบิลกลับก่อน' and (( a.ordbillto = '" & Replace(t_name, "'", "''") & "' and a.ordbillto_lotid = " & lotid & " )) and a.ordstat in ('ปกติ','ครัว','ส่ง','บิล')  order by a.ordid "
            ' Only "Load" queries the database again. Next and Back page through the tb_ord
            ' already in memory, so they do not show lines added since the last load.
            If Type = "Load" Then
                tb_ord = ObjAcc.GetDataTable(sql_ord, "")
                CreateTableTempOrder()
            End If
            ' Gives the last page number, for example 23 rows at 10 per page gives Ceiling(2.3) =
            ' 3. With no rows the result is 0, which falls into the absolute branch below and
            ' shows an empty first page.
            If cur_page = 0 Then cur_page = Math.Ceiling(tb_ord.Rows.Count / ShareValue.OrderPerPage)
            If cur_page = -1 Then
                If Type = "Load" Then
                    min_ord = 0
                    max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Next" And max_ord < tb_ord.Rows.Count - 1 Then
                    min_ord = max_ord + 1
                    max_ord = min_ord + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Back" And min_ord > 0 Then
                    min_ord = min_ord - ShareValue.OrderPerPage
                    max_ord = min_ord + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                ElseIf Type = "Next" And max_ord >= tb_ord.Rows.Count - 1 Then
                    min_ord = 0
                    max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                    page_ord = 0
                Else
                    tb_ord_tmp.Rows.Clear()
                End If

                If tb_ord_tmp.Rows.Count > 0 Then
                    ' "Load" also counts up from the current page_ord instead of setting it to 1.
                    If Type = "Load" Or Type = "Next" Then
                        page_ord += 1
                        BindOrderGrid(tb_ord_tmp)
                    Else
                        page_ord -= 1
                        BindOrderGrid(tb_ord_tmp)
                    End If
                    Button18.Text = page_ord
                Else
                    ' An empty window is bound only when the whole bill has no lines, so the grid
                    ' is emptied and the page label is blanked.
                    If (tb_ord.Rows.Count <= 0) Then
                        BindOrderGrid(tb_ord_tmp)
                        Button18.Text = ""
                    End If
                End If
            Else
                ' This branch jumps to an absolute page. It starts at the second page (start index
                ' OrderPerPage, page_idx 2) and moves forward one page at a time.
                Dim min As Integer
                Dim page_idx As Integer
                min = ShareValue.OrderPerPage
                page_idx = 2
                If cur_page = 1 Or tb_ord.Rows.Count <= ShareValue.OrderPerPage Then
                    min_ord = 0
                    max_ord = ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                Else
                    ' The loop stops at the requested page or at the last page that has rows. For
                    ' example, with 10 per page, 23 rows and cur_page 3, it goes from min 10 to 20
                    ' and stops because 30 > 22. Rows 20 to 29 are then asked for, and
                    ' GetDataOrder trims that to 20 to 22.
                    While (min + ShareValue.OrderPerPage <= tb_ord.Rows.Count - 1)
                        If page_idx = cur_page Then
                            Exit While
                        End If
                        page_idx = page_idx + 1
                        min = min + ShareValue.OrderPerPage
                    End While
                    min_ord = min
                    max_ord = min + ShareValue.OrderPerPage - 1
                    GetDataOrder(min_ord, max_ord)
                End If

                If tb_ord_tmp.Rows.Count > 0 Then
                    BindOrderGrid(tb_ord_tmp)
                    ' page_ord takes cur_page as it was passed, even when the loop stopped at an
                    ' earlier last page.
                    page_ord = cur_page
                    Button18.Text = page_ord
                Else
                    If (tb_ord.Rows.Count <= 0) Then
                        BindOrderGrid(tb_ord_tmp)
                        Button18.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ClearOrder()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds tb_ord_tmp with tb_ord's column names and types, and no rows, so that GetDataOrder
    ''' can copy values by column index. It must run after each reload of tb_ord.
    ''' </summary>
    Sub CreateTableTempOrder()
        tb_ord_tmp = New DataTable
        Dim i As Integer
        Dim dc As DataColumn, ndc As DataColumn
        For i = 0 To (tb_ord.Columns.Count - 1)
            dc = tb_ord.Columns.Item(i)
            ndc = New DataColumn
            ndc.ColumnName = dc.ColumnName
            ndc.DataType = dc.DataType
            tb_ord_tmp.Columns.Add(ndc)
        Next
    End Sub

    ''' <summary>
    ''' Copies rows min to max of tb_ord into tb_ord_tmp. Any rows from an earlier page are removed
    ''' first.
    ''' </summary>
    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_ord_tmp.Rows.Clear()
        Dim i, y As Integer
        Dim row, Drow As DataRow
        ' If a Back step passes zero, the start is clamped to 0 and the stored window goes back to
        ' the first page.
        If (min < 0) Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.OrderPerPage - 1
        End If
        ' Trims the end to the last row so a short final page does not read past the table. With
        ' no rows, max becomes -1 and the loop does nothing.
        If (max > tb_ord.Rows.Count - 1) Then
            max = tb_ord.Rows.Count - 1
        End If
        For y = min To max
            row = tb_ord.Rows.Item(y)
            Drow = tb_ord_tmp.NewRow
            For i = 0 To (tb_ord.Columns.Count - 1)
                Drow.Item(i) = row.Item(i)
            Next
            tb_ord_tmp.Rows.Add(Drow)
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back", -1)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next", -1)
    End Sub
    ''' <summary>
    ''' Runs only when exactly one cell is selected. If row_idx is left at -1, the row of that cell
    ''' is used.
    ''' </summary>
    Sub SelGrid(Optional ByVal row_idx As Integer = -1)
        If DataGridView1.SelectedCells.Count = 1 Then
            row_idx = IIf(row_idx = -1, DataGridView1.SelectedCells(0).RowIndex, row_idx)
            If (Not row_idx = -1) Then
                Dim fodgrp As String
                ' Looks up the food group of the row's item. Two group names set flag_fodset_on to
                ' "Y", and every other group sets it to "N".
                fodgrp = ObjAcc.ExecScalar("select fodgrp from dbo.fodmast where fodid = " & DataGridView1.Rows(row_idx).Cells("g_ordfood").Value)
                If fodgrp = "อาหารชุด" Or fodgrp = "นอกเมนู" Then
                    flag_fodset_on = "Y"
                Else
                    flag_fodset_on = "N"
                End If
                sel_food_status = DataGridView1.Rows(row_idx).Cells("g_stat").Value
                Label4.Text = DataGridView1.Rows(row_idx).Cells("Emp_Name").Value
                ' Only rows whose status equals the first value in BindOrder's status list are
                ' loaded into the sel_ fields for later actions. Other rows only fill the labels.
                If sel_food_status = "ปกติ" Then
                    ClearOrder()
                    Dim tbsp As DataTable
                    ' Loads the special-option records for this order line. Their spid values
                    ' refill l_arrSP only when at least one record exists, and ClearOrder has
                    ' already emptied the list.
                    tbsp = ObjAcc.GetDataTable("select * from dbo.ordtrans_sp where ordid = " & DataGridView1.Rows(row_idx).Cells("g_ordid").Value, "tb")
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
                    If (tbsp.Rows.Count > 0) Then
                        l_arrSP.Clear()
                        For i As Integer = 0 To tbsp.Rows.Count - 1
                            l_arrSP.Add(tbsp.Rows.Item(i).Item("spid"))
                        Next
                    End If
                Else
                    ' A sel_food_id of 0 marks that no editable line is chosen. The other sel_
                    ' fields are not reset here, so they keep their previous values.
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
    ''' Rebuilds tb_fg_tmp with tb_fg's columns and no rows. It must run after tb_fg is loaded and
    ''' before GetDataFG.
    ''' </summary>
    Sub CreateTableTempFG()
        tb_fg_tmp = New DataTable
        Dim i As Integer
        Dim dc As DataColumn, ndc As DataColumn
        For i = 0 To (tb_fg.Columns.Count - 1)
            dc = tb_fg.Columns.Item(i)
            ndc = New DataColumn
            ndc.ColumnName = dc.ColumnName
            ndc.DataType = dc.DataType
            tb_fg_tmp.Columns.Add(ndc)
        Next
    End Sub
    ''' <summary>
    ''' Works like GetDataOrder on tb_fg, clamping min to 0 and max to tb_fg's last row before
    ''' copying.
    ''' </summary>
    Sub GetDataFG(ByVal min As Integer, ByVal max As Integer)
        tb_fg_tmp.Rows.Clear()
        Dim i, y As Integer
        Dim row, Drow As DataRow
        If (min < 0) Then
            min = 0
            min_fl = 0
            max_fl = ShareValue.MaxFoodgroup - 1
        End If
        If (max > tb_fg.Rows.Count - 1) Then
            max = tb_fg.Rows.Count - 1
        End If
        For y = min To max
            row = tb_fg.Rows.Item(y)
            Drow = tb_fg_tmp.NewRow
            For i = 0 To (tb_fg.Columns.Count - 1)
                Drow.Item(i) = row.Item(i)
            Next
            tb_fg_tmp.Rows.Add(Drow)
        Next
    End Sub
    Private Sub b_Gnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gnext.Click
        BindFood("Next")
    End Sub
    Private Sub b_Gback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gback.Click
        BindFood("Back")
    End Sub
    ''' <summary>
    ''' Moves the food-group window using the same Load, Next, Back and wrap-around steps as
    ''' BindOrder, with MaxFoodgroup as the page size. It does not load tb_fg itself.
    ''' </summary>
    Sub BindFood(ByVal Type As String)
        Try

            If Type = "Load" Then
                min_fg = 0
                max_fg = ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)
            ElseIf Type = "Next" And max_fg < tb_fg.Rows.Count - 1 Then
                min_fg = max_fg + 1
                max_fg = min_fg + ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)
            ElseIf Type = "Back" And min_fg > 0 Then
                min_fg = min_fg - ShareValue.MaxFoodgroup
                max_fg = min_fg + ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)
            ElseIf Type = "Next" And max_fg >= tb_fg.Rows.Count - 1 Then
                min_fg = 0
                max_fg = ShareValue.MaxFoodgroup - 1
                GetDataFG(min_fg, max_fg)
                page_fg = 0
            Else
                tb_fg_tmp.Rows.Clear()
            End If
            ' total_fg is saved so CreateGroupFood can show the number of pages.
            total_fg = tb_fg.Rows.Count
            If tb_fg_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fg = page_fg + 1
                    CreateGroupFood()
                Else
                    ' Back does not let the page number fall below 1. A page_fg of 0 becomes 1.
                    If page_fg > 0 Then
                        page_fg = page_fg - 1
                    Else
                        page_fg = 1
                    End If
                    CreateGroupFood()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the buttons in p_Gfood_dis with one button for each row of tb_fg_tmp, and updates
    ''' the "page/pages" label. For example, page 2 with 17 groups at 8 per page shows "2/3".
    ''' </summary>
    Sub CreateGroupFood()
        Dim i, y, Left, Top As Integer
        Left = 3
        Top = 0
        General.ClearControls(p_Gfood_dis)
        l_Gfood.Text = page_fg & "/" & CInt(Math.Ceiling(total_fg / ShareValue.MaxFoodgroup))
        y = tb_fg_tmp.Rows.Count

        For i = 0 To y - 1
            Dim Bfg As New Button
            Bfg.Name = "bg" & tb_fg_tmp.Rows(i).Item("grpid")
            ' The Tag holds grpid. Button_fg_Click uses it to filter the food query.
            Bfg.Tag = tb_fg_tmp.Rows(i).Item("grpid")
            Bfg.TextAlign = ContentAlignment.MiddleLeft
            Bfg.Text = ObjGen.CheckNull(tb_fg_tmp.Rows(i).Item("grpdesc"), "")
            ' Every PerPageFoodgroup-th button ends a row, and the next button starts at the left
            ' margin one button height plus 3 pixels lower. For example, with 3 per row, buttons 1
            ' and 2 move right and button 3 starts a new row.
            If (i + 1) Mod ShareValue.PerPageFoodgroup = 0 Then
                Bfg.SetBounds(Left, Top, ShareValue.W_foodgrp, ShareValue.H_foodgrp)
                Top += ShareValue.H_foodgrp + 3
                Left = 3
            Else
                Bfg.SetBounds(Left, Top, ShareValue.W_foodgrp, ShareValue.H_foodgrp)
                Left += ShareValue.W_foodgrp + 3
            End If
            SetProperties(Bfg)
            ' The color is set after SetProperties, so it replaces any BackColor that
            ' SetProperties assigns. Color.FromArgb throws if a component is outside 0 to 255.
            Bfg.BackColor = Color.FromArgb(tb_fg_tmp.Rows(i).Item("Red"), tb_fg_tmp.Rows(i).Item("Green"), tb_fg_tmp.Rows(i).Item("Blue"))
            ' A hidden button still takes its grid slot, so the layout of the other buttons does
            ' not change.
            If ObjGen.CheckNull(tb_fg_tmp.Rows(i).Item("flag_hide"), "") = "Y" Then
                Bfg.Visible = False
            End If
            p_Gfood_dis.Controls.Add(Bfg)
            ' A button with this exact caption opens the special-menu dialog, while every other
            ' button loads its food list.
            If Bfg.Text = "นอกเมนู" Then
                AddHandler Bfg.Click, AddressOf Button_fg_SP_Click
            Else
                AddHandler Bfg.Click, AddressOf Button_fg_Click
            End If
            ' After the last button, GroupBox1 is resized to fit down to that button's bottom edge
            ' plus 20 pixels.
            If i = y - 1 Then
                GroupBox1.Height = Bfg.Location.Y + ShareValue.H_foodgrp + 20
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clears the selection and the food-list area before the demo check, so in demo mode the user
    ''' is left with an empty list and a message.
    ''' </summary>
    Public Sub Button_fg_SP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button_fg_sp = CType(sender, System.Windows.Forms.Button)
        page_fl = 0
        ClearOrder()
        GroupBox3.Text = "รายการอาหารประเภท " & button_fg_sp.Text
        General.ClearControls(GroupBox3)
        If ShareValue.Demo = "Y" Then
            MsgBox("เวอร์ชั่นทดลองไม่อนุญาตให้ใช้งานฟังก์ชั่นอาหารนอกเมนู")
            Exit Sub
        End If
        SpecialMenu.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resets the food-list page and label, and hides the list paging controls in demo mode. It
    ''' then loads the clicked group's foods into tb_fl and shows the first page through
    ''' BindFoodList.
    ''' </summary>
    Public Sub Button_fg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button_fg = CType(sender, System.Windows.Forms.Button)
        page_fl = 0
        l_Lfood.Text = "0/0"
        If ShareValue.Demo = "Y" Then
            l_Lfood.Visible = False
            b_Lback.Visible = False
            b_Lnext.Visible = False
        Else
            l_Lfood.Visible = True
            b_Lback.Visible = True
            b_Lnext.Visible = True
        End If
        GroupBox3.Text = "รายการอาหารประเภท " & button_fg.Text
        General.ClearControls(GroupBox3)
        ' For this group caption, the query keeps one row per distinct fodname (the lowest fodid),
        ' returns it as fodids, and leaves out the price and printer columns. The other branch
        ' returns the full item columns.
        If button_fg.Text = "ตามราคา" Then
            food_l = " select  fodid as fodids,fodname,flag_hide,fod_image,red,green,blue,fodname_eng " & _
                                    "from fodmast where  fodid in  ( select min(fodid) as fodids " & _
                                    "   from fodmast  where grpid = " & button_fg.Tag & " group by fodname) order by order_id "
        Else
            food_l = "select fodid,fodname,fodprice,fodsusales,fodunit,fodprinter,fod_image,fodprice_iamge,flag_hide,outofstock,red,green,blue,fodname_eng " & _
                       " from fodmast where grpid = " & button_fg.Tag & " order by order_id"
        End If
        If button_fg.Text = "อาหารชุด" Then
            flag_fodset_on = "Y"
        Else
            flag_fodset_on = ""
        End If
        tb_fl = ObjAcc.GetDataTable(food_l, "fodmast")
        ' The two queries return different columns, so the template table must be rebuilt after
        ' every reload of tb_fl.
        CreateTableTemp()
        BindFoodList("Load")
    End Sub

    Sub CreateTableTemp()
        tb_fl_tmp = New DataTable
        Dim i As Integer
        Dim dc As DataColumn, ndc As DataColumn
        For i = 0 To (tb_fl.Columns.Count - 1)
            dc = tb_fl.Columns.Item(i)
            ndc = New DataColumn
            ndc.ColumnName = dc.ColumnName
            ndc.DataType = dc.DataType
            tb_fl_tmp.Columns.Add(ndc)
        Next
    End Sub
    ''' <summary>
    ''' Resets every selected-line field, both option lists and the four detail labels. SelGrid and
    ''' BindOrder's error path depend on this as their "nothing selected" state.
    ''' </summary>
    Sub ClearOrder()
        sel_food_id = 0
        sel_food_price = 0
        sel_food_qty = 0
        sel_food_name = ""
        sel_food_name_sp = ""
        sel_food_name_eng = ""
        sel_food_name_eng_sp = ""
        sel_food_type = ""
        sel_food_printer = ""
        sel_ordid = 0
        l_arrSP.Clear()
        l_arrSP_eng.Clear()
        special_type = ""
        l_oname.Text = ""
        l_oname_eng.Text = ""
        l_oqty.Text = ""
        l_oprice.Text = ""
    End Sub
    ''' <summary>
    ''' Works like GetDataOrder on tb_fl, with MaxFoodlist used for the reset window when min is
    ''' below 0.
    ''' </summary>
    Sub GetData(ByVal min As Integer, ByVal max As Integer)
        tb_fl_tmp.Rows.Clear()
        Dim i, y As Integer
        Dim row, Drow As DataRow
        If (min < 0) Then
            min = 0
            min_fl = 0
            max_fl = ShareValue.MaxFoodlist - 1
        End If
        If (max > tb_fl.Rows.Count - 1) Then
            max = tb_fl.Rows.Count - 1
        End If
        For y = min To max
            row = tb_fl.Rows.Item(y)
            Drow = tb_fl_tmp.NewRow
            For i = 0 To (tb_fl.Columns.Count - 1)
                Drow.Item(i) = row.Item(i)
            Next
            tb_fl_tmp.Rows.Add(Drow)
        Next
    End Sub

End Class
