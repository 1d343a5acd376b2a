' Shows purchase-type accounting rows for a date range in two forms: a Crystal report (crvBuy) and
' a grid (dgvBuy), and can export the grid to an Excel workbook built from a template. On load and
' on each report click, showReport runs first and then showdata. Each runs its own copy of the
' same query, reading the date boxes fdate and tdate. The export reads only the grid, so it writes
' whatever showdata last loaded.
Imports POS_Restaurant.Manage
Imports System.Globalization

Public Class rptBuyAccount
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Both showReport and showdata assign the query result here, so after a refresh it holds
    ''' showdata's table.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Set only inside the export, where the failure path hands it to General.QuitExcel.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    ''' <summary>
    ''' The report currently bound to crvBuy, kept so it can be passed to General.CloseReport when
    ''' replaced or when the form is disposed.
    ''' </summary>
    Dim ShownReport As CrysBuyAccount
    Dim EngClass As New EngClass
    Private Sub rptBuyAccount_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptBuyAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptBuyAccount()
        End If
        ' Both bounds start at pos_date, so the first load covers a single day.
        fdate.Text = pos_date
        tdate.Text = pos_date
        ' The window title tells the user which database the report uses, based on the
        ' select_database_history flag.
        If select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        crvBuy.ShowPrintButton = False
        crvBuy.DisplayGroupTree = False
        LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"

        ' The date boxes must be filled before these calls, since both build their SQL from them.
        showReport()
        showdata()
    End Sub

    Private Sub showdata()

        ' Clearing first keeps repeated refreshes from appending duplicate rows.
        dgvBuy.Rows.Clear()
        Dim sql As String

        ' Style 103 plus 108 formats CreateDate as text in the form dd/mm/yyyy hh:mi:ss. Style 112
        ' gives pos_date as yyyymmdd, which the query compares as a string with the ChgDate
        ' output, both bounds inclusive.
        sql = " SELECT  CONVERT(VARCHAR(10),Accounting.CreateDate,103) +' '+ convert(varchar(8),Accounting.CreateDate,108) as CreateDate, Accounting.ItemName, Accounting.Quanlity, Accounting.Amount, Unit.UnitName, Accounting.CreateUser " & _
              " FROM Accounting left JOIN Unit ON Accounting.UnitID = Unit.UnitID  WHERE Accounting.Acc_type = 'P' AND Accounting.Status not in ('C','D') AND convert(varchar(30),Accounting.pos_date,112)  >= '" & _
              objgen.ChgDate(fdate.Text, 2) & "' AND convert(varchar(30),Accounting.pos_date,112)   <= '" & objgen.ChgDate(tdate.Text, 2) & "'"
        dt = ObjAcc.GetReportTable(sql, "")

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvBuy.Rows.Add()
                ' Cells are filled by name from the last added row, so the query aliases must
                ' match the grid column names.
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("CreateDate").Value = dt.Rows(i).Item("CreateDate")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("ItemName").Value = dt.Rows(i).Item("ItemName")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("Quanlity").Value = dt.Rows(i).Item("Quanlity")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("Amount").Value = dt.Rows(i).Item("Amount")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("UnitName").Value = dt.Rows(i).Item("UnitName")
                dgvBuy.Rows(dgvBuy.Rows.Count - 1).Cells("CreateUser").Value = dt.Rows(i).Item("CreateUser")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh CrysBuyAccount on every call. It binds dt to the report even when the range
    ''' is empty, so the viewer then shows an empty report instead of the old one.
    ''' </summary>
    Private Sub showReport()
        Dim objrpt As New CrysBuyAccount
        Dim sql As String

        sql = " SELECT CONVERT(VARCHAR(10),Accounting.CreateDate,103) +' '+ convert(varchar(8),Accounting.CreateDate,108)  as CreateDate , Accounting.ItemName, Accounting.Quanlity, Accounting.Amount, Unit.UnitName, Accounting.CreateUser " & _
              " FROM Accounting left JOIN Unit ON Accounting.UnitID = Unit.UnitID  WHERE Accounting.Acc_type = 'P' AND Accounting.Status not in ('C','D') AND convert(varchar(30),Accounting.pos_date,112)  >= '" & _
              objgen.ChgDate(fdate.Text, 2) & "' AND convert(varchar(30),Accounting.pos_date,112)   <= '" & objgen.ChgDate(tdate.Text, 2) & "'"
        dt = ObjAcc.GetReportTable(sql, "")

        If dt.Rows.Count > 0 Then
            objrpt.SetDataSource(dt)
            crvBuy.ReportSource = objrpt
        Else
            objrpt.SetDataSource(dt)
            crvBuy.ReportSource = objrpt
        End If
        ' The previous report is released only after the new one is bound, so crvBuy is never left
        ' pointing at a closed report.
        General.CloseReport(ShownReport)
        ShownReport = objrpt
    End Sub


    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        showReport()
        showdata()
    End Sub

    ''' <summary>
    ''' Report_frm is shown again before this form closes.
    ''' </summary>
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub

    Private Sub TbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        Dim filename As String = ""
        Dim i As Integer

        If dgvBuy.Rows.Count > 0 Then
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            ' A cancelled dialog or an empty file name ends the export here.
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then
                Exit Sub
            End If
            filename = SaveFileDialog1.FileName

            Dim oldCI As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            Try
                ' Interop calls run under en-US. Both the success and the failure path then set
                ' the culture back to oldCI.
                System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                ObjExcel = New Excel.ApplicationClass

                ' The template overwrites any file already at the chosen path, and the copy is the
                ' file that is opened and saved.
                System.IO.File.Copy(Application.StartupPath & "\Template\" & "BuyAccountingReport.xls", filename, True)
                Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(filename)

                Dim ObjWorkSheet As Excel.Worksheet
                ObjWorkSheet = ObjExcel.Worksheets("Sheet1")

                ' Grid row i goes to sheet row i + 4, so grid row 0 fills A4:F4, below the
                ' template's header rows. Cells(0) through Cells(5) follow the grid's column
                ' order, not column names.
                For i = 0 To dgvBuy.Rows.Count - 1
                    ObjWorkSheet.Range("A" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(0).Value
                    ObjWorkSheet.Range("B" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(1).Value
                    ObjWorkSheet.Range("C" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(2).Value
                    ObjWorkSheet.Range("D" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(3).Value
                    ObjWorkSheet.Range("E" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(4).Value
                    ObjWorkSheet.Range("F" & i + 4).Value = dgvBuy.Rows.Item(i).Cells(5).Value
                Next
                ObjWorkBook.Save()
                ' On success Excel is left open and visible with the saved workbook.
                ObjExcel.Visible = True
                ObjWorkBook = Nothing
                System.Windows.Forms.Cursor.Current = Cursors.Default
                System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

            Catch ex As Exception
                General.QuitExcel(ObjExcel)
                System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

                MsgBox(ex.Message)
            End Try
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub

    ''' <summary>
    ''' The link's own text serves as the toggle state: if it does not already show the compact-view
    ''' label, Panel1 collapses and the link switches to that label; otherwise Panel1 returns and
    ''' the full-page label comes back.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If LinkLabel1.Text <> "ดูรายงานแบบย่อ" Then
            SplitContainer1.Panel1Collapsed = True
            LinkLabel1.Text = "ดูรายงานแบบย่อ"
        Else
            SplitContainer1.Panel1Collapsed = False
            LinkLabel1.Text = "ดูรายงานแบบเต็มหน้า"
        End If
    End Sub

    Private Sub crvBuy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crvBuy.Load

    End Sub
End Class
