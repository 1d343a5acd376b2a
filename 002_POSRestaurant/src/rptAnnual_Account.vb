''' <summary>
''' Shows a yearly income and payment summary for the current calendar year, with one row per month,
''' in a report viewer. On load, the form can switch its labels to English and sets its title. It
''' then calls showReport, which the refresh button also calls. showReport queries Accounting
''' through ObjAcc, binds the result to a new report document and keeps that document in
''' ShownReport. The previous report document is closed each time a new one replaces it, and again
''' when the form is disposed.
''' </summary>
Public Class rptAnnual_Account
    Dim ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the report document that crvAnnual is currently showing, so it can be handed to
    ''' General.CloseReport when it is replaced or the form goes away.
    ''' </summary>
    Dim ShownReport As CrysAccAnnual
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Releases whichever report document showReport last created, since it is still held only in
    ''' ShownReport.
    ''' </summary>
    Private Sub rptAnnual_Account_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub
    Private Sub rptAnnual_Account_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Language labels are switched before the title and report are set up.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptAnnual_Account()
        End If
        ' The title tells staff which database the report reads, using the same flag that
        ' GetReportTable checks in showReport.
        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        showReport()
    End Sub

    Private Sub showReport()
        Dim crtableMonthAccount As New CrysAccAnnual
        ' A lists each distinct month of the server's current year that has Accounting rows with
        ' Status other than C or D. B sums Amount per month for Acc_type I, and C does the same
        ' for Acc_type P. The left joins keep every month in A. For example, a March with only P
        ' rows totalling 500 gives March, Income NULL, Payment 500. Months with no qualifying rows
        ' at all do not appear. The CASE names months 1 to 11, and its else branch covers 12.
        Dim strSql As String = "SELECT " &
                                " case " &
                                " month1 " &
                                " when " &
                                " 1" &
                                " then " &
                                "'มกราคม' " &
                                " when " &
                                " 2 " &
                                " then " &
                                "'กุมภาพันธ์' " &
                                " when " &
                                " 3 " &
                                " then " &
                                "'มีนาคม' " &
                                " when " &
                                " 4 " &
                                " then " &
                                "'เมษายน' " &
                                " when " &
                                " 5 " &
                                " then " &
                                "'พฤษภาคม' " &
                                " when " &
                                " 6 " &
                                " then " &
                                "'มิถุนายน' " &
                                " when " &
                                " 7 " &
                                " then " &
                                "'กรกฏาคม' " &
                                " when " &
                                " 8 " &
                                " then " &
                                "'สิงหาคม' " &
                                " when " &
                                " 9 " &
                                " then " &
                                "'กันยายน' " &
                                " when " &
                                " 10 " &
                                " then " &
                                "'ตุลาคม' " &
                                " when " &
                                " 11 " &
                                " then " &
                                "'พฤศจิกายน' " &
                                " else " &
                                " 'ธันวาคม'" &
                                " end" &
                                " as month1 " &
                                " ,Income,Payment " &
                                " FROM (( (SELECT " &
                                " distinct month(Accounting.pos_date) " &
                                " as month1 " &
                                " FROM Accounting " &
                                " where Accounting.Status not in ( 'C','D') " &
                                " and year(Accounting.pos_date) " &
                                " = year(getdate())) " &
                                " AS A " &
                                " Left Join " &
                                " (SELECT " &
                                " month(Accounting.pos_date) " &
                                " as month2 , sum(Accounting.Amount) as Income " &
                                " FROM Accounting where Acc_type = 'I' and " &
                                " Accounting.Status not in ( 'C','D') " &
                                " and " &
                                " year(Accounting.pos_date) " &
                                " = year(getdate()) " &
                                "  group by " &
                                " month(Accounting.pos_date) ) " &
                                "AS B ON A.month1 = B.month2 ) " &
                                " Left Join " &
                                " (SELECT month(Accounting.pos_date) " &
                                " as month3 , sum(Accounting.Amount) as Payment " &
                                " FROM Accounting where Acc_type = 'P' and " &
                                " Accounting.Status not in ( 'C','D') " &
                                "  and " &
                                " year(Accounting.pos_date) " &
                                "= year(getdate()) " &
                                "  group by " &
                                " month(Accounting.pos_date) ) " &
                                "AS C ON A.month1 = C.month3)" &
                                " order by A.month1"
        ' GetReportTable reads the history database only for "Y", the same rule as the title set
        ' on load.
        dt = ObjAcc.GetReportTable(strSql, "")
        ' Both outcomes bind the table, so an empty year still produces a report, just with no
        ' rows.
        If dt.Rows.Count > 0 Then
            crtableMonthAccount.SetDataSource(dt)
            crvAnnual.ReportSource = crtableMonthAccount
        Else
            crtableMonthAccount.SetDataSource(dt)
            crvAnnual.ReportSource = crtableMonthAccount
        End If
        ' The viewer is pointed at the new document first, and only then is the old one closed and
        ' replaced, so ShownReport always matches what crvAnnual shows.
        General.CloseReport(ShownReport)
        ShownReport = crtableMonthAccount

    End Sub

    ''' <summary>
    ''' Reruns the query and builds a fresh report document, picking up Accounting changes made
    ''' since the last display.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        showReport()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

End Class
