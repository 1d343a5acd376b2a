' Shows an inventory report built from a SQL join of inventory, item and unit rows, and can export
' the same rows into an Excel template. Loading the form and the refresh button both run
' showReport, which fills the form-level dt and binds a new report to the viewer. The export
' button reads that same dt, so it writes whatever the last query returned. The report being shown
' is closed when it is replaced and again when the form is disposed.
Imports POS_Restaurant.Manage
Imports System.Threading
Imports System.Globalization
Public Class rptInventory_Report
    Dim ObjAcc As New ManageCon
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' Holds the report currently bound to the viewer so it can be closed later.
    ''' </summary>
    Dim ShownReport As CrysInventory
    Dim EngClass As New EngClass

    Private Sub rptInventory_Report_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptInventory_Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptInventory_Report()
        End If
        Call showReport()
    End Sub
    Private Sub showReport()
        Dim report As New CrysInventory

        ' The casts round quantities and costs to two decimals, and the inner joins leave out
        ' inventory rows with no matching item or unit.
        Dim strSQL As String = " SELECT item_detail.item_name, cast(Inventory.Real_Qty as dec(10,2)) as Real_Qty, cast(item_detail.Pointlow as dec(10,2)) as Pointlow, Unit.smallunit, cast(Inventory.AvgCost as dec(10,2)) as AvgCost, cast(Inventory.Amount as dec(10,2)) as Amount " & _
        " FROM (Inventory INNER JOIN item_detail ON Inventory.item_id = item_detail.item_id) INNER JOIN Unit ON Inventory.UnitID = Unit.UnitID "
        ' A Nothing result becomes an empty table, so the later Rows.Count checks always have a
        ' table to read.
        dt = If(ObjAcc.GetDataTable(strSQL, ""), New DataTable)

        ' An empty or failed result is still bound, so the viewer shows an empty report.
        If dt.Rows.Count > 0 Then
            report.SetDataSource(dt)
            Me.crvInventory.ReportSource = report
        Else
            report.SetDataSource(dt)
            Me.crvInventory.ReportSource = report
        End If
        ' The previous report is closed only after the new one is bound to the viewer, and then
        ' the new one is tracked.
        General.CloseReport(ShownReport)
        ShownReport = report
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
        ' After closing this form, Report_frm is shown.
        Report_frm.Show()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Export works only from rows the last showReport loaded; with none, a message box appears
        ' and nothing is written.
        If dt.Rows.Count > 0 Then
            Dim strFileName As String = ""
            Me.SaveFileDialog1.Filter = "All Excel files|*.xls"
            Me.SaveFileDialog1.Title = "Save an Excel file"
            If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Me.SaveFileDialog1.FileName <> "" Then
                strFileName = Me.SaveFileDialog1.FileName
                Dim sc As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel interop calls are made under en-US culture, and the saved culture is set
                    ' again on both the success and the error path.
                    Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                    ObjExcel = New Excel.ApplicationClass
                    ' The template is copied over the chosen path with overwrite on, so the
                    ' workbook opened and saved is the copy.
                    System.IO.File.Copy(Application.StartupPath & "\Template\" & "Inventory" & ".xls", strFileName, True)
                    Dim mWB As Excel.Workbook = ObjExcel.Workbooks.Open(strFileName)
                    Dim mWs As Excel.Worksheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)
                    ' Data starts at sheet row 6 with a running number in column A; for example,
                    ' index 0 goes to row 6 numbered 1, and index 4 to row 10 numbered 5.
                    For intRow As Integer = 0 To dt.Rows.Count - 1
                        mWs.Range("A" & (intRow + 6)).Value = intRow + 1
                        mWs.Range("B" & (intRow + 6)).Value = dt.Rows(intRow).Item("item_name")
                        mWs.Range("C" & (intRow + 6)).Value = dt.Rows(intRow).Item("Real_Qty")
                        mWs.Range("D" & (intRow + 6)).Value = dt.Rows(intRow).Item("Pointlow")
                        mWs.Range("E" & (intRow + 6)).Value = dt.Rows(intRow).Item("smallunit")
                        mWs.Range("F" & (intRow + 6)).Value = dt.Rows(intRow).Item("AvgCost")
                        mWs.Range("G" & (intRow + 6)).Value = dt.Rows(intRow).Item("Amount")
                    Next
                    mWB.Save()
                    ' On success Excel stays open and visible; only the error path calls
                    ' QuitExcel.
                    ObjExcel.Visible = True
                    mWB = Nothing
                    Cursor.Current = Cursors.Default
                    Thread.CurrentThread.CurrentCulture = sc
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    Thread.CurrentThread.CurrentCulture = sc
                    MsgBox(ex.Message)
                    Return
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Refresh runs the query again and swaps in a new report.
        Call showReport()
    End Sub
End Class
