' Drives one report form for a restaurant POS. ShareValue.report_type picks the report, daily_Load
' shows the matching date, month or year panel, and each button turns that choice into a
' dd/MM/yyyy text range for a Prepare_datatoprint builder. Button1 calls the builder with an empty
' flag to print and shows a confirmation box when it returns True. Button2 calls the same builders
' with "Y" and, on True, runs a previewdata method. That method copies an Excel template to a file
' the user picks and fills it from the semicolon-separated records held in myarray. The
' double-click handlers repeat the click handlers branch for branch.
Imports POS_Restaurant.Prepare_data
Imports PRINTERCLASSDLL
Imports Project1
Imports System.IO
Imports System.Threading
Imports System.Globalization
Imports POS_Restaurant.share_sum_printer

Public Class daily
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' daily_Load calls this to switch the form's captions when ShareValue.POS_language is
    ''' "English".
    ''' </summary>
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Each button press sets this to the from picker's date as dd/MM/yyyy text. For year_sum it is
    ''' replaced with 01/01 of the chosen year before the builder call.
    ''' </summary>
    Public from_date As String
    ''' <summary>
    ''' The range end, set the same way as from_date. For year_sum it becomes 31/12 of the chosen
    ''' year.
    ''' </summary>
    Public to_date As String
    ''' <summary>
    ''' Range start for monthly_D and year_detail, built as text from the month or year combo rather
    ''' than from the pickers.
    ''' </summary>
    Dim from_date1 As String
    ''' <summary>
    ''' Range end for monthly_D and year_detail, matching from_date1.
    ''' </summary>
    Dim to_date1 As String
    ''' <summary>
    ''' Report builder shared by all handlers. Its methods return True on success, and only a True
    ''' result leads to the confirmation box or the Excel export.
    ''' </summary>
    Dim Prapare_data As New Prepare_datatoprint
    ''' <summary>
    ''' Holds the export records as strings of the form type;field1;field2;field3. A previewdata
    ''' method needs it non-empty when it runs, and each successful export clears it.
    ''' </summary>
    Public myarray As New ArrayList
    ''' <summary>
    ''' Nothing until the first export. Each export replaces it with a new Excel.Application.
    ''' </summary>
    Private ObjExcel As Excel.Application

    'เดือนภาษาไทย
    Public Enum Monthx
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

    ''' <summary>
    ''' Print path. Each report type is sent to one builder with an empty third argument. Button2
    ''' sends "Y" in that position instead. A False result shows nothing, and the wait cursor is
    ''' reset after every branch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' Both pickers' values are formatted as dd/MM/yyyy on every press, even for month and
            ' year reports that do not use them.
            to_date = Format(tdate.Value, "dd/MM/yyyy")
            from_date = Format(fdate.Value, "dd/MM/yyyy")
            ' daily and daily_time make the same builder call. They differ only in daily_Load,
            ' where daily's Panel1 is disabled so both pickers stay on ShareValue.pos_date.
            If ShareValue.report_type = "daily" Then
                Me.Cursor = Cursors.WaitCursor
                ' The confirmation box only blocks until OK is pressed. Its result leads to no
                ' further step.
                If Prapare_data.genreporttoprint_daily(from_date, to_date, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "daily_time" Then
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_daily(from_date, to_date, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "monthly_detail_time" Then
                Me.Cursor = Cursors.WaitCursor
                ' monthly_detail_time uses the sum-detail builder, with both trailing flags empty.
                If Prapare_data.genreport_sum_detail(from_date, to_date, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "monthly_D" Then

                Dim chk As String = ""
                ' CInt reads the month number from the Monthx item. chk is the month's last day in
                ' the current year, the range end. Example: month 4 gives a range from day 01 to
                ' day 30.
                chk = CStr(Date.DaysInMonth(Now.Year, CInt(ComboBox1.SelectedItem)))
                ' The year is always the current one, so this branch can only report months of
                ' this year. Example: February in a leap year gets 29 from DaysInMonth, giving 01
                ' to 29. With no month selected, SelectedItem is Nothing, CInt gives 0 and
                ' DaysInMonth throws, which the Catch below turns into a message box.
                from_date1 = "01/" & ComboBox1.SelectedItem & "/" & Year(Now())
                to_date1 = chk & "/" & ComboBox1.SelectedItem & "/" & Year(Now())
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_monthly(from_date1, to_date1, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_detail" Then
                ' ComboBox2 holds the current year and the 50 before it. The whole year goes to
                ' the daily builder, not the sum builder.
                from_date1 = "01/01/" & ComboBox2.Text
                to_date1 = "31/12/" & ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_daily(from_date1, to_date1, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            Else

                ' Any other report type lands here, including year_sum, which shows the year panel
                ' in Load. year_sum uses the year chosen there; the others use the fdate and tdate
                ' range.
                If ShareValue.report_type = "year_sum" Then
                    from_date = "01/01/" & ComboBox2.Text
                    to_date = "31/12/" & ComboBox2.Text
                End If
                Me.Cursor = Cursors.WaitCursor

                ' Reached for year_sum and for any report type not matched above, which all print
                ' through the sum builder.
                If Prapare_data.genreporttoprint_sum(from_date, to_date, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' The cursor is reset here because the exception skipped the reset inside the branch.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Takes Object so it fits a parameterized thread start. It unpacks a ThreadParms_Report and
    ''' prints the daily report for its fdate to tdate range. Any other argument type makes CType
    ''' throw InvalidCastException, and nothing here catches it.
    ''' </summary>
    Private Sub Thread_Function(ByVal Param As Object)
        Dim p As ThreadParms_Report
        p = CType(Param, ThreadParms_Report)
        If Prapare_data.genreporttoprint_daily(p.fdate, p.tdate, "") = True Then
            If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Same as Thread_Function, but calls genreporttoprint_sum.
    ''' </summary>
    Private Sub Thread_Function_sum(ByVal Param As Object)
        Dim p As ThreadParms_Report
        p = CType(Param, ThreadParms_Report)
        If Prapare_data.genreporttoprint_sum(p.fdate, p.tdate, "", "") = True Then
            If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Same as Thread_Function, but calls genreport_sum_detail with both trailing flags empty.
    ''' </summary>
    Private Sub Thread_Function_sum_detail(ByVal Param As Object)
        Dim p As ThreadParms_Report
        p = CType(Param, ThreadParms_Report)
        If Prapare_data.genreport_sum_detail(p.fdate, p.tdate, "", "") = True Then
            If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Hides all three panels, then shows one by report type. Panel1 holds the date pickers, Panel2
    ''' the month combo and Panel3 the year combo. The title text and the time combos are then
    ''' filled the same way for every type.
    ''' </summary>
    Private Sub daily_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_daily()
        End If
        Dim s_title As String = ""
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        ' Panel1 is shown but disabled, so both pickers are fixed to the POS business date and the
        ' range is exactly one day.
        If ShareValue.report_type = "daily" Then
            Panel1.Visible = True
            Panel1.Enabled = False
            s_title = "รายงานขายประจำวัน"
            fdate.Text = ShareValue.pos_date
            tdate.Text = ShareValue.pos_date
        ElseIf ShareValue.report_type = "year_detail" Then
            s_title = "รายงานขายประจำปี"
            Panel3.Visible = True
            ' Panel2 and Panel3 are both moved to this point, since only one of them is visible at
            ' a time.
            Panel3.Location = New Point(52, 110)
            ' Adds 51 entries, from the current year down to 50 years earlier. Index 0, the
            ' current year, is preselected.
            For i As Integer = 0 To 50
                ComboBox2.Items.Add(Year(Now) - i)
            Next
            ComboBox2.SelectedIndex = 0
        ElseIf ShareValue.report_type = "year_sum" Then
            s_title = "รายงานสรุปยอดขายประจำปี"
            Panel3.Visible = True
            Panel3.Location = New Point(52, 110)
            For i As Integer = 0 To 50
                ComboBox2.Items.Add(Year(Now) - i)
            Next
            ComboBox2.SelectedIndex = 0
        ElseIf ShareValue.report_type = "daily_time" Then
            Panel1.Visible = True
            Panel1.Enabled = True
            s_title = "รายงานขายตามช่วงเวลา"
        ElseIf ShareValue.report_type = "monthly_detail_time" Then
            Panel1.Visible = True
            Panel1.Enabled = True
            s_title = "รายงานสรุปยอดขายตามช่วงเวลา"
        ElseIf ShareValue.report_type = "monthly_D" Then

            Panel2.Visible = True
            Panel2.Location = New Point(52, 110)
            s_title = "รายงานขายประจำเดือน"

            ' The items are Monthx values, so the combo shows the names via ToString and CInt
            ' turns the selected item back into the month number 1 to 12.
            ComboBox1.Items.Add(daily.Monthx.มกราคม)
            ComboBox1.Items.Add(daily.Monthx.กุมภาพันธ์)
            ComboBox1.Items.Add(daily.Monthx.มีนาคม)
            ComboBox1.Items.Add(daily.Monthx.เมษายน)
            ComboBox1.Items.Add(daily.Monthx.พฤษภาคม)
            ComboBox1.Items.Add(daily.Monthx.มิถุนายน)
            ComboBox1.Items.Add(daily.Monthx.กรกฏาคม)
            ComboBox1.Items.Add(daily.Monthx.สิงหาคม)
            ComboBox1.Items.Add(daily.Monthx.กันยายน)
            ComboBox1.Items.Add(daily.Monthx.ตุลาคม)
            ComboBox1.Items.Add(daily.Monthx.พฤศจิกายน)
            ComboBox1.Items.Add(daily.Monthx.ธันวาคม)
            Dim fm As String = ""
            ' Format with MM always gives two digits, so the "01" to "12" labels are the ones that
            ' match. Text and Tag are set to the current month.
            fm = Format(Now, "MM")
            Select Case fm
                Case "1", "01"
                    ComboBox1.Text = daily.Monthx.มกราคม.ToString
                    ComboBox1.Tag = daily.Monthx.มกราคม
                Case "2", "02"
                    ComboBox1.Text = daily.Monthx.กุมภาพันธ์.ToString
                    ComboBox1.Tag = daily.Monthx.กุมภาพันธ์
                Case "3", "03"
                    ComboBox1.Text = daily.Monthx.มีนาคม.ToString
                    ComboBox1.Tag = daily.Monthx.มีนาคม
                Case "4", "04"
                    ComboBox1.Text = daily.Monthx.เมษายน.ToString
                    ComboBox1.Tag = daily.Monthx.เมษายน
                Case "5", "05"
                    ComboBox1.Text = daily.Monthx.พฤษภาคม.ToString
                    ComboBox1.Tag = daily.Monthx.พฤษภาคม
                Case "6", "06"
                    ComboBox1.Text = daily.Monthx.มิถุนายน.ToString
                    ComboBox1.Tag = daily.Monthx.มิถุนายน
                Case "7", "07"
                    ComboBox1.Text = daily.Monthx.กรกฏาคม.ToString
                    ComboBox1.Tag = daily.Monthx.กรกฏาคม
                Case "8", "08"
                    ComboBox1.Text = daily.Monthx.สิงหาคม.ToString
                    ComboBox1.Tag = daily.Monthx.สิงหาคม
                Case "9", "09"
                    ComboBox1.Text = daily.Monthx.กันยายน.ToString
                    ComboBox1.Tag = daily.Monthx.กันยายน
                Case "10"
                    ComboBox1.Text = daily.Monthx.ตุลาคม.ToString
                    ComboBox1.Tag = daily.Monthx.ตุลาคม
                Case "11"
                    ComboBox1.Text = daily.Monthx.พฤศจิกายน.ToString
                    ComboBox1.Tag = daily.Monthx.พฤศจิกายน
                Case "12"
                    ComboBox1.Text = daily.Monthx.ธันวาคม.ToString
                    ComboBox1.Tag = daily.Monthx.ธันวาคม
            End Select
        Else

            ' Any report type not matched above, year_sum excepted, gets the enabled date-range
            ' panel.
            Panel1.Visible = True
            Panel1.Enabled = True
            s_title = "รายงานย่อสรุปยอดขายตามช่วงเวลา"
        End If
        ' The caption is the report title plus a note on which database the reports read, chosen
        ' by ShareValue.select_database_history.
        If ShareValue.select_database_history = "Y" Then
            Me.Text = s_title & " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = s_title & " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        ' x starts at -1 and is incremented before each add, so the 13 passes give hour items "00"
        ' to "12".
        Dim x As Integer = -1
        For h As Integer = 0 To 12
            x = x + 1
            Var_HR1.Items.Add(Format(x, "00"))
            Var_HR2.Items.Add(Format(x, "00"))
        Next

        ' x1 starts at 0 and is incremented before each add, so the 59 passes give minute items
        ' "01" to "59" at indices 0 to 58.
        Dim x1 As Integer = 0
        For M As Integer = 0 To 58
            x1 = x1 + 1
            Var_MN1.Items.Add(Format(x1, "00"))
            Var_MN2.Items.Add(Format(x1, "00"))
        Next
        Fship.Items.Add("AM")
        Fship.Items.Add("PM")
        Tship.Items.Add("AM")
        Tship.Items.Add("PM")
        ' The defaults select 00:01 AM to 11:59 PM: hour index 0 is "00", minute index 0 is "01",
        ' hour index 11 is "11" and minute index 58 is "59".
        Fship.SelectedIndex = 0
        Tship.SelectedIndex = 1
        Var_HR1.SelectedIndex = 0
        Var_HR2.SelectedIndex = 11
        Var_MN1.SelectedIndex = 0
        Var_MN2.SelectedIndex = 58
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Repeats Button1_Click branch for branch. A change to one handler has to be copied to the
    ''' other to keep both buttons' results the same.
    ''' </summary>
    Private Sub Button1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.DoubleClick
        Try
            to_date = Format(tdate.Value, "dd/MM/yyyy")
            from_date = Format(fdate.Value, "dd/MM/yyyy")
            If ShareValue.report_type = "daily" Then
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_daily(from_date, to_date, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "daily_time" Then
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_daily(from_date, to_date, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "monthly_detail_time" Then
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreport_sum_detail(from_date, to_date, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "monthly_D" Then

                Dim chk As String = ""
                chk = CStr(Date.DaysInMonth(Now.Year, CInt(ComboBox1.SelectedItem)))
                from_date1 = "01/" & ComboBox1.SelectedItem & "/" & Year(Now())
                to_date1 = chk & "/" & ComboBox1.SelectedItem & "/" & Year(Now())
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_monthly(from_date1, to_date1, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_detail" Then
                from_date1 = "01/01/" & ComboBox2.Text
                to_date1 = "31/12/" & ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_daily(from_date1, to_date1, "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            Else

                If ShareValue.report_type = "year_sum" Then
                    from_date = "01/01/" & ComboBox2.Text
                    to_date = "31/12/" & ComboBox2.Text
                End If
                Me.Cursor = Cursors.WaitCursor

                If Prapare_data.genreporttoprint_sum(from_date, to_date, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    End If
                Else

                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Excel path: each builder is called with "Y", and on success the matching previewdata method
    ''' fills its own template. This handler has no Try, so exceptions from the builders propagate
    ''' to the caller.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The pickers are read again on every press, even for month and year reports.
        to_date = Format(tdate.Value, "dd/MM/yyyy")
        from_date = Format(fdate.Value, "dd/MM/yyyy")
        ' Each report type goes to the previewdata_ method named after it; every other type
        ' (year_sum) goes to previewdata_year_sum.
        If ShareValue.report_type = "daily" Then
            Me.Cursor = Cursors.WaitCursor
            ' The "Y" flag sends the builder down the Excel path. previewdata_daily then writes
            ' what is in myarray.
            If Prapare_data.genreporttoprint_daily(from_date, to_date, "Y") = True Then
                previewdata_daily()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "daily_time" Then
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_daily(from_date, to_date, "Y") = True Then
                previewdata_daily_time()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "monthly_detail_time" Then
            Me.Cursor = Cursors.WaitCursor
            ' The sum-style builders also get "D" as their fourth argument on this path.
            If Prapare_data.genreport_sum_detail(from_date, to_date, "Y", "D") = True Then
                previewdata_monthly_detail_time()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "monthly_D" Then

            Dim chk As String = ""
            ' Same month range as in Button1_Click. Here there is no Try, so a missing month
            ' selection throws out of the handler and the wait cursor stays set.
            chk = CStr(Date.DaysInMonth(Now.Year, CInt(ComboBox1.SelectedItem)))
            from_date1 = "01/" & ComboBox1.SelectedItem & "/" & Year(Now())
            to_date1 = chk & "/" & ComboBox1.SelectedItem & "/" & Year(Now())
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_monthly(from_date1, to_date1, "Y") = True Then
                previewdata_monthly_D()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_detail" Then
            from_date1 = "01/01/" & ComboBox2.Text
            to_date1 = "31/12/" & ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_daily(from_date1, to_date1, "Y") = True Then
                previewdata_year_detail()
            Else

            End If
            Me.Cursor = Cursors.Default
        Else
            If ShareValue.report_type = "year_sum" Then
                from_date = "01/01/" & ComboBox2.Text
                to_date = "31/12/" & ComboBox2.Text
            End If
            Me.Cursor = Cursors.WaitCursor
            ' year_sum and every unmatched report type export through the sum builder and the
            ' year_sum sheet layout.
            If Prapare_data.genreporttoprint_sum(from_date, to_date, "Y", "D") = True Then
                previewdata_year_sum()
            Else

            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Exports myarray to a copy of Daily_report.xls. With no records, a message box is shown and
    ''' no dialog opens. Otherwise the user picks a path and the template is copied there. The
    ''' records are then written row by row, and the file is saved and shown in Excel.
    ''' </summary>
    Public Sub previewdata_daily_time()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            ' The chosen path is overwritten by the template copy below, so any existing file
            ' there is replaced.
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            Dim dlg_result As Windows.Forms.DialogResult = SaveFileDialog1.ShowDialog()
            ' A cancelled dialog or an empty FileName means no file was chosen, and nothing is
            ' exported.
            If dlg_result = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    ' Excel Interop calls can fail when the thread culture is not English, so the
                    ' culture is switched to en-US before Excel is created. The saved culture is
                    ' set back on both the success path and the error path. Any new exit from this
                    ' block must restore it as well, or later Format and CDate calls on this
                    ' thread will run under en-US.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ' The field gets a new instance each export, and the new instance is the one
                    ' passed to General.QuitExcel on failure.
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' The template file itself is never opened. Only the copy at the chosen path
                    ' is edited and saved. A missing template throws here, and the Catch handles
                    ' it before Excel opens any workbook.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Daily_report.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    ' This looks up Sheet1 in the workbook just opened, so every template needs a
                    ' sheet with that name.
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    ' Stays "Y" until the first type "2" record, so the column headings are
                    ' written only once per export.
                    Dim detail_h As String = "Y"
                    ' The sheet row follows the record's list index, not a running row counter.
                    ' Records of an unmatched type therefore leave their row blank rather than
                    ' closing the gap.
                    For Row_Index = 0 To myarray.Count - 1
                        ' Field 0 is the record type. A type "0" record needs three fields, and
                        ' types "1", "4" and "2" need four. A shorter record throws
                        ' IndexOutOfRangeException, which goes to the Catch.
                        arr = myarray(Row_Index).Split(";")
                        ' Header record: fields 1 and 2 go to column B two and three rows below
                        ' the index. At index 0 that is B2 and B3.
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)
                        ElseIf arr(0) = "2" Then
                            If detail_h = "Y" Then
                                ObjWorkSheet.Range("A" & Row_Index + 6).Value = "รายการ"
                                ObjWorkSheet.Range("B" & Row_Index + 6).Value = "จำนวน"
                                ObjWorkSheet.Range("C" & Row_Index + 6).Value = "ราคา"
                                detail_h = "N"
                            End If
                            ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)

                        End If
                    Next
                    ' Only a loop that ran to the end clears the list. The Catch path leaves
                    ' myarray unchanged.
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ' The saved workbook is left open in a visible Excel window for the user. This
                    ' method does not close it.
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    ' If the failure came after File.Copy, the template copy stays at the chosen
                    ' path.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as previewdata_daily_time, but uses monthly_time_report.xls. Only header and
    ''' summary records are written, and type "2" records are skipped.
    ''' </summary>
    Public Sub previewdata_year_sum()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' The template differs from previewdata_daily_time's. The header and summary
                    ' offsets are the same: rows index+2 and index+3 in column B, and index+5 in
                    ' columns A to C.
                    System.IO.File.Copy(Application.StartupPath & "\Template\monthly_time_report.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim detail_h As String = "Y"
                    For Row_Index = 0 To myarray.Count - 1
                        arr = myarray(Row_Index).Split(";")
                        ' Skipped type "2" records still take up their index, so their rows stay
                        ' empty in this sheet.
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)

                        End If
                    Next
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' Exports to a copy of monthly_time_report2.xls. It writes only header and summary records. A
    ''' summary record's first field is stored as text when it holds a slash.
    ''' </summary>
    Public Sub previewdata_monthly_detail_time()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' The chosen path is replaced by a fresh template copy before Excel opens it.
                    System.IO.File.Copy(Application.StartupPath & "\Template\monthly_time_report2.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim detail_h As String = "Y"
                    For Row_Index = 0 To myarray.Count - 1
                        arr = myarray(Row_Index).Split(";")
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ' With no slash, the value is written as is and Excel may convert it.
                            ' With a slash, it is rebuilt and prefixed with an apostrophe so Excel
                            ' keeps it as text instead of parsing it as a date under the en-US
                            ' culture set above.
                            If arr(1).IndexOf("/") = -1 Then
                                ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                            Else
                                Dim curpos As Integer = 0
                                ' Splits at the first two slashes. Example: "05/03/2024" gives
                                ' "05", "03" and "2024" and is written as '05/03/2024. Everything
                                ' after the second slash stays in the third part.
                                curpos = arr(1).IndexOf("/")
                                Dim new_date1 As String = arr(1).Substring(0, curpos)
                                Dim new_date_all As String = arr(1).Substring(curpos + 1, arr(1).Length - (curpos + 1))
                                ' If the value has only one slash, this IndexOf returns -1 and the
                                ' next Substring throws, so the export goes to the Catch.
                                curpos = new_date_all.IndexOf("/")
                                Dim new_date2 As String = new_date_all.Substring(0, curpos)
                                Dim new_date3 As String = new_date_all.Substring(curpos + 1)
                                ObjWorkSheet.Range("A" & Row_Index + 5).Value = "'" & new_date1 & "/" & new_date2 & "/" & new_date3

                            End If

                            ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)

                            ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)

                        End If

                    Next
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as previewdata_daily_time using daily2.xls, plus the special placement of the
    ''' free-bill label row.
    ''' </summary>
    Public Sub previewdata_daily()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' Copies daily2.xls over the chosen file. Header, summary and detail offsets
                    ' are the same as in previewdata_daily_time.
                    System.IO.File.Copy(Application.StartupPath & "\Template\daily2.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim detail_h As String = "Y"
                    For Row_Index = 0 To myarray.Count - 1
                        arr = myarray(Row_Index).Split(";")
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ' The label record is placed at the detail offset so it sits directly
                            ' above the detail rows that follow it. At index 10 it goes to row 17,
                            ' and a type "2" record at index 11 goes to row 18. At the summary
                            ' offset it would land on row 15.
                            If arr(1) = "รายละเอียดอาหารบิลฟรี" Then
                                ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                                ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                                ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)
                            Else
                                ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                                ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)
                                ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)
                            End If

                        ElseIf arr(0) = "2" Then
                            ' The first detail record writes the headings at index+6. The label
                            ' row at index+7 from the branch above is not affected by this flag.
                            If detail_h = "Y" Then
                                ObjWorkSheet.Range("A" & Row_Index + 6).Value = "รายการ"
                                ObjWorkSheet.Range("B" & Row_Index + 6).Value = "จำนวน"
                                ObjWorkSheet.Range("C" & Row_Index + 6).Value = "ราคา"
                                detail_h = "N"
                            End If
                            ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)

                        End If
                    Next
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' Same row rules as previewdata_daily, using monthly_D.xls.
    ''' </summary>
    Public Sub previewdata_monthly_D()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' Copies monthly_D.xls over the chosen file and opens the copy.
                    System.IO.File.Copy(Application.StartupPath & "\Template\monthly_D.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim detail_h As String = "Y"
                    For Row_Index = 0 To myarray.Count - 1
                        arr = myarray(Row_Index).Split(";")
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ' Same placement rule as in previewdata_daily: this label goes to the
                            ' detail offset, not the summary offset.
                            If arr(1) = "รายละเอียดอาหารบิลฟรี" Then
                                ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                                ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                                ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)
                            Else
                                ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                                ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)
                                ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)
                            End If

                        ElseIf arr(0) = "2" Then
                            ' The column headings are written once, on the row above the first
                            ' detail record.
                            If detail_h = "Y" Then
                                ObjWorkSheet.Range("A" & Row_Index + 6).Value = "รายการ"
                                ObjWorkSheet.Range("B" & Row_Index + 6).Value = "จำนวน"
                                ObjWorkSheet.Range("C" & Row_Index + 6).Value = "ราคา"
                                detail_h = "N"
                            End If
                            ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)

                        End If
                    Next
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' Same row rules as previewdata_daily_time, using year_detail_report2.xls.
    ''' </summary>
    Public Sub previewdata_year_detail()
        If myarray.Count > 0 Then
            Dim myDocument As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                myDocument = SaveFileDialog1.FileName
                Dim op_cul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    Dim Row_Index As Integer
                    Dim arr() As String
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = Nothing
                    ObjExcel = New Excel.Application
                    ' Copies year_detail_report2.xls over the chosen file and opens the copy. In
                    ' this method the free-bill label gets no special placement.
                    System.IO.File.Copy(Application.StartupPath & "\Template\year_detail_report2.xls", myDocument, True)
                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(myDocument)
                    Dim ObjWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim detail_h As String = "Y"
                    ' Header rows go to B at index+2 and index+3, summary rows to index+5, detail
                    ' rows to index+7. The headings go on the row above the first detail record.
                    For Row_Index = 0 To myarray.Count - 1
                        arr = myarray(Row_Index).Split(";")
                        If arr(0) = "0" Then
                            ObjWorkSheet.Range("B" & Row_Index + 2).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 3).Value = arr(2)
                        ElseIf arr(0) = "1" OrElse arr(0) = "4" Then
                            ObjWorkSheet.Range("A" & Row_Index + 5).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 5).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 5).Value = arr(3)
                        ElseIf arr(0) = "2" Then
                            If detail_h = "Y" Then
                                ObjWorkSheet.Range("A" & Row_Index + 6).Value = "รายการ"
                                ObjWorkSheet.Range("B" & Row_Index + 6).Value = "จำนวน"
                                ObjWorkSheet.Range("C" & Row_Index + 6).Value = "ราคา"
                                detail_h = "N"
                            End If
                            ObjWorkSheet.Range("A" & Row_Index + 7).Value = arr(1)
                            ObjWorkSheet.Range("B" & Row_Index + 7).Value = arr(2)
                            ObjWorkSheet.Range("C" & Row_Index + 7).Value = arr(3)

                        End If
                    Next
                    myarray.Clear()
                    ObjWorkBook.Save()
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = op_cul
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Repeats Button2_Click branch for branch, also without a Try. An exception from a builder or
    ''' from the month computation leaves the handler and the wait cursor stays set.
    ''' </summary>
    Private Sub Button2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.DoubleClick
        to_date = Format(tdate.Value, "dd/MM/yyyy")
        from_date = Format(fdate.Value, "dd/MM/yyyy")
        If ShareValue.report_type = "daily" Then
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_daily(from_date, to_date, "Y") = True Then
                previewdata_daily()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "daily_time" Then
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_daily(from_date, to_date, "Y") = True Then
                previewdata_daily_time()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "monthly_detail_time" Then
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreport_sum_detail(from_date, to_date, "Y", "D") = True Then
                previewdata_monthly_detail_time()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "monthly_D" Then

            Dim chk As String = ""
            chk = CStr(Date.DaysInMonth(Now.Year, CInt(ComboBox1.SelectedItem)))
            from_date1 = "01/" & ComboBox1.SelectedItem & "/" & Year(Now())
            to_date1 = chk & "/" & ComboBox1.SelectedItem & "/" & Year(Now())
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_monthly(from_date1, to_date1, "Y") = True Then
                previewdata_monthly_D()
            Else

            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_detail" Then
            from_date1 = "01/01/" & ComboBox2.Text
            to_date1 = "31/12/" & ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_daily(from_date1, to_date1, "Y") = True Then
                previewdata_year_detail()
            Else

            End If
            Me.Cursor = Cursors.Default
        Else
            If ShareValue.report_type = "year_sum" Then
                from_date = "01/01/" & ComboBox2.Text
                to_date = "31/12/" & ComboBox2.Text
            End If
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_sum(from_date, to_date, "Y", "D") = True Then
                previewdata_year_sum()
            Else

            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
