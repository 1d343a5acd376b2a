' Analyses stock consumption over a date range. Button1 runs Prepare, which fills dgvAnalysis with
' the five items whose stock-cut adjustments add up to the largest quantity. It then runs
' showReport, which runs the same query again and binds the result to a CrysChart in the viewer.
' ShownReport holds whichever chart is current, so it can be closed when it is replaced and when
' the form is disposed. ToolStripButton1 copies an Excel template and writes the grid into it, so
' the grid must be filled first.
Imports POS_Restaurant.Manage
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Data.SqlClient
Public Class frmAnalysisofmaterials
    Dim EngClass As New EngClass
    Dim ObjAcc As New ManageCon
    Public from_date As String
    Public to_date As String
    Dim dt As New DataTable
    Dim objsql As New ManageCon
    ''' <summary>
    ''' Kept as a field so the Catch block can still reach the Excel instance and quit it after a
    ''' failure.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim ds As New DataSet
    Dim objgen As New General
    ''' <summary>
    ''' The chart currently in CrystalReportViewer1; it is closed when showReport replaces it or
    ''' when the form is disposed.
    ''' </summary>
    Dim ShownReport As CrysChart

    Private Sub frmAnalysisofmaterials_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub frmAnalysisofmaterials_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' For English, EngClass relabels the form; any other setting keeps the designer's text.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmAnalysisofmaterials()
        End If
        Me.TabControl1.SelectedTab = Me.TabPage1
        ' The designer's chart is the one shown first, so it is closed when showReport replaces it.
        ShownReport = Me.CrysChart1
    End Sub

    Private Sub Prepare()
        Dim i As Integer
        i = 0
        ' Clearing first keeps rows from an earlier date range from mixing with the new result.
        dgvAnalysis.Rows.Clear()
        ''Set Data -------
        Dim Sqlstr As String = " SELECT top 5 * from ( " & _
                 " SELECT  a.amount*(-1) as sum_amount, qty*(-1) as  sum_qty,A.item_id,case when Real_Qty > 0 then((qty*(-1))*100)/Real_Qty else 100 end as sum_qty_percent , item_detail.item_name " & _
                 " FROM  ((SELECT Sum(AdjustItem.Amount) AS amount, Sum(AdjustItem.Real_Qty) AS  qty, AdjustItem.item_id  FROM AdjustItem WHERE AdjustItem.Remark Like '%ตัด stock%' and  convert(varchar(30),pos_date,112)   >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and  convert(varchar(30),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' GROUP BY AdjustItem.item_id )  AS A   INNER JOIN Inventory ON A.item_id = Inventory.item_id ) Left JOIN item_detail ON A.item_id = item_detail.item_id ) AS B order by sum_qty desc "

        dt = ObjAcc.GetDataTable(Sqlstr, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For j As Integer = 0 To dt.Rows.Count - 1
                    dgvAnalysis.Rows.Add()
                    ' After Add, the row count equals the new row's position, giving a 1-based
                    ' rank.
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("order").Value = dgvAnalysis.Rows.Count
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("item_id").Value = dt.Rows(j).Item("item_id")
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("item_name").Value = dt.Rows(j).Item("item_name")
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("sum_qty").Value = dt.Rows(j).Item("sum_qty")
                    ' Formats the percent to two decimals with at least two integer digits, so 7.5
                    ' becomes "07.50".
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("sum_qty_percent").Value = Format(CDbl(dt.Rows(j).Item("sum_qty_percent")), "00.00")
                    dgvAnalysis.Rows(dgvAnalysis.Rows.Count - 1).Cells("sum_amount").Value = dt.Rows(j).Item("sum_amount")
                Next
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton5.Click
        ' Shows the report menu form and closes this one.
        Report_frm.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Call Prepare()
        Call showReport()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton1.Click

        If dgvAnalysis.Rows.Count > 0 Then

            Dim stpath As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then
                Exit Sub
            Else

                stpath = SaveFileDialog1.FileName
                Dim oldCI As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel Interop calls run under en-US, and both exit paths set the saved
                    ' culture back.
                    Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                    ObjExcel = New Excel.ApplicationClass

                    ' Overwrites any existing file at the chosen path with the template, then
                    ' fills that copy.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Analysisofmaterials.xls", stpath, True)

                    Dim ObjWorkbook As Excel.Workbook = ObjExcel.Workbooks.Open(stpath)

                    Dim objWorksheet As Excel.Worksheet = ObjWorkbook.Worksheets("Sheet1")

                    For i As Integer = 0 To dgvAnalysis.Rows.Count - 1

                        ' Writing starts at row 2, so the template keeps row 1. Cells are read by
                        ' position, so this depends on the grid's column order.
                        objWorksheet.Range("A" & (i + 2)).Value = dgvAnalysis.Rows(i).Cells(0).Value

                        objWorksheet.Range("B" & (i + 2)).Value = dgvAnalysis.Rows(i).Cells(1).Value
                        objWorksheet.Range("C" & (i + 2)).Value = dgvAnalysis.Rows(i).Cells(2).Value
                        objWorksheet.Range("D" & (i + 2)).Value = dgvAnalysis.Rows(i).Cells(3).Value
                        ' The grid holds the percent as already formatted text; it is parsed back
                        ' under en-US and formatted again.
                        objWorksheet.Range("E" & (i + 2)).Value = Format(CDbl(dgvAnalysis.Rows(i).Cells(4).Value), "00.00")
                        objWorksheet.Range("F" & (i + 2)).Value = dgvAnalysis.Rows(i).Cells(5).Value
                    Next
                    ObjWorkbook.Save()
                    ' On success Excel is left open and visible for the user, not quit.
                    ObjExcel.Visible = True
                    ObjWorkbook = Nothing
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Thread.CurrentThread.CurrentCulture = oldCI
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    Thread.CurrentThread.CurrentCulture = oldCI
                    MsgBox(ex.Message)
                End Try
            End If

        Else
            ' Shows a notice and exports nothing when the grid has no rows.
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มวิเคราะห์ข้อมูลก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub showReport()
        Dim rpt As New CrysChart
        Dim dt As New DataTable
        Dim Sqlstr As String = " SELECT top 5 * from ( " & _
                               " SELECT  a.amount*(-1) as sum_amount, qty*(-1) as  sum_qty,A.item_id,case when Real_Qty > 0 then((qty*(-1))*100)/Real_Qty else 100 end as sum_qty_percent , item_detail.item_name " & _
                               " FROM  ((SELECT Sum(AdjustItem.Amount) AS amount, Sum(AdjustItem.Real_Qty) AS  qty, AdjustItem.item_id  FROM AdjustItem WHERE AdjustItem.Remark Like '%ตัด stock%' and  convert(varchar(30),pos_date,112)   >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and  convert(varchar(30),pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' GROUP BY AdjustItem.item_id )  AS A   INNER JOIN Inventory ON A.item_id = Inventory.item_id ) Left JOIN item_detail ON A.item_id = item_detail.item_id ) AS B order by sum_qty desc"

        ' A null result becomes an empty table, so the Rows.Count check below is valid.
        dt = If(ObjAcc.GetDataTable(Sqlstr, ""), New DataTable)

        If dt.Rows.Count > 0 Then
            rpt.SetDataSource(dt)

            Me.CrystalReportViewer1.ReportSource = rpt
        Else
            ' An empty table is still bound, so the viewer shows an empty chart and not the
            ' previous result.
            rpt.SetDataSource(dt)
            Me.CrystalReportViewer1.ReportSource = rpt
        End If
        ' The old chart is closed only after the viewer points at the new one, and ShownReport
        ' then tracks the new chart for the Disposed handler.
        General.CloseReport(ShownReport)
        ShownReport = rpt

    End Sub

    Private Sub Button3_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
