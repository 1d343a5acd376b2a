' Runs a menu-item search form and hands the chosen item to the FoodDetail form. The user picks a
' group, picks an operator in op_tbx and types text, and the search builds a SQL query over
' fodmast, left-joined to printmast for the printer name, then binds the result to the dvgFood
' grid. The search runs from Button1 or from Enter in the name box. Clicking a result row copies
' its fields into public fields and into FoodDetail's controls, and reloads FoodDetail's option
' grid from special_spec_order and master_special. The form then closes itself.
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing

Public Class SearchFoodDetail

    ''' <summary>
    ''' Every query in this form goes through this object's GetDataTable, always with the table name
    ''' "tb1".
    ''' </summary>
    Dim objSQL As New Manage.ManageCon

    ''' <summary>
    ''' The public S* fields hold the values of the last clicked result row. Only dvgFood_CellClick
    ''' fills them, so they keep their defaults until a row is clicked.
    ''' </summary>
    Public SFoodName As String
    Public SFoodNameeng As String
    ''' <summary>
    ''' A cell value's string is assigned to this Integer by implicit conversion. A non-numeric
    ''' fodid would throw InvalidCastException at that point.
    ''' </summary>
    Public SFoodID As Integer
    Public SFoodgrpid As Integer
    Public SFoodSet As String
    Public SPFood_oldid As String

    ''' <summary>
    ''' Holds text already formatted with two decimals by the click handler, not a number.
    ''' </summary>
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
    Public SFoodComm As String

    ''' <summary>
    ''' dt9 holds the group list built in init_sub, dt8 holds the latest search result bound to
    ''' dvgFood, and dt10 holds the chosen item's special options.
    ''' </summary>
    Dim dt9 As New DataTable
    Dim dt8 As New DataTable
    Dim dt10 As New DataTable


    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' Runs the English relabelling first, then fills the filter controls, then empties the result
    ''' grid, so the form opens with no results shown.
    ''' </summary>
    Private Sub SearchFoodDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_SearchFoodDetail()
            flag_eng = True
        End If
        init_sub()
        Call clear_food_grid()

    End Sub

    ''' <summary>
    ''' Fills foodgroup_tbx with two fixed entries followed by the database groups, and resets
    ''' op_tbx. Because the fixed entries come first, index 0 is always "ไม่ระบุ", and "ทุกหมวด" is
    ''' index 1. Clearing the items first keeps a reload from duplicating entries.
    ''' </summary>
    Private Sub init_sub()
        Dim sql As String
        Dim i As Integer

        foodgroup_tbx.Items.Clear()

        ' DISTINCT keeps a repeated description from appearing twice. The filters leave out empty
        ' descriptions and groups whose Flag_hide is 'Y'.
        sql = "select distinct grpdesc from foodgrp where grpdesc <> '' and Flag_hide <> 'Y' order by grpdesc  "
        Try
            dt9 = objSQL.GetDataTable(sql, "tb1")
            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")

            For i = 0 To dt9.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt9.Rows.Item(i).Item(0))
            Next i
            ' Selecting index 0 makes "ไม่ระบุ" the default group, which together with the
            ' operator reset below selects the name-only query.
            foodgroup_tbx.SelectedIndex = 0

        Catch ex As Exception
            ' A failed query shows the message and stack trace but does not stop the form. op_tbx
            ' is still reset, because that line sits outside the Try.
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try

        op_tbx.Text = "ไม่ระบุ"

    End Sub

    ''' <summary>
    ''' Picks at most one query from the operator and group values, because the five If tests below
    ''' cannot match together. The chosen query runs and its result is bound to dvgFood. An operator
    ''' text matching none of the tests runs nothing and leaves the grid as it was.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim sql_1 As String
        Dim sql_2 As String
        Dim sql_5 As String
        Dim sql_6 As String
        Dim sql_7 As String
        Dim sql_8 As String
        Dim sql_9 As String
        Dim sql_10 As String


        Dim subgroup As String

        ' "ทุกหมวด" becomes an empty subgroup, which the AND and group-only queries read as "no
        ' group filter". Any other entry, "ไม่ระบุ" included, is used as the literal group name.
        If foodgroup_tbx.Text = "ทุกหมวด" Then
            subgroup = ""
        Else
            subgroup = foodgroup_tbx.Text
        End If

        ' Single quotes are doubled so the text stays inside the SQL string literal. For example,
        ' O'Neil becomes O''Neil in the LIKE patterns.
        Dim foodname As String = Foodname_tbx.Text.Replace("'", "''")
        subgroup = subgroup.Replace("'", "''")


        ' In demo mode every query carries TOP 20, so at most 20 rows come back. The queries are
        ' otherwise the same as in the real-data branch.
        If ShareValue.Demo = "Y" Then

            '+++++++++++++++++++++++++++++++ หาค่าแบบจำลอง

            If op_tbx.Text = "หรือ" Then


                ' The OR query matches the text anywhere in fodname, fodname_eng or old_fodid, or
                ' matches the group exactly. With the group "ทุกหมวด", the subgroup is empty, so
                ' the group side only matches rows whose fodgrp is an empty string.
                sql_7 = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                    & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                    & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp " _
                                    & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                    & " where (fodname like '%" _
                                    & foodname & "%' or fodname_eng like '%" _
                                    & foodname & "%' or old_fodid like '%" _
                                    & foodname & "%') " _
                                    & " or fodgrp = '" & subgroup & "' order by fodid"

                dt8 = objSQL.GetDataTable(sql_7, "tb1")
                ' A Nothing result leaves the grid bound to its previous data instead of clearing
                ' it.
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If

            If op_tbx.Text = "และ" Then


                ' The AND query always applies the text match, and adds the group condition only
                ' when subgroup is non-empty. For example, text "rice" with "ทุกหมวด" gives a
                ' text-only search.
                sql_8 = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                    & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                    & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp " _
                                    & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                    & " where (fodname like '%" _
                                    & foodname & "%' or fodname_eng like '%" _
                                    & foodname & "%' or old_fodid like '%" _
                                    & foodname & "%') " _
                                    & IIf(subgroup <> "", " and fodgrp = '" & subgroup & "' ", "") _
                                    & " order by fodid"


                dt8 = objSQL.GetDataTable(sql_8, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8

                End If

            End If

            ' When neither an operator nor a group is chosen, only the text match applies. An
            ' empty text gives '%%', which matches every row with non-null values in those
            ' columns.
            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then

                sql_9 = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                   & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                   & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp  " _
                                   & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                   & " where (fodname like '%" _
                                   & foodname & "%' or fodname_eng like '%" _
                                   & foodname & "%' or old_fodid like '%" _
                                   & foodname & "%')  " _
                                   & " order by fodid"

                dt8 = objSQL.GetDataTable(sql_9, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8

                End If

            End If

            ' This branch searches by group alone when the text is blank and a group is chosen.
            If op_tbx.Text = "ไม่ระบุ" And Trim((Foodname_tbx.Text)) = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then

                ' With "ทุกหมวด", subgroup is empty, so the IIf drops both the WHERE and the ORDER
                ' BY. The query then returns every fodmast row, capped at 20 here, in no set
                ' order.
                sql_10 = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                         & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                         & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp " _
                                         & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " _
                                         & IIf(subgroup <> "", "where fodgrp = '" & subgroup & "' " & " order by fodid", "")

                dt8 = objSQL.GetDataTable(sql_10, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If

            End If

            ' Text together with a group needs an explicit operator, so the user is warned and
            ' focus moves to op_tbx. No query runs in this case.
            If op_tbx.Text = "ไม่ระบุ" And Trim(Foodname_tbx.Text) <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
                Exit Sub
            End If

            '+++++++++++++++++++++++++++++++ หาค่าแบบจำลอง

        Else

            '+++++++++++++++++++++++++++++++ หาค่าจริง

            If op_tbx.Text = "หรือ" Then

                ' The real-data branch builds the same five cases as the demo branch, with no row
                ' limit.
                sql_1 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                    & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                    & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                    & " where (fodname like '%" _
                                    & foodname & "%' or fodname_eng like '%" _
                                    & foodname & "%' or old_fodid like '%" _
                                    & foodname & "%') " _
                                    & " or fodgrp = '" & subgroup & "' order by fodid"

                dt8 = objSQL.GetDataTable(sql_1, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If

            If op_tbx.Text = "และ" Then

                sql_2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                & " where (fodname like '%" _
                                & foodname & "%' or fodname_eng like '%" _
                                & foodname & "%' or old_fodid like '%" _
                                & foodname & "%') " _
                                & IIf(subgroup <> "", " and fodgrp = '" & subgroup & "' ", "") _
                                & " order by fodid"


                dt8 = objSQL.GetDataTable(sql_2, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8

                End If

            End If

            ' Name-only search, used when both the operator and the group are left at "ไม่ระบุ".
            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then

                sql_5 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                               & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                               & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp   FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                               & " where (fodname like '%" _
                               & foodname & "%' or fodname_eng like '%" _
                               & foodname & "%' or old_fodid like '%" _
                               & foodname & "%')  " _
                               & " order by fodid"

                dt8 = objSQL.GetDataTable(sql_5, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8

                End If

            End If

            If op_tbx.Text = "ไม่ระบุ" And Trim((Foodname_tbx.Text)) = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                ' As in demo mode, "ทุกหมวด" leaves no WHERE clause, so every row comes back.
                sql_6 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                           & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                           & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " _
                                           & IIf(subgroup <> "", "where fodgrp = '" & subgroup & "' " & " order by fodid", "")


                dt8 = objSQL.GetDataTable(sql_6, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If

            ' The same guard as in demo mode, for text plus a group with no operator.
            If op_tbx.Text = "ไม่ระบุ" And Trim(Foodname_tbx.Text) <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
                Exit Sub
            End If
        End If
        '+++++++++++++++++++++++++++++++ หาค่าจริง

    End Sub

    ''' <summary>
    ''' Closes the form without touching FoodDetail.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties FoodDetail's option grid. The loop bound is read once, and each pass removes index 0
    ''' while the count shrinks. For example, 3 rows give passes 0, 1 and 2, each removing the
    ''' current first row.
    ''' </summary>
    Private Sub clear_grid()
        Dim i As Integer
        For i = 0 To FoodDetail.dgvSpec.Rows.Count - 1
            FoodDetail.dgvSpec.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Uses the same remove-first-row loop on the result grid. It is called on Load to start with
    ''' an empty grid.
    ''' </summary>
    Private Sub clear_food_grid()
        Dim i As Integer
        For i = 0 To dvgFood.Rows.Count - 1
            dvgFood.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the public fields and into FoodDetail's controls. It then
    ''' rebuilds FoodDetail's option grid for that item and closes this form.
    ''' </summary>
    Private Sub dvgFood_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgFood.CellClick
        ' RowIndex -1 is the column header, so header clicks are ignored.
        If e.RowIndex <> -1 Then
            SFoodName = dvgFood.Rows(e.RowIndex).Cells("fodname").Value.ToString()
            SFoodGroup = dvgFood.Rows(e.RowIndex).Cells("fodgrp").Value.ToString()
            SFoodSubGroup = dvgFood.Rows(e.RowIndex).Cells("fodcat").Value.ToString()
            ' The price goes through Double into the "00.00" format. For example, 5.5 becomes
            ' "05.50" and 125 becomes "125.00".
            SFoodPrice = Format(CDbl(dvgFood.Rows(e.RowIndex).Cells("fodprice").Value.ToString()), "00.00")
            SFoodSet = dvgFood.Rows(e.RowIndex).Cells("fodset").Value.ToString()
            SFoodDiscount = dvgFood.Rows(e.RowIndex).Cells("fdiscount").Value.ToString()
            SFoodProm = dvgFood.Rows(e.RowIndex).Cells("fodprom").Value.ToString()
            SFoodSusales = dvgFood.Rows(e.RowIndex).Cells("fodsusales").Value.ToString()
            SFoodOutofstock = dvgFood.Rows(e.RowIndex).Cells("outofstock").Value.ToString()
            SFoodPrinter = dvgFood.Rows(e.RowIndex).Cells("printername").Value.ToString()
            SFoodMemo1 = dvgFood.Rows(e.RowIndex).Cells("fodmemo1").Value.ToString()
            SFoodMemo2 = dvgFood.Rows(e.RowIndex).Cells("fodmemo2").Value.ToString()
            SFoodMemo3 = dvgFood.Rows(e.RowIndex).Cells("fodmemo3").Value.ToString()
            SFoodDiagram = dvgFood.Rows(e.RowIndex).Cells("diagram").Value.ToString()
            SFoodID = dvgFood.Rows(e.RowIndex).Cells("fodid").Value.ToString()
            SFoodimage = dvgFood.Rows(e.RowIndex).Cells("fod_image").Value.ToString
            SFoodflag_hide = dvgFood.Rows(e.RowIndex).Cells("flag_hide").Value.ToString
            SFoodgrpid = dvgFood.Rows(e.RowIndex).Cells("grpid").Value.ToString
            SFoodNameeng = dvgFood.Rows(e.RowIndex).Cells("fodname_eng").Value.ToString
            SPFood_oldid = dvgFood.Rows(e.RowIndex).Cells("old_fodid").Value.ToString
            SFoodComm = dvgFood.Rows(e.RowIndex).Cells("com").Value.ToString

            ' These assignments write straight into FoodDetail's controls, so that form shows the
            ' chosen item's values.
            FoodDetail.fodname_tbx.Text = SFoodName
            FoodDetail.fodgrp_cmb.Text = SFoodGroup
            FoodDetail.fodsubgrp_cmb.Text = SFoodSubGroup
            FoodDetail.fodprice_tbx.Text = SFoodPrice
            FoodDetail.fodset_cmb.Text = SFoodSet
            FoodDetail.fdiscount_cmb.Text = SFoodDiscount
            FoodDetail.fodprom_tbx.Text = SFoodProm
            FoodDetail.fodsusales_cmb.Text = SFoodSusales
            FoodDetail.outofstock_cmb.Text = SFoodOutofstock
            FoodDetail.fodprinter_cmb.Text = SFoodPrinter
            FoodDetail.fodmemo1_tbx.Text = SFoodMemo1
            FoodDetail.fodmemo2_tbx.Text = SFoodMemo2
            FoodDetail.fodmemo3_tbx.Text = SFoodMemo3
            FoodDetail.diagram_tbx.Text = SFoodDiagram
            FoodDetail.fodid_tbx.Text = SFoodID
            FoodDetail.old_fodid.Text = SPFood_oldid
            FoodDetail.com_tbx.Text = SFoodComm
            ' Stores the name as loaded, separately from the editable text box.
            FoodDetail.old_food_name = SFoodName
            ' A stored image name is joined to ShareValue.SavePath to give the picture path. An
            ' empty name clears the location, and the next line puts in FoodDetail's default
            ' picture.
            FoodDetail.t_picture.ImageLocation = IIf(SFoodimage <> "", ShareValue.SavePath + SFoodimage, "")
            If SFoodimage = "" Then FoodDetail.t_picture.Image = FoodDetail.default_pic
            FoodDetail.flag_hide_tbx.Text = SFoodflag_hide
            ' SelectedValue is set after Text, so the group combo ends up selected by grpid.
            FoodDetail.fodgrp_cmb.SelectedValue = SFoodgrpid
            FoodDetail.fodname_eng.Text = SFoodNameeng

            Dim sql2 As String
            Dim i As Integer
            ' The old rows are cleared before the refill, so options from a previously chosen item
            ' do not stay in the grid.
            clear_grid()

            ' Options join master_special on both the description and the group id. spfodid is
            ' compared as a number with SFoodID unquoted, and the rows come sorted by group,
            ' description and price.
            sql2 = "SELECT specgrp,specialdesc,specialdesc_eng,specprice,msp_background FROM special_spec_order " & _
                    "INNER JOIN master_special ON special_spec_order.specialdesc = master_special.msp_name " & _
                    "and special_spec_order.specgrpid = master_special.msp_grpid " & _
                    "where specialdesc <> '' and spfodid = " & SFoodID & " order by  specgrp,specialdesc,specprice "
            dt10 = objSQL.GetDataTable(sql2, "tb1")
            For i = 0 To dt10.Rows.Count - 1
                ' Adds one row and then addresses it as the grid's last row. Its five cells get
                ' the five query columns in SELECT order.
                FoodDetail.dgvSpec.Rows.Add(1)
                FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Value = dt10.Rows.Item(i).Item(0)
                FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Value = dt10.Rows.Item(i).Item(1)
                FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Value = dt10.Rows.Item(i).Item(2)
                FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Value = dt10.Rows.Item(i).Item(3)
                FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Value = dt10.Rows.Item(i).Item(4)
                ' Rows are tinted by their specgrp value: four named groups each get their own
                ' colour.
                If dt10.Rows.Item(i).Item(0) = "วิธีปรุง" Then
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Lavender
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Lavender
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Lavender
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Lavender
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Lavender

                ElseIf dt10.Rows.Item(i).Item(0) = "ครัว" Then
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.LemonChiffon
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.LemonChiffon
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.LemonChiffon
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.LemonChiffon
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.LemonChiffon
                ElseIf dt10.Rows.Item(i).Item(0) = "ผัก" Then
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.MistyRose
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.MistyRose
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.MistyRose
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.MistyRose
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.MistyRose
                ElseIf dt10.Rows.Item(i).Item(0) = "เนื้อสัตว์" Then
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.AliceBlue
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.AliceBlue
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.AliceBlue
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.AliceBlue
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.AliceBlue
                Else
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Honeydew
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Honeydew
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Honeydew
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Honeydew
                    FoodDetail.dgvSpec.Rows(FoodDetail.dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Honeydew


                End If

            Next i

            ' The form closes only after FoodDetail has been filled, so one click both picks the
            ' item and returns to FoodDetail.
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the name box repeats the search without the Demo check, so these queries
    ''' never carry TOP 20.
    ''' </summary>
    Private Sub Foodname_tbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Foodname_tbx.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            Dim sql_1 As String
            Dim sql_2 As String
            Dim sql_4 As String
            Dim sql_5 As String
            Dim subgroup As String


            ' Maps the group the same way as Button1_Click: "ทุกหมวด" becomes empty, and any other
            ' entry is used as typed.
            If foodgroup_tbx.Text = "ทุกหมวด" Then
                subgroup = ""
            Else
                subgroup = foodgroup_tbx.Text
            End If

            Dim foodname As String = Foodname_tbx.Text.Replace("'", "''")
            subgroup = subgroup.Replace("'", "''")

            ' The OR, AND, name-only and group-only queries here match the real-data branch of
            ' Button1_Click.
            If op_tbx.Text = "หรือ" Then


                sql_1 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                    & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                    & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp " _
                                    & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                    & " where (fodname like '%" _
                                    & foodname & "%' or fodname_eng like '%" _
                                    & foodname & "%' or old_fodid like '%" _
                                    & foodname & "%') " _
                                    & " or fodgrp = '" & subgroup & "' order by fodid"

                dt8 = objSQL.GetDataTable(sql_1, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If

            If op_tbx.Text = "และ" Then

                sql_2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                    & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                    & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp " _
                                    & " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                                    & " where (fodname like '%" _
                                    & foodname & "%' or fodname_eng like '%" _
                                    & foodname & "%' or old_fodid like '%" _
                                    & foodname & "%') " _
                                    & IIf(subgroup <> "", " and fodgrp = '" & subgroup & "' ", "") _
                                    & " order by fodid"
                dt8 = objSQL.GetDataTable(sql_2, "tb1")

                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If

            End If


            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then

                sql_4 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                               & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                               & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp   FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid" _
                               & " where (fodname like '%" _
                               & foodname & "%' or fodname_eng like '%" _
                               & foodname & "%' or old_fodid like '%" _
                               & foodname & "%')  " _
                               & " order by fodid"


                dt8 = objSQL.GetDataTable(sql_4, "tb1")


                If Not dt8 Is Nothing Then

                    dvgFood.DataSource = dt8

                End If

            End If


            ' As there, "ทุกหมวด" with blank text drops both WHERE and ORDER BY and returns all
            ' rows.
            If op_tbx.Text = "ไม่ระบุ" And Trim(Foodname_tbx.Text) = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then

                sql_5 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom," _
                                           & "fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid" _
                                           & " ,fod_image,flag_hide,grpid,fodname_eng,old_fodid,Commission_emp  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " _
                                           & IIf(subgroup <> "", "where fodgrp = '" & subgroup & "' " & " order by fodid", "")


                dt8 = objSQL.GetDataTable(sql_5, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If

            ' Text plus a group with no operator shows the same warning and runs no query.
            If op_tbx.Text = "ไม่ระบุ" And Trim(Foodname_tbx.Text) <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
                Exit Sub
            End If


        End If


    End Sub


End Class
