Imports POS_Restaurant.Manage
''' <summary>
''' A food picker dialog. It searches fodmast by name and/or group, and a click on a result row
''' writes that food into frmFoodformula, refills its ingredient grid and closes this form.
''' </summary>
Public Class frmfoodlist
    ''' <summary>
    ''' Used only on Load, when ShareValue.POS_language is "English".
    ''' </summary>
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance

    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Reset to 0 both on Load and when Button3 closes the form.
    ''' </summary>
    Public foodID As Integer
    Public PtxtName As String = ""
    ''' <summary>
    ''' Holds the latest search result bound to dgvfood; every successful search replaces it, so the
    ''' grid always shows one query's rows.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Group names read by init_sub to fill foodgroup_tbx.
    ''' </summary>
    Dim dt2 As New DataTable
    ''' <summary>
    ''' "copy" switches every search to an inner join on food_formula, so only foods that already
    ''' have formula rows are listed. It also makes a row click fill frmFoodformula.copyname instead
    ''' of txtid/txtfood. Any other value lists all foods through a left join.
    ''' </summary>
    Public type As String = ""
    ''' <summary>
    ''' Set from the clicked row's fodid in copy mode. The string is converted implicitly to
    ''' Integer, and showDetail puts it into its query in place of txtid.
    ''' </summary>
    Public SFoodID_for As Integer


    Private Sub frmfoodlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' flag_eng keeps the English relabelling to one run per instance, even if Load fires
        ' again.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmfoodlist()
            flag_eng = True
        End If
        'ทำให้ฟอร์มแรกอยู่กลางจอ
        Dim ObjAcc As New FormFader
        ObjAcc.SetscreenCenter(Me)
        foodID = 0
        ' Wait cursor around init_sub because it queries the database before the form is usable.
        Me.Cursor = Cursors.WaitCursor
        init_sub()
        Me.Cursor = Cursors.Arrow

        ' The title is chosen after init_sub; copy mode names the list as foods whose formula is
        ' already linked.
        If type = "copy" Then
            Me.Text = "รายการอาหารที่มีการผูกสูตรอาหารแล้ว"

        Else
            Me.Text = "รายการอาหาร"

        End If

    End Sub

    ''' <summary>
    ''' Prepares the search controls: two fixed choices plus every distinct group name, the operator
    ''' set to the not-specified entry, and an empty result grid. Called only from Load, so the
    ''' combo items are not duplicated.
    ''' </summary>
    Private Sub init_sub()
        Dim str As String = "select distinct grpdesc from foodgrp order by grpdesc"

        Try
            ' Any exception, including a Nothing result reaching dt2.Rows, is shown in a message
            ' box, and the combo keeps only the items added before the failure.
            dt2 = ObjAcc.GetDataTable(str, "tb1")

            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")
            For i As Integer = 0 To dt2.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt2.Rows(i)(0))
            Next
            ' Index 0 is the not-specified entry, so the first search, with no operator chosen,
            ' falls into the name-only branch.
            foodgroup_tbx.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine + ex.StackTrace, "Error")
        End Try

        ' The not-specified operator means a single-condition search; Button2 then picks the
        ' name-only or group-only query.
        op_tbx.Text = "ไม่ระบุ"

        ' The loop bound is read once, so removing index 0 that many times empties the grid row by
        ' row.
        For i As Integer = 0 To dgvfood.Rows.Count - 1
            dgvfood.Rows.RemoveAt(0)
        Next


    End Sub

    ''' <summary>
    ''' Runs one of four independent query blocks chosen by op_tbx, foodgroup_tbx and txtName. The
    ''' conditions exclude each other, so at most one query runs. If op_tbx holds any other text,
    ''' nothing runs and the grid keeps its old rows. Each block has a copy variant and a normal
    ''' variant, and txtName_KeyPress repeats this same logic for the Enter key.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim groupstr, food_condition_str2, food_condition_str3, food_condition_str4, food_condition_str5 As String
        ' Single quotes are doubled so the text can sit inside a SQL literal, e.g. O'Neil becomes
        ' O''Neil.
        Dim nameText As String = txtName.Text.Replace("'", "''")

        ' "All groups" maps to an empty groupstr. The and-branch and group-only branch then drop
        ' the group filter, but the or-branch still compares fodgrp = ''. If the not-specified
        ' entry is selected with an operator, its label itself becomes groupstr.
        If foodgroup_tbx.Text = "ทุกหมวด" Then
            groupstr = ""
        Else
            groupstr = foodgroup_tbx.Text.Replace("'", "''")
        End If


        If op_tbx.Text = "หรือ" Then
            If type = "copy" Then
                ' The inner join to the distinct fodid list keeps only foods with at least one
                ' formula row. DISTINCT stops a food appearing once per ingredient, and the
                ' formula column is a constant label.
                food_condition_str2 = "SELECT fodmast.fodid, fodmast.fodname,fodprice," _
                + " fodmast.fodgrp,'ผูกสูตรอาหารแล้ว' as formula  " _
                + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid)" _
                + " inner join (select distinct fodid from food_formula) C" _
                + " on fodmast.fodid = C.fodid where fodname like '%" _
                + nameText + "%' or fodgrp = '" + groupstr + "'"
            Else
                ' The left join keeps every food; CASE yields the linked label when food_formula
                ' has the fodid and '' otherwise.
                food_condition_str2 = "SELECT fodmast.fodid, fodmast.fodname, fodmast.fodprice," _
                + " fodmast.fodgrp,CASE WHEN E.fodid is null" _
                + " then '' else 'ผูกสูตรอาหารแล้ว' end as formula " _
                + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                + " left join (select distinct fodid from food_formula)E " _
                + " on fodmast.fodid = E.fodid where fodname like '%" _
                + nameText + "%' or fodgrp = '" + groupstr + "'"
            End If

            ' A Nothing result leaves the previous binding in place; otherwise the new table
            ' replaces the grid's contents.
            dt = ObjAcc.GetDataTable(food_condition_str2, "tb1")
            If dt IsNot Nothing Then
                dgvfood.DataSource = dt
            End If
        End If

        If op_tbx.Text = "และ" Then
            If type = "copy" Then
                ' The group condition is appended with "and" only when a specific group is chosen,
                ' so "all groups" reduces this to the name filter.
                food_condition_str3 = " SELECT fodmast.fodid, fodmast.fodname, " _
                + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
                + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                + " inner join (select distinct fodid from food_formula) C" _
                + " on fodmast.fodid = C.fodid where fodname like '%" _
                + nameText + "%' " & IIf(groupstr <> "", "and fodgrp = '" + groupstr + "'", "")
            Else
                food_condition_str3 = " SELECT fodmast.fodid, fodmast.fodname, " _
                + "fodmast.fodprice, fodmast.fodgrp,CASE WHEN " _
                + " E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula" _
                + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                + " left join (select distinct fodid from food_formula)E " _
                + " on fodmast.fodid = E.fodid where fodname like '%" _
                + nameText + "%' " & IIf(groupstr <> "", "and fodgrp = '" + groupstr + "'", "")
            End If

            dt = ObjAcc.GetDataTable(food_condition_str3, "tb1")
            If dt IsNot Nothing Then
                dgvfood.DataSource = dt
            End If
        End If

        ' Name-only search; an empty txtName gives like '%%', which matches every food with a
        ' non-null name.
        If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
            If type = "copy" Then
                food_condition_str4 = "SELECT fodmast.fodid, fodmast.fodname, " _
                + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
                + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                + " inner join (select distinct fodid from food_formula) C " _
                + "on fodmast.fodid = C.fodid  where fodname like '%" _
                + nameText + "%' "
            Else
                food_condition_str4 = "SELECT fodmast.fodid, fodmast.fodname, " _
                + "fodmast.fodprice, fodmast.fodgrp,CASE WHEN " _
                + " E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula" _
                + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                + " left join (select distinct fodid from food_formula)E " _
                + " on fodmast.fodid = E.fodid where fodname like '%" _
                + nameText + "%' "
            End If


            dt = ObjAcc.GetDataTable(food_condition_str4, "tb1")
            If dt IsNot Nothing Then
                dgvfood.DataSource = dt
            End If
        End If


        ' Group-only search, used when the name box is empty; "all groups" leaves no WHERE clause,
        ' so every food is listed.
        If op_tbx.Text = "ไม่ระบุ" And txtName.Text = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            If type = "copy" Then
                food_condition_str5 = "SELECT fodmast.fodid, fodmast.fodname, " _
      + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
      + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
      + " inner join (select distinct fodid from food_formula) C" _
      + " on fodmast.fodid = C.fodid  " _
      & IIf(groupstr <> "", "where fodgrp = '" + groupstr + "'", "")
            Else
                food_condition_str5 = "SELECT fodmast.fodid, fodmast.fodname, fodmast.fodprice, " _
                 + "fodmast.fodgrp,CASE WHEN  E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula " _
                 + "FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                 + " left join (select distinct fodid from food_formula)E " _
                 + " on fodmast.fodid = E.fodid " & IIf(groupstr <> "", "where fodgrp = '" + groupstr + "'", "")
            End If


            dt = ObjAcc.GetDataTable(food_condition_str5, "tb1")
            If dt IsNot Nothing Then
                dgvfood.DataSource = dt
            End If

        End If

        ' A name and a specific group without an operator is ambiguous. The user is asked to
        ' choose and/or, op_tbx gets focus, and no query runs.
        If op_tbx.Text = "ไม่ระบุ" And txtName.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            op_tbx.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Closes without a selection, leaving foodID at 0.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        foodID = 0
        Me.Close()

    End Sub

    Private Sub dgvfood_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvfood.CellClick
        ' RowIndex -1 is the header row, so header clicks do nothing.
        If e.RowIndex <> -1 Then
            If type = "copy" Then
                ' These fields must be written before showDetail, because it reads SFoodID_for in
                ' copy mode and frmFoodformula.txtid.Text otherwise.
                SFoodID_for = dgvfood.Rows(e.RowIndex).Cells("fodid").Value.ToString
                frmFoodformula.copyname.Text = dgvfood.Rows(e.RowIndex).Cells("fodname").Value.ToString
                showDetail()
            Else
                frmFoodformula.txtid.Text = dgvfood.Rows(e.RowIndex).Cells("fodid").Value.ToString
                frmFoodformula.txtfood.Text = dgvfood.Rows(e.RowIndex).Cells("fodname").Value.ToString
                ' The ingredient inputs on frmFoodformula are enabled only once a food has been
                ' picked this way.
                frmFoodformula.txtfood.Enabled = True
                frmFoodformula.cbxItem.Enabled = True
                frmFoodformula.txtAmount.Enabled = True
                showDetail()

            End If

            ' The dialog closes after every row click, so one click is one selection.
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Refills frmFoodformula.dgvItem2 with one row per food_formula entry of the picked food: item
    ''' id, name, amount and a small-unit name looked up per row. The grid is cleared first so a
    ''' second pick does not append to the first.
    ''' </summary>
    Private Sub showDetail()
        Dim str As String

        Dim dt As New DataTable
        frmFoodformula.dgvItem2.Rows.Clear()
        If type = "copy" Then

            str = "SELECT food_formula.item_id, item_detail.item_name, food_formula.amount,item_detail.Item_UnitID" _
                           + " FROM (food_formula INNER JOIN item_detail ON food_formula.item_id = item_detail.item_id) " _
                           + " Where food_formula.fodid = " & SFoodID_for
        Else

            str = "SELECT food_formula.item_id, item_detail.item_name,food_formula.amount" _
                           + " ,item_detail.Item_UnitID FROM (food_formula INNER JOIN item_detail ON food_formula.item_id = item_detail.item_id) " _
                           + " Where food_formula.fodid = " + frmFoodformula.txtid.Text

        End If

        ' If the query yields Nothing or no rows, dgvItem2 stays empty after the clear above.
        dt = ObjAcc.GetDataTable(str, "")

        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    frmFoodformula.dgvItem2.Rows.Add()
                    ' Each new row is the last one, so Rows.Count - 1 addresses the row just
                    ' added.
                    frmFoodformula.dgvItem2.Rows(frmFoodformula.dgvItem2.Rows.Count - 1).Cells("item_id").Value = dt.Rows(i)("item_id").ToString
                    frmFoodformula.dgvItem2.Rows(frmFoodformula.dgvItem2.Rows.Count - 1).Cells("item_name").Value = dt.Rows(i)("item_name").ToString
                    frmFoodformula.dgvItem2.Rows(frmFoodformula.dgvItem2.Rows.Count - 1).Cells("amount").Value = dt.Rows(i)("amount").ToString
                    ' Item_UnitID text is implicitly converted to Integer for find_small_unitname,
                    ' so an empty or non-numeric value throws here.
                    frmFoodformula.dgvItem2.Rows(frmFoodformula.dgvItem2.Rows.Count - 1).Cells("unitname").Value = find_small_unitname(dt.Rows(i)("Item_UnitID").ToString)

                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Subquery A takes the smallunit of the unit whose UnitID is unit_id. B matches that name back
    ''' to a unit row to get its UnitID, and the item_detail join keeps it only if some item uses
    ''' that unit. E.g. unit 5 with smallunit "gram", named unit 9, returns "gram" only if an item
    ''' has Item_UnitID 9; otherwise it returns "".
    ''' </summary>
    Function find_small_unitname(ByVal unit_id As Integer) As String
        Dim str As String
        Dim dt As New DataTable
        str = " Select  UnitID ,s_unit    FROM  item_detail D inner join " _
            + " (select s_unit,UnitID from (SELECT  distinct ([smallunit]) as s_unit  " _
            + " FROM unit  where smallunit is not null " _
            + " and  UnitID = " & unit_id & " ) A  left join unit B" _
            + " on A.s_unit = B.UnitName) C on D.Item_UnitID = C.UnitID  "
        Try
            dt = ObjAcc.GetDataTable(str, "tb1")

            ' Several matching items give duplicate rows with the same s_unit, so the first row is
            ' enough.
            If dt.Rows.Count > 0 Then

                Return dt.Rows(0)("s_unit")

            Else
                Return ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine + ex.StackTrace, "Error")
        End Try
    End Function

    ''' <summary>
    ''' Enter in the name box runs a copy of Button2's search, so any change to the query rules must
    ''' be made in both handlers.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' Chr(Keys.Enter) is the carriage-return character that a KeyPress delivers for Enter.
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim groupstr, food_condition_str2, food_condition_str3, food_condition_str4, food_condition_str5 As String
            Dim nameText As String = txtName.Text.Replace("'", "''")

            If foodgroup_tbx.Text = "ทุกหมวด" Then
                groupstr = ""
            Else
                groupstr = foodgroup_tbx.Text.Replace("'", "''")
            End If


            If op_tbx.Text = "หรือ" Then
                If type = "copy" Then
                    food_condition_str2 = "SELECT fodmast.fodid, fodmast.fodname,fodprice," _
                    + " fodmast.fodgrp,'ผูกสูตรอาหารแล้ว' as formula  " _
                    + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid)" _
                    + " inner join (select distinct fodid from food_formula) C" _
                    + " on fodmast.fodid = C.fodid where fodname like '%" _
                    + nameText + "%' or fodgrp = '" + groupstr + "'"
                Else
                    food_condition_str2 = "SELECT fodmast.fodid, fodmast.fodname, fodmast.fodprice," _
                    + " fodmast.fodgrp,CASE WHEN E.fodid is null" _
                    + " then '' else 'ผูกสูตรอาหารแล้ว' end as formula " _
                    + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                    + " left join (select distinct fodid from food_formula)E " _
                    + " on fodmast.fodid = E.fodid where fodname like '%" _
                    + nameText + "%' or fodgrp = '" + groupstr + "'"
                End If


                dt = ObjAcc.GetDataTable(food_condition_str2, "tb1")
                If dt IsNot Nothing Then
                    dgvfood.DataSource = dt
                End If
            End If

            If op_tbx.Text = "และ" Then
                If type = "copy" Then
                    food_condition_str3 = " SELECT fodmast.fodid, fodmast.fodname, " _
                    + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
                    + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                    + " inner join (select distinct fodid from food_formula) C" _
                    + " on fodmast.fodid = C.fodid where fodname like '%" _
                    + nameText + "%' " & IIf(groupstr <> "", "and fodgrp = '" + groupstr + "'", "")
                Else
                    food_condition_str3 = " SELECT fodmast.fodid, fodmast.fodname, " _
                    + "fodmast.fodprice, fodmast.fodgrp,CASE WHEN " _
                    + " E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula" _
                    + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                    + " left join (select distinct fodid from food_formula)E " _
                    + " on fodmast.fodid = E.fodid where fodname like '%" _
                    + nameText + "%' " & IIf(groupstr <> "", "and fodgrp = '" + groupstr + "'", "")
                End If

                dt = ObjAcc.GetDataTable(food_condition_str3, "tb1")
                If dt IsNot Nothing Then
                    dgvfood.DataSource = dt
                End If
            End If

            ' Same name-only branch as in Button2: an empty name matches every food with a
            ' non-null name.
            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
                If type = "copy" Then
                    food_condition_str4 = "SELECT fodmast.fodid, fodmast.fodname, " _
                    + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
                    + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                    + " inner join (select distinct fodid from food_formula) C " _
                    + "on fodmast.fodid = C.fodid  where fodname like '%" _
                    + nameText + "%' "
                Else
                    food_condition_str4 = "SELECT fodmast.fodid, fodmast.fodname, " _
                    + "fodmast.fodprice, fodmast.fodgrp,CASE WHEN " _
                    + " E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula" _
                    + " FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                    + " left join (select distinct fodid from food_formula)E " _
                    + " on fodmast.fodid = E.fodid where fodname like '%" _
                    + nameText + "%' "
                End If

                dt = ObjAcc.GetDataTable(food_condition_str4, "tb1")
                If dt IsNot Nothing Then
                    dgvfood.DataSource = dt
                End If
            End If


            ' Same group-only branch as in Button2; "all groups" lists every food.
            If op_tbx.Text = "ไม่ระบุ" And txtName.Text = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                If type = "copy" Then
                    food_condition_str5 = "SELECT fodmast.fodid, fodmast.fodname, " _
          + "fodprice,fodmast.fodgrp,'ผูกสูตรอาหารแล้ว'as formula  " _
          + " FROM (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
          + " inner join (select distinct fodid from food_formula) C" _
          + " on fodmast.fodid = C.fodid  " _
          & IIf(groupstr <> "", "where fodgrp = '" + groupstr + "'", "")
                Else
                    food_condition_str5 = "SELECT fodmast.fodid, fodmast.fodname, fodmast.fodprice, " _
                     + "fodmast.fodgrp,CASE WHEN  E.fodid is null then '' else 'ผูกสูตรอาหารแล้ว' end as formula " _
                     + "FROM ( fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) " _
                     + " left join (select distinct fodid from food_formula)E " _
                     + " on fodmast.fodid = E.fodid " & IIf(groupstr <> "", "where fodgrp = '" + groupstr + "'", "")
                End If


                dt = ObjAcc.GetDataTable(food_condition_str5, "tb1")
                If dt IsNot Nothing Then
                    dgvfood.DataSource = dt
                End If

            End If

            ' Same ambiguity check as in Button2; the grid is left unchanged until an operator is
            ' chosen.
            If op_tbx.Text = "ไม่ระบุ" And txtName.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                op_tbx.Focus()

            End If
        End If


    End Sub


End Class
