' Keeps the food master table and each food's special options in step with this form. It loads
' lookup lists of food groups, categories, kitchen printers and special-option groups, lets the
' user edit one food plus a grid of its options, and writes them to fodmast, fodsetmast,
' item_detail and special_spec_order with SQL built from the controls. The toolbar buttons set the
' shared flag field to ADD or EDIT before calling validate_field, because validation, CopyPicture
' and insert_special_data all branch on it. An add runs insert_Foodmast_data, create_image, then
' insert_special_data; an edit runs update_Foodmast_data, create_image, del_special_data, then
' insert_special_data. A successful save, a delete or a clear ends in clear_All_data, which
' reloads the lookups and refills the grid with the options marked for all foods.
Imports System.IO

Public Class FoodDetail

    ''' <summary>
    ''' Database helper through which every query, scalar lookup and command in this form runs.
    ''' </summary>
    Dim objSQL As POS_Restaurant.Manage.ManageCon = New Manage.ManageCon
    Dim dt As DataTable = New DataTable
    ''' <summary>
    ''' dt1, dt2, dt3, dt5 and dt16 are reassigned by init_sub on every clear, so a combo bound to
    ''' one of them always shows the latest lookup rows.
    ''' </summary>
    Dim dt1 As DataTable = New DataTable
    Dim dt2 As DataTable = New DataTable
    Dim dt3 As DataTable = New DataTable
    Dim dt4 As DataTable = New DataTable
    Dim dt6 As DataTable = New DataTable
    Dim dt16 As DataTable = New DataTable
    Dim dt11 As DataTable = New DataTable
    Dim dt5 As DataTable = New DataTable
    ''' <summary>
    ''' Holds "ADD" or "EDIT" once a save starts and must be set before validate_field runs, because
    ''' the duplicate-name query, CopyPicture's id choice and insert_special_data's head id all read
    ''' it. It starts empty, so neither duplicate check runs until a toolbar button sets it.
    ''' </summary>
    Dim flag As String = ""
    ''' <summary>
    ''' Captured from the designer image at load; init_sub puts it back so a cleared form shows no
    ''' leftover food picture.
    ''' </summary>
    Public default_pic As Image
    Dim ObjGen As General = New General
    ''' <summary>
    ''' Next food id computed by insert_Foodmast_data; insert_special_data reads it as the head id
    ''' when flag is ADD, and init_sub resets it to 0.
    ''' </summary>
    Dim max_fodid As Integer
    ''' <summary>
    ''' Previous name of the food being edited; update_Foodmast_data renames item_detail rows that
    ''' match this value, and init_sub resets it to empty.
    ''' </summary>
    Public old_food_name As String = ""

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses with the current culture, allowing group separators and an exponent, then prints with
    ''' the invariant culture, so under a culture with comma grouping "1,234.50" becomes "1234.50".
    ''' Text that does not parse throws, which is why validate_field checks price, discount and
    ''' commission first.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Return Decimal.Parse(value, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' F2 opens the same modal search dialog as ToolStripButton1.
    ''' </summary>
    Private Sub FoodDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            SearchFoodDetail.ShowDialog()
        End If

    End Sub

    Dim EngClass As New EngClass
    ''' <summary>
    ''' Applies the language settings, captures the default picture, sizes the group box for the
    ''' screen and enables the commission box before the first clear fills every input.
    ''' </summary>
    Private Sub FoodDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_FoodDetail()
        End If
        ' In single-language mode the English name controls are disabled and the Thai name label
        ' is retitled and moved; validate_field then copies the Thai name into fodname_eng.
        If ShareValue.Enable_2_language <> "Y" Then
            fodname_eng.Enabled = False
            Button4.Enabled = False
            Label28.Enabled = False
            Label16.Text = "ชื่ออาหาร :"
            Label16.Location = New Point(110, 68)
        End If
        ' Must run before clear_All_data, since init_sub restores t_picture from this value.
        default_pic = t_picture.Image
        ' Screens 1280 pixels wide or more get the larger group box; anything narrower gets 548 by
        ' 564.
        If ShareValue.screenWidth >= 1280 Then
            GroupBox5.Width = 665
            GroupBox5.Height = 680
        Else
            GroupBox5.Width = 548
            GroupBox5.Height = 564
        End If
        If ShareValue.show_Commission = "Y" Then
            com_tbx.Enabled = True
        Else
            com_tbx.Enabled = False
        End If

        ' The first clear also performs the first load of all lookup combos and the all-food
        ' option grid.
        Call clear_All_data()
    End Sub

    ''' <summary>
    ''' Resets every input to its default and rebinds each lookup combo from the database. The order
    ''' matters: the option list at the end filters on sp_grp_cmb.Text, so the special groups must
    ''' be bound first, and its first group then decides which options ComboBox1 shows.
    ''' </summary>
    Private Sub init_sub()
        max_fodid = 0
        fodname_tbx.Text = ""
        fodid_tbx.Text = ""
        fodset_cmb.Text = "N"
        fodprice_tbx.Text = "0.00"
        fodsusales_cmb.Text = "N"
        outofstock_cmb.Text = "N"
        fdiscount_cmb.Text = "Y"
        ' Default discount percentage of 100 pairs with fdiscount_cmb at "Y"; the discount
        ' handlers below set the same pair.
        fodprom_tbx.Text = "100"
        fodmemo1_tbx.Text = ""
        fodmemo2_tbx.Text = ""
        fodmemo3_tbx.Text = ""
        flag_hide_tbx.Text = "N"
        fodname_eng.Text = ""
        old_fodid.Text = ""
        com_tbx.Text = "0"
        old_food_name = ""

        fodname_tbx.BackColor = Color.White
        fodgrp_cmb.BackColor = Color.White

        fodprinter_cmb.BackColor = Color.White
        fodmemo1_tbx.BackColor = Color.White
        If ShareValue.Enable_2_language = "Y" Then
            fodname_eng.BackColor = Color.White
        End If

        fodprom_tbx.BackColor = Color.White
        t_picture.Image = default_pic
        Dim sqlstr_gen As String = ""
        ' Skips blank descriptions and hidden groups; the bound grpid is later written as
        ' fodmast.grpid and special_spec_order.spfodgrpid.
        sqlstr_gen = "select distinct grpdesc ,grpid from foodgrp where grpdesc <> '' and flag_hide <> 'Y' order by grpdesc  "
        dt1 = objSQL.GetDataTable(sqlstr_gen, "tb1")
        ' SelectedIndex is set only when rows exist, since index 0 on an empty list would throw;
        ' the empty table is still bound so rows from an earlier load disappear.
        If dt1.Rows.Count > 0 Then
            fodgrp_cmb.DataSource = dt1
            fodgrp_cmb.DisplayMember = "grpdesc"
            fodgrp_cmb.ValueMember = "grpid"
            fodgrp_cmb.SelectedIndex = 0
        Else
            fodgrp_cmb.DataSource = dt1
        End If

        ' This box is hidden, but its text is saved as fodcat and passed to CheckFoodCat.
        fodsubgrp_cmb.Items.Clear()
        sqlstr_gen = "select distinct catdesc from foodcat order by catdesc   "

        ' Only the category load is wrapped, so a failure here shows the error and the printer and
        ' option lookups below still run.
        Try
            dt2 = objSQL.GetDataTable(sqlstr_gen, "tb1")
            If dt2.Rows.Count > 0 Then
                For i As Integer = 0 To dt2.Rows.Count - 1
                    fodsubgrp_cmb.Items.Add(dt2.Rows(i).Item(0))
                Next
                fodsubgrp_cmb.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine & ex.StackTrace, "Error")
        End Try

        Dim sqlstr_gen2 As String = ""
        ' Only printers whose printdesc is 'Kit' are offered; the bound printerid is concatenated
        ' unquoted into fodprinter on save.
        sqlstr_gen2 = "select distinct printername ,printerid from printmast where printdesc = 'Kit' order by printername  "

        dt3 = objSQL.GetDataTable(sqlstr_gen2, "tb1")
        If dt3.Rows.Count > 0 Then
            fodprinter_cmb.DataSource = dt3
            fodprinter_cmb.DisplayMember = "printername"
            fodprinter_cmb.ValueMember = "printerid"
            fodprinter_cmb.SelectedIndex = 0
        Else
            fodprinter_cmb.DataSource = dt3
        End If

        ' The inner join keeps only groups that have at least one master_special row, so no group
        ' with an empty option list appears.
        Dim sqlstr_gen6 As String = "SELECT DISTINCT specgrp_tbl.specgrp, specgrp_tbl.specgrpid  FROM specgrp_tbl INNER JOIN master_special ON specgrp_tbl.specgrpid = master_special.msp_grpid ORDER BY specgrp_tbl.specgrp"
        dt5 = objSQL.GetDataTable(sqlstr_gen6, "tb1")
        If dt5.Rows.Count > 0 Then
            sp_grp_cmb.DataSource = dt5
            sp_grp_cmb.DisplayMember = "specgrp"
            sp_grp_cmb.ValueMember = "specgrpid"
            sp_grp_cmb.SelectedIndex = 0
        Else
            sp_grp_cmb.DataSource = dt5
        End If
        ' ValueMember is msp_name_eng, so ComboBox1.SelectedValue yields the English option name
        ' that Button2_Click stores in grid cell 2.
        Dim sqlstr_gen1 As String = "SELECT msp_name,msp_name_eng, specgrp FROM specgrp_tbl INNER JOIN master_special ON specgrp_tbl.specgrpid = master_special.msp_grpid where specgrp = '" & SqlText(sp_grp_cmb.Text) & "' "
        dt16 = objSQL.GetDataTable(sqlstr_gen1, "tb1")
        If dt16.Rows.Count > 0 Then
            ComboBox1.DataSource = dt16
            ComboBox1.DisplayMember = "msp_name"
            ComboBox1.ValueMember = "msp_name_eng"

        Else
            ComboBox1.DataSource = dt16
        End If

    End Sub


    ''' <summary>
    ''' Appends one grid row per option flagged allfood = 'Y' without clearing first; clear_All_data
    ''' empties the grid before calling it. In demo mode the distinct rows are wrapped in a derived
    ''' table so TOP 15 limits the result to 15 rows.
    ''' </summary>
    Public Sub find_special_food()


        Dim tble As DataTable
        Dim strInsert As String


        If ShareValue.Demo = "Y" Then
            strInsert = "SELECT top 15 * from (SELECT  distinct specgrp ,msp_name,msp_name_eng,msp_price,msp_background  FROM master_special A  " _
                            & "inner join specgrp_tbl B on A.msp_grpid = B.specgrpid where allfood = 'Y')A"
        Else
            strInsert = "SELECT distinct specgrp ,msp_name,msp_name_eng,msp_price,msp_background  FROM master_special A  " _
            & "inner join specgrp_tbl B on A.msp_grpid = B.specgrpid where allfood = 'Y'"
        End If
        ' Cells 0 to 4 hold group, name, English name, price and background; insert_special_data
        ' reads cell 0 by index and the rest by column name, so both the order and the designer
        ' column names matter.
        tble = New DataTable
        tble = objSQL.GetDataTable(strInsert, "")
        If tble.Rows.Count > 0 Then
            For n As Integer = 0 To tble.Rows.Count - 1
                dgvSpec.Rows.Add(1)
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Value = tble.Rows(n).Item("specgrp")
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Value = tble.Rows(n).Item("msp_name")
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Value = tble.Rows(n).Item("msp_name_eng")
                ' The price is reformatted with two decimals, so 12.5 shows as 12.50 and matches
                ' rows added by Button2_Click.
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Value = Format(CDbl(tble.Rows(n).Item("msp_price")), "0.00")

                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Value = tble.Rows(n).Item("msp_background")

                ' Four named groups each get their own pastel colour and every other group gets
                ' Honeydew; Button2_Click repeats the same mapping, so a change here must be
                ' mirrored there.
                If tble.Rows(n).Item("specgrp") = "วิธีปรุง" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Lavender

                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Lavender
                ElseIf tble.Rows(n).Item("specgrp") = "ครัว" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.LemonChiffon

                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.LemonChiffon
                ElseIf tble.Rows(n).Item("specgrp") = "ผัก" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.MistyRose
                ElseIf tble.Rows(n).Item("specgrp") = "เนื้อสัตว์" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.AliceBlue
                Else
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Honeydew
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs init_sub, empties the grid, then reloads the all-food options, so after every clear the
    ''' grid holds only the options shared by all foods.
    ''' </summary>
    Private Sub clear_All_data()
        Call init_sub()
        Try
            ' The loop bound is evaluated once, so it removes the first row Count times, for
            ' example three removals for three rows; any exception from the removal is swallowed
            ' and the reload below still runs.
            If dgvSpec.Rows.Count > 0 Then
                For b As Integer = 0 To dgvSpec.Rows.Count - 1
                    dgvSpec.Rows.RemoveAt(0)
                Next
            End If
        Catch ex As Exception
        End Try
        Call find_special_food()
    End Sub

    ''' <summary>
    ''' Removes the first Count - 1 rows and leaves the last one; with five rows it removes four.
    ''' </summary>
    Private Sub clear_grid()

        For c As Integer = 0 To dgvSpec.Rows.Count - 2
            dgvSpec.Rows.RemoveAt(0)
        Next

    End Sub

    ''' <summary>
    ''' Adds the option chosen in ComboBox1 under the group in sp_grp_cmb to the grid, looking up
    ''' its price and background by name and group id. Any exception anywhere is swallowed, so a
    ''' failed lookup leaves the grid unchanged and shows nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim shl_pic As String
        Dim shl_pic2 As String
        Dim tble As DataTable

        Dim strInsert2 As String

        Dim pic_lo As String

        Try
            If ComboBox1.Text <> "" Then
                ' A duplicate is the same option name in the same group; the same name under
                ' another group is allowed.
                For x As Integer = 0 To dgvSpec.Rows.Count - 1
                    If ComboBox1.Text = dgvSpec.Rows(x).Cells(1).Value.ToString And sp_grp_cmb.Text = dgvSpec.Rows(x).Cells(0).Value.ToString Then
                        MsgBox("คุณเลือกรายการพิเศษซ้ำ")
                        Exit Sub
                    End If
                Next

                If ShareValue.Demo = "Y" Then
                    ' Demo mode refuses the add when the grid already has exactly 15 rows.
                    If dgvSpec.Rows.Count = 15 Then
                        MsgBox("เวอร์ชั่นทดลองอนุญาตให้เพิ่มรายการพิเศษให้แต่ละอาหารได้เพียง 15 รายการ!!!")
                        Exit Sub
                    End If

                End If
                shl_pic = Nothing
                ' The group id is concatenated unquoted from sp_grp_cmb.SelectedValue, so the
                ' option is matched within the chosen group only.
                shl_pic2 = "select distinct msp_price from master_special where msp_name =  '" & SqlText(ComboBox1.Text.Trim) & "' and msp_grpid = " & sp_grp_cmb.SelectedValue & " "
                shl_pic = objSQL.ExecScalar(shl_pic2)
                Call IIf(shl_pic Is Nothing, 0, shl_pic)

                ' Shows the looked-up price in the price box as well as in the new grid row.
                sp_price_tbx.Text = Format(CDbl(shl_pic), "0.00")


                pic_lo = Nothing
                tble = New DataTable

                strInsert2 = "select  msp_background from master_special where msp_name =  '" & SqlText(ComboBox1.Text.Trim) & "' and msp_grpid = " & sp_grp_cmb.SelectedValue & " "
                tble = objSQL.GetDataTable(strInsert2, "")
                If tble.Rows.Count > 0 Then
                    pic_lo = ObjGen.CheckNull(tble.Rows(0).Item("msp_background"), "")
                End If

                ' The new row uses the same cell order as find_special_food, so both kinds of rows
                ' save the same way.
                dgvSpec.Rows.Add(1)
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Value = sp_grp_cmb.Text
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Value = ComboBox1.Text
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Value = ComboBox1.SelectedValue

                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Value = Format(CDbl(shl_pic), "0.00")
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Value = pic_lo

                If sp_grp_cmb.Text = "วิธีปรุง" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Lavender
                ElseIf sp_grp_cmb.Text = "ครัว" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.LemonChiffon
                ElseIf sp_grp_cmb.Text = "ผัก" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.MistyRose
                ElseIf sp_grp_cmb.Text = "เนื้อสัตว์" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.AliceBlue
                Else
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(0).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(1).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(2).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(3).Style.BackColor = Color.Honeydew
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells(4).Style.BackColor = Color.Honeydew
                End If
                ' Moves the current cell to the new row, so Button3 would remove this row next
                ' unless the user selects another.
                dgvSpec.CurrentCell = dgvSpec.Item(1, dgvSpec.Rows.Count - 1)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes whichever grid row is current; when no row is current the exception is swallowed and
    ''' nothing changes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            dgvSpec.Rows.RemoveAt(dgvSpec.CurrentRow.Index)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Saves a new food: handles the picture, computes the next id, inserts the fodmast row, then
    ''' draws the price image and writes the grid options under that id. Any exception is shown with
    ''' its stack trace and the form keeps its input.
    ''' </summary>
    Private Sub insert_Foodmast_data()

        Dim pic_name As String
        Dim pic_newname As String
        Dim sqlstr As String

        Try

            ' A ticked CheckBox1 drops the picture, so nothing is copied and fod_image is saved
            ' empty.
            If CheckBox1.Checked Then
                t_picture.ImageLocation = ""
            End If
            ' CopyPicture replaces ImageLocation with a path relative to SavePath; on failure the
            ' picture is dropped rather than saving an absolute source path.
            If t_picture.ImageLocation <> "" Then
                Dim flg_PIC As Boolean
                flg_PIC = CopyPicture()
                If flg_PIC = False Then
                    t_picture.ImageLocation = ""
                End If
            End If

            sqlstr = ""

            ' A null maximum comes back as 0; both 0 and an empty table give id 1, otherwise the
            ' id is one above the maximum, for example 41 gives 42.
            max_fodid = objSQL.ExecScalar("select  case when max(fodid) is null then 0 else  max(fodid) end from fodmast")

            If max_fodid = 0 Then
                max_fodid = 1

            Else
                max_fodid = max_fodid + 1

            End If

            ' Relative path stored in fodprice_iamge; create_image writes the file at SavePath
            ' plus this same path.
            pic_name = "foodprice\" & max_fodid & ".PNG"

            pic_newname = max_fodid

            ' fodid is not in the column list; the computed id goes to order_id and names the
            ' price image, and insert_special_data uses it as spfodid. Fixed values fill fodcnam,
            ' fodbom, fodunit, fodtax and sub_food, and the column list and value list must stay
            ' in the same order.
            sqlstr = "Insert  INTO fodmast (fodcnam,fodcdate, fodname,fodname_eng, fodbom,fodprice,fodunit,fodtax,fodgrp,fodcat,fodprom,fodprinter,fodmemo1,fodmemo2,fodmemo3,fodset,fodsusales,fdiscount,diagram,sub_food,outofstock,fod_image,flag_hide,grpid,order_id,fodprice_iamge,old_fodid,Commission_emp)" _
                        & " VALUES (''," & _
                        "'" & ObjGen.ChgDate(Now, 0) & "','" & SqlText(fodname_tbx.Text) & "','" & SqlText(fodname_eng.Text) & "',0," & SqlNumber(fodprice_tbx.Text) & ",'1','N','" & SqlText(fodgrp_cmb.Text) & "','" & SqlText(fodsubgrp_cmb.Text) & "'," & SqlNumber(fodprom_tbx.Text) & "," & fodprinter_cmb.SelectedValue & ",'" & SqlText(fodmemo1_tbx.Text) & "','" & SqlText(fodmemo2_tbx.Text) & "','" & SqlText(fodmemo3_tbx.Text) & "','" & SqlText(fodset_cmb.Text) & "','" & fodsusales_cmb.Text & "','" & fdiscount_cmb.Text & "','" & SqlText(diagram_tbx.Text) & "','','" & outofstock_cmb.Text & "','" & SqlText(t_picture.ImageLocation) & "','" & flag_hide_tbx.Text & "','" & fodgrp_cmb.SelectedValue & "'," & max_fodid & ",'" & pic_name & "','" & SqlText(old_fodid.Text) & "'," & SqlNumber(com_tbx.Text) & ") "

            ' The price image and the option rows are written only when the food insert reports
            ' success.
            If objSQL.ExecNonquery(sqlstr) = True Then

                ' CInt rounds the price text to a whole number with banker's rounding, so "45.50"
                ' gives 46 and "44.50" gives 44, and the image shows that whole number.
                Call create_image(CInt(fodprice_tbx.Text), pic_newname)

                ' Ensures insert_special_data takes max_fodid as the head id instead of fodid_tbx.
                flag = "ADD"
                Call insert_special_data()
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message + vbNewLine & ex.StackTrace, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one special_spec_order row per grid row under the current food, looking up each
    ''' group's id by its name. An exception stops the loop, so rows already inserted stay, the
    ''' error is shown and the form is not cleared.
    ''' </summary>
    Private Sub insert_special_data()
        Dim X As Integer
        Dim sql As String
        Dim sql2 As String
        Dim head_id As String
        Dim head_id2 As String = Nothing
        Dim spec_id As String
        Dim desc As String
        Dim desc_eng As String
        Dim Price As String
        Dim picture As String
        ' ADD uses the id just computed by insert_Foodmast_data; EDIT uses the id loaded into
        ' fodid_tbx.
        If flag = "ADD" Then
            head_id = max_fodid
        Else
            head_id = fodid_tbx.Text
        End If
        Try

            For X = 0 To dgvSpec.Rows.Count - 1

                sql = ""

                ' Cell 0 holds the group name, which is turned into specgrpid by the lookup below
                ' and also stored as specgrp.
                head_id2 = dgvSpec.Rows(X).Cells(0).Value.ToString


                spec_id = Nothing
                sql2 = "select specgrpid from specgrp_tbl where specgrp = '" & SqlText(head_id2) & "'"

                spec_id = objSQL.ExecScalar(sql2)

                Call IIf(spec_id Is Nothing, 0, spec_id)

                desc = ObjGen.CheckNull(dgvSpec.Rows(X).Cells("Column2").Value.ToString, "")
                desc_eng = ObjGen.CheckNull(dgvSpec.Rows(X).Cells("Column4").Value.ToString, "")

                ' The price is reformatted with two decimals and concatenated unquoted into the
                ' insert.
                Price = Format(CDbl(ObjGen.CheckNull(dgvSpec.Rows(X).Cells("Column3").Value.ToString, "")), "0.00")
                picture = ObjGen.CheckNull(dgvSpec.Rows(X).Cells("msp_background").Value.ToString, "")
                sql = "insert into special_spec_order (spfodid,spfodname,spfodgrpid,spfodgrp,specgrpid,specgrp,specialdesc,specprice,sp_background,specialdesc_eng) values  (" & head_id & ",'" & SqlText(fodname_tbx.Text) & "'," & fodgrp_cmb.SelectedValue & ",'" & _
                SqlText(fodgrp_cmb.Text) & "', " & spec_id & ",'" & SqlText(head_id2) & "','" & SqlText(desc) & "'," & Price & " ,'" & _
                SqlText(picture) & "' ,'" & SqlText(desc_eng) & "')"
                objSQL.ExecNonquery(sql)
            Next

            ' The same routine ends both an add and an edit, so the flag picks the success
            ' message.
            If flag = "ADD" Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Clearing after success also reloads the lookups and the all-food options.
            Call clear_All_data()
        Catch ex As Exception

            MessageBox.Show(ex.Message + vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Draws the price text onto a small transparent PNG, 20 px high. Width depends on character
    ''' count: up to 2 gives 30 px, 3 gives 35 px, 4 gives 42 px, and each further character 7 px
    ''' more.
    ''' </summary>
    Private Sub create_image(ByVal str As String, ByVal fod_id As String)
        Dim strText As String
        Dim strOutputFilename As String
        'Create/amend these colors/names/sizes as required
        If Not System.IO.Directory.Exists(ShareValue.SavePath & "foodprice") Then
            System.IO.Directory.CreateDirectory(ShareValue.SavePath & "foodprice")
        End If
        strText = str


        Dim fontColor As Color = System.Drawing.Color.Black
        Dim backColor As Color = System.Drawing.Color.Transparent
        Dim fontName As String = "Tahoma"
        Dim fontHeight As Integer = 20
        Dim fontWidth As Integer
        ' Width grows with the character count so the drawn price fits, for example "1250" gives 7
        ' * 4 + 14 = 42 pixels.
        If str.Length = 3 Then
            fontWidth = 35
        ElseIf str.Length >= 4 Then
            fontWidth = 7 * str.Length + 14
        ElseIf str.Length <= 2 Then
            fontWidth = 30
        End If

        strOutputFilename = fod_id
        ' The font size comes from ShareValue.fontHeight_foodpic, separate from fontHeight, which
        ' is the bitmap height.
        Dim myFont As New Font(fontName, ShareValue.fontHeight_foodpic, FontStyle.Regular)
        Dim myBitmap As New Bitmap(fontWidth, fontHeight)
        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)

        myGraphics.Clear(Color.Transparent)
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        myGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

        ' Text is drawn in opaque black half a pixel in from the corner over the cleared
        ' transparent background.
        myGraphics.DrawString(strText, myFont, New SolidBrush(Color.FromArgb(0, 0, 0)), 0.5F, 0.5F)
        ' File.Create replaces any existing file of the same name, so redrawing for the same id
        ' overwrites the old image.
        Using s As IO.Stream = IO.File.Create(ShareValue.SavePath & "foodprice\" & fod_id & ".PNG") : myBitmap.Save(s, System.Drawing.Imaging.ImageFormat.Png) : End Using
        myGraphics.Flush()
        myBitmap.Dispose()
    End Sub

    ''' <summary>
    ''' Saves an edited food: handles the picture, updates fodmast, the matching fodsetmast rows and
    ''' item_detail names, then redraws the price image and replaces all option rows. The fodsetmast
    ''' and item_detail updates run only after the fodmast update succeeds, and their results are
    ''' not checked.
    ''' </summary>
    Private Sub update_Foodmast_data()
        Dim pic_name As String
        Dim sqlstr As String
        Dim sqlstr2 As String
        Dim sqlstr3 As String
        Try
            If CheckBox1.Checked Then
                t_picture.ImageLocation = ""
            End If
            If t_picture.ImageLocation <> "" Then
                Dim flg_PIC As Boolean
                flg_PIC = CopyPicture()
                If flg_PIC = False Then
                    t_picture.ImageLocation = ""
                End If
            End If
            Dim pic_newname As String
            ' The image name is the id plus a 12-hour time stamp, so id 42 saved at 14:05:09 gives
            ' "42020509" and a fresh file on each edit.
            pic_newname = fodid_tbx.Text & Format(Now, "hhmmss")
            pic_name = "foodprice\" & pic_newname & ".PNG"

            sqlstr = "Update fodmast set  fodname = '" & SqlText(fodname_tbx.Text) & "', fodprice = " & SqlNumber(fodprice_tbx.Text) & ", fodgrp = '" & SqlText(fodgrp_cmb.Text) & "', fodcat='" & SqlText(fodsubgrp_cmb.Text) & "', fodprom=" & SqlNumber(fodprom_tbx.Text) & ", fodprinter = " & fodprinter_cmb.SelectedValue & ", fodmemo1='" & SqlText(fodmemo1_tbx.Text) & "', fodmemo2 ='" & SqlText(fodmemo2_tbx.Text) & "', fodmemo3 = '" & SqlText(fodmemo3_tbx.Text) & "', fodset = '" & SqlText(fodset_cmb.Text) & "', fodsusales = '" & fodsusales_cmb.Text & "', fdiscount ='" & fdiscount_cmb.Text & "', diagram= '" & SqlText(diagram_tbx.Text) & "', outofstock = '" & outofstock_cmb.Text & "' ,fodprice_iamge = '" & pic_name & "',fod_image = '" & SqlText(t_picture.ImageLocation) & "',flag_hide = '" & flag_hide_tbx.Text & "',grpid = " & fodgrp_cmb.SelectedValue & " , fodname_eng = '" & SqlText(fodname_eng.Text) & "',old_fodid = '" & SqlText(old_fodid.Text) & "',Commission_emp = " & SqlNumber(com_tbx.Text) & " where fodid =" & fodid_tbx.Text


            ' fodsetmast rows whose foodsetold_id equals this food's id get the new name, English
            ' name and price.
            sqlstr2 = "Update fodsetmast set  fodsetname = '" & SqlText(fodname_tbx.Text) & "', fodsetprice = " & SqlNumber(fodprice_tbx.Text) & ",fodsetname_eng = '" & SqlText(fodname_eng.Text) & "' where foodsetold_id =" & fodid_tbx.Text

            ' item_detail rows are renamed by matching the previous name, so old_food_name must
            ' hold the name loaded for this food.
            sqlstr3 = "Update item_detail set  item_name = '" & SqlText(fodname_tbx.Text) & "' where item_name = '" & SqlText(old_food_name) & "' "

            If objSQL.ExecNonquery(sqlstr) = True Then
                objSQL.ExecNonquery(sqlstr2)
                objSQL.ExecNonquery(sqlstr3)
                ' Same whole-number rounding as in insert_Foodmast_data, written under the
                ' time-stamped name.
                Call create_image(CInt(fodprice_tbx.Text), pic_newname)

                Call del_special_data()
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message + vbNewLine & ex.StackTrace, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Replaces a food's options by deleting every special_spec_order row for its id and rewriting
    ''' them from the grid, so the grid must hold the complete list. If the delete throws, no rows
    ''' are reinserted and the message below is shown.
    ''' </summary>
    Private Sub del_special_data()
        Dim sql As String
        Dim head_id As String
        Try

            head_id = fodid_tbx.Text

            sql = "delete  from special_spec_order where spfodid = " & head_id
            objSQL.ExecNonquery(sql)
            ' EDIT makes insert_special_data use fodid_tbx as the head id and show the edit
            ' message.
            flag = "EDIT"
            Call insert_special_data()
        Catch ex As Exception
            MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub find_diagram()


    End Sub

    ''' <summary>
    ''' Closes the form and shows MainMenu, like ToolStripButton6; it has no Handles clause.
    ''' </summary>
    Private Sub ออกจากหนาจอToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Opens the modal search dialog, the same one bound to F2.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SearchFoodDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edits the loaded food: flag is set to EDIT before validation so the duplicate check excludes
    ''' this food's own id, and a blank id is refused because there is no row to update.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        flag = "EDIT"
        If validate_field() = True Then
            If fodid_tbx.Text = "" Then
                MessageBox.Show("รายการดังกล่าวยังไม่มีในฐานข้อมูล กรุณาเลือกใช้ปุ่ม บันทึกเป็นรายการใหม่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fodname_tbx.Focus()
                Exit Sub

            Else
                If MessageBox.Show("คุณต้องการแก้ไขข้อมูลรายการอาหาร ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Try

                        Cursor = Cursors.WaitCursor
                        Call update_Foodmast_data()
                        Cursor = Cursors.Default
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills blank price, discount and commission with zeros before parsing, so empty boxes pass as
    ''' 0. Side effects: in single-language mode the Thai name is copied into fodname_eng, and
    ''' CheckFoodCat runs only when every check passes.
    ''' </summary>
    Function validate_field() As Boolean
        Dim sql As String
        Dim sql2 As String
        Dim sql4 As String
        ' Blank number boxes are filled in place, so the user sees the zeros that get saved.
        If fodprom_tbx.Text = "" Then
            fodprom_tbx.Text = "0"
        End If
        If fodprice_tbx.Text = "" Then
            fodprice_tbx.Text = "0.00"
        End If

        If com_tbx.Text = "" Then
            com_tbx.Text = "0"
        End If

        ' num_value is only a parse target; the stored text is converted later by SqlNumber with
        ' the same styles and culture.
        Dim num_value As Decimal
        Dim num_style As Globalization.NumberStyles = Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands
        If Not Decimal.TryParse(fodprice_tbx.Text, num_style, Globalization.CultureInfo.CurrentCulture, num_value) Then
            MessageBox.Show("กรุณาระบุเป็นตัวเลข!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodprice_tbx.BackColor = Color.LightSkyBlue
            fodprice_tbx.Focus()
            Return False
        End If
        If Not Decimal.TryParse(fodprom_tbx.Text, num_style, Globalization.CultureInfo.CurrentCulture, num_value) Then
            MessageBox.Show("กรุณาระบุเป็นตัวเลข!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodprom_tbx.BackColor = Color.LightSkyBlue
            fodprom_tbx.Focus()
            Return False
        End If
        If Not Decimal.TryParse(com_tbx.Text, num_style, Globalization.CultureInfo.CurrentCulture, num_value) Then
            MessageBox.Show("กรุณาระบุเป็นตัวเลข!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            com_tbx.BackColor = Color.LightSkyBlue
            com_tbx.Focus()
            Return False
        End If

        If fodname_tbx.Text.Trim = "" Then
            MessageBox.Show("กรุณาระบุชื่ออาหารก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodname_tbx.BackColor = Color.LightSkyBlue

            fodname_tbx.Focus()
            Return False

        ElseIf fodname_tbx.Text.IndexOf(";") > 0 Then
            MessageBox.Show("คุณไม่สามารถตั้งชื่ออาหารโดยมีเครื่องหมาย  ; ได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodname_tbx.BackColor = Color.LightSkyBlue

            fodname_tbx.Focus()
            Return False

        ElseIf ShareValue.Enable_2_language = "Y" Then
            If fodname_eng.Text.Trim = "" Then
                MessageBox.Show("กรุณาระบุชื่ออาหารภาษาอังกฤษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fodname_eng.BackColor = Color.LightSkyBlue

                fodname_eng.Focus()
                Return False

            ElseIf fodname_eng.Text.IndexOf(";") > 0 Then
                MessageBox.Show("คุณไม่สามารถตั้งชื่ออาหารโดยมีเครื่องหมาย  ; ได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fodname_eng.BackColor = Color.LightSkyBlue

                fodname_eng.Focus()
                Return False
            End If
        Else
            ' Single-language mode stores the Thai name as the English name as well.
            fodname_eng.Text = fodname_tbx.Text
        End If
        ' A duplicate is another food with the same Thai or English name at the same price; the
        ' same name at a different price passes. EDIT excludes the food's own id.
        If flag = "EDIT" Then
            Dim count_fodname As String = Nothing
            sql = "select count(fodid) from fodmast where  (fodname =  '" & SqlText(fodname_tbx.Text.Trim) & "' or fodname_eng = '" & SqlText(fodname_eng.Text) & "') and fodprice = " & SqlNumber(fodprice_tbx.Text) & " and fodid <> " & fodid_tbx.Text & ""
            count_fodname = objSQL.ExecScalar(sql)


            Call IIf(count_fodname Is Nothing, 0, count_fodname)


            ' The count is compared as text, so any count other than zero blocks the save.
            If count_fodname <> "0" Then
                MessageBox.Show("ชื่ออาหารที่มีราคาตามที่ท่านระบุมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fodname_tbx.Focus()
                Return False
            End If
        End If
        If flag = "ADD" Then
            Dim count_fodname2 As String = Nothing
            sql2 = "select count(fodid) from fodmast where  (fodname =  '" & SqlText(fodname_tbx.Text.Trim) & "' or fodname_eng = '" & SqlText(fodname_eng.Text) & "') and fodprice = " & SqlNumber(fodprice_tbx.Text) & " "
            count_fodname2 = objSQL.ExecScalar(sql2)

            Call IIf(count_fodname2 Is Nothing, 0, count_fodname2)


            If count_fodname2 <> "0" Then
                MessageBox.Show("ชื่ออาหารที่มีราคาตามที่ท่านระบุมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fodname_tbx.Focus()
                Return False

            End If
        End If

        If fodgrp_cmb.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกหมวดอาหารก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodgrp_cmb.BackColor = Color.LightSkyBlue

            fodgrp_cmb.Focus()
            Return False
        ElseIf fodprice_tbx.Text.Trim = "0.00" Then
            If MessageBox.Show("คุณต้องการกำหนดราคาเป็น 0 ใช่หรือไม่", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                fodprice_tbx.Focus()
                Return False
            End If
        End If

        If fodprinter_cmb.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกเครื่องพิมพ์ก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodprinter_cmb.BackColor = Color.LightSkyBlue

            fodprinter_cmb.Focus()
            Return False
        ElseIf CInt(fodprom_tbx.Text) > 100 Then
            MessageBox.Show("ไม่สามารถระบุส่วนลดเกิน 100% ได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fodprom_tbx.BackColor = Color.LightSkyBlue

            fodprom_tbx.Focus()
            Return False
        Else

            ' Demo mode counts every fodmast row and blocks once there are more than 20; edits are
            ' counted the same way as adds.
            If ShareValue.Demo = "Y" Then
                sql4 = "select count(*) from fodmast"


                Dim max_day As Integer = 0

                max_day = CInt(objSQL.ExecScalar(sql4))

                If max_day > 20 Then
                    MessageBox.Show("คุณกำลังใช้โปรแกรมเวอร์ชั่นทดลอง อนุญาตให้คุณสร้างรายการอาหารได้ไม่เกิน 20 รายการ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If


            ' CheckFoodCat receives the hidden category text only after every check has passed.
            objSQL.CheckFoodCat(fodsubgrp_cmb.Text)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Adds a new food; flag is set to ADD before validation so the duplicate query checks all
    ''' existing foods.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        flag = "ADD"
        If validate_field() = True Then
            If MessageBox.Show("คุณต้องการเพิ่มรายการอาหารใหม่ ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try

                    Cursor = Cursors.WaitCursor
                    Call insert_Foodmast_data()
                    Cursor = Cursors.Default
                Catch ex As Exception
                    MessageBox.Show("รายการอาหารดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the loaded food only when no ordtrans row in either data source refers to it outside
    ''' the two listed statuses. The fodmast, fodsetmast and special_spec_order deletes run in that
    ''' order, each only after the previous one succeeds, and the form is cleared after all three.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim sql As String
        Dim check_pack As String
        Dim dtfoodused As DataTable
        Dim dtfoodused2 As DataTable

        Dim sql2 As String
        Dim sql5 As String

        If fodid_tbx.Text.Trim = "" Then
            MessageBox.Show("ไม่สามารถลบได้ เนื่องจากไม่มีรายการอาหารนี้ในฐานข้อมูล!!" & vbNewLine & "กรุณาใช้ปุ่มค้นหาเพื่อหาชื่ออาหารที่ต้องการและทำการลบข้อมูลใหม่อีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If MessageBox.Show("คุณต้องการลบรายการพิเศษ ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try
                    ' The same query text is sent once through GetDataTable and once through
                    ' GetDataTableHis, so both sources are checked.
                    check_pack = "select * from ordtrans where ordstat not in ('จ่าย','ยกเลิก') and ordfood = " & fodid_tbx.Text
                    dtfoodused = objSQL.GetDataTable(check_pack, "")

                    check_pack = "select * from ordtrans where ordstat not in ('จ่าย','ยกเลิก') and ordfood = " & fodid_tbx.Text
                    dtfoodused2 = objSQL.GetDataTableHis(check_pack, "")

                    If dtfoodused.Rows.Count > 0 Or dtfoodused2.Rows.Count > 0 Then
                        MsgBox("ไม่สามารถลบข้อมูลได้ เนื่องจากข้อมูลอาหารนี้สัมพันธ์กับข้อมูล Transaction เก่าๆ ซึ่งจำเป็นต้องใช้ในการออกรายงาน")
                    Else
                        sql = "delete  from fodmast where fodid = " & fodid_tbx.Text
                        If objSQL.ExecNonquery(sql) = True Then
                            sql5 = "delete  from fodsetmast where fodid = " & fodid_tbx.Text
                            If objSQL.ExecNonquery(sql5) = True Then
                                sql2 = "delete  from special_spec_order where spfodid = " & fodid_tbx.Text
                                If objSQL.ExecNonquery(sql2) = True Then

                                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Call clear_All_data()
                                End If
                            End If
                        End If
                    End If

                Catch ex As Exception
                    MessageBox.Show("กรุณากดปุ่มค้นหา และ เลือก record ที่ต้องการลบข้อมูลก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to a blank new food and reloads all lookups.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Call clear_All_data()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub หมวดอาหารToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("ยังไม่เปิดใช้งาน")
    End Sub

    Private Sub โตะToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("ยังไม่เปิดใช้งาน")
    End Sub

    Private Sub เครองพมพToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("ยังไม่เปิดใช้งาน")
    End Sub

    ''' <summary>
    ''' Accepts a .jpg, .gif or .png found anywhere in the upper-cased file name and no larger than
    ''' 90 by 65 pixels. The image is opened only to measure it and disposed before ImageLocation is
    ''' set, which releases the file; for example a 100 by 60 picture is refused. Cancelling leaves
    ''' FileName empty and does nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        If (OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Or OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 Or OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0) Then
            Dim p As Image = Image.FromFile(OpenFileDialog1.FileName)
            If p.Height <= 65 And p.Width <= 90 Then
                p.Dispose()
                t_picture.ImageLocation = OpenFileDialog1.FileName
            Else
                p.Dispose()
                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 90 pixel และความยาวไม่เกิน 65 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        ElseIf OpenFileDialog1.FileName = "" Then
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            Return
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen picture into SavePath\foodpic under the food id plus a 12-hour time stamp
    ''' and its upper-cased extension, and leaves the relative path in ImageLocation. For id 42, a
    ''' .jpg and 14:05:09 the result is "foodpic\42020509.JPG". It returns False when the source
    ''' file is missing or is already the fixed-name file for this id.
    ''' </summary>
    Public Function CopyPicture() As Boolean

        Dim STR_catID As String
        Dim Cat_Id As String = Nothing
        Dim Str_Tmp As String = Nothing


        Dim StrImgFnProcessed As String

        Dim files As FileInfo
        Dim files2 As FileInfo


        Str_Tmp = System.IO.Path.GetExtension(t_picture.ImageLocation)
        Str_Tmp = Str_Tmp.ToUpper
        t_picture.Tag = Str_Tmp

        ' ADD derives the id from the current maximum plus one, the same way insert_Foodmast_data
        ' does; EDIT uses the loaded id.
        If flag = "ADD" Then

            STR_catID = "select max(fodid) from fodmast "
            Cat_Id = objSQL.ExecScalar(STR_catID)

            Call IIf(Cat_Id Is Nothing, 1, Cat_Id)
            Cat_Id = Cat_Id + 1
        Else
            Cat_Id = fodid_tbx.Text
        End If

        StrImgFnProcessed = ""
        StrImgFnProcessed = Cat_Id & Format(Now, "hhmmss")

        If Not System.IO.Directory.Exists(ShareValue.SavePath & "foodpic") Then
            System.IO.Directory.CreateDirectory(ShareValue.SavePath & "foodpic")
        End If

        files = New FileInfo(t_picture.ImageLocation)

        ' A missing source file shows the path, clears the picture and returns the default False.
        If files.Exists = False And t_picture.ImageLocation <> "" Then

            MsgBox("ไม่สามารถหารูปภาพอาหาร ตาม path ที่ระบบในฐานข้อมูล " & t_picture.ImageLocation & "โปรดตรวจสอบ")
            t_picture.ImageLocation = ""
        Else
            ' Any earlier file named with only the id and extension is deleted before the
            ' time-stamped copy is written, and the copy overwrites a file of the same stamped
            ' name.
            If t_picture.ImageLocation <> ShareValue.SavePath & "foodpic" & "\" & Cat_Id & t_picture.Tag Then
                files2 = New FileInfo(ShareValue.SavePath & "foodpic\" & Cat_Id & t_picture.Tag)
                If files2.Exists = True Then
                    files2.Delete()
                End If
                System.IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & "foodpic" & "\" & StrImgFnProcessed & t_picture.Tag, True)
            Else
                MessageBox.Show("ไม่สามาร save รูปภาพได้!!! กรุณาใช้รูปภาพที่ไม่ได้อยู่ใน Folder" & ShareValue.SavePath, "ผลการตรวจสอบ", MessageBoxButtons.OK)
                CopyPicture = False
                Exit Function
            End If
            t_picture.ImageLocation = "foodpic\" & StrImgFnProcessed & t_picture.Tag
            CopyPicture = True
        End If


    End Function

    ''' <summary>
    ''' "N" zeroes and locks the discount percentage; any other choice restores 100 and unlocks it.
    ''' </summary>
    Private Sub fdiscount_cmb_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles fdiscount_cmb.SelectionChangeCommitted
        If fdiscount_cmb.Text = "N" Then
            fodprom_tbx.Text = "0"
            fodprom_tbx.Enabled = False
        Else
            fodprom_tbx.Text = "100"
            fodprom_tbx.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' TextChanged also fires on assignments in code, so any code that sets fdiscount_cmb.Text
    ''' overwrites fodprom_tbx with 0 or 100; the discount text must be set before the percentage.
    ''' </summary>
    Private Sub fdiscount_cmb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fdiscount_cmb.TextChanged
        If fdiscount_cmb.Text = "N" Then
            fodprom_tbx.Text = "0"
            fodprom_tbx.Enabled = False
        Else
            fodprom_tbx.Text = "100"
            fodprom_tbx.Enabled = True
        End If
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
    End Sub

    ''' <summary>
    ''' Copies the Thai name into the English name box.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        fodname_eng.Text = fodname_tbx.Text
    End Sub

    ''' <summary>
    ''' Enter is let through untouched; every other key goes to ObjGen.chkNumericKeyPress.
    ''' </summary>
    Private Sub fodprice_tbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fodprice_tbx.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    ''' <summary>
    ''' Rebinds ComboBox1 to the options of the newly chosen group, using the same query as
    ''' init_sub.
    ''' </summary>
    Private Sub sp_grp_cmb_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles sp_grp_cmb.SelectionChangeCommitted
        Dim sqlstr_gen As String = ""
        Dim dtComboBox1 As DataTable = New DataTable
        sqlstr_gen = "SELECT msp_name,msp_name_eng, specgrp FROM specgrp_tbl INNER JOIN master_special ON specgrp_tbl.specgrpid = master_special.msp_grpid where specgrp = '" & SqlText(sp_grp_cmb.Text) & "' "

        dtComboBox1 = New DataTable
        dtComboBox1 = objSQL.GetDataTable(sqlstr_gen, "tb1")
        If dtComboBox1.Rows.Count > 0 Then
            ComboBox1.DataSource = dtComboBox1
            ComboBox1.DisplayMember = "msp_name"
            ComboBox1.ValueMember = "msp_name_eng"
        Else
            ComboBox1.DataSource = dtComboBox1
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as the price box: Enter passes, other keys go to
    ''' ObjGen.chkNumericKeyPress.
    ''' </summary>
    Private Sub fodprom_tbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fodprom_tbx.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub fodmemo1_tbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fodmemo1_tbx.TextChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
