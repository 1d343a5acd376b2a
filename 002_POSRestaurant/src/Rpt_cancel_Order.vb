' Shows cancelled order lines for a date range in a Crystal report viewer and in a grid, and can
' export the grid to an Excel workbook copied from a template. Load fills both date boxes and sets
' the window title from select_database_history, then calls showData. The refresh button calls
' showData again. showData runs one query and feeds the same table to a new report object and to
' the grid. ShownReport keeps the report now on screen so it can be closed when it is replaced or
' when the form is disposed, and the export reads only the grid that showData filled.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Globalization
Imports System.Threading
Imports POS_Restaurant.Manage

Public Class Rpt_cancel_Order
    Private objacc As New ManageCon
    Private ObjExcel As Excel.Application
    Dim objgen As New General
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Holds the report now bound to Crv_cancel so that the next showData call or Disposed can
    ''' close it.
    ''' </summary>
    Dim ShownReport As CrysCancel_Order
    Private Sub Rpt_cancel_Order_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Closes whichever report showData bound last.
        General.CloseReport(ShownReport)
    End Sub

    Private Sub Rpt_cancel_Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rpt_cancel_Order()
        End If
        ' Both bounds start at the current POS date, so the first load covers one business day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        If select_database_history = "Y" Then
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = "  ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If
        showData()
    End Sub
    ''' <summary>
    ''' Builds the report and refills the grid from a single query result, so both views show the
    ''' same rows.
    ''' </summary>
    Sub showData()
        Dim obj As New CrysCancel_Order
        Dim dt As New DataTable
        Dim sql As String = ""

        ' Clearing first keeps repeated refreshes from stacking duplicate rows.
        DataGridView1.Rows.Clear()

        ' tableno appends the lot id when it is positive. For example, ordbillto "T5" with lot 2
        ' gives "T5" followed by "2" padded to ten characters by char(10). The left join keeps
        ' cancellations whose ordcclnam matches no employee, and for those Emp_Name is null. Style
        ' 112 renders pos_date as yyyyMMdd, and both bounds are compared as strings and are
        ' inclusive.
        sql = " SELECT (ordbillto + case when ordbillto_lotid > 0 then cast(ordbillto_lotid as char(10)) else '' end) as tableno ,ordfname, ordqty as qty , ordprice," & _
              " ordcancreason,Emp_Name,ordccldate as vTime,ordtrans.pos_date from " & _
              " ordtrans left join empmast on ordtrans.ordcclnam = empmast.Emp_ID where " & _
              " ordstat = 'ยกเลิก' " & _
              " and " & _
              " convert(varchar(8),pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
              " and  " & _
              " convert(varchar(8),pos_date,112) <= '" & objgen.ChgDate(tdate.Text, 2) & "' "

        ' The screen title set on load tells the user which database GetReportTable reads.
        dt = objacc.GetReportTable(sql, "")

        If dt.Rows.Count > 0 Then
            obj.SetDataSource(dt)
            Crv_cancel.ReportSource = obj
        Else
            obj.SetDataSource(dt)
            Crv_cancel.ReportSource = obj
        End If
        ' The new report is already on the viewer, so closing the previous one here does not blank
        ' the display.
        General.CloseReport(ShownReport)
        ShownReport = obj

        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                ' Cells are matched by column name, so each grid column name must equal the query
                ' alias it receives.
                For i As Integer = 0 To dt.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("tableno").Value = dt.Rows(i).Item("tableno")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ordfname").Value = dt.Rows(i).Item("ordfname")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("qty").Value = dt.Rows(i).Item("qty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ordprice").Value = dt.Rows(i).Item("ordprice")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ordcancreason").Value = dt.Rows(i).Item("ordcancreason")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("Emp_Name").Value = dt.Rows(i).Item("Emp_Name")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("vTime").Value = dt.Rows(i).Item("vTime")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("pos_date").Value = dt.Rows(i).Item("pos_date")
                Next
            End If
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closing this form and then showing Report_frm returns the user to the report menu.
        Me.Close()
        Report_frm.Show()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        showData()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        If DataGridView1.Rows.Count > 0 Then
            Dim sourcefile As String = ""
            Dim row As Integer

            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                sourcefile = SaveFileDialog1.FileName
                ' Saved here so that both the success path and the Catch path can restore the
                ' caller's culture.
                Dim ct As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' Excel automation runs under en-US. The saved culture is set back on both the
                    ' success and the error path.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                    ObjExcel = New Excel.ApplicationClass
                    ' Overwrites the chosen file with the template. If the template is missing
                    ' under the Template folder beside the executable, control goes to the Catch
                    ' block.
                    System.IO.File.Copy(Application.StartupPath & "\Template\Cancelorder.xls", sourcefile, True)
                    Dim xlWorkBook As Excel.Workbook = ObjExcel.Workbooks.Open(sourcefile)

                    Dim xlWorkSheet As Excel.Worksheet = xlWorkBook.Worksheets.Item("Sheet1")

                    ' Grid row 0 lands on sheet row 4, which leaves rows 1 to 3 to the template.
                    ' Columns A to H take cells 0 to 7 by position, so the grid's column order
                    ' must match the template.
                    For row = 0 To DataGridView1.Rows.Count - 1
                        xlWorkSheet.Range("A" & row + 4).Value = DataGridView1.Rows(row).Cells(0).Value
                        xlWorkSheet.Range("B" & row + 4).Value = DataGridView1.Rows(row).Cells(1).Value
                        xlWorkSheet.Range("C" & row + 4).Value = DataGridView1.Rows(row).Cells(2).Value
                        xlWorkSheet.Range("D" & row + 4).Value = DataGridView1.Rows(row).Cells(3).Value
                        xlWorkSheet.Range("E" & row + 4).Value = DataGridView1.Rows(row).Cells(4).Value
                        xlWorkSheet.Range("F" & row + 4).Value = DataGridView1.Rows(row).Cells(5).Value
                        xlWorkSheet.Range("G" & row + 4).Value = DataGridView1.Rows(row).Cells(6).Value
                        xlWorkSheet.Range("H" & row + 4).Value = DataGridView1.Rows(row).Cells(7).Value
                    Next

                    xlWorkBook.Save()
                    ' On success Excel is left open and visible for the user. It is shut down only
                    ' on the error path.
                    ObjExcel.Visible = True

                    xlWorkBook = Nothing
                    Cursor.Current = Cursors.Default
                    System.Threading.Thread.CurrentThread.CurrentCulture = ct
                Catch ex As Exception
                    ' Quits the Excel instance created above so a failed export does not leave a
                    ' hidden process running.
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = ct
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            ' Reached when the grid has no rows, whether the query returned nothing or has not
            ' been run.
            MessageBox.Show("ไม่พบข้อมูล,โปรดกดปุ่มแสดงกราฟก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub
End Class
