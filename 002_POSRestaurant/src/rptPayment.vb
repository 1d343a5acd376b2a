' Shows the paid bills in a date range as a grid and as a Crystal report, and can export the grid
' to a copy of an Excel template. Both the grid and the report come from the same billctrl/empmast
' query, run separately against the date boxes. Load and the report button always call ShowData
' before showReport. The export reads only the grid, so it reflects the last refresh. The form
' keeps one live report in ShownReport and closes it when the report is replaced and when the form
' is disposed.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.IO
Public Class rptPayment
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim dt As New DataTable
    Dim dt2 As New DataTable
    ''' <summary>
    ''' Held as a field so the export's Catch block can still reach and quit the Excel instance it
    ''' started.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    Dim EngClass As New EngClass
    ''' <summary>
    ''' The report currently bound to crvPay. It is closed before being replaced and again on
    ''' Dispose, so at most one instance stays open.
    ''' </summary>
    Dim ShownReport As CrysPayment
    Private Sub rptPayment_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub
    Private Sub rptPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptPayment()
        End If

        ' Both bounds start at the current business date, so the first view covers that single
        ' day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        ShowData()
        showReport()
    End Sub
    Sub ShowData()
        ' Style 112 turns pos_date into yyyymmdd text, so the string comparison orders by calendar
        ' date as long as ChgDate returns the same shape. Only bills with the status literal in
        ' bilstatus are kept. detail joins a label for each payment column above zero, and a free
        ' bill (freebill = 'Y') gets a single label instead. Cash is reported net of change:
        ' received 500 with bilchng 120 gives 380. ID_Pay, Check1 and Transfer are constants.
        Dim sqlst As String = "Select convert(varchar(11),billctrl.pos_date,103) as bill_date,billid,'99999' as ID_Pay,biltotal, case when freebill <> 'Y' or freebill is null then (case when billcash_receive > 0 then 'เงินสด ' else ' '  end +case when billcredit_receive > 0 then 'บัตร '  else ' ' end + case when billvoucher_receive > 0 then 'คูปอง '  else ' ' end)+ (case when debt_amount > 0 then 'หนี้ ' else ' ' end ) + (case when deposit_amount > 0 then 'มัดจำ ' else ' ' end ) else 'บิลฟรี' end as detail, case when billcash_receive > 0 then (billcash_receive-bilchng) else 0 end billcash_receive,billcredit_receive,debt_amount As Debt,billvoucher_receive,0.00 As Check1, 0.00 As Transfer,deposit_amount As Pledge,Emp_Name,Terminal  FROM  billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID  where bilstatus in ('จ่าย') and  convert(varchar(8),pos_date,112)   >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' order by billid"
        dt = ObjAcc.GetReportTable(sqlst, "")
        ' Clearing first makes a refresh replace the rows rather than append to them; an empty
        ' result leaves an empty grid.
        dgvPay.Rows.Clear()

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvPay.Rows.Add()
                ' This is read after Add, so the count numbers the rows from 1 (first row 1, third
                ' row 3).
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("order").Value = dgvPay.Rows.Count
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("bill_date").Value = dt.Rows(i).Item("bill_date")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("billid").Value = dt.Rows(i).Item("billid")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("ID_Pay").Value = dt.Rows(i).Item("ID_Pay")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("biltotal").Value = dt.Rows(i).Item("biltotal")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("detail").Value = dt.Rows(i).Item("detail")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("billcash_receive").Value = dt.Rows(i).Item("billcash_receive")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("billcredit_receive").Value = dt.Rows(i).Item("billcredit_receive")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Debt").Value = dt.Rows(i).Item("Debt")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("billvoucher_receive").Value = dt.Rows(i).Item("billvoucher_receive")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Check1").Value = dt.Rows(i).Item("Check1")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Transfer").Value = dt.Rows(i).Item("Transfer")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Pledge").Value = dt.Rows(i).Item("Pledge")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Emp_Name").Value = dt.Rows(i).Item("Emp_Name")
                dgvPay.Rows(dgvPay.Rows.Count - 1).Cells("Terminal").Value = dt.Rows(i).Item("Terminal")
            Next
        End If
    End Sub
    Sub showReport()
        Dim rpt As New CrysPayment
        ' This matches the grid query plus ShopName from Shop_detail. Shop_detail has no join
        ' condition, so each bill row is paired with each Shop_detail row to carry the shop name
        ' into the report.
        Dim sqlst As String = "Select convert(varchar(11),billctrl.pos_date,103) as bill_date,billid,'99999' as ID_Pay,biltotal, case when freebill <> 'Y' or freebill is null then (case when billcash_receive > 0 then 'เงินสด ' else ' '  end +case when billcredit_receive > 0 then 'บัตร '  else ' ' end + case when billvoucher_receive > 0 then 'คูปอง '  else ' ' end)+ (case when debt_amount > 0 then 'หนี้ ' else ' ' end ) + (case when deposit_amount > 0 then 'มัดจำ ' else ' ' end ) else 'บิลฟรี' end as detail, case when billcash_receive > 0 then (billcash_receive-bilchng) else 0 end billcash_receive,billcredit_receive, debt_amount As Debt,billvoucher_receive, 0.00 As Check1, 0.00 As Transfer, deposit_amount As Pledge,Emp_Name,Terminal, ltrim(Shop_detail.ShopName) as ShopName  FROM  Shop_detail, billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID  where bilstatus in ('จ่าย') and  convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(8),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' order by billid"
        dt2 = ObjAcc.GetReportTable(sqlst, "")
        ' Both branches bind the table, so the viewer is reset even when no bills match.
        If dt2.Rows.Count > 0 Then
            rpt.SetDataSource(dt2)
            crvPay.ReportSource = rpt
        Else
            rpt.SetDataSource(dt2)
            crvPay.ReportSource = rpt
        End If
        ' The old report is closed only after the new one is bound, so the viewer never points at
        ' a closed report.
        General.CloseReport(ShownReport)
        ShownReport = rpt
    End Sub

    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        ShowData()
        showReport()
    End Sub

    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        ' Rows.Count reflects only the last ShowData, so the range must be refreshed before
        ' exporting.
        If dgvPay.Rows.Count > 0 Then
            Dim filename As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                filename = SaveFileDialog1.FileName

                ' Saved before the Try so either exit path can restore the thread's original
                ' culture.
                Dim oldCI As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel is driven under en-US. Both exit paths then restore the saved culture.
                    Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen file, overwriting it, so the data
                    ' lands in the template's layout rather than a blank workbook.
                    File.Copy(Application.StartupPath & "\Template\Payment_Report.xls", filename, True)

                    Dim excelworkbook As Excel.Workbook = ObjExcel.Workbooks.Open(filename)

                    Dim xlWorkSheet2 As Excel.Worksheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)

                    '-----  ข้อมูลในเมนูรายงาน  -----
                    For i As Integer = 0 To dgvPay.Rows.Count - 1
                        ' Data starts at sheet row 4 (grid row 0 goes to row 4). Cells are read by
                        ' position, so the mapping depends on the grid's column order. Grid cells
                        ' 5 and 4 go to D and E in that order, and cells 3, 11 and 12 are not
                        ' written.
                        xlWorkSheet2.Range("A" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(0).Value.ToString
                        xlWorkSheet2.Range("B" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(1).Value
                        xlWorkSheet2.Range("C" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(2).Value
                        xlWorkSheet2.Range("D" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(5).Value
                        xlWorkSheet2.Range("E" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(4).Value
                        xlWorkSheet2.Range("F" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(6).Value
                        xlWorkSheet2.Range("G" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(7).Value
                        xlWorkSheet2.Range("H" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(8).Value
                        xlWorkSheet2.Range("I" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(9).Value
                        xlWorkSheet2.Range("J" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(10).Value
                        xlWorkSheet2.Range("K" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(13).Value
                        xlWorkSheet2.Range("L" & (i + 4) & "").Value = dgvPay.Rows(i).Cells(14).Value
                    Next

                    'Save
                    excelworkbook.Save()
                    ' On success Excel is left running and visible with the saved workbook for the
                    ' user. Only the failure path quits it.
                    ObjExcel.Visible = True
                    excelworkbook = Nothing
                    Cursor.Current = Cursors.Default
                    Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try

            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
    End Sub


End Class
