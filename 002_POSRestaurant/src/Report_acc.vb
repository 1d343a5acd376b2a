''' <summary>
''' Menu form that opens account report forms from its buttons and returns to Report_frm; on load it
''' calls EngClass.CheckLang_Report_acc only when ShareValue.POS_language equals "English".
''' </summary>
Public Class Report_acc
    Dim EngClass As New EngClass

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes this menu together with shadow_frm before showing Report_frm again, so going back
        ' leaves neither of them open.
        Me.Close()
        shadow_frm.Close()
        Report_frm.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        rptAccount_Daily.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        rptAnnual_Account.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rptAccount_Daily.Show()
    End Sub

    Private Sub Report_acc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Report_acc()
        End If

    End Sub
End Class
