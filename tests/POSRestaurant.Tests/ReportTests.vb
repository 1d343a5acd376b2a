Imports System.Windows.Forms
Imports POS_Restaurant
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' Reports (MainMenu «รายงาน» → Report_frm). Each test sells through the program's own order, bill
''' and payment code (ManageCon and the statements Order, Order_Bill and Casheir run), then reads
''' the report the way a user opens it.
''' </summary>
Public Class ReportTests
    Private Shared ReadOnly Acc As New Manage.ManageCon

    ''' <summary>
    ''' Today's sales: table 1 pays cash (2 fried rice, 1 iced tea, a pad thai cancelled before the
    ''' bill), table 2 pays by card (1 tom yum, 2 water), table 3's bill (1 pad thai) is cancelled.
    ''' </summary>
    Friend Shared Sub SellToday()
        For Each t As String In {"ordtrans_sp", "ordtrans", "billctrl", "debt_detail", "opncashdrawer"}
            Pos.Query("pos_admin", "delete from " & t)
            Pos.Query("pos_admin_report", "delete from " & t)
        Next
        Sale("1", {{"ข้าวผัดกุ้ง", 2}, {"ชาเย็น", 1}, {"ผัดไทย", 1}}, 155, 200, 0, "")
        Sale("2", {{"ต้มยำกุ้ง", 1}, {"น้ำเปล่า", 2}}, 150, 0, 165, "VISA")
        Sale("3", {{"ผัดไทย", 1}}, 50, -1, 0, "")
    End Sub

    ''' <summary>
    ''' Orders the items on a table (Order_frm.SaveOrder → InsertOrder, Order.vb sends them), bills
    ''' them (Order_Bill: NewBill, UpdateOrder) and pays (Casheir: Bil_Buy) or, for cash -1, cancels
    ''' the bill (Order_Bill_Cancel). A third item on table 1 is cancelled before the bill
    ''' (Order_frm.StatusPagingAndMoveOrder.vb).
    ''' </summary>
    Private Shared Function Sale(ByVal table As String, ByVal items(,) As Object, ByVal total As Decimal,
                                 ByVal cash As Decimal, ByVal credit As Decimal, ByVal card As String) As Integer
        Dim billid As Integer
        ' Order_Bill.DiscountAndBilling.vb with SV_Charge "Y" and show_invoice "N": service is 10% rounded down, no VAT.
        Dim sv As Integer = Math.Floor(total * 10 / 100)
        Dim net As Decimal = total + sv
        Ui.Run(Sub()
                   For i As Integer = 0 To items.GetUpperBound(0)
                       Dim f As DataRow = Pos.Query("pos_admin", "select fodid, fodprice, fodname_eng from fodmast where fodname = @p0", items(i, 0)).Rows(0)
                       Dim ordid As Integer
                       Assert.True(Acc.InsertOrder(ordid, table, f("fodid"), items(i, 0), items(i, 0), 0, 0, items(i, 1), f("fodprice") * items(i, 1), 3, New ArrayList, "", f("fodname_eng"), f("fodname_eng")))
                       If i = 2 Then
                           Acc.ExecNonquery("update ordtrans set ordstat = 'ยกเลิก' , ordccldate = '" & New General().ChgDate(Now, 0) & "' ,ordcancreason ='สั่งผิด', ordcclnam = '" & UserDetail(0) & "' where ordid = " & ordid)
                       End If
                   Next
                   Acc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & table & "' and  ordbillto_lotid= 0 ")
                   Assert.True(Acc.NewBill(billid, table, 0, total, net, 0, 0, 0, "0000000", 0, 10, 0, "D", "D", sv, 0, 0, 0))
                   Acc.ExecNonquery("Update ordtrans set Real_commission = 0 , dis_percent = 0, dis_member = 0  where ordstat in ('ส่ง','ครัว') and ordbillto = '" & table & "'")
                   Acc.ExecNonquery("Update ordtrans set ordbill = " & billid & " , ordstat = 'บิล' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat = 'ครัว' and ordbillto = '" & table & "'")
                   If cash < 0 Then
                       Acc.ExecNonquery("update billctrl SET billctrl.bilstatus = 'ยกเลิก', bilcclrs = 'ลูกค้าเปลี่ยนใจ', bilccldt = '" & New General().ChgDate(CStr(Now), 0) & "',  bilcclnm = '" & UserDetail(0) & "' WHERE billid = " & billid)
                       Acc.ExecNonquery("Update ordtrans set ordstat = 'ครัว' where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & billid)
                   Else
                       Assert.True(Acc.Bil_Buy(billid, cash, credit, 0, cash + credit - net, If(card = "", "", "1234"), CInt(UserDetail(0)), 0, 0, "", card))
                       Acc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
                   End If
               End Sub)
        Return billid
    End Function

    ''' <summary>Types path into the report's save dialog once it shows and presses its Save button.</summary>
    Friend Shared Sub SaveAs(ByVal dialog As SaveFileDialog, ByVal path As String)
        IO.File.Delete(path)
        Dim save As Button = CType(GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), Button)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               If save.Visible Then
                                   t.Stop()
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                                   save.PerformClick()
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The rows each Crystal viewer on a form shows.</summary>
    Friend Shared Function Shown(ByVal f As Control) As List(Of DataTable)
        Dim r As New List(Of DataTable)
        For Each c As Control In f.Controls
            If TypeOf c Is CrystalReportViewer Then
                r.Add(TryCast(CType(c.Controls(0), DataGridView).DataSource, DataTable))
            Else
                r.AddRange(Shown(c))
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Exports copy Application.StartupPath\Template\*.xls. Under the test host that is the host's own
    ''' folder, so the templates built next to the program are put there once.
    ''' </summary>
    Private Shared Sub Templates()
        Dim dest As String = IO.Path.Combine(Application.StartupPath, "Template")
        If Not IO.Directory.Exists(dest) Then IO.Directory.CreateDirectory(dest)
        For Each f As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Template"))
            IO.File.Copy(f, IO.Path.Combine(dest, IO.Path.GetFileName(f)), True)
        Next
    End Sub

    ''' <summary>The text cells of an exported workbook's Sheet1, by address (A4, B7, ...).</summary>
    Private Shared Function Cells(ByVal path As String) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String)
        Using s As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(s).GetSheet("Sheet1")
            For Each row As NPOI.SS.UserModel.IRow In sheet
                For Each c As NPOI.SS.UserModel.ICell In row
                    r(c.Address.ToString()) = c.ToString()
                Next
            Next
        End Using
        Return r
    End Function

    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' MainMenu «รายงาน» → «รายงานขาย วัน/เดือน/ปี» → «พิมพ์ออก POS Printer»; work runs on Report_day
    ''' (each screen is modal on the one before, so each is answered after its handler returns), which then closes.
    ''' </summary>
    Private Shared Sub OnReportDay(ByVal work As Action(Of Report_day))
        Ui.OnDialog(Of Report_groupby_printer)(Sub(f) f.BeginInvoke(Sub()
                                                                          Ui.Click(f, "Button1")
                                                                          Ui.Click(f, "Button2")
                                                                      End Sub))
        Ui.OnDialog(Of Report_day)(Sub(f) f.BeginInvoke(Sub()
                                                              work(f)
                                                              Ui.Click(f, "Button2")
                                                          End Sub))
        Ui.Run(Sub()
                   POS_Restaurant.My.MyProject.Forms.MainMenu.Show()
                   Ui.Click(POS_Restaurant.My.MyProject.Forms.MainMenu, "Button2")
                   Ui.Click(POS_Restaurant.My.MyProject.Forms.Report_frm, "Button2")
               End Sub)
    End Sub

    ''' <summary>
    ''' MainMenu «รายงาน» → «รายงานขาย วัน/เดือน/ปี» → «พิมพ์ออก POS Printer» →
    ''' «ยอดขายประจำวัน»: print on the Report printer, then «ดูรายงาน (Excel)» to a file.
    ''' </summary>
    <Fact>
    Public Sub DailySalesPrintOnReportPrinterAndExcel()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Ui.Run(AddressOf Templates)
        Dim before As Integer = Pos.Printed("ReportPrinter").Length
        Dim xls As String = IO.Path.Combine(IO.Path.GetTempPath(), "w19_daily.xls")
        Ui.OnDialog(Of daily)(Sub(f) f.BeginInvoke(Sub()
                                                         Ui.Click(f, "Button1")
                                                         SaveAs(f.SaveFileDialog1, xls)
                                                         Ui.Click(f, "Button2")
                                                         f.Close()
                                                     End Sub))
        OnReportDay(Sub(f) Ui.Click(f, "Button13"))
        Assert.Equal({"พิมพ์รายงานเรียบร้อย"}, Ui.Messages.ToArray())
        Dim printed As String = Pos.Printed("ReportPrinter").Substring(before)
        ' Paid 170 (cash) + 165 (card); service 15 + 15; table 3's bill and a pad thai cancelled.
        Assert.Matches("ยอดรับสุทธิ\s+335\.00", printed)
        Assert.Matches("Service Charge\s+30\.00", printed)
        Assert.Matches("เครดิตรับมา\s+165\.00", printed)
        Assert.Matches("ยกเลิกบิล ทั้งหมด\s+1", printed)
        Assert.Matches("ข้าวผัดกุ้ง\s+2\s+120\.00", printed)
        Assert.Matches("ผัดไทย\s+1\s+50\.00", printed)
        ' The workbook holds the same lines where previewdata_daily writes them (label in A, figure in B).
        Dim c As Dictionary(Of String, String) = Cells(xls)
        Dim net As String = c.First(Function(k) k.Value.StartsWith("ยอดรับสุทธิ")).Key
        Assert.Equal(335D, CDec(c("B" & net.Substring(1))))
        Dim rice As String = c.First(Function(k) k.Value.Trim() = "ข้าวผัดกุ้ง").Key
        Assert.Equal(2D, CDec(c("B" & rice.Substring(1))))
        Assert.Equal(120D, CDec(c("C" & rice.Substring(1))))
    End Sub

    ''' <summary>
    ''' With VAT included at 7%, the daily report's VAT is the 7/107 share of the gross
    ''' (335 gives 21.92) and net sales the rest (313.08).
    ''' </summary>
    <Fact>
    Public Sub DailySalesVatIncludedIsTheShareOfTheGross()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Dim saved() As String = {ShareValue.Vat_Type, ShareValue.Vat_Percent}
        ShareValue.SetParameter("Vat_Type", "I") : ShareValue.SetParameter("Vat_Percent", "7")
        Try
            Dim before As Integer = Pos.Printed("ReportPrinter").Length
            Ui.OnDialog(Of daily)(Sub(f) f.BeginInvoke(Sub()
                                                             Ui.Click(f, "Button1")
                                                             f.Close()
                                                         End Sub))
            OnReportDay(Sub(f) Ui.Click(f, "Button13"))
            Dim printed As String = Pos.Printed("ReportPrinter").Substring(before)
            Assert.Matches("ภาษีมูลค่าเพิ่ม\s+21\.92", printed)
            Assert.Matches("ยอดขายสุทธิ\s+313\.08", printed)
        Finally
            ShareValue.SetParameter("Vat_Type", saved(0)) : ShareValue.SetParameter("Vat_Percent", saved(1))
        End Try
    End Sub

    ''' <summary>
    ''' «ยอดขายประจำเดือน» and then «ยอดขายประจำปี» on the one daily screen, whose date pickers
    ''' stay hidden for both; each prints, the year with today's sales.
    ''' </summary>
    <Fact>
    Public Sub YearDetailPrintsAfterMonthly()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Dim before As Integer = Pos.Printed("ReportPrinter").Length
        OnReportDay(Sub(f)
                        For Each b As String In {"Button8", "Button3"}
                            Ui.OnDialog(Of daily)(Sub(d) d.BeginInvoke(Sub()
                                                                           Ui.Click(d, "Button1")
                                                                           d.Close()
                                                                       End Sub))
                            Ui.Click(f, b)
                        Next
                    End Sub)
        Assert.Equal({"พิมพ์รายงานเรียบร้อย", "พิมพ์รายงานเรียบร้อย"}, Ui.Messages.ToArray())
        Assert.Matches("รายงานขายประจำปี[\s\S]*ยอดรับสุทธิ\s+335\.00", Pos.Printed("ReportPrinter").Substring(before))
    End Sub

    ''' <summary>
    ''' «สรุปยอดขายประจำปี» on the daily screen covers the year chosen in its list (last year, with one
    ''' paid bill of 120), not today's sales.
    ''' </summary>
    <Fact>
    Public Sub YearSumPrintsTheChosenYear()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Pos.Query("pos_admin", "insert into billctrl(bilcdate, biltblnm, billtbllot, bilbeforetotal, biltotal, bilstatus, Vat_Value, SV_value, pos_date) " &
                  "values (@p0, '9', 0, 120, 120, @p1, 0, 0, @p0)", New Date(Now.Year - 1, 6, 15), "จ่าย")
        Dim before As Integer = Pos.Printed("ReportPrinter").Length
        Ui.OnDialog(Of daily)(Sub(d) d.BeginInvoke(Sub()
                                                       d.ComboBox2.SelectedIndex = 1
                                                       Ui.Click(d, "Button1")
                                                       d.Close()
                                                   End Sub))
        OnReportDay(Sub(f) Ui.Click(f, "Button7"))
        Assert.Matches("ยอดรับสุทธิ\s+120\.00", Pos.Printed("ReportPrinter").Substring(before))
    End Sub

    ''' <summary>
    ''' Report screens opened from Report_frm and Report_cat show in their viewers what
    ''' was sold; rptRe_Name prints the same on the Report printer and frmBillDetail exports it.
    ''' </summary>
    <Fact>
    Public Sub ReportScreensShowTodaysSalesInViewerPrinterAndWorkbook()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        SellToday()
        Ui.Run(AddressOf Templates)
        Dim xls As String = IO.Path.Combine(IO.Path.GetTempPath(), "w19_bills.xls")
        Dim rows As New Dictionary(Of String, DataTable)
        Dim before As Integer = Pos.Printed("ReportPrinter").Length
        Dim open As Action(Of String, String) = Sub(button, screen)
                                                    Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                                                    menu.Show()
                                                    Ui.Click(menu, button)
                                                    Dim f As Form = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Name = screen)
                                                    rows(screen) = Shown(f).First()
                                                End Sub
        Ui.OnDialog(Of Report_cat)(Sub(f) f.BeginInvoke(Sub()
                                                              Ui.Click(f, "Button24")
                                                              Ui.Click(f, "Button3")
                                                              Ui.Click(f, "Button2")
                                                          End Sub))
        Ui.Run(Sub()
                   open("Button1", "frmBillDetail")
                   open("Button8", "Rpt_cancel_Order")
                   open("Button23", "rptCredit2")
                   open("Button19", "rptSales_currenttimex")
                   Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                   menu.Show()
                   Ui.Click(menu, "Button22")
                   rows("rptRe_Name") = Shown(Opened(Of rptRe_Name)()).First()
                   rows("rptPayment") = Shown(Opened(Of rptPayment)()).First()
                   Ui.Click(Opened(Of rptRe_Name)(), "ToolStripButton1")
                   Dim bills As frmBillDetail = Opened(Of frmBillDetail)()
                   SaveAs(bills.SaveFileDialog1, xls)
                   Ui.Click(bills, "tbExport")
               End Sub)
        Dim bill As DataTable = rows("frmBillDetail")
        Assert.Equal({"1", "2"}, bill.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("biltblnm"))).ToArray())
        Assert.Equal(335D, bill.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("biltotal"))))
        Assert.Equal(305D, bill.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("bilbeforetotal"))))
        Assert.Equal("ผัดไทย|1|50.00|สั่งผิด", String.Join("|", rows("Rpt_cancel_Order").Rows(0).ItemArray.Skip(1).Take(4)))
        Assert.Equal("VISA", rows("rptCredit2").Rows.Cast(Of DataRow).Single()("credit_type"))
        Assert.Equal(165D, CDec(rows("rptCredit2").Rows(0)("billcredit_receive")))
        Assert.Equal(335D, CDec(rows("rptSales_currenttimex").Rows(0)("get_get")))
        Assert.Equal(170D, CDec(rows("rptSales_currenttimex").Rows(0)("cash_get")))
        Assert.Equal(305D, rows("rptRe_Name").Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("sumPrice"))))
        Assert.Equal({170D, 165D}, rows("rptPayment").Rows.Cast(Of DataRow).Select(Function(r) CDec(r("biltotal"))).ToArray())
        Dim printed As String = Pos.Printed("ReportPrinter").Substring(before)
        Assert.Matches("ข้าวผัดกุ้ง\s+2\s+120\.00", printed)
        ' BillDetail.xls: one bill a row from row 4 in the grid's column order: billid in A, bilbeforetotal in F, biltotal in J.
        Dim c As Dictionary(Of String, String) = Cells(xls)
        Assert.Equal(bill.Rows(0)("billid").ToString(), c("A4"))
        Assert.Equal({155D, 170D, 165D}, {CDec(c("F4")), CDec(c("J4")), CDec(c("J5"))})
    End Sub

    ''' <summary>
    ''' Ledger entries written as frmAccounting writes them, read by rptAccount_Daily (by day
    ''' and by month), rptAnnual_Account and rptBuyAccount; a cancelled entry (status C) is left out.
    ''' </summary>
    <Fact>
    Public Sub AccountingReportsByDayMonthAndYear()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        Pos.Query("pos_admin", "delete from Accounting")
        Dim cat As Object = Pos.Scalar("insert into AccItemCategory (CatName) values ('วัตถุดิบ'); select max(CatID) from AccItemCategory")
        Dim unit As Object = Pos.Scalar("insert into Unit (UnitName) values ('กก.'); select max(UnitID) from Unit")
        For Each e As Object() In {New Object() {"I", "ขายเศษอาหาร", 1, 500, "A"}, New Object() {"P", "กุ้ง", 2, 200, "A"}, New Object() {"P", "หมู", 1, 90, "C"}}
            Pos.Query("pos_admin", "Insert Into Accounting(Acc_type,ItemName,CatID,Quanlity,UnitID,Amount,AvgCost,Remark,CreateDate,CreateUser,SupID,Status,pos_date)values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,'',getdate(),@p7,0,@p8,@p9)",
                      e(0), e(1), cat, e(2), unit, e(3), e(3) / e(2), UserDetail(2), e(4), New General().ChgDate(ShareValue.pos_date, 0))
        Next
        Dim rows As New Dictionary(Of String, DataTable)
        Ui.OnDialog(Of Report_acc)(Sub(f) f.BeginInvoke(Sub()
                                                              Ui.Click(f, "Button13")
                                                              Ui.Click(f, "Button3")
                                                              Ui.Click(f, "Button2")
                                                          End Sub))
        Ui.Run(Sub()
                   Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                   menu.Show()
                   Ui.Click(menu, "Button12")
                   Dim daily As rptAccount_Daily = Opened(Of rptAccount_Daily)()
                   rows("day") = Shown(daily).First()
                   daily.RadioButton2.Checked = True
                   Ui.Click(daily, "ToolStripButton1")
                   rows("month") = Shown(daily).First()
                   rows("year") = Shown(Opened(Of rptAnnual_Account)()).First()
                   POS_Restaurant.My.MyProject.Forms.Report_frm.Show()
                   Ui.Click(POS_Restaurant.My.MyProject.Forms.Report_frm, "Button11")
                   rows("buy") = Shown(Opened(Of rptBuyAccount)()).First()
               End Sub)
        Dim d As DataRow = rows("day").Rows.Cast(Of DataRow).Single()
        Assert.Equal({500D, 200D, 300D}, {CDec(d("Income")), CDec(d("Payment")), CDec(d("remain"))})
        Assert.Equal(500D, CDec(rows("month").Rows.Cast(Of DataRow).Single()("Income")))
        Dim y As DataRow = rows("year").Rows.Cast(Of DataRow).Single(Function(r) Not IsDBNull(r("Income")) AndAlso CDec(r("Income")) <> 0)
        Assert.Equal({500D, 200D}, {CDec(y("Income")), CDec(y("Payment"))})
        Assert.Equal("กุ้ง", rows("buy").Rows.Cast(Of DataRow).Single()("ItemName"))
    End Sub

    ''' <summary>
    ''' MainMenu «ฐานข้อมูล History» makes the reports read pos_admin_report;
    ''' the stock and commission reports stay shut while Show_Stock and show_Commission are "N".
    ''' </summary>
    <Fact>
    Public Sub HistoryCatalogIsReadOnceChosen()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Dim current, history As DataTable
        Ui.Run(Sub()
                   ' End of day copies the paid and cancelled bills into the history catalog (Backup_db_frm).
                   Acc.BackupDatabase_bill("billctrl", 0)
                   Acc.BackupDatabase("empmast", 0)
                   Pos.Query("pos_admin", "update billctrl set biltotal = 0")
                   Dim main As POS_Restaurant.MainMenu = POS_Restaurant.My.MyProject.Forms.MainMenu
                   main.Show()
                   Ui.Click(main, "MHistoryToolStripMenuItem")
                   Ui.Click(main, "Button2")
                   Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                   Assert.Contains("History", menu.Text)
                   Assert.False(menu.Button13.Enabled OrElse menu.Button14.Enabled OrElse menu.Button20.Enabled OrElse menu.Button6.Enabled)
                   Ui.Click(menu, "Button1")
                   history = Shown(Opened(Of frmBillDetail)()).First()
                   Opened(Of frmBillDetail)().Close()
                   Ui.Click(main, "MToolStripMenuItem")
                   main.Show()
                   Ui.Click(main, "Button2")
                   menu = POS_Restaurant.My.MyProject.Forms.Report_frm
                   Assert.DoesNotContain("History", menu.Text)
                   Ui.Click(menu, "Button1")
                   current = Shown(Opened(Of frmBillDetail)()).First()
                   Opened(Of frmBillDetail)().Close()
               End Sub)
        Assert.Equal(335D, history.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("biltotal"))))
        Assert.Equal(0D, current.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("biltotal"))))
    End Sub

    ''' <summary>
    ''' rptAnnual_Account lists this year's months in calendar order, January before February, not
    ''' in the order of their Thai names.
    ''' </summary>
    <Fact>
    Public Sub AnnualAccountListsMonthsInCalendarOrder()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        Pos.Query("pos_admin", "delete from Accounting")
        For Each m As Integer In {1, 2}
            Pos.Query("pos_admin", "Insert Into Accounting(Acc_type,ItemName,CatID,Quanlity,UnitID,Amount,AvgCost,Remark,CreateDate,CreateUser,SupID,Status,pos_date)values('I','ขายเศษอาหาร',0,1,0,@p0,@p0,'',getdate(),@p1,0,'A',@p2)",
                      m * 100, UserDetail(2), New Date(Now.Year, m, 1))
        Next
        Dim rows As DataTable = Nothing
        Ui.Run(Sub()
                   Dim f As New rptAnnual_Account
                   f.Show()
                   rows = Shown(f).First()
                   f.Close()
               End Sub)
        Assert.Equal({"มกราคม", "กุมภาพันธ์"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("month1"))).ToArray())
        Assert.Equal({100D, 200D}, rows.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Income"))).ToArray())
    End Sub

    ''' <summary>
    ''' «รายงานสินค้าขายดี» (rptBestseller) for the current month counts this year's sales only;
    ''' the tom yum sold in this month a year ago stays out.
    ''' </summary>
    <Fact>
    Public Sub BestsellerMonthLeavesTheSameMonthOfLastYearOut()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        SellToday()
        Pos.Query("pos_admin", "update ordtrans set pos_date = @p0 where ordfname = @p1", Now.AddYears(-1), "ต้มยำกุ้ง")
        Dim rows As DataTable = Nothing
        Ui.Run(Sub()
                   Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                   menu.Show()
                   Ui.Click(menu, "Button9")
                   Dim f As rptBestseller = Opened(Of rptBestseller)()
                   f.RbMonth.Checked = True
                   Ui.Click(f, "TbReport")
                   rows = Shown(f).First()
                   f.Close()
               End Sub)
        Dim names As String() = rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ordfname"))).ToArray()
        Assert.Contains("ข้าวผัดกุ้ง", names)
        Assert.DoesNotContain("ต้มยำกุ้ง", names)
    End Sub

    ''' <summary>
    ''' An Excel export gives back the culture the program runs in. After «ยอดขายปัจจุบัน»
    ''' (rptSales_currenttimex) exports, amounts still format with "฿" and times with AM/PM.
    ''' </summary>
    <Fact>
    Public Sub ExportKeepsTheRunningCulture()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        SellToday()
        Ui.Run(AddressOf Templates)
        Dim xls As String = IO.Path.Combine(IO.Path.GetTempPath(), "w46_current.xls")
        Dim culture As Globalization.CultureInfo = Nothing
        Ui.Run(Sub()
                   Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
                   menu.Show()
                   Ui.Click(menu, "Button19")
                   Dim f As rptSales_currenttimex = Opened(Of rptSales_currenttimex)()
                   SaveAs(f.SaveFileDialog1, xls)
                   Ui.Click(f, "tbExport")
                   culture = Threading.Thread.CurrentThread.CurrentCulture
                   f.Close()
               End Sub)
        Assert.Equal("฿", culture.NumberFormat.CurrencySymbol)
        Assert.Equal("PM", culture.DateTimeFormat.PMDesignator)
        ' Sales_CurrentTime.xls: the day's one row at row 4, net received in J.
        Assert.Equal(335D, CDec(Cells(xls)("J4")))
    End Sub

    ''' <summary>Opens rptCredit2 from the report menu, picks operator and card, and presses «รายงาน».</summary>
    Private Shared Function RefreshCredit(ByVal op As String, ByVal card As String, Optional ByVal daysBack As Integer = 0) As rptCredit2
        Dim menu As Report_frm = POS_Restaurant.My.MyProject.Forms.Report_frm
        menu.Show()
        Ui.Click(menu, "Button23")
        Dim f As rptCredit2 = Opened(Of rptCredit2)()
        f.fdate.Value = f.fdate.Value.AddDays(-daysBack)
        f.tdate.Value = f.tdate.Value.AddDays(-daysBack)
        f.op_tbx.Text = op
        f.cbxType.Text = card
        Ui.Click(f, "TbReport")
        Return f
    End Function

    ''' <summary>
    ''' «หรือ» with «ทั้งหมด» lists the card bills of the range only, in the viewer and in the grid
    ''' the export writes: not the cash bill, here paid a year ago.
    ''' </summary>
    <Fact>
    Public Sub OrAllCardsListsCardBillsOfTheRangeOnly()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        SellToday()
        Pos.Query("pos_admin", "update billctrl set pos_date = @p0 where biltblnm = '1'", Now.AddYears(-1))
        Dim shown As DataTable = Nothing, grid As DataTable = Nothing
        Ui.Run(Sub()
                   Dim f As rptCredit2 = RefreshCredit("หรือ", "ทั้งหมด")
                   shown = ReportTests.Shown(f).First()
                   grid = CType(f.dgvCredit.DataSource, DataTable)
                   f.Close()
               End Sub)
        Assert.Equal({"VISA"}, shown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("credit_type"))).ToArray())
        Assert.Equal({"VISA"}, grid.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("credit_type"))).ToArray())
    End Sub

    ''' <summary>
    ''' «และ» with «ทั้งหมด» for yesterday, with no bills, refills the grid the export writes: it
    ''' no longer holds today's VISA bill from the first load.
    ''' </summary>
    <Fact>
    Public Sub AndAllCardsRefillsTheExportedGrid()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        SellToday()
        Dim shown As DataTable = Nothing
        Dim rows As Integer
        Ui.Run(Sub()
                   Dim f As rptCredit2 = RefreshCredit("และ", "ทั้งหมด", 1)
                   shown = ReportTests.Shown(f).First()
                   rows = f.dgvCredit.Rows.Count
                   f.Close()
               End Sub)
        Assert.Equal(0, shown.Rows.Count)
        Assert.Equal(0, rows)
    End Sub

    ''' <summary>A paid bill of 15 March last year, with its id.</summary>
    Private Shared Function PaidBillLastMarch(ByVal total As Decimal) As Object
        Return Pos.Scalar("insert into billctrl (bilstatus, pos_date, bilbeforetotal, SV_value, Vat_Value, biltotal, billcash_receive, bilchng, freebill) values (N'จ่าย', @p0, @p1, 0, 0, @p1, @p1, 0, 'N'); select max(billid) from billctrl",
                          New Date(Now.Year - 1, 3, 15), total)
    End Function

    ''' <summary>Shows a report screen in month mode for March of last year (the year combo's second item), as shown.</summary>
    Private Shared Function MarchOfLastYear(ByVal f As Form) As DataTable
        Dim rows As DataTable = Nothing
        Dim find = Function(name As String) f.Controls.Find(name, True)(0)
        Ui.Run(Sub()
                   f.Show()
                   CType(find("rbMonth"), RadioButton).Checked = True
                   CType(find("ComboBox1"), ComboBox).SelectedIndex = 2
                   CType(find("ComboBox2"), ComboBox).SelectedIndex = 1
                   Ui.Click(f, "TbReport")
                   rows = Shown(f).First()
                   f.Close()
               End Sub)
        Return rows
    End Function

    <Fact>
    Public Sub MonthReportsReadTheYearPicked()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        Dim billid As Object = PaidBillLastMarch(400D)
        Pos.Query("pos_admin", "insert into debt_detail (dept_owner, billid, debt_date, Payment, payment_date, deposit_amount, pos_date) values (N'คุณเอ', @p0, @p1, 0, @p1, 400, @p1)",
                  billid, New Date(Now.Year - 1, 3, 15))
        Dim rows As DataTable = MarchOfLastYear(New rptdebt_detail)
        Assert.Contains(CInt(billid), rows.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("billid"))))
        rows = MarchOfLastYear(New rptSales_currenttime)
        Assert.Equal(400D, CDec(rows.Rows.Cast(Of DataRow).Single()("get_get")))
    End Sub

    <Fact>
    Public Sub AccountDailyRangeAcrossMonthsIsInDateOrder()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ShareValue.select_database_history = "N"
        Pos.Query("pos_admin", "delete from Accounting")
        Dim y As Integer = Now.Year - 1
        For Each d As Date In {New Date(y, 2, 1), New Date(y, 1, 2)}
            Pos.Query("pos_admin", "Insert Into Accounting(Acc_type,ItemName,CatID,Quanlity,UnitID,Amount,AvgCost,Remark,CreateDate,CreateUser,SupID,Status,pos_date)values('I','ขายเศษอาหาร',0,1,0,100,100,'',getdate(),@p0,0,'A',@p1)",
                      UserDetail(2), d)
        Next
        Dim rows As DataTable = Nothing
        Ui.Run(Sub()
                   Dim f As New rptAccount_Daily
                   f.Show()
                   f.fdate.Value = New Date(y, 1, 1)
                   f.tdate.Value = New Date(y, 2, 28)
                   Ui.Click(f, "ToolStripButton1")
                   rows = Shown(f).First()
                   f.Close()
               End Sub)
        Assert.Equal({"02/01/" & y, "01/02/" & y}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("date1"))).ToArray())
    End Sub
End Class
