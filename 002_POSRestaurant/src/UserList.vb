' Lets the user look up a user to select, showing tbUser rows joined to empmast and tbGroup and
' filtered by name, sex and position. Clicking a data row stores that row's Emp_ID in the public
' selID and closes the form, so a caller can read selID after the form closes. selID stays 0 when
' the form closes through Button3 or without a row click.
Imports System.Data.SqlClient

Public Class UserList

    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Public selID As Integer
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub UserList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_UserList()
            flag_eng = True
        End If
        ' Reset on each load so a selection from an earlier showing is not returned again.
        selID = 0
        Me.Cursor = Cursors.WaitCursor
        ' BindUser runs before init_value, so this first search uses whatever text t_position
        ' already holds.
        BindUser()
        Call init_value()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        BindUser()
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Sub init_value()

        Me.t_position.Items.Clear()

        Dim strSQL As String = "select distinct GroupName   from tbGroup"
        Dim tb As DataTable
        Dim i As Integer

        Try

            tb = ObjAcc.GetDataTable(strSQL, "tb1")
            Me.t_position.Items.Add("ทั้งหมด")
            For i = 0 To tb.Rows.Count - 1
                Me.t_position.Items.Add(tb.Rows(i).Item("GroupName"))

            Next

            ' An empty position text makes BindUser skip the position filter.
            Me.t_position.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub
    Public Sub BindUser()
        ' The trailing 1 = 1 keeps the WHERE clause valid, and every optional filter below is
        ' appended with a leading " and ".
        Dim sql As String = " select b.Emp_ID,Emp_Name,Emp_SName,Emp_Sex,Positions ,GroupName " & _
        " from tbUser a " & _
        " inner join  empmast b on a.Emp_ID = b.Emp_ID " & _
        " inner join tbGroup c on c.GroupID = a.GroupID " & _
        "where Positions <> 'Level 7 - IT' and GroupName <> 'Level 7 - IT' and 1 = 1"


        Dim otb As DataTable
        Dim psex As String = ""
        Dim pposition As String = ""
        ' The first entry in a filter list and an empty text both become "", which means no
        ' filter.
        If t_sex.Text = "ทั้งหมด" Then
            psex = ""
        Else
            psex = t_sex.Text
        End If

        If t_position.Text = "ทั้งหมด" Then
            pposition = ""
        Else
            pposition = t_position.Text
        End If

        If txtUser.Text <> "" Then
            ' Quotes are doubled before the text goes into the SQL. The name match is a substring
            ' match, so "an" finds "Anan" and "Dan".
            sql = sql & " and Emp_Name like '%" & txtUser.Text.Replace("'", "''") & "%'"
        End If

        If psex <> "" Then
            sql = sql & " and Emp_Sex = '" & psex.Replace("'", "''") & "'"
        End If


        If pposition <> "" Then
            ' The position list is filled from tbGroup.GroupName, but this filter compares against
            ' empmast Positions.
            sql = sql & " and Positions = '" & pposition.Replace("'", "''") & "'"
        End If

        otb = ObjAcc.GetDataTable(sql, "tb")

        ' If GetDataTable returns Nothing, the grid keeps its previous rows.
        If otb IsNot Nothing Then
            If otb.Rows.Count > 0 Then

                DataGridView1.DataSource = otb

            Else

                DataGridView1.DataSource = otb

            End If

        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        selID = 0
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' A RowIndex of -1 is the column header row, so clicking it selects nothing.
        If e.RowIndex <> -1 Then
            selID = CInt(DataGridView1.Rows(e.RowIndex).Cells("Emp_ID").Value.ToString)

            Me.Close()

        Else

            MsgBox("ยังไม่ได้เลือกรายการ")

        End If

    End Sub

    Private Sub txtUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUser.KeyPress
        ' Enter searches like Button2.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.Cursor = Cursors.WaitCursor
            BindUser()
            Me.Cursor = Cursors.Arrow
        End If

    End Sub
End Class
