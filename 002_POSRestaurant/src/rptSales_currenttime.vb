' Builds a sales summary screen that totals paid, non-free bills from the billctrl table over a
' day range, a month or a year, and shows the totals both in the dgvBill grid and in a Crystal
' report viewer. Load and TbReport_Click set the date bounds and then call Showdata and ShowReport
' in that order. Each of those two methods runs its own query, so the grid and the report agree
' only because they share the same SQL and the same bounds. Day mode reads fdate and tdate
' directly, while month and year modes read from_date1 and to_date1, which TbReport_Click fills.
' The current report document is kept in ShownReport so it can be closed when replaced or when the
' form is disposed, and tbExport_Click copies the grid rows into an Excel template.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Management
Imports POS_Restaurant.Manage
Imports System.IO
Public Class rptSales_currenttime
    ''' <summary>
    ''' Runs every report query through GetReportTable, whose result is assigned to dt2 or dt3.
    ''' </summary>
    Dim ObjAcc As New ManageCon
    Dim dt As New DataTable
    ''' <summary>
    ''' dt2 holds the latest day-mode result and dt3 the latest month- or year-mode result; both are
    ''' reassigned on every Showdata and ShowReport call.
    ''' </summary>
    Dim dt2 As New DataTable
    Dim dt3 As New DataTable
    Dim dt4 As New DataTable
    ''' <summary>
    ''' Kept at form level so the Catch block in tbExport_Click can reach the Excel instance that
    ''' the Try block started.
    ''' </summary>
    Dim ObjExcel As Excel.Application
    ''' <summary>
    ''' The report document currently bound to crvSales. ShowReport closes the previous one before
    ''' storing the new one, and the Disposed handler closes the last one.
    ''' </summary>
    Dim ShownReport As ReportDocument
    Dim EngClass As New EngClass
    ''' <summary>
    ''' The values 1 to 12 are month numbers, so CInt of a selected ComboBox1 item gives the month
    ''' number used in TbReport_Click, while the member names are what the combo box shows.
    ''' </summary>
    Public Enum Monthx
        มกราคม = 1
        กุมภาพันธ์ = 2
        มีนาคม = 3
        เมษายน = 4
        พฤษภาคม = 5
        มิถุนายน = 6
        กรกฏาคม = 7
        สิงหาคม = 8
        กันยายน = 9
        ตุลาคม = 10
        พฤศจิกายน = 11
        ธันวาคม = 12
    End Enum
    ''' <summary>
    ''' Last day of the selected month as text; set only in month mode of TbReport_Click and used as
    ''' the day part of to_date1.
    ''' </summary>
    Dim var_day As String = ""
    ''' <summary>
    ''' Bounds for month and year modes, set in TbReport_Click before Showdata and ShowReport run;
    ''' day mode ignores them.
    ''' </summary>
    Public from_date1 As String
    Public to_date1 As String

#Region "rptVat_Disposed"
    ''' <summary>
    ''' Closes the last report document when the form goes away, since ShowReport only closes a
    ''' document when a new one replaces it.
    ''' </summary>
    Private Sub rptSales_currenttime_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        General.CloseReport(ShownReport)
    End Sub
#End Region

    ''' <summary>
    ''' Supplies ChgDate, which turns each date bound into the text that the queries compare against
    ''' pos_date.
    ''' </summary>
    Dim objgen As New General
#Region "Load"
    ''' <summary>
    ''' Sets the defaults so the first run is day mode over the POS date, fills the year and month
    ''' pickers, then runs Showdata and ShowReport once.
    ''' </summary>
    Private Sub rptSales_currenttime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In English mode EngClass adjusts the form before any defaults are set.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_rptSales_currenttime()
        End If
        ' Both bounds start at the same POS date, and day mode groups by date, so the first grid
        ' holds at most one row.
        fdate.Text = ShareValue.pos_date
        tdate.Text = ShareValue.pos_date
        rbDay.Checked = True
        ' Adds 51 years, from the current year down to 50 years back; for a current year Y the
        ' list runs Y, Y-1 … Y-50, and index 0 then selects Y.
        For i As Integer = 0 To 50 Step 1
            ComboBox2.Items.Add(Year(Now) - i)
        Next
        ComboBox2.SelectedIndex = 0
        ' The items are Monthx values rather than strings, so SelectedItem later converts to the
        ' month number in TbReport_Click.
        ComboBox1.Items.Add(Monthx.มกราคม)
        ComboBox1.Items.Add(Monthx.กุมภาพันธ์)
        ComboBox1.Items.Add(Monthx.มีนาคม)
        ComboBox1.Items.Add(Monthx.เมษายน)
        ComboBox1.Items.Add(Monthx.พฤษภาคม)
        ComboBox1.Items.Add(Monthx.มิถุนายน)
        ComboBox1.Items.Add(Monthx.กรกฏาคม)
        ComboBox1.Items.Add(Monthx.สิงหาคม)
        ComboBox1.Items.Add(Monthx.กันยายน)
        ComboBox1.Items.Add(Monthx.ตุลาคม)
        ComboBox1.Items.Add(Monthx.พฤศจิกายน)
        ComboBox1.Items.Add(Monthx.ธันวาคม)
        Dim svar As String = ""
        ' The two-digit current month picks the matching Monthx member; its name is set as the
        ' combo text and the member itself is stored in Tag.
        svar = Format(Now, "MM")
        Select Case svar
            Case "1", "01"
                ComboBox1.Text = Monthx.มกราคม.ToString
                ComboBox1.Tag = Monthx.มกราคม
            Case "2", "02"
                ComboBox1.Text = Monthx.กุมภาพันธ์.ToString
                ComboBox1.Tag = Monthx.กุมภาพันธ์
            Case "3", "03"
                ComboBox1.Text = Monthx.มีนาคม.ToString
                ComboBox1.Tag = Monthx.มีนาคม
            Case "4", "04"
                ComboBox1.Text = Monthx.เมษายน.ToString
                ComboBox1.Tag = Monthx.เมษายน
            Case "5", "05"
                ComboBox1.Text = Monthx.พฤษภาคม.ToString
                ComboBox1.Tag = Monthx.พฤษภาคม
            Case "6", "06"
                ComboBox1.Text = Monthx.มิถุนายน.ToString
                ComboBox1.Tag = Monthx.มิถุนายน
            Case "7", "07"
                ComboBox1.Text = Monthx.กรกฏาคม.ToString
                ComboBox1.Tag = Monthx.กรกฏาคม
            Case "8", "08"
                ComboBox1.Text = Monthx.สิงหาคม.ToString
                ComboBox1.Tag = Monthx.สิงหาคม
            Case "9", "09"
                ComboBox1.Text = Monthx.กันยายน.ToString
                ComboBox1.Tag = Monthx.กันยายน
            Case "10"
                ComboBox1.Text = Monthx.ตุลาคม.ToString
                ComboBox1.Tag = Monthx.ตุลาคม
            Case "11"
                ComboBox1.Text = Monthx.พฤศจิกายน.ToString
                ComboBox1.Tag = Monthx.พฤศจิกายน
            Case "12"
                ComboBox1.Text = Monthx.ธันวาคม.ToString
                ComboBox1.Tag = Monthx.ธันวาคม
        End Select
        Showdata()
        ShowReport()
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds dgvBill from scratch. It clears the rows, runs the query for whichever radio button
    ''' is checked, and appends one grid row per result row, copying eleven columns by name. The
    ''' grid, not the report, is what tbExport_Click writes to Excel.
    ''' </summary>
    Private Sub Showdata()
        dgvBill.Rows.Clear()
        Dim stsql As String
        If rbDay.Checked = True Then
            ' Day mode gives one row per calendar day, keyed by pos_date as style-103 text
            ' (dd/mm/yyyy). The IS NULL test keeps bills with no freebill value, since NULL <> 'Y'
            ' is not true in SQL. The date filter compares text: style 112 gives yyyymmdd, so the
            ' ChgDate bounds must use that same eight-character form for string order to match
            ' date order.
            stsql = " SELECT  convert(varchar(30),billctrl.pos_date,103) As BD, " & _
            "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
            "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
             " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
             ",   Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
             " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
             " ,sum(bildiscountp_amount) AS discount_percent " & _
             " ,sum(bildiscountpm_amount) AS discount_member " & _
             " ,Sum(biltotal) as get_get " & _
             "FROM billctrl  WHERE bilstatus= 'จ่าย' and ( freebill <> 'Y' or freebill is null) " & _
             " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
             " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
             "GROUP BY convert(varchar(30),billctrl.pos_date,103)"
            dt2 = ObjAcc.GetReportTable(stsql, "")
            ' An empty result leaves the grid empty, and Export then shows the no-data message.
            If dt2.Rows.Count > 0 Then
                ' Each result row adds one grid row; Rows.Count - 1 is the row just added, so its
                ' cells are filled in place, and the grid's column names must match the query
                ' aliases.
                For j As Integer = 0 To dt2.Rows.Count - 1 Step 1
                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("BD").Value = dt2.Rows(j).Item("BD")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("SumOfbilbeforetotal").Value = dt2.Rows(j).Item("SumOfbilbeforetotal")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("cash_get").Value = dt2.Rows(j).Item("cash_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("credit_get").Value = dt2.Rows(j).Item("credit_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("voucher").Value = dt2.Rows(j).Item("voucher")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_cash").Value = dt2.Rows(j).Item("discount_cash")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_amount").Value = dt2.Rows(j).Item("debt_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt2.Rows(j).Item("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_percent").Value = dt2.Rows(j).Item("discount_percent")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_member").Value = dt2.Rows(j).Item("discount_member")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("get_get").Value = dt2.Rows(j).Item("get_get")
                Next
            End If
        End If
        ' Month mode uses the same per-day grouping as day mode but takes its bounds from
        ' from_date1 and to_date1, so it lists one row for each day of the chosen month that has
        ' bills.
        If rbMonth.Checked = True Then
            ' cash_get counts the cash received minus the change for each bill, but 0 when no cash
            ' was received: a bill with 500 received and 120 change adds 380, and one with 0
            ' received adds 0 whatever bilchng holds. SumOfbilbeforetotal adds SV_value and
            ' Vat_Value to bilbeforetotal, and the debt and deposit sums are cast to two decimals.
            stsql = " SELECT  convert(varchar(30),billctrl.pos_date,103) As BD, " & _
               "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
               "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
                " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                ",  Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                " ,sum(bildiscountp_amount) AS discount_percent " & _
                " ,sum(bildiscountpm_amount) AS discount_member " & _
                " ,Sum(biltotal) as get_get " & _
                "FROM billctrl  WHERE bilstatus= 'จ่าย'and ( freebill <> 'Y' or freebill is null) " & _
                " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(from_date1, 2) & "' " & _
                " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(to_date1, 2) & "' " & _
                "GROUP BY convert(varchar(30),billctrl.pos_date,103)"
            dt3 = ObjAcc.GetReportTable(stsql, "")
            If dt3.Rows.Count > 0 Then
                For j As Integer = 0 To dt3.Rows.Count - 1 Step 1
                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("BD").Value = dt3.Rows(j).Item("BD")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("SumOfbilbeforetotal").Value = dt3.Rows(j).Item("SumOfbilbeforetotal")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("cash_get").Value = dt3.Rows(j).Item("cash_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("credit_get").Value = dt3.Rows(j).Item("credit_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("voucher").Value = dt3.Rows(j).Item("voucher")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_cash").Value = dt3.Rows(j).Item("discount_cash")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_amount").Value = dt3.Rows(j).Item("debt_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt3.Rows(j).Item("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_percent").Value = dt3.Rows(j).Item("discount_percent")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_member").Value = dt3.Rows(j).Item("discount_member")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("get_get").Value = dt3.Rows(j).Item("get_get")
                Next
            End If
        End If

        ' Year mode groups by month number instead of by day, so there are at most twelve rows,
        ' ordered by month number. BD is the text the CASE gives for each number, and month 12
        ' falls to the ELSE branch.
        If rbYear.Checked = True Then

            ' The year bounds from TbReport_Click lie within one year, so each month group holds
            ' only that year's bills even though the grouping ignores the year.
            stsql = " SELECT  case  " & _
                    " month(billctrl.pos_date) " & _
                            " when  1 then 'มกราคม' " & _
                            " when  2  then 'กุมภาพันธ์' " & _
                            " when  3  then 'มีนาคม' " & _
                            " when  4  then 'เมษายน' " & _
                            " when  5  then 'พฤษภาคม' " & _
                            " when  6  then 'มิถุนายน' " & _
                            " when  7  then 'กรกฏาคม' " & _
                            " when  8  then 'สิงหาคม' " & _
                            " when  9  then 'กันยายน' " & _
                            " when  10  then 'ตุลาคม' " & _
                            " when  11  then 'พฤศจิกายน' " & _
                            " else  'ธันวาคม' " & _
                            "end as BD ,  " & _
                   "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
                   "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
                    " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                    ",  Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                    " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                    " ,sum(bildiscountp_amount) AS discount_percent " & _
                    " ,sum(bildiscountpm_amount) AS discount_member " & _
                    " ,Sum(biltotal) as get_get " & _
                "FROM billctrl  WHERE bilstatus= 'จ่าย'and ( freebill <> 'Y' or freebill is null) " & _
                " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(from_date1, 2) & "' " & _
                " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(to_date1, 2) & "' " & _
                "GROUP BY  month(billctrl.pos_date) order by  month(billctrl.pos_date)"

            dt3 = ObjAcc.GetReportTable(stsql, "")
            If dt3.Rows.Count > 0 Then
                For j As Integer = 0 To dt3.Rows.Count - 1 Step 1
                    dgvBill.Rows.Add()
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("BD").Value = dt3.Rows(j).Item("BD")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("SumOfbilbeforetotal").Value = dt3.Rows(j).Item("SumOfbilbeforetotal")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("cash_get").Value = dt3.Rows(j).Item("cash_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("credit_get").Value = dt3.Rows(j).Item("credit_get")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("voucher").Value = dt3.Rows(j).Item("voucher")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_cash").Value = dt3.Rows(j).Item("discount_cash")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("debt_amount").Value = dt3.Rows(j).Item("debt_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("deposit_amount").Value = dt3.Rows(j).Item("deposit_amount")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_percent").Value = dt3.Rows(j).Item("discount_percent")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("discount_member").Value = dt3.Rows(j).Item("discount_member")
                    dgvBill.Rows(dgvBill.Rows.Count - 1).Cells("get_get").Value = dt3.Rows(j).Item("get_get")
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Binds a new report document to crvSales: CrystalSale2 for day and month modes, whose rows
    ''' are days, and CrystalSale3 for year mode, whose rows are months. It reruns the same SQL as
    ''' Showdata instead of reusing that method's table, so both copies of each query must change
    ''' together or the grid and the report will disagree.
    ''' </summary>
    Private Sub ShowReport()
        If rbYear.Checked = False Then
            Dim rpt As CrystalSale2 = New CrystalSale2
            Dim sql As String
            If rbDay.Checked = True Then
                sql = " SELECT  convert(varchar(30),billctrl.pos_date,103) As BD, " & _
                "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
                "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
                 " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher" & _
                 " , Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                 " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                 " ,sum(bildiscountp_amount) AS discount_percent " & _
                 " ,sum(bildiscountpm_amount) AS discount_member " & _
                " ,Sum(biltotal) as get_get " & _
                "FROM billctrl  WHERE bilstatus= 'จ่าย' and ( freebill <> 'Y' or freebill is null) " & _
                " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "' " & _
                " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' " & _
                "GROUP BY convert(varchar(30),billctrl.pos_date,103)"
                dt2 = ObjAcc.GetReportTable(sql, "")
                ' Both branches bind the table, so an empty range or a failed query replaces any
                ' earlier report with an empty one.
                If dt2.Rows.Count > 0 Then
                    rpt.SetDataSource(dt2)
                    crvSales.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt2)
                    crvSales.ReportSource = rpt
                End If
            End If
            If rbMonth.Checked = True Then
                sql = " SELECT  convert(varchar(30),billctrl.pos_date,103) As BD, " & _
                 "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
                 "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
                  " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                  ", Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                  " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                  " ,sum(bildiscountp_amount) AS discount_percent " & _
                  " ,sum(bildiscountpm_amount) AS discount_member " & _
                 " ,Sum(biltotal) as get_get " & _
                 "FROM billctrl  WHERE bilstatus= 'จ่าย' and ( freebill <> 'Y' or freebill is null) " & _
                 " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(from_date1, 2) & "' " & _
                 " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(to_date1, 2) & "' " & _
                 "GROUP BY convert(varchar(30),billctrl.pos_date,103)"
                dt3 = ObjAcc.GetReportTable(sql, "")
                If dt3.Rows.Count > 0 Then
                    rpt.SetDataSource(dt3)
                    crvSales.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt3)
                    crvSales.ReportSource = rpt
                End If
            End If
            ' The previous document is closed before its only reference is overwritten; the new
            ' one stays open while crvSales shows it.
            General.CloseReport(ShownReport)
            ShownReport = rpt
        Else
            ' Year mode uses CrystalSale3, fed by the month-grouped query that matches the year
            ' branch of Showdata.
            Dim rpt As CrystalSale3 = New CrystalSale3
            Dim sql As String
            If rbYear.Checked = True Then
                sql = " SELECT  case  " & _
                        "month(billctrl.pos_date) " & _
                                " when  1 then 'มกราคม' " & _
                                " when  2  then 'กุมภาพันธ์' " & _
                                " when  3  then 'มีนาคม' " & _
                                " when  4  then 'เมษายน' " & _
                                " when  5  then 'พฤษภาคม' " & _
                                " when  6  then 'มิถุนายน' " & _
                                " when  7  then 'กรกฏาคม' " & _
                                " when  8  then 'สิงหาคม' " & _
                                " when  9  then 'กันยายน' " & _
                                " when  10  then 'ตุลาคม' " & _
                                " when  11  then 'พฤศจิกายน' " & _
                                " else  'ธันวาคม' " & _
                                "end as BD , " & _
                       "Sum(bilbeforetotal+SV_value+Vat_Value) AS SumOfbilbeforetotal, " & _
                       "  Sum(case when billcash_receive = 0 then 0 else billcash_receive-bilchng end) as cash_get " & _
                        " ,Sum(billcredit_receive) as credit_get ,Sum(billvoucher_receive) as voucher " & _
                        ", Sum(bildiscountc) AS discount_cash , cast(Sum(debt_amount) as dec(10,2)) AS debt_amount " & _
                        " , cast(Sum(deposit_amount) as dec(10,2)) AS deposit_amount " & _
                        " ,sum(bildiscountp_amount) AS discount_percent " & _
                        " ,sum(bildiscountpm_amount) AS discount_member " & _
                        " ,Sum(biltotal) as get_get " & _
                    "FROM billctrl  WHERE bilstatus= 'จ่าย' and ( freebill <> 'Y' or freebill is null) " & _
                    " and  convert(varchar(8),billctrl.pos_date,112) >= '" & objgen.ChgDate(from_date1, 2) & "' " & _
                    " and   convert(varchar(8),billctrl.pos_date,112)  <= '" & objgen.ChgDate(to_date1, 2) & "' " & _
                    "GROUP BY  month(billctrl.pos_date) order by  month(billctrl.pos_date)"

                dt3 = ObjAcc.GetReportTable(sql, "")
                If dt3.Rows.Count > 0 Then
                    rpt.SetDataSource(dt3)
                    crvSales.ReportSource = rpt
                Else
                    rpt.SetDataSource(dt3)
                    crvSales.ReportSource = rpt
                End If
            End If
            General.CloseReport(ShownReport)
            ShownReport = rpt
        End If

    End Sub

#Region "tbExport"
    ''' <summary>
    ''' Writes the grid, not the report, into a copy of Sales_CurrentTime2.xls from the Template
    ''' folder under the application's startup path, then leaves Excel open and visible.
    ''' </summary>
    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click

        If dgvBill.Rows.Count > 0 Then
            Dim namepath As String = ""
            SaveFileDialog1.Filter = "All Excel files|*.xls"
            SaveFileDialog1.Title = "Save an Excel file"

            ' A cancelled dialog or an empty FileName means no file was chosen, and nothing is
            ' written.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                namepath = SaveFileDialog1.FileName
                Dim oldci As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                Try
                    ' The Excel interop calls run under en-US culture. Afterwards the thread
                    ' culture is set back to oldci, both after success and in the Catch block.
                    System.Threading.Thread.CurrentThread.CurrentCulture = _
                        New System.Globalization.CultureInfo("en-US")
                    ' A new Excel instance is started on every export and held in ObjExcel.
                    ObjExcel = New Excel.ApplicationClass()
                    ' Overwrite is allowed, so choosing an existing file replaces it with a fresh
                    ' template copy before any rows are written.
                    File.Copy(Application.StartupPath & "\Template\Sales_CurrentTime2.xls", namepath, True)
                    Dim wb As Excel.Workbook = ObjExcel.Workbooks.Open(namepath)
                    Dim ws As Excel.Worksheet = wb.Worksheets("Sheet1")
                    Dim i As Integer
                    ' Grid row i goes to sheet row i + 4, so rows 1 to 3 of the template are left
                    ' as they are: grid row 0 lands in A4:K4 and grid row 2 in A6:K6. Cells are
                    ' read by index 0 to 10, so the grid's column order decides which value goes
                    ' into columns A to K.
                    For i = 0 To dgvBill.Rows.Count - 1
                        ws.Range("A" & i + 4).Value = dgvBill.Rows(i).Cells(0).Value
                        ws.Range("B" & i + 4).Value = dgvBill.Rows(i).Cells(1).Value
                        ws.Range("C" & i + 4).Value = dgvBill.Rows(i).Cells(2).Value
                        ws.Range("D" & i + 4).Value = dgvBill.Rows(i).Cells(3).Value
                        ws.Range("E" & i + 4).Value = dgvBill.Rows(i).Cells(4).Value
                        ws.Range("F" & i + 4).Value = dgvBill.Rows(i).Cells(5).Value
                        ws.Range("G" & i + 4).Value = dgvBill.Rows(i).Cells(6).Value
                        ws.Range("H" & i + 4).Value = dgvBill.Rows(i).Cells(7).Value
                        ws.Range("I" & i + 4).Value = dgvBill.Rows(i).Cells(8).Value
                        ws.Range("J" & i + 4).Value = dgvBill.Rows(i).Cells(9).Value
                        ws.Range("K" & i + 4).Value = dgvBill.Rows(i).Cells(10).Value
                    Next
                    ' The workbook is saved to namepath and Excel is made visible instead of being
                    ' quit, so the saved file stays open for the user.
                    wb.Save()
                    ObjExcel.Visible = True
                    wb = Nothing
                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    System.Threading.Thread.CurrentThread.CurrentCulture = oldci
                Catch ex As Exception
                    General.QuitExcel(ObjExcel)
                    System.Threading.Thread.CurrentThread.CurrentCulture = oldci
                    ' Display the error that occurred.
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MessageBox.Show("ไม่พบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub
#End Region
 
#Region "Button Click"
    ''' <summary>
    ''' Recomputes the month or year bounds from the pickers, then refreshes the grid and the
    ''' report. In day mode the bounds are left alone, because fdate and tdate are read directly.
    ''' </summary>
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        If rbMonth.Checked = True Then
            ' Picks the last day of the selected month: month 2 gives 29, months 4, 6, 9 and 11
            ' give 30, and all others give 31. For example, June sets var_day to 30, so to_date1
            ' starts with 30 and ends with the year from ComboBox2.
            If CInt(ComboBox1.SelectedItem) = 2 Then
                var_day = "29"
            ElseIf CInt(ComboBox1.SelectedItem) = 4 OrElse CInt(ComboBox1.SelectedItem) = 6 OrElse CInt(ComboBox1.SelectedItem) = 9 OrElse CInt(ComboBox1.SelectedItem) = 11 Then
                var_day = "30"
            Else
                var_day = "31"
            End If
            ' The month range uses the year in ComboBox2, as year mode does.
            ' Both bounds are built day first, as dd/month/yyyy plus a time, and pass through
            ' objgen.ChgDate before they reach the query.
            from_date1 = "01/" & ComboBox1.SelectedItem & "/" & ComboBox2.Text & " 00:00:01 AM"
            to_date1 = var_day & "/" & ComboBox1.SelectedItem & "/" & ComboBox2.Text & " 11:59:59 PM"
        End If
        ' Year mode spans 1 January to 31 December of the year in ComboBox2; this one-year span is
        ' what keeps the month grouping in the year query unambiguous.
        If rbYear.Checked = True Then
            from_date1 = "01/01/" & ComboBox2.Text & " 00:00:01 AM"
            to_date1 = "31/12/" & ComboBox2.Text & " 11:59:59 PM"
        End If
        Showdata()
        ShowReport()
    End Sub

    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
    End Sub

#End Region


End Class
