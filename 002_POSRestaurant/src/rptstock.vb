' Shows a stock report: one query joins inventory with item details, categories and units, and its
' result feeds both a Crystal Reports viewer and a grid. Load and the Report button each run
' showReport and then showdata; both re-run the query and overwrite the shared dt. Export reads
' the grid, not dt, and copies it into an Excel template.
Imports POS_Restaurant.Manage
Public Class rptStock
    Dim ObjAcc As New ManageCon
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' ShownReport keeps the report now in the viewer, so it can be closed when a new one replaces
    ''' it and when the form is disposed.
    ''' </summary>
    Dim ShownReport As CrysStock
    Private Sub rptStock_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the value "Y" gives the history-database title. Any other value, including an empty
        ' one, gives the current-database title.
        If select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        crvStock.ShowPrintButton = False
        crvStock.DisplayGroupTree = False
        showReport()
        showdata()
    End Sub

    ''' <summary>
    ''' Clears the grid and adds one row per query row, copying six fields by name. Grid column
    ''' names must match the query's column names. An empty result leaves the grid empty, and export
    ''' then stops.
    ''' </summary>
    Private Sub showdata()
        dgvBuy.Rows.Clear()
        Dim sql As String = " SELECT  D.CatName,B.item_name,A.Real_Qty,Unit.smallunit,A.Amount,B.Pointlow  " & _
        " FROM (((Inventory A INNER JOIN item_detail  B ON A.item_id = B.item_id))  left  JOIN ItemCategory D ON B.CatID = D.CatID) left JOIN unit on A.UnitID = Unit.UnitID "
        dt = ObjAcc.GetReportTable(sql, "")
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvBuy.Rows.Add()
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("CatName").Value = dt.Rows(i).Item("CatName")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("item_name").Value = dt.Rows(i).Item("item_name")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("Real_Qty").Value = dt.Rows(i).Item("Real_Qty")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("smallunit").Value = dt.Rows(i).Item("smallunit")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("Amount").Value = dt.Rows(i).Item("Amount")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("Pointlow").Value = dt.Rows(i).Item("Pointlow")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds a new CrysStock and binds the query table to it the same way whether or not rows came
    ''' back. The previous report is closed only after the viewer points at the new one.
    ''' </summary>
    Private Sub showReport()
        Dim rptBarCode As New CrysStock
        Dim sql As String = " SELECT  D.CatName,B.item_name,A.Real_Qty,Unit.smallunit,A.Amount,B.Pointlow  " & _
        " FROM (((Inventory A INNER JOIN item_detail  B ON A.item_id = 	B.item_id))  left  JOIN ItemCategory D ON B.CatID = D.CatID) left JOIN unit on A.UnitID = Unit.UnitID "
        dt = ObjAcc.GetReportTable(sql, "")
        If dt.Rows.Count > 0 Then
            rptBarCode.SetDataSource(dt)
            crvStock.ReportSource = rptBarCode
        Else
            rptBarCode.SetDataSource(dt)
            crvStock.ReportSource = rptBarCode
        End If
        General.CloseReport(ShownReport)
        ShownReport = rptBarCode
    End Sub

    ''' <summary>
    ''' Rebuilds the report and the grid from a fresh query.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        showReport()
        showdata()
    End Sub

    ''' <summary>
    ''' Shows Report_frm before this form closes.
    ''' </summary>
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops without a message if the dialog is cancelled or the grid is empty. The template is
    ''' copied over the chosen file, replacing any existing file.
    ''' </summary>
    Private Sub TbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        Dim I As Integer
        Dim filename As String = ""
        SaveFileDialog1.Filter = "All Excel files|*.xls"
        SaveFileDialog1.Title = "Save an Excel file"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then

            filename = SaveFileDialog1.FileName
        End If
        If filename = "" Then
            Exit Sub
        End If
        If dgvBuy.Rows.Count = 0 Then
                Exit Sub
        End If
        Dim culture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' Excel is driven under en-US culture; the thread gets its culture back after the export
            ' or its failure.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            ObjExcel = New Excel.Application
            System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Template\StockReport.xls", filename, True)
            Dim ObjWorkBook As Excel.Workbook
            Dim ObjWorkSheet As Excel.Worksheet
            ObjWorkBook = ObjExcel.Workbooks.Open(filename)
            ObjWorkSheet = ObjExcel.Worksheets("Sheet1")
            For I = 0 To dgvBuy.Rows.Count - 1
                ObjWorkSheet.Range("A" & I + 4).Value = dgvBuy.Rows(I).Cells(0).Value
                ObjWorkSheet.Range("B" & I + 4).Value = dgvBuy.Rows(I).Cells(1).Value
                ObjWorkSheet.Range("C" & I + 4).Value = dgvBuy.Rows(I).Cells(2).Value
                ObjWorkSheet.Range("D" & I + 4).Value = dgvBuy.Rows(I).Cells(3).Value
                ObjWorkSheet.Range("E" & I + 4).Value = dgvBuy.Rows(I).Cells(4).Value
                ObjWorkSheet.Range("F" & I + 4).Value = dgvBuy.Rows(I).Cells(5).Value
            Next

            ObjWorkBook.Save()
            ' On success the saved workbook stays open in a visible Excel. QuitExcel is called
            ' only on the failure path.
            ObjExcel.Visible = True
            ObjWorkBook = Nothing
            Cursor.Current = Cursors.Default
            System.Threading.Thread.CurrentThread.CurrentCulture = culture
        Catch ex As Exception
            General.QuitExcel(ObjExcel)
            System.Threading.Thread.CurrentThread.CurrentCulture = culture
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
