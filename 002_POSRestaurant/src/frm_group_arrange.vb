''' <summary>
''' Both arrange screens go back to MainMenu when closed, so this menu closes itself and the shadow
''' before opening one.
''' </summary>
Public Class frm_group_arrange
    Dim EngClass As New EngClass

    Private Sub frm_group_arrange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frm_group_arrange()
        End If
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Me.Close()
        shadow_frm.Close()
        FoodGroup.Show()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Me.Close()
        shadow_frm.Close()
        FoodDetail_arrange.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
