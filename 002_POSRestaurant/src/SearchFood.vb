' Lets the user search menu items and add one to the open order. Loading fills the group combo
' from foodgrp, with two fixed entries at the top. Button1, or Enter in the name box, builds one
' SQL query from the name text, the selected group and the op_tbx operator, then binds the result
' to dvgFood. Clicking a row copies its columns into the public SFood fields and checks the
' out-of-stock flag. It then gets a quantity and either raises the last matching order line or
' saves a new line through Order_frm, then closes.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Math
Public Class SearchFood
    ''' <summary>
    ''' Every query on this form goes through this connection helper's GetDataTable, which returns a
    ''' DataTable.
    ''' </summary>
    Dim objSQL As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' The public SFood fields are filled from the clicked grid row in dvgFood_CellClick and hold
    ''' their values after the form closes.
    ''' </summary>
    Public SFoodName, SFoodNameeng As String
    Public SFoodgrpid As Integer
    Public SFoodSet, SFoodID, SFoodprintid As String
    Public SPFood_oldid As String
    Public SFoodPrice, SFoodSusales, SFoodOutofstock As String
    Public SFoodDiscount, SFoodProm As String
    Public SFoodGroup, SFoodSubGroup, SFoodPrinter As String
    Public SFoodMemo1 As String
    Public SFoodMemo2 As String
    Public SFoodMemo3 As String
    Public SFoodDiagram As String
    Public SFoodimage As String
    Public SFoodflag_hide As String
    ''' <summary>
    ''' dt9 holds the group list loaded by init_sub, and dt8 holds the latest search result bound to
    ''' dvgFood.
    ''' </summary>
    Dim dt9 As New DataTable
    Dim dt8 As New DataTable
    Dim dt10 As New DataTable
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub SearchFoodDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language switch runs before init_sub, so the group combo is filled after EngClass
        ' has adjusted the form.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_SearchFood()
            flag_eng = True
        End If
        Dim f As New FormFader
        f.SetscreenCenter(Me)
        ' init_sub clears the combo first, so reloading the form rebuilds the list instead of
        ' appending duplicates.
        init_sub()
        ' Empties any rows left in the results grid so that each opening starts with no results.
        Call clear_food_grid()
    End Sub
    ''' <summary>
    ''' Fills the group combo: "ไม่ระบุ" at index 0 and "ทุกหมวด" at index 1, then every distinct
    ''' non-empty, non-hidden grpdesc in ascending order.
    ''' </summary>
    Private Sub init_sub()

        Dim sql2 As String

        foodgroup_tbx.Items.Clear()

        ' Blank descriptions and rows with Flag_hide = 'Y' are excluded, and DISTINCT keeps a
        ' description that appears in several rows from being listed twice.
        sql2 = " select distinct grpdesc from foodgrp where grpdesc <> '' and Flag_hide <> 'Y' order by grpdesc  "
        Try
            ' If this call throws, the two fixed entries below are never added and the error is
            ' shown with its stack trace, leaving the combo empty.
            dt9 = objSQL.GetDataTable(sql2, "tb1")
            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")

            For R As Integer = 0 To dt9.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt9.Rows(R).Item(0))
            Next
            ' Index 0 is "ไม่ระบุ", so a fresh form starts with no group filter. The search
            ' handlers test this exact text.
            foodgroup_tbx.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try

        ' The operator starts as "ไม่ระบุ", which with the default group selects the name-only
        ' query in the search handlers.
        op_tbx.Text = "ไม่ระบุ"

    End Sub


    ''' <summary>
    ''' Runs at most one query, chosen by op_tbx and the group combo: "หรือ" ORs the name match with
    ''' the group, "และ" ANDs them, and "ไม่ระบุ" searches by name only or by group only. Any other
    ''' operator text runs nothing. In demo mode each query is limited with TOP 20.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim str, g_str, gx_str, gy_str, sc_str As String
        ' Doubling single quotes keeps the text inside its SQL string literal, for example chef's
        ' becomes chef''s.
        Dim food_txt As String = Replace(Me.Foodname_tbx.Text, "'", "''")
        ' "ทุกหมวด" maps to an empty group string, and the later branches test for that empty
        ' value to drop the group condition.
        If foodgroup_tbx.Text = "ทุกหมวด" Then
            g_str = ""
        Else
            g_str = Replace(foodgroup_tbx.Text, "'", "''")
        End If

        If ShareValue.Demo = "Y" Then
            If op_tbx.Text = "หรือ" Then
                ' The name text is matched with LIKE against the Thai name, the English name and
                ' old_fodid, so an empty name gives '%%' and matches every non-null value.
                sc_str = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                " or fodgrp = '" & g_str & "' " & _
                " order by fodid"
                dt8 = objSQL.GetDataTable(sc_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            ' With "ทุกหมวด" or "ไม่ระบุ" selected, the fodgrp filter is left out.
            If op_tbx.Text = "และ" Then
                gy_str = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                IIf(g_str <> "" And foodgroup_tbx.Text <> "ไม่ระบุ", " and fodgrp = '" & g_str & "' ", "") & _
                " order by fodid"
                dt8 = objSQL.GetDataTable(gy_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            ' With both the operator and the group unspecified, only the name condition is
            ' applied. An empty name then lists every row whose fields are non-null under the LIKE
            ' tests.
            If (op_tbx.Text = "ไม่ระบุ") And (foodgroup_tbx.Text = "ไม่ระบุ") Then
                gx_str = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%')  " & _
                " order by fodid "
                dt8 = objSQL.GetDataTable(gx_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            ' Group-only search when no name is typed. With "ทุกหมวด", g_str is empty, so the IIf
            ' yields no WHERE and no ORDER BY, and the query lists fodmast unfiltered (the top 20
            ' in demo mode).
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) = "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                str = "SELECT top 20 fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                IIf(g_str <> "", "where fodgrp = '" & g_str & "' " & _
                " order by fodid", "")
                dt8 = objSQL.GetDataTable(str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            ' A name and a specific group with no operator is refused. The message asks for และ or
            ' หรือ, and focus moves to op_tbx so the user can pick one.
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) <> "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                System.Windows.Forms.MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                op_tbx.Focus()
                Exit Sub
            End If
        Else
            If op_tbx.Text = "หรือ" Then
                sc_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                " or fodgrp = '" & g_str & "' " & _
                " order by fodid"
                dt8 = objSQL.GetDataTable(sc_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If op_tbx.Text = "และ" Then
                gy_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                IIf(g_str <> "" And foodgroup_tbx.Text <> "ไม่ระบุ", " and fodgrp = '" & g_str & "' ", "") & _
                " order by fodid"
                dt8 = objSQL.GetDataTable(gy_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If (op_tbx.Text = "ไม่ระบุ") And (foodgroup_tbx.Text = "ไม่ระบุ") Then
                gx_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%')  " & _
                " order by fodid "
                dt8 = objSQL.GetDataTable(gx_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) = "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                IIf(g_str <> "", "where fodgrp = '" & g_str & "' " & _
                " order by fodid", "")
                dt8 = objSQL.GetDataTable(str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) <> "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                System.Windows.Forms.MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                op_tbx.Focus()
                Exit Sub
            End If

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes row 0 once for each row present at the start; the For bound is computed once, so the
    ''' count shrinking during the loop does not matter.
    ''' </summary>
    Private Sub clear_grid()
        For i = 0 To FoodDetail.dgvSpec.Rows.Count - 1
            FoodDetail.dgvSpec.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Uses the same remove-first-row loop on the results grid, which is called from Load before
    ''' any DataSource is bound.
    ''' </summary>
    Private Sub clear_food_grid()
        For i = 0 To dvgFood.Rows.Count - 1
            dvgFood.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Clicks on the header row (RowIndex -1) are ignored. Every other click reads the row by
    ''' column name, so the grid columns must keep the SQL column names used in the queries.
    ''' </summary>
    Private Sub dvgFood_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgFood.CellClick
        If Not e.RowIndex = -1 Then
            SFoodName = dvgFood.Rows(e.RowIndex).Cells("fodname").Value.ToString
            SFoodGroup = dvgFood.Rows(e.RowIndex).Cells("fodgrp").Value.ToString
            SFoodSubGroup = dvgFood.Rows(e.RowIndex).Cells("fodcat").Value.ToString
            ' The price is normalised through Double to two decimals, for example 5 becomes
            ' "05.00", and is parsed back with CDec below.
            SFoodPrice = Format(CType(dvgFood.Rows(e.RowIndex).Cells("fodprice").Value.ToString, Double), "00.00")
            SFoodSet = dvgFood.Rows(e.RowIndex).Cells("fodset").Value.ToString
            SFoodDiscount = dvgFood.Rows(e.RowIndex).Cells("fdiscount").Value.ToString
            SFoodProm = dvgFood.Rows(e.RowIndex).Cells("fodprom").Value.ToString
            SFoodSusales = dvgFood.Rows(e.RowIndex).Cells("fodsusales").Value.ToString
            SFoodOutofstock = dvgFood.Rows(e.RowIndex).Cells("outofstock").Value.ToString
            SFoodPrinter = dvgFood.Rows(e.RowIndex).Cells("printername").Value.ToString
            SFoodprintid = dvgFood.Rows(e.RowIndex).Cells("fodprinter").Value.ToString
            SFoodMemo1 = dvgFood.Rows(e.RowIndex).Cells("fodmemo1").Value.ToString
            SFoodMemo2 = dvgFood.Rows(e.RowIndex).Cells("fodmemo2").Value.ToString
            SFoodMemo3 = dvgFood.Rows(e.RowIndex).Cells("fodmemo3").Value.ToString
            SFoodDiagram = dvgFood.Rows(e.RowIndex).Cells("diagram").Value.ToString
            SFoodID = dvgFood.Rows(e.RowIndex).Cells("fodid").Value.ToString
            SFoodimage = dvgFood.Rows(e.RowIndex).Cells("fod_image").Value.ToString
            SFoodflag_hide = dvgFood.Rows(e.RowIndex).Cells("flag_hide").Value.ToString
            ' grpid is converted through its text form, so the cell must hold text that parses as
            ' an Integer.
            SFoodgrpid = CType(dvgFood.Rows(e.RowIndex).Cells("grpid").Value.ToString, Integer)
            SFoodNameeng = dvgFood.Rows(e.RowIndex).Cells("fodname_eng").Value.ToString
            SPFood_oldid = dvgFood.Rows(e.RowIndex).Cells("old_fodid").Value.ToString

            Dim Times_Qty As Decimal = 0
            Dim Times_S_QTY As Decimal = 0

            ' An out-of-stock item shows Msgbox_frm1 and leaves this form open so another item can
            ' be chosen.
            If SFoodOutofstock = "Y" Then
                Msgbox_frm1.ShowDialog()
                Exit Sub
            Else

                ' Items with fodsusales = "Y" ask for a quantity through Calculator, with type
                ' reset to empty first. Other items get a quantity of 1 written into the same
                ' textbox, so the code below reads one place either way.
                If SFoodSusales = "Y" Then
                    Calculator.type = ""
                    Calculator.ShowDialog()
                Else
                    Calculator.TextBox1.Text = 1
                End If


                ' A quantity of 0 adds nothing, but the form still closes below.
                If Calculator.TextBox1.Text <> 0 Then
                    Times_S_QTY = CDec(Calculator.TextBox1.Text)
                    If SFoodSusales = "Y" Then
                        ' For fodsusales items the line total is rounded to a whole number by
                        ' CInt, which rounds halves to even. For example, 1.5 × 45.50 = 68.25
                        ' gives 68, and 2.5 gives 2.
                        Times_Qty = CInt(Calculator.TextBox1.Text * CDec(SFoodPrice)) / 1
                    Else
                        Times_Qty = Calculator.TextBox1.Text * CDec(SFoodPrice)
                    End If

                    If Order_frm.DataGridView1.Rows.Count <> 0 Then
                        ' If the last order line is the same food with status "ปกติ", its quantity
                        ' is raised by the new amount instead of adding a line. For example,
                        ' picking the same dish twice in a row gives one line with the two
                        ' quantities added.
                        If Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = SFoodID And Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_stat").Value = "ปกติ" Then
                            Order_frm.sel_ordid = CInt(Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordid").Value)
                            Order_frm.UpdateOrderQTY(Times_S_QTY)
                            ' The order grid is rebound after the update, and the method exits so
                            ' SaveOrder is not also called.
                            Order_frm.BindOrder("Load", 0)
                            Me.Close()
                            Exit Sub
                        End If
                    End If

                    ' The selection is handed to Order_frm through its sel_ fields, which
                    ' SaveOrder reads; they must all be set before the call. The _sp names take
                    ' the same values as the plain names.
                    Order_frm.sel_food_id = CInt(SFoodID)
                    Order_frm.sel_food_name = SFoodName
                    Order_frm.sel_food_name_sp = SFoodName
                    Order_frm.sel_food_qty = Times_S_QTY
                    Order_frm.sel_food_type = SFoodSusales
                    ' Formatting with "0,0.00" and parsing back rounds the total to two decimals,
                    ' for example 1234.567 becomes "1,234.57" and then 1234.57.
                    Order_frm.sel_food_price = CDec(Format(Times_Qty, "0,0.00"))
                    Order_frm.sel_food_printer = SFoodprintid
                    Order_frm.sel_food_name_eng = SFoodNameeng
                    Order_frm.sel_food_name_eng_sp = SFoodNameeng
                    Order_frm.SaveOrder()
                    ' Rebinding reloads the order grid so the new line appears before this form
                    ' closes.
                    Order_frm.BindOrder("Load", 0)

                End If

                Me.Close()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter in the name box runs the same five query cases as Button1 without the demo TOP 20
    ''' branch, so results here are never limited. Other keys pass through unchanged.
    ''' </summary>
    Private Sub Foodname_tbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Foodname_tbx.KeyPress
        Dim str, g_str, gx_str, gy_str, sc_str As String
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim food_txt As String = Replace(Me.Foodname_tbx.Text, "'", "''")
            If foodgroup_tbx.Text = "ทุกหมวด" Then
                g_str = ""
            Else
                g_str = Replace(foodgroup_tbx.Text, "'", "''")
            End If
            If op_tbx.Text = "หรือ" Then
                sc_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                    "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                    " or fodgrp = '" & g_str & "' " & _
                    " order by fodid"
                dt8 = objSQL.GetDataTable(sc_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If op_tbx.Text = "และ" Then
                gy_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%') " & _
                IIf(g_str <> "" And foodgroup_tbx.Text <> "ไม่ระบุ", " and fodgrp = '" & g_str & "' ", "") & _
                " order by fodid"
                dt8 = objSQL.GetDataTable(gy_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If (op_tbx.Text = "ไม่ระบุ") And (foodgroup_tbx.Text = "ไม่ระบุ") Then
                gx_str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid  FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                "where (fodname like '%" & food_txt & "%' or fodname_eng like '%" & food_txt & "%' or old_fodid like '%" & food_txt & "%')  " & _
                " order by fodid "
                dt8 = objSQL.GetDataTable(gx_str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) = "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                str = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock, printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid,fodname_eng,fodprinter,old_fodid FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                IIf(g_str <> "", "where fodgrp = '" & g_str & "' " & _
                " order by fodid", "")
                dt8 = objSQL.GetDataTable(str, "tb1")
                If Not dt8 Is Nothing Then
                    dvgFood.DataSource = dt8
                End If
            End If
            ' The rejected name-plus-group case is shown the same message as Button1, and focus
            ' moves to op_tbx.
            If (op_tbx.Text = "ไม่ระบุ") And (Trim(Foodname_tbx.Text) <> "") And (foodgroup_tbx.Text <> "ไม่ระบุ") Then
                System.Windows.Forms.MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                op_tbx.Focus()
                Exit Sub
            End If
        End If
    End Sub

End Class
