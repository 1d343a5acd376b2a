''' <summary>
''' Menu form whose buttons each open a report form while the menu stays open; its back button
''' closes it and shadow_frm and shows Report_frm again.
''' </summary>
Public Class Report_cat
    Dim EngClass As New EngClass

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Show is called on the form's default instance, so a repeated click reuses that instance
        ' while it is open instead of creating another.
        rptSum_Sale.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Close()
        Report_frm.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        rptSaleCat.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        rptHour.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        rptRe_Name.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        rptPayment.Show()
    End Sub

    Private Sub Report_cat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any value other than exactly "English" leaves the designer texts unchanged.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Report_cat()
        End If

    End Sub
End Class
