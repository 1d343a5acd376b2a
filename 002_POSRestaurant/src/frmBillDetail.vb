' Shows paid bills within a from/to date range as a grid, a Crystal report, an Excel export and a
' printed summary. Showdata fills the grid and ShowReport then reloads the shared dt field with a
' second query. The print summary in gensumbyfood reads dt, so it always reflects the last
' ShowReport call. Load and the report button both run Showdata before ShowReport. The report
' object is kept in objReport so it can be closed when it is replaced or when the form is
' disposed.
Imports POS_Restaurant.Manage
Imports POS_Restaurant.Manage_kitchen

Public Class frmBillDetail
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Releases the last report that ShowReport bound, so it does not outlive the form.
    ''' </summary>
    Private Sub frmBillDetail_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(objReport)
        objReport = Nothing
    End Sub

    ''' <summary>
    ''' Both date boxes start at the current POS date, so the first load lists only that day's
    ''' bills. The title shows whether select_database_history is set to "Y".
    ''' </summary>
    Private Sub frmBillDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmBillDetail()
        End If
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        If select_database_history = "Y" Then
            Me.Text = "รายงานแสดงรายละเอียดบิล" & " - ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = "รายงานแสดงรายละเอียดบิล" & " - ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        Showdata()
        ShowReport()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch on each call, so repeated report clicks do not stack rows.
    ''' </summary>
    Private Sub Showdata()
        dgvBill.Rows.Clear()
        ' pos_date is compared as style-112 text (yyyymmdd), so the ChgDate(..., 2) bounds must
        ' have that same shape for the string comparison to order correctly. bilcdate comes out as
        ' style 103 plus 108, for example "dd/mm/yyyy hh:mi:ss".
        Dim Sql As String = " SELECT billctrl.billid, " & _
                            "CONVERT(VARCHAR(10),billctrl.pos_date,103) as pos_date , CONVERT(VARCHAR(10),billctrl.bilcdate,103) +' '+ convert(varchar(8),billctrl.bilcdate,108)  as bilcdate, " & _
                            "billctrl.biltblnm, " & _
                            "empmast.Emp_Name, " & _
                            "billctrl.bildiscountc, " & _
                            "billctrl.bildiscountp_amount, " & _
                            "billctrl.bildiscountpm_amount, " & _
                            "billctrl.biltotal,bilbeforetotal,credit_type" & _
                            " FROM billctrl INNER JOIN " & _
                            "empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                            " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                            " and   convert(varchar(30),billctrl.pos_date,112) " & _
                            " <= '" & objgen.ChgDate(tdate.Text, 2) & "' order by billid"

        ' This fills the shared dt field, and ShowReport overwrites it right after.
        dt = ObjAcc.GetReportTable(Sql, "")

        If dt.Rows.Count > 0 Then
            Dim Dti As Integer
            Dim row_count_Dt As Integer = dt.Rows.Count - 1
            For Dti = 0 To row_count_Dt
                dgvBill.Rows.Add()
                ' Each value goes into the row just added, which is the last row in the grid.
                ' Cells are addressed by column name, so grid column order does not matter here.
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("billid").Value = dt.Rows(Dti).Item("billid")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("pos_date").Value = objgen.ChgDate(dt.Rows(Dti).Item("pos_date").ToString, 1)
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bilcdate").Value = objgen.ChgDate(dt.Rows(Dti).Item("bilcdate").ToString, 1)
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("biltblnm").Value = dt.Rows(Dti).Item("biltblnm")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("Emp_Name").Value = dt.Rows(Dti).Item("Emp_Name")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bildiscountc").Value = dt.Rows(Dti).Item("bildiscountc")
                ' The grid column bildiscountp takes the query column bildiscountp_amount, because
                ' this query does not alias it.
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bildiscountp").Value = dt.Rows(Dti).Item("bildiscountp_amount")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bildiscountpm").Value = dt.Rows(Dti).Item("bildiscountpm_amount")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("biltotal").Value = dt.Rows(Dti).Item("biltotal")
                dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("bilbeforetotal").Value = dt.Rows(Dti).Item("bilbeforetotal")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same filter as Showdata, but the discount columns are aliased to bildiscountp and
    ''' bildiscountpm for the report. dt is left holding this result, which gensumbyfood later
    ''' prints.
    ''' </summary>
    Private Sub ShowReport()
        Dim objRp As New CrysBillDetail
        Dim Sql As String = " SELECT billctrl.billid, " & _
                            " CONVERT(VARCHAR(10),billctrl.pos_date,103) as pos_date,CONVERT(VARCHAR(10),billctrl.bilcdate,103) +' '+ convert(varchar(8),billctrl.bilcdate,108)  as bilcdate, " & _
                            "billctrl.biltblnm, " & _
                            "empmast.Emp_Name, " & _
                            "billctrl.bildiscountc, " & _
                            "billctrl.bildiscountp_amount as bildiscountp, " & _
                            "billctrl.bildiscountpm_amount as bildiscountpm, " & _
                            "billctrl.biltotal,bilbeforetotal" & _
                            " FROM billctrl INNER JOIN " & _
                            "empmast ON billctrl.user_receive = empmast.Emp_ID " & _
                            " WHERE (((billctrl.bilstatus)='จ่าย')) and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                            " and   convert(varchar(30),billctrl.pos_date,112) " & _
                            " <= '" & objgen.ChgDate(tdate.Text, 2) & "' order by billid"

        dt = ObjAcc.GetReportTable(Sql, "")

        If dt.Rows.Count > 0 Then
            ' The report is bound even when there are no rows, so the viewer shows an empty report
            ' instead of the previous range.
            objRp.SetDataSource(dt)
            crvBill.ReportSource = objRp
        Else
            objRp.SetDataSource(dt)
            crvBill.ReportSource = objRp
        End If
        ' Closes the previous report before keeping the new one, so only one report is held at a
        ' time.
        General.CloseReport(objReport)
        objReport = objRp
    End Sub

    ''' <summary>
    ''' Copies the Excel template to the chosen path and then fills it from the grid, not from dt.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        If dgvBill.Rows.Count > 0 Then
            Dim pathName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                pathName = SaveFileDialog1.FileName
                Dim objculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel calls run under en-US. Both the success path and the error path then
                    ' set the saved culture back.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = New Excel.Application
                    ' Overwrites any existing file at the chosen path with a fresh template copy.
                    System.IO.File.Copy(Application.StartupPath & "\Template\BillDetail.xls", pathName, True)
                    Dim objWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(pathName)
                    Dim objWorkSheet As Excel.Worksheet = ObjExcel.Worksheets("Sheet1")
                    Dim row_count As Integer = dgvBill.Rows.Count - 1
                    Dim i As Integer
                    For i = 0 To row_count
                        ' Grid row i goes to sheet row i + 4, so the first bill lands in row 4 and
                        ' rows 1–3 keep the template header. Cells are read by index 0–9 into
                        ' columns A–J, so the sheet columns follow the grid's column order.
                        objWorkSheet.Range("A" & (i + 4)).Value = dgvBill.Rows(i).Cells(0).Value
                        objWorkSheet.Range("B" & (i + 4)).Value = dgvBill.Rows(i).Cells(1).Value
                        objWorkSheet.Range("C" & (i + 4)).Value = dgvBill.Rows(i).Cells(2).Value
                        objWorkSheet.Range("D" & (i + 4)).Value = dgvBill.Rows(i).Cells(3).Value
                        objWorkSheet.Range("E" & (i + 4)).Value = dgvBill.Rows(i).Cells(4).Value
                        objWorkSheet.Range("F" & (i + 4)).Value = dgvBill.Rows(i).Cells(5).Value
                        objWorkSheet.Range("G" & (i + 4)).Value = dgvBill.Rows(i).Cells(6).Value
                        objWorkSheet.Range("H" & (i + 4)).Value = dgvBill.Rows(i).Cells(7).Value
                        objWorkSheet.Range("I" & (i + 4)).Value = dgvBill.Rows(i).Cells(8).Value
                        objWorkSheet.Range("J" & (i + 4)).Value = dgvBill.Rows(i).Cells(9).Value
                    Next
                    objWorkBook.Save()
                    ' Excel is left open and visible for the user instead of being quit, and it is
                    ' only quit on the error path.
                    ObjExcel.Visible = True
                    objWorkBook = Nothing
                    Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = objculture
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = objculture
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        Showdata()
        ShowReport()
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        ' Returns to the report menu form before closing this one.
        My.Forms.Report_frm.Show()
        Me.Close()
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The success message appears only when gensumbyfood returns True; it shows its own error
        ' messages for each failure.
        Cursor = Cursors.WaitCursor
        If gensumbyfood() = True Then

            MessageBox.Show("พิมพ์รายงานเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds a list of "type;field;field;field;" lines and hands it to the ticket printer. Type 0
    ''' holds the date range, type 2 is a day heading, type 3 is one bill, and type 1 holds the
    ''' count and money totals.
    ''' </summary>
    Public Function gensumbyfood() As Boolean
        Dim result As String = ""
        Dim Id_print As Integer
        Dim strPrint As String = "Y"

        Dim sdata As String = ""
        Dim M_print As New ArrayList
        ' The printer is looked up by the printmast entry whose description is 'Report'.
        Id_print = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'")
        Id_print = IIf(IsDBNull(Id_print), 0, Id_print)

        Dim bildate As String = ""
        Dim totalvt As Double = 0
        Dim totalno As Integer = 0
        If dt.Rows.Count > 0 Then
            sdata = sdata & "0" & ";"
            sdata = sdata & fdate.Text & ";"
            sdata = sdata & tdate.Text & ";"
            M_print.Add(sdata)
            sdata = ""
            Dim dti As Integer
            For dti = 0 To dt.Rows.Count - 1
                'พิมพ์หัวบิลแต่ละวัน
                If bildate <> Trim(dt.Rows(dti).Item("bilcdate").ToString.Substring(0, 10)) Then
                    sdata = sdata & "2" & ";"
                    sdata = sdata & Trim(dt.Rows(dti).Item("bilcdate").ToString.Substring(0, 10)) & ";"
                    sdata = sdata & ";"
                    sdata = sdata & ";"
                    M_print.Add(sdata)
                    sdata = ""
                    bildate = Trim(dt.Rows(dti).Item("bilcdate").ToString.Substring(0, 10))
                End If
                'แสดงรายการบิลแต่ละวัน

                sdata = sdata & "3" & ";"
                ' The total adds biltotal, the same amount each printed line shows.
                totalvt += dt.Rows(dti).Item("biltotal").ToString
                ' The "#,###.00" format turns 1234.5 into "1,234.50", but 0.5 gives ".50" because
                ' the # placeholders drop the leading zero.
                sdata = sdata & "เลขบิล " & dt.Rows(dti).Item("billid").ToString & " โต๊ะ:" & dt.Rows(dti).Item("biltblnm").ToString & " ยอด " & Format(CDbl(dt.Rows(dti).Item("biltotal").ToString), "#,###.00") & ";"
                M_print.Add(sdata)
                sdata = ""
            Next
            'แสดงยอดรวม
            sdata = sdata & "1" & ";"
            sdata = sdata & "รวมจำนวนทั้งหมด" & ";"
            ' The bill count is the number of rows in dt, which is every paid bill in the range.
            sdata = sdata & dt.Rows.Count & ";"
            sdata = sdata & "บิล" & ";"
            M_print.Add(sdata)
            sdata = ""

            'แสดงยอดขาย
            sdata = sdata & "1" & ";"
            sdata = sdata & "คิดเป็นเงิน" & ";"
            sdata = sdata & Format(totalvt, "#,###.00") & ";"
            sdata = sdata & "บาท" & ";"
            M_print.Add(sdata)
            sdata = ""

            ' A trimmed result of ";;;" means no printer details came back for Id_print, so
            ' nothing is printed.
            result = ObjAcc.checkPrinter_print(Id_print, "")
            If Trim(result) <> ";;;" Then
                ' M_print is cleared only after a successful print; on failure the list is simply
                ' dropped along with the method's local scope.
                If objprint.print_command(M_print, "report", "bill_detail", result, 1, "T", "I", "N") = True Then
                    M_print.Clear()
                    Return True
                Else
                    MessageBox.Show("เกิดข้อผิดพลาดโปรดแจ้งเจ้าหน้าที่ระบบ!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Else
                M_print.Clear()
                MessageBox.Show("ไม่ได้ต่อเครื่องพิมพ์สำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            M_print.Clear()
            MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Each query for the grid, report and print summary runs through this connection helper.
    ''' </summary>
    Private ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Shared by Showdata, ShowReport and gensumbyfood. Its content depends on which of them ran
    ''' last.
    ''' </summary>
    Private dt As New DataTable
    Private ObjExcel As Excel.Application
    Private objgen As New General
    ''' <summary>
    ''' Holds the report currently bound to crvBill so that ShowReport and Disposed can close it.
    ''' </summary>
    Private objReport As CrysBillDetail
    Private objprint As New Manage_kitchen.Print_Ticket
End Class
