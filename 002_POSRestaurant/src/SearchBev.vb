' Implements a search dialog for menu items. On load it fills a category combo box from the
' foodgrp table and sets both the category and operator boxes to "ไม่ระบุ". The search button or
' Enter in the name box then builds one SELECT over fodmast joined to printmast, chosen by the
' operator, name and category, and binds the result to dvgFood. Clicking a result row copies its
' columns into the public SFood fields, writes the name to frmItem1 or frmInventory1 depending on
' type, and closes the form.
Imports System.Data.SqlClient
Imports POS_Restaurant.Manage

Public Class SearchBev
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Dim objSQL As New ManageCon                'คำสั่ง sql
    Public SFoodName As String
    Public SFoodNameeng As String
    Public SFoodID As Integer
    Public SFoodgrpid As Integer
    Public SFoodSet As String
    Public SFoodPrice As String
    Public SFoodSusales As String
    Public SFoodOutofstock As String
    Public SFoodDiscount As String
    Public SFoodProm As String
    Public SFoodGroup As String
    Public SFoodSubGroup As String
    Public SFoodPrinter As String
    Public SFoodMemo1 As String
    Public SFoodMemo2 As String
    Public SFoodMemo3 As String
    Public SFoodDiagram As String
    Public SFoodimage As String
    Public SFoodflag_hide As String
    ''' <summary>
    ''' Holds the category names read by init_sub, one per row in column 0.
    ''' </summary>
    Dim dt9 As New DataTable
    ''' <summary>
    ''' Replaced by each search and bound directly as dvgFood's DataSource.
    ''' </summary>
    Dim dt8 As New DataTable    'ตารางใช้เก็บค่า item ทั้งหมดที่ดึงออกมา
    Dim dt10 As New DataTable
    ''' <summary>
    ''' Set by the caller before showing the form; "Bev" sends the picked name to frmInventory1,
    ''' anything else to frmItem1.
    ''' </summary>
    Public type As String

    Private Sub SearchFoodDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_SearchBev()
            flag_eng = True
        End If

        ' Centers the form, then loads the categories before the grid is cleared, so the combo
        ' boxes hold their starting values before any search can run.
        Dim i_formfader As New FormFader
        i_formfader.SetscreenCenter(Me)
        init_sub()
        clear_food_grid()
    End Sub
    
    Private Sub init_sub()                                     'โหลดเมนูหมวดกลุ่มตั้งค่าเริ่มต้น ใน Combobox
        ' Clearing first keeps repeated loads from duplicating entries.
        foodgroup_tbx.Items.Clear()
        Dim subsone As String
        subsone = "select distinct grpdesc from foodgrp where grpdesc <> '' and Flag_hide <> 'Y' order by grpdesc  "
        Try
            dt9 = objSQL.GetDataTable(subsone, "tb1")
            ' The two fixed choices always sit at index 0 and 1, ahead of the database groups, so
            ' SelectedIndex 0 below selects "ไม่ระบุ". If the query throws, the message box shows
            ' and the combo may hold no entries or only some of them.
            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")

            For row As Integer = 0 To dt9.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt9.Rows(row).Item(0))
            Next
            foodgroup_tbx.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try
        ' Starting with the operator unset sends the first search down the "ไม่ระบุ" branches
        ' below.
        op_tbx.Text = "ไม่ระบุ"
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click               'กรณีเลือก and หรือ
        Dim subsql, subsql_Or, subsql_And, subsql_Not, subsql_All As String
        Dim gropid As String
        ' An empty gropid stands for every category. The 'and' and no-operator branches drop the
        ' fodgrp filter for it.
        If foodgroup_tbx.Text = "ทุกหมวด" Then
            gropid = ""
        Else
            ' Single quotes are doubled so the text stays inside the SQL literal; for example
            ' O'Neil becomes O''Neil.
            gropid = Replace(foodgroup_tbx.Text, "'", "''")
        End If

        ' -----------op = 'or'-------------'
        If op_tbx.Text = "หรือ" Then
            ' The name matches as a substring of either the Thai or English name, OR-ed with an
            ' exact category match. With "ทุกหมวด" gropid is empty, so that half compares fodgrp
            ' to ''; with "ไม่ระบุ" it compares against that literal text.
            subsql_Or = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" & _
" where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
" or fodgrp = '" & gropid & "'"
            dt8 = objSQL.GetDataTable(subsql_Or, "tb1")
            If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
        End If

        ' -----------op = 'and'-------------'
        If op_tbx.Text = "และ" Then
            ' The category clause is added only when a real category is chosen, so "ทุกหมวด" and
            ' "ไม่ระบุ" both reduce this to a name-only search. IIf evaluates both of its
            ' arguments, but building the unused string has no side effect.
            subsql_And = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" & _
" where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
IIf(gropid <> "" And foodgroup_tbx.Text <> "ไม่ระบุ", " and fodgrp = '" & gropid & "'", "")
            dt8 = objSQL.GetDataTable(subsql_And, "tb1")
            If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
        End If


        '--------------op ="ไม่ระบุ"------------'
        If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
            subsql_All = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng " & _
 " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
" "
            dt8 = objSQL.GetDataTable(subsql_All, "tb1")  'ค้นหาเฉพาะชื่ออาหารของ cmb เท่านั้น
            If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
        End If

        ' A category with no name text lists that category's items, or every item with no WHERE
        ' clause at all when gropid is empty ("ทุกหมวด").
        If (op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text = "") And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            subsql_Not = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng " & _
    "FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & IIf(gropid <> "", "where fodgrp = '" & gropid & "'", "")
            dt8 = objSQL.GetDataTable(subsql_Not, "tb1")
            If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
        End If

        ' Typing a name and choosing a category with no operator runs no query and leaves the grid
        ' showing the previous results.
        If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then    'กำหนดเงื่อนไขให้เลือก and หรือ or เมื่อพิมพ์ชื่ออาหาร และเลือกหมวดอาหาร
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            op_tbx.Focus()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub clear_food_grid()
        ' The loop count is taken once at the start, and removing index 0 that many times leaves
        ' the grid empty.
        For i As Integer = 0 To dvgFood.Rows.Count - 1
            dvgFood.Rows.RemoveAt(0)
        Next
    End Sub


    Private Sub dvgFood_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgFood.CellClick
        ' RowIndex -1 is the header row, so clicking a column header selects nothing.
        If e.RowIndex <> -1 Then

            ' The cell indexes follow the column order of the SELECT lists above (0 fodcdate
            ' through 19 fodname_eng), so changing that order shifts every field read here.
            SFoodName = dvgFood.Rows(e.RowIndex).Cells(1).Value.ToString
            SFoodGroup = dvgFood.Rows(e.RowIndex).Cells(2).Value.ToString
            SFoodSubGroup = dvgFood.Rows(e.RowIndex).Cells(3).Value.ToString
            ' Formats with at least two integer digits and two decimals; for example 5.5 becomes
            ' "05.50" and 125 becomes "125.00". A price that cannot be read as a number makes CDbl
            ' throw.
            SFoodPrice = Format(CDbl(dvgFood.Rows(e.RowIndex).Cells(4).Value.ToString), "00.00")
            SFoodSet = dvgFood.Rows(e.RowIndex).Cells(5).Value.ToString
            SFoodDiscount = dvgFood.Rows(e.RowIndex).Cells(6).Value.ToString
            SFoodProm = dvgFood.Rows(e.RowIndex).Cells(7).Value.ToString
            SFoodSusales = dvgFood.Rows(e.RowIndex).Cells(8).Value.ToString
            SFoodOutofstock = dvgFood.Rows(e.RowIndex).Cells(9).Value.ToString
            SFoodPrinter = dvgFood.Rows(e.RowIndex).Cells(10).Value.ToString
            SFoodMemo1 = dvgFood.Rows(e.RowIndex).Cells(11).Value.ToString
            SFoodMemo2 = dvgFood.Rows(e.RowIndex).Cells(12).Value.ToString
            SFoodMemo3 = dvgFood.Rows(e.RowIndex).Cells(13).Value.ToString
            SFoodDiagram = dvgFood.Rows(e.RowIndex).Cells(14).Value.ToString
            ' fodid and grpid go through CInt, so a row must hold numeric values in these columns.
            SFoodID = CInt(dvgFood.Rows(e.RowIndex).Cells(15).Value.ToString)
            SFoodimage = dvgFood.Rows(e.RowIndex).Cells(16).Value.ToString
            SFoodflag_hide = dvgFood.Rows(e.RowIndex).Cells(17).Value.ToString
            SFoodgrpid = CInt(dvgFood.Rows(e.RowIndex).Cells(18).Value.ToString)
            SFoodNameeng = dvgFood.Rows(e.RowIndex).Cells(19).Value.ToString
            ' The public SFood fields stay set after Close, so the opener can read the whole row,
            ' while only the name is pushed into the target form's text box.
            If type <> "Bev" Then
                My.Forms.frmItem1.txtName.Text = SFoodName
            Else
                My.Forms.frmInventory1.cbxItem.Text = SFoodName
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Foodname_tbx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Foodname_tbx.KeyPress
        ' Enter in the name box runs the same branch selection and queries as Button1_Click, so
        ' the two handlers must be edited together to keep searches consistent.
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim subsql, subsql_Or, subsql_And, subsql_Not, subsql_All As String
            Dim gropid As String
            If foodgroup_tbx.Text = "ทุกหมวด" Then
                gropid = ""
            Else
                ' Quotes are doubled here as in Button1_Click, and "ทุกหมวด" again maps to an
                ' empty gropid.
                gropid = Replace(foodgroup_tbx.Text, "'", "''")
            End If

            ' -----------op = 'or'-------------'
            If op_tbx.Text = "หรือ" Then
                subsql_Or = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" & _
                 " where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
                                " or fodgrp = '" & gropid & "'"
                dt8 = objSQL.GetDataTable(subsql_Or, "tb1")
                If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
            End If

            ' -----------op = 'and'-------------'
            If op_tbx.Text = "และ" Then
                subsql_And = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" & _
               " where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
                                IIf(gropid <> "" And foodgroup_tbx.Text <> "ไม่ระบุ", " and fodgrp = '" & gropid & "'", "")
                dt8 = objSQL.GetDataTable(subsql_And, "tb1")
                If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
            End If


            '--------------op ="ไม่ระบุ"------------'
            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
                subsql_All = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng " & _
                 " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid where (fodname like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%' or fodname_eng like '%" & Replace(Foodname_tbx.Text, "'", "''") & "%') " & _
                                " "
                dt8 = objSQL.GetDataTable(subsql_All, "tb1")  'ค้นหาเฉพาะชื่ออาหารของ cmb เท่านั้น
                If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
            End If

            ' Same split as the button handler: with no operator, an empty name lists the chosen
            ' category, and a typed name shows the warning below.
            If (op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text = "") And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                subsql_Not = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng " & _
        "FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & IIf(gropid <> "", "where fodgrp = '" & gropid & "'", "")
                dt8 = objSQL.GetDataTable(subsql_Not, "tb1")
                If Not dt8 Is Nothing Then dvgFood.DataSource = dt8
            End If

            If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
    End Sub


End Class
