''' <summary>
''' Builds a one-day sales summary from paid, non-free bills in billctrl for the current POS date.
''' It shows the same totals in a grid and in a Crystal report viewer, and can export the grid to an
''' Excel template. Showdata and ShowReport each run the same aggregate query and overwrite the
''' shared dt field; Load and the report button call them in that order. ShownReport holds the
''' report currently shown so that it is closed when it is replaced and when the form is disposed.
''' ObjExcel is kept as a field so the export's error path can quit the Excel instance it started.
''' </summary>
Public Class rptSales_currenttimex
    Dim ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    Dim ShownReport As CrystalSale_currenttime
    Dim objgen As New General
    Dim EngClass As New EngClass


    Private Sub rptSales_currenttimex_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the last report that ShowReport assigned. It does nothing more if ShowReport
        ' never ran.
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptSales_currenttime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language switch runs before the title is set, so the database-source title below
        ' always replaces whatever the title was before.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptSales_currenttimex()
        End If
        If select_database_history = "Y" Then
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        Call Showdata()
        Call ShowReport()
    End Sub
    Private Sub Showdata()
        dgvBill.Rows.Clear()

        ' The query has aggregates and no GROUP BY, so it returns one row whenever it succeeds,
        ' even when no bill matches; the sums are then NULL. Each bill's total is
        ' bilbeforetotal+SV_value+Vat_Value, for example 100+10+7.70 = 117.70. A bill with any of
        ' these NULL adds nothing. For cash, a bill paid 500 with 120 change adds 380, and a bill
        ' with billcash_receive 0 adds 0 whatever its bilchng. The date is compared as text
        ' against style 112 (yyyymmdd), so ChgDate's result must have that form.
        Dim sql As String = "SELECT Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal   ," & _
                            " Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get  ," & _
                            " cast(Sum(billcredit_receive) as dec(10,2)) as credit_get ,cast(Sum(billvoucher_receive) as dec(10,2)) as voucher  ," & _
                            " cast(Sum(bildiscountc) as dec(10,2)) AS discount_cash  ," & _
                            " cast(Sum(debt_amount) as dec(10,2)) AS debt_amount  ," & _
                            " cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount  ," & _
                            " sum(bildiscountp_amount)  AS discount_percent  ," & _
                            " sum(bildiscountpm_amount) as discount_member  ," & _
                            " Sum(biltotal) as get_get   " & _
                            "FROM billctrl  " & _
                            "WHERE bilstatus= 'จ่าย'and ( freebill <> 'Y' or freebill is null)  " & _
                            "and  convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(ShareValue.pos_date, 2) & "'"


        dt = ObjAcc.GetReportTable(sql, "")

        ' Leaves the grid empty when no rows come back, so the export reports no data.
        If dt.Rows.Count > 0 Then
            ' Cells are filled by column name here, but the export reads them by position, so the
            ' grid's column order fixes which sheet column gets each total.
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvBill.Rows.Add()
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("SumOfbilbeforetotal").Value = dt.Rows(i)("SumOfbilbeforetotal")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("cash_get").Value = dt.Rows(i)("cash_get")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("credit_get").Value = dt.Rows(i)("credit_get")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("voucher").Value = dt.Rows(i)("voucher")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_cash").Value = dt.Rows(i)("discount_cash")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_amount").Value = dt.Rows(i)("debt_amount")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt.Rows(i)("deposit_amount")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_percent").Value = dt.Rows(i)("discount_percent")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_member").Value = dt.Rows(i)("discount_member")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("get_get").Value = dt.Rows(i)("get_get")

            Next
        End If
    End Sub
    Private Sub ShowReport()

        ' A new report object is built on every call, so a refresh never rebinds the report that
        ' is on screen.
        Dim fo As New CrystalSale_currenttime

        Dim sql As String = "SELECT Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal   ," & _
                           " Sum(case when billcash_receive = 0 then 0 else billcash_receive -bilchng end) as cash_get  ," & _
                           " cast(Sum(billcredit_receive) as dec(10,2)) as credit_get ,cast(Sum(billvoucher_receive) as dec(10,2)) as voucher  ," & _
                           " cast(Sum(bildiscountc) as dec(10,2)) AS discount_cash  ," & _
                           " cast(Sum(debt_amount) as dec(10,2)) AS debt_amount  ," & _
                           " cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount  ," & _
                           " sum(bildiscountp_amount)  AS discount_percent  ," & _
                           " sum(bildiscountpm_amount) as discount_member  ," & _
                           " Sum(biltotal) as get_get   " & _
                           "FROM billctrl  " & _
                           "WHERE bilstatus= 'จ่าย'and ( freebill <> 'Y' or freebill is null)  " & _
                           "and  convert(varchar(8),billctrl.pos_date,112) = '" & objgen.ChgDate(ShareValue.pos_date, 2) & "'"
        dt = ObjAcc.GetReportTable(sql, "")

        ' The table is bound even when empty or failed, so the viewer always shows the latest
        ' query result.
        If dt.Rows.Count > 0 Then
            fo.SetDataSource(dt)
            Me.crvSales.ReportSource = fo
        Else
            fo.SetDataSource(dt)
            Me.crvSales.ReportSource = fo
        End If
        ' The new report is bound to the viewer before the old one is closed, so the viewer is
        ' never left holding a closed report.
        General.CloseReport(ShownReport)
        ShownReport = fo
    End Sub

    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        ' The export reads only the grid, so it writes what the last Showdata loaded, not a fresh
        ' query.
        If dgvBill.Rows.Count > 0 Then
            Dim filename As String = ""

            SaveFileDialog1.Filter = "All Excel files|*.xls"

            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                filename = SaveFileDialog1.FileName
                Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try

                    ' Excel automation runs under en-US. Both the success and failure paths then
                    ' set currentCulture back.
                    Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    Dim ObjBooks As Excel.Workbook
                    Dim myWorksheet As Excel.Worksheet
                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen path with overwrite on, so any file
                    ' already at that path is replaced before Excel opens it.
                    IO.File.Copy(Application.StartupPath & "\Template\" & "Sales_CurrentTime.xls", filename, True)

                    ObjBooks = ObjExcel.Workbooks.Open(filename)
                    myWorksheet = ObjExcel.Worksheets.Item("Sheet1")

                    ' Grid row i goes to sheet row i+4: the first row lands on row 4, below the
                    ' template's top rows, and columns A to J take grid cells 0 to 9.
                    For i = 0 To dgvBill.Rows.Count - 1
                        myWorksheet.Range("A" & i + 4).Value = dgvBill.Rows(i).Cells(0).Value
                        myWorksheet.Range("B" & i + 4).Value = dgvBill.Rows(i).Cells(1).Value
                        myWorksheet.Range("C" & i + 4).Value = dgvBill.Rows(i).Cells(2).Value
                        myWorksheet.Range("D" & i + 4).Value = dgvBill.Rows(i).Cells(3).Value
                        myWorksheet.Range("E" & i + 4).Value = dgvBill.Rows(i).Cells(4).Value
                        myWorksheet.Range("F" & i + 4).Value = dgvBill.Rows(i).Cells(5).Value
                        myWorksheet.Range("G" & i + 4).Value = dgvBill.Rows(i).Cells(6).Value
                        myWorksheet.Range("H" & i + 4).Value = dgvBill.Rows(i).Cells(7).Value
                        myWorksheet.Range("I" & i + 4).Value = dgvBill.Rows(i).Cells(8).Value
                        myWorksheet.Range("J" & i + 4).Value = dgvBill.Rows(i).Cells(9).Value
                    Next
                    ObjBooks.Save()
                    ' Excel stays open and visible with the saved workbook so the user can see it.
                    ' Clearing ObjBooks below only drops this reference to the workbook.
                    ObjExcel.Visible = True

                    ObjBooks = Nothing

                    Cursor.Current = Cursors.Default
                    Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                Catch ex As Exception
                    ' Only the failure path quits the Excel instance. On success that instance
                    ' stays open with the user.
                    General.QuitExcel(ObjExcel)
                    Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                    MsgBox(ex.Message)

                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        ' This reruns both queries, so a change to the shared POS date shows up in the grid and
        ' the viewer.
        Call Showdata()
        Call ShowReport()
    End Sub
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        ' Report_frm is shown before this form closes, and closing this form then triggers the
        ' Disposed handler that releases the report.
        Report_frm.Show()
        Me.Close()
    End Sub
End Class
