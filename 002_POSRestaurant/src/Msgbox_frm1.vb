''' <summary>
''' Small dialog form: Button1 closes it, and on load it calls EngClass.CheckLang_Msgbox_frm1 only
''' when ShareValue.POS_language is "English", then passes itself to FormFader.SetscreenCenter.
''' </summary>
Public Class Msgbox_frm1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Dim EngClass As New EngClass
    Private Sub sold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Msgbox_frm1()
        End If
        Dim form_me As New FormFader
        form_me.SetscreenCenter(Me)

    End Sub
End Class
