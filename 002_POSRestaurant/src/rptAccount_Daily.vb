Imports CrystalDecisions.CrystalReports.Engine
Public Class rptAccount_Daily
    ''' <summary>
    ''' Runs the report queries: GetReportTable takes the SQL text, and both report methods bind
    ''' what it returns to the viewer.
    ''' </summary>
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' Shared by showReport and showMonthReport. Each run overwrites it with the latest query
    ''' result.
    ''' </summary>
    Dim dt As New DataTable
    Dim objgen As New General
    Dim EngClass As New EngClass
    ''' <summary>
    ''' The report currently in crvDaily. Whoever replaces it closes the old one through
    ''' General.CloseReport, and the Disposed handler closes the last one, so at most one report
    ''' from this form stays open at a time.
    ''' </summary>
    Dim ShownReport As ReportDocument
    ''' <summary>
    ''' Month bounds as day/month/year text, set on load and again on each month-mode click, then
    ''' read by showMonthReport through ChgDate.
    ''' </summary>
    Public from_date2 As String
    Public to_date2 As String
#Region "Enum"
    ''' <summary>
    ''' Values 1 to 12 follow calendar order. The names' endings decide each month's last day in the
    ''' month-bound code.
    ''' </summary>
    Enum Month
        มกราคม = 1
        กุมภาพันธ์ = 2
        มีนาคม = 3
        เมษายน = 4
        พฤษภาคม = 5
        มิถุนายน = 6
        กรกฏาคม = 7
        สิงหาคม = 8
        กันยายน = 9
        ตุลาคม = 10
        พฤศจิกายน = 11
        ธันวาคม = 12
    End Enum
#End Region
    ''' <summary>
    ''' Closing here covers the report still in the viewer, since no other path closes the final
    ''' ShownReport.
    ''' </summary>
    Private Sub rptAccount_Daily_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub
    ''' <summary>
    ''' Sets both date boxes to ShareValue.pos_date, adapts the layout to the screen, fills the
    ''' month list, preselects the current month and computes its bounds, then shows the date-range
    ''' report once so the form opens with data.
    ''' </summary>
    Private Sub rptAccount_Daily_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptAccount_Daily()
        End If
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date


        Dim resolution As Boolean
        ' A screen under 1280 wide or under 900 tall gets the compact layout. For example, 1366 x
        ' 768 fails the height test, so the split container is docked to the top with its splitter
        ' at 110.
        If ShareValue.screenWidth < 1280 OrElse ShareValue.screenHeight < 900 Then
            resolution = False
        Else
            resolution = True
        End If

        If resolution = True Then
            'FormSize 1280 x 900
        Else
            'จอความละเอียส 1024 x 768
            Me.SplitContainer1.Dock = DockStyle.Top
            Me.SplitContainer1.SplitterDistance = 110
        End If

        ' GetReportTable reads by the same flag in showReport and showMonthReport, so
        ' the title tells the user which database the report reads.
        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        RadioButton1.Checked = True

        Me.WindowState = FormWindowState.Maximized
        'เรียกเลือกนั่งเวลาของเดือนปัจจุบัน
        ComboBox1.Items.Add(Month.มกราคม)
        ComboBox1.Items.Add(Month.กุมภาพันธ์)
        ComboBox1.Items.Add(Month.มีนาคม)
        ComboBox1.Items.Add(Month.เมษายน)
        ComboBox1.Items.Add(Month.พฤษภาคม)
        ComboBox1.Items.Add(Month.มิถุนายน)
        ComboBox1.Items.Add(Month.กรกฏาคม)
        ComboBox1.Items.Add(Month.สิงหาคม)
        ComboBox1.Items.Add(Month.กันยายน)
        ComboBox1.Items.Add(Month.ตุลาคม)
        ComboBox1.Items.Add(Month.พฤศจิกายน)
        ComboBox1.Items.Add(Month.ธันวาคม)

        Dim month_int As String
        month_int = ""
        ' "MM" always yields two digits, so for March the result is "03". That picks the matching
        ' Case and sets ComboBox1.Text to the month's name; setting Text selects the item with
        ' that text, which is what gives SelectedItem a value below.
        month_int = Format(Now, "MM")
        Select Case month_int
            Case "1"
                ComboBox1.Text = Month.มกราคม.ToString
            Case "01"
                ComboBox1.Text = Month.มกราคม.ToString
            Case "2"
                ComboBox1.Text = Month.กุมภาพันธ์.ToString
            Case "02"
                ComboBox1.Text = Month.กุมภาพันธ์.ToString
            Case "3"
                ComboBox1.Text = Month.มีนาคม.ToString
            Case "03"
                ComboBox1.Text = Month.มีนาคม.ToString
            Case "4"
                ComboBox1.Text = Month.เมษายน.ToString
            Case "04"
                ComboBox1.Text = Month.เมษายน.ToString
            Case "5"
                ComboBox1.Text = Month.พฤษภาคม.ToString
            Case "05"
                ComboBox1.Text = Month.พฤษภาคม.ToString
            Case "6"
                ComboBox1.Text = Month.มิถุนายน.ToString
            Case "06"
                ComboBox1.Text = Month.มิถุนายน.ToString
            Case "7"
                ComboBox1.Text = Month.กรกฏาคม.ToString
            Case "07"
                ComboBox1.Text = Month.กรกฏาคม.ToString
            Case "8"
                ComboBox1.Text = Month.สิงหาคม.ToString
            Case "08"
                ComboBox1.Text = Month.สิงหาคม.ToString
            Case "9"
                ComboBox1.Text = Month.กันยายน.ToString
            Case "09"
                ComboBox1.Text = Month.กันยายน.ToString
            Case "10"
                ComboBox1.Text = Month.ตุลาคม.ToString
            Case "11"
                ComboBox1.Text = Month.พฤศจิกายน.ToString
            Case "12"
                ComboBox1.Text = Month.ธันวาคม.ToString
        End Select

        ' The month bounds always use the current year from Now, so picking a month never reaches
        ' into another year.
        from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 00:00:01 AM"
        ' The last day comes from the name's ending: names ending in ยน get 30, in คม get 31, and
        ' in พันธ์ get 28 or 29. IndexOf must be above zero, which holds because the ending never
        ' starts the name. Each of the twelve names matches one branch, so to_date2 is always set
        ' here.
        If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
            to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"

        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
            to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"

        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
            ' The leap-year test uses Now.Year, the same year written into the string. For 2024
            ' the end is day 29.
            If DateTime.IsLeapYear(Now.Year) Then
                to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"
            Else
                to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"
            End If
        End If

        ' fdate and tdate both hold the POS date here, so the first view covers that single day.
        showReport()
    End Sub
    'รายงานแบบช่วงเวลา
    Private Sub showReport()

        ' A new report is created per call. It either becomes ShownReport or is closed below,
        ' never left open on its own.
        Dim rpt As New CrysAccDaily
        Dim sql As String

        sql = "SELECT  date1,D.CatName,Income,Payment,Income-Payment as remain FROM (((SELECT  distinct(Accounting.CatID) as ID1 , convert(varchar(30),Accounting.pos_date,103)  as date1  FROM Accounting  where Accounting.Status not in ( 'C','D')  and convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.fdate.Text, 2) & "'  and   convert(varchar(30),Accounting.pos_date,112)  <= '" & objgen.ChgDate(Me.tdate.Text, 2) & "') AS A  Left Join  (SELECT Accounting.CatID as ID2, sum(Accounting.Amount) as Income , convert(varchar(30),Accounting.pos_date,103) as date2  FROM Accounting where Acc_type = 'I' and  Accounting.Status not in ( 'C','D')  and  convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.fdate.Text, 2) & "'  and   convert(varchar(30),Accounting.pos_date,112)  <= '" & objgen.ChgDate(Me.tdate.Text, 2) & "'  group by  Accounting.CatID, convert(varchar(30),Accounting.pos_date,103)  ) AS B ON A.ID1 = B.ID2 and a.date1 = b.date2 ) Left Join  (SELECT Accounting.CatID as ID3, sum(Accounting.Amount) as Payment , convert(varchar(30),Accounting.pos_date,103) as date3  FROM Accounting where Acc_type = 'P' and  Accounting.Status not in ( 'C','D')   and  convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.fdate.Text, 2) & "'  and  convert(varchar(30),Accounting.pos_date,112) <= '" & objgen.ChgDate(Me.tdate.Text, 2) & "'  group by  Accounting.CatID, convert(varchar(30),Accounting.pos_date,103)) AS C ON A.ID1 = C.ID3 and a.date1 = c.date3) Left JOIN AccItemCategory as D ON A.ID1 = D.CatID order by convert(datetime,date1,103)  "


        dt = ObjAcc.GetReportTable(sql, "")
        ' When there are no rows, the viewer keeps the report it showed before and the new one is
        ' closed.
        If dt.Rows.Count > 0 Then
            rpt.SetDataSource(dt)
            crvDaily.ReportSource = rpt
            General.CloseReport(ShownReport)
            ShownReport = rpt
        Else
            General.CloseReport(rpt)
        End If
    End Sub
    Private Sub BtReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The link's own text holds the toggle state. Any text other than the short-view caption
    ''' collapses the parameter panel and switches the caption, so the first click after load goes
    ''' to full page.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If LinkLabel1.Text <> "ดูรายงานแบบย่อ" Then
            SplitContainer1.Panel1Collapsed = True
            LinkLabel1.Text = "ดูรายงานแบบย่อ"
        Else
            SplitContainer1.Panel1Collapsed = False
            LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton1 runs the date-range report from fdate and tdate. RadioButton2 recomputes the
    ''' month bounds from the current ComboBox1 selection before the month report, so a month
    ''' changed after load takes effect.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Me.RadioButton1.Checked = True Then
            showReport()
        End If
        If Me.RadioButton2.Checked = True Then
            'ดึงข้อมูลเดือน
            from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 00:00:01 AM"


            If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
                to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"

            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
                to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"

            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
                If DateTime.IsLeapYear(Now.Year) Then
                    to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"
                Else
                    to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now, "yyyy") & " 11:11:59 PM"
                End If
            End If

            'end ดึงข้อมูลเดือน


            showMonthReport()
        End If
    End Sub

    'รายงานแบบเดือน
    Private Sub showMonthReport()
        ' The report lifecycle matches showReport, except that here the new report is bound and
        ' becomes ShownReport even when there are no rows.
        Dim rpt As New CrysAccMonth
        Dim sql As String


        ' The joins are the same as in showReport, but bounded by from_date2 and to_date2 and
        ' without a remain column. Ordering by the dd/mm/yyyy text works because every row lies in
        ' one month of one year; for example, 05/03 sorts before 12/03.
        sql = "SELECT  date1,D.CatName,Income,Payment  FROM (((SELECT  distinct(Accounting.CatID) as ID1 , convert(varchar(30),Accounting.pos_date,103) as date1  FROM Accounting  where Accounting.Status not in ( 'C','D')  and convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.from_date2, 2) & "'  and   convert(varchar(30),Accounting.pos_date,112)  <= '" & objgen.ChgDate(Me.to_date2, 2) & "') AS A  Left Join  (SELECT Accounting.CatID as ID2, sum(Accounting.Amount) as Income , convert(varchar(30),Accounting.pos_date,103) as date2  FROM Accounting where Acc_type = 'I' and  Accounting.Status not in ( 'C','D')  and  convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.from_date2, 2) & "'  and   convert(varchar(30),Accounting.pos_date,112)  <= '" & objgen.ChgDate(Me.to_date2, 2) & "'  group by  Accounting.CatID, convert(varchar(30),Accounting.pos_date,103)) AS B ON A.ID1 = B.ID2 and a.date1 = b.date2 ) Left Join  (SELECT Accounting.CatID as ID3, sum(Accounting.Amount) as Payment , convert(varchar(30),Accounting.pos_date,103) as date3  FROM Accounting where Acc_type = 'P' and  Accounting.Status not in ( 'C','D')   and  convert(varchar(30),Accounting.pos_date,112)  >= '" & objgen.ChgDate(Me.from_date2, 2) & "'  and   convert(varchar(30),Accounting.pos_date,112)  <= '" & objgen.ChgDate(Me.to_date2, 2) & "'  group by  Accounting.CatID, convert(varchar(30),Accounting.pos_date,103)    ) AS C ON A.ID1 = C.ID3 and a.date1 = c.date3) Left JOIN AccItemCategory as D ON A.ID1 = D.CatID order by date1 "


        dt = ObjAcc.GetReportTable(sql, "")
        ' Both branches bind the result, so an empty month shows an empty report instead of
        ' keeping the previous one.
        If dt.Rows.Count > 0 Then
            rpt.SetDataSource(dt)
            crvDaily.ReportSource = rpt
        Else
            rpt.SetDataSource(dt)
            crvDaily.ReportSource = rpt
        End If
        ' The old report is closed only after the viewer has been given the new source.
        General.CloseReport(ShownReport)
        ShownReport = rpt
    End Sub
End Class
