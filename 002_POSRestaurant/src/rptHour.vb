' Shows one business day's sales broken down by hour, as a grid and as two report viewers (a full
' layout and a paper layout), and can export the grid into a copy of an Excel template. On load
' and from either view button, showdata and then showReport run the same hourly query for the date
' in dtpHour. showdata fills dgvHour, and showReport binds the result to new report objects and
' releases the ones shown before. The dt field holds whichever query ran last. Export reads the
' grid rather than dt, so it reflects the last showdata call.
Imports System.IO
Imports System.Globalization
Imports System.Threading

Public Class rptHour
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    ''' <summary>
    ''' Keep the reports currently bound to the viewers, so they can be closed when showReport
    ''' replaces them or when the form is disposed.
    ''' </summary>
    Dim ShownReport As CrysHour
    Dim ShownReport_Paper As CrysHour_Paper
    Dim EngClass As New EngClass


    ''' <summary>
    ''' Releases the two reports still shown when the form goes away; showReport only closes earlier
    ''' ones at the moment it replaces them.
    ''' </summary>
    Private Sub rptHour_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
        General.CloseReport(ShownReport_Paper)
    End Sub

    Private Sub rptHour_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English labels are applied only when the language setting is exactly "English";
        ' otherwise the form keeps the Thai texts set in code and designer.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptHour()
        End If
        ' The date must be set before the queries run, because both queries read dtpHour.Text.
        dtpHour.Text = pos_date

        ' The caption depends only on whether select_database_history is "Y"; any other value
        ' gives the current-database caption.
        If select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        ' Disable toolbars on Report Designer 
        crvHour.ShowPrintButton = False
        crvHour.DisplayGroupTree = False

        ' This label text doubles as state: LinkLabel1_LinkClicked compares against it to decide
        ' whether to collapse or restore Panel1. The paper-layout viewer is the one shown first.
        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        crvHour.Visible = False
        crvHour_Paper.Visible = True

        ' showdata runs before showReport, so the grid and the reports come from the same date
        ' value.
        Call showdata()
        Call showReport()

    End Sub

    Private Sub showdata()

        ' Cleared first so a refresh replaces the previous rows instead of appending to them.
        dgvHour.Rows.Clear()

        ' The inner query groups paid bills of the selected pos_date by the hour of bilcdate and
        ' maps hour 0 to 24, so a bill at 00:15 counts under 24 and one at 13:40 under 13. The
        ' left join keeps every tbl_hr row, and hours without bills get null sums. Cash subtracts
        ' change only when cash was received: 500 received with 120 change gives 380, and a bill
        ' with 0 received adds 0. Style 112 yields yyyymmdd, so the filter matches only if
        ' ChgDate(..., 2) returns that same 8-character form.
        Dim sql As String = "SELECT number as H" & _
                            " ,SumOfbilbeforetotal" & _
                            " ,cash_get" & _
                            ",credit_get" & _
                            ",  voucher " & _
                            ",discount_cash, discount_percent, discount_member" & _
                            ",sales" & _
                            ",debt_amount, deposit_amount" & _
                            " FROM tbl_hr" & _
                            " left JOIN " & _
                            "    (SELECT case when DATEPART(hh,bilcdate) = 0 then 24 else DATEPART(hh,bilcdate) end  AS H1" & _
                            ",Sum(biltotal) as sales" & _
                            ",    Sum(case when billcash_receive = 0 then 0 else billcash_receive -bilchng end) as cash_get " & _
                            " , Sum(billcredit_receive) as credit_get " & _
                            ",Sum(billvoucher_receive) as voucher " & _
                            " , Sum(bildiscountc) AS discount_cash" & _
                            " , sum(bildiscountp_amount) as discount_percent " & _
                            ", sum(bildiscountpm_amount) AS discount_member " & _
                            " , Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal " & _
                            " , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                            " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                            "   FROM billctrl " & _
                            " WHERE convert(varchar(8),pos_date,112) " & _
                             " = '" & objgen.ChgDate(dtpHour.Text, 2) & "'" & _
                            "   and bilstatus = 'จ่าย'" & _
                             " GROUP BY  DATEPART(hh,bilcdate) ) A" & _
                             "  ON tbl_hr.number = A.H1 "

        dt = ObjAcc.GetReportTable(sql, "")


        ' An empty table leaves the grid empty, and the export then shows its no-data message.
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                ' Cells are copied by name, so each grid column name must equal the matching query
                ' alias.
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvHour.Rows.Add()
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("H").Value() = dt.Rows(i)("H")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("SumOfbilbeforetotal").Value() = dt.Rows(i)("SumOfbilbeforetotal")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("cash_get").Value() = dt.Rows(i)("cash_get")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("credit_get").Value() = dt.Rows(i)("credit_get")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("voucher").Value() = dt.Rows(i)("voucher")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("discount_cash").Value() = dt.Rows(i)("discount_cash")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("discount_percent").Value() = dt.Rows(i)("discount_percent")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("discount_member").Value() = dt.Rows(i)("discount_member")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("sales").Value() = dt.Rows(i)("sales")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("debt_amount").Value() = dt.Rows(i)("debt_amount")
                    dgvHour.Rows(dgvHour.Rows.Count - 1).Cells("deposit_amount").Value() = dt.Rows(i)("deposit_amount")
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' Builds fresh report objects from a rerun of the same hourly query and hands them to both
    ''' viewers.
    ''' </summary>
    Private Sub showReport()

        Dim crRpt As New CrysHour
        Dim crRpt_Paper As New CrysHour_Paper

        Dim sql As String = "SELECT number as H" & _
                            " ,SumOfbilbeforetotal" & _
                            " ,cash_get" & _
                            ",credit_get" & _
                            ",  voucher " & _
                            ",discount_cash, discount_percent, discount_member" & _
                            ",sales" & _
                            ",debt_amount, deposit_amount " & _
                            " FROM tbl_hr" & _
                            " left JOIN " & _
                            "    (SELECT case when DATEPART(hh,bilcdate) = 0 then 24 else DATEPART(hh,bilcdate) end  AS H1" & _
                            ",Sum(biltotal) as sales" & _
                            ",    Sum(case when billcash_receive = 0 then 0 else billcash_receive -bilchng end) as cash_get " & _
                            " , Sum(billcredit_receive) as credit_get " & _
                            ",Sum(billvoucher_receive) as voucher " & _
                            " , Sum(bildiscountc) AS discount_cash" & _
                            " , sum(bildiscountp_amount) as discount_percent " & _
                            ", sum(bildiscountpm_amount) AS discount_member " & _
                            " , Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal " & _
                            " , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                            " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                            "   FROM billctrl " & _
                            " WHERE convert(varchar(8),pos_date,112) " & _
                             " = '" & objgen.ChgDate(dtpHour.Text, 2) & "'" & _
                            "   and bilstatus = 'จ่าย'" & _
                             " GROUP BY  DATEPART(hh,bilcdate) ) A" & _
                             "  ON tbl_hr.number = A.H1 "

        dt = ObjAcc.GetReportTable(sql, "")

        ' Both branches bind the table the same way; the only difference is the no-data message.
        ' Because of the left join, the row count equals the number of tbl_hr rows rather than the
        ' number of hours with sales.
        If dt.Rows.Count > 0 Then
            crRpt.SetDataSource(dt)
            crvHour.ReportSource = crRpt
            crRpt_Paper.SetDataSource(dt)
            crvHour_Paper.ReportSource = crRpt_Paper

        Else
            crRpt.SetDataSource(dt)
            crvHour.ReportSource = crRpt

            crRpt_Paper.SetDataSource(dt)
            crvHour_Paper.ReportSource = crRpt_Paper

            MessageBox.Show("ไม่พบข้อมูล")

        End If
        ' The old reports are closed before the references are overwritten; assigning first would
        ' lose the only handle to them.
        General.CloseReport(ShownReport)
        General.CloseReport(ShownReport_Paper)
        ShownReport = crRpt
        ShownReport_Paper = crRpt_Paper
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the grid into a copy of the bundled SalesToHour.xls template at the path the user
    ''' chose.
    ''' </summary>
    Private Sub TbExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbExport.Click
        Dim filename As String
        Dim i As Integer

        If dgvHour.Rows.Count > 0 Then
            filename = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' Cancelling the dialog, or an empty file name, leaves without touching Excel or the
            ' file system.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                filename = SaveFileDialog1.FileName

                ' The thread culture is saved here so both the success path and the Catch can
                ' restore it.
                Dim objThreadCurrent As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel is driven under en-US so interop calls and values are not interpreted
                    ' with the Thai culture. Both the success and the error path put the saved
                    ' culture back.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass

                    ' The template is copied over the chosen file (overwrite allowed), so the
                    ' template itself is never edited, and an existing file at that path is
                    ' replaced.
                    System.IO.File.Copy(Application.StartupPath & "\Template\SalesToHour.xls", filename, True)

                    Dim ObjBook As Excel.Workbook = ObjExcel.Workbooks.Open(filename)
                    ' Worksheets on the application resolves against the active workbook, which is
                    ' the one just opened.
                    Dim ObjSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")

                    ' Grid row i goes to sheet row i + 4, so row 0 lands in row 4 and rows 1 to 3
                    ' keep the template's content. Cell indexes 0 to 10 map to columns A to K, so
                    ' the grid's column order must match the template's.
                    For i = 0 To dgvHour.Rows.Count - 1
                        ObjSheet.Range("A" & i + 4).Value = dgvHour.Rows(i).Cells(0).Value
                        ObjSheet.Range("B" & i + 4).Value = dgvHour.Rows(i).Cells(1).Value
                        ObjSheet.Range("C" & i + 4).Value = dgvHour.Rows(i).Cells(2).Value
                        ObjSheet.Range("D" & i + 4).Value = dgvHour.Rows(i).Cells(3).Value
                        ObjSheet.Range("E" & i + 4).Value = dgvHour.Rows(i).Cells(4).Value
                        ObjSheet.Range("F" & i + 4).Value = dgvHour.Rows(i).Cells(5).Value
                        ObjSheet.Range("G" & i + 4).Value = dgvHour.Rows(i).Cells(6).Value
                        ObjSheet.Range("H" & i + 4).Value = dgvHour.Rows(i).Cells(7).Value
                        ObjSheet.Range("I" & i + 4).Value = dgvHour.Rows(i).Cells(8).Value
                        ObjSheet.Range("J" & i + 4).Value = dgvHour.Rows(i).Cells(9).Value
                        ObjSheet.Range("K" & i + 4).Value = dgvHour.Rows(i).Cells(10).Value
                    Next

                    ObjBook.Save()
                    ' After a successful save, the Excel instance stays open and visible for the
                    ' user, and only the workbook reference is dropped.
                    ObjExcel.Visible = True
                    ObjBook = Nothing
                    Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = objThreadCurrent

                Catch ex As Exception
                    ' On any failure (copy, open, write or save), the Excel instance created for
                    ' this export is shut down before the error is shown.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = objThreadCurrent
                    MsgBox(ex.Message)
                End Try

            End If

        Else
            ' Reached when the grid has no rows at all.
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Switches to the full-layout viewer and reloads both grid and reports for the date currently
    ''' in dtpHour.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        crvHour.Visible = True
        crvHour_Paper.Visible = False

        showdata()
        showReport()
    End Sub

    ''' <summary>
    ''' Toggles between showing the report area alone and the split view, using the link's own text
    ''' to tell which state is active.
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

    ''' <summary>
    ''' Switches back to the paper-layout viewer and reloads in the same order as on load.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        crvHour.Visible = False
        crvHour_Paper.Visible = True

        showdata()
        showReport()
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
