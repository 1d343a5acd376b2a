''' <summary>
''' Form that opens report dialogs modally, switches its text via EngClass only when
''' ShareValue.POS_language is "English", and on Button2 closes itself and shadow_frm before showing
''' Report_frm.
''' </summary>
Public Class Report_groupby_printer
    Dim EngClass As New EngClass

    Private Sub Report_groupby_printer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For any other language setting, the designer's text stays unchanged.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Report_groupby_printer()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Close()
        Report_frm.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ShowDialog blocks here until Report_day closes.
        Report_day.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        rptSales_currenttime.ShowDialog()
    End Sub
End Class
