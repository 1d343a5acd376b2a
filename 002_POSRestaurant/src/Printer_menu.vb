Imports POS_Restaurant.Manage

Public Class Printer_menu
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

    Private Sub Printer_menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Printer_menu()
        End If
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Printermenu()
        End If
    End Sub

    ' MainMenu lets in either role, so each button checks the one it needs as MainMenu does.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MainMenu.AllowRole("manage printer", "จัดการเครื่องพิมพ์") Then
            Me.Hide()
            shadow_frm.Show()
            Setting_print.ShowDialog()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MainMenu.AllowRole("manage printer", "จัดการเครื่องพิมพ์") Then
            Me.Hide()
            shadow_frm.Show()
            Addprinter.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MainMenu.AllowRole("manage printer", "จัดการเครื่องพิมพ์") Then
            Me.Hide()
            shadow_frm.Show()
            setting_bill.ShowDialog()
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If MainMenu.AllowRole("manage cashdrawer", "จัดการลิ้นชักเก็บเงิน") Then
            Me.Hide()
            shadow_frm.Show()
            cashdrawer.ShowDialog()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
