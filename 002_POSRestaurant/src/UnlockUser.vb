Imports POS_Restaurant.Manage
''' <summary>
''' Releases a login held by Strict_login. Logging in sets tbUser.status to 'A' (in use) and a
''' login is refused while it is 'A'; logging off sets 'D'. Release sets 'D' for an account whose
''' till was left without logging off.
''' </summary>
Public Class UnlockUser
    Dim objacc As New ManageCon
    Dim objgen As New General

    Dim EngClass As New EngClass
    Private Sub UnlockUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_UnlockUser()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        ClearAlldata()
        showdata()
    End Sub

    Private Sub showdata()
        ' Only users with a matching empmast row are listed, for positions other than 'Level 7 -
        ' IT', in Emp_ID order, with tbUser.status shown as Status.
        dgvUser.DataSource = objacc.GetDataTable("select a.Emp_ID,b.Emp_Name,b.Emp_SName,b.Positions,a.status as Status from tbUser a inner join empmast b on a.Emp_ID = b.Emp_ID where b.Positions <> 'Level 7 - IT' order by a.Emp_ID", "")
    End Sub

    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""
        txtSName.Text = ""
    End Sub

    Private Sub dgvUser_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUser.CellClick
        ' RowIndex -1 is the header row; each cell passes through CheckNull with "" as the
        ' fallback before filling the text boxes.
        If e.RowIndex <> -1 Then
            txtID.Text = objgen.CheckNull(dgvUser.Rows(e.RowIndex).Cells("Emp_ID").Value, "")
            txtName.Text = objgen.CheckNull(dgvUser.Rows(e.RowIndex).Cells("Emp_Name").Value, "")
            txtSName.Text = objgen.CheckNull(dgvUser.Rows(e.RowIndex).Cells("Emp_SName").Value, "")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Nothing happens until a row has been picked, and CInt needs txtID to hold a number.
        If txtID.Text = "" Then Exit Sub
        If objacc.ExecNonquery("update tbUser set status = 'D' where Emp_ID = @p0", CInt(txtID.Text)) = True Then
            ' Only a successful update shows the message and reloads the grid so the row's new
            ' status appears; otherwise the form is left as it was.
            MessageBox.Show("ปลดล็อคเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearAlldata()
            showdata()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Refresh clears the picked user and re-reads the grid from the database.
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Exit returns to frmAuthorizeMenu, not MainMenu.
        Me.Close()
        frmAuthorizeMenu.Show()
    End Sub
End Class
