' Shows the 20 lowest-selling menu items for a chosen period, both in a grid and in a Crystal
' Reports viewer, and can export the grid to Excel. A radio button picks the period. Load and the
' report button both call showdata, which queries and fills the grid, and then showReport, which
' runs the same query again and binds a fresh report to the viewer. Both methods write to the
' shared dt field. showReport keeps the bound report in ShownReport so the previous one is closed
' on each refresh and on disposal. The Excel export reads the grid rather than dt, so it reflects
' the last showdata call.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class rptBadseller
    ''' <summary>
    ''' Runs the report queries through GetReportTable for both showdata and showReport.
    ''' </summary>
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' Holds the last query result and is shared by showdata and showReport. Each period branch
    ''' replaces it; if no period button is checked it keeps whatever the previous query left.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Day offset set by Ytd, Seven or Thirty just before they compute their date; only its latest
    ''' value is used.
    ''' </summary>
    Dim ShiftDays As Integer
    ''' <summary>
    ''' Set to Now by each offset helper; the queries call Now directly for their upper bound
    ''' instead of reading this field.
    ''' </summary>
    Dim NowDate As Date = Nothing
    Dim YtdDate As Date = Nothing
    Dim SevenDate As Date = Nothing
    Dim ThirtyDate As Date = Nothing
    ''' <summary>
    ''' Excel instance created by the export. After a successful save it stays open and visible, and
    ''' it is passed to QuitExcel only when the export fails.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim Objgen As New General
    ''' <summary>
    ''' Report currently bound to the viewer. showReport closes the old one before storing the new
    ''' one, and Disposed closes the last one.
    ''' </summary>
    Dim ShownReport As CrysBadseller
    Dim EngClass As New EngClass


    ''' <summary>
    ''' Releases the report still bound to the viewer when the form goes away.
    ''' </summary>
    Private Sub rptBadseller_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub


    Private Sub rptBadseller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptBadseller()
        End If
        ' Both date boxes start at the POS business date, so the default Duration view covers that
        ' single business day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date

        ' Screens of at least 1280x900 keep the designer layout; smaller ones dock the split
        ' container to the top with a fixed splitter distance of 207.
        If ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight >= 900 Then
        Else
            SplitContainer1.Dock = DockStyle.Top
            SplitContainer1.SplitterDistance = 207
        End If

        ' The window title is chosen by the history-database flag, so the user can see which
        ' database the report reads from.
        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        crvBadSeller.ShowPrintButton = False
        crvBadSeller.DisplayGroupTree = False
        ' Duration is selected before the first render, so the opening view uses the two date
        ' boxes.
        RbDuration.Checked = True
        ' This link text doubles as the state read by LinkLabel1_LinkClicked. Because it starts as
        ' something other than the short-view text, the first click collapses the list panel.
        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        ' Each checked period runs showdata and then showReport; showReport runs its own query
        ' rather than reusing the grid's rows.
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
    ''' Yesterday is taken from the machine clock (Now), not the POS business date, and the Ytd
    ''' queries match only that one day.
    ''' </summary>
    Private Sub Ytd()
        ShiftDays = -1
        NowDate = Now
        YtdDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Start date for the seven-day view. Both query bounds are inclusive, so the range spans eight
    ''' calendar days; for example, if today is day 10 it covers days 3 through 10.
    ''' </summary>
    Private Sub Seven()
        ShiftDays = -7
        NowDate = Now
        SevenDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Start date for the thirty-day view; with inclusive bounds it spans 31 calendar days, today
    ''' included.
    ''' </summary>
    Private Sub Thirty()
        ShiftDays = -30
        NowDate = Now
        ThirtyDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Queries the lowest 20 sellers for the checked period into dt, then lists them in the grid
    ''' with a running rank.
    ''' </summary>
    Private Sub showdata()
        ' The grid is emptied first so that a refresh never appends to the previous list.
        dgvlist.Rows.Clear()

        Dim SQL As String
        Dim I As Integer


        ' Each query unions two groups: items whose fodsusales is not 'Y' are measured by total
        ' ordqty, and items flagged 'Y' by their number of order lines. The flag column records
        ' which group a row came from. TOP 20 after ORDER BY qty keeps the smallest quantities;
        ' with 25 items, the 5 largest are dropped. The outer query sorts again because the order
        ' of a derived table is not guaranteed. UNION also merges identical rows.
        If RbDuration.Checked = True Then
            ' Dates are compared as text against CONVERT style 112 (yyyymmdd), so ChgDate mode 2
            ' must produce the same eight-digit form for the >= and <= bounds to order correctly.
            ' Both ends are inclusive, and only lines with the fixed ordstat value are counted.
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(fdate.Text, 2) & "'" & _
                     "   and   convert(varchar(8),pos_date,112) " & " <=  '" & Objgen.ChgDate(tdate.Text, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(fdate.Text, 2) & "'" & _
                                 "   and   convert(varchar(8),pos_date,112)  <= '" & Objgen.ChgDate(tdate.Text, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        ' Today's view matches the machine date from Now, which can differ from the POS business
        ' date loaded into the date boxes.
        If RbToday.Checked = True Then
            SQL = "select* from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty ) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        If RbYtd.Checked = True Then
            ' Ytd must run first so that YtdDate holds yesterday before it is formatted into the
            ' query.
            Ytd()

            SQL = "select * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(YtdDate, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(YtdDate, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        If Rb7.Checked = True Then
            ' Seven must run first so that SevenDate is current; the upper bound is today's date
            ' from Now.
            Seven()
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(SevenDate, 2) & "'" & _
                     "    and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                            "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(SevenDate, 2) & "'" & _
                              "    and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        If Rb30.Checked = True Then
            ' Thirty must run first so that ThirtyDate is current; the upper bound is today's date
            ' from Now.
            Thirty()
            SQL = "select * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                 " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                   " and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(ThirtyDate, 2) & "'" & _
                      "   and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                           "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(ThirtyDate, 2) & "'" & _
                              "    and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty  ) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        ' The month comes from characters 5–6 of the ChgDate mode 0 string and is compared as text
        ' with month(pos_date). SQL Server converts that text to a number, so a leading zero still
        ' matches. The year comes from the database server's clock (getdate), while the month
        ' comes from this machine.
        If RbMonth.Checked = True Then
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and month(pos_date) " & " = '" & Objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())" & _
                       "  and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and month(pos_date) " & " ='" & Objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())" & _
                                       "   and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        ' The year is characters 0–3 of the mode 0 string, so that mode must begin with a
        ' four-digit year.
        If RbYear.Checked = True Then
            SQL = "select * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and year(pos_date) " & " = '" & Objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                       " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and year(pos_date) " & " = '" & Objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty ) as b order by qty"

            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        ' A Nothing result leaves the grid empty instead of throwing.
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For I = 0 To dt.Rows.Count - 1
                    dgvlist.Rows.Add()
                    ' The rank is the row count just after Add, so rows are numbered 1, 2, 3 and
                    ' so on, following dt's ascending qty order.
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("order").Value = dgvlist.Rows.Count
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("ordfname").Value = dt.Rows(I)("ordfname")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("qty").Value = dt.Rows(I)("qty")
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the query for the checked period and binds the result to a new CrysBadseller in the
    ''' viewer; it never reads the grid.
    ''' </summary>
    Private Sub showReport()
        Dim report As New CrysBadseller
        Dim SQL As String

        If RbDuration.Checked = True Then
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(fdate.Text, 2) & "'" & _
                     "   and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(tdate.Text, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(fdate.Text, 2) & "'" & _
                                 "   and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(tdate.Text, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty ) as b order by qty"

            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        If RbToday.Checked = True Then
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        If RbYtd.Checked = True Then
            ' Ytd must run first so that YtdDate is set before it is formatted.
            Ytd()

            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(YtdDate, 2) & "'" & _
                   "  and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) = '" & Objgen.ChgDate(YtdDate, 2) & "'" & _
                             "  and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        If Rb7.Checked = True Then
            ' Seven must run first so that SevenDate is set before it is formatted.
            Seven()
            SQL = "select * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(SevenDate, 2) & "'" & _
                     "   and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                            "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(SevenDate, 2) & "'" & _
                              " and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"

            dt = ObjAcc.GetReportTable(SQL, "")


        End If

        If Rb30.Checked = True Then
            ' Thirty must run first so that ThirtyDate is set before it is formatted.
            Thirty()
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and convert(varchar(8),pos_date,112) >=  '" & Objgen.ChgDate(ThirtyDate, 2) & "'" & _
                      " and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                        " and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and convert(varchar(8),pos_date,112) >= '" & Objgen.ChgDate(ThirtyDate, 2) & "'" & _
                             "   and   convert(varchar(8),pos_date,112) " & " <= '" & Objgen.ChgDate(Now, 2) & "'" & _
                                       " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        If RbMonth.Checked = True Then
            ' The month is taken from the mode 0 string on this machine, and the year from the
            ' server's getdate, as in showdata.
            SQL = "select * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and month(pos_date) " & " = '" & Objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())" & _
                     "  and ordstat = 'จ่าย'" & _
                        "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and month(pos_date) " & " =  '" & Objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(pos_date) = year(getdate())" & _
                                      " and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty ) as b order by qty"


            dt = ObjAcc.GetReportTable(SQL, "")
        End If

        If RbYear.Checked = True Then
            SQL = "select  * from ( select top 20 * from ( SELECT  ordtrans.ordfname,sum(ordqty) as qty,'N' as flag" & _
                " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid where fodsusales <> 'Y' " & _
                  " and year(pos_date) " & " =  '" & Objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                       "  and ordstat = 'จ่าย'" & _
                         "group by ordfname union" & _
                          " SELECT ordtrans.ordfname,count(1), 'Y' FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid" & _
                            " where fodsusales ='Y' and year(pos_date) " & " =  '" & Objgen.ChgDate(Now, 0).Substring(0, 4) & "'" & _
                                       "  and ordstat = 'จ่าย'" & _
                             " group by ordfname) A order by qty) as b order by qty"

            dt = ObjAcc.GetReportTable(SQL, "")

        End If

        ' Both branches bind dt, so an empty result still gives the viewer a report with no rows.
        If dt.Rows.Count > 0 Then
            report.SetDataSource(dt)
            crvBadSeller.ReportSource = report
        Else
            report.SetDataSource(dt)
            crvBadSeller.ReportSource = report
        End If
        ' The new report is already in the viewer when the old one is closed. ShownReport then
        ' owns the new report until the next refresh or until the form is disposed.
        General.CloseReport(ShownReport)
        ShownReport = report


    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the report for whichever period button is checked; with none checked,
    ''' nothing changes.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click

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
    ''' Exports the grid, not dt, into a copy of the BadSeller.xls template; when the grid is empty
    ''' it only shows a message.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        If dgvlist.Rows.Count > 0 Then
            Dim FileEx As String = ""

            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' If the dialog is accepted and the file name is not an empty string open it for saving.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                FileEx = SaveFileDialog1.FileName
                Dim objCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel automation runs under en-US; both the success path and the error
                    ' handler then put the saved culture back.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.Application
                    ' The template is copied to the chosen path, overwriting any existing file,
                    ' and that copy is the workbook opened and saved.
                    System.IO.File.Copy(Application.StartupPath & "\Template\BadSeller.xls", FileEx, True)
                    Dim BookExcel As Excel.Workbook = ObjExcel.Workbooks.Open(FileEx)
                    ' Sheet1 is looked up through the application's Worksheets, which refers to
                    ' the active workbook, here the one just opened.
                    Dim SheetExcel As Excel.Worksheet = ObjExcel.Worksheets.Item("Sheet1")

                    ' Grid row i goes to sheet row i + 4, so the first item lands in A4:C4 and a
                    ' full 20-row list ends at row 23. Cells 0–2 are rank, name and qty.
                    For i As Integer = 0 To dgvlist.Rows.Count - 1
                        SheetExcel.Range("A" & (i + 4)).Value = dgvlist.Rows(i).Cells(0).Value
                        SheetExcel.Range("B" & (i + 4)).Value = dgvlist.Rows(i).Cells(1).Value
                        SheetExcel.Range("C" & (i + 4)).Value = dgvlist.Rows(i).Cells(2).Value
                    Next

                    BookExcel.Save()
                    ' Excel is left open and visible for the user instead of being quit.
                    ObjExcel.Visible = True
                    BookExcel = Nothing


                    Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = objCI
                Catch ex As Exception
                    ' On any failure the Excel instance is shut down before the culture is
                    ' restored and the message is shown.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = objCI
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End If

        Else
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbPrint.Click

    End Sub

    ''' <summary>
    ''' Shows Report_frm again before closing this form.
    ''' </summary>
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles full-page viewing by collapsing the grid panel. The link's current text is the only
    ''' record of which mode is active, so both branches must keep it in step.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If LinkLabel1.Text <> "ดูรายงานแบบย่อ" Then
            SplitContainer1.Panel1Collapsed = True
            LinkLabel1.Text = "ดูรายงานแบบย่อ"
        Else
            SplitContainer1.Panel1Collapsed = False
            LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        End If
    End Sub
End Class
