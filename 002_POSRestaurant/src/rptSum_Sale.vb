' Builds a sales summary by food item for a date range and an optional food group, shown both in a
' grid and in a Crystal report, with an export of the grid to an Excel template. On load the form
' fills the group list, then ShowData fills the grid and ShowReport binds the report; the refresh
' button repeats that pair of calls. Both methods read the same controls (fdate, tdate, op_tbx,
' cbx_grp) and pick one of two query families by the same date test, so their filters stay in
' step. The report instance on screen is kept in ShownReport so it can be closed when replaced or
' when the form is disposed.
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text.RegularExpressions

Public Class rptSum_Sale
    ''' <summary>
    ''' Runs every grid, group-list and report query; the report queries go through GetReportTable,
    ''' the others through GetDataTable or GetDataTableHis.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Reused: first holds the group names for the combo box, then each grid result that ShowData
    ''' binds to dgvcom.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Nothing until the first export creates an Excel COM instance.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' Supplies ChgDate, whose format-2 result is compared with SQL style-112 text and also parsed
    ''' with CInt, so it is expected to be an all-digit date string.
    ''' </summary>
    Dim objgen As New General
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the latest report query result handed to the Crystal report.
    ''' </summary>
    Dim dt2 As New DataTable
    ''' <summary>
    ''' The report currently bound to crvSale; ShowReport closes the previous one before replacing
    ''' it, and the Disposed handler closes the last one.
    ''' </summary>
    Dim ShownReport As CrysSum_Sale
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance

    Private Sub rptSum_Sale_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the report still on screen when the form goes away, since ShowReport only
        ' closes reports it replaces.
        General.CloseReport(ShownReport)
    End Sub

    Private Sub rptSum_Sale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag keeps the English labels from being applied twice if Load runs again on the
        ' same instance.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_rptSum_Sale()
            flag_eng = True
        End If

        ' Both ends of the range start at the current POS date, so the first report covers that
        ' single day.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date

        ' Order matters: init_sub must fill cbx_grp and set op_tbx before ShowData and ShowReport
        ' read them, and with both at "ไม่ระบุ" the first load takes the unfiltered query.
        Call init_sub()
        Call ShowData()
        Call ShowReport()

    End Sub

    ''' <summary>
    ''' Fills the group combo box with two fixed choices followed by every distinct group
    ''' description, then selects the first fixed choice.
    ''' </summary>
    Private Sub init_sub()
        Dim sql = "select distinct grpdesc from foodgrp order by grpdesc"
        Try
            ' A Nothing result becomes an empty table, so the loop adds no groups and only the two
            ' fixed entries remain.
            dt = If(ObjAcc.GetDataTable(sql, "tb1"), New DataTable)
            ' These two literal entries are tested by text in ShowData and ShowReport; renaming
            ' either here means changing every comparison there too.
            cbx_grp.Items.Add("ไม่ระบุ")
            cbx_grp.Items.Add("ทั้งหมด")
            For i As Integer = 0 To dt.Rows.Count - 1
                cbx_grp.Items.Add(dt.Rows(i)(0))
            Next
            ' Index 0 is "ไม่ระบุ", which together with op_tbx = "ไม่ระบุ" selects the unfiltered
            ' query on first load.
            cbx_grp.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try
        op_tbx.Text = "ไม่ระบุ"
    End Sub

    ''' <summary>
    ''' Fills dgvcom with per-day, per-item totals of paid order lines. Which query runs depends on
    ''' the date test and on the pairing of op_tbx with cbx_grp; more than one block can run in one
    ''' call, and then the later result replaces the grid source.
    ''' </summary>
    Sub ShowData()
        Dim strcom2 As String
        Dim fdgrp As String
        ' "ทั้งหมด" turns into an empty group value; any other text has single quotes doubled so
        ' it stays inside the SQL literal, e.g. Kid's becomes Kid''s.
        If cbx_grp.Text = "ทั้งหมด" Then
            fdgrp = ""
        Else
            fdgrp = cbx_grp.Text.Replace("'", "''")
        End If

        ' The older query family is used only when use_old_report is "Y" and either end of the
        ' range is at or below 20101216 as an integer; otherwise the billctrl-based family below
        ' runs.
        If ShareValue.use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 OrElse CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then
            'กลุ่มใดก็ได้
            If op_tbx.Text = "ไม่ระบุ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ไม่ระบุ" Then

                ' Groups by day (style 103 text), item and name; Total and Value1 are the same
                ' expression, price minus both discounts, with a null sum shown as 0, and tax1 is
                ' always 0.00.
                strcom2 = "SELECT  convert(varchar(11),ordtrans.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " WHERE convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                   " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                   " and ordstat = 'จ่าย'" & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),ordtrans.pos_date,103) "
                ' The history flag picks which connection the grid query goes to; the report
                ' queries in ShowReport do not make this choice.
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                ' A Nothing result leaves the grid showing whatever it held before.
                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If
            'หมวดใดหมวดหนึ่ง
            If op_tbx.Text = "หรือ" Then

                ' With "หรือ" the group test is ORed with the whole date range, so rows outside
                ' the range still match when their group equals fdgrp. When cbx_grp is "ทั้งหมด"
                ' or "ไม่ระบุ" the block above has already run, and this result replaces it.
                strcom2 = "SELECT  convert(varchar(11),ordtrans.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " WHERE ((convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                   " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "') " & _
                   " or fodmast.fodgrp='" & fdgrp & "') and ordstat = 'จ่าย'" & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),ordtrans.pos_date,103) "

                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If
            'เลือกครบทั้ง 2 ช่อง
            If op_tbx.Text = "และ" And (cbx_grp.Text <> "ทั้งหมด" And cbx_grp.Text <> "ไม่ระบุ") Then

                ' Runs only when "และ" is paired with a real group name; the date range and the
                ' group must both match.
                strcom2 = "SELECT  convert(varchar(11),ordtrans.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " WHERE convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                   " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                   " and fodmast.fodgrp='" & fdgrp & "' and ordstat = 'จ่าย'" & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),ordtrans.pos_date,103) "

                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If

            ' "ไม่ระบุ" with any other group choice matches none of the blocks above, so the grid
            ' keeps its previous data and only this warning is shown.
            If op_tbx.Text = "ไม่ระบุ" And (cbx_grp.Text <> "ไม่ระบุ") Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        Else
            'กลุ่มใดก็ได้
            If op_tbx.Text = "ไม่ระบุ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ไม่ระบุ" Then

                ' Same columns as the older query, but the day and the date range come from
                ' billctrl.pos_date through the bill join, and the bill must also carry the paid
                ' status.
                strcom2 = "SELECT  convert(varchar(11),billctrl.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                   " WHERE convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                   " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                   " and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),billctrl.pos_date,103) "
                ' As in the older family, the history flag chooses the connection for the grid
                ' only.
                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If
            'หมวดใดหมวดหนึ่ง
            If op_tbx.Text = "หรือ" Then

                ' The group test is ORed with the date range here as well, so matching-group rows
                ' from any date are included; the bill status test still applies to all rows.
                strcom2 = "SELECT  convert(varchar(11),billctrl.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                   " WHERE ((convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                    " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "') " & _
                     " or fodmast.fodgrp='" & fdgrp & "') and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),billctrl.pos_date,103) "

                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If
            'เลือกครบทั้ง 2 ช่อง
            If op_tbx.Text = "และ" And (cbx_grp.Text <> "ทั้งหมด" And cbx_grp.Text <> "ไม่ระบุ") Then

                ' Date range, group and both status tests must all hold.
                strcom2 = "SELECT  convert(varchar(11),billctrl.pos_date,103) As OD" & _
                   ",case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                   ",  ordtrans.ordfname" & _
                   ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                   ", Max(fodmast.fodprice) AS foodprice" & _
                   ",  Sum(ordtrans.ordprice) AS SumOfordprice" & _
                   ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                   ",  0.00 AS tax1" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                   ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                   " " & _
                   " FROM fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                   " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                   " WHERE convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                   " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                   " and fodmast.fodgrp='" & fdgrp & "' and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                   " GROUP BY old_fodid, ordtrans.ordfname, convert(varchar(11),billctrl.pos_date,103) "

                If ShareValue.select_database_history = "Y" Then
                    dt = ObjAcc.GetDataTableHis(strcom2, "tb1")
                Else
                    dt = ObjAcc.GetDataTable(strcom2, "tb1")
                End If

                If dt IsNot Nothing Then
                    dgvcom.DataSource = dt
                End If

            End If

            ' Same warning as in the older family; ShowReport repeats the same test, so one click
            ' can show it twice.
            If op_tbx.Text = "ไม่ระบุ" And (cbx_grp.Text <> "ไม่ระบุ") Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
       
    End Sub


    ''' <summary>
    ''' Builds a new report instance, fills it from a query chosen by the same tests as ShowData,
    ''' and swaps it into the viewer. The report queries add ShopName and the group, and list OD
    ''' last instead of first.
    ''' </summary>
    Private Sub ShowReport()
        Dim rpt2 As New CrysSum_Sale
        Dim strcom2, strcom3, strcom4 As String
        Dim fdgrp As String
        ' Same group value rules as ShowData, so the grid and the report filter alike.
        If cbx_grp.Text = "ทั้งหมด" Then
            fdgrp = ""
        Else
            fdgrp = cbx_grp.Text.Replace("'", "''")
        End If

        ' Must match the date test in ShowData, otherwise the grid and the report would come from
        ' different query families.
        If ShareValue.use_old_report = "Y" And (CInt(objgen.ChgDate(fdate.Text, 2)) <= 20101216 OrElse CInt(objgen.ChgDate(tdate.Text, 2)) <= 20101216) Then

            'กลุ่มใดก็ได้
            If op_tbx.Text = "ไม่ระบุ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ไม่ระบุ" Then

                ' Shop_detail is joined by comma with no condition, so each order line pairs with
                ' each Shop_detail row and ShopName joins the grouping; with one row in
                ' Shop_detail the totals match the grid query.
                strcom2 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ", ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ", Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),ordtrans.pos_date,103) As OD" & _
                       ",max(fodgrp) as fodgrp " & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " WHERE convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                        " and ordstat = 'จ่าย'" & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),ordtrans.pos_date,103) "

                ' GetReportTable is used whatever the history flag says.
                dt2 = ObjAcc.GetReportTable(strcom2, "tb2")
                
                ' Both branches bind the table, so an empty result still replaces the viewer
                ' content with an empty report.
                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            'หมวดใดหมวดหนึ่ง
            If op_tbx.Text = "หรือ" Then
                ' Same OR between the date range and the group as the grid's "หรือ" query; it runs
                ' after the block above when cbx_grp is "ทั้งหมด" or "ไม่ระบุ", and the last
                ' binding wins.
                strcom3 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ",   ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ",  Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ",  case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),ordtrans.pos_date,103) As OD" & _
                       ",max(fodgrp) as fodgrp " & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " WHERE ((convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "') " & _
                        " or fodmast.fodgrp='" & fdgrp & "') and ordstat = 'จ่าย'" & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),ordtrans.pos_date,103) "

                ' The table bound here replaces any bound by the block above.
                dt2 = ObjAcc.GetReportTable(strcom3, "tb2")

                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            'เลือกครบทั้ง 2 ช่อง
            If op_tbx.Text = "และ" And (cbx_grp.Text <> "ทั้งหมด" And cbx_grp.Text <> "ไม่ระบุ") Then
                ' Both the date range and the group must match, as in the grid's "และ" query.
                strcom4 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ", ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ", Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),ordtrans.pos_date,103) As OD " & _
                       ",max(fodgrp) as fodgrp" & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " WHERE convert(varchar(8),ordtrans.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),ordtrans.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                        " and fodmast.fodgrp='" & fdgrp & "' and ordstat = 'จ่าย'" & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),ordtrans.pos_date,103) "

                ' Bound whether empty or not, like the other blocks.
                dt2 = ObjAcc.GetReportTable(strcom4, "tb2")

                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            ' No block above matched, so rpt2 is never bound and the check at the end of the
            ' method closes it.
            If op_tbx.Text = "ไม่ระบุ" And (cbx_grp.Text <> "ไม่ระบุ") Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        Else
            'กลุ่มใดก็ได้
            If op_tbx.Text = "ไม่ระบุ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ไม่ระบุ" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "และ" And cbx_grp.Text = "ทั้งหมด" OrElse op_tbx.Text = "หรือ" And cbx_grp.Text = "ไม่ระบุ" Then

                ' The newer report family takes its date and bill status from billctrl through the
                ' bill join, like the grid's newer queries.
                strcom2 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ", ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ", Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),billctrl.pos_date,103) As OD" & _
                       ",max(fodgrp) as fodgrp " & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                        " WHERE convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                        " and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),billctrl.pos_date,103) "

                ' Empty or not, the result is bound the same way.
                dt2 = ObjAcc.GetReportTable(strcom2, "tb2")

                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            'หมวดใดหมวดหนึ่ง
            If op_tbx.Text = "หรือ" Then
                ' Date range ORed with the group, plus both status tests on every row.
                strcom3 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ",   ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ",  Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ",  case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),billctrl.pos_date,103) As OD" & _
                       ",max(fodgrp) as fodgrp " & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                        " WHERE ((convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "') " & _
                        " or fodmast.fodgrp='" & fdgrp & "') and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),billctrl.pos_date,103) "

                ' Replaces any table bound by the block above in the same call.
                dt2 = ObjAcc.GetReportTable(strcom3, "tb2")

                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            'เลือกครบทั้ง 2 ช่อง
            If op_tbx.Text = "และ" And (cbx_grp.Text <> "ทั้งหมด" And cbx_grp.Text <> "ไม่ระบุ") Then
                ' Date range, group and both status tests must all hold.
                strcom4 = "SELECT case when old_fodid is null then 'ไม่ระบุ' else old_fodid end as ordfood" & _
                        ", ordtrans.ordfname" & _
                        ",ltrim(ShopName) as ShopName" & _
                        ", Sum(ordtrans.ordqty) AS SumOfordqty" & _
                        ", Max(fodmast.fodprice) AS foodprice" & _
                        ", Sum(ordtrans.ordprice) AS SumOfordprice" & _
                        ", case when Sum(ordtrans.dis_percent+ordtrans.dis_member) is null then 0 else Sum(ordtrans.dis_percent+ordtrans.dis_member) end AS discount" & _
                        ", 0.00 AS tax1" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Total" & _
                        ", case when Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) is null then 0 else Sum(ordtrans.ordprice-(ordtrans.dis_percent+ordtrans.dis_member)) end AS Value1" & _
                        ", convert(varchar(11),billctrl.pos_date,103) As OD " & _
                       ",max(fodgrp) as fodgrp" & _
                        " FROM Shop_detail, fodmast INNER JOIN ordtrans ON fodmast.fodid = ordtrans.ordfood " & _
                        " inner join billctrl on ordtrans.ordbill = billctrl.billid " & _
                        " WHERE convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                        " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                        " and fodmast.fodgrp='" & fdgrp & "' and ordstat = 'จ่าย' and bilstatus = 'จ่าย' " & _
                        " GROUP BY old_fodid, ordtrans.ordfname, Shop_detail.ShopName,  convert(varchar(11),billctrl.pos_date,103) "

                ' Bound to the new report instance whatever the row count.
                dt2 = ObjAcc.GetReportTable(strcom4, "tb2")

                If dt2.Rows.Count > 0 Then
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                Else
                    rpt2.SetDataSource(dt2)
                    crvSale.ReportSource = rpt2
                End If
            End If
            ' Same warning case as in the older family; rpt2 stays unbound.
            If op_tbx.Text = "ไม่ระบุ" And (cbx_grp.Text <> "ไม่ระบุ") Then
                MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                op_tbx.Focus()
            End If
        End If
        ' The warning above binds no report, so the one shown stays and the unused one is closed.
        If crvSale.ReportSource Is rpt2 Then
            ' The previous report is closed only after the viewer has moved to rpt2, so the shown
            ' report is never one that has been closed.
            General.CloseReport(ShownReport)
            ShownReport = rpt2
        Else
            ' rpt2 was never shown, so it is closed here and ShownReport keeps the report still on
            ' screen.
            General.CloseReport(rpt2)
        End If
    End Sub

    ''' <summary>
    ''' Refresh re-reads the date boxes and both filters, grid first and then report, in the same
    ''' order as Load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call ShowData()
        Call ShowReport()
    End Sub

    ''' <summary>
    ''' Copies the Excel template to the chosen path, writes one row per grid row from sheet row 4
    ''' down, saves, and leaves the workbook open in a visible Excel window.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click


        Dim strFileName As String = ""


        ' Only .xls is offered, matching the template that is copied over the chosen file.
        SaveFileDialog1.Filter = "All Excel files|*.xls"
        SaveFileDialog1.Title = "Save an Excel file"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
            strFileName = SaveFileDialog1.FileName
        End If

        ' An empty grid or a cancelled dialog ends the export before the template is copied or
        ' Excel is touched, so no file is written.
        If dgvcom.Rows.Count = 0 OrElse strFileName = "" Then
            Exit Sub
        End If


        'ตรวจสอบ ระบบ windows ภาษาไทย จะมีปัญหาเรื่อง format การแสดงผล Date ของ msexcel
        Dim oldCI As System.Globalization.CultureInfo
        ' The culture is saved before the switch so both exits of the Try can put it back.
        oldCI = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Try
            Dim i, j As Integer

            ' A fresh Excel instance is created for each export and replaces the one made by the
            ' last export.
            ObjExcel = New Excel.ApplicationClass

            Dim xlBook As Excel.Workbook
            Dim xlSheet1 As Excel.Worksheet

            ' Overwrite is allowed, so an existing file at the chosen path is replaced by a fresh
            ' copy of the template before any data is written.
            System.IO.File.Copy(Application.StartupPath & "\Template\Sum_Sale.xls", strFileName, True)

            xlBook = ObjExcel.Workbooks.Open(strFileName)

            ' The template must contain a sheet named Sheet1 or this lookup fails and the Catch
            ' runs.
            xlSheet1 = xlBook.Worksheets("Sheet1")

            ' Row j goes to sheet row j + 4 with a running number j + 1, so the first grid row
            ' lands on row 4 numbered 1.
            For j = 0 To dgvcom.Rows.Count - 1
                xlSheet1.Range("A" & (j + 4)).Value = j + 1 'ที่พิมพ์ 1,2,3
                ' Grid cells follow the grid query's select order: 0 day, 1 item code, 2 item
                ' name, 3 quantity, 4 price, 5 gross, 6 discount.
                xlSheet1.Range("B" & (j + 4)).Value = dgvcom.Rows(j).Cells(0).Value
                xlSheet1.Range("C" & (j + 4)).Value = dgvcom.Rows(j).Cells(1).Value
                xlSheet1.Range("D" & (j + 4)).Value = dgvcom.Rows(j).Cells(2).Value
                xlSheet1.Range("E" & (j + 4)).Value = dgvcom.Rows(j).Cells(3).Value
                xlSheet1.Range("F" & (j + 4)).Value = dgvcom.Rows(j).Cells(4).Value
                xlSheet1.Range("G" & (j + 4)).Value = dgvcom.Rows(j).Cells(5).Value
                xlSheet1.Range("H" & (j + 4)).Value = dgvcom.Rows(j).Cells(6).Value
                xlSheet1.Range("I" & (j + 4)).Value = dgvcom.Rows(j).Cells(8).Value
                xlSheet1.Range("J" & (j + 4)).Value = dgvcom.Rows(j).Cells(7).Value
                xlSheet1.Range("K" & (j + 4)).Value = dgvcom.Rows(j).Cells(9).Value
            Next

            ' Saves to strFileName, the path the template was copied to.
            xlBook.Save()

            ' Excel is left running and visible for the user; on success nothing here quits it.
            ObjExcel.Visible = True
            xlBook = Nothing

            Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Set here on success and again in the Catch, so the thread leaves this handler in
            ' the culture it had on entry either way.
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

        Catch ex As Exception
            ' On failure QuitExcel is handed the instance created above; if the failure came
            ' before that assignment, it is handed the one left by an earlier export or Nothing.
            General.QuitExcel(ObjExcel)
            MsgBox(ex.Message)
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
        End Try
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        ' Closing raises Disposed, which closes the report still shown in the viewer.
        Me.Close()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
