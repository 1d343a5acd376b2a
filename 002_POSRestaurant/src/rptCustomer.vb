' Counts customers per day over a chosen date range, showing the totals in a grid and in a Crystal
' Reports viewer and exporting the grid to an Excel workbook. On load both dates default to
' pos_date, then Showdata fills the grid and ShowReport binds a new report; the refresh button
' reruns both in that order. Both methods run the same query on tbCustNum, skipping rows whose
' status is 'Open'. ShownReport holds the report currently bound, so it can be closed when
' replaced or when the form is disposed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Public Class rptCustomer
    Dim ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    Dim ds As New DataSet
    Dim dt2 As New DataTable
    Dim ShownReport As CrysCustomer
    Dim EngClass As New EngClass

    Private Sub rptCustomer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Closes whichever report ShowReport bound last.
        General.CloseReport(ShownReport)
    End Sub
    Private Sub rptCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptCustomer()
        End If
        fdate.Text = pos_date
        tdate.Text = pos_date
        Call Showdata()
        Call ShowReport()
    End Sub
    Private Sub Showdata()
        Dim sqls As String
        dgvCustomer.Rows.Clear()

        ' Style 112 turns each date into yyyymmdd text, so the range test is a string comparison
        ' that includes both ends. Rows are then summed per day, keyed by the style 103 dd/mm/yyyy
        ' text.
        sqls = "SELECT convert(varchar(10),tbCustNum.pos_date,103)  as CreateDate1, sum(tbCustNum.numberofcust) as numberofcust1  FROM tbCustNum  where status <> 'Open' " & _
            " and convert(varchar(30),tbCustNum.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
            " and   convert(varchar(30),tbCustNum.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
            " group by convert(varchar(10),tbCustNum.pos_date,103)  "

        ' If GetDataTable returns Nothing, the grid is left empty after the clear above.
        dt = ObjAcc.GetDataTable(sqls, "")
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvCustomer.Rows.Add()
                    ' The row just added is always the last one, so its index is Count - 1.
                    dgvCustomer.Rows(dgvCustomer.Rows.Count - 1).Cells("CreateDate").Value = dt.Rows(i).Item("CreateDate1")
                    dgvCustomer.Rows(dgvCustomer.Rows.Count - 1).Cells("numberofcust").Value = dt.Rows(i).Item("numberofcust1")

                Next

            End If
        End If

    End Sub
    Private Sub ShowReport()
        Dim rpt As New CrysCustomer
        Dim sqls As String
        sqls = "SELECT convert(varchar(10),tbCustNum.pos_date,103)  as CreateDate1, sum(tbCustNum.numberofcust) as numberofcust1  FROM tbCustNum  where status <> 'Open'  " & _
            "  and convert(varchar(30),tbCustNum.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
            " and   convert(varchar(30),tbCustNum.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
            " group by convert(varchar(10),tbCustNum.pos_date,103)  "

        ' A Nothing result becomes an empty table, so the viewer still gets a report with no rows.
        ' Both branches below bind the same way.
        dt2 = If(ObjAcc.GetDataTable(sqls, ""), New DataTable)
        If dt2.Rows.Count > 0 Then
            rpt.SetDataSource(dt2)
            crvCustomer.ReportSource = rpt
        Else
            rpt.SetDataSource(dt2)
            crvCustomer.ReportSource = rpt
        End If
        ' The old report is closed only after the viewer points at the new one.
        General.CloseReport(ShownReport)
        ShownReport = rpt
    End Sub
    Private Sub tbExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbExport.Click
        Dim str_file As String = ""
        SaveFileDialog1.Filter = "All Excel files|*.xls"
        SaveFileDialog1.Title = "Save an Excel file"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
            str_file = SaveFileDialog1.FileName
        End If
        ' Nothing is exported when the grid is empty or the dialog was cancelled.
        If dgvCustomer.Rows.Count = 0 OrElse str_file = "" Then Exit Sub
        Dim oCurCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' Excel is driven under en-US culture, then set back to oCurCulture once the workbook
            ' is saved or the export fails.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            ObjExcel = New Excel.Application
            ' The template is copied over the chosen file, overwriting any file already there, and
            ' the copy is then filled in.
            System.IO.File.Copy(Application.StartupPath & "\Template\Num_Customer.xls", str_file, True)
            Dim Workbook As Excel.Workbook = ObjExcel.Workbooks.Open(str_file)
            Dim WorkSheet As Excel.Worksheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)

            For i As Integer = 0 To dgvCustomer.Rows.Count - 1
                ' Grid row i goes to sheet row i + 4. For example, the first row fills A4 and B4,
                ' which keeps the template's top three rows.
                WorkSheet.Range("A" & CStr(i + 4)).Value = dgvCustomer.Rows(i).Cells(0).Value
                WorkSheet.Range("B" & CStr(i + 4)).Value = dgvCustomer.Rows(i).Cells(1).Value

            Next
            Workbook.Save()
            ' On success Excel is left open and visible for the user rather than quit. Only the
            ' failure path below quits it.
            ObjExcel.Visible = True
            Workbook = Nothing
            Cursor.Current = Cursors.Default

            System.Threading.Thread.CurrentThread.CurrentCulture = oCurCulture

        Catch ex As Exception
            General.QuitExcel(ObjExcel)
            System.Threading.Thread.CurrentThread.CurrentCulture = oCurCulture
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        ' The report menu form is shown again before this form closes.
        Report_frm.Show()
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reruns both queries with whatever dates are now in fdate and tdate.
        Call Showdata()
        Call ShowReport()
    End Sub
End Class
