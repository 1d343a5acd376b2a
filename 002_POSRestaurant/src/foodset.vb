Imports POS_Restaurant.Manage

''' <summary>
''' Maintains the component list of a set meal stored in fodsetmast. Loading fills a set-name combo
''' from fodmast set rows and a food-group combo. Picking a name fills the price combo, and picking
''' a price resolves the set's fodid into T_fodid, after which showdata loads the stored components
''' into Dvg_foodset and puts their summed price in T_Anount_foodset. A search by name and group
''' fills dvgFood, and clicking one of its rows appends that item to Dvg_foodset. Saving rewrites
''' the set: insert_date builds an insert batch from the grid, then del_data removes the old rows
''' before the batch runs. Later handlers re-read the combo texts, splitting the name at "|" and
''' placing the price text straight into SQL, so the combos serve as the form's shared state.
''' </summary>
Public Class foodset

    Dim objSQL As New ManageCon
    Dim ObjGen As New General
    Dim default_pic2 As Image
    Public dt_pos1S As New DataTable
    ''' <summary>
    ''' Result of the price lookup in fodprice_tbx_SelectedIndexChanged; only its first row is read,
    ''' for fodid and fodmemo1.
    ''' </summary>
    Dim dt_pos7 As New DataTable
    Dim dt_pos1 As New DataTable
    Dim flag As String


    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Me.Close()
        MainMenu.Show()
    End Sub


    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' Loading resets every combo through init_value, which also empties the set grid, and then
    ''' empties the search grid.
    ''' </summary>
    Private Sub foodset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_foodset()
            flag_eng = True
        End If
        Dim efd As New FormFader
        init_value()
        clear_food_grid()
    End Sub

    ''' <summary>
    ''' Count is read once when the loop starts, and each pass removes the current first row. A grid
    ''' with 3 rows loses row 0 three times and ends empty; on an empty grid the loop does not run.
    ''' </summary>
    Private Sub clear_food_grid()
        For i = 0 To dvgFood.Rows.Count - 1

            dvgFood.Rows.RemoveAt(0)
        Next
    End Sub


    ''' <summary>
    ''' After each Items.Clear the combo has no selection, so setting SelectedIndex to 0 raises
    ''' SelectedIndexChanged. For the set-name combo this lands on the placeholder item, and its
    ''' handler empties Dvg_foodset, T_fodid and remark_tbx.
    ''' </summary>
    Sub init_value()

        ' A zero total matches the empty set grid that the reset leaves behind.
        T_Anount_foodset.Text = 0
        T_fodid.Text = ""


        foodsetname_tbx.Items.Clear()
        ' The placeholder sits at index 0, and every handler that tests for it compares against
        ' this exact text, so changing it here means changing those comparisons too.
        foodsetname_tbx.Items.Add("เลือกชื่ออาหารชุด")

        Dim sql_str_pos_form1 As String = "select distinct fodname ,fodname_eng   from fodmast " & _
                                         " where fodgrp = 'อาหารชุด' "
        Try

            Dim dt As New DataTable

            dt = objSQL.GetDataTable(sql_str_pos_form1, "tb1")

            For i = 0 To dt.Rows.Count - 1
                ' Each item is fodname, followed by "|" and fodname_eng only when the English name
                ' is neither null nor empty. A row with an English name gives "name|eng", and one
                ' without gives just "name". The handlers split at "|" and match fodname on the
                ' first part.
                foodsetname_tbx.Items.Add(dt.Rows(i).Item("fodname") &
                                          IIf(ObjGen.CheckNull(dt.Rows(i).Item("fodname_eng"), "") <> "", "|" & ObjGen.CheckNull(dt.Rows(i).Item("fodname_eng"), ""), ""))
            Next

            foodsetname_tbx.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

        Dim sql_str_foodgroup As String = "select distinct grpdesc from foodgrp where grpdesc <> '' order by grpdesc  "


        Try

            dt9 = objSQL.GetDataTable(sql_str_foodgroup, "tb1")
            foodgroup_tbx.Items.Clear()
            ' The two fixed entries come before the database groups. Index 0, selected by default,
            ' means no group filter in the search, and the second entry is turned into an empty
            ' group value there.
            foodgroup_tbx.Items.Add("ไม่ระบุ")
            foodgroup_tbx.Items.Add("ทุกหมวด")
            For i = 0 To dt9.Rows.Count - 1
                foodgroup_tbx.Items.Add(dt9.Rows(i)(0))

            Next
            foodgroup_tbx.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
        ' op_tbx starts on the same no-choice value as the group combo, so a fresh search filters
        ' by name alone.
        op_tbx.Text = "ไม่ระบุ"

    End Sub


    ''' <summary>
    ''' This also runs for the placeholder: after the clearing below, the query still executes with
    ''' the placeholder text as the name.
    ''' </summary>
    Private Sub foodsetname_tbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles foodsetname_tbx.SelectedIndexChanged

        If foodsetname_tbx.Text = "เลือกชื่ออาหารชุด" Then
            If Dvg_foodset.Rows.Count > 0 Then
                For i = 0 To Dvg_foodset.Rows.Count - 1
                    Dvg_foodset.Rows.RemoveAt(0)
                Next
            End If

            T_fodid.Text = ""
            remark_tbx.Text = ""
        End If
        Dim dt6 As New DataTable
        Dim arrS As Array
        ' Only the part before "|" is used, with single quotes doubled for the SQL literal.
        arrS = foodsetname_tbx.Text.Split(New Char() {"|"c})

        Dim sql_str7 As Object = "SELECT fodid, fodname , fodprice FROM fodmast where fodgrp = 'อาหารชุด' " & _
                                 " and fodname = '" & arrS(0).ToString.Replace("'", "''") & "' "
        Try

            dt6 = objSQL.GetDataTable(sql_str7, "tb1")
            ' One set name can exist at several prices, each as its own fodmast row. The user
            ' picks the price here, and name plus price then identify the fodid.
            fodprice_tbx.Items.Clear()
            If dt6.Rows.Count > 0 Then
                For i = 0 To dt6.Rows.Count - 1
                    fodprice_tbx.Items.Add(dt6.Rows(i)("fodprice"))
                Next

                ' Selecting the first price raises fodprice_tbx_SelectedIndexChanged, which loads
                ' that set's components.
                fodprice_tbx.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub


    Private Sub fodprice_tbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fodprice_tbx.SelectedIndexChanged
        Dim arr As Array
        arr = foodsetname_tbx.Text.Split(New Char() {"|"c})

        ' An empty price becomes 0 so that the numeric comparison in the SQL below stays a valid
        ' literal.
        If fodprice_tbx.Text = "" Then
            fodprice_tbx.Text = 0
        End If
        Dim sql_str7 As Object = "SELECT fodid, fodname, fodprice, fodmemo1, printername  " & _
                                 "FROM fodmast left JOIN printmast ON fodmast.fodprinter = printmast.printerid " & _
                                 "where fodgrp = 'อาหารชุด' " & _
                                 " and fodname = '" & arr(0).ToString.Replace("'", "''") & "' and fodprice = " & fodprice_tbx.Text & " "
        Try
            dt_pos7 = objSQL.GetDataTable(sql_str7, "tb1")


            ' With no match, T_fodid and remark_tbx keep whatever they held before.
            If dt_pos7.Rows.Count > 0 Then
                T_fodid.Text = dt_pos7.Rows(0)("fodid")
                remark_tbx.Text = ObjGen.CheckNull(dt_pos7.Rows(0)("fodmemo1"), "")
            End If

            showdata()

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' This needs a chosen set and a non-empty price; otherwise the grid and the total are left as
    ''' they are.
    ''' </summary>
    Sub showdata()
        If foodsetname_tbx.Text <> "เลือกชื่ออาหารชุด" And fodprice_tbx.Text <> "" Then
            Dim arr As Array
            arr = foodsetname_tbx.Text.Split(New Char() {"|"c})


            Try

                ' Clearing first keeps rows from doubling when the same set is selected again.
                Dvg_foodset.Rows.Clear()
                Dim dt7 As New DataTable

                Dim sumprice As Decimal = 0
                ' The inner query set1 takes this set's fodsetmast rows, found through the set's
                ' fodmast row by name and price. The outer left joins look up each component's own
                ' fodmast row (set2) by foodsetold_id and then its printer name. They keep
                ' components that have no matching item or printer, and in that case the printer
                ' cell stays empty.
                Dim sql_str As Object = " select  foodsetold_id, fodsetname, fodsetprice, set2.fodprinter," & _
                                       "printmast.printername ,  set2.fodmemo1,fodsetname_eng from " & _
                                          " (SELECT foodsetold_id, fodsetmast.fodsetname, fodsetprice, fodprinter, " & _
                                          " fodmast.fodmemo1,fodsetmast.fodsetname_eng FROM fodmast  " & _
                                          " INNER JOIN fodsetmast ON fodmast.fodid = fodsetmast.fodid  " & _
                                          " WHERE fodgrp ='อาหารชุด'  and fodname =  '" & arr(0).ToString.Replace("'", "''") & "'" & _
                                          " and fodprice =  " & fodprice_tbx.Text & ") set1 " & _
                                          " left join fodmast set2 on set1.foodsetold_id = set2.fodid" & _
                                          " left JOIN printmast " & _
                                          " ON set2.fodprinter = printmast.printerid"

                dt7 = objSQL.GetDataTable(sql_str, "tb1")
                If dt7 IsNot Nothing Then
                    If dt7.Rows.Count > 0 Then

                        For i = 0 To dt7.Rows.Count - 1
                            Dvg_foodset.Rows.Add()

                            ' foodsetold_id, the component's own fodid, goes to the grid's fodid
                            ' cell; insert_date writes that cell back into foodsetold_id, so
                            ' loading and saving agree.
                            Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodid").Value = dt7.Rows(i)("foodsetold_id")
                            Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodname").Value = dt7.Rows(i)("fodsetname")
                            Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodprice").Value = dt7.Rows(i)("fodsetprice")
                            Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("FoodSetPrinter").Value = dt7.Rows(i)("printername")
                            Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodname_eng").Value = dt7.Rows(i)("fodsetname_eng")

                            ' The total is the sum of the fodsetprice values stored in the set,
                            ' not the current fodmast prices.
                            sumprice = sumprice + dt7.Rows(i)("fodsetprice")
                        Next

                    End If
                End If

                ' "#,###.00" turns components priced 50 and 30.5 into "80.50", and 1234.5 into
                ' "1,234.50".
                T_Anount_foodset.Text = Format(sumprice, "#,###.00")
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' addfoodset opens modally, and only once a real set name is chosen.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        If foodsetname_tbx.Text <> "เลือกชื่ออาหารชุด" Then
            addfoodset.ShowDialog()
        Else
            MsgBox("กรุณาเลือกชื่ออาหารชุดก่อน!!!")
        End If

    End Sub

    ''' <summary>
    ''' After the selected row is removed, the total is recomputed from the remaining rows rather
    ''' than reduced. With no current row the exception is caught and nothing changes.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Try

            Dvg_foodset.Rows.RemoveAt(Dvg_foodset.CurrentRow.Index)
            Recal_amount()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cells hold Decimal values from showdata or "00.00" strings from dvgFood_CellClick, and
    ''' late-bound addition converts both. The result is written unformatted, so 85.5 shows as
    ''' "85.5", not "85.50".
    ''' </summary>
    Private Sub Recal_amount()
        Dim Amount_foodset As Decimal = 0

        For i = 0 To Dvg_foodset.Rows.Count - 1
            If Not IsDBNull(Dvg_foodset.Rows(i).Cells("fodprice").Value) Then
                Amount_foodset = Amount_foodset + Dvg_foodset.Rows(i).Cells("fodprice").Value
            End If
        Next
        T_Anount_foodset.Text = Amount_foodset
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        clear_All_data()

    End Sub


    ''' <summary>
    ''' init_value puts the set-name combo back on the placeholder, whose handler already empties
    ''' Dvg_foodset; the loop below then removes any rows left.
    ''' </summary>
    Private Sub clear_All_data()
        init_value()
        Try

            For i = 0 To Dvg_foodset.Rows.Count
                Dvg_foodset.Rows.RemoveAt(0)
            Next


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' T_fodid is filled only by the price lookup, so an empty value means no set has been resolved
    ''' yet.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If T_fodid.Text <> "" Then
            ' insert_date runs del_data once every row is built.
            If insert_date() = True Then
                MessageBox.Show("บันทึกข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Success resets the whole form, so the saved set must be selected again to view
                ' it.
                clear_All_data()
            End If
        Else
            foodsetname_tbx.Focus()
            MessageBox.Show("กรุณาเลือกชื่ออาหารชุดก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Removes every component row of the set in T_fodid. The id goes into the SQL unquoted, so it
    ''' has to be numeric text. Returns ExecNonquery's result, or False on any exception.
    ''' </summary>
    Function del_data() As Boolean
        Try

            Dim sql_str As String = "delete  from fodsetmast where fodid = " & T_fodid.Text & ""
            If objSQL.ExecNonquery(sql_str) = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds one insert per grid row into a single string, each ending with ";", then runs the
    ''' delete and the batch. Returns True only when both succeed.
    ''' </summary>
    Function insert_date() As Boolean
        Dim sql_str As String = ""
        Try

            Dim foodid As Integer
            Dim foodsetold_id As String
            Dim fodsetname As String
            Dim fodsetname_eng As String
            Dim fodsetprice As Double
            Dim ok As Boolean = True
            ' An empty grid leaves sql_str empty, so saving it only deletes the set's components.
            For i = 0 To Dvg_foodset.Rows.Count - 1
                foodid = Dvg_foodset.Rows(i).Cells("fodid").Value
                ' The variable foodsetold_id carries the component's name text, which is written
                ' into fodsetname; the component id travels in foodid.
                foodsetold_id = ObjGen.CheckNull(Dvg_foodset.Rows(i).Cells("fodname").Value, "")
                fodsetname_eng = ObjGen.CheckNull(Dvg_foodset.Rows(i).Cells("fodname_eng").Value, "")
                ' The price is rounded to two places through text: a cell holding "12.345" becomes
                ' "12.35" and then 12.35 as a Double. A null cell becomes "", CDbl throws, and
                ' control reaches the Catch before anything is deleted.
                fodsetprice = Format(CDbl(ObjGen.CheckNull(Dvg_foodset.Rows(i).Cells("fodprice").Value, "")), "0.00")

                ' Each row stores the set id from T_fodid as fodid, the value of
                ' ShareValue.UserDetail(0), unquoted, as CreateName, and the text from
                ' ObjGen.ChgDate(Now, 0) as CreateDate. Text values have their quotes doubled.
                sql_str = sql_str & "insert into fodsetmast (fodid,foodsetold_id,fodsetname,fodsetprice,CreateName,CreateDate,fodsetname_eng) values  (" & T_fodid.Text & "," & foodid & ",'" & foodsetold_id.Replace("'", "''") & "'," & fodsetprice & ", " & ShareValue.UserDetail(0) & ",'" & ObjGen.ChgDate(Now, 0) & "','" & fodsetname_eng.Replace("'", "''") & "') ;"

            Next
            ' The old items are deleted only once every row is built, and the rows go in one batch.
            ok = del_data() AndAlso (sql_str = "" OrElse objSQL.ExecNonquery(sql_str))
            If Not ok Then MessageBox.Show("บันทึกข้อมูลไม่สำเร็จ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ok
        Catch ex As Exception
            MessageBox.Show("บันทึกข้อมูลไม่สำเร็จ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub Dvg_foodset_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dvg_foodset.CellContentClick

    End Sub
    ''' <summary>
    ''' dt9 holds the groups loaded by init_value; dt8 holds the latest search result that dvgFood
    ''' is bound to.
    ''' </summary>
    Dim dt9 As New DataTable
    Dim dt8 As New DataTable
    Dim dt10 As New DataTable

    ''' <summary>
    ''' The op_tbx text picks the query. One value ORs the name match with the group, and another
    ''' ANDs them, dropping the group test when it is empty. With no operator chosen, the search
    ''' uses the name only when the group is also unchosen and the group only when the name is
    ''' empty; when both are given it shows a warning and runs no query. An op_tbx text outside
    ''' these three values runs nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim foodgroup As String
        Dim sql_str2 As String
        ' The name is matched with LIKE '%…%' against fodname, fodname_eng and old_fodid, so an
        ' empty name gives '%%', which matches every row where that column is not null.
        Dim foodname As String = Foodname_tbx.Text.Replace("'", "''")

        If foodgroup_tbx.Text = "ทุกหมวด" Then
            foodgroup = ""
        Else
            foodgroup = foodgroup_tbx.Text.Replace("'", "''")
        End If

        ' The name conditions are parenthesised and ORed with the fodgrp test; with the all-groups
        ' entry that side becomes fodgrp = ''.
        If op_tbx.Text = "หรือ" Then
            sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                                " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                                " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                                "where (fodname like '%" & foodname & "%' " & _
                                "or fodname_eng like '%" & foodname & "%' " & _
                                "or old_fodid like '%" & foodname & "%') " & _
                                " or fodgrp = '" & foodgroup & "'"
            dt8 = objSQL.GetDataTable(sql_str2, "tb1")
            If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
        End If

        ' For example, name "ka" with group G returns rows containing "ka" in any of the three
        ' columns and belonging to group G; the all-groups entry leaves only the name test.
        If op_tbx.Text = "และ" Then
            sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                              " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                              " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                              "where (fodname like '%" & foodname & "%' " & _
                              "or fodname_eng like '%" & foodname & "%' " & _
                              "or old_fodid like '%" & foodname & "%') " & _
                              IIf(foodgroup <> "", " and fodgrp = '" & foodgroup & "'", "")
            dt8 = objSQL.GetDataTable(sql_str2, "tb1")
            If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
        End If

        If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
            sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                              " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                               " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                               "where (fodname like '%" & foodname & "%' " & _
                               "or fodname_eng like '%" & foodname & "%' " & _
                               "or old_fodid like '%" & foodname & "%') "

            dt8 = objSQL.GetDataTable(sql_str2, "tb1")
            If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
        End If

        ' Here the all-groups entry adds no WHERE clause, so every fodmast row is returned.
        If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                             " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                             " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & IIf(foodgroup <> "", "where fodgrp = '" & foodgroup & "'", "")
            dt8 = objSQL.GetDataTable(sql_str2, "tb1")
            If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
        End If

        ' A name and a group given without an operator leave the combination undecided, so no
        ' query runs.
        If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            op_tbx.Focus()
        End If



    End Sub

    ''' <summary>
    ''' Header clicks carry RowIndex -1 and are ignored. Each click appends a new row, so clicking
    ''' the same item twice lists it twice.
    ''' </summary>
    Private Sub dvgFood_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgFood.CellClick
        If foodsetname_tbx.Text <> "เลือกชื่ออาหารชุด" Then

            If e.RowIndex <> -1 Then
                Dim Amount As Decimal = 0
                Dvg_foodset.Rows.Add(1)
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodid").Value = dvgFood.Rows(e.RowIndex).Cells("fodid2").Value.ToString()
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodname").Value = dvgFood.Rows(e.RowIndex).Cells("fodname2").Value.ToString()
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodname_eng").Value = dvgFood.Rows(e.RowIndex).Cells("fodname_eng2").Value.ToString()

                ' "00.00" pads to two integer digits: 5 gives "05.00", and 120 gives "120.00".
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodprice").Value = Format(CDbl(dvgFood.Rows(e.RowIndex).Cells("fodprice2").Value.ToString()), "00.00")
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("FoodSetPrinter").Value = dvgFood.Rows(e.RowIndex).Cells("printername").Value.ToString()
                Dvg_foodset.Rows(Dvg_foodset.Rows.Count - 1).Cells("fodunit").Value = 1
                ' A total of "80.50" plus a price of "05.00" gives 85.5, shown as "85.50".
                Amount = CDec(T_Anount_foodset.Text) + CDec(Format(CDbl(dvgFood.Rows(e.RowIndex).Cells("fodprice2").Value.ToString()), "00.00"))
                T_Anount_foodset.Text = Format(Amount, "#,###.00")
            End If

        Else
            ' Without a chosen set, the whole form resets, dropping any unsaved rows, before the
            ' warning appears.
            clear_All_data()
            foodsetname_tbx.Focus()
            MessageBox.Show("กรุณาเลือกชื่ออาหารชุดก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    ''' <summary>
    ''' Pressing Enter in the name box runs the same five-branch search as Button1_Click, so a
    ''' change to one copy must be made in the other to keep them in step.
    ''' </summary>
    Private Sub Foodname_tbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Foodname_tbx.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim foodgroup As String
            Dim sql_str2 As String
            Dim foodname As String = Foodname_tbx.Text.Replace("'", "''")

            If foodgroup_tbx.Text = "ทุกหมวด" Then
                foodgroup = ""
            Else
                foodgroup = foodgroup_tbx.Text.Replace("'", "''")
            End If

            If op_tbx.Text = "หรือ" Then
                sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                                    " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                                    " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                                    "where (fodname like '%" & foodname & "%' " & _
                                    "or fodname_eng like '%" & foodname & "%' " & _
                                    "or old_fodid like '%" & foodname & "%') " & _
                                    " or fodgrp = '" & foodgroup & "'"
                dt8 = objSQL.GetDataTable(sql_str2, "tb1")
                If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
            End If

            If op_tbx.Text = "และ" Then
                sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                                   " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                                   " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                                   "where (fodname like '%" & foodname & "%' " & _
                                   "or fodname_eng like '%" & foodname & "%' " & _
                                   "or old_fodid like '%" & foodname & "%') " & _
                                   IIf(foodgroup <> "", " and fodgrp = '" & foodgroup & "'", "")
                dt8 = objSQL.GetDataTable(sql_str2, "tb1")
                If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
            End If

            If op_tbx.Text = "ไม่ระบุ" And foodgroup_tbx.Text = "ไม่ระบุ" Then
                sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                                  " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                                   " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & _
                                   "where (fodname like '%" & foodname & "%' " & _
                                   "or fodname_eng like '%" & foodname & "%' " & _
                                   "or old_fodid like '%" & foodname & "%') "

                dt8 = objSQL.GetDataTable(sql_str2, "tb1")
                If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
            End If

            If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text = "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                sql_str2 = "SELECT fodcdate,fodname,fodgrp,fodcat,fodprice,fodset,fdiscount,fodprom,fodsusales,outofstock," & _
                                 " printername, fodmemo1, fodmemo2, fodmemo3, diagram, fodid ,fod_image,flag_hide,grpid ,fodunit,fodname_eng,old_fodid" & _
                                 " FROM fodmast left JOIN printmast ON fodmast.fodprinter =printmast.printerid " & IIf(foodgroup <> "", "where fodgrp = '" & foodgroup & "'", "")
                dt8 = objSQL.GetDataTable(sql_str2, "tb1")
                If dt8 IsNot Nothing Then dvgFood.DataSource = dt8
            End If

            ' As in Button1_Click, a name and a group without an operator only move focus to
            ' op_tbx.
            If op_tbx.Text = "ไม่ระบุ" And Foodname_tbx.Text <> "" And foodgroup_tbx.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
    End Sub
End Class
