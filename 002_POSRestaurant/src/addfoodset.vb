' Searches the food master for items to put into a food set, and copies a clicked item into the
' foodset form. On load, the form fills the group list from foodgrp and resets the operator
' choice. The search button then picks one of several SELECT statements, based on the operator,
' the name text and the chosen group, and binds the result to dvgFood. Clicking a result row
' stores its cells in the public FoodSet fields, appends a row to foodset.Dvg_foodset and adds the
' item's price to that form's running total label.
Imports POS_Restaurant.Manage
Public Class addfoodset
    Private objSQL As New ManageCon
    ''' <summary>
    ''' These public fields hold the values of the row last clicked in dvgFood, and each click
    ''' overwrites them.
    ''' </summary>
    Public FoodSetName As String
    Public FoodSetID As Integer
    Public FoodSetgrpid As Integer
    Public FoodSetSet As String
    Public FoodSetPrice As String
    Public FoodSetSusales As String
    Public FoodSetOutofstock As String
    Public FoodSetDiscount As String
    Public FoodSetProm As String
    Public FoodSetGroup As String
    Public FoodSetSubGroup As String
    Public FoodSetPrinter As String
    Public FoodSetMemo1 As String
    Public FoodSetMemo2 As String
    Public FoodSetMemo3 As String
    Public FoodSetDiagram As String
    Public FoodSetimage As String
    Public FoodSetflag_hide As String
    Public FoodSetfodunit As Integer

    ''' <summary>
    ''' dt9 holds the group names for the list. dt8 holds the latest search result and is replaced
    ''' on each search.
    ''' </summary>
    Dim dt9 As New DataTable
    Dim dt8 As New DataTable
    Dim dt10 As New DataTable
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub addfoodset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_addfoodset()
            flag_eng = True
        End If
        Dim f As New FormFader
        f.SetscreenCenter(Me)
        ' init_sub appends to the group list without clearing it first, then the result grid is
        ' emptied.
        Call init_sub()
        Call clear_food_grid()
    End Sub
    Private Sub clear_food_grid()
        ' Count is read once when the loop starts, so removing row 0 that many times empties the
        ' grid.
        For i As Integer = 0 To dvgFood.Rows.Count - 1 Step 1
            dvgFood.Rows.RemoveAt(0)
        Next
    End Sub
    Private Sub init_sub()
        Dim sql As String
        sql = "select distinct grpdesc from foodgrp where grpdesc <> '' order by grpdesc  "
        Try
            dt9 = objSQL.GetDataTable(sql, "tb1")
            ' The two fixed entries come first, so index 0, selected below, is "ไม่ระบุ", which
            ' Button1_Click treats as no group filter.
            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")

            For i As Integer = 0 To dt9.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt9.Rows(i).Item(0))
            Next
            foodgroup_tbx.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try
        op_tbx.Text = "ไม่ระบุ"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ssql As String
        Dim ssql2 As String
        Dim ssql3 As String
        Dim foodgroup As String
        ' An empty group removes the group filter in the blank-name and the 'and' queries below. The
        ' 'or' query compares fodgrp with the empty value as given.
        If foodgroup_tbx.Text = "ทุกหมวด" Then
            foodgroup = ""
        Else
            foodgroup = Replace(foodgroup_tbx.Text, "'", "''")
        End If

        ' "หรือ" matches rows whose name contains the text or whose group equals the chosen one.
        ' With "ไม่ระบุ" still selected, the group is compared with that text itself. An empty
        ' name gives like '%%', which matches every non-null name.
        If op_tbx.Text = "หรือ" Then
            ssql = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid where fodname like '%" + Replace(Foodname_tbx.Text, "'", "''") + "%' or fodgrp = '" + foodgroup + "'"
            dt8 = objSQL.GetDataTable(ssql, "tb1")
            ' A Nothing result leaves the previous binding in place; the same holds in the blocks
            ' below.
            If Not dt8 Is Nothing Then
                dvgFood.DataSource = dt8
            End If
        End If

        ' "และ" requires both conditions. With "ทุกหมวด" the group clause is dropped and only the
        ' name filter remains.
        If op_tbx.Text = "และ" Then
            ssql2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid where fodname like '%" + Replace(Foodname_tbx.Text, "'", "''") + "%'" & IIf(foodgroup <> "", " and fodgrp = '" + foodgroup + "'", "")
            dt8 = objSQL.GetDataTable(ssql2, "tb1")
            If Not dt8 Is Nothing Then
                dvgFood.DataSource = dt8
            End If
        End If

        ' With no operator, the three blocks below split on name and group and never overlap.
        ' Group "ไม่ระบุ" searches by name only, an empty name searches by group only, and a name
        ' with a group asks the user to pick an operator.
        If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
            ssql3 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid where fodname like '%" + Replace(Foodname_tbx.Text, "'", "''") + "%' "
            dt8 = objSQL.GetDataTable(ssql3, "tb1")
            If Not dt8 Is Nothing Then
                dvgFood.DataSource = dt8
            End If
        End If

        If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            Dim ssql4 As String
            ' For "ทุกหมวด" the WHERE clause is omitted and every food row is returned.
            ssql4 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng " +
                    "FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & IIf(foodgroup <> "", "where fodgrp = '" + foodgroup + "'", "")
            dt8 = objSQL.GetDataTable(ssql4, "tb1")
            If Not dt8 Is Nothing Then
                dvgFood.DataSource = dt8
            End If
        End If

        If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            op_tbx.Focus()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub dvgFood_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgFood.CellClick
        ' RowIndex is -1 for the header row, which carries no data.
        If e.RowIndex <> -1 Then
            FoodSetName = dvgFood.Rows(e.RowIndex).Cells(2).Value.ToString()
            FoodSetGroup = dvgFood.Rows(e.RowIndex).Cells(3).Value.ToString()
            FoodSetSubGroup = dvgFood.Rows(e.RowIndex).Cells(4).Value.ToString()
            ' The "00.00" format pads to at least two integer digits, so 5 becomes "05.00" and
            ' 120.5 becomes "120.50".
            FoodSetPrice = Format(CDbl(dvgFood.Rows(e.RowIndex).Cells(5).Value.ToString()), "00.00")
            FoodSetSet = dvgFood.Rows(e.RowIndex).Cells(6).Value.ToString()
            FoodSetDiscount = dvgFood.Rows(e.RowIndex).Cells(7).Value.ToString()
            FoodSetProm = dvgFood.Rows(e.RowIndex).Cells(8).Value.ToString()
            FoodSetSusales = dvgFood.Rows(e.RowIndex).Cells(9).Value.ToString()
            FoodSetOutofstock = dvgFood.Rows(e.RowIndex).Cells(10).Value.ToString()
            FoodSetPrinter = dvgFood.Rows(e.RowIndex).Cells(11).Value.ToString()
            FoodSetMemo1 = dvgFood.Rows(e.RowIndex).Cells(12).Value.ToString()
            FoodSetMemo2 = dvgFood.Rows(e.RowIndex).Cells(13).Value.ToString()
            FoodSetMemo3 = dvgFood.Rows(e.RowIndex).Cells(14).Value.ToString()
            FoodSetDiagram = dvgFood.Rows(e.RowIndex).Cells(15).Value.ToString()
            ' Cells are read by grid column position, so the ID comes from cell 0 and grpid from
            ' cell 18. CInt requires both to hold whole numbers.
            FoodSetID = CInt(dvgFood.Rows(e.RowIndex).Cells(0).Value.ToString())
            FoodSetimage = dvgFood.Rows(e.RowIndex).Cells(16).Value.ToString()
            FoodSetflag_hide = dvgFood.Rows(e.RowIndex).Cells(17).Value.ToString()
            FoodSetgrpid = CInt(dvgFood.Rows(e.RowIndex).Cells(18).Value.ToString())
            ' The unit count is set to 1 for each added row; the grid's unit column is not read.
            FoodSetfodunit = 1


            ' Each click appends a new row, so clicking the same item twice adds it twice. The row
            ' just added is then addressed as the last row.
            foodset.Dvg_foodset.Rows.Add(1)
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(0).Value = FoodSetID
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(1).Value = FoodSetName
            ' Cell 2 takes the value of dvgFood's cell 20, which is not kept in any FoodSet field.
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(2).Value = dvgFood.Rows(e.RowIndex).Cells(20).Value.ToString()
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(3).Value = FoodSetPrice
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(4).Value = FoodSetPrinter
            foodset.Dvg_foodset.Rows(foodset.Dvg_foodset.Rows.Count - 1).Cells(5).Value = FoodSetfodunit


            ' The label keeps the cents of the sum.
            Dim totalWithCents As Double = CDbl(foodset.T_Anount_foodset.Text) + CDbl(FoodSetPrice)
            ' Example: a label of "1,200.00" plus a price of "50.00" gives 1250, shown as
            ' "1,250.00". A sum below 1 loses its leading zero, so 0.5 shows as ".50".
            foodset.T_Anount_foodset.Text = Format(totalWithCents, "#,###.00")
        End If


    End Sub

End Class
