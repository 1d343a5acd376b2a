Imports POS_Restaurant
Imports System.Windows.Forms
Imports POS_Restaurant.My.MyProject

''' <summary>Checking the bill, payment, cancel, reprint, drawer, float, deposits, bottles, invoices.</summary>
Public Class BillTests
    ''' <summary>
    ''' Every helper and test below seeds, bills and reads table 7. The number is kept as text
    ''' because it is bound straight into SQL that matches the table columns by string.
    ''' </summary>
    Const Tbl As String = "7"

    ''' <summary>Empties table 7 and gives it the lines (food name, qty, line price) as sent to the kitchen.</summary>
    Private Shared Sub SeedTable(ByVal ParamArray lines() As Object)
        ' The same @p0 value is used in each of the six deletes. They clear bills, order lines,
        ' the open-table mark, combined-bill links, splits and customer counts for table 7, so
        ' counts and Bill() are not thrown off by rows an earlier test left behind. Order lines
        ' billed to table 7 from another table are removed as well.
        Pos.Query("pos_admin", "delete from billctrl where biltblnm = @p0; delete from ordtrans where ordtableno = @p0 or ordbillto = @p0; " &
                  "delete from trn_open_table where tableno = @p0; delete from IncludeBill where tableno_parent = @p0 or tableno_child = @p0; " &
                  "delete from tblsplit where Lot_tblname = @p0; delete from tbCustNum where tablename = @p0", Tbl)
        ' Arguments come in triples of food name, quantity and line price. For ("A", 2, 120, "B",
        ' 1, 15), i takes the values 0 and 3. A count that is not a multiple of three would index
        ' past the end of the array.
        For i As Integer = 0 To lines.Length - 1 Step 3
            ' The insert copies id, name and printer from fodmast, so a food name missing from
            ' fodmast inserts nothing. Parameters are bound in order: table, quantity, price,
            ' today, name. Each line starts as sent, billed to its own table in lot 0, with
            ' receiver 52001. The price is the whole line price, so 2 × fried rice at 120 adds 120
            ' to the total, not 240.
            Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                      "select @p0, fodid, fodname, fodname, '', N'ส่ง', @p2, 0, 0, 0, 0, @p1, 'D', getdate(), getdate(), fodprinter, @p0, 0, 0, 52001, 0, 'T', @p3, '' from fodmast where fodname = @p4",
                      Tbl, lines(i + 1), lines(i + 2), Date.Today, lines(i))
        Next
    End Sub

    ''' <summary>
    ''' The newest bill of table 7 is taken by billid descending. Rows(0) throws when the table has
    ''' no bill, so callers must have billed first.
    ''' </summary>
    Private Shared Function Bill() As DataRow
        Return Pos.Query("pos_admin", "select * from billctrl where biltblnm = @p0 order by billid desc", Tbl).Rows(0)
    End Function

    Private Shared Sub Clicks(ByVal form As Object, ByVal ParamArray names() As String)
        For Each n As String In names
            Ui.Click(form, n)
        Next
    End Sub

    ''' <summary>Pays table 7's bill in cash through Order_frm «รับชำระ» and Casheir1366 «รับเงิน».</summary>
    Private Shared Sub PayCash(ByVal cash As String)
        ' tb_name is set before Show so that Order_frm opens on table 7.
        Forms.Order_frm.tb_name = Tbl
        Forms.Order_frm.Show()
        Ui.Click(Forms.Order_frm, "Button8")
        ' The amount is keyed before B_Cash so the cash button takes it as the cash tendered.
        ' B_Recieve then settles the payment.
        Money(cash) : Ui.Click(Forms.Casheir1366, "B_Cash")
        Ui.Click(Forms.Casheir1366, "B_Recieve")
    End Sub

    ''' <summary>
    ''' Polls the bill printer output up to 40 times, 250 ms apart (about 10 seconds), for text
    ''' printed after the first `before` characters. If the text never appears, the last read is
    ''' returned anyway, so the caller's assert fails and shows what was printed.
    ''' </summary>
    Private Shared Function PrintedSince(ByVal before As Integer, ByVal text As String) As String
        Dim printed As String = ""
        For i As Integer = 1 To 40
            printed = Pos.Printed("BillPrinter").Substring(before)
            If printed.Contains(text) Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Return printed
    End Function


    ''' <summary>Picks the first reason of the Reason screen, or none (its close button).</summary>
    Private Shared Sub PickReason(Optional ByVal none As Boolean = False)
        ' The handler must be set before the click that opens the Reason screen, as every caller
        ' does. BeginInvoke posts the click to the screen's message queue so it runs after the
        ' callback returns rather than inside it.
        Ui.OnDialog(Of Reason)(Sub(r) r.BeginInvoke(Sub()
                                                         ' Panel2's first control is the first reason button.
                                                         ' Its text is what later shows up as the bill's
                                                         ' cancel reason or the drawer reason.
                                                         If none Then Ui.Click(r, "Button2") Else CType(r.Panel2.Controls(0), Button).PerformClick()
                                                     End Sub))
    End Sub

    ''' <summary>Bills table 7 through Order_frm «เช็คบิล» and Order_Bill «พิมพ์บิล».</summary>
    Private Shared Sub CheckBill()
        Forms.Order_frm.tb_name = Tbl
        Forms.Order_frm.Show()
        ' Button7 opens Order_Bill for the table. bt_Bill then writes the bill with no discount
        ' keyed.
        Ui.Click(Forms.Order_frm, "Button7")
        Ui.Click(Forms.Order_Bill, "bt_Bill")
    End Sub

    Private Shared Sub Supervisor(ByVal pin As String)
        ' Callers set this up just before the discount click that asks for approval, so the PIN is
        ' entered into LogInauthen when that screen appears.
        Ui.OnDialog(Of LogInauthen)(Sub(l)
                                        l.PasswordTextBox.Text = pin
                                        Ui.Click(l, "OK")
                                    End Sub)
    End Sub

    <Fact>
    Public Sub CheckBill_MovesLinesGivesDiscountsWithOverrideAndWritesBill()
        Ui.Reset()
        ' Lines total 120 + 120 + 15 = 255, which is the t_total checked first.
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120, "น้ำเปล่า", 1, 15)
        ' fodprom 50 lets both billed foods take up to 50 %, so the 10 % is not capped per food.
        ' Employee 52001 is given limits of 20 % and 100 baht, and the Finally block puts them
        ' back to zero.
        Pos.Query("pos_admin", "update fodmast set fodprom = 50 where fodname in (N'ข้าวผัดกุ้ง', N'ต้มยำกุ้ง'); update empmast set Dis_Percent = 20, Dis_Cash = 100 where Emp_ID = 52001")
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.EmployeePin)
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button7")
                   End Sub)
            Ui.Run(Sub()
                       Dim b As Order_Bill = Forms.Order_Bill
                       Assert.True(b.Visible)
                       Assert.Equal(3, b.DataGrid_bill.Rows.Count)
                       Assert.Equal("255.00", b.t_total.Text)
                       ' The water stays unbilled.
                       b.DataGrid_bill.Rows(2).Selected = True
                       ' The selected water row moves into DataGrid_none, so the bill total drops
                       ' by its 15 to 240.
                       Ui.Click(b, "bt_add_none")
                       Assert.Equal(1, b.DataGrid_none.Rows.Count)
                       Assert.Equal("240.00", b.t_total.Text)
                       ' 10 % and 20 baht are over this employee's limits (0): a manager approves.
                       Keypad("10") : Supervisor(Pos.ManagerPin)
                       Ui.Click(b, "Button1")
                       Keypad("20") : Supervisor(Pos.ManagerPin)
                       Ui.Click(b, "Button2")
                       Assert.Equal("10", b.t_disper.Text)
                       Assert.Equal("20", b.t_discash.Text)
                       ' 240 less 10 % (24) less 20 baht gives 196.
                       Assert.Equal("196.00", b.t_net.Text)
                       Ui.Click(b, "bt_Bill")
                   End Sub)
            Dim r As DataRow = Bill()
            ' The water was left out, so the pre-discount total is 240, not 255.
            Assert.Equal(240D, CDec(r("bilbeforetotal")))
            ' Net 196 plus 10 % service charge on the discounted net (19, rounded down).
            Assert.Equal(215D, CDec(r("biltotal")))
            Assert.Equal(19D, CDec(r("SV_value")))
            Assert.Equal(10D, CDec(r("ServiceCharge")))
            Assert.Equal(0D, CDec(r("Vateexc")))
            ' The percent discount amount is 10 % of the pre-discount 240, not of the net.
            Assert.Equal(24D, CDec(r("bildiscountp_amount")))
            Dim lines As DataTable = Pos.Query("pos_admin", "select ordfnamesp, ordstat, ordbill from ordtrans where ordtableno = @p0 order by ordid", Tbl)
            ' Rows are ordered by ordid, which is insertion order (fried rice, soup, water). Only
            ' the two billed lines change status; the water keeps its sent status.
            Assert.Equal({"บิล", "บิล", "ส่ง"}, lines.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("ordstat"))).ToArray())
            Assert.Equal(r("billid"), lines.Rows(0)("ordbill"))
            Assert.Equal(2, Ui.Messages.Count)
        Finally
            ' This resets fodprom for every food and the limits for every employee to zero. It
            ' does not restore earlier values, so other tests rely on zero being the base.
            Pos.Query("pos_admin", "update fodmast set fodprom = 0; update empmast set Dis_Percent = 0, Dis_Cash = 0")
        End Try
    End Sub
    <Fact>
    Public Sub TakePayment_CardVoucherDebtDepositCash_PostsPaymentAccountReceiptAndFreesTable()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ชาเย็น", 1, 35)
        ' The port setting turns the cash drawer on; the drawer test shows it is refused while
        ' off. Old debt rows for this debtor are removed so the scalar query later reads only this
        ' bill's row.
        Pos.Query("pos_admin", "update tblsetting set s_value2 = 'Y' where function_name = 'port'; delete from debt_detail where dept_owner = N'คุณสมชาย'")
        ' Only printer output written after this length is searched, so receipts from earlier
        ' tests cannot match.
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       ' CheckBill leaves Order_Bill behind, so Order_frm is reopened on table 7
                       ' before Button8 starts the payment.
                       CheckBill()
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button8")
                   End Sub)
            Dim billid As Integer = Bill()("billid")
            Ui.Run(Sub()
                       Dim c As Casheir1366 = Forms.Casheir1366
                       Assert.True(c.Visible)
                       ' 120 + 35 = 155, plus 10 % service of 15.5 stored as 15, gives 170 due.
                       Assert.Equal("170.00", c.t_total.Text)
                       ' Nothing received yet: refused.
                       Ui.Click(c, "B_Recieve")
                       Assert.Contains("ยังไม่ระบุยอดเงิน", Ui.Messages.Last())
                       ' The card number and a second value are keyed before the 100 for the card
                       ' tender.
                       Keypad("4111111111111111", "4111") : Money("100")
                       Ui.Click(c, "B_Credit")
                       Money("20") : Ui.Click(c, "B_Gif")
                       ' The debtor-name screen is answered ahead of the debt button that opens
                       ' it.
                       Ui.OnDialog(Of dept_name)(Sub(d)
                                                     d.TextBox1.Text = "คุณสมชาย"
                                                     Ui.Click(d, "Button1")
                                                 End Sub)
                       Money("10") : Ui.Click(c, "debt_btn")
                       Money("10") : Ui.Click(c, "dep_btn")
                       Money("100") : Ui.Click(c, "B_Cash")
                       ' Tenders add up to 100 card + 20 voucher + 10 debt + 10 deposit + 100 cash
                       ' = 240. The 70 is 240 − 170 due, given back as change.
                       Assert.Equal("240.00", c.t_rtotal.Text)
                       Assert.Equal(70D, CDec(c.t_rnet.Text))
                       Ui.Click(c, "B_Recieve")
                   End Sub)
            Dim r As DataRow = Bill()
            Assert.Equal("จ่าย", r("bilstatus"))
            ' Each tender is stored in its own column, and the change in bilchng.
            Assert.Equal(100D, CDec(r("billcash_receive")))
            Assert.Equal(100D, CDec(r("billcredit_receive")))
            Assert.Equal("4111111111111111", r("bilcreditno"))
            Assert.Equal("VISA", r("credit_type"))
            Assert.Equal(20D, CDec(r("billvoucher_receive")))
            Assert.Equal(10D, CDec(r("debt_amount")))
            Assert.Equal(10D, CDec(r("deposit_amount")))
            Assert.Equal("คุณสมชาย", r("dept_owner"))
            Assert.Equal(70D, CDec(r("bilchng")))
            ' With the port setting on, the bill records that the drawer was opened.
            Assert.Equal("Y", r("cashopen"))
            Assert.Equal(10D, CDec(Pos.Scalar("select deposit_amount from debt_detail where billid = @p0 and dept_owner = N'คุณสมชาย'", billid)))
            Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans where ordtableno = @p0 and ordstat <> N'จ่าย'", Tbl)))
            ' The sales entry carries the amount due (170), not the 240 received. It is found by
            ' the "bill number :" remark followed by the bill id.
            Assert.Equal(170D, CDec(Pos.Scalar("select Amount from Accounting where Remark = @p0", "หมายเลขบิล :" & billid)))
            ' Once every line is paid, the open-table mark for table 7 is gone.
            Assert.Equal(0, CInt(Pos.Scalar("select count(*) from trn_open_table where tableno = @p0", Tbl)))
            Assert.Contains("กรุณาระบุหมายเลขบัตรเครดิต 16 หลัก", Ui.Messages)
            Dim printed As String = ""
            ' The same polling as PrintedSince, written inline, waiting for the amount-due label.
            For i As Integer = 1 To 40
                printed = Pos.Printed("BillPrinter").Substring(printedBefore)
                If printed.Contains("ยอดที่ต้องชำระ") Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Assert.Contains("[DRAWER]", printed)
            ' The receipt shows the bill's own service charge: 155 + 15 = 170.
            Assert.Matches("ค่าอาหาร-เครื่องดื่ม:\s+155\.00", printed)
            Assert.Matches("Service Charge\s+:\s+15\.00", printed)
            ' The amount due printed here matches the biltotal stored on the bill.
            Assert.Matches("ยอดที่ต้องชำระ\s+:\s+170\.00", printed)
            Assert.Matches("เงินทอน\s+:\s+70\.00", printed)
        Finally
            ' The drawer setting goes back off so later tests start with it disabled.
            Pos.Query("pos_admin", "update tblsetting set s_value2 = 'N' where function_name = 'port'")
        End Try
    End Sub
    ''' <summary>Paying table 7 keeps its link to a combined child lot (table 9 lot 2) whose line is still unpaid.</summary>
    <Fact>
    Public Sub TakePayment_ChildLotStillOpen_KeepsTheCombinedBillLink()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 1, 120)
        ' Table 9's lines and links are cleared so the only link to table 9 is the one made below.
        Pos.Query("pos_admin", "delete from ordtrans where ordtableno = '9'; delete from IncludeBill where tableno_child = '9'")
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       CheckBill()
                   End Sub)
            ' The link is added after CheckBill, so at payment time table 7 is the parent of table
            ' 9 lot 2, with status A.
            Pos.Query("pos_admin", "insert into IncludeBill (tableno_parent, tablelot_parent, tableno_child, tablelot_child, status) values (@p0, 0, '9', 2, 'A')", Tbl)
            Dim id As Integer = CInt(Pos.Scalar("select ID from IncludeBill where tableno_child = '9' and status = 'A'"))
            ' The child line is still in sent status, billed to table 9 lot 2. Its packbill_id
            ' points at the link id, so the link has an unpaid line behind it.
            Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                      "select '9', fodid, fodname, fodname, '', N'ส่ง', 35, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, '9', 2, 2, 52001, @p0, 'T', @p1, '' from fodmast where fodname = N'ชาเย็น'", id, Date.Today)
            Ui.Run(Sub() PayCash("200"))
            Assert.Equal("จ่าย", Bill()("bilstatus"))
            ' Paying the parent bill leaves the link at status A because the child's line is still
            ' open.
            Assert.Equal("A", Pos.Scalar("select status from IncludeBill where ID = @p0", id))
        Finally
            Pos.Query("pos_admin", "delete from ordtrans where ordtableno = '9'; delete from IncludeBill where tableno_child = '9'")
        End Try
    End Sub
    <Fact>
    Public Sub CancelBill_WithReason_PutsLinesBackAndFreesTable()
        Ui.Reset()
        ' Two lines, 50 and 30, so the cancel list shows two rows.
        SeedTable("ผัดไทย", 1, 50, "น้ำเปล่า", 2, 30)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   CheckBill()
                   Forms.Order_frm.tb_name = Tbl
                   Forms.Order_frm.Show()
                   Ui.Click(Forms.Order_frm, "Button9")
                   Dim c As Order_Bill_Cancel = Forms.Order_Bill_Cancel
                   Assert.Equal(2, c.DataGrid_list.Rows.Count)
                   ' No reason given: nothing happens.
                   PickReason(none:=True)
                   Ui.Click(c, "b_submit")
                   Assert.True(c.Visible)
                   PickReason()
                   Ui.Click(c, "b_submit")
               End Sub)
        Dim r As DataRow = Bill()
        Assert.Equal("ยกเลิก", r("bilstatus"))
        ' The stored reason is the text of the first reason button picked by PickReason.
        Assert.Equal("ออกบิลผิด", r("bilcclrs"))
        ' The canceller is stored as the logged-in id; the manager login is recorded as 52001.
        Assert.Equal("52001", r("bilcclnm"))
        ' Cancelling returns every line of table 7 to sent status, ready to be billed again.
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans where ordtableno = @p0 and ordstat <> N'ส่ง'", Tbl)))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from trn_open_table where tableno = @p0", Tbl)))
    End Sub

    <Fact>
    Public Sub OpenCashDrawer_WithReasonAndAmount_RecordsAndKicksDrawer()
        Ui.Reset()
        ' The amount 432 marks this test's rows, so deleting them first lets the later queries
        ' find only this run.
        Pos.Query("pos_admin", "delete from opncashdrawer where Amount = 432; delete from Accounting where Amount = 432")
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        Try
            ' Drawer switched off in the settings: refused.
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "Button10")
                   End Sub)
            ' The previous test's Finally left the drawer setting at N, so the drawer button is
            ' refused here.
            Assert.Contains("ไม่สามารถเปิดลิ้นชักได้", Ui.Messages.Last())
            Pos.Query("pos_admin", "update tblsetting set s_value2 = 'Y' where function_name = 'port'")
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       ' Both the reason and the amount are set up before Button10, which asks for
                       ' them.
                       PickReason() : Money("432")
                       Ui.Click(Forms.MainMenu, "Button10")
                   End Sub)
        Finally
            Pos.Query("pos_admin", "update tblsetting set s_value2 = 'N' where function_name = 'port'")
        End Try
        Dim d As DataRow = Pos.Query("pos_admin", "select * from opncashdrawer where Amount = 432").Rows(0)
        ' The stored reason is the first reason button's text.
        Assert.Equal("แลกเงิน", d("reason"))
        Assert.Equal(52001, CInt(d("byuser")))
        ' Change given from the drawer is no expense.
        Assert.Equal(0, Pos.Query("pos_admin", "select * from Accounting where Amount = 432").Rows.Count)
        Assert.Contains("[DRAWER]", Pos.Printed("BillPrinter").Substring(printedBefore))
    End Sub

    <Fact>
    Public Sub MoneyOfDay_KeyedOnCalculator_IsSavedForThePosDate()
        Ui.Reset()
        ' Every saved amount is deleted, so the only row afterwards is the one saved here.
        Pos.Query("pos_admin", "delete from money_of_day")
        OnModal(Of moneyofday)(Sub(m)
                                   ' The keypad's exit keeps what was there.
                                   Dim before As String = m.t_money.Text
                                   ' The Calculator's Button2 leaves without taking a value. The
                                   ' text box must then still hold what it had.
                                   Ui.OnDialog(Of Calculator)(Sub(c) c.BeginInvoke(Sub() Ui.Click(c, "Button2")))
                                   Ui.Click(m, "Button1")
                                   Assert.Equal(before, m.t_money.Text)
                                   Keypad("1500.50")
                                   Ui.Click(m, "Button1")
                                   Assert.Equal("1500.50", m.t_money.Text)
                                   ' ToolStripButton2 saves the amount. The row checked afterwards
                                   ' shows it was stored for today.
                                   Ui.Click(m, "ToolStripButton2")
                               End Sub)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button11")
               End Sub)
        Check()
        Dim r As DataRow = Pos.Query("pos_admin", "select * from money_of_day").Rows(0)
        Assert.Equal(1500.5D, CDec(r("u_money")))
        Assert.Equal(Date.Today, CDate(r("u_date")))
    End Sub

    <Fact>
    Public Sub Deposits_NewEditDelete()
        Ui.Reset()
        ' Both test phone numbers are cleared so the final count sees only rows made here.
        Pos.Query("pos_admin", "delete from tbl_dep where dep_tel in ('0811111111', '0822222222')")
        OnModal(Of deposit_frm)(Sub(f)
                                    ' No name: refused.
                                    f.t_surname.Text = "ใจดี" : f.t_amount.Text = "500" : f.t_tel.Text = "0811111111"
                                    ' Name left empty with the other fields filled: the save is
                                    ' refused and nothing is stored.
                                    Ui.Click(f, "ToolStripButton1")
                                    Assert.Contains("โปรดระบุชื่อผู้วางมัดจำ", Ui.Messages.Last())
                                    f.t_name.Text = "สมหญิง"
                                    Ui.Click(f, "ToolStripButton1")
                                    f.t_name.Text = "สมปอง" : f.t_surname.Text = "รักดี" : f.t_amount.Text = "300" : f.t_tel.Text = "0822222222"
                                    Ui.Click(f, "ToolStripButton1")
                                    ' The grid lists the newest deposit first, so row 0 is the
                                    ' second one saved.
                                    Assert.Equal("สมปอง", f.dgvSpec.Rows(0).Cells("dep_name").Value)
                                    ' Row 1 is the first deposit. Selecting it loads its fields
                                    ' into the form for editing.
                                    ClickCell(f.dgvSpec, 1, 0)
                                    Assert.Equal("สมหญิง", f.t_name.Text)
                                    f.t_amount.Text = "700"
                                    Ui.Click(f, "ToolStripButton2")
                                    ' Row 0, the second deposit, is selected and deleted, leaving
                                    ' only the edited first deposit.
                                    ClickCell(f.dgvSpec, 0, 0)
                                    Ui.Click(f, "ToolStripButton3")
                                    Ui.Click(f, "ToolStripButton4")
                                End Sub)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button13")
               End Sub)
        Check()
        Dim t As DataTable = Pos.Query("pos_admin", "select * from tbl_dep where dep_tel in ('0811111111', '0822222222')")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("สมหญิง", t.Rows(0)("dep_name"))
        Assert.Equal(700D, CDec(t.Rows(0)("dep_amount")))
    End Sub

    <Fact>
    Public Sub Deposits_EditKeepsTheSatang()
        Ui.Reset()
        ' The amount carries a satang part (.50), which an edit of another field must not lose.
        Pos.Query("pos_admin", "delete from tbl_dep where dep_tel = '0833333333'; insert into tbl_dep (dep_name, dep_surname, dep_amount, dep_tel, dep_fax, remark, dep_date, Createdate, pos_date) " &
                  "values (N'สมศรี', N'มีสุข', 1500.50, '0833333333', '0', '', getdate(), getdate(), getdate())")
        OnModal(Of deposit_frm)(Sub(f)
                                    ClickCell(f.dgvSpec, 0, 0)
                                    ' Only the remark is changed before ToolStripButton2 saves the
                                    ' edit.
                                    f.t_remark.Text = "โต๊ะ 5"
                                    Ui.Click(f, "ToolStripButton2")
                                    Ui.Click(f, "ToolStripButton4")
                                End Sub)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button13")
               End Sub)
        Check()
        Dim r As DataRow = Pos.Query("pos_admin", "select * from tbl_dep where dep_tel = '0833333333'").Rows(0)
        Assert.Equal("โต๊ะ 5", r("remark"))
        ' After the edit the amount is still 1500.50, not rounded to whole baht.
        Assert.Equal(1500.5D, CDec(r("dep_amount")))
    End Sub
    ''' <summary>Logs the manager in, bills table 7 and pays it in cash: the paid bill's id.</summary>
    Private Shared Function PaidBill(ByVal cash As String) As Integer
        ' Manager login, check bill and cash payment run inside one Ui.Run. The bill id is read
        ' afterwards from the newest bill of table 7.
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   CheckBill()
                   PayCash(cash)
               End Sub)
        Return Bill()("billid")
    End Function

    ''' <summary>
    ''' Pays table 7's bill in cash, opens re_printbill by MainMenu's button and clicks its tool button
    ''' with no bill chosen (refused), then with the paid bill; work checks the screen then.
    ''' </summary>
    Private Shared Function OnPaidBill(ByVal menuButton As String, ByVal toolButton As String, ByVal work As Action(Of re_printbill, Integer)) As Integer
        ' Paid with 200, which covers the seeded lines used by the callers.
        Dim billid As Integer = PaidBill("200")
        ' The screen's handler is set before the MainMenu click that opens it.
        OnModal(Of re_printbill)(Sub(f)
                                     ' The roll-back button shows only when «ถอยสถานะบิลกลับ» opened the screen.
                                     Assert.Equal(menuButton = "Button7", f.ToolStripButton2.Visible)
                                     Ui.Click(f, toolButton)
                                     Assert.Contains("โปรดเลือก Bill id ก่อน", Ui.Messages.Last())
                                     ' The combo's items are matched by their text, because the id
                                     ' is compared as a string.
                                     f.bilid_tbx.SelectedItem = f.bilid_tbx.Items.Cast(Of Object).First(Function(x) x.ToString() = billid.ToString())
                                     Ui.Click(f, toolButton)
                                     work(f, billid)
                                     ' ToolStripButton3 closes re_printbill so the menu flow can
                                     ' end.
                                     Ui.Click(f, "ToolStripButton3")
                                 End Sub)
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, menuButton)
               End Sub)
        Check()
        Return billid
    End Function

    <Fact>
    Public Sub ReprintBill_PaidBillOfThePosDate_GoesToTheBillPrinter()
        Ui.Reset()
        ' An odd price (125.50) shows whether the printed total keeps its satang.
        SeedTable("ต้มยำกุ้ง", 1, 125.5D)
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        ' Bill printing on (as the print settings screen sets it): LoginPG then starts the bill queue.
        ShareValue.SetParameter("Bill_Print", "Y")
        Try
            OnPaidBill("Button14", "ToolStripButton1", Sub(f, billid)
                                                           Assert.Equal(1, f.DataGrid_list.Rows.Count)
                                                           Assert.Contains("สั่งพิมพ์เรียบร้อย", Ui.Messages.Last())
                                                       End Sub)
            Dim printed As String = PrintedSince(printedBefore, "ต้มยำกุ้ง")
            Assert.Contains("ต้มยำกุ้ง", printed)
            ' 125.50 and 12 of service: the total keeps its satang.
            Assert.Contains("137.50", printed)
        Finally
            ShareValue.SetParameter("Bill_Print", "N")
        End Try
    End Sub

    <Fact>
    Public Sub RollBackBill_PaidBillGoesBackToTheTableAndIsBilledAgain()
        Ui.Reset()
        SeedTable("ต้มยำกุ้ง", 1, 120, "น้ำเปล่า", 2, 30)
        ' Stock on: 3 of the water (a beverage item) and 3 of shrimp, of which the soup takes 2.
        ShareValue.Show_Stock = "Y" : ShareValue.foodstock = "Y"
        ' The inventory insert gives every item_detail row 3 on hand, so each item holds 3 before
        ' the sale. The formula ties 2 shrimp to the soup, and the water line's quantity of 2
        ' takes 2 bottles.
        Pos.Query("pos_admin", "insert into Unit (UnitName, type) values (N'ขวด', 'B'), (N'กก.', 'F'); " &
                  "insert into item_detail (item_name, Item_UnitID) select N'น้ำเปล่า', UnitID from Unit where type = 'B' union all select N'กุ้ง', UnitID from Unit where type = 'F'; " &
                  "insert into Inventory (item_id, Real_Qty, Amount, AvgCost) select item_id, 3, 30, 10 from item_detail; " &
                  "insert into food_formula (fodid, item_id, Amount) select fodid, (select item_id from item_detail where item_name = N'กุ้ง'), 2 from fodmast where fodname = N'ต้มยำกุ้ง'")
        ' Button7 opens the screen with the roll-back button, and ToolStripButton2 rolls the
        ' chosen bill back.
        Dim billid As Integer = OnPaidBill("Button7", "ToolStripButton2", Sub(f, id)
                                                                             Assert.Contains("ถอยสถานะบิลกลับเรียบร้อย", Ui.Messages.Last())
                                                                             ' A rolled-back bill is no longer offered in the
                                                                             ' bill list.
                                                                             Assert.DoesNotContain(f.bilid_tbx.Items.Cast(Of Object), Function(x) x.ToString() = id.ToString())
                                                                         End Sub)
        Dim r As DataRow = Bill()
        Assert.Equal("ยกเลิก", r("bilstatus"))
        Assert.Equal("52001", r("bilcclnm"))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans where ordtableno = @p0 and ordstat <> N'ส่ง'", Tbl)))
        ' The bill's sales entry is kept but marked with status D.
        Assert.Equal("D", Pos.Scalar("select Status from Accounting where Remark = @p0", "หมายเลขบิล :" & billid))
        ' The sale took 2 of each (3 to 1); the roll-back put the 2 back.
        Assert.Equal({-2D, 2D, -2D, 2D}, Pos.Query("pos_admin", "select Real_Qty from AdjustItem order by item_id, Real_Qty").Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))).ToArray())
        ' Both items end where they started: 3 − 2 + 2 = 3.
        Assert.Equal({3D, 3D}, Pos.Query("pos_admin", "select Real_Qty from Inventory order by item_id").Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))).ToArray())
        ' The lines are on the table again: a new check bill bills them anew.
        Ui.Run(Sub() CheckBill())
        r = Bill()
        Assert.NotEqual(billid, CInt(r("billid")))
        Assert.Equal(2, CInt(Pos.Scalar("select count(*) from ordtrans where ordbill = @p0 and ordstat = N'บิล'", r("billid"))))
    End Sub

    <Fact>
    Public Sub BottleKeeping_KeepFindAndHandBack()
        Ui.Reset()
        ' This depositor's rows are cleared so the search below finds exactly one record.
        Pos.Query("pos_admin", "delete from Alcohol where DepositsName = N'คุณวิชัย'")
        ' MainMenu keeps «รับฝากเหล้า» disabled (Show_alcohol = "N"); the screen itself is opened as its handler does.
        OnModal(Of frmAlcohol_Deposits)(Sub(f)
                                            ' ToolStripButton1 starts a new record, and
                                            ' ToolStripButton2 saves it.
                                            Ui.Click(f, "ToolStripButton1")
                                            f.txtBrand.Text = "Black Label"
                                            ' No depositor: refused.
                                            Ui.Click(f, "ToolStripButton2")
                                            Assert.Contains("ชื่อผู้ฝาก", Ui.Messages.Last())
                                            ' A fractional quantity (half a bottle) is accepted
                                            ' and stored as 0.5.
                                            f.txtName.Text = "คุณวิชัย" : f.txtQuantity.Text = "0.5"
                                            Ui.Click(f, "ToolStripButton2")
                                            Assert.Contains("เพิ่มข้อมูลใหม่เรียบร้อย", Ui.Messages.Last())
                                            ' The list screen's handler is set up here, before
                                            ' ToolStripButton6 opens it further down.
                                            OnModal(Of frmAllist)(Sub(l)
                                                                      l.rbName.Checked = True
                                                                      ' Searching by name with part of the depositor's
                                                                      ' name still finds the record.
                                                                      l.txtData.Text = "วิชัย"
                                                                      Ui.Click(l, "Button2")
                                                                      Assert.Equal(1, l.dgvAllist.Rows.Count)
                                                                      ' Clicking the found row carries the record back
                                                                      ' into the deposit screen.
                                                                      ClickCell(l.dgvAllist, 0, 0)
                                                                  End Sub)
                                            Ui.Click(f, "ToolStripButton6")
                                            Assert.Equal("Black Label", f.txtBrand.Text)
                                            ' The hand-back button is enabled only once a kept
                                            ' bottle is loaded; using it sets Re_Status to Y.
                                            Assert.True(f.BtnRe.Enabled)
                                            Ui.Click(f, "BtnRe")
                                            Ui.Click(f, "ToolStripButton5")
                                        End Sub)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   ' The menu button stays disabled, so the screen is shown directly with
                   ' ShowDialog.
                   Assert.False(Forms.MainMenu.Button22.Enabled)
                   Forms.MainMenu.Hide()
                   Forms.frmAlcohol_Deposits.ShowDialog()
               End Sub)
        Check()
        Dim r As DataRow = Pos.Query("pos_admin", "select * from Alcohol where DepositsName = N'คุณวิชัย'").Rows(0)
        Assert.Equal("Y", r("Re_Status"))
        Assert.Equal(0.5D, CDec(r("quantity")))
        ' The expiry is today plus the number of days in Time_deposits.
        Assert.Equal(Date.Today.AddDays(CInt(ShareValue.Time_deposits)), CDate(r("ExpirationDate")).Date)
        Assert.False(IsDBNull(r("ReceiveDate")))
    End Sub

    <Fact>
    Public Sub TaxInvoice_ForAPaidBillAndAMember_IsSavedAndPrinted()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 1, 60)
        ' An Initial row is needed because the Member insert takes min(InitialID). With no rows
        ' that would be null.
        If CInt(Pos.Scalar("select count(*) from Initial")) = 0 Then Pos.Query("pos_admin", "insert into Initial (InitialName) values (N'นาย')")
        ' The member is made fresh with an expiry far ahead, so it is valid for the invoice.
        Pos.Query("pos_admin", "delete from Member where MemberID = 'C99001'; " &
                  "insert into Member (MemberID, InitialID, FullName, Address, Province, PostCode, Telephone, Expiredate) " &
                  "select 'C99001', min(InitialID), N'บริษัท ทดสอบ จำกัด', N'9 ถนนสุขุมวิท', N'กรุงเทพมหานคร', '10110', '021234567', '2099-01-01' from Initial")
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        Dim billid As Integer = PaidBill("100")
        ' Any invoice left for this bill id is removed, so the memid query returns this test's
        ' row.
        Pos.Query("pos_admin", "delete from Invoice where billid = @p0", billid)
        OnModal(Of frmInvoice)(Sub(f)
                                   ' No bill chosen: refused.
                                   Ui.Click(f, "ToolStripButton1")
                                   Assert.Contains("กรุณาระบุหมายเลขบิล", Ui.Messages.Last())
                                   f.bilid_tbx.SelectedItem = f.bilid_tbx.Items.Cast(Of Object).First(Function(x) x.ToString() = billid.ToString())
                                   ' The member list is opened by ToolStripButton3 below, and its
                                   ' handler clicks the row whose MemberID is C99001.
                                   OnModal(Of frmMemberList2)(Sub(l) ClickCell(l.dgvmember2, l.dgvmember2.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("MemberID").Value) = "C99001").Index, 0))
                                   Ui.Click(f, "ToolStripButton3")
                                   Assert.Equal("บริษัท ทดสอบ จำกัด", f.txtName.Text)
                                   Ui.Click(f, "ToolStripButton1")
                               End Sub)
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button21")
               End Sub)
        Check()
        Assert.Contains("สั่งพิมเรียบร้อย", Ui.Messages)
        Assert.Equal("C99001", Pos.Scalar("select memid from Invoice where billid = @p0", billid))
        Dim printed As String = PrintedSince(printedBefore, "บริษัท ทดสอบ จำกัด")
        Assert.Contains("บริษัท ทดสอบ จำกัด", printed)
        ' The invoice amount is the bill total: 60 plus 10 % service of 6 gives 66.00.
        Assert.Contains("66.00", printed)
    End Sub

    <Fact>
    Public Sub TaxInvoice_PrintingOff_NextCustomerGetsANewCustomerID()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 1, 60)
        If CInt(Pos.Scalar("select count(*) from Initial")) = 0 Then Pos.Query("pos_admin", "insert into Initial (InitialName) values (N'นาย')")
        Pos.Query("pos_admin", "delete from Member where MemberID = 'C99001' or FullName = N'ลูกค้า ใหม่'; " &
                  "insert into Member (MemberID, InitialID, FullName, Address, Province, PostCode, Telephone, Expiredate) " &
                  "select 'C99001', min(InitialID), N'บริษัท ทดสอบ จำกัด', N'9 ถนนสุขุมวิท', N'กรุงเทพมหานคร', '10110', '021234567', '2099-01-01' from Initial")
        Dim billid As Integer = PaidBill("100")
        Pos.Query("pos_admin", "delete from Invoice where billid = @p0", billid)
        ' The flag is saved and restored in Finally so later tests print receipts as before.
        Dim saved As String = ShareValue.Full_Receipt_Print
        ShareValue.Full_Receipt_Print = "N"
        Try
            OnModal(Of frmInvoice)(Sub(f)
                                       ' The bill is picked again before the second invoice is
                                       ' saved.
                                       Dim pickBill As Action = Sub() f.bilid_tbx.SelectedItem = f.bilid_tbx.Items.Cast(Of Object).First(Function(x) x.ToString() = billid.ToString())
                                       ' The member's invoice; with printing off the screen stays open.
                                       pickBill()
                                       f.Memid.Text = "C99001"
                                       ' Button1 loads the member typed into Memid into the
                                       ' invoice fields.
                                       Ui.Click(f, "Button1")
                                       Ui.Click(f, "ToolStripButton1")
                                       ' Then a new customer on the same screen.
                                       pickBill()
                                       ' Going to −1 first makes the move to 0 a real change, so
                                       ' the title's SelectedIndexChanged fires even if index 0
                                       ' was already selected.
                                       f.txtTitle.SelectedIndex = -1 : f.txtTitle.SelectedIndex = 0
                                       f.txtName.Text = "ลูกค้า ใหม่" : f.txtAdd.Text = "1 ถนนสีลม" : f.txtProvice.Text = "กรุงเทพมหานคร" : f.txtPostcode.Text = "10500" : f.txtTel.Text = "022222222"
                                       Ui.Click(f, "ToolStripButton1")
                                       ' ToolStripButton2 closes the invoice screen, which stays
                                       ' open while printing is off.
                                       Ui.Click(f, "ToolStripButton2")
                                   End Sub)
            Ui.Run(Sub()
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "Button21")
                   End Sub)
            Check()
        Finally
            ShareValue.Full_Receipt_Print = saved
        End Try
        Dim newID As String = CStr(Pos.Scalar("select MemberID from Member where FullName = N'ลูกค้า ใหม่'"))
        Assert.NotEqual("C99001", newID)
        ' Ordered by InvoiceNo, the member's invoice comes first, then the one for the newly
        ' created customer id.
        Assert.Equal({"C99001", newID}, Pos.Query("pos_admin", "select memid from Invoice where billid = @p0 order by InvoiceNo", billid).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub
    ''' <summary>Food 240, cash discount 40 (net 200): the bill's service charge and VAT follow the
    ''' settings, and the payment, the sales entry and the receipt carry the bill's amounts.</summary>
    <Theory>
    <InlineData("Y", "D", "I", "N", "D", 220, 20, 0)>
    <InlineData("Y", "T", "I", "N", "D", 224, 24, 0)>
    <InlineData("N", "D", "E", "Y", "D", 214, 0, 14)>
    <InlineData("Y", "T", "E", "Y", "T", 240, 24, 16)>
    <InlineData("N", "D", "I", "Y", "D", 200, 0, 0)>
    Public Sub BillPaymentReceipt_AgreeUnderServiceAndVatSettings(ByVal sv As String, ByVal svCal As String, ByVal vatType As String, ByVal invoice As String, ByVal vatCal As String,
                                                                  ByVal total As Integer, ByVal svAmount As Integer, ByVal vatAmount As Integer)
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120)
        ' Employee 52001 gets a cash limit of 100, so the 40-baht discount keyed in this flow goes
        ' through with no approval step.
        Pos.Query("pos_admin", "update empmast set Dis_Cash = 100 where Emp_ID = 52001")
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        ' All five settings are saved and put back in Finally. show_invoice is set directly rather
        ' than through SetParameter.
        Dim saved() As String = {ShareValue.SV_Charge, ShareValue.SV_cal, ShareValue.Vat_Type, ShareValue.show_invoice, ShareValue.Vat_cal}
        ' The cases run on food of 240 and net of 200. With SV_cal D, service is 10 % of the net
        ' (20); with T, it is 10 % of the food (24). Exclusive VAT with Vat_cal D is 7 % of 200 =
        ' 14; with T it is 7 % of 240 = 16.8, kept as 16, so 200 + 24 + 16 = 240. Included VAT
        ' adds nothing, so the total is 200 + 20 = 220.
        ShareValue.SetParameter("SV_Charge", sv) : ShareValue.SetParameter("SV_cal", svCal)
        ShareValue.SetParameter("Vat_Type", vatType) : ShareValue.SetParameter("Vat_cal", vatCal)
        ShareValue.show_invoice = invoice
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button7")
                       ' The 40 is keyed before Button2 so it becomes the cash discount.
                       Keypad("40")
                       Ui.Click(Forms.Order_Bill, "Button2")
                       Ui.Click(Forms.Order_Bill, "bt_Bill")
                   End Sub)
            Dim b As DataRow = Bill()
            Assert.Equal(240D, CDec(b("bilbeforetotal")))
            Assert.Equal(40D, CDec(b("bildiscountc")))
            Assert.Equal(CDec(total), CDec(b("biltotal")))
            Assert.Equal(CDec(svAmount), CDec(b("SV_value")))
            Assert.Equal(CDec(vatAmount), CDec(b("Vat_Value")))
            ' Vateexc holds the rate 7 only when the invoice flag is on.
            Assert.Equal(If(invoice = "Y", 7D, 0D), CDec(b("Vateexc")))
            ' Paying exactly the total leaves no change.
            Ui.Run(Sub() PayCash(CStr(total)))
            b = Bill()
            Assert.Equal("จ่าย", b("bilstatus"))
            Assert.Equal(0D, CDec(b("bilchng")))
            ' The sales entry equals the bill total under every setting.
            Assert.Equal(CDec(total), CDec(Pos.Scalar("select Amount from Accounting where Remark = @p0", "หมายเลขบิล :" & b("billid"))))
            Dim printed As String = PrintedSince(printedBefore, "เงินทอน")
            Assert.Matches("ยอดที่ต้องชำระ\s+:\s+" & total & "\.00", printed)
            Assert.Matches("ส่วนลดเงินสด\s*:\s+40\.00", printed)
            ' The service line appears on the receipt only when service is on.
            If sv = "Y" Then Assert.Matches("Service Charge\s+:\s+" & svAmount & "\.00", printed) Else Assert.DoesNotContain("Service Charge", printed)
            ' The VAT line is checked only for exclusive VAT, where it adds to the amount due.
            If vatType = "E" Then Assert.Matches("ภาษีมูลค่าเพิ่ม\s+:\s+" & vatAmount & "\.00", printed)
        Finally
            ShareValue.SetParameter("SV_Charge", saved(0)) : ShareValue.SetParameter("SV_cal", saved(1))
            ShareValue.SetParameter("Vat_Type", saved(2)) : ShareValue.show_invoice = saved(3) : ShareValue.SetParameter("Vat_cal", saved(4))
            Pos.Query("pos_admin", "update empmast set Dis_Cash = 0")
        End Try
    End Sub

    ''' <summary>No VAT, a 10% service charge and no discount on food of 240: the printed bill's net
    ''' total is the amount due, 264, not the food subtotal.</summary>
    <Fact>
    Public Sub PrintedBill_NoVatNoDiscount_NetTotalIsTheAmountDue()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120)
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        Dim saved As String = ShareValue.Vat_Type
        ' Bill printing is on so CheckBill prints the bill. VAT is off, and both are reset in
        ' Finally.
        ShareValue.SetParameter("Bill_Print", "Y") : ShareValue.SetParameter("Vat_Type", "N")
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       CheckBill()
                   End Sub)
            ' 240 plus the 10 % service of 24 gives 264, and the printed net must match it.
            Assert.Equal(264D, CDec(Bill()("biltotal")))
            Assert.Matches("ยอดรวมสุทธิ\s+:\s+264\.00", PrintedSince(printedBefore, "ยอดรวมสุทธิ"))
        Finally
            ShareValue.SetParameter("Bill_Print", "N") : ShareValue.SetParameter("Vat_Type", saved)
        End Try
    End Sub

    ''' <summary>VAT included at 7% on a paid bill of 240: the receipt's VAT line is the share inside the
    ''' price, 240 × 7 / 107 = 15 (rounded down), and the food line is the other 225.</summary>
    <Fact>
    Public Sub Receipt_VatIncluded_ShowsTheShareInsideThePrice()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120)
        Dim printedBefore As Integer = Pos.Printed("BillPrinter").Length
        Dim saved() As String = {ShareValue.SV_Charge, ShareValue.Vat_Type, ShareValue.show_invoice}
        ' With service off, the 240 paid is all food, so the VAT share inside it can be read
        ' straight from the receipt.
        ShareValue.SetParameter("SV_Charge", "N") : ShareValue.SetParameter("Vat_Type", "I") : ShareValue.show_invoice = "Y"
        Try
            ' Paying exactly 240 means the amount received equals the total.
            PaidBill("240")
            Dim printed As String = PrintedSince(printedBefore, "เงินสดรับมา")
            Assert.Matches("ภาษีมูลค่าเพิ่ม\s*:\s+15\.00", printed)
            Assert.Matches("ค่าอาหาร-เครื่องดื่ม\s*:\s+225\.00", printed)
        Finally
            ShareValue.SetParameter("SV_Charge", saved(0)) : ShareValue.SetParameter("Vat_Type", saved(1)) : ShareValue.show_invoice = saved(2)
        End Try
    End Sub

    <Fact>
    Public Sub Discounts_CappedPerFoodAndByTotal_FreeBillPaysNothing()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120)
        ' Fried rice is capped at 5 % and soup at 50 %. The limits of 100 % and 1000 baht let
        ' every discount keyed here go through without approval.
        Pos.Query("pos_admin", "update fodmast set fodprom = 5 where fodname = N'ข้าวผัดกุ้ง'; update fodmast set fodprom = 50 where fodname = N'ต้มยำกุ้ง'; " &
                  "update empmast set Dis_Percent = 100, Dis_Cash = 1000 where Emp_ID = 52001")
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button7")
                       Dim b As Order_Bill = Forms.Order_Bill
                       ' 10 %: the fried rice gives at most its 5 % (6), the soup 10 % (12).
                       Keypad("10") : Ui.Click(b, "Button1")
                       Assert.Equal("222.00", b.t_net.Text)
                       Assert.Equal("18", b.TextBox1.Text)
                       ' A member's 20 % comes first (fried rice still capped at 5 %): member 6 + 24, other 12.
                       b.Label5.Text = "20" : b.CalDiscount()
                       Assert.Equal("198.00", b.t_net.Text)
                       Assert.Equal("12", b.TextBox1.Text)
                       Assert.Equal("30", b.TextBox2.Text)
                       ' The member percent is cleared again, which brings back the 10 %-only
                       ' state before the refusals.
                       b.Label5.Text = "0" : b.CalDiscount()
                       ' Over 100 % or over the food total: refused, nothing changes.
                       Keypad("150") : Ui.Click(b, "Button1")
                       Keypad("300") : Ui.Click(b, "Button2")
                       Assert.Equal("10", b.t_disper.Text)
                       Assert.Equal("0.00", b.t_discash.Text)
                       ' Percent and cash together over the food total: both cleared.
                       Keypad("230") : Ui.Click(b, "Button2")
                       Assert.Equal("240.00", b.t_net.Text)
                       Assert.Equal("0", b.t_discash.Text)
                       ' Button4 makes the bill free, bringing the net to 0 before it is written.
                       Ui.Click(b, "Button4")
                       Assert.Equal("0", b.t_net.Text)
                       Ui.Click(b, "bt_Bill")
                   End Sub)
            Assert.Contains("ไม่สามารถให้ส่วนลดเกิน 100 %", Ui.Messages)
            Assert.Contains("ไม่สามารถให้ส่วนลดเกินราคาอาหาร", Ui.Messages)
            Dim r As DataRow = Bill()
            Assert.Equal(0D, CDec(r("biltotal")))
            ' A free bill stores the whole 240 as cash discount, a total of 0 and the freebill
            ' flag Y.
            Assert.Equal(240D, CDec(r("bildiscountc")))
            Assert.Equal("Y", r("freebill"))
        Finally
            ' As in the first test, prom caps and employee limits go back to zero for all rows.
            Pos.Query("pos_admin", "update fodmast set fodprom = 0; update empmast set Dis_Percent = 0, Dis_Cash = 0")
        End Try
    End Sub

    <Fact>
    Public Sub OpeningAmountShowsTheLastSaveOfTheDay()
        Ui.Reset()
        ' The login comes before the rows are inserted, so anything login writes cannot replace
        ' them.
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        Pos.Query("pos_admin", "delete from money_of_day")
        ' Two saves on the same date, 100 then 250; the screen must show the last one.
        For Each amount As Decimal In {100D, 250D}
            Pos.Query("pos_admin", "insert into money_of_day (u_money, u_date) values (@p0, @p1)", amount, Date.Today)
        Next
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   ' A new moneyofday instance is shown, not the default form instance, so its
                   ' text comes from a fresh load.
                   Dim m As New moneyofday
                   m.Show()
                   shown = m.t_money.Text
                   ' The form is closed inside the same Ui.Run after its text has been read.
                   m.Close()
               End Sub)
        Assert.Equal(250D, CDec(shown))
    End Sub
End Class
