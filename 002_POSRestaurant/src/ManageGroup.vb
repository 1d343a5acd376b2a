Imports POS_Restaurant.Manage
''' <summary>
''' User groups (tbGroup). Roles are given to a group in ManageGroupRole and users to a group in
''' ManageUser; the 'Level 7 - IT' group stays hidden as it does there.
''' </summary>
Public Class ManageGroup
    Dim objacc As New ManageCon
    Dim objgen As New General
    ''' <summary>
    ''' gid is the GroupID of the row last clicked. The value 0 means no group is loaded, so Save
    ''' refuses to run and Delete does nothing.
    ''' </summary>
    Dim gid As Integer = 0

    Dim EngClass As New EngClass
    Private Sub ManageGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_ManageGroup()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        ' Resetting before the grid loads makes the form start with gid at 0 and empty fields.
        ClearAlldata()
        showdata()
    End Sub

    Private Sub showdata()
        dgvGroup.DataSource = objacc.GetDataTable("select GroupID,GroupName,GroupDesc from tbGroup where GroupName <> 'Level 7 - IT' order by GroupName", "")
    End Sub

    Private Sub ClearAlldata()
        gid = 0
        txtName.Text = ""
        txtDesc.Text = ""
    End Sub

    Private Sub dgvGroup_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGroup.CellClick
        ' A click on the column header has RowIndex -1 and is ignored, so no row is read and gid
        ' stays as it was.
        If e.RowIndex <> -1 Then
            gid = CInt(dgvGroup.Rows(e.RowIndex).Cells("GroupID").Value)
            txtName.Text = objgen.CheckNull(dgvGroup.Rows(e.RowIndex).Cells("GroupName").Value, "")
            txtDesc.Text = objgen.CheckNull(dgvGroup.Rows(e.RowIndex).Cells("GroupDesc").Value, "")
        End If
    End Sub

    ''' <summary>
    ''' An empty name, or a name another group has, is refused. id is 0 for a new group.
    ''' </summary>
    Private Function validate_field(ByVal id As Integer) As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If objacc.CheckDupGroup(txtName.Text, id) = True Then
            MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        ' With no group loaded there is nothing to update, so the user is sent to Save As instead.
        If gid = 0 Then
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf validate_field(gid) = True AndAlso objacc.UpdateGroup(gid, txtName.Text, txtDesc.Text) = True Then
            ClearAlldata()
            showdata()
        End If
    End Sub

    Private Sub B_SaveAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SaveAS.Click
        ' Validating with 0 counts every existing group as another group, including the one
        ' loaded. Saving a loaded group as new therefore needs a name no group has yet.
        If validate_field(0) = True AndAlso objacc.NewGroup(txtName.Text, txtDesc.Text, UserDetail(0)) = True Then
            ClearAlldata()
            showdata()
        End If
    End Sub

    ''' <summary>
    ''' A group that users still belong to is kept. Deleting a group also drops its roles.
    ''' </summary>
    Private Sub B_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Del.Click
        If gid = 0 Then Exit Sub
        If objacc.CheckUseGroup(gid) = True Then
            MessageBox.Show("ไม่สามารถลบกลุ่มนี้ได้ เนื่องจากมีพนักงานอยู่ในกลุ่ม!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf MessageBox.Show("ยืนยันการลบข้อมูล", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The group's tbGroupRole rows are deleted before its tbGroup row. Through AndAlso,
            ' the group row is deleted only when the role delete returns True.
            If objacc.ExecNonquery("delete from tbGroupRole where GroupID = @p0", gid) = True AndAlso objacc.ExecNonquery("delete from tbGroup where GroupID = @p0", gid) = True Then
                ClearAlldata()
                showdata()
            End If
        End If
    End Sub

    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        ' Cancel only clears the fields and gid. The grid is not reloaded.
        ClearAlldata()
    End Sub

    Private Sub B_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Exit.Click
        ' Leaving this screen returns to frmAuthorizeMenu.
        Me.Close()
        frmAuthorizeMenu.Show()
    End Sub
End Class
