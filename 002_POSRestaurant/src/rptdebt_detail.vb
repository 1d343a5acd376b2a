' Shows paid debt records for a chosen day range, month or year, both as rows in the dgvBill grid
' and as a CrysDebt_owner Crystal report in crvSales, and can copy the grid rows into an Excel
' template. Load fills the date boxes and the month and year pickers, then calls Showdata and
' ShowReport. TbReport_Click sets from_date1 and to_date1 for month or year mode and then calls
' the same pair. Each of the two methods runs its own copy of one query, and the mode is set by
' whichever of rbDay, rbMonth or rbYear is checked. The report last bound to the viewer is kept in
' ShownReport so it can be closed when it is replaced or when the form is disposed.
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Public Class rptdebt_detail
    Private ObjAcc As New Manage.ManageCon
    Private dt As New DataTable
    Private dt2 As New DataTable
    Private dt3 As New DataTable
    Private dt4 As New DataTable
    ''' <summary>
    ''' Held at form level so the Catch in tbExport_Click can pass this instance to
    ''' General.QuitExcel.
    ''' </summary>
    Private ObjExcel As Excel.Application
    ''' <summary>
    ''' Last day of the selected month as text. Only month mode in TbReport_Click sets it.
    ''' </summary>
    Dim var_day As String = ""
    ''' <summary>
    ''' Day/month/year strings read by the month and year queries. Load does not set them, so those
    ''' modes use whatever TbReport_Click or another caller last assigned.
    ''' </summary>
    Public from_date1 As String
    Public to_date1 As String
    Private objgen As New General
    Dim EngClass As New EngClass
    ''' <summary>
    ''' The report currently bound to crvSales. ShowReport closes the old one before replacing it,
    ''' and Disposed closes the last one.
    ''' </summary>
    Dim ShownReport As CrysDebt_owner
    ''' <summary>
    ''' Releases the report still held when the form goes away, however it was closed.
    ''' </summary>
    Private Sub rptdebt_detail_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub
    Private Sub rptSales_currenttime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptdebt_detail()
        End If


        ' Day mode starts on a one-day range equal to the POS session date, so the first Showdata
        ' and ShowReport calls cover only that day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        rbDay.Checked = True

        ' Gives 51 years, with index 0 as the current year and the last entry fifty years back, so
        ' the year picker starts on this year.
        For x As Integer = 0 To 50
            ComboBox2.Items.Add(Year(Now) - x)
        Next
        ComboBox2.SelectedIndex = 0
        ' Items are enum values in calendar order, so TbReport_Click can cast SelectedItem to
        ' Integer and get month numbers 1 to 12.
        ComboBox1.Items.Add(Monthx.มกราคม)
        ComboBox1.Items.Add(Monthx.กุมภาพันธ์)
        ComboBox1.Items.Add(Monthx.มีนาคม)
        ComboBox1.Items.Add(Monthx.เมษายน)
        ComboBox1.Items.Add(Monthx.พฤษภาคม)
        ComboBox1.Items.Add(Monthx.มิถุนายน)
        ComboBox1.Items.Add(Monthx.กรกฏาคม)
        ComboBox1.Items.Add(Monthx.สิงหาคม)
        ComboBox1.Items.Add(Monthx.กันยายน)
        ComboBox1.Items.Add(Monthx.ตุลาคม)
        ComboBox1.Items.Add(Monthx.พฤศจิกายน)
        ComboBox1.Items.Add(Monthx.ธันวาคม)
        Dim strMonth As String = ""

        ' "MM" gives a two-digit month, so in April the value is "04", which shows April's enum
        ' name in the box and stores the same enum in Tag.
        strMonth = Format(Now, "MM")
        Select Case strMonth
            Case "1"
                ComboBox1.Text = Monthx.มกราคม.ToString()
                ComboBox1.Tag = Monthx.มกราคม
            Case "01"
                ComboBox1.Text = Monthx.มกราคม.ToString()
                ComboBox1.Tag = Monthx.มกราคม
            Case "2"
                ComboBox1.Text = Monthx.กุมภาพันธ์.ToString()
                ComboBox1.Tag = Monthx.กุมภาพันธ์
            Case "02"
                ComboBox1.Text = Monthx.กุมภาพันธ์.ToString()
                ComboBox1.Tag = Monthx.กุมภาพันธ์
            Case "3"
                ComboBox1.Text = Monthx.มีนาคม.ToString()
                ComboBox1.Tag = Monthx.มีนาคม
            Case "03"
                ComboBox1.Text = Monthx.มีนาคม.ToString()
                ComboBox1.Tag = Monthx.มีนาคม
            Case "4"
                ComboBox1.Text = Monthx.เมษายน.ToString()
                ComboBox1.Tag = Monthx.เมษายน
            Case "04"
                ComboBox1.Text = Monthx.เมษายน.ToString()
                ComboBox1.Tag = Monthx.เมษายน
            Case "5"
                ComboBox1.Text = Monthx.พฤษภาคม.ToString()
                ComboBox1.Tag = Monthx.พฤษภาคม
            Case "05"
                ComboBox1.Text = Monthx.พฤษภาคม.ToString()
                ComboBox1.Tag = Monthx.พฤษภาคม
            Case "6"
                ComboBox1.Text = Monthx.มิถุนายน.ToString()
                ComboBox1.Tag = Monthx.มิถุนายน
            Case "06"
                ComboBox1.Text = Monthx.มิถุนายน.ToString()
                ComboBox1.Tag = Monthx.มิถุนายน
            Case "7"
                ComboBox1.Text = Monthx.กรกฏาคม.ToString()
                ComboBox1.Tag = Monthx.กรกฏาคม
            Case "07"
                ComboBox1.Text = Monthx.กรกฏาคม.ToString()
                ComboBox1.Tag = Monthx.กรกฏาคม
            Case "8"
                ComboBox1.Text = Monthx.สิงหาคม.ToString()
                ComboBox1.Tag = Monthx.สิงหาคม
            Case "08"
                ComboBox1.Text = Monthx.สิงหาคม.ToString()
                ComboBox1.Tag = Monthx.สิงหาคม
            Case "9"
                ComboBox1.Text = Monthx.กันยายน.ToString()
                ComboBox1.Tag = Monthx.กันยายน
            Case "09"
                ComboBox1.Text = Monthx.กันยายน.ToString()
                ComboBox1.Tag = Monthx.กันยายน
            Case "10"
                ComboBox1.Text = Monthx.ตุลาคม.ToString()
                ComboBox1.Tag = Monthx.ตุลาคม
            Case "11"
                ComboBox1.Text = Monthx.พฤศจิกายน.ToString()
                ComboBox1.Tag = Monthx.พฤศจิกายน
            Case "12"
                ComboBox1.Text = Monthx.ธันวาคม.ToString()
                ComboBox1.Tag = Monthx.ธันวาคม

        End Select
        Showdata()
        ShowReport()
    End Sub
    ''' <summary>
    ''' Fills dgvBill for the checked mode. It uses fdate/tdate in day mode and from_date1/to_date1
    ''' in month or year mode.
    ''' </summary>
    Private Sub Showdata()
        Dim strsql As String
        ' Clearing first makes each run replace the grid contents instead of adding to them.
        dgvBill.Rows.Clear()
        If rbDay.Checked = True Then
            ' Style 103 turns pos_date into dd/mm/yyyy text for display. Style 112 gives yyyymmdd,
            ' so the range test is a text comparison and needs ChgDate mode 2 to return the same
            ' eight-digit form. The comma join repeats each debt row once per Shop_detail row. The
            ' bilstatus condition drops debt rows that have no matching billctrl row, because
            ' their bilstatus is NULL.
            strsql = "select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
            " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
            " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
            " where convert(varchar(8),debt_detail.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' and  " & _
            " convert(varchar(8),debt_detail.pos_date,112) " & _
            " <= '" & objgen.ChgDate(tdate.Text, 2) & "' and billctrl.bilstatus = 'จ่าย'"
            ' dt2 is shared with ShowReport, which overwrites it with its own run of the same
            ' query.
            dt2 = ObjAcc.GetReportTable(strsql, "")
            If dt2.Rows.Count > 0 Then
                For i As Integer = 0 To dt2.Rows.Count - 1
                    ' Values are copied by column name, so grid column order does not matter here,
                    ' unlike in tbExport_Click.
                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("ShopName").Value = dt2.Rows(i)("ShopName")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("dept_owner").Value = dt2.Rows(i)("dept_owner")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("billid").Value = dt2.Rows(i)("billid")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_date").Value = dt2.Rows(i)("debt_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment").Value = dt2.Rows(i)("payment")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment_date").Value = dt2.Rows(i)("payment_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt2.Rows(i)("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bilcdate").Value = dt2.Rows(i)("bilcdate")
                Next
            End If

        End If
        ' Month mode doubles any apostrophes in the ChgDate results before they are placed inside
        ' the quoted SQL literals. The day branch above passes fdate/tdate through without that
        ' step.
        If rbMonth.Checked = True Then
            strsql = " select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
              " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
              " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
              " where convert(varchar(8),debt_detail.pos_date,112) >= '" & Replace(objgen.ChgDate(from_date1, 2), "'", "''") & "' and  " & _
              " convert(varchar(8),debt_detail.pos_date,112) " & _
              " <= '" & Replace(objgen.ChgDate(to_date1, 2), "'", "''") & "' and billctrl.bilstatus = 'จ่าย'"
            dt3 = ObjAcc.GetReportTable(strsql, "")
            If dt3.Rows.Count > 0 Then
                For i As Integer = 0 To dt3.Rows.Count - 1

                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("ShopName").Value = dt3.Rows(i)("ShopName")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("dept_owner").Value = dt3.Rows(i)("dept_owner")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("billid").Value = dt3.Rows(i)("billid")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_date").Value = dt3.Rows(i)("debt_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment").Value = dt3.Rows(i)("payment")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment_date").Value = dt3.Rows(i)("payment_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt3.Rows(i)("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bilcdate").Value = dt3.Rows(i)("bilcdate")

                Next
            End If
        End If

        ' Same query and fill as month mode. Only the range that TbReport_Click builds differs.
        If rbYear.Checked = True Then
            strsql = " select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
              " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
              " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
              " where convert(varchar(8),debt_detail.pos_date,112) >= '" & Replace(objgen.ChgDate(from_date1, 2), "'", "''") & "' and  " & _
              " convert(varchar(8),debt_detail.pos_date,112) " & _
              " <= '" & Replace(objgen.ChgDate(to_date1, 2), "'", "''") & "' and billctrl.bilstatus = 'จ่าย'"
            dt3 = ObjAcc.GetReportTable(strsql, "")
            If dt3.Rows.Count > 0 Then

                For i As Integer = 0 To dt3.Rows.Count - 1
                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("ShopName").Value = dt3.Rows(i)("ShopName")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("dept_owner").Value = dt3.Rows(i)("dept_owner")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("billid").Value = dt3.Rows(i)("billid")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_date").Value = dt3.Rows(i)("debt_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment").Value = dt3.Rows(i)("payment")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("payment_date").Value = dt3.Rows(i)("payment_date")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt3.Rows(i)("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bilcdate").Value = dt3.Rows(i)("bilcdate")
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the query again instead of reusing the grid's rows and binds the result to a new
    ''' CrysDebt_owner, so the grid and the report can differ if the data changes between the two
    ''' calls.
    ''' </summary>
    Private Sub ShowReport()
        Dim strsql As String

        ' Covers day and month modes. If neither radio button is checked, obj gets no data source
        ' but still replaces the shown report.
        If rbYear.Checked = False Then
            Dim obj As New CrysDebt_owner
            If rbDay.Checked = True Then
                strsql = "select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
                " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
                " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
                " where convert(varchar(8),debt_detail.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' and  " & _
                " convert(varchar(8),debt_detail.pos_date,112) " & _
                " <= '" & objgen.ChgDate(tdate.Text, 2) & "' and billctrl.bilstatus = 'จ่าย'"
                dt2 = ObjAcc.GetReportTable(strsql, "")
                If dt2.Rows.Count > 0 Then
                    ' An empty table is bound as well, so the viewer shows an empty report instead
                    ' of keeping the previous one.
                    obj.SetDataSource(dt2)
                    crvSales.ReportSource = obj
                Else
                    obj.SetDataSource(dt2)
                    crvSales.ReportSource = obj
                End If
            End If
            If rbMonth.Checked = True Then
                strsql = " select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
                " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
                " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
                " where convert(varchar(8),debt_detail.pos_date,112) >= '" & Replace(objgen.ChgDate(from_date1, 2), "'", "''") & "' and  " & _
                " convert(varchar(8),debt_detail.pos_date,112) " & _
                " <= '" & Replace(objgen.ChgDate(to_date1, 2), "'", "''") & "' and billctrl.bilstatus = 'จ่าย'"
                dt3 = ObjAcc.GetReportTable(strsql, "")
                If dt3.Rows.Count > 0 Then
                    obj.SetDataSource(dt3)
                    crvSales.ReportSource = obj
                Else
                    obj.SetDataSource(dt3)
                    crvSales.ReportSource = obj
                End If
            End If
            ' The new report is already on the viewer when the old one is closed, so the viewer
            ' never points at a closed report. ShownReport then holds obj for the next replacement
            ' or for Disposed.
            General.CloseReport(ShownReport)
            ShownReport = obj
        Else
            Dim obj As New CrysDebt_owner

            If rbYear.Checked = True Then
                strsql = " select ShopName,debt_detail.dept_owner,debt_detail.billid,convert(varchar(30),debt_detail.pos_date,103) as debt_date, " & _
                 " debt_detail.deposit_amount,payment,payment_date,debt_date as bilcdate " & _
                 " from Shop_detail,debt_detail left join billctrl on debt_detail.billid = billctrl.billid and debt_detail.pos_date = billctrl.pos_date " & _
                 "  where convert(varchar(8),debt_detail.pos_date,112) >= '" & Replace(objgen.ChgDate(from_date1, 2), "'", "''") & "' and  " & _
                 " convert(varchar(8),debt_detail.pos_date,112) " & _
                 " <= '" & Replace(objgen.ChgDate(to_date1, 2), "'", "''") & "' and billctrl.bilstatus = 'จ่าย'"
                dt3 = ObjAcc.GetReportTable(strsql, "")
                If dt3.Rows.Count > 0 Then
                    obj.SetDataSource(dt3)
                    crvSales.ReportSource = obj
                Else
                    obj.SetDataSource(dt3)
                    crvSales.ReportSource = obj
                End If
            End If
            General.CloseReport(ShownReport)
            ' Same hand-over as the non-year branch: the old report is closed only after obj is on
            ' the viewer.
            ShownReport = obj
        End If


    End Sub

    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        ' Export needs at least one grid row. Otherwise the not-found message below is shown.
        If dgvBill.Rows.Count > 0 Then
            Dim save_file As String = ""
            ' Only .xls is offered, which matches the template that is copied to the chosen name.
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' A cancelled dialog or an empty name skips the export.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                save_file = SaveFileDialog1.FileName
                Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    ' The thread culture is en-US while Excel is driven. Both the success and the
                    ' failure path end by setting the saved culture back.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen path with overwrite on, so the
                    ' workbook opened and saved is the copy and the template stays unchanged. A
                    ' missing template throws into the Catch.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Debt.xls", save_file, True)
                    Dim eWorkBooks As Excel.Workbook = ObjExcel.Workbooks.Open(save_file)
                    ' Looked up through the application rather than eWorkBooks, so this reads
                    ' Sheet1 of the workbook that was just opened.
                    Dim eWorkSheets As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")

                    ' Data starts on sheet row 4, so grid row 0 goes to row 4 and grid row 5 to
                    ' row 9. Cells are read by index (4, 2, 3, 6, 7), so reordering the grid's
                    ' columns in the designer changes what lands in columns A to E.
                    For r As Integer = 0 To dgvBill.Rows.Count - 1
                        eWorkSheets.Range("A" & CStr(r + 4)).Value = dgvBill.Rows(r).Cells(4).Value
                        eWorkSheets.Range("B" & CStr(r + 4)).Value = dgvBill.Rows(r).Cells(2).Value
                        eWorkSheets.Range("C" & CStr(r + 4)).Value = dgvBill.Rows(r).Cells(3).Value
                        eWorkSheets.Range("D" & CStr(r + 4)).Value = dgvBill.Rows(r).Cells(6).Value
                        eWorkSheets.Range("E" & CStr(r + 4)).Value = dgvBill.Rows(r).Cells(7).Value
                    Next

                    eWorkBooks.Save()

                    ' On success Excel is left running and visible for the user. Only the failure
                    ' path quits it.
                    ObjExcel.Visible = True
                    eWorkBooks = Nothing

                    Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                Catch ex As Exception
                    ' Quits the Excel instance started above so a failed export leaves no running
                    ' copy, and restores the culture before the message is shown.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                    MsgBox(ex.Message)

                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub


    ''' <summary>
    ''' The numeric values are the month numbers that TbReport_Click compares and puts into the date
    ''' strings.
    ''' </summary>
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
    ''' Rebuilds the range for month or year mode, then refreshes the grid and the report in that
    ''' order.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        If rbMonth.Checked = True Then
            ' February always gets 29 whatever the year; April, June, September and November get
            ' 30; every other month gets 31. For example, June sets var_day to "30".
            If CType(ComboBox1.SelectedItem, Integer) = 2 Then
                var_day = "29"
            ElseIf CType(ComboBox1.SelectedItem, Integer) = 4 _
                OrElse CType(ComboBox1.SelectedItem, Integer) = 6 _
                OrElse CType(ComboBox1.SelectedItem, Integer) = 9 _
                OrElse CType(ComboBox1.SelectedItem, Integer) = 11 Then
                var_day = "30"
            Else
                var_day = "31"
            End If
            ' The month number is concatenated without padding, and the year comes from ComboBox2,
            ' as in year mode. For April this gives "01/4/" and "30/4/" followed by that year.
            from_date1 = "01/" & ComboBox1.SelectedItem & "/" & ComboBox2.Text
            to_date1 = var_day & "/" & ComboBox1.SelectedItem & "/" & ComboBox2.Text
        End If
        If rbYear.Checked = True Then
            ' Year mode always spans 1 January to 31 December of the year in ComboBox2.
            from_date1 = "01/01/" & ComboBox2.Text
            to_date1 = "31/12/" & ComboBox2.Text
        End If
        ' Day mode sets nothing here, so both calls read fdate and tdate as currently typed.
        Showdata()
        ShowReport()
    End Sub

    ''' <summary>
    ''' Shows Report_frm before closing this form. The held report is released by the Disposed
    ''' handler.
    ''' </summary>
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub
End Class
