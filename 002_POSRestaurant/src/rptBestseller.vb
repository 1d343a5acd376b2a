' Builds a ranking of the 20 best-selling menu items for a chosen period and shows it both in the
' grid and in a Crystal Reports viewer; the grid can also be exported to an Excel file made from a
' template. Load and the report button follow the same path: they check which period radio button
' is selected, then call showdata to fill the grid and then showReport to bind the viewer. Both
' methods build the same SQL for the selected period and write their result into the shared dt
' field. Ytd, Seven and Thirty must run before the queries that read YtdDate, SevenDate or
' ThirtyDate. The report currently shown is kept in ShownReport so that it can be closed when it
' is replaced and again when the form is disposed.
Imports System.Globalization
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Data.SqlClient
Imports POS_Restaurant.Manage

Public Class rptBestseller
    ''' <summary>
    ''' Runs every query on this form through GetReportTable.
    ''' </summary>
    Private ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Holds the result table. It is shared by showdata and showReport, and each of them overwrites
    ''' it with the rows for the selected period.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' Scratch offset in days. Ytd, Seven and Thirty set it and then use it right away; nothing
    ''' else reads it.
    ''' </summary>
    Private ShiftDays As Integer
    Private NowDate, YtdDate, SevenDate, ThirtyDate As Date

    ''' <summary>
    ''' Kept as a field so the Catch block in tbExport_Click can pass the same instance to
    ''' QuitExcel.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    ''' <summary>
    ''' The report currently bound to crvBestseller. showReport swaps it and the Disposed handler
    ''' closes the last one.
    ''' </summary>
    Dim ShownReport As CrysBestSeller
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Releases the last report that showReport created, so it does not outlive the form.
    ''' </summary>
    Private Sub rptBestseller_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    ''' <summary>
    ''' Sets up the language, dates, layout and title, then draws the first ranking. Because
    ''' RbDuration is checked here, the first ranking uses the date-range query.
    ''' </summary>
    Private Sub rptBestseller_Load(sender As Object, e As EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptBestseller()
        End If
        ' Both bounds start at the current POS business date, so the first duration query covers
        ' exactly that one day.
        fdate.Text = pos_date
        tdate.Text = pos_date

        ' Small screens keep the designer layout. Larger ones dock the split container to the top
        ' with a 220-pixel splitter.
        If screenWidth < 1280 OrElse screenHeight < 900 Then

        Else

            SplitContainer1.Dock = DockStyle.Top
            SplitContainer1.SplitterDistance = 220

        End If

        ' The title tells the user whether reports read the history database ("Y") or the current
        ' one. GetReportTable is what actually picks the database.
        If select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"

        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        crvBestseller.ShowPrintButton = False

        crvBestseller.DisplayGroupTree = False
        ' This must be set before the If chain below, or the first render could use whichever
        ' radio button the designer left checked.
        RbDuration.Checked = True
        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"

        ' Each selected radio button triggers the grid fill followed by the report bind, always in
        ' that order.
        If RbDuration.Checked = True Then
            showdata()
            showReport()
        End If

        If RbToday.Checked = True Then
            showdata()
            showReport()
        End If

        If RbYtd.Checked = True Then
            showdata()
            showReport()
        End If

        If Rb7.Checked = True Then
            showdata()
            showReport()
        End If

        If Rb30.Checked = True Then
            showdata()
            showReport()
        End If

        If RbMonth.Checked = True Then
            showdata()
            showReport()

        End If
        If RbYear.Checked = True Then
            showdata()
            showReport()
        End If

    End Sub


    ''' <summary>
    ''' Sets YtdDate to the current moment minus one day, which is yesterday. The time part is
    ''' dropped once the date is formatted for the query.
    ''' </summary>
    Private Sub Ytd()
        ShiftDays = -1
        'ShiftDays = 'จำนวนวันที่ต้องการให้เลื่อน
        NowDate = Now 'ดึงวันที่นะบบ ตอนนี้
        YtdDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' SevenDate is seven days back. The query's range includes both ends, so it spans eight
    ''' calendar days, today included.
    ''' </summary>
    Private Sub Seven()
        ShiftDays = -7
        'ShiftDays = 'จำนวนวันที่ต้องการให้เลื่อน
        NowDate = Now 'ดึงวันที่นะบบ ตอนนี้
        SevenDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' ThirtyDate is 30 days back. With both ends included, the range spans 31 calendar days.
    ''' </summary>
    Private Sub Thirty()
        ShiftDays = -30
        'ShiftDays = 'จำนวนวันที่ต้องการให้เลื่อน
        NowDate = Now 'ดึงวันที่นะบบ ตอนนี้
        ThirtyDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch. It builds the query for the selected period, runs it into
    ''' dt, and then copies each row into dgvlist with its rank.
    ''' </summary>
    Private Sub showdata()
        Dim strSql As String
        ' Clearing first means that a period with no results leaves the grid empty instead of
        ' showing the old ranking.
        dgvlist.Rows.Clear()

        If RbDuration.Checked = True Then

            ' The inner union has two parts. Items whose fodsusales is not 'Y' get their ordqty
            ' summed, and items with fodsusales 'Y' get their order lines counted with count(1),
            ' whatever the quantity. The 'N' or 'Y' flag marks which rule was used. pos_date is
            ' formatted with style 112 as yyyymmdd and compared as a string, so ChgDate(...,2)
            ' must return the same fixed eight-digit form for the range to order correctly. Only
            ' rows with the ordstat value in the query are counted. TOP 20 picks the highest qty,
            ' and the outer ORDER BY is needed because SQL Server does not carry a derived table's
            ' ordering to the outer result.
            strSql = "select  * from ( select top 20 * from ( " & _
                     "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                     "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
                     " and   convert(varchar(8),pos_date,112)  <=  '" & objgen.ChgDate(tdate.Text, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                     "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                     "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
                     " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"


            ' GetReportTable runs this SQL on the live or the history database. showReport below
            ' uses it too, so the grid and the report always read the same source.
            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        ' Same two-part union, limited to the single day of the client's current date.
        If RbToday.Checked = True Then

            strSql = "select* from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(Now, 2) & "'" & _
                    " and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(Now, 2) & "'" & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")
        End If

        ' Ytd has to run first so that YtdDate holds yesterday before it is formatted into the
        ' single-day filter.
        If RbYtd.Checked = True Then
            Ytd()

            strSql = "select * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "'" & _
                    " and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "'" & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        ' The range runs from SevenDate up to today. Seven() refreshes SevenDate each time, so a
        ' form left open keeps up with the clock.
        If Rb7.Checked = True Then
            Seven()

            strSql = "select  * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'   " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'   " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If Rb30.Checked = True Then

            Thirty()

            strSql = "select * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'   " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")


        End If

        ' The month is taken from characters 5 and 6 of ChgDate(Now, 0), and SQL Server converts
        ' the quoted value to a number for comparison with month(pos_date). The year comes from
        ' getdate(), which is the database server's clock.
        If RbMonth.Checked = True Then

            strSql = "select  * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and month(pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())  " & _
                    "and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and month(pos_date)  ='" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())  " & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"


            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        ' The year is the first four characters of ChgDate(Now, 0) and is compared with
        ' year(pos_date).
        If RbYear.Checked = True Then

            strSql = "select * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and year(pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                    " and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and year(pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        ' If dt is Nothing or has no rows, the grid stays cleared.
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then

                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvlist.Rows.Add()
                    ' The rank is the grid's row count right after each Add. Rows are numbered 1,
                    ' 2, 3 in dt's order, which is highest qty first.
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("order").Value = dgvlist.Rows.Count
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("ordfname").Value = dt.Rows(i).Item("ordfname")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("qty").Value = dt.Rows(i).Item("qty")
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates a new report object, fills dt again with the same query showdata used, binds the
    ''' report to the viewer, and then retires the previously shown report.
    ''' </summary>
    Private Sub showReport()
        Dim report As New CrysBestSeller
        Dim strSql As String

        ' These branches match showdata's queries, so the viewer and the grid list the same 20
        ' items.
        If RbDuration.Checked = True Then

            strSql = "select  * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"


            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If RbToday.Checked = True Then

            strSql = "select  * from ( select top 20 * from ( " & _
                     "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                     "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(Now, 2) & "'" & _
                     " and ordstat = 'จ่าย'group by ordfname union " & _
                     "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                     "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(Now, 2) & "'" & _
                     " and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If RbYtd.Checked = True Then
            Ytd()

            strSql = "select  * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' " & _
                    " and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' " & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"


            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If Rb7.Checked = True Then
            Seven()

            strSql = "select * from ( select top 20 * from ( " & _
                   "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                   "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  " & _
                   " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                   "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                   "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "' " & _
                   "and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If Rb30.Checked = True Then

            Thirty()

            strSql = "select  * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and convert(varchar(8),pos_date,112) >=  '" & objgen.ChgDate(ThirtyDate, 2) & "' " & _
                    "and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  " & _
                    " and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        If RbMonth.Checked = True Then

            strSql = "select * from ( select top 20 * from ( " & _
                    "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag  " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and month(pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())  " & _
                    "and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and month(pos_date)  =  '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())" & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc) as b order by qty desc"


            dt = ObjAcc.GetReportTable(strSql, "")
        End If

        If RbYear.Checked = True Then

            strSql = "select  * from ( select top 20 * from ( " & _
                     "SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y'  and year(pos_date)  =  '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' " & _
                    " and ordstat = 'จ่าย'group by ordfname union " & _
                    "SELECT ordtrans.ordfname,count(1), 'Y' " & _
                    "FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales ='Y' and year(pos_date)  =  '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' " & _
                    " and ordstat = 'จ่าย' group by ordfname) A order by qty desc ) as b order by qty desc"

            dt = ObjAcc.GetReportTable(strSql, "")

        End If

        ' The report is bound whether or not dt has rows, so a period with no sales shows an empty
        ' report instead of the previous one.
        If dt.Rows.Count > 0 Then
            report.SetDataSource(dt)
            crvBestseller.ReportSource = report
        Else
            report.SetDataSource(dt)
            crvBestseller.ReportSource = report
        End If
        ' The old report is closed only after the viewer already points at the new one. Storing
        ' the new report lets the next call, or Disposed, close it.
        General.CloseReport(ShownReport)
        ShownReport = report
    End Sub

    ''' <summary>
    ''' Redraws the grid and the report for whichever period is selected, using the same order as
    ''' Load.
    ''' </summary>
    Private Sub TbReport_Click(sender As Object, e As EventArgs) Handles TbReport.Click

        If RbDuration.Checked = True Then
            showdata()
            showReport()
        End If

        If RbToday.Checked = True Then
            showdata()
            showReport()
        End If

        If RbYtd.Checked = True Then
            showdata()
            showReport()
        End If

        If Rb7.Checked = True Then
            showdata()
            showReport()
        End If

        If Rb30.Checked = True Then

            showdata()
            showReport()
        End If

        If RbMonth.Checked = True Then
            showdata()
            showReport()
        End If
        If RbYear.Checked = True Then
            showdata()
            showReport()
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid, not dt, to a copy of the Excel template, so the file holds exactly the
    ''' ranked rows currently on screen.
    ''' </summary>
    Private Sub tbExport_Click(sender As Object, e As EventArgs) Handles tbExport.Click
        If dgvlist.Rows.Count > 0 Then
            Dim filename As String = ""
            ' The filter only offers .xls, matching the template's format.
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' A cancelled dialog or an empty FileName means no file was chosen.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                filename = SaveFileDialog1.FileName
                'Copy ไฟล์จาก Template
                Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel interop calls run under en-US culture. The previous culture was saved
                    ' just above so it can be put back.
                    Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

                    ' Missing.Value fills every optional parameter of Workbooks.Open, so Excel
                    ' uses its defaults.
                    Dim misValue As Object = System.Reflection.Missing.Value
                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen path, replacing any existing file
                    ' there, and then the copy is opened, so the template itself is never changed.
                    System.IO.File.Copy(Application.StartupPath & "\Template\" & "BestSeller.xls", filename, True)
                    Dim bk As Excel.Workbook = ObjExcel.Workbooks.Open(filename, misValue, misValue, misValue, _
                     misValue, misValue, misValue, misValue, _
                     misValue, misValue, misValue, misValue, _
                     misValue, misValue, misValue)
                    ' The data goes into the sheet named Sheet1 of the copied template.
                    Dim bkSheet As Excel.Worksheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)

                    For i As Integer = 0 To dgvlist.Rows.Count - 1

                        ' Grid row i goes to worksheet row i + 4, so template rows 1 to 3 are left
                        ' untouched. Cells 0, 1 and 2 are the rank, the item name and the
                        ' quantity.
                        bkSheet.Range("A" & i + 4).Value = dgvlist.Rows(i).Cells(0).Value
                        bkSheet.Range("B" & i + 4).Value = dgvlist.Rows(i).Cells(1).Value
                        bkSheet.Range("C" & i + 4).Value = dgvlist.Rows(i).Cells(2).Value
                    Next


                    bk.Save()
                    ' On success, the workbook is saved and Excel is left open and visible for the
                    ' user instead of being quit.
                    ObjExcel.Visible = True
                    bk = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    ' Both the success path and the error path put the saved culture back.
                    Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    ' On any failure, the Excel instance is shut down through QuitExcel, the
                    ' culture is restored, and the exception text is shown.
                    General.QuitExcel(ObjExcel)
                    Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try
            End If

        Else
            ' Shown when the grid has no rows, asking the user to run the report first.
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TbPrint_Click(sender As Object, e As EventArgs) Handles TbPrint.Click

    End Sub

    ''' <summary>
    ''' Returns to the report menu form and then closes this form, which raises Disposed and closes
    ''' the shown report.
    ''' </summary>
    Private Sub TbClose_Click(sender As Object, e As EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The link text doubles as the toggle state. Collapsing Panel1 hides the upper panel so the
    ''' other panel fills the container, and the text switches to offer the other view.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If LinkLabel1.Text <> "ดูรายงานแบบย่อ" Then
            SplitContainer1.Panel1Collapsed = True
            LinkLabel1.Text = "ดูรายงานแบบย่อ"
        Else
            SplitContainer1.Panel1Collapsed = False
            LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        End If

    End Sub
End Class
