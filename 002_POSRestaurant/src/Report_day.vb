''' <summary>
''' Sales reports on the POS printer. Each button sets the report_type that daily or monthly reads
''' in Load and opens that screen modally; their exit buttons only close them, back to this menu.
''' daily reads daily, monthly_D, year_detail, daily_time, monthly_detail_time and year_sum; monthly
''' reads monthly, monthly_detail, year_sum and year_sum_bymonth.
''' </summary>
Public Class Report_day
    Dim EngClass As New EngClass

    Private Sub Report_day_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Report_day()
        End If
    End Sub

    Private Sub OpenReport(ByVal frm As Form, ByVal type As String)
        ShareValue.report_type = type
        frm.ShowDialog()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        OpenReport(daily, "daily")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        OpenReport(daily, "monthly_D")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenReport(daily, "year_detail")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        OpenReport(daily, "daily_time")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        OpenReport(daily, "monthly_detail_time")
    End Sub

    ''' <summary>
    ''' daily shows the year list for year_sum, and its print and Excel buttons take that type
    ''' through their last branch, over the whole chosen year (daily.vb).
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        OpenReport(daily, "year_sum")
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        OpenReport(monthly, "monthly")
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        OpenReport(monthly, "monthly_detail")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenReport(monthly, "year_sum")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        OpenReport(monthly, "year_sum_bymonth")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
