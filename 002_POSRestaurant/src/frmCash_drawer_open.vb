''' <summary>
''' Builds a report of cash-drawer openings over a date range and offers it as a grid, a report
''' viewer and an Excel export. The form unions paid bills that opened the drawer with rows from the
''' drawer-open log. Showdata fills the grid and ShowReport binds the viewer from the same query
''' text. Load and the report button call Showdata then ShowReport, so both views use the current
''' fdate and tdate. The export reads from the grid only, so it reflects the last Showdata run.
''' </summary>
Public Class frmCash_drawer_open
    Dim EngClass As New EngClass
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Shared by Showdata and ShowReport and overwritten by each, so after a refresh it holds the
    ''' report's result, not the grid's.
    ''' </summary>
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' The report now in the viewer, kept so it can be closed when replaced or when the form is
    ''' disposed.
    ''' </summary>
    Dim objReport As CrysCash_drawe
    Dim objgen As New General

    Private Sub frmCash_drawer_open_Disposed(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the report still bound to the viewer; reports that were replaced were already
        ' closed in ShowReport.
        General.CloseReport(objReport)
        objReport = Nothing
    End Sub

    Private Sub frmCash_drawer_open_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmCash_drawer_open()
        End If

        ' Both ends start at the session date, so the first load covers that single day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        Dim pos_descAll As String = "รายงานการเปิดลิ้นชักเก็บเงิน"
        ' The title tells the user which database ShowReport will read; Showdata always uses
        ' GetReportTable whatever this flag is.
        If select_database_history = "Y" Then
            Me.Text = pos_descAll & " - ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = pos_descAll & " - ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If


        Call Showdata()
        Call ShowReport()
    End Sub

    Private Sub Showdata()

        Dim sql As String
        dgvCash.Rows.Clear()
        ' Style 112 gives yyyymmdd text, so the string comparisons against ChgDate's output order
        ' the same as the dates, assuming ChgDate returns that form. Plain UNION drops duplicate
        ' rows. Drawer-log rows carry billid 0 and their reason in A, while bill rows carry a
        ' fixed label there.
        sql = " SELECT CONVERT(VARCHAR(10),billctrl.pos_date,103) as pos_date , CONVERT(VARCHAR(10),billctrl.bilcdate,103) +' '+ convert(varchar(8),billctrl.bilcdate,108) as bilcdate, billctrl.biltotal, empmast.Emp_Name, billctrl.billid , 'ขายอาหาร' AS A " & _
             " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
             " WHERE billctrl.bilstatus = 'จ่าย' and cashopen = 'Y'" & _
             " and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
             " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
             " union  SELECT CONVERT(VARCHAR(10),opncashdrawer.pos_date,103) as pos_date,CONVERT(VARCHAR(10),opncashdrawer.createdate,103) +' '+ convert(varchar(8),opncashdrawer.createdate,108) as bilcdate, opncashdrawer.amount, empmast.Emp_Name, 0 ,reason AS A " & _
              " FROM  opncashdrawer INNER JOIN empmast ON opncashdrawer.byuser = empmast.Emp_ID" & _
              " WHERE convert(varchar(30),opncashdrawer.pos_date,112)  >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
              " and  convert(varchar(30),opncashdrawer.pos_date,112)   <= '" & objgen.ChgDate(tdate.Text, 2) & "'"

        dt = ObjAcc.GetReportTable(sql, "")

        ' An empty result leaves the grid empty.
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvCash.Rows.Add()
                ' Every cell is addressed through the last row just added, which is the row
                ' Rows.Add() appended on this pass.
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("pos_date").Value = dt.Rows(i)("pos_date")
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("bilcdate").Value = dt.Rows(i)("bilcdate")
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("biltotal").Value = dt.Rows(i)("biltotal")
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("Emp_Name").Value = dt.Rows(i)("Emp_Name")
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("billid").Value = dt.Rows(i)("billid")
                dgvCash.Rows(dgvCash.Rows.Count - 1).Cells("A").Value = dt.Rows(i)("A")
            Next
        End If

    End Sub

    Private Sub ShowReport()

        Dim Report As New CrysCash_drawe
        Dim sql As String

        ' Same text as in Showdata, so a change to the columns or filters must be made in both.
        sql = " SELECT CONVERT(VARCHAR(10),billctrl.pos_date,103) as pos_date,CONVERT(VARCHAR(10),billctrl.bilcdate,103) +' '+ convert(varchar(8),billctrl.bilcdate,108) as bilcdate, billctrl.biltotal, empmast.Emp_Name, billctrl.billid , 'ขายอาหาร' AS A " & _
            " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
            " WHERE billctrl.bilstatus = 'จ่าย' and cashopen = 'Y'" & _
            " and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
            " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
            " union  SELECT CONVERT(VARCHAR(10),opncashdrawer.pos_date,103) as pos_date,CONVERT(VARCHAR(10),opncashdrawer.createdate,103) +' '+ convert(varchar(8),opncashdrawer.createdate,108)  as bilcdate, opncashdrawer.amount, empmast.Emp_Name, 0 ,reason AS A " & _
             " FROM  opncashdrawer INNER JOIN empmast ON opncashdrawer.byuser = empmast.Emp_ID" & _
             " WHERE convert(varchar(30),opncashdrawer.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
             " and  convert(varchar(30),opncashdrawer.pos_date,112)   <= '" & objgen.ChgDate(tdate.Text, 2) & "'"

        ' Only this query follows the history flag.
        If select_database_history = "Y" Then
            dt = ObjAcc.GetDataTableHis(sql, "")
        Else
            dt = ObjAcc.GetDataTable(sql, "")
        End If

        ' A failed query (Nothing) keeps the report already shown; an empty result is still bound.
        If Not dt Is Nothing Then
            Report.SetDataSource(dt)
            crvCash.ReportSource = Report
            ' The old report is closed only after the viewer points at the new one, so the viewer
            ' never holds a closed report.
            General.CloseReport(objReport)
            objReport = Report
        Else
            ' The new report was never shown, so it is released at once.
            General.CloseReport(Report)
        End If

    End Sub

    Private Sub TbReport_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles TbReport.Click

        Call Showdata()
        Call ShowReport()

    End Sub

    Private Sub tbExport_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles tbExport.Click

        If dgvCash.Rows.Count > 0 Then
            Dim filexls As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            Dim dlgResult As Windows.Forms.DialogResult = SaveFileDialog1.ShowDialog()
            If dlgResult = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                filexls = SaveFileDialog1.FileName
                Dim ci As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel automation runs under en-US. Both the success and the error path set
                    ' the saved culture back afterwards.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass
                    ' Overwrites any file at the chosen path with the template, so earlier
                    ' contents of that file are lost.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Cash_drawer_open.xls", filexls, True)
                    Dim m_objBooks As Excel.Workbook = ObjExcel.Workbooks.Open(filexls)

                    Dim m_objSheet As Excel.Worksheet
                    ' The sheet is looked up on the application, which here is the workbook just
                    ' opened.
                    m_objSheet = ObjExcel.Worksheets("Sheet1")

                    ' Grid row i goes to sheet row i + 4, so the first record lands on row 4 and
                    ' template rows 1 to 3 stay untouched. Columns A to F take grid cells by
                    ' position 0 to 5, so reordering grid columns changes the export.
                    For i = 0 To dgvCash.Rows.Count - 1
                        m_objSheet.Range("A" & i + 4).Value = dgvCash.Rows(i).Cells(0).Value
                        m_objSheet.Range("B" & i + 4).Value = dgvCash.Rows(i).Cells(1).Value
                        m_objSheet.Range("C" & i + 4).Value = dgvCash.Rows(i).Cells(2).Value
                        m_objSheet.Range("D" & i + 4).Value = dgvCash.Rows(i).Cells(3).Value
                        m_objSheet.Range("E" & i + 4).Value = dgvCash.Rows(i).Cells(4).Value
                        m_objSheet.Range("F" & i + 4).Value = dgvCash.Rows(i).Cells(5).Value
                    Next

                    m_objBooks.Save()
                    ' On success the workbook stays open and visible for the user rather than
                    ' being closed.
                    ObjExcel.Visible = True
                    m_objBooks = Nothing
                    Cursor.Current = Cursors.Default

                    Threading.Thread.CurrentThread.CurrentCulture = ci

                Catch ex As Exception
                    Threading.Thread.CurrentThread.CurrentCulture = ci
                    ' On failure the Excel instance is handed to QuitExcel, since the user will
                    ' not be shown it.
                    General.QuitExcel(ObjExcel)
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            ' Shown when the grid has no rows, including after a query that returned nothing.
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles TbClose.Click


        ' Brings back the report menu form before this form closes.
        Report_frm.Show()
        Me.Close()
    End Sub



End Class
