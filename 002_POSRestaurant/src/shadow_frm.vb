''' <summary>
''' Form with no behaviour of its own; its Load handler is empty.
''' </summary>
Public Class shadow_frm

    Private Sub shadow_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

End Class
