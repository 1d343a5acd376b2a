Imports POS_Restaurant.Manage

Public Class ManageMember_nemu
    Dim EngClass As New EngClass
    Dim ObjAcc As New ManageCon

    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ManageMember_nemu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_ManageMember_nemu()
        End If
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Membermenu()
        End If
    End Sub

    ''' <summary>
    ''' frmPrivilegeMember's close button only shows this menu again, so it is opened modeless.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        frmPrivilegeMember.Show()
    End Sub

    ''' <summary>
    ''' frmInitial's close button also closes shadow_frm, so it is opened over the shadow.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
        shadow_frm.Show()
        frmInitial.ShowDialog()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
