Imports System.Drawing.Color
Imports System.Data.OleDb
Imports POS_Restaurant.ShareValue
Imports POS_Restaurant.Manage

''' <summary>
''' Admin menu that guards staff-management screens behind role checks. Each task button calls
''' CheckRole with a role name, and if it is granted the button hides this menu and opens the target
''' screen. Otherwise it asks with an OK/Cancel message, gives LogInauthen that same role name and a
''' caption, shows it modally, and goes on only if its password box is not empty afterward. Screens
''' opened with ShowDialog first hide and re-show shadow_frm. Load applies English captions, a
''' small-screen layout and the Strict_login switch for Button2.
''' </summary>
Public Class frmAuthorizeMenu
    ''' <summary>
    ''' Used here only for the small-screen layout adjustment at load.
    ''' </summary>
    Dim ObjAcc As New ManageCon

    Dim EngClass As New EngClass
    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmAuthorizeMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmAuthorizeMenu()
        End If

        ' Both tests use the non-short-circuit And, and both must hold: 1280x800 adjusts the
        ' layout, 1280x1024 fails the height test, and 1366x768 fails the width test.
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Authomenu()
        End If

        ' Any value other than exactly "Y", including an empty one, disables the Unlock User
        ' button.
        If ShareValue.Strict_login = "Y" Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckRole("edit employee detail", False) Then
            ' Picks one of three layouts. At exactly 1280 wide and under 1024 tall, ManageUser1
            ' opens with its tabs narrowed to 756. At 1024x768 it opens unchanged. Any other size,
            ' for example 1366x768 or 1920x1080, opens ManageUser.
            If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 1024 Then
                ManageUser1.TabControl1.Width = 756
                ManageUser1.Show()
            ElseIf ShareValue.screenWidth < 1280 And ShareValue.screenHeight < 1024 Then
                ManageUser1.Show()
            Else
                ManageUser.Show()
            End If
            ' Hides rather than closes, so the same instance can be shown again, and
            ' SetVisibleCore re-maximizes it.
            Me.Hide()
        Else
            'เรียก form login
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการข้อมูลทั่วไปของพนักงาน กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Passes the same role string that CheckRole tested, so the login dialog checks
                ' the same permission.
                LogInauthen.type = "edit employee detail"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการข้อมูลทั่วไปของพนักงาน"
                LogInauthen.ShowDialog()
                ' Success is judged only by text left in the password box once the modal dialog
                ' closes. An empty box opens nothing and leaves this menu visible.
                If LogInauthen.PasswordTextBox.Text <> "" Then

                    If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 1024 Then
                        ManageUser1.TabControl1.Width = 756
                        ManageUser1.Show()
                    ElseIf ShareValue.screenWidth < 1280 And ShareValue.screenHeight < 1024 Then
                        ManageUser1.Show()
                    Else
                        ManageUser.Show()
                    End If

                    Me.Hide()
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If CheckRole("edit user role", False) Then
            Me.Hide()
            ManageGroupRole.Show()
        Else
            'เรียก form login
            If MsgBox("พนักงานไม่มีสิทธิ์์เปลี่ยนแปลงสิทธิ์์ของกลุ่ม User กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "edit user role"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์เปลี่ยนแปลงสิทธิ์์ของกลุ่ม User"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    ManageGroupRole.Show()
                End If
            End If
        End If
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If CheckRole("create group user", False) Then
            Me.Hide()
            ' Hiding and then showing shadow_frm brings it up before ManageGroup opens. ShowDialog
            ' then blocks this handler until that dialog closes.
            shadow_frm.Hide()
            shadow_frm.Show()
            ManageGroup.ShowDialog()
        Else
            'เรียก form login
            If MsgBox("พนักงานไม่มีสิทธิ์์สร้าง group user กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "create group user"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์สร้าง group user"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Hide()
                    shadow_frm.Show()
                    ManageGroup.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Uses Close instead of Hide, so with default form instances the next visit builds a fresh
        ' form and Load runs again.
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CheckRole("UnlockUser", False) Then
            Me.Hide()
            shadow_frm.Hide()
            shadow_frm.Show()
            UnlockUser.ShowDialog()
        Else
            'เรียก form login
            If MsgBox("พนักงานไม่มีสิทธิ์์ Unlock User กรุณาให้ผู้มีสิทธิ์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Must match the string passed to CheckRole above for the permission being
                ' requested.
                LogInauthen.type = "UnlockUser"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ UnlockUser"
                'และมีสิทธิ์ใน 'UnlockUser'
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Hide()
                    shadow_frm.Show()
                    UnlockUser.ShowDialog()
                End If
            End If

        End If
    End Sub
End Class
