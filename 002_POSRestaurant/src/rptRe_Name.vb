' Shows, exports and prints a per-day sales summary by item name (ordfname) for paid orders in a
' date range, optionally narrowed by up to fifteen name fragments. Load and the report button run
' ShowData, which fills the grid and the shared table dt, and then showReport, which runs a
' parallel query into dt2 and binds it to a Crystal report viewer. Both queries get their WHERE
' filter from findname and use the same date rule to choose between an ordtrans-only query and an
' ordtrans/billctrl join. Excel export reads back the grid and slip printing reads dt, so both
' output the last run rather than what the text boxes hold now.
Imports Process = System.Diagnostics.Process
Imports Environment = System.Environment
Imports System.IO
Imports POS_Restaurant.Manage
Imports POS_Restaurant.Manage_kitchen
Imports System.Data
Imports System.Data.DataSet
Imports System.Drawing.Printing
Public Class rptRe_Name

    Dim ObjAcc As New ManageCon
    Dim objprint As New Print_Ticket
    ''' <summary>
    ''' Result of ShowData's query; it feeds the grid and is also the data that gensumbyfood prints.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Result of showReport's query, bound to the Crystal report; it is kept apart from dt because
    ''' that query names the item column fname.
    ''' </summary>
    Dim dt2 As New DataTable
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' Report currently bound to crvName; it is closed before being replaced in showReport and
    ''' again when the form is disposed.
    ''' </summary>
    Dim ShownReport As CrysRe_Name
    Dim objgen As New General
    Dim f As Boolean = True
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Releases whichever report showReport bound last, so the final report is not left open after
    ''' the form goes away.
    ''' </summary>
    Private Sub rptRe_Name_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptRe_Name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptRe_Name()
        End If
        ' Both ends of the range start at the current POS date, so the first report covers a
        ' single day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        If ShareValue.select_database_history = "Y" Then
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        ' Empty filter boxes make findname return "1=1", so the first load lists every item name
        ' in the range.
        cleardata()
        ShowData()
        showReport()
    End Sub
    Sub cleardata()
        TextBox1.Text = ""
        TextBox10.Text = ""
        TextBox11.Text = ""
        TextBox12.Text = ""
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
    End Sub
    Sub ShowData()

        Dim sql As String
        ' Because And does not short-circuit, both date conversions run even when use_old_report
        ' is not "Y". The ordtrans-only query is used only when the flag is "Y" and the range does
        ' not lie wholly after 20101216. For example, 10/12/2010 to 20/12/2010 gives 20101210 and
        ' 20101220, not both above 20101216, so the old query runs. Dates are compared as yyyymmdd
        ' text against style 112 of pos_date.
        If ShareValue.use_old_report = "Y" And Not (CInt(objgen.ChgDate(fdate.Text, 2)) > 20101216 AndAlso CInt(objgen.ChgDate(tdate.Text, 2)) > 20101216) Then
            sql = " Select convert(varchar(11),pos_date,103)  as o_date,ordfname , sum(ordqty) as cnt,sum(ordprice)  As sumPrice From ordtrans where  ordstat = 'จ่าย' and  convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
                    "and   convert(varchar(8),pos_date,112) <= '" & objgen.ChgDate(tdate.Text, 2) & "'  and   " & findname() & " group by convert(varchar(11),pos_date,103),ordfname " & _
                    "order by convert(varchar(11),pos_date,103)"
        Else
            ' The join takes the day from billctrl.pos_date and needs both the order line and its
            ' bill to carry the paid status, so lines on unpaid bills are left out. Rows are
            ' grouped by the dd/mm/yyyy (style 103) day string and item name.
            sql = "  Select convert(varchar(11),billctrl.pos_date,103)  as o_date,ordfname , sum(ordqty) as cnt,sum(ordprice)  As sumPrice  From ordtrans " & _
                        "inner join billctrl on ordtrans.ordbill = billctrl.billid where   ordstat = 'จ่าย' and bilstatus = 'จ่าย' and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(8),billctrl.pos_date,112) <= '" & objgen.ChgDate(tdate.Text, 2) & "'  and   " & findname() & " group by convert(varchar(11),billctrl.pos_date,103),ordfname " & _
                        "order by convert(varchar(11),billctrl.pos_date,103)"
        End If
        dt = ObjAcc.GetReportTable(sql, "")

        ' The grid is rebuilt from scratch on each run; an empty or Nothing result leaves it
        ' empty, and the export then refuses to run.
        dgvName.Rows.Clear()
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvName.Rows.Add()
                    dgvName.Rows(dgvName.Rows.Count - 1).Cells("ordfname").Value = dt.Rows(i)("ordfname")
                    dgvName.Rows(dgvName.Rows.Count - 1).Cells("cnt").Value = dt.Rows(i)("cnt")
                    dgvName.Rows(dgvName.Rows.Count - 1).Cells("sumPrice").Value = dt.Rows(i)("sumPrice")
                    dgvName.Rows(dgvName.Rows.Count - 1).Cells("o_date").Value = dt.Rows(i)("o_date")
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text stays inside its SQL literal, e.g. O'Neil becomes
    ''' O''Neil. The % and _ characters are not escaped, so they still act as LIKE wildcards.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Joins every non-empty box, TextBox1 to TextBox15 in that order, into OR'ed substring
    ''' matches. With TextBox1 = "rice" and TextBox3 = "O'Neil" the result is " ( ordfname Like
    ''' '%rice%'or ordfname Like '%O''Neil%')". The closing quote ends the literal, so the missing
    ''' space before "or" still parses.
    ''' </summary>
    Function findname() As String
        Dim txt As String = ""
        If TextBox1.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox1.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox1.Text) & "%'"
            End If
        End If
        If TextBox2.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox2.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox2.Text) & "%'"
            End If
        End If
        If TextBox3.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox3.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox3.Text) & "%'"
            End If
        End If
        If TextBox4.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox4.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox4.Text) & "%'"
            End If
        End If
        If TextBox5.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox5.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox5.Text) & "%'"
            End If
        End If
        If TextBox6.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox6.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox6.Text) & "%'"
            End If
        End If
        If TextBox7.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox7.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox7.Text) & "%'"
            End If
        End If
        If TextBox8.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox8.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox8.Text) & "%'"
            End If
        End If
        If TextBox9.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox9.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox9.Text) & "%'"
            End If
        End If
        If TextBox10.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox10.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox10.Text) & "%'"
            End If
        End If
        If TextBox11.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox11.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox11.Text) & "%'"
            End If
        End If
        If TextBox12.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox12.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox12.Text) & "%'"
            End If
        End If
        If TextBox13.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox13.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox13.Text) & "%'"
            End If
        End If
        If TextBox14.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox14.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox14.Text) & "%'"
            End If
        End If
        If TextBox15.Text <> "" Then
            If txt = "" Then
                txt = txt & "ordfname Like '%" & SqlText(TextBox15.Text) & "%'"
            Else
                txt = txt & "or ordfname Like '%" & SqlText(TextBox15.Text) & "%'"
            End If
        End If
        ' Callers always append this after "and", so an empty filter must still be a valid
        ' condition. The parentheses keep the ORs from binding with the date and status conditions
        ' before them.
        If txt = "" Then
            txt = "1=1"
        Else
            txt = " ( " & txt & ")"
        End If
        Return txt
    End Function
    Sub showReport()
        Dim sql As String
        ' A new report object is built on every run and is only kept after binding (see
        ' ShownReport).
        Dim rptSumFood As New CrysRe_Name
        If ShareValue.use_old_report = "Y" And Not (CInt(objgen.ChgDate(fdate.Text, 2)) > 20101216 AndAlso CInt(objgen.ChgDate(tdate.Text, 2)) > 20101216) Then
            ' Same query as ShowData except that the item column is aliased fname, which is the
            ' name the report's data source is bound to here.
            sql = " Select convert(varchar(11),pos_date,103) as o_date,ordfname As fname ,sum(ordqty) as cnt,sum(ordprice) As sumPrice " & _
                    " From ordtrans where  ordstat = 'จ่าย' and  convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  " & _
              "and   convert(varchar(8),pos_date,112) <= '" & objgen.ChgDate(tdate.Text, 2) & "' and   " & findname() & " group by convert(varchar(11),pos_date,103),ordfname " & _
              "order by convert(varchar(11),pos_date,103)"
        Else
            sql = "  Select convert(varchar(11),billctrl.pos_date,103)  as o_date,ordfname As fname , sum(ordqty) as cnt,sum(ordprice)  As sumPrice " & _
                        " From ordtrans inner join billctrl on ordtrans.ordbill = billctrl.billid where   ordstat = 'จ่าย' and bilstatus = 'จ่าย' and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(8),billctrl.pos_date,112) <= '" & objgen.ChgDate(tdate.Text, 2) & "'  and   " & findname() & " group by convert(varchar(11),billctrl.pos_date,103),ordfname " & _
                        "order by convert(varchar(11),billctrl.pos_date,103)"
        End If
        dt2 = ObjAcc.GetReportTable(sql, "")
        ' An empty or failed result is still bound, so the viewer shows an empty report rather
        ' than the previous result.
        If dt2.Rows.Count > 0 Then
            rptSumFood.SetDataSource(dt2)
            crvName.ReportSource = rptSumFood
        Else
            rptSumFood.SetDataSource(dt2)
            crvName.ReportSource = rptSumFood
        End If
        ' The old report is closed only after the viewer has been pointed at the new one.
        General.CloseReport(ShownReport)
        ShownReport = rptSumFood
    End Sub
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        ' The export works from the grid, so the report must have been run first; otherwise a
        ' message asks the user to press the show button.
        If dgvName.Rows.Count > 0 Then
            Dim FileName As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                FileName = SaveFileDialog1.FileName
                Dim PreviousCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel automation runs under en-US. Afterwards the culture is set back to
                    ' PreviousCulture on both the success and the error path.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ObjExcel = New Excel.ApplicationClass()
                    ' The template is copied over the chosen path, replacing any existing file,
                    ' and the copy is what gets filled and saved.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Re_Name.xls", FileName, True)

                    Dim ObjWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(FileName)
                    Dim ObjWorkSheet As Excel.Worksheet
                    ObjWorkSheet = ObjWorkBook.Worksheets("Sheet1")
                    Dim f As String
                    f = ""
                    ' Grid row i goes to sheet row i + 4, so grid row 0 lands on row 4, below the
                    ' template's header rows. The local f tracks the last date written and hides
                    ' the form's Boolean field of the same name.
                    For i As Integer = 0 To dgvName.Rows.Count - 1
                        ' Column 0 is read as the day string when it contains "/". A date is
                        ' written only when it differs from the previous row's, so later items of
                        ' the same day leave column A blank.
                        If dgvName.Rows(i).Cells(0).Value.IndexOf("/") <> -1 Then
                            If f <> dgvName.Rows(i).Cells(0).Value Then
                                Dim search As Integer = 0
                                search = dgvName.Rows(i).Cells(0).Value.IndexOf("/")
                                Dim d1 As String = dgvName.Rows(i).Cells(0).Value.Substring(0, search)
                                ' Splits "05/01/2011" into d1 = "05", d = "01/2011", then d2 =
                                ' "01" and d3 = "2011". It is rebuilt with a leading apostrophe,
                                ' which makes Excel store it as text instead of converting it to a
                                ' date.
                                Dim d As String = dgvName.Rows(i).Cells(0).Value.Substring(search + 1, dgvName.Rows(i).Cells(0).Value.Length - (search + 1))
                                search = d.IndexOf("/")
                                Dim d2 As String = d.Substring(0, search)
                                Dim d3 As String = d.Substring(search + 1)
                                ObjWorkSheet.Range("A" & CStr((i + 4))).Value = "'" & d1 & "/" & d2 & "/" & d3
                                f = dgvName.Rows(i).Cells(0).Value
                            End If
                        Else
                            ObjWorkSheet.Range("A" & CStr((i + 4))).Value = dgvName.Rows(i).Cells(0).Value.ToString
                        End If

                        ObjWorkSheet.Range("B" & CStr((i + 4))).Value = dgvName.Rows(i).Cells(1).Value
                        ObjWorkSheet.Range("C" & CStr((i + 4))).Value = dgvName.Rows(i).Cells(2).Value
                        ObjWorkSheet.Range("D" & CStr((i + 4))).Value = dgvName.Rows(i).Cells(3).Value
                    Next

                    ObjWorkBook.Save()
                    ' On success Excel is left open and visible with the saved workbook; only the
                    ' error path calls QuitExcel.
                    ObjExcel.Visible = True
                    ObjWorkBook = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = PreviousCulture

                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = PreviousCulture
                    MsgBox(ex.Message)

                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Reruns both queries with the current dates and filter boxes, which also refreshes the data
    ''' used by export and printing.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        ShowData()
        showReport()
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
    End Sub
   
    ''' <summary>
    ''' A success message appears only when gensumbyfood returns True; each failure path already
    ''' shows its own message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Cursor = Cursors.WaitCursor
        If gensumbyfood() = True Then
            System.Windows.Forms.MessageBox.Show("พิมพ์รายงานเรียบร้อย", "ผลการทำงาน", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds one semicolon-separated line per slip row from dt and sends the list to the printer
    ''' assigned to 'Report' in printmast. Line order: a "0" header with both dates, then a "2" date
    ''' line each time the day changes, then a "2" line per item, and finally two "1" total lines
    ''' for quantity and amount. It returns True only when print_command succeeds.
    ''' </summary>
    Function gensumbyfood() As Boolean

        Dim tmp As String = ""
        Dim tmp_UseVat As String
        Dim item1 As String
        Dim i As Integer
        Dim size As Double
        Dim counfood As Integer
        Dim printer_cashier As Integer
        Dim arr As New ArrayList

        tmp_UseVat = "Y"
        item1 = ""
        Dim lastdate As String = ""

        ' The id of the printer whose description is 'Report'; it is passed to checkPrinter_print
        ' below.
        printer_cashier = ObjAcc.ExecScalar("select printerid from printmast WHERE printdesc = 'Report'") 'select printerid
        printer_cashier = IIf(IsDBNull(printer_cashier), 0, printer_cashier)

        size = 0
        counfood = 0

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then

            'Insert Header 2
            item1 = "0"
            item1 = item1 & ";" & fdate.Text & ";"
            item1 = item1 & tdate.Text & ";"
            arr.Add(item1)
            item1 = ""

            For i = 0 To dt.Rows.Count - 1

                ' lastdate starts empty, so the first row always emits a date line, and rows of
                ' the same day, which are adjacent after the ORDER BY, share one date line.
                If lastdate <> dt.Rows(i)("o_date").ToString Then
                    ' Date
                    item1 = "2;"
                    item1 = item1 & dt.Rows(i)("o_date").ToString & ";"
                    item1 = item1 & ";"
                    item1 = item1 & ";"
                    arr.Add(item1)
                    item1 = ""
                    lastdate = dt.Rows(i)("o_date")
                End If

                item1 = "2;"

                ' Names are cut to 16 characters for the slip, so a 20-character name prints as
                ' its first 16.
                If dt.Rows(i)("ordfname").ToString.Length > 16 Then
                    item1 = item1 & dt.Rows(i)("ordfname").ToString.Substring(0, 16) & ";"
                Else
                    item1 = item1 & dt.Rows(i)("ordfname").ToString & ";"
                End If
                ' size adds up sumPrice and counfood adds up cnt across all rows; they become the
                ' two total lines after the loop.
                size = size + CDbl(dt.Rows(i)("sumPrice").ToString)

                counfood = counfood + CInt(dt.Rows(i)("cnt").ToString)
                item1 = item1 & dt.Rows(i)("cnt").ToString & ";"
                ' "#,###.00" gives 1234.5 as "1,234.50". Because # drops a leading zero, 0.5
                ' prints as ".50".
                item1 = item1 & Format(CDbl(dt.Rows(i)("sumPrice").ToString), "#,###.00") & ";"
                arr.Add(item1)
                item1 = ""
            Next

            item1 = "1;"
            item1 = item1 & "รวมจำนวนทั้งหมด;"
            item1 = item1 & counfood & ";"
            item1 = item1 & "จาน;"
            arr.Add(item1)
            item1 = ""
            ' Insert Data
            item1 = "1;"
            item1 = item1 & "คิดเป็นเงิน;"
            item1 = item1 & Format(size, "#,###.00") & ";"
            item1 = item1 & "บาท;"
            arr.Add(item1)
            item1 = ""

            ' A result of ";;;" after trimming means no printer is set up for this report, and
            ' nothing is printed.
            tmp = ObjAcc.checkPrinter_print(printer_cashier, "")

            If Trim(tmp) <> ";;;" Then
                If objprint.print_command(arr, "report", "sumbyfood", tmp, 1, "T", "I", "N") = True Then
                    arr.Clear()
                    Return True
                Else
                    MessageBox.Show("เกิดข้อผิดพลาดโปรดแจ้งเจ้าหน้าที่ระบบ!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

            Else
                arr.Clear()
                MessageBox.Show("ไม่ได้ต่อเครื่องพิมพ์สำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            arr.Clear()
            MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์รายงาน!!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

    End Function

End Class
