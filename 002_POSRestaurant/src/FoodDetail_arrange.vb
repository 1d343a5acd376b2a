' Lets staff reorder, recolour, hide and show the food items of one food group, shown as pages of
' buttons read from the fodmast and foodgrp tables. Choosing a group runs a query into tb, and
' BindPrice copies one page of rows into tb_tmp through GetData; CreateListFood then rebuilds the
' buttons from tb_tmp. Clicking two buttons swaps their order_id values in the database, and
' context-menu actions work on curr_button, the button the mouse last touched. Each change ends
' with ResetMoveSelection and RefreshForm, which re-queries and redraws the current page.
Imports System.Data.OleDb
Imports POS_Restaurant.ShareValue
Imports POS_Restaurant.Manage


Public Class FoodDetail_arrange
    Public button_fl As New Button
    Dim curr_button As New Button
    Private str As String
    Private tb, tb_tmp As DataTable

    ''' <summary>
    ''' Database helper that runs every query and update on this form.
    ''' </summary>
    Private ObjAcc As New ManageCon
    ''' <summary>
    ''' Index of the first and last row of tb on the current page; they are declared as String but
    ''' are used as row numbers.
    ''' </summary>
    Private min_fl, max_fl As String
    ''' <summary>
    ''' page_fl is the 1-based page number shown in Label1, and total_fl is the row count of tb used
    ''' to work out the page total.
    ''' </summary>
    Private page_fl, total_fl As Integer
    Dim ObjGen As New General

    ''' <summary>
    ''' Set to "Y" by ResetMoveSelection, so click-to-swap mode is on whenever a group has been
    ''' loaded.
    ''' </summary>
    Public flag_move_pos As String = ""
    ''' <summary>
    ''' Step of the two-click swap: 1 waits for the source button and 2 waits for the destination
    ''' button.
    ''' </summary>
    Dim count_pos_select As Integer

    ''' <summary>
    ''' fodid values (taken from the button Tag) of the chosen source and destination items.
    ''' </summary>
    Dim source_pos As String = ""
    Dim destination_pos As String = ""

    ''' <summary>
    ''' order_id values read back from the button names of the source and destination.
    ''' </summary>
    Dim source_id As Integer
    Dim destination_id As Integer

    Dim EngClass As New EngClass
    Private Sub FoodGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_FoodDetail_arrange()
        End If
        ' Screens up to 1280 wide and under 1024 high get the helper's layout adjustment for this
        ' form.
        If screenWidth <= 1280 And screenHeight < 1024 Then
            ObjAcc.check_environment_food_arr()
        End If


        Call init()
        If fodgrp_cmb.Text <> "" Then
            page_fl = 0
            ' For the group named ตามราคา, the subquery keeps only the lowest fodid per fodname,
            ' so each name appears once.
            If fodgrp_cmb.Text <> "ตามราคา" Then
                str = "SELECT fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred, foodgrp.Green as Ggreen, foodgrp.Blue as Gblue FROM fodmast " & _
                  "INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' ORDER BY fodmast.order_id"
            Else
                str = "select  fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred , foodgrp.Green as Ggreen, foodgrp.Blue as Gblue from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  " & _
                      "  where  fodid in  ( select min(fodid) as fodids     from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' group by fodname) " & _
                      " order by fodmast.order_id"
            End If

            tb = ObjAcc.GetDataTable(str, "")
            ' The page table is rebuilt with the new query's columns before BindPrice copies any
            ' rows into it.
            Call CreateTableTemp()
            Call BindPrice("Load")
            ResetMoveSelection()
        End If

    End Sub

    ''' <summary>
    ''' Clears both selection boxes and fills the group combo with every non-blank, non-hidden
    ''' group, selecting the first one.
    ''' </summary>
    Private Sub init()
        TextBox1.Text = ""
        TextBox2.Text = ""
        Dim tb As New DataTable
        Dim str As String
        str = "select distinct grpdesc ,grpid from foodgrp where grpdesc <> '' and flag_hide <> 'Y' order by grpdesc  "
        Try
            tb = ObjAcc.GetDataTable(str, "tb1")
            If tb.Rows.Count > 0 Then
                fodgrp_cmb.DataSource = tb
                fodgrp_cmb.DisplayMember = "grpdesc"
                fodgrp_cmb.ValueMember = "grpid"
                fodgrp_cmb.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub

#Region "FoodlList "
    ''' <summary>
    ''' Makes tb_tmp an empty table with the same column names and types as tb, ready for GetData to
    ''' add rows.
    ''' </summary>
    Sub CreateTableTemp()
        tb_tmp = New DataTable
        Dim i As Integer
        For i = 0 To tb.Columns.Count - 1
            Dim col As DataColumn = tb.Columns(i)
            Dim newcol As New DataColumn
            newcol.ColumnName = col.ColumnName
            newcol.DataType = col.DataType
            tb_tmp.Columns.Add(newcol)
        Next

    End Sub
    ''' <summary>
    ''' Replaces tb_tmp's rows with copies of rows min..max of tb. A max past the end is cut to the
    ''' last row, so with 25 rows, min 20 and max 39 copy rows 20 to 24.
    ''' </summary>
    Sub GetData(ByVal min As Integer, ByVal max As Integer)
        tb_tmp.Rows.Clear()
        ' A negative start resets both the local range and the stored page bounds to the first
        ' page.
        If min < 0 Then
            min = 0
            min_fl = 0
            max_fl = MaxFoodlist - 1
        End If
        If max > tb.Rows.Count - 1 Then
            max = tb.Rows.Count - 1
        End If
        Dim i As Integer
        Dim row As DataRow
        For i = min To max
            row = tb.Rows(i)
            Dim newrow As DataRow = tb_tmp.NewRow()
            Dim j As Integer
            For j = 0 To tb.Columns.Count - 1
                newrow(j) = row(j)
            Next
            tb_tmp.Rows.Add(newrow)
        Next
    End Sub
    ''' <summary>
    ''' Moves the page window by MaxFoodlist rows and redraws. For example, with MaxFoodlist 20,
    ''' "Load" shows rows 0-19 and "Next" shows 20-39 only while max_fl is below the last row index;
    ''' "Back" steps back 20 only while min_fl is above 0.
    ''' </summary>
    Sub BindPrice(ByVal Type As String)
        Try
            If Type = "Load" Then
                min_fl = 0
                max_fl = MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl < tb.Rows.Count - 1 Then
                min_fl = max_fl + 1
                max_fl = min_fl + MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            ElseIf Type = "Back" And min_fl > 0 Then
                min_fl = min_fl - MaxFoodlist
                max_fl = min_fl + MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            Else
                tb_tmp.Rows.Clear()
            End If
            total_fl = tb.Rows.Count
            If tb_tmp.Rows.Count > 0 Then
                ' page_fl counts up for Load and Next and down for Back, and page_fl is set to 0
                ' before each Load.
                If Type = "Load" Or Type = "Next" Then
                    page_fl += 1
                    Call CreateListFood()
                Else
                    page_fl -= 1
                    Call CreateListFood()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the button grid in GroupBox1 from tb_tmp, starting at x 310, y 30, with a 2-pixel
    ''' gap between buttons.
    ''' </summary>
    Sub CreateListFood()
        Dim x As Integer = 310
        Dim y As Integer = 30
        General.ClearControls(GroupBox1)
        ' Shows the page as current/total. For example, 45 rows with MaxFoodlist 20 gives
        ' Ceiling(2.25) = 3 pages.
        Label1.Text = page_fl & "/" & CInt(Math.Ceiling(total_fl / MaxFoodlist))

        For i As Integer = 0 To tb_tmp.Rows.Count - 1
            Dim button_fl As New Button
            button_fl.ContextMenuStrip = ContextMenuStrip1
            ' The name carries order_id after the two-character "bl" prefix, and the Tag carries
            ' fodid; the swap code reads both back.
            button_fl.Name = "bl" & tb_tmp.Rows(i)("order_id")
            button_fl.Text = tb_tmp.Rows(i)("fodname")
            button_fl.Tag = tb_tmp.Rows(i)("fodid")

            ' Every PerPageFoodlist-th button ends a row. With 4 per row, buttons 0-2 move right,
            ' and button 3 is placed and then sends the next one to a new row at x 310.
            If (i + 1) Mod PerPageFoodlist = 0 Then
                button_fl.SetBounds(x, y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                y += button_fl.Height + 2
                x = 310
            Else
                button_fl.SetBounds(x, y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                x += button_fl.Width + 2
            End If
            ' Hidden items are drawn white on dim gray, whatever their colour.
            If ObjGen.CheckNull(tb_tmp.Rows(i)("Flag_hide"), "") = "Y" Then
                button_fl.ForeColor = Color.White
                button_fl.BackColor = Color.DimGray
            Else
                ' An item's own Red/Green/Blue values win; when they are empty, the group colours
                ' Gred/Ggreen/Gblue are used.
                If ObjGen.CheckNull(tb_tmp.Rows(i)("red"), "") <> "" Then
                    button_fl.BackColor = Color.FromArgb(tb_tmp.Rows(i)("red"), _
                                                       tb_tmp.Rows(i)("green"), tb_tmp.Rows(i)("blue"))
                Else
                    button_fl.BackColor = Color.FromArgb(tb_tmp.Rows(i)("Gred"), _
                                                       tb_tmp.Rows(i)("Ggreen"), tb_tmp.Rows(i)("Gblue"))
                End If

            End If

            Call SetPropertiesFL(button_fl)
            GroupBox1.Controls.Add(button_fl)
            AddHandler button_fl.Click, AddressOf Button_fl_Click
            AddHandler button_fl.MouseDown, AddressOf Button_MouseDown
            AddHandler button_fl.MouseMove, AddressOf Button_MouseMove
            AddHandler button_fl.MouseUp, AddressOf Button_MouseUp


        Next
    End Sub

    ''' <summary>
    ''' These three handlers keep curr_button on the button under the pointer, so the context-menu
    ''' commands act on that button.
    ''' </summary>
    Sub Button_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
    End Sub
    Sub Button_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
    End Sub

    Sub Button_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
    End Sub
    ''' <summary>
    ''' Applies the shared food-list font size in bold Tahoma; font_size is not used.
    ''' </summary>
    Sub SetPropertiesFL(ByVal b As Button)
        Dim font_size As Integer = 12
        Dim font11 As New Font("Tahoma", fontHeight_foodlist, FontStyle.Bold)
        b.Font = font11
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
    End Sub

    Sub Button_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button_fl = sender
        ' Two-click selection: step 1 records the source, step 2 the destination. ResetMoveSelection puts it
        ' back to step 1.
        If flag_move_pos = "Y" And count_pos_select = 1 And source_pos = "" Then
            checksource_pos()
        ElseIf flag_move_pos = "Y" And count_pos_select = 2 And Not source_pos = "" And destination_pos = "" Then
            checkdes_pos()
        End If

    End Sub
    ''' <summary>
    ''' First click of a swap: stores the item's fodid and order_id and moves the selection to step
    ''' 2.
    ''' </summary>
    Private Sub checksource_pos()

        source_pos = button_fl.Tag
        ' Removes the "bl" prefix from the name to get order_id; for example, "bl17" gives 17.
        source_id = button_fl.Name.Substring(2, button_fl.Name.Length - 2)
        count_pos_select = 2
        TextBox1.Text = button_fl.Text
        TextBox2.Text = ""

    End Sub

    ''' <summary>
    ''' Second click: clicking the source again clears the destination and still waits for a
    ''' different item; any other item starts the swap.
    ''' </summary>
    Private Sub checkdes_pos()
        TextBox2.Text = button_fl.Text
        destination_pos = button_fl.Tag
        destination_id = button_fl.Name.Substring(2, button_fl.Name.Length - 2)
        If source_id = destination_id Then

            destination_pos = ""
            destination_id = 0
            TextBox2.Text = ""
            Exit Sub
        Else
            Call Move_grp_pos()

        End If

    End Sub

    ''' <summary>
    ''' Swaps two items by giving each one the other's order_id; the two updates are separate
    ''' statements.
    ''' </summary>
    Private Sub Move_grp_pos()

        Dim str As String
        str = "update fodmast set order_id = " & source_id & " where fodid = '" & Replace(destination_pos, "'", "''") & "'"
        ' ResetMoveSelection runs only when both updates succeed. Otherwise destination_pos stays set, so
        ' Button_fl_Click ignores every click until ResetMoveSelection runs again.
        If ObjAcc.ExecNonquery(str) Then
            Dim str_update As String
            str_update = "update fodmast set order_id = " & destination_id & " where fodid = '" & Replace(source_pos, "'", "''") & "'"
            If ObjAcc.ExecNonquery(str_update) Then
                ResetMoveSelection()
            End If
        End If
        ' Redraws even when an update fails, so the buttons show what the database now holds.
        Call RefreshForm()

    End Sub

    ''' <summary>
    ''' Re-runs the current group's query and reloads the same min_fl..max_fl window without
    ''' changing page_fl, so the view stays on the current page.
    ''' </summary>
    Sub RefreshForm()
        If fodgrp_cmb.Text <> "ตามราคา" Then
            str = "SELECT fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred, foodgrp.Green as Ggreen, foodgrp.Blue as Gblue FROM fodmast " & _
                 "INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' ORDER BY fodmast.order_id"
        Else
            str = "select  fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred , foodgrp.Green as Ggreen, foodgrp.Blue as Gblue from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  " & _
                  "  where  fodid in  ( select min(fodid) as fodids     from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' group by fodname) " & _
                  " order by fodmast.order_id"
        End If
        tb = ObjAcc.GetDataTable(str, "")
        Call GetData(min_fl, max_fl)
        total_fl = tb.Rows.Count
        Call CreateListFood()
    End Sub
  
#End Region
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call BindPrice("Next")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call BindPrice("Back")
    End Sub
    ''' <summary>
    ''' Returns the swap to step 1 with no source or destination, and keeps swap mode on.
    ''' </summary>
    Sub ResetMoveSelection()
        flag_move_pos = "Y"
        count_pos_select = 1
        source_pos = ""
        destination_pos = ""
        source_id = 0
        destination_id = 0
    End Sub
    Private Sub Move_pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Same load as at form start: resets the page counter, queries the chosen group, rebuilds the
    ''' page table, shows page 1 and clears any swap in progress.
    ''' </summary>
    Private Sub fodgrp_cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fodgrp_cmb.SelectedIndexChanged
        If fodgrp_cmb.Text <> "" Then
            page_fl = 0
            If fodgrp_cmb.Text <> "ตามราคา" Then
                str = "SELECT fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred, foodgrp.Green as Ggreen, foodgrp.Blue as Gblue FROM fodmast " & _
                  "INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' ORDER BY fodmast.order_id"
            Else
                str = "select  fodmast.*, foodgrp.grpdesc, foodgrp.Red as Gred , foodgrp.Green as Ggreen, foodgrp.Blue as Gblue from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  " & _
                      "  where  fodid in  ( select min(fodid) as fodids     from fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid  where grpdesc = '" & Replace(fodgrp_cmb.Text, "'", "''") & "' group by fodname) " & _
                      " order by fodmast.order_id"
            End If
            tb = ObjAcc.GetDataTable(str, "")
            Call CreateTableTemp()
            Call BindPrice("Load")
            ResetMoveSelection()
        Else
            MsgBox("กรุณาเลือกหมวดอาหารที่ต้องการก่อน")
        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Saves the picked colour for every row with the button's food name, not only for its fodid,
    ''' and then redraws.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        If ColorDialog1.ShowDialog = DialogResult.OK Then
            curr_button.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Call Updatefoodcolor(curr_button.Text, ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            ResetMoveSelection()
            Call RefreshForm()
        End If


    End Sub

    ''' <summary>
    ''' Fills the colour placeholders with the integer values before running the update, which
    ''' matches rows by fodname.
    ''' </summary>
    Function Updatefoodcolor(ByVal fodname As String, ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer) As Boolean
        Dim str As String = "update fodmast set Red = <Red> ,Green = <Green>,Blue = <Blue>  where fodname = '" & Replace(fodname, "'", "''") & "'"
        str = str.Replace("<Red>", Red)
        str = str.Replace("<Green>", Green)
        str = str.Replace("<Blue>", Blue)
        Return ObjAcc.ExecNonquery(str)

    End Function

    ''' <summary>
    ''' Sets flag_hide for every row with the given food name; CreateListFood shows "Y" rows as
    ''' hidden.
    ''' </summary>
    Function Update_flaghide(ByVal fodname As String, ByVal flag As String) As Boolean
        Dim str As String = "update fodmast set flag_hide = '" & Replace(flag, "'", "''") & "' where fodname = '" & Replace(fodname, "'", "''") & "'"

        Return ObjAcc.ExecNonquery(str)

    End Function

    ''' <summary>
    ''' Clears the hidden flag of the item under curr_button and redraws.
    ''' </summary>
    Private Sub แสดงปมToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles แสดงปมToolStripMenuItem.Click
        Update_flaghide(curr_button.Text, "N")
        ResetMoveSelection()
        Call RefreshForm()
    End Sub

    ''' <summary>
    ''' Marks the item under curr_button as hidden and redraws.
    ''' </summary>
    Private Sub ซอนปมToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ซอนปมToolStripMenuItem.Click
        Update_flaghide(curr_button.Text, "Y")
        ResetMoveSelection()
        Call RefreshForm()
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Renumbers the order_id of every item in the database and then redraws, so later swaps work
    ''' on fresh, distinct numbers.
    ''' </summary>
    Private Sub Move_pos_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_pos.Click
        Me.Cursor = Cursors.WaitCursor
        ResetMoveSelection()
        Call check_position()

        Call RefreshForm()
        Me.Cursor = Cursors.Default
        TextBox1.Text = ""
        TextBox2.Text = ""
        MessageBox.Show("ดำเนินการเรียบร้อย โปรดลองย้ายตำแหน่งใหม่", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Reads all of fodmast across every group in order_id order and rewrites order_id as 1, 2, 3
    ''' and so on, one update per row. Rows keep their relative order, but gaps and repeated values
    ''' are removed.
    ''' </summary>
    Sub check_position()

        Dim str As String
        str = "SELECT * FROM fodmast ORDER BY order_id"
        Dim str_up As String = ""
        Dim tb As New DataTable
        tb = ObjAcc.GetDataTable(str, "")
        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                ' fodid is added here without quotes, while the other updates quote it.
                str_up = "update fodmast set order_id = " & i + 1 & " where fodid = " & tb.Rows(i)("fodid") & ""
                ObjAcc.ExecNonquery(str_up)
            Next
        End If

    End Sub
End Class
