Public Class setting_dressing
    Dim EngClass As New EngClass

    Private Sub setting_dressing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_dressing()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        RadioButton1.Checked = (Showdressing = "Y")
        RadioButton2.Checked = (Showdressing <> "Y")
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Writes Showdressing Y/N to the config file and to ShareValue, which the order screens read
    ''' on Load to show the sauce-ticket button.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim value As String = IIf(RadioButton1.Checked, "Y", "N")
        UpdateAppSettings("Showdressing", value)
        Showdressing = value
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
