' Lists paid bills settled by credit within a date range, in a grid and in a Crystal report, and
' exports the grid to an Excel template. The date range can be narrowed by card type, joined with
' an and/or operator choice. Load and the report button both run ShowData and then ShowReport.
' Both read the same date boxes and filter combos and build matching queries: ShowData fills dt
' for the grid, and ShowReport fills dt2 for a fresh CrysCredit. ShownReport holds the report
' currently in the viewer and is closed when it is replaced or when the form is disposed.
Option Explicit On
Imports POS_Restaurant.Manage
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Public Class rptCredit2


    ''' <summary>
    ''' Data access helper. ShowData reads through GetDataTable or GetDataTableHis, and ShowReport
    ''' reads through GetReportTable.
    ''' </summary>
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Backs the grid. It is replaced only when a query returns a table, so on Nothing or an
    ''' unmatched filter combination the grid keeps its previous rows.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Nothing until the first export; each export replaces it with a new one.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    Dim objgen As New General
    Dim ds As New DataSet
    ''' <summary>
    ''' Backs the report. It is refilled on each matched ShowReport and bound to that call's new
    ''' CrysCredit.
    ''' </summary>
    Dim dt2 As New DataTable
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' The report the viewer currently shows. ShowReport closes the old one before storing a new
    ''' one, and the Disposed handler closes the last.
    ''' </summary>
    Dim ShownReport As CrysCredit

    ''' <summary>
    ''' Hands the last shown report to General.CloseReport when the form is disposed, just as
    ''' ShowReport does with each report it replaces.
    ''' </summary>
    Private Sub rptCredit2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptCredit2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_rptCredit2()
            flag_eng = True
        End If
        ' Both bounds start at the current POS date, so the first query covers a single business
        ' day. They must be set before ShowData and ShowReport read them.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        ' Both filters start as "ไม่ระบุ", so the first pass takes the first query branch: every
        ' credit bill in the range.
        init_sub()
        ShowData()
        ShowReport()
    End Sub

    ''' <summary>
    ''' Resets the operator and card filters to the "ไม่ระบุ" value, which ShowData and ShowReport
    ''' treat as no card filter.
    ''' </summary>
    Private Sub init_sub()
        cbxType.Text = "ไม่ระบุ"
        op_tbx.Text = "ไม่ระบุ"
    End Sub

    ''' <summary>
    ''' Builds one of three queries from the operator (op_tbx) and card (cbxType) choices, runs it
    ''' against the history or the live database as select_database_history says, and binds the
    ''' result to dgvCredit.
    ''' </summary>
    Sub ShowData()
        Dim sqlTxt, sqlTxt1, sqlTxt2, cno As String

        ' cno is concatenated only in the two branches that exclude "ทั้งหมด" and "ไม่ระบุ", so
        ' there it always equals cbxType.Text.
        If cbxType.Text = "ทั้งหมด" Then
            cno = ""
        Else
            cno = cbxType.Text
        End If

        ' The same combinations as ShowReport's refill the grid with the same queries; only a card
        ' chosen without an operator leaves dt and the grid as they were.
        If (op_tbx.Text = "ไม่ระบุ" And cbxType.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbxType.Text = "ไม่ระบุ") OrElse _
               (op_tbx.Text = "หรือ" And cbxType.Text = "ทั้งหมด") OrElse _
               (op_tbx.Text = "และ" And cbxType.Text = "ทั้งหมด") OrElse _
               (op_tbx.Text = "หรือ" And cbxType.Text = "ไม่ระบุ") Then
            ' Selects paid bills ('จ่าย') with any non-empty credit_type whose pos_date lies in
            ' the range, returning bilcdate as dd/mm/yyyy text (style 103). pos_date becomes
            ' yyyymmdd text (style 112) and is compared as a string, so the ChgDate bounds must be
            ' in that same eight-digit form for the range to hold.
            sqlTxt = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm, empmast.Emp_Name," & _
                     "bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount," & _
                            " billctrl.biltotal,credit_type,billcredit_receive" & _
                            " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                            " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   credit_type <> '' and convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'"

            ' The flag picks the history database for the grid only; ShowReport has no such switch
            ' and always uses GetReportTable.
            If select_database_history = "Y" Then
                dt = ObjAcc.GetDataTableHis(sqlTxt, "tb1")
            Else
                dt = ObjAcc.GetDataTable(sqlTxt, "tb1")
            End If
            ' A Nothing result leaves the grid bound to its previous table.
            If dt Is Nothing Then
            Else
                dgvCredit.DataSource = dt
            End If
        End If

        ' SQL's AND binds tighter than OR, so this returns the first branch's rows plus every paid
        ' bill of the chosen card type regardless of date. For example, a card type X bill from
        ' outside the range still appears.
        If op_tbx.Text = "หรือ" And cbxType.Text <> "ทั้งหมด" And cbxType.Text <> "ไม่ระบุ" Then
            sqlTxt1 = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm, empmast.Emp_Name," & _
                       "bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount," & _
                              " billctrl.biltotal,credit_type,billcredit_receive" & _
                              " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                               " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   credit_type <> '' and convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
                              " or (((billctrl.bilstatus)='จ่าย')) and credit_type ='" & cno & "'"

            If select_database_history = "Y" Then
                dt = ObjAcc.GetDataTableHis(sqlTxt1, "tb1")
            Else
                dt = ObjAcc.GetDataTable(sqlTxt1, "tb1")
            End If
            If dt Is Nothing Then
            Else
                dgvCredit.DataSource = dt
            End If
        End If

        ' Applies the first branch's filter plus credit_type equal to the chosen card, so only
        ' that card's bills within the range are returned.
        If op_tbx.Text = "และ" And cbxType.Text <> "ทั้งหมด" And cbxType.Text <> "ไม่ระบุ" Then
            sqlTxt2 = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm, empmast.Emp_Name," & _
                      "bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount," & _
                              " billctrl.biltotal,credit_type,billcredit_receive" & _
                              " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                               " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   credit_type <> '' and convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and credit_type ='" & cno & "'"

            If select_database_history = "Y" Then
                dt = ObjAcc.GetDataTableHis(sqlTxt2, "tb1")
            Else
                dt = ObjAcc.GetDataTable(sqlTxt2, "tb1")
            End If
            If dt Is Nothing Then
            Else
                dgvCredit.DataSource = dt
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors ShowData's three branches, reading through GetReportTable into dt2. It binds dt2 to
    ''' a new CrysCredit, shows it in crvCredit2, and then settles which report object to keep.
    ''' </summary>
    Private Sub ShowReport()
        ' A new report is built on each call. The check at the end of this method either keeps it
        ' as ShownReport or closes it.
        Dim RptDetail As New CrysCredit
        Dim sqlTxt3, sqlTxt4, sqlTxt5, cno As String

        If cbxType.Text = "ทั้งหมด" Then
            cno = ""
        Else
            cno = cbxType.Text
        End If

        If (op_tbx.Text = "ไม่ระบุ" And cbxType.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbxType.Text = "ไม่ระบุ") OrElse _
               (op_tbx.Text = "หรือ" And cbxType.Text = "ทั้งหมด") OrElse _
               (op_tbx.Text = "และ" And cbxType.Text = "ทั้งหมด") OrElse _
               (op_tbx.Text = "หรือ" And cbxType.Text = "ไม่ระบุ") Then

            sqlTxt3 = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm," & _
                      " empmast.Emp_Name,bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount, billctrl.biltotal,credit_type,billcredit_receive" & _
                            " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                             " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   credit_type <> '' and convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'"

            dt2 = ObjAcc.GetReportTable(sqlTxt3, "tb2")

            ' Both arms bind the same way, so an empty dt2 still puts an empty report in the
            ' viewer rather than keeping the previous one.
            If dt2.Rows.Count > 0 Then
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            Else
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            End If

        End If

        ' Uses the same precedence as ShowData's "หรือ" query: in-range credit bills plus all paid
        ' bills of the chosen card at any date.
        If op_tbx.Text = "หรือ" And cbxType.Text <> "ทั้งหมด" And cbxType.Text <> "ไม่ระบุ" Then
            sqlTxt4 = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm, " & _
                      "empmast.Emp_Name,bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount, billctrl.biltotal,credit_type,billcredit_receive" & _
                             " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                              " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   credit_type <> '' and convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
                              " or (((billctrl.bilstatus)='จ่าย')) and credit_type ='" & cno & "'"

            dt2 = ObjAcc.GetReportTable(sqlTxt4, "tb2")

            If dt2.Rows.Count > 0 Then
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            Else
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            End If
        End If

        ' The conditions are ordered differently from ShowData's "และ" query, but the rows are the
        ' same: in-range paid bills of the chosen card only.
        If op_tbx.Text = "และ" And cbxType.Text <> "ทั้งหมด" And cbxType.Text <> "ไม่ระบุ" Then
            sqlTxt5 = " SELECT billctrl.billid,  CONVERT(VARCHAR(11),billctrl.bilcdate,103) as bilcdate, billctrl.biltblnm, empmast.Emp_Name,bilbeforetotal, billctrl.bildiscountc, billctrl.bildiscountp_amount, billctrl.bildiscountpm_amount, billctrl.biltotal,credit_type,billcredit_receive" & _
                              " FROM billctrl INNER JOIN empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                               " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and credit_type <> '' and credit_type ='" & cno & "'"

            dt2 = ObjAcc.GetReportTable(sqlTxt5, "tb2")

            If dt2.Rows.Count > 0 Then
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            Else
                RptDetail.SetDataSource(dt2)
                crvCredit2.ReportSource = RptDetail
            End If
        End If

        ' An operator of "ไม่ระบุ" with any other card value matches none of the branches above,
        ' so nothing was refreshed. The user is asked to pick "และ" or "หรือ".
        If op_tbx.Text = "ไม่ระบุ" And cbxType.Text <> "ไม่ระบุ" Then
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            op_tbx.Focus()
        End If
        ' If a branch ran, the viewer now holds RptDetail, so the prior report is closed and
        ' replaced. If none ran, the viewer still shows the old report and the unused new one is
        ' closed.
        If crvCredit2.ReportSource Is RptDetail Then
            General.CloseReport(ShownReport)
            ShownReport = RptDetail
        Else
            General.CloseReport(RptDetail)
        End If

    End Sub

    ''' <summary>
    ''' Copies the Excel template to a path the user chooses, fills it from the grid, and leaves
    ''' Excel open and visible on the saved workbook.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        Dim i As Integer
        Dim Excel_path As String
        ' Kept so the culture can be restored after the switch to en-US.
        Dim ci As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The grid disallows user-added rows, so Rows.Count holds only fetched bills and no blank
        ' new-row placeholder is exported. The grid is hidden; it exists to feed this export, so
        ' the spreadsheet follows ShowData's query, the same as the report's.
        If dgvCredit.Rows.Count = 0 Then
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return
        Else
            Excel_path = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            ' A cancelled dialog or a blank name leaves Excel_path empty, which ends the export
            ' before Excel starts.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                Excel_path = SaveFileDialog1.FileName
            End If
            If Excel_path = "" Then
                Return
            End If

            ' Processes pending window messages so the closed dialog is repainted away before the
            ' slower Excel work begins.
            Application.DoEvents()
            Try
                ' Excel interop calls can fail when the thread culture is not en-US, so the
                ' culture is switched before any Excel object is touched. Both the success and
                ' error paths set the saved culture back afterwards.
                System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                ' Excel is stored in ObjExcel so the error path can pass it to General.QuitExcel.
                ObjExcel = New Excel.ApplicationClass
                ' Overwrites any file at the chosen path with the template. Data is then written
                ' into that copy, and the template itself is left untouched.
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath + "\Template\CreditReport.xls", Excel_path, True)

                Dim ObjWorkbook As Excel.Workbook = ObjExcel.Workbooks.Open(Excel_path)
                Dim ObjWorksheet As Excel.Worksheet
                ObjWorksheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)
                ' Grid row i goes to sheet row i + 4, so the first bill lands on row 4. Cells 0 to
                ' 10 map to columns A to K, the eleven columns the queries select, in order.
                For i = 0 To dgvCredit.Rows.Count - 1
                    ObjWorksheet.Range("A" & i + 4).Value = dgvCredit.Rows(i).Cells(0).Value
                    ObjWorksheet.Range("B" & i + 4).Value = dgvCredit.Rows(i).Cells(1).Value
                    ObjWorksheet.Range("C" & i + 4).Value = dgvCredit.Rows(i).Cells(2).Value
                    ObjWorksheet.Range("D" & i + 4).Value = dgvCredit.Rows(i).Cells(3).Value
                    ObjWorksheet.Range("E" & i + 4).Value = dgvCredit.Rows(i).Cells(4).Value
                    ObjWorksheet.Range("F" & i + 4).Value = dgvCredit.Rows(i).Cells(5).Value
                    ObjWorksheet.Range("G" & i + 4).Value = dgvCredit.Rows(i).Cells(6).Value
                    ObjWorksheet.Range("H" & i + 4).Value = dgvCredit.Rows(i).Cells(7).Value
                    ObjWorksheet.Range("I" & i + 4).Value = dgvCredit.Rows(i).Cells(8).Value
                    ObjWorksheet.Range("J" & i + 4).Value = dgvCredit.Rows(i).Cells(9).Value
                    ObjWorksheet.Range("K" & i + 4).Value = dgvCredit.Rows(i).Cells(10).Value
                Next
                ' The workbook is saved in place at Excel_path. Excel is then shown rather than
                ' quit, so the user takes over the workbook.
                ObjWorkbook.Save()
                ObjExcel.Visible = True
                ObjWorkbook = Nothing
                System.Windows.Forms.Cursor.Current = Cursors.Default
                System.Threading.Thread.CurrentThread.CurrentCulture = ci
            Catch ex As Exception
                ' Passes the Excel instance started above to General.QuitExcel before reporting
                ' the error.
                General.QuitExcel(ObjExcel)
                MsgBox(ex.Message)
                System.Threading.Thread.CurrentThread.CurrentCulture = ci
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Refreshes the grid first and then the report, both from the current filter and date values.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        ShowData()
        ShowReport()
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        ' Shows Report_frm before closing this form so the user lands back on it.
        Report_frm.Show()
        Me.Close()
    End Sub
End Class
