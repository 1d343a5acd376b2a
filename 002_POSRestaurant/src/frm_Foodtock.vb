''' <summary>
''' Sub-menu of stock. Like stock, it hides itself before opening a screen, and each screen's close
''' button shows it again. Its exit closes it, so stock's ShowDialog ends before stock shows again.
''' </summary>
Public Class frm_Foodtock
    Dim EngClass As New EngClass

    Private Sub frm_Foodtock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frm_Foodtock()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmInventory.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmFoodformula.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmItem.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        stock.Show()
    End Sub
End Class
