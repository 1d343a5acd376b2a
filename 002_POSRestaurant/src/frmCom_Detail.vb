' Shows paid order lines with their commission for a date range, optionally narrowed by an
' employee, both in the grid dgvcom and in a report in crvCom, and can copy the grid into an Excel
' template. Load fills the employee list and the default operator through init_sub, then runs
' ShowData and ShowReport. The toolbar refresh runs the same pair. Both methods rebuild their SQL
' from the same controls, fdate, tdate, cbx_Emp and op_tbx, so the grid and the report follow the
' same filter rules. The report object on screen is held in shownRpt and released when it is
' replaced or when the form is disposed.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading
Imports System.Globalization

Public Class frmCom_Detail
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Load runs only once per form instance, so in practice this flag is set at most once.
    ''' </summary>
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' Every query on this form goes through this object. The grid uses GetDataTable or
    ''' GetDataTableHis, and the report uses GetReportTable.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Shared by init_sub, which uses it for the employee names, and ShowData, which uses it for
    ''' the grid rows. Each query result replaces the previous table.
    ''' </summary>
    Dim dt As New DataTable
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' The report currently bound to crvCom. ShowReport closes the old one before keeping a new
    ''' one, and Disposed closes the last one.
    ''' </summary>
    Dim shownRpt As CrysCom_Detail
    Dim objgen As New General
    Dim ds As New DataSet
    Public EmpID As Integer
    ''' <summary>
    ''' Result of the most recent report query in ShowReport. It is kept apart from dt, which feeds
    ''' the grid.
    ''' </summary>
    Dim dt2 As New DataTable
    Public SEmpID_for As Integer

    Private Sub frmCom_Detail_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the last report shown so it does not outlive the form. It is set to Nothing
        ' afterwards so no closed report is referenced.
        General.CloseReport(shownRpt)
        shownRpt = Nothing
    End Sub

    Private Sub frmCom_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English captions are applied before any data is loaded, so the filters and the
        ' report are built on the relabelled controls.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmCom_Detail()
            flag_eng = True
        End If
        ' Both ends of the range start at the shared POS date, so the first load covers a single
        ' day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        EmpID = 0
        ' init_sub must run before ShowData and ShowReport. It sets cbx_Emp to its first item and
        ' op_tbx to "ไม่ระบุ", which makes the first load take the unfiltered all-employees query.
        init_sub()

        ShowData()
        ShowReport()
    End Sub
    ''' <summary>
    ''' Fills cbx_Emp with two fixed choices followed by the employee names, and resets the operator
    ''' box.
    ''' </summary>
    Private Sub init_sub()

        Dim sql As String = "select distinct Emp_Name from empmast where Emp_Name not in ('TGT','IT') order by Emp_Name"
        Try
            ' A Nothing result is replaced by an empty table, so only the two fixed items are
            ' added and the loop below does nothing.
            dt = If(ObjAcc.GetDataTable(sql, "tb1"), New DataTable)
            ' The two fixed items are always at index 0 and 1, ahead of the names. Both ShowData
            ' and ShowReport compare cbx_Emp.Text against these exact strings.
            cbx_Emp.Items.Add("ไม่ระบุ")
            cbx_Emp.Items.Add("ทั้งหมด")
            For i As Integer = 0 To dt.Rows.Count - 1
                cbx_Emp.Items.Add(dt.Rows(i).Item(0))

            Next
            cbx_Emp.SelectedIndex = 0
        Catch ex As Exception
            ' Any failure while loading the names is shown to the user, and op_tbx is still reset
            ' on the next line.
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
        op_tbx.Text = "ไม่ระบุ"
    End Sub
    ''' <summary>
    ''' Fills dgvcom with paid order lines. It runs one or two of three queries, chosen by op_tbx
    ''' and cbx_Emp, against either the order dates alone or the bill dates.
    ''' </summary>
    Public Sub ShowData()
        Dim sql, sql_op, sql_join, sql_sub, sql_o_and, sql_sub_and, sql_empid As String

        ' With "ทั้งหมด" the name used in the queries is empty. Otherwise single quotes are
        ' doubled so that a name containing an apostrophe still forms a valid SQL literal.
        If cbx_Emp.Text = "ทั้งหมด" Then
            sql_sub_and = ""
        Else
            sql_sub_and = cbx_Emp.Text.Replace("'", "''")
        End If
        ' ChgDate(...,2) is compared against the text that SQL style 112 produces from pos_date,
        ' and here as a number against a fixed cutoff. Because And does not short-circuit, both
        ' CInt conversions run even when use_old_report is not "Y". A ChgDate result that is not
        ' numeric therefore throws here in every case.
        If ShareValue.use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 OrElse CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then

            ' This query has no employee filter. It is chosen when no employee narrowing applies:
            ' the first item with "ไม่ระบุ" or "และ", "ทั้งหมด" with "และ" or "หรือ", or "หรือ"
            ' with the first item.
            If (op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ไม่ระบุ") Then
                ' disPrice is the price less both discounts. For example, ordprice 100,
                ' dis_percent 10 and dis_member 5 give 85. orddate is rebuilt as dd/mm/yyyy
                ' hh:mi:ss from styles 103 and 108.
                sql = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103) as pos_date  " & _
                    "FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID)  " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' ORDER BY empmast.Emp_Name "
                ' When the history flag is "Y", the same SQL is run through the history accessor
                ' instead.
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql, "")
                Else
                    dt = ObjAcc.GetDataTable(sql, "")
                End If

                If Not dt Is Nothing Then
                    ' A Nothing result leaves the grid showing its previous rows rather than
                    ' clearing them.
                    dgvcom.DataSource = dt
                End If

            End If


            ' This block runs for "หรือ" whatever the employee choice. So when the block above
            ' also matched, this result is assigned to the grid last and replaces the one above.
            If op_tbx.Text = "หรือ" Then
                ' AND binds tighter than OR. A row therefore qualifies by being paid and inside
                ' the date range, or by belonging to the named employee with paid status at any
                ' date.
                sql_o_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty," & _
                    " ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103) as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID)  " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' or empmast.Emp_Name = '" & sql_sub_and & "' and ordtrans.ordstat = 'จ่าย'  " & _
                    "ORDER BY empmast.Emp_Name "
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql_o_and, "")
                Else
                    dt = ObjAcc.GetDataTable(sql_o_and, "")
                End If

                If Not dt Is Nothing Then
                    dgvcom.DataSource = dt
                End If
            End If
            ' Needs a real employee name. Both fixed items are excluded, so "และ" with either of
            ' them falls back to the unfiltered query above.
            If op_tbx.Text = "และ" And cbx_Emp.Text <> "ทั้งหมด" And cbx_Emp.Text <> "ไม่ระบุ" Then
                ' sql_sub_and still holds the escaped name while the right side is evaluated. It
                ' is overwritten with the full query only after the concatenation finishes.
                sql_sub_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103) as pos_date  " & _
                    "FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID)  " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
                    " and empmast.Emp_Name = '" & sql_sub_and & "' ORDER BY empmast.Emp_Name "
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql_sub_and, "")
                Else
                    dt = ObjAcc.GetDataTable(sql_sub_and, "")
                End If

                If Not dt Is Nothing Then
                    dgvcom.DataSource = dt
                End If
            End If

            ' An employee choice other than the first item, with no operator, runs no query, and
            ' the grid keeps its old rows. ShowReport repeats this check, so one refresh shows the
            ' warning twice.
            If op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        Else
            ' Same three cases as above, but here the range is taken from billctrl.pos_date. Order
            ' lines are kept only when their bill also has status 'จ่าย'.
            If (op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ไม่ระบุ") Then
                sql = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103) as pos_date  " & _
                    "FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID)  " & _
                    "inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' ORDER BY empmast.Emp_Name "
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql, "")
                Else
                    dt = ObjAcc.GetDataTable(sql, "")
                End If

                If Not dt Is Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If


            If op_tbx.Text = "หรือ" Then
                sql_o_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty," & _
                    " ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103) as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' or empmast.Emp_Name = '" & sql_sub_and & "' and ordtrans.ordstat = 'จ่าย'  " & _
                    "ORDER BY empmast.Emp_Name "
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql_o_and, "")
                Else
                    dt = ObjAcc.GetDataTable(sql_o_and, "")
                End If

                If Not dt Is Nothing Then
                    dgvcom.DataSource = dt
                End If
            End If
            If op_tbx.Text = "และ" And cbx_Emp.Text <> "ทั้งหมด" And cbx_Emp.Text <> "ไม่ระบุ" Then
                sql_sub_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103) as pos_date  " & _
                    "FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "'" & _
                    " and empmast.Emp_Name = '" & sql_sub_and & "' ORDER BY empmast.Emp_Name "
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(sql_sub_and, "")
                Else
                    dt = ObjAcc.GetDataTable(sql_sub_and, "")
                End If

                If Not dt Is Nothing Then
                    dgvcom.DataSource = dt
                End If
            End If

            If op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
       
    End Sub
    ''' <summary>
    ''' Builds a fresh CrysCom_Detail on each call and binds it to crvCom. The cases mirror
    ''' ShowData, so the report tracks the grid's filter.
    ''' </summary>
    Private Sub ShowReport()
        Dim rpt As New CrysCom_Detail
        Dim sql_refer As String
        Dim sql, sql_op, sql_join, sql_sub, sql_o_and, sql_sub_and, sql_empid As String

        If cbx_Emp.Text = "ทั้งหมด" Then
            sql_sub_and = ""
        Else
            sql_sub_and = cbx_Emp.Text.Replace("'", "''")
        End If
        ' Same date test as ShowData, with the same eager evaluation of both CInt calls.
        If ShareValue.use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 OrElse CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then
            ' In this method the "หรือ" block comes before the unfiltered one. When both match,
            ' for example "หรือ" with "ทั้งหมด", the unfiltered query is bound last and is what
            ' the report shows.
            If op_tbx.Text = "หรือ" Then
                sql_o_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty," & _
                    " ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103) as pos_date " & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' or empmast.Emp_Name = '" & sql_sub_and & "'" & _
                    " and ordtrans.ordstat = 'จ่าย'  ORDER BY empmast.Emp_Name "
                ' Always read through GetReportTable. The history flag that ShowData checks is not
                ' consulted for the report.
                dt2 = ObjAcc.GetReportTable(sql_o_and, "")
                ' Both branches bind the table. An empty result therefore shows an empty report
                ' rather than leaving the previous one on screen.
                If dt2.Rows.Count > 0 Then
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            ' As in ShowData, the escaped name is read into the query before sql_sub_and is
            ' overwritten with it.
            If op_tbx.Text = "และ" And cbx_Emp.Text <> "ทั้งหมด" And cbx_Emp.Text <> "ไม่ระบุ" Then
                sql_sub_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103) as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and empmast.Emp_Name = '" & sql_sub_and & "'" & _
                    " ORDER BY empmast.Emp_Name "
                dt2 = ObjAcc.GetReportTable(sql_sub_and, "")

                If dt2.Rows.Count > 0 Then
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            ' The unfiltered report query uses the same combinations as ShowData's unfiltered
            ' query.
            If (op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ไม่ระบุ") Then
                sql_refer = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),ordtrans.pos_date,103)  as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " WHERE ordtrans.ordstat = 'จ่าย' and convert(varchar(30),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' ORDER BY empmast.Emp_Name "
                dt2 = ObjAcc.GetReportTable(sql_refer, "")

                If dt2.Rows.Count > 0 Then
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            ' The second copy of the missing-operator warning. No report is bound in this case, so
            ' rpt is closed below.
            If op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        Else
            ' if new
            If op_tbx.Text = "หรือ" Then
                sql_o_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty," & _
                    " ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103) as pos_date " & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' or empmast.Emp_Name = '" & sql_sub_and & "'" & _
                    " and ordtrans.ordstat = 'จ่าย'  ORDER BY empmast.Emp_Name "
                dt2 = ObjAcc.GetReportTable(sql_o_and, "")

                If dt2.Rows.Count > 0 Then
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            If op_tbx.Text = "และ" And cbx_Emp.Text <> "ทั้งหมด" And cbx_Emp.Text <> "ไม่ระบุ" Then
                sql_sub_and = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103) as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' and empmast.Emp_Name = '" & sql_sub_and & "'" & _
                    " ORDER BY empmast.Emp_Name "
                dt2 = ObjAcc.GetReportTable(sql_sub_and, "")

                If dt2.Rows.Count > 0 Then
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    ' รายงาน
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            ' This runs after the "หรือ" block, so in the cases where both match, this unfiltered
            ' result is the one left on crvCom.
            If (op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ไม่ระบุ") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "และ" And cbx_Emp.Text = "ทั้งหมด") OrElse (op_tbx.Text = "หรือ" And cbx_Emp.Text = "ไม่ระบุ") Then
                sql_refer = " SELECT ordtrans.ordbill,ordtrans.ordtableno,empmast.Emp_Name, ordtrans.ordfname, ordtrans.ordqty, " & _
                    "ordtrans.ordprice-ordtrans.dis_percent-ordtrans.dis_member AS disPrice, ordtrans.Real_commission," & _
                    "CONVERT(VARCHAR(10),orddate,103) +' '+ convert(varchar(8),orddate,108) as orddate,convert(varchar(30),billctrl.pos_date,103)  as pos_date" & _
                    " FROM (ordtrans INNER JOIN empmast ON ordtrans.ordrcvnam = empmast.Emp_ID) " & _
                    " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                    "WHERE ordtrans.ordstat = 'จ่าย' and bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(30),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' ORDER BY empmast.Emp_Name "
                dt2 = ObjAcc.GetReportTable(sql_refer, "")

                If dt2.Rows.Count > 0 Then
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt2)
                    crvCom.ReportSource = rpt
                End If
            End If

            If op_tbx.Text = "ไม่ระบุ" And cbx_Emp.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
      
        ' Only a report that actually reached the viewer is kept. The previous one is closed first
        ' so that a single report is held at a time. A report that was never bound is closed at
        ' once.
        If crvCom.ReportSource Is rpt Then
            General.CloseReport(shownRpt)
            shownRpt = rpt
        Else
            General.CloseReport(rpt)
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the grid and then the report from the current filter controls.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ShowData()
        ShowReport()
    End Sub

    ''' <summary>
    ''' Copies the grid into a copy of the Commission_Detail.xls template saved under the chosen
    ''' name, then leaves Excel open on it.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click
        Dim MyFileXls As String = ""


        SaveFileDialog1.Filter = "All Excel files|*.xls"

        SaveFileDialog1.Title = "Save an Excel file"

        ' Cancelling the dialog ends the export before any file is touched.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If SaveFileDialog1.FileName <> "" Then
            MyFileXls = SaveFileDialog1.FileName
        End If

        If MyFileXls = "" Then
            Exit Sub
        End If

        ' The empty-grid check comes after the dialog, so with no rows nothing is copied or
        ' created.
        If dgvcom.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The thread culture is saved here and restored in Finally, so the en-US switch below is
        ' limited to the Excel work.
        Dim culture As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        Try

            ' Excel automation runs under en-US, so values written to cells are not interpreted
            ' through the workstation's regional settings.
            System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ObjExcel = New Excel.Application


            ' Overwrites any existing file at the chosen path with the template, then fills that
            ' copy in place.
            File.Copy(Application.StartupPath & "\Template\Commission_Detail.xls", MyFileXls, True)
            Dim MyBook As Excel.Workbook
            Dim MySheet As Excel.Worksheet
            MyBook = ObjExcel.Workbooks.Open(MyFileXls)
            ' Worksheets is taken from the application, not from MyBook, so it resolves against
            ' the workbook that is active, which is the one just opened.
            MySheet = CType(ObjExcel.Worksheets("Sheet1"), Excel.Worksheet)         'ชื่อ sheet1 
            Dim i As Integer

            ' Each grid row goes to sheet row i + 4, so the first data row is row 4 and rows 1 to
            ' 3 of the template are left as they are. Cells 0 to 8 follow the nine query columns,
            ' from ordbill through pos_date, into columns A to I.
            For i = 0 To dgvcom.Rows.Count - 1
                MySheet.Range("A" & i + 4).Value = dgvcom.Rows(i).Cells(0).Value
                MySheet.Range("B" & i + 4).Value = dgvcom.Rows(i).Cells(1).Value
                MySheet.Range("C" & i + 4).Value = dgvcom.Rows(i).Cells(2).Value
                MySheet.Range("D" & i + 4).Value = dgvcom.Rows(i).Cells(3).Value
                MySheet.Range("E" & i + 4).Value = dgvcom.Rows(i).Cells(4).Value
                MySheet.Range("F" & i + 4).Value = dgvcom.Rows(i).Cells(5).Value
                MySheet.Range("G" & i + 4).Value = dgvcom.Rows(i).Cells(6).Value
                MySheet.Range("H" & i + 4).Value = dgvcom.Rows(i).Cells(7).Value
                MySheet.Range("I" & i + 4).Value = dgvcom.Rows(i).Cells(8).Value
            Next i
            MyBook.Save()

            ' The workbook is saved and Excel is left open and visible for the user; this code
            ' does not quit it after a successful save.
            ObjExcel.Visible = True

            MyBook = Nothing

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Excel is shut down only on failure. After a successful save it stays running for the
            ' user.
            General.QuitExcel(ObjExcel)
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = culture

        End Try

    End Sub

    ''' <summary>
    ''' Returns to the Report_frm default instance before closing this form, which triggers Disposed
    ''' and releases the report.
    ''' </summary>
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Report_frm.Show()
        Me.Close()
    End Sub


End Class
