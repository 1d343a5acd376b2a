''' <summary>
''' Serves as a stock menu in which each working button hides this form, redisplays shadow_frm, then
''' opens one stock-related form modally, while Button1 closes this form and shadow_frm and returns
''' to MainMenu. On load it applies English captions when ShareValue.POS_language is "English",
''' centers itself through FormFader, and enables Button10 only when foodstock is "Y".
''' </summary>
Public Class stock
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Hiding shadow_frm before showing it again makes it redisplay each time, and ShowDialog
    ''' blocks this handler until the opened form closes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmSearchItem.ShowDialog()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmZone.ShowDialog()
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Foodtock.ShowDialog()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Bevstock.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this closes both forms instead of hiding them, then hands control
    ''' back to MainMenu.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_stock()
        End If
        Dim fader As New FormFader
        fader.SetscreenCenter(Me)
        ' Any value other than exactly "Y" leaves the food stock button disabled.
        If foodstock = "Y" Then
            Button10.Enabled = True
        Else
            Button10.Enabled = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        shadow_frm.Hide()
        shadow_frm.Show()
        frmManageUnit.ShowDialog()
    End Sub
End Class
