''' <summary>
''' Totals paid order lines per food group (rows of foodgrp) and shows the result in a grid and in
''' two Crystal report viewers, crvCat and crvCat_Paper. The period comes from the checked radio
''' option: a date range, today, the day before, the last 7 or 30 days, the current month or the
''' current year. A global flag and the dates in fdate and tdate choose between two query families.
''' showdata fills dt and copies it into dgvlist; showReport runs the matching query again, stores
''' it in dt and binds it to new report instances, and every handler calls showdata before
''' showReport. ShownReport and ShownReport_Paper track the bound reports so each refresh and the
''' form's disposal close the previous pair, and tbExport copies the grid into an Excel template.
''' </summary>
Public Class rptSaleCat
    ''' <summary>
    ''' Data access object. Every query in this class goes through its GetReportTable, always with
    ''' an empty second argument.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Result of the latest query, shared by showdata and showReport. showdata fills it and copies
    ''' it into the grid; showReport then overwrites it with its own query result and binds that to
    ''' both reports.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Negative day offset written by Ytd, Seven or Thirty. Each helper sets it again before use,
    ''' so no value carries over from one option to another.
    ''' </summary>
    Dim ShiftDays As Integer
    ''' <summary>
    ''' NowDate holds the clock time read by the last helper call. The other three hold that time
    ''' moved back by 1, 7 and 30 days, and each is read only right after its own helper has set it.
    ''' </summary>
    Dim NowDate, YtdDate, SevenDate, ThirtyDate As New Date
    ''' <summary>
    ''' Nothing until the first export. tbExport_Click replaces it with a new instance on each
    ''' export.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' Provides ChgDate, which turns a date or date text into the strings the queries embed. Format
    ''' 2 is compared with SQL Server style 112 text (yyyymmdd) and is parsed with CInt in the path
    ''' test. Format 0 is cut with Substring to get the month and year.
    ''' </summary>
    Dim objgen As New General
    ''' <summary>
    ''' Together with to_date, a public text bound built only in the Duration branches. It holds the
    ''' fdate or tdate day as dd/MM/yyyy followed by a time with seconds and AM/PM taken from the
    ''' pickers.
    ''' </summary>
    Public from_date As String
    Public to_date As String
    ''' <summary>
    ''' Report currently bound to crvCat. It is kept so the next showReport call and the Disposed
    ''' handler can pass it to General.CloseReport. It stays Nothing until the first showReport.
    ''' </summary>
    Dim ShownReport As CrysSaleCat
    ''' <summary>
    ''' Same role for the paper-layout report bound to crvCat_Paper.
    ''' </summary>
    Dim ShownReport_Paper As CrysSaleCat_Paper
    ''' <summary>
    ''' Used only at load, and only when the language setting is English.
    ''' </summary>
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Closes the last pair of reports handed to the viewers when the form is disposed. If
    ''' showReport never ran, both fields are still Nothing and are passed to CloseReport as they
    ''' are.
    ''' </summary>
    Private Sub rptSaleCat_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
        General.CloseReport(ShownReport_Paper)
    End Sub

    ''' <summary>
    ''' Prepares the controls, then runs the first report with the Duration option and the paper
    ''' viewer. The date boxes and time lists must be filled and selected before the refresh at the
    ''' end, because showdata and showReport read them.
    ''' </summary>
    Private Sub rptSaleCat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CheckLang_rptSaleCat runs only when the setting equals "English" exactly. For any other
        ' value the designer texts stay.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptSaleCat()
        End If
        ' Both ends of the range start at the global pos_date, so the first report covers that
        ' single day.
        fdate.Text = pos_date
        tdate.Text = pos_date


        ' The empty Then branch keeps the designer layout on screens at least 1280 wide and 900
        ' high. A screen smaller in either dimension gets the split container docked to the top
        ' with a 207-pixel splitter.
        If screenWidth >= 1280 And screenHeight >= 900 Then
        Else
            SplitContainer1.Dock = DockStyle.Top
            SplitContainer1.SplitterDistance = 207
        End If
        ' The title text depends only on select_database_history being "Y". Queries in this class
        ' do not read that flag.
        If select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        ' The print button and group tree are turned off for crvCat only. crvCat_Paper keeps its
        ' designer settings.
        crvCat.ShowPrintButton = False
        crvCat.DisplayGroupTree = False

        ' Checking Duration before the refresh below makes the first report use the fdate..tdate
        ' range.
        RbDuration.Checked = True
        ' The link text also serves as the collapse state that LinkLabel1_LinkClicked tests. It
        ' starts as the text used while the top panel is expanded, so the first click collapses
        ' it.
        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"

        ' Hour lists: counter runs 0 to 12 while i runs 0 to 12. This adds 13 entries, "00" to
        ' "12", and each index equals its hour.
        Dim counter As Integer = -1
        Dim i As Integer = 0
        Do
            counter += 1
            Var_HR1.Items.Add(Format(counter, "00"))
            Var_HR2.Items.Add(Format(counter, "00"))
            i += 1
        Loop Until i > 12
        ' Minute lists: counter1 is incremented before use while j runs 0 to 58. This adds 59
        ' entries, "01" to "59", so index n holds minute n+1.
        Dim counter1 As Integer = 0
        Dim j As Integer = 0
        Do
            counter1 += 1
            Var_MN1.Items.Add(Format(counter1, "00"))
            Var_MN2.Items.Add(Format(counter1, "00"))
            j += 1
        Loop Until j > 58
        Fship.Items.Add("AM")
        Fship.Items.Add("PM")
        Tship.Items.Add("AM")
        Tship.Items.Add("PM")
        ' The defaults run from 00:01 AM (hour index 0, minute index 0 = "01") to 11:59 PM (hour
        ' index 11, minute index 58 = "59").
        Fship.SelectedIndex = 0
        Tship.SelectedIndex = 1
        Var_HR1.SelectedIndex = 0
        Var_HR2.SelectedIndex = 11
        Var_MN1.SelectedIndex = 0
        Var_MN2.SelectedIndex = 58

        ' The load shows the paper viewer. TbReport switches to crvCat and ToolStripButton1
        ' switches back.
        crvCat.Visible = False
        crvCat_Paper.Visible = True
        ' Each checked option refreshes the grid with showdata and then the viewers with
        ' showReport. At load only Duration has been checked here.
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
    ''' Sets YtdDate to the current clock time minus one day. Callers pass it through ChgDate and
    ''' match a whole day of dates against it.
    ''' </summary>
    Private Sub Ytd()
        ShiftDays = -1
        NowDate = Now()
        YtdDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Sets SevenDate to now minus 7 days. Callers use it as an inclusive lower bound and today as
    ''' the upper one: run on the 15th, the window covers days 8 through 15, which is eight calendar
    ''' days.
    ''' </summary>
    Private Sub Seven()
        ShiftDays = -7
        NowDate = Now()
        SevenDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Same pattern with 30 days. Run on the 31st, the window starts on the 1st and spans 31
    ''' calendar days, including today.
    ''' </summary>
    Private Sub Thirty()
        ShiftDays = -30
        NowDate = Now()
        ThirtyDate = DateAdd(DateInterval.Day, ShiftDays, NowDate)
    End Sub

    ''' <summary>
    ''' Clears and refills dgvlist from one query chosen by the checked option and by the old/new
    ''' path test. dt keeps the result for later use. If none of the seven options is checked, no
    ''' query runs and dt keeps the previous result.
    ''' </summary>
    Private Sub showdata()

        ' Cleared before querying, so the grid shows only rows from this call.
        dgvlist.Rows.Clear()

        ' The old path applies when use_old_report is "Y" and either end of the fdate/tdate range,
        ' as a ChgDate format 2 integer, is at or before 20101216. For example, ends of 20101210
        ' and 20110105 take the old path. And does not short-circuit, so both CInt conversions run
        ' even when the flag is not "Y". The test also reads the date boxes for options that
        ' otherwise ignore them.
        If use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 Or CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then
            ' Old-path queries join order lines to bills on bill id and on the same style-112 day,
            ' and they filter the dates of both tables. A line therefore counts only when its own
            ' day equals its bill's day and both fall inside the period.
            If RbDuration.Checked = True Then
                ' to_date depends on the picker text composed as "HH:MM AM/PM". Exactly "12:00 PM"
                ' gives 11:59:59 PM, and exactly "12:00 AM" gives 00:00:01 AM. Anything else keeps
                ' the picked hour and minute with seconds 01, so the defaults 11, 59, PM give the
                ' tdate day followed by " 11:59:01 PM".
                If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 PM" Then
                    to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                Else
                    If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 AM" Then
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                    Else
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " " & Var_HR2.Text & ":" & Var_MN2.Text & ":01" & " " & Tship.Text
                    End If
                End If

                ' from_date follows the same rules with the two special cases swapped: "12:00 AM"
                ' gives 00:00:01 AM and "12:00 PM" gives 11:59:59 PM. The defaults 00, 01, AM give
                ' the fdate day followed by " 00:01:01 AM".
                If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 AM" Then
                    from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                Else
                    If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 PM" Then
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                    Else
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " " & Var_HR1.Text & ":" & Var_MN1.Text & ":01" & " " & Fship.Text
                    End If
                End If

                ' The inner query works per grpid. It sums ordprice into total_amt, dis_percent
                ' into discountp, dis_member into discountm, and ordprice - dis_percent -
                ' dis_member into price. Only lines whose ordstat matches the literal and whose
                ' day falls in fdate..tdate inclusive count, so a line of 100 with discounts 10
                ' and 5 adds 100, 10, 5 and 85. The outer inner join with foodgrp adds grpdesc and
                ' drops groups with no matching lines or with flag_hide other than 'N'.
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
                " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
                " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
                 " inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112)" & _
                " where ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112)  >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                ' The result replaces dt. The grid fill at the end of this method checks dt for
                ' Nothing before reading rows.
                dt = ObjAcc.GetReportTable(sql, "")
            End If


            ' Today reads the client clock (Now) through ChgDate. Both the line day and the bill
            ' day must equal it.
            If RbToday.Checked = True Then
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "'  and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' Ytd is called right before the query, so the one-day match always uses the day
            ' before the current clock time, not fdate.
            If RbYtd.Checked = True Then
                Ytd()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112)  " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "'  and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' The range runs from SevenDate's day through today inclusive, on both line and bill
            ' dates. The upper bound comes from Now, not tdate.
            If Rb7.Checked = True Then
                Seven()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' Same as the 7-day branch, with ThirtyDate as the lower bound.
            If Rb30.Checked = True Then
                Thirty()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112)  " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' month() is compared with a two-character string such as '03'. SQL Server converts
            ' that string to a number for the comparison, so the leading zero does not matter.
            If RbMonth.Checked = True Then

                ' The month number and the current year (the server's) are matched. Substring(5, 2)
                ' assumes ChgDate format 0 puts a four-digit year at offset 0 and a two-digit month at
                ' offset 5.
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and  month(ordtrans.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and  month(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(billctrl.pos_date) = year(getdate())  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' The year here comes from the first four characters of ChgDate(Now, 0), which uses
            ' the client clock. The Month option takes its year from the server's getdate()
            ' instead, so the two can differ if the clocks disagree.
            If RbYear.Checked = True Then

                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and   year(ordtrans.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "'  and   year(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If
        Else
            ' New path: lines are joined to bills on bill id only, and only billctrl.pos_date is
            ' filtered. A line is counted by its bill's day even when its own date differs.
            If RbDuration.Checked = True Then
                ' to_date and from_date are built exactly as in the old path. The query below
                ' still bounds whole days taken from fdate and tdate.
                If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 PM" Then
                    to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                Else
                    If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 AM" Then
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                    Else
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " " & Var_HR2.Text & ":" & Var_MN2.Text & ":01" & " " & Tship.Text
                    End If
                End If

                If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 AM" Then
                    from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                Else
                    If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 PM" Then
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                    Else
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " " & Var_HR1.Text & ":" & Var_MN1.Text & ":01" & " " & Fship.Text
                    End If
                End If

                ' Same sums per grpid as the old path, so a line of 100 with discounts 10 and 5
                ' still adds 85 to price. Only the bill date is bounded.
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
                " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
                " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price     FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid   " & _
                 " inner join billctrl on ordbill = billid  where ordstat = 'จ่าย'   " & _
                 " and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'   group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If


            ' Today: bills whose day equals the client's current day.
            If RbToday.Checked = True Then
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย' " & _
           " and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' Bills from the single day before the current clock day.
            If RbYtd.Checked = True Then
                Ytd()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
           " and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' Bills from SevenDate's day through today inclusive.
            If Rb7.Checked = True Then
                Seven()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
           " and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' Bills from ThirtyDate's day through today inclusive.
            If Rb30.Checked = True Then
                Thirty()
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
           " and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(str, "")
            End If

            If RbMonth.Checked = True Then

                ' Same month-and-year rule as the old path, applied to the bill date alone.
                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid  where ordstat = 'จ่าย' " & _
           "and  month(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(billctrl.pos_date) = year(getdate())  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(str, "")
            End If

            ' year(billctrl.pos_date) is compared with the client's four-character year text,
            ' which SQL Server converts to a number.
            If RbYear.Checked = True Then

                Dim str As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย' " & _
               " and   year(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(str, "")
            End If
        End If

        ' If dt is Nothing or empty, the grid stays empty after the Clear above.
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                ' Each result row becomes one grid row. The order cell gets the grid's row count
                ' just after the Add, giving a 1-based sequence, so the third result row shows 3.
                ' Cells are addressed by column name here, while tbExport reads them by position.
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvlist.Rows.Add()
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("order").Value = dgvlist.Rows.Count
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("grpdesc").Value = dt.Rows(i)("grpdesc")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("price").Value = dt.Rows(i)("price")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("total_amt").Value = dt.Rows(i)("total_amt")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("discountp").Value = dt.Rows(i)("discountp")
                    dgvlist.Rows(dgvlist.Rows.Count - 1).Cells("discountm").Value = dt.Rows(i)("discountm")
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses a query with the same option-and-path selection and the same SQL per branch as
    ''' showdata, and stores the result in dt. It then binds dt to new CrysSaleCat and
    ''' CrysSaleCat_Paper instances and closes the previously shown pair. The Duration branch also
    ''' rebuilds from_date and to_date.
    ''' </summary>
    Private Sub showReport()
        ' New instances are made on every call. The old ones are closed only at the end, after the
        ' viewers point at the new ones.
        Dim rpt As New CrysSaleCat
        Dim rpt_paper As New CrysSaleCat_Paper

        ' Same path test as showdata, reading the same controls. Both methods take the same branch
        ' as long as the controls and the clock day do not change between the two calls.
        If use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 Or CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then
            If RbDuration.Checked = True Then

                If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 PM" Then
                    to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                Else
                    If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 AM" Then
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                    Else
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " " & Var_HR2.Text & ":" & Var_MN2.Text & ":01" & " " & Tship.Text
                    End If
                End If

                If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 AM" Then
                    from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                Else
                    If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 PM" Then
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                    Else
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " " & Var_HR1.Text & ":" & Var_MN1.Text & ":01" & " " & Fship.Text
                    End If
                End If

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
                " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
                " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
                 " inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112)" & _
                " where ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112)  >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If


            ' Today, old path: the line day and the bill day must both equal the client's current
            ' day.
            If RbToday.Checked = True Then
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "' and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            ' Ytd sets YtdDate again here, so the day matched is the day before the clock time at
            ' this call.
            If RbYtd.Checked = True Then
                Ytd()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            ' Seven sets SevenDate again, and the upper bound is today from Now on both tables.
            If Rb7.Checked = True Then
                Seven()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If Rb30.Checked = True Then
                Thirty()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "' and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            ' Month, old path: characters 5-6 of ChgDate(Now, 0) are matched against the month of
            ' both the line date and the bill date, together with the server's current year on the
            ' bill date.
            If RbMonth.Checked = True Then

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and month(ordtrans.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and month(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(billctrl.pos_date) = year(getdate()) group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(sql, "")
            End If

            ' Year, old path: the client's four-character year is matched against both the line
            ' date and the bill date.
            If RbYear.Checked = True Then

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid and  convert(varchar(30),ordtrans.pos_date,112) = convert(varchar(30),billctrl.pos_date,112) " & _
          " where ordstat = 'จ่าย' and year(ordtrans.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' and year(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(sql, "")
            End If
        Else
            ' The new-path branches below use the same query as showdata's new path, branch for
            ' branch.
            If RbDuration.Checked = True Then

                If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 PM" Then
                    to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                Else
                    If Var_HR2.Text & ":" & Var_MN2.Text & " " & Tship.Text = "12:00 AM" Then
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                    Else
                        to_date = Format(CDate(tdate.Text), "dd/MM/yyyy") & " " & Var_HR2.Text & ":" & Var_MN2.Text & ":01" & " " & Tship.Text
                    End If
                End If

                If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 AM" Then
                    from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 00:00:01 AM"
                Else
                    If Var_HR1.Text & ":" & Var_MN1.Text & " " & Fship.Text = "12:00 PM" Then
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " 11:59:59 PM"
                    Else
                        from_date = Format(CDate(fdate.Text), "dd/MM/yyyy") & " " & Var_HR1.Text & ":" & Var_MN1.Text & ":01" & " " & Fship.Text
                    End If
                End If

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
                " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
                " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
                 "  inner join billctrl on ordbill = billid" & _
                " where ordstat = 'จ่าย'  and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   " & _
            "convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If


            If RbToday.Checked = True Then
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid " & _
          " where ordstat = 'จ่าย'  and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(Now, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If RbYtd.Checked = True Then
                Ytd()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
          " and convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(YtdDate, 2) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If Rb7.Checked = True Then
                Seven()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
           " and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(SevenDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If Rb30.Checked = True Then
                Thirty()
                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid   where ordstat = 'จ่าย'  " & _
           " and convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(ThirtyDate, 2) & "'  and   " & _
          "convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(Now, 2) & "'  group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"

                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If RbMonth.Checked = True Then

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
           "  inner join billctrl on ordbill = billid  where ordstat = 'จ่าย'  " & _
           "and  month(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(5, 2) & "' and year(billctrl.pos_date) = year(getdate()) group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(sql, "")
            End If

            If RbYear.Checked = True Then

                Dim sql As String = " select grpdesc,total_amt,discountp,discountm,price from foodgrp inner join " & _
          " ( SELECT  grpid, sum(ordprice) as total_amt,    " & _
          " sum(dis_percent) as discountp,     sum(dis_member) as discountm,     sum(ordprice - dis_percent - dis_member) as price   FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
          " inner join billctrl on ordbill = billid  where ordstat = 'จ่าย'  " & _
               " and   year(billctrl.pos_date)  = '" & objgen.ChgDate(Now, 0).Substring(0, 4) & "' group by grpid ) A on  foodgrp.grpid  = A.grpid WHERE foodgrp.flag_hide = 'N'"
                dt = ObjAcc.GetReportTable(sql, "")
            End If
        End If

        ' With zero rows the reports are still bound to the empty table. The viewers then show an
        ' empty report rather than the previous one.
        If dt.Rows.Count > 0 Then
            rpt.SetDataSource(dt)
            crvCat.ReportSource = rpt

            rpt_paper.SetDataSource(dt)
            crvCat_Paper.ReportSource = rpt_paper
        Else
            rpt.SetDataSource(dt)
            crvCat.ReportSource = rpt

            rpt_paper.SetDataSource(dt)
            crvCat_Paper.ReportSource = rpt_paper
        End If
        ' The old reports are closed only after both viewers have been switched to the new ones.
        ' On the first call both fields are Nothing.
        General.CloseReport(ShownReport)
        General.CloseReport(ShownReport_Paper)
        ' The new pair becomes the one that the next call and the Disposed handler close.
        ShownReport = rpt
        ShownReport_Paper = rpt_paper
    End Sub

    ''' <summary>
    ''' Refreshes with the on-screen viewer crvCat visible and the paper viewer hidden.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        crvCat.Visible = True
        crvCat_Paper.Visible = False
        ' Each checked option gets one showdata and one showReport. If none of the seven is
        ' checked, neither the grid nor the viewers change.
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
    ''' Writes the grid into a copy of Template\SalesCat.xls under the application's startup folder
    ''' and leaves the result open in Excel. An empty grid shows a message and creates no file.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        ' Exports what showdata last put in dgvlist, not the contents of dt.
        If dgvlist.Rows.Count > 0 Then
            Dim NameFile As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' Export continues only when the dialog is accepted and FileName is not empty.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                NameFile = SaveFileDialog1.FileName
                ' The current culture is captured so it can be put back on both exits of the Try.
                Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel interop calls run under en-US. Every path out of the Try puts the
                    ' saved culture back afterwards.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ' A new Excel instance is created for each export. Its reference replaces any
                    ' earlier one held in ObjExcel.
                    ObjExcel = New Excel.ApplicationClass
                    ' Overwrite is True, so any file already at the chosen path is replaced by the
                    ' template. A missing template or a locked target throws into the Catch.
                    System.IO.File.Copy(Application.StartupPath & "\Template\SalesCat.xls", NameFile, True)
                    ' The workbook is opened from the copy, so Save writes to the chosen file.
                    ' Worksheets("Sheet1") is looked up on the application's active workbook,
                    ' which is this one just after opening.
                    Dim excelbook As Excel.Workbook = ObjExcel.Workbooks.Open(NameFile)
                    Dim excelsheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")


                    ' Grid row i goes to sheet row i + 4, so the first grid row lands in row 4.
                    ' Cells 0-5 map to columns A-F by position, so reordering the grid columns
                    ' reorders the export.
                    For i As Integer = 0 To dgvlist.Rows.Count - 1
                        excelsheet.Range("A" & i + 4).Value = dgvlist.Rows(i).Cells(0).Value
                        excelsheet.Range("B" & i + 4).Value = dgvlist.Rows(i).Cells(1).Value
                        excelsheet.Range("C" & i + 4).Value = dgvlist.Rows(i).Cells(2).Value
                        excelsheet.Range("D" & i + 4).Value = dgvlist.Rows(i).Cells(3).Value
                        excelsheet.Range("E" & i + 4).Value = dgvlist.Rows(i).Cells(4).Value
                        excelsheet.Range("F" & i + 4).Value = dgvlist.Rows(i).Cells(5).Value
                    Next

                    ' After Save, Excel is made visible and left running with the workbook open.
                    ' Only the Catch path calls QuitExcel.
                    excelbook.Save()
                    ObjExcel.Visible = True
                    excelbook = Nothing
                    Cursor.Current = Cursors.Default
                    ' Set on both the success and error paths.
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    ' If the failure happens before the new instance is assigned, QuitExcel
                    ' receives the earlier instance or Nothing.
                    General.QuitExcel(ObjExcel)
                    MsgBox(ex.Message)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                End Try
            End If
        Else
            ' Reached when dgvlist has no rows. No dialog opens and no file is written.
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the top panel of SplitContainer1, using the link text as the state. Any text other
    ''' than the collapsed-state text collapses Panel1 and switches to that text; that text expands
    ''' the panel again and restores the other text.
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
    ''' Same refresh as TbReport, but it shows crvCat_Paper and hides crvCat, as at load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        crvCat.Visible = False
        crvCat_Paper.Visible = True
        ' As in TbReport_Click, each checked option runs showdata and then showReport, so the grid
        ' and the paper report come from the same option.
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
End Class
