' Lists table reservations from Tbl_reserv in the grid dgvBook and lets the user search, book,
' edit or cancel them. Load fills the grid with every reservation, or only the first 20 when
' ShareValue.Demo is "Y". Search rebuilds the grid with a date filter and an optional name filter,
' unless CheckBox1 is checked. A grid click stores that row's text in the Selected fields, which
' edit and delete then read. Edit copies those fields into frmBooking and opens it modally, and
' delete removes the row by ResID and then reloads the grid.
Imports POS_Restaurant.Manage
Public Class frmSearchBook

    Private ObjAcc As New ManageCon
    Private ObjGen As New General

    ''' <summary>
    ''' Holds the last query result. ShowData and BindItem both replace it before they fill the
    ''' grid.
    ''' </summary>
    Dim tb As New DataTable
    Dim dt As New DataTable

    ''' <summary>
    ''' Filled only by dgvBook_CellClick with the grid's display text. An empty SelectedID is the
    ''' "nothing selected" test used by edit and delete.
    ''' </summary>
    Public SelectedID, SelectedTable, SelectedName, SelectedDate, SelectedNum, SelectedRemark As String
    Public BookID As Integer
    Public Type As String

    Dim EngClass As New EngClass
    ''' <summary>
    ''' The language switch runs before the grid is filled, and the wait cursor covers the database
    ''' read.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmSearchBook()
        End If
        BookID = 0
        Me.Cursor = Cursors.WaitCursor
        ShowData()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears and refills the grid from the whole table in ResID order. Clearing first stops a
    ''' reload from duplicating rows. A null or empty result leaves an empty grid. Date columns pass
    ''' through ChgDate mode 1, so the grid holds formatted text rather than DateTime values.
    ''' </summary>
    Public Sub ShowData()
        Dim str As String

        If ShareValue.Demo = "Y" Then
            str = "SELECT top 20 * FROM Tbl_reserv Order By ResID"
        Else
            str = "SELECT * FROM Tbl_reserv Order By ResID"
        End If

        tb = ObjAcc.GetDataTable(str, "tb")

        dgvBook.Rows.Clear()

        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                For i As Integer = 0 To tb.Rows.Count - 1
                    dgvBook.Rows.Add()
                    ' Every cell write targets the last row, which is the one just added.
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResID").Value = tb.Rows(i)("ResID")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResTableno").Value = tb.Rows(i)("ResTableno")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResName").Value = tb.Rows(i)("ResName")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResDate").Value = ObjGen.ChgDate(tb.Rows(i)("ResDate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResNum").Value = tb.Rows(i)("ResNum")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Remark").Value = tb.Rows(i)("Remark")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("CreateDate").Value = ObjGen.ChgDate(tb.Rows(i)("CreateDate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("CreateUser").Value = tb.Rows(i)("CreateUser")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Res_Blockdate").Value = ObjGen.ChgDate(tb.Rows(i)("Res_Blockdate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Res_ReleaseDate").Value = ObjGen.ChgDate(tb.Rows(i)("Res_ReleaseDate").ToString, 1)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid the same way as ShowData, but with the search filters applied. This query has
    ''' no Order By, so rows come back in whatever order the database returns them.
    ''' </summary>
    Private Sub BindItem()
        Dim str As String

        If ShareValue.Demo = "Y" Then
            str = "SELECT top 20 * FROM Tbl_reserv"
        Else
            str = "SELECT * FROM Tbl_reserv"
        End If
        ' When checked, no WHERE clause is added and the name and date boxes are ignored. When
        ' unchecked, the date is always compared. SQL Server style 112 renders ResDate as
        ' eight-digit year-month-day text, so ChgDate mode 2 must return that same form for rows
        ' to match.
        If CheckBox1.Checked = False Then
            If txtName.Text <> "" Then
                ' The name matches anywhere inside ResName. Doubling single quotes keeps the typed
                ' text inside the SQL string literal.
                str = str & " where ResName like '%" & txtName.Text.Replace("'", "''") & "%' and convert(varchar(8),ResDate,112) = '" & ObjGen.ChgDate(dtpBook.Text, 2) & "'"
            ElseIf txtName.Text = "" Then
                str = str & " where convert(varchar(8),ResDate,112) = '" & ObjGen.ChgDate(dtpBook.Text, 2) & "'"
            End If
        End If
        tb = ObjAcc.GetDataTable(str, "tb")

        dgvBook.Rows.Clear()

        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                For i As Integer = 0 To tb.Rows.Count - 1
                    dgvBook.Rows.Add()
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResID").Value = tb.Rows(i)("ResID")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResTableno").Value = tb.Rows(i)("ResTableno")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResName").Value = tb.Rows(i)("ResName")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResDate").Value = ObjGen.ChgDate(tb.Rows(i)("ResDate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("ResNum").Value = tb.Rows(i)("ResNum")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Remark").Value = tb.Rows(i)("Remark")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("CreateDate").Value = ObjGen.ChgDate(tb.Rows(i)("CreateDate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("CreateUser").Value = tb.Rows(i)("CreateUser")
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Res_Blockdate").Value = ObjGen.ChgDate(tb.Rows(i)("Res_Blockdate").ToString, 1)
                    dgvBook.Rows.Item(dgvBook.Rows.Count - 1).Cells("Res_ReleaseDate").Value = ObjGen.ChgDate(tb.Rows(i)("Res_ReleaseDate").ToString, 1)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored grid text into frmBooking rather than re-reading the database. Changes
    ''' made elsewhere after the last grid refresh are therefore not shown.
    ''' </summary>
    Private Sub EditSelected()
        If SelectedID <> "" Then
            frmBooking.txtID.Text = SelectedID
            frmBooking.txtTbName.Text = SelectedTable
            frmBooking.txtName.Text = SelectedName
            frmBooking.dtpBDate.Value = CDate(SelectedDate)
            ' SelectedDate is the grid text written by ChgDate mode 1, so CDate must be able to parse it
            ' back. "hh" is the 12-hour hour and "tt" is the AM/PM designator, so 14:05 gives H
            ' "02", M "05" and Ship "PM".
            frmBooking.H.Text = Format(CDate(SelectedDate), "hh")
            frmBooking.M.Text = Format(CDate(SelectedDate), "mm")
            frmBooking.Ship.Text = Format(CDate(SelectedDate), "tt")
            frmBooking.txtNum.Text = SelectedNum
            frmBooking.txtRemark.Text = SelectedRemark
            frmBooking.ShowDialog()
        Else
            MessageBox.Show("กรุณาเลือกรายการ ที่ต้องการแก้ไขก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the reservation whose ResID equals SelectedID and returns ExecNonquery's result.
    ''' BtnDel_Click reloads the grid only when this is True.
    ''' </summary>
    Public Function DeleteTb() As Boolean

        Dim str As String
        str = "select * from Tbl_reserv where ResTableno = '" & If(SelectedTable, "").Replace("'", "''") & "' "
        Dim tb As DataTable = ObjAcc.GetDataTable(str, "")

        Dim flag As Boolean
        ' The ResID text taken from the grid is placed unquoted, so the statement treats it as a
        ' number.
        flag = ObjAcc.ExecNonquery("delete from Tbl_reserv where ResID = " & SelectedID)

        Return flag

    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        BindItem()
    End Sub

    ''' <summary>
    ''' New booking: Save is enabled, Update is disabled, and the form is cleared so values from an
    ''' earlier edit do not carry over.
    ''' </summary>
    Private Sub btnBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBook.Click
        frmBooking.tbSave.Enabled = True
        frmBooking.TbUpdate.Enabled = False
        frmBooking.ClearAlldata()
        frmBooking.ShowDialog()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Update mode is set even when nothing is selected. In that case EditSelected only shows a
        ' message.
        frmBooking.tbSave.Enabled = False
        frmBooking.TbUpdate.Enabled = True
        EditSelected()
    End Sub

    ''' <summary>
    ''' The Selected fields keep the last clicked row. A header click (row -1) leaves the previous selection in
    ''' place.
    ''' </summary>
    Private Sub dgvBook_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBook.CellClick
        If e.RowIndex <> -1 Then
            SelectedID = dgvBook.Rows(e.RowIndex).Cells("ResID").Value.ToString
            SelectedTable = dgvBook.Rows(e.RowIndex).Cells("ResTableno").Value.ToString
            SelectedName = dgvBook.Rows(e.RowIndex).Cells("ResName").Value.ToString
            SelectedDate = dgvBook.Rows(e.RowIndex).Cells("ResDate").Value.ToString
            SelectedNum = dgvBook.Rows(e.RowIndex).Cells("ResNum").Value.ToString
            SelectedRemark = dgvBook.Rows(e.RowIndex).Cells("Remark").Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Nothing is deleted without a selection. If DeleteTb returns False, no message is shown and
    ''' the grid is not reloaded.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If SelectedID <> "" Then
            If DeleteTb() Then
                ' Clearing SelectedID makes a second click ask for a selection instead of deleting again.
                ' The other Selected fields keep their old values.
                SelectedID = ""
                MessageBox.Show("ยกเลิกการจองเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowData()
            End If
        Else
            MessageBox.Show("โปรดเลือกรายการที่ต้องการยกเลิกการจอง!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Closes this form and shadow_frm, then returns to MainMenu.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Disabling the boxes matches BindItem, which ignores both boxes while the box is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            txtName.Enabled = False
            dtpBook.Enabled = False
        Else
            txtName.Enabled = True
            dtpBook.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Pressing Enter in the name box runs the same search as btnSearch.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            BindItem()
        End If
    End Sub
End Class
