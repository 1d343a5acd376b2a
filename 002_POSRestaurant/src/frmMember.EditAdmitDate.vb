Imports System.Data.OleDb
Partial Public Class frmMember
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim _bl As Boolean
        ' When the EditMemberdate role check passes, the member date editor opens at once, with no
        ' password prompt.
        _bl = ShareValue.CheckRole("EditMemberdate", False)
        If _bl Then
            frmEdit_member_date.ShowDialog()
        Else
            ' _bl is reused here to hold whether OK was chosen; Cancel ends the handler without
            ' opening the editor.
            _bl = MsgBox("พนักงานไม่มีสิทธิ์์แก้ไขวันที่สมัครสมาชิก กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
            If _bl Then
                LogInauthen.type = "EditMemberdate"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์แก้ไขวันที่สมัครสมาชิก"
                LogInauthen.ShowDialog()
                ' After the modal login closes, only a non-empty password text lets the editor
                ' open.
                _bl = (LogInauthen.PasswordTextBox.Text <> "")
                If _bl Then
                    frmEdit_member_date.ShowDialog()
                End If
            End If
        End If
    End Sub
End Class
