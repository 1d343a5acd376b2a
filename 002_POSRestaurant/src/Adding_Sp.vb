' Maintains the special-item records in master_special, each tied to a group in specgrp_tbl, and
' keeps the per-dish copies of those items in special_spec_order in step with them. Load fills the
' two group combos and the grid. A grid click copies a row into the editor fields and remembers
' its original name, English name and group in the special_* fields, which the edit handler later
' uses to find the matching special_spec_order rows. The add and edit handlers set [type] before
' calling validate_field, because that field picks which duplicate check runs. They then set flag
' before CopyPicture, which turns a chosen image file into a path relative to ShareValue.SavePath.
' After a successful write they run addspecial_allfood, clear the editor and reload the grid.
Imports System.IO
Imports System.Globalization
Public Class Adding_Sp

    ''' <summary>
    ''' Every query in this form goes through this object: GetDataTable for lists, ExecScalar for
    ''' counts and the max id, and ExecNonquery for writes, whose Boolean result gates the follow-up
    ''' steps in the edit and add handlers.
    ''' </summary>
    Private objSQL As New Manage.ManageCon
    Dim objgen As New General
    ''' <summary>
    ''' Holds the visible groups loaded by init_sub and stays bound as the DataSource of sp_grp_cmb,
    ''' so the combo's SelectedValue is a specgrpid taken from this table.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Result of showdata's query; tb2 below is the separate result of sortdata's filtered query.
    ''' </summary>
    Dim tb As New DataTable
    Dim tb2 As New DataTable
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the two save handlers just before CopyPicture, which reads it to
    ''' choose the number that the copied picture file is named after.
    ''' </summary>
    Dim flag As String = ""
    ''' <summary>
    ''' Subfolder of ShareValue.SavePath that receives copied pictures; the database stores paths
    ''' relative to SavePath, such as this folder name, a backslash and the file name, and the grid
    ''' click puts SavePath back in front.
    ''' </summary>
    Dim sp_foldername As String = "specialfood_pic"
    ''' <summary>
    ''' Captured once on load from the designer image, before ClearAlldata runs, and put back
    ''' whenever the editor is cleared or a clicked row has no stored picture.
    ''' </summary>
    Dim default_img As Image
    ''' <summary>
    ''' These three hold the name, group name and group id of the last clicked grid row, not the
    ''' current editor text; the edit handler matches special_spec_order rows on the names so that a
    ''' rename still finds the old rows.
    ''' </summary>
    Public special_fodname As String = ""
    Public special_grpname As String = ""
    Public special_grpid As String = ""
    Dim special_fodname_eng As String = ""
    ''' <summary>
    ''' Set to "Add" or "edit" only while a save handler is running and reset to "" afterwards;
    ''' validate_field compares it case-sensitively to choose its duplicate check.
    ''' </summary>
    Public [type] As String = ""

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil. Convert.ToString turns Nothing and DBNull into an empty string, so
    ''' those produce ''.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reads the text as typed in the current culture and writes it back with a dot decimal and no
    ''' group separators, so the SQL number does not depend on regional settings; for example
    ''' "1,234.50" under a dot-decimal culture becomes 1234.50. Blank or non-numeric text throws
    ''' FormatException. validate_field replaces a blank price with "0.00" first, and every caller
    ''' runs inside a Try, so a bad price surfaces as that handler's error message.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Dim number As Decimal = Decimal.Parse(Convert.ToString(value).Trim(), NumberStyles.Number, CultureInfo.CurrentCulture)
        Return number.ToString(CultureInfo.InvariantCulture)
    End Function

    Dim EngClass As New EngClass
    ''' <summary>
    ''' The English labels are applied before the form is shown. When the second language is off,
    ''' the English name box and its copy button are disabled; validate_field then fills that box
    ''' from the main name instead.
    ''' </summary>
    Private Sub Adding_Sp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Adding_Sp()
        End If
        Me.WindowState = FormWindowState.Maximized

        Dim form_effects As New FormFader

        If ShareValue.Enable_2_language <> ("Y") Then
            sp_nameeng_tbx.Enabled = False
            Button1.Enabled = False
            Label8.Enabled = False
            Label2.Text = "รายการพิเศษ :"
            Label2.Location = New Point(307, 59)
        End If


        ' Must come before ClearAlldata, which assigns default_img to the picture box; in the
        ' other order the designer image would be replaced by Nothing.
        default_img = t_picture.Image
        ' The captured keys start empty, so nothing is remembered from an earlier opening of the
        ' form before a row is clicked.
        special_fodname = ""
        special_grpid = ""
        special_grpname = ""
        ClearAlldata()
        ' init_sub sets filter_cmb.SelectedIndex, which fires filter_cmb_SelectedIndexChanged and
        ' fills the grid through sortdata; showdata then clears the grid and fills it again, so in
        ' demo mode the 15-row limit is what remains visible.
        init_sub()
        showdata()
    End Sub


    ''' <summary>
    ''' Loads the groups not marked hidden and feeds both combos from the same rows. filter_cmb gets
    ''' "ALL" first and then each group name, so index 0 means no filter. Items are appended rather
    ''' than replaced, so this relies on running once per form load.
    ''' </summary>
    Private Sub init_sub()
        Dim strsql = "select distinct specgrp,specgrpid from specgrp_tbl where flag_hide = 'N' order by specgrp "

        Try

            dt = objSQL.GetDataTable(strsql, "tb1")
            filter_cmb.Items.Add("ALL")

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    filter_cmb.Items.Add(dt.Rows(i).Item(0))
                Next
                ' Selecting index 0 happens only when groups exist, and it triggers sortdata with
                ' "ALL".
                filter_cmb.SelectedIndex = 0
            End If

            sp_grp_cmb.DataSource = dt
            ' Display and value members are set only when rows came back; with an empty table the
            ' combo is bound but has nothing to show.
            If dt.Rows.Count > 0 Then
                sp_grp_cmb.DisplayMember = "specgrp"
                sp_grp_cmb.ValueMember = "specgrpid"
            End If

        Catch ex As Exception
            ' Any failure while loading groups is shown with its stack trace and leaves the combos
            ' partly filled; the form still goes on to load the grid.
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every item joined to its group. The inner join leaves out items whose
    ''' msp_grpid matches no specgrp_tbl row, and group visibility is not filtered here. In demo
    ''' mode only the first 15 rows of the ordered result are read.
    ''' </summary>
    Private Sub showdata()
        Dim i As Integer
        Dim sql As String
        dgvSpec.Rows.Clear()

        If ShareValue.Demo = "Y" Then
            sql = "SELECT top 15 msp_id,specgrp, msp_name,msp_name_eng, msp_price, msp_grpid  , msp_background, master_special.flag_hide,printbill,allfood " & _
                    "FROM master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                    "order by specgrp"
        Else
            sql = "SELECT msp_id,specgrp, msp_name,msp_name_eng, msp_price, msp_grpid  , msp_background, master_special.flag_hide,printbill,allfood " & _
                   "FROM master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                   "order by specgrp"
        End If



        ' A Nothing result leaves the grid empty, since it was cleared above.
        tb = objSQL.GetDataTable(sql, "tb1")
        If (tb IsNot Nothing) Then
            If tb.Rows.Count > 0 Then
                For i = 0 To tb.Rows.Count - 1

                    dgvSpec.Rows.Add()
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = tb.Rows(i)("specgrp").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Value = tb.Rows(i)("msp_name").ToString
                    ' A NULL price is shown as "0", so the grid click and the later SqlNumber
                    ' always receive a parseable value for such rows.
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Value = IIf(IsDBNull(tb.Rows(i)("msp_price")), 0, tb.Rows(i)("msp_price")).ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Value = tb.Rows(i)("msp_grpid").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Value = tb.Rows(i)("msp_id").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_background").Value = tb.Rows(i)("msp_background").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Value = tb.Rows(i)("flag_hide").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Value = tb.Rows(i)("msp_name_eng").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Value = tb.Rows(i)("printbill").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Value = tb.Rows(i)("allfood").ToString
                    ' Four named groups each get their own background colour and every other group
                    ' is white. The colour covers every cell of the row except msp_background. The
                    ' comparison is a plain string match on the group name as stored.
                    If dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ครัว" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.LemonChiffon
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "วิธีปรุง" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.Lavender
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "เนื้อสัตว์" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.AliceBlue
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ผัก" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.MistyRose
                    Else
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.White
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.White
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Puts the editor back into the new-item state. An id of "0" is what the edit and delete
    ''' handlers read as nothing selected. The captured special_* fields and CheckBox1 are left as
    ''' they were.
    ''' </summary>
    Private Sub ClearAlldata()
        sp_grp_cmb.Text = ""
        sp_name_tbx.Text = ""
        sp_nameeng_tbx.Text = ""
        sp_price_tbx.Text = "0.00"
        sp_grpid_tbx.Text = "0"
        t_picture.Image = default_img
        sp_id_tbx.Text = "0"
        flag_hide_tbx.Text = "N"
        printbill_chk.Checked = False
        CheckBox2.Checked = False
    End Sub


    Private Sub sp_grp_cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sp_grp_cmb.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Re-runs the group filter with the current filter_cmb text.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        sortdata()
    End Sub

    ''' <summary>
    ''' Same columns and colouring as showdata, but filtered by group name with LIKE and without the
    ''' demo row limit. "ALL" becomes the pattern '%', which matches any non-null group name. Any
    ''' other text must match the whole group name, for example "X" gives where specgrp like 'X'.
    ''' </summary>
    Private Sub sortdata()
        Dim i As Integer
        Dim sql As String
        dgvSpec.Rows.Clear()
        sql = "SELECT msp_id,specgrp, msp_name,msp_name_eng, msp_price, msp_grpid  ,msp_background" & _
                " ,master_special.flag_hide,printbill,allfood " & _
                  "FROM master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                  "where specgrp like '" & IIf(filter_cmb.Text = "ALL", "%", SqlText(filter_cmb.Text)) & "' " & _
                  "order by specgrp"

        ' Unlike showdata, there is no row-count check; a zero-row result simply skips the loop.
        tb2 = objSQL.GetDataTable(sql, "tb1")
        If (tb2 IsNot Nothing) Then
            For i = 0 To tb2.Rows.Count - 1

                dgvSpec.Rows.Add()
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = tb2.Rows(i)("specgrp").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Value = tb2.Rows(i)("msp_name").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Value = IIf(IsDBNull(tb2.Rows(i)("msp_price")), 0, tb2.Rows(i)("msp_price")).ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Value = tb2.Rows(i)("msp_grpid").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Value = tb2.Rows(i)("msp_id").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_background").Value = tb2.Rows(i)("msp_background").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Value = tb2.Rows(i)("flag_hide").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Value = tb2.Rows(i)("msp_name_eng").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Value = tb2.Rows(i)("printbill").ToString
                dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Value = tb2.Rows(i)("allfood").ToString

                If dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ครัว" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.LemonChiffon
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.LemonChiffon

                ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "วิธีปรุง" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.Lavender
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.Lavender

                ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "เนื้อสัตว์" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.AliceBlue
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.AliceBlue

                ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ผัก" Then
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.MistyRose
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.MistyRose
                Else
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_price").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_grpid").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_id").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("flag_hide").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name_eng").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("printbill").Style.BackColor = Color.White
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("allfood").Style.BackColor = Color.White

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Row index -1 is the header, so header clicks are ignored. Beyond filling the editor, this
    ''' records the row's original group name, name and English name in the special_* fields, which
    ''' become the WHERE keys of the special_spec_order update in the edit handler.
    ''' </summary>
    Private Sub dgvSpec_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpec.CellClick

        If e.RowIndex <> -1 Then
            GroupBox1.Text = "บันทึกการแก้ไข "
            sp_grp_cmb.Text = dgvSpec.Rows(e.RowIndex).Cells("specgrp").Value.ToString
            special_grpname = dgvSpec.Rows(e.RowIndex).Cells("specgrp").Value.ToString
            sp_name_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("msp_name").Value.ToString
            special_fodname = dgvSpec.Rows(e.RowIndex).Cells("msp_name").Value.ToString
            special_fodname_eng = dgvSpec.Rows(e.RowIndex).Cells("msp_name_eng").Value.ToString
            sp_price_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("msp_price").Value.ToString
            sp_id_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("msp_id").Value.ToString
            sp_grpid_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("msp_grpid").Value.ToString
            ' Val reads the leading number of the id text and gives 0 for an empty string; CInt
            ' then matches the integer ValueMember of the bound group table. For example "12"
            ' selects the group whose specgrpid is 12.
            sp_grp_cmb.SelectedValue = CInt(Val(dgvSpec.Rows(e.RowIndex).Cells("msp_grpid").Value))
            special_grpid = dgvSpec.Rows(e.RowIndex).Cells("msp_grpid").Value.ToString
            ' The stored path is relative, so SavePath is put in front to load it; an empty stored
            ' path leaves ImageLocation empty and the default image is restored just below.
            t_picture.ImageLocation = IIf(dgvSpec.Rows(e.RowIndex).Cells("msp_background").Value.ToString <> "", (ShareValue.SavePath & dgvSpec.Rows(e.RowIndex).Cells("msp_background").Value.ToString), "")
            flag_hide_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("flag_hide").Value.ToString
            sp_nameeng_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells("msp_name_eng").Value.ToString

            If dgvSpec.Rows(e.RowIndex).Cells("msp_background").Value.ToString = "" Then
                t_picture.Image = default_img
            End If
            ' Only a stored value of exactly "Y" ticks the box; anything else, including an empty
            ' value, leaves it unticked.
            If objgen.CheckNull(dgvSpec.Rows(e.RowIndex).Cells("printbill").Value, "") = "Y" Then
                printbill_chk.Checked = True
            Else
                printbill_chk.Checked = False
            End If
            If objgen.CheckNull(dgvSpec.Rows(e.RowIndex).Cells("allfood").Value, "") = "Y" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Saves the selected item. [type] must be "edit" before validate_field so that the duplicate
    ''' check excludes this item's own id and an unselected form is refused.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim sql As String

        Dim printbill As String
        Dim allfood As String

        Dim upd_sql As String

        [type] = "edit"
        If validate_field() Then

            Try
                ' A ticked CheckBox1 drops the picture: the empty location skips CopyPicture and
                ' stores an empty background path.
                If CheckBox1.Checked = True Then
                    t_picture.ImageLocation = ""
                End If
                ' Must be set before CopyPicture, which names the file after the current id in
                ' EDIT mode.
                flag = "EDIT"
                ' A stored picture that was just reloaded from the grid also passes through
                ' CopyPicture, which copies it to a new time-stamped name and leaves ImageLocation
                ' relative for the UPDATE below.
                If t_picture.ImageLocation <> "" Then
                    CopyPicture()
                End If

                printbill = "N"
                If printbill_chk.Checked = True Then printbill = "Y"

                allfood = "N"
                If CheckBox2.Checked = True Then allfood = "Y"

                sql = "Update master_special Set msp_name = '" & SqlText(sp_name_tbx.Text) & "',msp_name_eng =  '" & SqlText(sp_nameeng_tbx.Text) & "',msp_price = " & SqlNumber(sp_price_tbx.Text) & " " & _
                        ", msp_grpid = " & sp_grp_cmb.SelectedValue & ",msp_background = '" & SqlText(t_picture.ImageLocation) & _
                        "',flag_hide = '" & SqlText(flag_hide_tbx.Text) & "' ,printbill = '" & printbill & "',allfood = '" & allfood & "' where msp_id = " & sp_id_tbx.Text

                ' special_spec_order is only touched after master_special reports success, and
                ' addspecial_allfood only runs after both do.
                If objSQL.ExecNonquery(sql) = True Then
                    ' Rows are matched on special_fodname and special_grpname, which were captured
                    ' when the grid row was clicked. A rename or a group change therefore still
                    ' finds the dish links made under the old names. The English name in this
                    ' filter is also the original captured at the click.
                    upd_sql = "UPDATE special_spec_order SET specprice = " & SqlNumber(sp_price_tbx.Text) & ",sp_background='" & SqlText(t_picture.ImageLocation) & _
                    "',specialdesc = '" & SqlText(sp_name_tbx.Text) & "',specialdesc_eng = '" & SqlText(sp_nameeng_tbx.Text) & "'  , specgrp = '" & SqlText(sp_grp_cmb.Text) & _
                    "', specgrpid = " & sp_grp_cmb.SelectedValue & ",printbill = '" & printbill & "' where specialdesc = '" & SqlText(special_fodname) & "' and specgrp = '" & SqlText(special_grpname) & _
                    "' and specialdesc_eng = '" & SqlText(special_fodname_eng) & "'"
                    ' addspecial_allfood, the message, the reset and the reload run only when both
                    ' updates report success; a false result leaves the editor as it was and shows
                    ' nothing.
                    If objSQL.ExecNonquery(upd_sql) = True Then
                        addspecial_allfood()
                        MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ClearAlldata()
                        showdata()
                    End If
                End If

            Catch ex As Exception
                ' The two texts are matched against the database error message that a missing id
                ' in the WHERE clause produces, and both show the same warning telling the user to
                ' save it as a new item; any other failure, including a bad price, shows its own
                ' message.
                If ex.Message.IndexOf("Syntax error in UPDATE statement") >= 0 Then
                    MessageBox.Show("ข้อมูลที่ระบุเป็นรายการใหม่ กรุณาใช้ปุ่มบันทึกรายการใหม่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ElseIf ex.Message.IndexOf("Syntax error (missing operator) in query expression 'msp_id ='.") >= 0 Then
                    MessageBox.Show("ข้อมูลที่ระบุเป็นรายการใหม่ กรุณาใช้ปุ่มบันทึกรายการใหม่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End Try
        End If
        ' Reset whether or not validation passed, so a later call of validate_field does not run
        ' the edit checks by mistake.
        [type] = ""

    End Sub

    ''' <summary>
    ''' Runs its checks in order; the first failure shows a warning, moves focus and returns False.
    ''' It also changes the form: in single-language mode it copies the name into the English box,
    ''' and it replaces a blank price with "0.00". The duplicate and id checks depend on [type], so
    ''' callers set that field first.
    ''' </summary>
    Function validate_field() As Boolean
        Dim i As Integer
        Dim strs_sql As String
        Dim strh_sql As String
        Dim num_record As Integer
        If sp_grp_cmb.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกกลุ่มของรายการพิเศษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sp_grp_cmb.Focus()
            Return False
        End If

        If sp_name_tbx.Text.Trim = "" Then
            MessageBox.Show("กรุณาระบุรายการพิเศษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sp_name_tbx.Focus()
            Return False
        End If

        ' When bilingual mode is on the English name is required. Otherwise it is overwritten with
        ' the main name, so the stored English name equals the Thai one and the special_spec_order
        ' filters on specialdesc_eng still match.
        If ShareValue.Enable_2_language = "Y" Then
            If sp_nameeng_tbx.Text.Trim = "" Then
                MessageBox.Show("กรุณาระบุรายการพิเศษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_nameeng_tbx.Focus()
                Return False
            End If
        Else
            sp_nameeng_tbx.Text = sp_name_tbx.Text
        End If


        ' A semicolon is refused in either name; the second check tests the English box but puts
        ' focus on the main name box.
        If sp_name_tbx.Text.IndexOf(";") >= 0 Then
            MessageBox.Show("คุณไม่สามารถตั้งชื่อรายการพิเศษโดยมีเครื่องหมาย ; ได้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sp_name_tbx.Focus()
            Return False
        End If

        If sp_nameeng_tbx.Text.IndexOf(";") >= 0 Then
            MessageBox.Show("คุณไม่สามารถตั้งชื่อรายการพิเศษโดยมีเครื่องหมาย ; ได้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sp_name_tbx.Focus()
            Return False
        End If


        ' Demo mode refuses two reserved item names. The test reads the English box, which in
        ' single-language mode already holds a copy of the main name.
        If ShareValue.Demo = "Y" Then
            If sp_nameeng_tbx.Text.IndexOf("กำหนดราคา") >= 0 Then
                MessageBox.Show("เวอร์ชั่นทดลองคุณไม่สามารถตั้งชื่อรายการพิเศษ 'กำหนดราคา' ได้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_name_tbx.Focus()
                Return False
            End If
        End If

        If ShareValue.Demo = "Y" Then
            If sp_nameeng_tbx.Text.IndexOf("กำหนดข้อความ") >= 0 Then
                MessageBox.Show("เวอร์ชั่นทดลองคุณไม่สามารถตั้งชื่อรายการพิเศษ 'กำหนดข้อความ' ได้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_name_tbx.Focus()
                Return False
            End If
        End If

        ' For a new item, a clash on either the name or the English name within the same group
        ' name counts as a duplicate. For example, if group G holds "A" with English "B", adding
        ' "C" with English "B" to G finds one row and is refused, while the same names in another
        ' group pass.
        If [type] = "Add" Then
            strs_sql = ""

            If (sp_nameeng_tbx.Text) <> "" Then
                strs_sql = "select count(msp_name) from master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                          "where (msp_name =  '" & SqlText(sp_name_tbx.Text.Trim) & "' or msp_name_eng =  '" & SqlText(sp_nameeng_tbx.Text.Trim) & "') " & _
                          "and specgrp ='" & SqlText(sp_grp_cmb.Text) & "' "
            Else
                strs_sql = "select count(msp_name) from master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                          "where msp_name =  '" & SqlText(sp_name_tbx.Text.Trim) & "'  and specgrp ='" & SqlText(sp_grp_cmb.Text) & "' "
            End If
            ' The scalar count is converted to Integer; any value above zero blocks the save.
            i = objSQL.ExecScalar(strs_sql)
            If i > 0 Then
                MessageBox.Show("รายการพิเศษดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_grp_cmb.Focus()
                Return False
            End If
        End If

        ' For an edit the current id is excluded, so saving an item under its own unchanged names
        ' passes, while taking another item's name in the same group is refused.
        If [type] = "edit" Then
            strs_sql = ""
            If (sp_nameeng_tbx.Text) <> "" Then
                strs_sql = "select count(msp_name) from master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                                "where (msp_name =  '" & SqlText(sp_name_tbx.Text.Trim) & "'  or msp_name_eng =  '" & SqlText(sp_nameeng_tbx.Text.Trim) & "') " & _
                                "and specgrp ='" & SqlText(sp_grp_cmb.Text) & "' and msp_id <> " & sp_id_tbx.Text & " "
            Else
                strs_sql = "select count(msp_name) from master_special INNER JOIN specgrp_tbl ON master_special.msp_grpid = specgrp_tbl.specgrpid " & _
                                "where msp_name =  '" & SqlText(sp_name_tbx.Text.Trim) & "'  and specgrp ='" & SqlText(sp_grp_cmb.Text) & "' and msp_id <> " & sp_id_tbx.Text & " "
            End If
            i = objSQL.ExecScalar(strs_sql)
            If i > 0 Then
                MessageBox.Show("รายการพิเศษดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_grp_cmb.Focus()
                Return False
            End If

            ' An id of "" or "0" means no row was clicked since the last clear, so an edit is
            ' refused and the user is pointed to the add button.
            If sp_id_tbx.Text = "" Or sp_id_tbx.Text = "0" Then
                MessageBox.Show("กรุณาใช้ปุ่มบันทึกรายการใหม่แทน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sp_grp_cmb.Focus()
                Return False
            End If

        End If

        ' In demo mode the total item count is checked on every save, edits included; the save is
        ' refused once the table already holds more than 15 rows.
        If ShareValue.Demo = "Y" Then
            strh_sql = "select count(*) from master_special"
            num_record = 0
            num_record = objSQL.ExecScalar(strh_sql)

            If num_record > 15 Then
                MessageBox.Show("คุณกำลังใช้โปรแกรมเวอร์ชั่นทดลอง อนุญาตให้คุณสร้างรายการพิเศษได้ไม่เกิน 15 รายการ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

        End If

        ' Blank becomes "0.00" so that SqlNumber, called later by both handlers, receives a
        ' number.
        If sp_price_tbx.Text.Trim = "" Then
            sp_price_tbx.Text = "0.00"
        End If

        Return True

    End Function

    ''' <summary>
    ''' Inserts a new item. [type] must be "Add" before validate_field so that the new-item
    ''' duplicate check runs, and flag must be "ADD" before CopyPicture so the file is named after
    ''' the id the insert is expected to receive.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim strsql As String
        Dim printbill As String
        Dim allfood As String
        [type] = "Add"

        If validate_field() Then

            Try
                flag = "ADD"
                If CheckBox1.Checked = True Then
                    t_picture.ImageLocation = ""
                End If

                ' After CopyPicture, ImageLocation holds the relative path that the INSERT stores,
                ' or "" when the chosen file could not be found.
                If t_picture.ImageLocation <> "" Then
                    CopyPicture()
                End If

                printbill = "N"
                If printbill_chk.Checked = True Then printbill = "Y"

                allfood = "N"
                If CheckBox2.Checked = True Then allfood = "Y"
                ' msp_id is not supplied, so the database assigns it; CopyPicture has already
                ' predicted it as max(msp_id) + 1 for the file name.
                strsql = "Insert into master_special (msp_name,msp_name_eng,msp_price,msp_grpid,msp_background,flag_hide,printbill,allfood) values " & _
                                 " ('" & SqlText(sp_name_tbx.Text.Trim) & "', '" & SqlText(sp_nameeng_tbx.Text) & "'," & SqlNumber(sp_price_tbx.Text.Trim) & "," & sp_grp_cmb.SelectedValue & _
                                        ",'" & SqlText(t_picture.ImageLocation) & "','" & SqlText(flag_hide_tbx.Text) & "','" & printbill & "','" & allfood & "')"


                ' addspecial_allfood runs only after the insert reports success, because its rows
                ' copy the item's group, name and price from the editor.
                If objSQL.ExecNonquery(strsql) = True Then
                    addspecial_allfood()
                    MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If

            Catch ex As Exception
                MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
        ' Reset even when validation failed, like the edit handler does.
        [type] = ""
    End Sub

    ''' <summary>
    ''' Runs only when CheckBox2 is ticked, and links the current editor item to dishes in two
    ''' passes. The first covers each dish already in special_spec_order that has no row for this
    ''' group, name and English name. The second covers each fodmast dish with no row at all. For
    ''' example, if the link table holds dishes 1 and 2, only 1 already has this item, and fodmast
    ''' holds 1, 2 and 3, the first pass adds dish 2 and the second adds dish 3.
    ''' </summary>
    Sub addspecial_allfood()
        Dim fod_tb As New DataTable
        Dim fodall_tb As New DataTable

        Dim upd_sql As String
        Dim strsql As String
        Dim i As Integer
        Dim fodall_sql As String
        If CheckBox2.Checked = True Then
            strsql = "select distinct spfodid,spfodname,spfodgrpid,spfodgrp from special_spec_order " & _
                     "where spfodid not in (select distinct spfodid from special_spec_order " & _
                     "where specgrp = '" & SqlText(sp_grp_cmb.Text) & "' and specialdesc = '" & SqlText(sp_name_tbx.Text) & "' and specialdesc_eng = '" & SqlText(sp_nameeng_tbx.Text) & "')"

            ' DISTINCT is taken over all four dish columns, so a dish stored under two spellings
            ' of its name or group yields two rows and two inserts.
            fod_tb = objSQL.GetDataTable(strsql, "")
            If fod_tb.Rows.Count > 0 Then
                For i = 0 To fod_tb.Rows.Count - 1
                    upd_sql = "insert into special_spec_order (spfodid,spfodname,spfodgrpid,spfodgrp,specgrpid,specgrp,specialdesc,specprice,sp_background,specialdesc_eng) values " & _
                               " (" & fod_tb.Rows(i)("spfodid") & ",'" & SqlText(fod_tb.Rows(i)("spfodname")) & "'," & fod_tb.Rows(i)("spfodgrpid") & "," & _
                                    "'" & SqlText(fod_tb.Rows(i)("spfodgrp")) & "', " & sp_grp_cmb.SelectedValue & ",'" & SqlText(sp_grp_cmb.Text) & "','" & SqlText(sp_name_tbx.Text) & "'," & _
                                     SqlNumber(sp_price_tbx.Text.Trim) & " ,'" & SqlText(t_picture.ImageLocation) & "' ,'" & SqlText(sp_nameeng_tbx.Text) & "')"

                    ' The Boolean result is not checked, so the loop continues with the next dish
                    ' after a failed insert.
                    objSQL.ExecNonquery(upd_sql)
                Next
            End If

            ' fodmast supplies dishes that have never had any special item; its columns fodid,
            ' fodname, grpid and fodgrp fill the same four dish fields as the first pass.
            fodall_sql = "select * from fodmast  where fodid not in (select distinct spfodid  from special_spec_order)  "
            fodall_tb = objSQL.GetDataTable(fodall_sql, "")
            If fodall_tb.Rows.Count > 0 Then
                For i = 0 To fodall_tb.Rows.Count - 1
                    upd_sql = "insert into special_spec_order (spfodid,spfodname,spfodgrpid,spfodgrp,specgrpid,specgrp,specialdesc,specprice,sp_background,specialdesc_eng) values " & _
                                " (" & fodall_tb.Rows(i)("fodid") & ",'" & SqlText(fodall_tb.Rows(i)("fodname")) & "'," & fodall_tb.Rows(i)("grpid") & "," & _
                                     "'" & SqlText(fodall_tb.Rows(i)("fodgrp")) & "', " & sp_grp_cmb.SelectedValue & ",'" & SqlText(sp_grp_cmb.Text) & "','" & SqlText(sp_name_tbx.Text) & "'," & _
                                     SqlNumber(sp_price_tbx.Text.Trim) & " ,'" & SqlText(t_picture.ImageLocation) & "' ,'" & SqlText(sp_nameeng_tbx.Text) & "')"

                    objSQL.ExecNonquery(upd_sql)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen image into the special-food folder under SavePath and replaces
    ''' ImageLocation with the relative path that callers then store. The file name is the item
    ''' number followed by the time as hhmmss and the upper-cased extension. Callers only reach this
    ''' with a non-empty ImageLocation.
    ''' </summary>
    Sub CopyPicture()
        Dim picPath As String = ""
        Dim foodseq As String

        ' The extension, such as .JPG, is kept in Tag and reused to build both the old-style and
        ' the new file names.
        t_picture.Tag = Path.GetExtension(t_picture.ImageLocation)

        t_picture.Tag = t_picture.Tag.ToUpper
        If flag = "ADD" Then

            Dim str As String = "select max(msp_id) from master_special "
            ' For a new item the id is predicted as the current maximum plus one; the string "7"
            ' plus 1 is converted to the number 8, giving "8".
            foodseq = objSQL.ExecScalar(str)

            foodseq = foodseq + 1

        Else
            foodseq = sp_id_tbx.Text

        End If

        picPath = ""
        ' Format uses "hh", a 12-hour hour. For example, id 8 at 14:05:09 gives "8020509", so the
        ' file becomes 8020509.JPG.
        picPath = foodseq & Format(Now, "hhmmss")

        ' The folder is created on first use, so the copy below always has a target directory.
        If Not Directory.Exists(ShareValue.SavePath & sp_foldername) Then
            Directory.CreateDirectory(ShareValue.SavePath & sp_foldername)
        End If

        Dim fstPic As New FileInfo(t_picture.ImageLocation)

        ' A missing source file is reported, the location is cleared and no copy is made, so the
        ' caller stores an empty background path.
        If fstPic.Exists = False And t_picture.ImageLocation <> "" Then

            MsgBox("ไม่สามารถหารูปภาพอาหาร ตาม path ที่ระบบในฐานข้อมูล " & t_picture.ImageLocation & "โปรดตรวจสอบ")
            t_picture.ImageLocation = ""
            Exit Sub

        End If

        ' The comparison is against a file named by the id alone, such as 8.JPG. When the source
        ' is not that file, that file is deleted if present, and the source is copied to the
        ' time-stamped name, overwriting any file already there.
        If t_picture.ImageLocation <> ShareValue.SavePath & sp_foldername & "\" & foodseq & t_picture.Tag Then

            Dim fodPic As New FileInfo(ShareValue.SavePath & sp_foldername & "\" & foodseq & t_picture.Tag)
            If fodPic.Exists Then
                fodPic.Delete()
            End If

            File.Copy(t_picture.ImageLocation, ShareValue.SavePath & sp_foldername & "\" & picPath & t_picture.Tag, True)

        End If

        ' Set even when no copy took place, so callers always receive a path relative to SavePath.
        t_picture.ImageLocation = sp_foldername & "\" & picPath & t_picture.Tag

    End Sub

    ''' <summary>
    ''' Deletes the selected item after confirmation. The link rows are matched on the group name
    ''' and name currently in the editor, not on the captured special_* fields, and the English name
    ''' is not part of that match.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim sql As String
        Dim upd_sql As String
        ' An id of "" or "0" means nothing is selected, so nothing is deleted.
        If sp_id_tbx.Text = "" Or sp_id_tbx.Text = "0" Then
            MessageBox.Show("รายการพิเศษดังกล่าวไม่มีอยู่แล้วในฐานข้อมูล ไม่สามารถลบได้ " & vbCrLf & _
                          "กรุณา Click เลือก record ที่ต้องการลบข้อมูลก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sp_grp_cmb.Focus()
            Exit Sub
        End If

        If MessageBox.Show("คุณต้องการลบรายการพิเศษ ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                sql = "delete  from master_special where msp_id = " & sp_id_tbx.Text
                ' The result is not checked, so the link rows are deleted even if this delete
                ' reports failure.
                objSQL.ExecNonquery(sql)
                upd_sql = "delete  from special_spec_order where specgrp = '" & SqlText(sp_grp_cmb.Text) & "' and specialdesc = '" & SqlText(sp_name_tbx.Text) & "'"
                objSQL.ExecNonquery(upd_sql)
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()
            Catch ex As Exception
                ' Any exception, whatever its cause, is shown as a request to select a record
                ' first.
                MessageBox.Show("กรุณาคลิกเลือก record ที่ต้องการลบข้อมูลก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
    End Sub

    ''' <summary>
    ''' Closes this form and shows the default instance of MainMenu.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
        My.Forms.MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture and only records its full path; the file is copied later by
    ''' CopyPicture during a save. The type test looks for .JPG, .GIF or .PNG anywhere in the
    ''' upper-cased path, and a cancelled dialog leaves FileName empty and exits quietly.
    ''' </summary>
    Private Sub pic_select_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_select_btn.Click
        Dim img As Image


        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Or OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 Or OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then
            ' The image is loaded only to read its size. Image.FromFile keeps the file locked
            ' until Dispose, so both branches dispose it before going on.
            img = Image.FromFile(OpenFileDialog1.FileName)
            ' Images over 90 pixels wide or over 65 pixels high are refused; for example, 100 by
            ' 60 fails on width.
            If img.Height > 65 Or img.Width > 90 Then
                img.Dispose()
                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 90 pixel และความยาวไม่เกิน 65 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            img.Dispose()
            t_picture.ImageLocation = OpenFileDialog1.FileName
        ElseIf OpenFileDialog1.FileName = "" Then
            Exit Sub
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            Exit Sub

        End If


    End Sub

    ''' <summary>
    ''' Fires for user choices and also when init_sub selects index 0 during load.
    ''' </summary>
    Private Sub filter_cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter_cmb.SelectedIndexChanged
        sortdata()
    End Sub

    ''' <summary>
    ''' Copies the main name into the English box, giving the user the same value that
    ''' single-language mode fills in automatically.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sp_nameeng_tbx.Text = sp_name_tbx.Text
    End Sub

    ''' <summary>
    ''' Enter (character code 13) passes through untouched; every other key is handed to
    ''' objgen.chkNumericKeyPress.
    ''' </summary>
    Private Sub sp_price_tbx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sp_price_tbx.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Return
        Else
            objgen.chkNumericKeyPress(e)
        End If

    End Sub

End Class
