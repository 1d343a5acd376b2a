''' <summary>
''' Lets a user pick a user group and edit which roles it holds, shown as a checkable tree of role
''' types with their roles beneath. On load the group list is filled first, because BindRole and
''' CheckRole read the combo's current text and SelectedValue. Each committed group change rebuilds
''' the tree. Saving replaces the group's rows in tbGroupRole with the checked roles, and ticking a
''' type node ticks or clears all of its roles.
''' </summary>
Public Class ManageGroupRole
    Dim ObjACC As New POS_Restaurant.Manage.ManageCon
    Dim ObjGen As New General

    Dim EngClass As New EngClass
    Private Sub ManageGroupRole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_ManageGroupRole()
        End If
        BindGroup()
        BindRole()
    End Sub

    Sub BindGroup()
        ' The 'Level 7 - IT' group is left out of the query, so it can never be chosen or edited
        ' here.
        Dim strSql As String = "SELECT GroupID as ID,GroupName as Label FROM tbGroup where  GroupName <> 'Level 7 - IT' order by GroupName"
        ObjGen.GenData(ComboBox1, strSql, 1)
    End Sub

    Sub BindRole()

        Dim strSql As String = "select  a.RoleName, a.RoleDescription, a.Type, b.DescriptionType from Role a inner join tbRoleType b on a.Type = b.Type"
        Dim dt As DataTable = ObjACC.GetDataTable(strSql, "")

        ' Clears the tree so a rebuild for a newly chosen group starts empty.
        If TreeView1.Nodes.Count > 0 Then TreeView1.Nodes.Clear()

        ' Any group other than 'Level 0 - Display' sees every role except 'onlydisplay'. That
        ' group sees only 'onlydisplay', and the tree is disabled for it further down.
        If Not ComboBox1.Text = "Level 0 - Display" Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i).Item("RoleName") <> "onlydisplay" Then
                        ' Parent nodes are keyed by Type and child nodes by RoleName, and
                        ' CheckRole and the save both depend on those keys. A type's parent node
                        ' is created at its first kept row. For example, rows (A,T1), (B,T1),
                        ' (C,T2) give T1 holding A and B, and T2 holding C.
                        If i = 0 Or TreeView1.Nodes.Item(dt.Rows(i).Item("Type")) Is Nothing Then
                            TreeView1.Nodes.Add(dt.Rows(i).Item("Type"), dt.Rows(i).Item("DescriptionType"))
                            TreeView1.Nodes.Item(dt.Rows(i).Item("Type")).Nodes.Add(dt.Rows(i).Item("RoleName"), dt.Rows(i).Item("RoleDescription"))
                        Else
                            If Not TreeView1.Nodes.Item(dt.Rows(i).Item("Type")) Is Nothing Then
                                TreeView1.Nodes.Item(dt.Rows(i).Item("Type")).Nodes.Add(dt.Rows(i).Item("RoleName"), dt.Rows(i).Item("RoleDescription"))
                            End If
                        End If
                    End If
                Next
            End If
        End If
        If ComboBox1.Text = "Level 0 - Display" Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i).Item("RoleName") = "onlydisplay" Then
                        If i = 0 Or TreeView1.Nodes.Item(dt.Rows(i).Item("Type")) Is Nothing Then
                            TreeView1.Nodes.Add(dt.Rows(i).Item("Type"), dt.Rows(i).Item("DescriptionType"))
                            TreeView1.Nodes.Item(dt.Rows(i).Item("Type")).Nodes.Add(dt.Rows(i).Item("RoleName"), dt.Rows(i).Item("RoleDescription"))
                        Else
                            If Not TreeView1.Nodes.Item(dt.Rows(i).Item("Type")) Is Nothing Then
                                TreeView1.Nodes.Item(dt.Rows(i).Item("Type")).Nodes.Add(dt.Rows(i).Item("RoleName"), dt.Rows(i).Item("RoleDescription"))
                            End If
                        End If
                    End If
                Next
            End If
        End If
        ' Ticks are applied only after all nodes exist, since CheckRole finds nodes by their keys.
        CheckRole()

        If ComboBox1.Text = "Level 0 - Display" Then
            TreeView1.Enabled = False
        Else
            TreeView1.Enabled = True
        End If
    End Sub

    Sub CheckRole()
        ' Reads the roles already assigned to the selected group, together with each role's type.
        ' This lets each tick find its parent by Type and then its child by RoleName. Rows with an
        ' empty Type are skipped.
        Dim strSql As String = "select a.RoleName,b.Type from tbGroupRole a inner join Role b on a.RoleName = b.RoleName where GroupID = " & CInt(ComboBox1.SelectedValue)
        Dim dt As DataTable = ObjACC.GetDataTable(strSql, "")
        If Not dt Is Nothing Then
            For i As Integer = 0 To dt.Rows.Count - 1
                If Not dt.Rows(i).Item("Type").ToString = "" Then
                    TreeView1.Nodes(dt.Rows(i).Item("Type").ToString).Nodes(dt.Rows(i).Item("RoleName").ToString).Checked = True
                End If
            Next
        End If
        TreeView1.ExpandAll()

    End Sub


    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
        BindRole()
    End Sub

    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        ' Asks for OK/Cancel confirmation, and nothing changes on Cancel.
        If MsgBox("ยืนยันการแก้ไข Role", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Me.Cursor = Cursors.WaitCursor

            ' Uses delete-then-insert: all of the group's rows are removed first, then one row is
            ' added for each checked role node, so unchecked roles end up removed. Only
            ' second-level nodes are written, and a type node's own tick is not saved.
            ObjACC.ExecNonquery("delete from tbGroupRole where GroupID = " & CInt(ComboBox1.SelectedValue))

            For Each First As TreeNode In TreeView1.Nodes
                For Each Second As TreeNode In First.Nodes
                    If Second.Checked = True Then
                        ObjACC.NewGroupRole(ComboBox1.SelectedValue, Second.Name, ShareValue.UserDetail(0))
                    End If
                Next
            Next


            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Only a node whose name is a top-level key, meaning a type node, passes this check. Its
        ' tick state is then copied to all of its roles.
        If Not TreeView1.Nodes.Item(e.Node.Name) Is Nothing Then
            If e.Node.Checked = True Then
                For Each Second As TreeNode In e.Node.Nodes
                    Second.Checked = True
                Next
            Else
                For Each Second As TreeNode In e.Node.Nodes
                    Second.Checked = False
                Next
            End If
        End If

    End Sub

    Private Sub B_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Exit.Click
        ' Returns to frmAuthorizeMenu after closing this form.
        Me.Close()
        frmAuthorizeMenu.Show()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
End Class
