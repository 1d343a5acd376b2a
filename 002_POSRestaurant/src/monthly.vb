''' <summary>
''' Windows form that builds monthly or yearly sales summaries, either handing them to a
''' Prepare_datatoprint generator for printing or exporting them into an Excel workbook made from a
''' template. On load, ShareValue.report_type decides which selector panel is shown and what the
''' window title says, and the month and year combo boxes are filled. Each button handler turns the
''' current selection into a from/to date pair and calls the generator that matches report_type.
''' Button1 passes empty flags and shows a confirmation when the generator returns True. Button2
''' passes "Y" and "M" and, on True, calls the matching previewdata method. Those methods write the
''' semicolon-separated rows held in myarray into Sheet1 of a copy of the template, clear the list
''' and leave Excel open.
''' </summary>
Public Class monthly
    ''' <summary>
    ''' Used only by the load handler, and only when ShareValue.POS_language is "English", to call
    ''' CheckLang_monthly.
    ''' </summary>
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Month range rebuilt by every button handler before any generator call; the fields keep the
    ''' last range after the handler returns.
    ''' </summary>
    Public from_date2, to_date2 As String
    ''' <summary>
    ''' Year range built from ComboBox2.Text in day-first form, for example "01/01/2023" to
    ''' "31/12/2023"; set only on the year_sum and year_sum_bymonth branches.
    ''' </summary>
    Dim from_date1, to_date1 As String
    ''' <summary>
    ''' One generator instance shared by all handlers and both thread functions, so every report on
    ''' this form goes through the same object.
    ''' </summary>
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint

    ''' <summary>
    ''' Rows read by the four previewdata methods. Each entry is split on ";" and field 0 selects
    ''' the layout. The list is cleared only after every row has been written, so an export that
    ''' fails while writing leaves the rows in place, and an empty list gives the not-found message
    ''' instead of a save dialog.
    ''' </summary>
    Public myarray As New ArrayList
    ''' <summary>
    ''' Nothing until the first export. Replaced by a new Excel instance on every export. A failed
    ''' export quits the instance it started; instances shown to the user are never closed by this
    ''' form.
    ''' </summary>
    Private ObjExcel As Excel.Application
    ''' <summary>
    ''' Values 1 to 12 follow calendar order. ComboBox1 lists these members, and the button handlers
    ''' read the ending of each member name to decide how many days the month has.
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

    ''' <summary>
    ''' Print path: the generators receive empty strings for both flags, and nothing is exported to
    ''' Excel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' The year always comes from the current date, so choosing a later month still gives a
            ' range in this year.
            from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            ' The day count comes from the Thai name ending: "ยน" gives 30, "คม" gives 31 and
            ' "พันธ์" gives February. For example, เมษายน holds "ยน" at index 4, which is greater
            ' than 0, so to_date2 starts with "30/". Every enum name ends in exactly one of these
            ' suffixes, so all twelve months set to_date2.
            If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
                to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
                to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
                ' Leap years are judged on the current year, so 2024 gives "29/" and 2023 gives
                ' "28/".
                If DateTime.IsLeapYear(Now().Year) Then
                    to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
                Else
                    to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
                End If


            End If

            ' The month range above is built before this branch, so a null SelectedItem throws
            ' even when a year report is chosen.
            If ShareValue.report_type = "monthly_detail" Then
                Me.Cursor = Cursors.WaitCursor
                ' The detail generator receives the month range computed above.
                If Prapare_data.genreport_sum_detail(from_date2, to_date2, "", "") = True Then
                    ' The box confirms success; its OK result triggers no further action.
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                ' The cursor is reset here only when the generator returns; if the generator
                ' throws, the Catch block resets it instead.
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_sum" Then
                ' The year reports ignore from_date2/to_date2 and use the whole year picked in
                ' ComboBox2.
                from_date1 = "01/01/" + ComboBox2.Text
                to_date1 = "31/12/" + ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                ' The same generator as the default monthly branch, run over twelve months instead
                ' of one.
                If Prapare_data.genreporttoprint_sum(from_date1, to_date1, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_sum_bymonth" Then
                from_date1 = "01/01/" + ComboBox2.Text
                to_date1 = "31/12/" + ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                ' The by-month generator receives the same full-year range as year_sum.
                If Prapare_data.genreport_year_bymonth(from_date1, to_date1, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            Else
                ' Reached for "monthly" and for any report_type value not matched above.
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_sum(from_date2, to_date2, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default

            End If
        Catch ex As Exception
            ' Any exception from the steps above, including a null SelectedItem, ends here: the
            ' cursor is reset and the message shown.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Takes a single Object, so it has the shape of a ParameterizedThreadStart target. Param must
    ''' be a ThreadParms_Report, whose fdate and tdate become the range. A wrong type throws at the
    ''' assignment, and nothing here catches it.
    ''' </summary>
    Private Sub Thread_Function_sum(ByVal Param As Object)
        Dim stc As ThreadParms_Report = Param
        If Prapare_data.genreporttoprint_sum(stc.fdate, stc.tdate, "", "") = True Then
            If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

            End If


        Else

        End If

    End Sub
    ''' <summary>
    ''' Same as Thread_Function_sum, except that the range goes to genreport_sum_detail.
    ''' </summary>
    Private Sub Thread_Function_sum_detail(ByVal Param As Object)
        Dim stc As ThreadParms_Report = Param
        If Prapare_data.genreport_sum_detail(stc.fdate, stc.tdate, "", "") = True Then
            If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

            End If


        Else

        End If

    End Sub
    ''' <summary>
    ''' Runs once when the form opens; report_type must already be set, since it fixes the panel
    ''' layout and title for the whole session.
    ''' </summary>
    Private Sub daily_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_monthly()
        End If
        Dim type_name As String = ""

        ' Both panels are hidden first so that only the matching one shows. "monthly" and
        ' "monthly_detail" use Panel1, and the year types use Panel3 moved to (52,110). Any other
        ' value shows neither panel and leaves type_name empty.
        Panel1.Visible = False
        Panel3.Visible = False
        If ShareValue.report_type = "monthly" Then
            Panel1.Visible = True
            type_name = "รายงานย่อสรุปยอดขายประจำเดือน"
        ElseIf ShareValue.report_type = "monthly_detail" Then
            Panel1.Visible = True
            type_name = "รายงานสรุปยอดขายประจำเดือน"
        ElseIf ShareValue.report_type = "year_sum" Then
            Panel3.Visible = True
            Panel3.Location = New System.Drawing.Point(52, 110)
            type_name = "สรุปยอดขายประจำปี"
            ' Adds 51 integer years, from this year back 50 years; in 2024 that is 2024 down to
            ' 1974. Index 0 preselects the current year, and ComboBox2.Text later supplies it as a
            ' string.
            For i = 0 To 50
                ComboBox2.Items.Add(CInt(Year(Now)) - i)
            Next
            ComboBox2.SelectedIndex = 0

        ElseIf ShareValue.report_type = "year_sum_bymonth" Then
            Panel3.Visible = True
            Panel3.Location = New System.Drawing.Point(52, 110)
            type_name = "สรุปยอดขายประจำปีแยกตามเดือน"
            For i = 0 To 50
                ComboBox2.Items.Add(CInt(Year(Now)) - i)

            Next
            ComboBox2.SelectedIndex = 0


        End If
        ' The title suffix tells the user whether select_database_history is "Y", meaning the
        ' history database, or the current one.
        If ShareValue.select_database_history = "Y" Then
            Me.Text = type_name + " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = type_name + " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        ' The enum values themselves are stored as items, so each item's ToString is the member
        ' name that the button handlers test.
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
        Dim mymonth As String = ""
        ' Format "MM" gives the current month as a string, for example March gives "03". The
        ' matching case puts that member's name into ComboBox1.Text as the default choice.
        mymonth = Format(Now(), "MM")
        Select Case mymonth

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
                ComboBox1.Text = Month.กันยายน.ToString()
            Case "09"
                ComboBox1.Text = Month.กันยายน.ToString()
            Case "10"
                ComboBox1.Text = Month.ตุลาคม.ToString()
            Case "11"
                ComboBox1.Text = Month.พฤศจิกายน.ToString()
            Case "12"
                ComboBox1.Text = Month.ธันวาคม.ToString()

        End Select

    End Sub
    ''' <summary>
    ''' Closes the form; an Excel instance already shown from an export stays open.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Repeats Button1_Click step for step, so a change to one handler must be made in both.
    ''' </summary>
    Private Sub Button1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.DoubleClick
        Try


            from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
                to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
                to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
                If DateTime.IsLeapYear(Now().Year) Then
                    to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
                Else
                    to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
                End If


            End If
            If ShareValue.report_type = "monthly_detail" Then
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreport_sum_detail(from_date2, to_date2, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_sum" Then
                from_date1 = "01/01/" + ComboBox2.Text
                to_date1 = "31/12/" + ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_sum(from_date1, to_date1, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            ElseIf ShareValue.report_type = "year_sum_bymonth" Then
                from_date1 = "01/01/" + ComboBox2.Text
                to_date1 = "31/12/" + ComboBox2.Text
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreport_year_bymonth(from_date1, to_date1, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.WaitCursor
                If Prapare_data.genreporttoprint_sum(from_date2, to_date2, "", "") = True Then
                    If MessageBox.Show("พิมพ์รายงานเรียบร้อย", "คำยืนยัน", MessageBoxButtons.OK, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    End If


                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Export path: the flags "Y" and "M" go to the generator, and the matching previewdata method
    ''' runs only when the generator returns True. No Try wraps this handler, so exceptions from the
    ''' date building or the generators leave it unhandled here.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
            to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
            to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
            If DateTime.IsLeapYear(Now().Year) Then
                to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            Else
                to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            End If


        End If
        If ShareValue.report_type = "monthly_detail" Then
            Me.Cursor = Cursors.WaitCursor
            ' previewdata_monthly_detail reads whatever myarray holds at this point and shows the
            ' not-found message if the list is empty.
            If Prapare_data.genreport_sum_detail(from_date2, to_date2, "Y", "M") = True Then
                previewdata_monthly_detail()
            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_sum" Then
            from_date1 = "01/01/" + ComboBox2.Text
            to_date1 = "31/12/" + ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            ' The year range built just above is used here; the month range computed earlier is
            ' not passed.
            If Prapare_data.genreporttoprint_sum(from_date1, to_date1, "Y", "M") = True Then
                previewdata_year_sum()
            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_sum_bymonth" Then
            from_date1 = "01/01/" + ComboBox2.Text
            to_date1 = "31/12/" + ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreport_year_bymonth(from_date1, to_date1, "Y", "M") = True Then
                previewdata_year_sum_bymonth()
            End If
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_sum(from_date2, to_date2, "Y", "M") = True Then
                previewdata_monthly()
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Default export, used for "monthly" and any unmatched report type. Column A is written
    ''' exactly as stored in the row.
    ''' </summary>
    Public Sub previewdata_monthly()
        If myarray.Count > 0 Then
            Dim fileName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            ' Cancelling the dialog or leaving the name empty ends the method without touching
            ' Excel, and myarray keeps its rows.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                fileName = SaveFileDialog1.FileName
                ' Captured before the switch to en-US so that both exits of the Try block can
                ' restore it.
                Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel interop calls run under en-US. Both the success path and the error
                    ' path then set oldCI back, which governs later Format calls on this thread,
                    ' including the year in the date strings built by the button handlers.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ' Each export starts its own Excel instance and overwrites the field, so the
                    ' form no longer holds a reference to an earlier instance.
                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen path, replacing any existing file
                    ' there, and the copy is opened and saved. The template itself is therefore
                    ' never changed. A missing template throws into the Catch block.
                    System.IO.File.Copy(Application.StartupPath + "\Template\monthly_report.xls", fileName, True)
                    Dim WB As Excel.Workbook = ObjExcel.Workbooks.Open(fileName)
                    Dim WS As Excel.Worksheet
                    ' Worksheets on the application refers to the active workbook, which in this
                    ' fresh instance is WB.
                    WS = ObjExcel.Worksheets("Sheet1")
                    Dim s As String
                    Dim mystr() As String
                    s = "Y"
                    ' Each row's sheet position comes from its index in the list, so a row whose
                    ' type matches neither branch leaves a blank row behind.
                    For i As Integer = 0 To myarray.Count - 1
                        mystr = myarray(i).Split(";")
                        ' A type "0" row at index 0 writes field 1 to B2 and field 2 to B3; the
                        ' row needs at least three fields or indexing throws into the Catch block.
                        If mystr(0) = "0" Then
                            WS.Range("B" + CStr(i + 2)).Value = mystr(1)
                            WS.Range("B" + CStr(i + 3)).Value = mystr(2)
                        ElseIf mystr(0) = "1" Or mystr(0) = "4" Then
                            WS.Range("A" + CStr(i + 5)).Value = mystr(1)
                            WS.Range("B" + CStr(i + 5)).Value = mystr(2)
                            WS.Range("C" + CStr(i + 5)).Value = mystr(3)


                        End If


                    Next
                    ' Cleared before the save, so a save failure still leaves the list empty.
                    myarray.Clear()


                    WB.Save()
                    ' Excel is left visible and running so the user can see the saved workbook;
                    ' this method does not quit it.
                    ObjExcel.Visible = True
                    WB = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    ' On failure the workbook is not saved and the instance is shut down through
                    ' General.QuitExcel.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try

            End If

        Else
            ' Shown when myarray has no rows, before any save dialog appears.
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)

        End If
    End Sub
    ''' <summary>
    ''' Same as previewdata_monthly, but uses monthly_report3.xls and writes column A as text.
    ''' </summary>
    Public Sub previewdata_monthly_detail()
        If myarray.Count > 0 Then
            Dim fileName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                fileName = SaveFileDialog1.FileName
                Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass
                    ' Differs from previewdata_monthly in its template, monthly_report3.xls.
                    System.IO.File.Copy(Application.StartupPath + "\Template\monthly_report3.xls", fileName, True)
                    Dim WB As Excel.Workbook = ObjExcel.Workbooks.Open(fileName)
                    Dim WS As Excel.Worksheet
                    WS = ObjExcel.Worksheets("Sheet1")
                    Dim s As String
                    Dim mystr() As String
                    s = "Y"
                    For i As Integer = 0 To myarray.Count - 1
                        mystr = myarray(i).Split(";")
                        If mystr(0) = "0" Then
                            WS.Range("B" + CStr(i + 2)).Value = mystr(1)
                            WS.Range("B" + CStr(i + 3)).Value = mystr(2)
                        ElseIf mystr(0) = "1" Or mystr(0) = "4" Then
                            Dim count As Integer
                            Dim w1, w2, w3 As String
                            ' For "05/03/2024", w1 becomes "05" and w2 becomes "03/2024", then w3
                            ' becomes "03" and w2 becomes "2024". The three parts are rejoined in
                            ' their original order, so the text is unchanged. A value with only
                            ' one slash makes the second IndexOf return -1, and Substring(0, -1)
                            ' throws into the Catch block.
                            If mystr(1).IndexOf("/") <> -1 Then
                                count = 0
                                count = mystr(1).IndexOf("/")
                                w1 = mystr(1).Substring(0, count)
                                w2 = mystr(1).Substring(count + 1, mystr(1).Length - (count + 1))
                                count = w2.IndexOf("/")
                                w3 = w2.Substring(0, count)
                                w2 = w2.Substring(count + 1)

                                ' The leading apostrophe makes Excel store the cell as text, so
                                ' the date string is not reparsed under the en-US culture set
                                ' above.
                                WS.Range("A" + CStr(i + 5)).Value = "'" + w1 + "/" + w3 + "/" + w2
                            Else
                                ' Values without a slash are written as they are and may be
                                ' converted by Excel.
                                WS.Range("A" + CStr(i + 5)).Value = mystr(1)

                            End If

                            WS.Range("B" + CStr(i + 5)).Value = mystr(2)
                            WS.Range("C" + CStr(i + 5)).Value = mystr(3)


                        End If


                    Next
                    ' Reached only when every row was written; a throw from the date split leaves
                    ' myarray unchanged.
                    myarray.Clear()


                    WB.Save()
                    ObjExcel.Visible = True
                    WB = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    ' Same cleanup as in previewdata_monthly: the workbook is not saved, the Excel
                    ' instance is shut down through General.QuitExcel, and the culture is
                    ' restored.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try

            End If

        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)

        End If
    End Sub
    ''' <summary>
    ''' Same as previewdata_monthly_detail, using the year_sum.xls template.
    ''' </summary>
    Public Sub previewdata_year_sum()
        If myarray.Count > 0 Then
            Dim fileName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                fileName = SaveFileDialog1.FileName
                Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass
                    ' Differs from previewdata_monthly_detail only in this template path; the
                    ' copy-over rule and the row layout are the same.
                    System.IO.File.Copy(Application.StartupPath + "\Template\year_sum.xls", fileName, True)
                    Dim WB As Excel.Workbook = ObjExcel.Workbooks.Open(fileName)
                    Dim WS As Excel.Worksheet
                    WS = ObjExcel.Worksheets("Sheet1")
                    Dim s As String
                    Dim mystr() As String
                    s = "Y"
                    ' The layout is the same as in the monthly exports: a type "0" row fills
                    ' B(i+2) and B(i+3), and types "1" and "4" fill A to C of row i+5.
                    For i As Integer = 0 To myarray.Count - 1
                        mystr = myarray(i).Split(";")
                        If mystr(0) = "0" Then
                            WS.Range("B" + CStr(i + 2)).Value = mystr(1)
                            WS.Range("B" + CStr(i + 3)).Value = mystr(2)
                        ElseIf mystr(0) = "1" Or mystr(0) = "4" Then
                            Dim count As Integer
                            Dim w1, w2, w3 As String
                            ' Same split and text cell as in previewdata_monthly_detail.
                            If mystr(1).IndexOf("/") <> -1 Then
                                count = 0
                                count = mystr(1).IndexOf("/")
                                w1 = mystr(1).Substring(0, count)
                                w2 = mystr(1).Substring(count + 1, mystr(1).Length - (count + 1))
                                count = w2.IndexOf("/")
                                w3 = w2.Substring(0, count)
                                w2 = w2.Substring(count + 1)

                                WS.Range("A" + CStr(i + 5)).Value = "'" + w1 + "/" + w3 + "/" + w2
                            Else
                                WS.Range("A" + CStr(i + 5)).Value = mystr(1)

                            End If

                            WS.Range("B" + CStr(i + 5)).Value = mystr(2)
                            WS.Range("C" + CStr(i + 5)).Value = mystr(3)


                        End If


                    Next
                    ' The rows are consumed here, so a second export needs the generator to run
                    ' again.
                    myarray.Clear()


                    WB.Save()
                    ObjExcel.Visible = True
                    WB = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try

            End If

        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)

        End If
    End Sub
    ''' <summary>
    ''' Same as previewdata_monthly_detail, using the year_sum_bymonth.xls template.
    ''' </summary>
    Public Sub previewdata_year_sum_bymonth()
        If myarray.Count > 0 Then
            Dim fileName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                fileName = SaveFileDialog1.FileName
                Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass
                    ' Differs from previewdata_year_sum only in this template path.
                    System.IO.File.Copy(Application.StartupPath + "\Template\year_sum_bymonth.xls", fileName, True)
                    Dim WB As Excel.Workbook = ObjExcel.Workbooks.Open(fileName)
                    Dim WS As Excel.Worksheet
                    WS = ObjExcel.Worksheets("Sheet1")
                    Dim s As String
                    Dim mystr() As String
                    s = "Y"
                    ' Rows map to cells by list index in the same way as in the other export
                    ' methods.
                    For i As Integer = 0 To myarray.Count - 1
                        mystr = myarray(i).Split(";")
                        If mystr(0) = "0" Then
                            WS.Range("B" + CStr(i + 2)).Value = mystr(1)
                            WS.Range("B" + CStr(i + 3)).Value = mystr(2)
                        ElseIf mystr(0) = "1" Or mystr(0) = "4" Then
                            Dim count As Integer
                            Dim w1, w2, w3 As String
                            ' Same split and text cell as in previewdata_monthly_detail.
                            If mystr(1).IndexOf("/") <> -1 Then
                                count = 0
                                count = mystr(1).IndexOf("/")
                                w1 = mystr(1).Substring(0, count)
                                w2 = mystr(1).Substring(count + 1, mystr(1).Length - (count + 1))
                                count = w2.IndexOf("/")
                                w3 = w2.Substring(0, count)
                                w2 = w2.Substring(count + 1)

                                WS.Range("A" + CStr(i + 5)).Value = "'" + w1 + "/" + w3 + "/" + w2
                            Else
                                WS.Range("A" + CStr(i + 5)).Value = mystr(1)

                            End If

                            WS.Range("B" + CStr(i + 5)).Value = mystr(2)
                            WS.Range("C" + CStr(i + 5)).Value = mystr(3)


                        End If


                    Next
                    ' Cleared after writing and before the save, as in the other export methods.
                    myarray.Clear()


                    WB.Save()
                    ObjExcel.Visible = True
                    WB = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    ' A failure leaves the partly written copy unsaved; the file at the chosen
                    ' path is the template copy.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try

            End If

        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)

        End If
    End Sub
    ''' <summary>
    ''' Repeats Button2_Click step for step, including the absence of a Try, so changes must be made
    ''' to both handlers.
    ''' </summary>
    Private Sub Button2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.DoubleClick
        from_date2 = "1/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        If ComboBox1.SelectedItem.ToString.IndexOf("ยน") > 0 Then
            to_date2 = "30/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("คม") > 0 Then
            to_date2 = "31/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
        ElseIf ComboBox1.SelectedItem.ToString.IndexOf("พันธ์") > 0 Then
            If DateTime.IsLeapYear(Now().Year) Then
                to_date2 = "29/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            Else
                to_date2 = "28/" & ComboBox1.SelectedItem & "/" & Format(Now(), "yyyy")
            End If


        End If
        If ShareValue.report_type = "monthly_detail" Then
            Me.Cursor = Cursors.WaitCursor
            ' The flags and the follow-up export method are the same as in Button2_Click for each
            ' report type.
            If Prapare_data.genreport_sum_detail(from_date2, to_date2, "Y", "M") = True Then
                previewdata_monthly_detail()
            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_sum" Then
            from_date1 = "01/01/" + ComboBox2.Text
            to_date1 = "31/12/" + ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_sum(from_date1, to_date1, "Y", "M") = True Then
                previewdata_year_sum()
            End If
            Me.Cursor = Cursors.Default
        ElseIf ShareValue.report_type = "year_sum_bymonth" Then
            from_date1 = "01/01/" + ComboBox2.Text
            to_date1 = "31/12/" + ComboBox2.Text
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreport_year_bymonth(from_date1, to_date1, "Y", "M") = True Then
                previewdata_year_sum_bymonth()
            End If
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.WaitCursor
            If Prapare_data.genreporttoprint_sum(from_date2, to_date2, "Y", "M") = True Then
                previewdata_monthly()
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
