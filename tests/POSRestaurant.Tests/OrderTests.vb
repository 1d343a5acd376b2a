Imports System.Windows.Forms
Imports POS_Restaurant

''' <summary>
''' Jobs of the table plan and Order_frm: open a table, take and change an order, kitchen tickets,
''' moves, splits and merged bills, each through the program's own screens.
''' </summary>
Public Class OrderTests
    ''' <summary>The program's default form instances (one set per thread: use them on the UI thread).</summary>
    Private Shared ReadOnly Property Forms As POS_Restaurant.My.MyProject.MyForms
        Get
            Return POS_Restaurant.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Logs in and clears the rows of the given tables.</summary>
    Private Shared Sub Start(ByVal pin As String, ByVal ParamArray tables() As String)
        ' Each test begins here, so the log-in and the clean-up below run before any screen is
        ' opened. The deletes make the tables' earlier rows invisible to the assertions that
        ' follow.
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(pin))
        For Each t As String In tables
            ' The rows in ordtrans_sp are found through their ordtrans parents, so they have to be
            ' deleted before the ordtrans rows that the subquery reads.
            Pos.Scalar("delete from ordtrans_sp where ordid in (select ordid from ordtrans where ordbillto = @p0 or ordtableno = @p0)", t)
            Pos.Scalar("delete from ordtrans where ordbillto = @p0 or ordtableno = @p0", t)
            Pos.Scalar("delete from tbCustNum where tablename = @p0", t)
            ' The prefix match also clears the open-table rows of sub-tables, so table "4" takes
            ' "4_2" with it.
            Pos.Scalar("delete from trn_open_table where tableno like @p0", t & "%")
            Pos.Scalar("delete from tblsplit where Lot_tblname = @p0", t)
            Pos.Scalar("delete from IncludeBill where tableno_parent = @p0 or tableno_child = @p0", t)
            Pos.Scalar("delete from Tran_movetable where from_table = @p0 or to_table = @p0", t)
            ' These two deletes go through the "PrintServer" query instead of the default scalar
            ' call, and they empty the print queue for the table so that Tickets counts only what
            ' the current test queues.
            Pos.Query("PrintServer", "delete from PrintList where ordbillto = @p0", t)
            Pos.Query("PrintServer", "delete from PrintList_lot where tablename = @p0", t)
        Next
    End Sub

    ''' <summary>Adds a food sold by the piece (fodsusales N: no quantity asked) to group 1; returns its fodid.</summary>
    Private Shared Function PieceFood(ByVal name As String, ByVal price As Decimal) As Integer
        ' Deleting by name first keeps one row per name, so the select below returns a single
        ' fodid on reruns. Group 1 is the group every test opens with ClickFood("อาหารจานเดียว",
        ' ...).
        Pos.Scalar("delete from fodmast where fodname = @p0", name)
        Pos.Scalar("insert into fodmast (fodname, fodname_eng, fodprice, fodunit, fodgrp, fodprinter, fodset, fodsusales, outofstock, flag_hide, grpid, order_id, fod_image, fodprice_iamge, Red, Green, Blue) " &
                   "values (@p0, @p0, @p1, 1, N'อาหารจานเดียว', 3, 'N', 'N', 'N', 'N', 1, 9, '', '', 255, 224, 192)", name, price)
        ' The id is read back by name because the insert returns nothing. Callers keep it to
        ' delete the row in their Finally blocks.
        Return CInt(Pos.Scalar("select fodid from fodmast where fodname = @p0", name))
    End Function

    Private Shared Function Buttons(ByVal container As Control) As IEnumerable(Of Button)
        ' Only direct children of the container are returned. On the plan, each table button's
        ' Name is the table name.
        Return container.Controls.Cast(Of Control)().OfType(Of Button)()
    End Function

    ''' <summary>Leaves an open order screen («ออก») and clicks the table's button on the plan; returns its colour before the click.</summary>
    Friend Shared Function ClickTable(ByVal name As String) As Drawing.Color
        ' The colour is captured inside the lambda and returned after it, so it is the colour
        ' before PerformClick can change it.
        Dim colour As Drawing.Color
        Ui.Run(Sub()
                   ' Button1 closes the order screen first, so the plan is reachable even when a
                   ' test is still on another table's order.
                   If Application.OpenForms.OfType(Of Order_frm)().Any() Then Ui.Click(Forms.Order_frm, "Button1")
                   Forms.Table_frm.Show()
                   ' First throws if the plan has no button with that name, which fails the test
                   ' at once.
                   Dim b As Button = Buttons(Forms.Table_frm.GroupBox1).First(Function(x) x.Name = name)
                   colour = b.BackColor
                   b.PerformClick()
               End Sub)
        Return colour
    End Function

    ''' <summary>Clicks a food-group button, then a food button, on the open Order_frm.</summary>
    Private Shared Sub ClickFood(ByVal group As String, ByVal food As String)
        Ui.Run(Sub()
                   ' The group button has to be clicked first, because GroupBox3 is searched for
                   ' the food's text after that click.
                   ClickText(Forms.Order_frm.p_Gfood_dis, group)
                   ClickText(Forms.Order_frm.GroupBox3, food)
               End Sub)
    End Sub

    ''' <summary>Answers the next Reason with the reason button text.</summary>
    Private Shared Sub GiveReason(ByVal text As String)
        ' The handler is registered before the click that opens Reason, so each call answers one
        ' Reason form.
        Ui.OnDialog(Of Reason)(Sub(f) ClickText(f.Panel2, text))
    End Sub

    ''' <summary>Selects line row (0-based) of the order grid as a click on it does.</summary>
    Private Shared Sub SelectLine(ByVal row As Integer)
        Dim g As DataGridView = Forms.Order_frm.DataGridView1
        ' Setting CurrentCell does not raise CellClick, so the row is made current here and the
        ' click is raised separately below.
        g.CurrentCell = g.Rows(row).Cells("g_ordfnamesp")
        ' The order matters: the click handler sees row as the current row only because
        ' CurrentCell was set first.
        CellClick(g, row)
    End Sub

    Private Shared Sub CellClick(ByVal grid As DataGridView, ByVal row As Integer)
        ' OnCellClick is Protected, so it is reached through reflection. It raises CellClick with
        ' column 1 and the given row, as a mouse click on that cell would.
        grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(1, row)})
    End Sub

    Private Shared Function Lines(ByVal table As String) As DataTable
        ' Matching on ordbillto or ordtableno also returns lines moved onto the table or billed to
        ' it. Ordering by ordid makes Rows(0) the earliest line.
        Return Pos.Query("pos_admin", "select ordid, ordfname, ordfnamesp, ordqty, ordprice, ordstat, ordbillto, ordbillto_lotid, ordcancreason, ordreprintreason, Holdorder, packbill_id, memo2 from ordtrans where ordbillto = @p0 or ordtableno = @p0 order by ordid", table)
    End Function

    ''' <summary>Waits for the kitchen tickets the program's worker threads queue on the print server.</summary>
    Private Shared Function Tickets(ByVal table As String, ByVal count As Integer) As DataTable
        Dim dt As DataTable = Nothing
        ' The loop polls up to 50 times, 100 ms apart, for about five seconds in all, because the
        ' tickets are queued by the program's worker threads after the click returns.
        For i As Integer = 1 To 50
            dt = Pos.Query("PrintServer", "select ordfname, ordfnamesp, ordqty, qty, reason_var, ordbillto, ordbillto_lotid, printername from PrintList where ordbillto = @p0 order by ID", table)
            ' With count 0 the first query already satisfies this, so callers that expect no
            ' tickets wait beforehand themselves.
            If dt.Rows.Count >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The last result is returned even when it has fewer rows than asked, and callers assert
        ' the row count themselves.
        Return dt
    End Function

    ''' <summary>The table plan colours tables by status; a table click takes the lock and opens its order; a split table asks for the sub-table.</summary>
    <Fact>
    Public Sub TablePlan_ColoursLockAndSubTable()
        ' Table 1 stays empty, table 2 gets a line at the kitchen (ครัว), table 3 gets a billed
        ' line (บิล), and table 4 gets two sub-table lots.
        Start(Pos.EmployeePin, "1", "2", "3", "4")
        Pos.Scalar("insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordstat, ordprice, ordqty, ordbillto, ordbillto_lotid, ordlot) values ('2', 1, N'ข้าวผัดกุ้ง', N'ข้าวผัดกุ้ง', N'ครัว', 60, 1, '2', 0, 0)")
        Pos.Scalar("insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordstat, ordprice, ordqty, ordbillto, ordbillto_lotid, ordlot) values ('3', 1, N'ข้าวผัดกุ้ง', N'ข้าวผัดกุ้ง', N'บิล', 60, 1, '3', 0, 0)")
        Pos.Scalar("insert into tblsplit (Lotnum, Lot_tblname, Lot_status) values (1, '4', 'A'), (2, '4', 'A')")
        Ui.Run(Sub()
                   Forms.Table_frm.Show()
                   ' The colours are read straight after Show, before any click, so they reflect
                   ' only the rows inserted above.
                   Dim plan = Buttons(Forms.Table_frm.GroupBox1).ToDictionary(Function(b) b.Name, Function(b) b.BackColor)
                   Assert.Equal(Drawing.Color.WhiteSmoke, plan("1"))
                   Assert.Equal(Drawing.Color.Yellow, plan("2"))
                   Assert.Equal(Drawing.Color.Red, plan("3"))
               End Sub)

        ClickTable("1")
        Assert.Equal("Open", Pos.Scalar("select tstatus from trn_open_table where tableno = '1'"))
        ' The lock taken on the click records this machine's host name as the terminal.
        Assert.Equal(Net.Dns.GetHostName(), Pos.Scalar("select Terminal from trn_open_table where tableno = '1'"))
        Ui.Run(Sub()
                   Assert.True(Forms.Order_frm.Visible)
                   Assert.Equal("โต๊ะ :1", Forms.Order_frm.Text)
                   ' Leaving the order releases the lock, as the "Close" status checked below
                   ' shows.
                   Ui.Click(Forms.Order_frm, "Button1")
                   Assert.True(Forms.Table_frm.Visible)
               End Sub)
        Assert.Equal("Close", Pos.Scalar("select tstatus from trn_open_table where tableno = '1'"))

        ' The handler is set before ClickTable, because table 4 has two lots in tblsplit and so
        ' asks which sub-table to open.
        Ui.OnDialog(Of Table_split_frm)(Sub(f) ClickText(f.Panel2, "4_2"))
        ClickTable("4")
        Ui.Run(Sub()
                   ' The chosen sub-table "4_2" is split into the table name "4" and lot 2 on the
                   ' order form.
                   Assert.Equal("4_2", Forms.Order_frm.tb_name)
                   Assert.Equal(2, Forms.Order_frm.lotid)
                   Assert.Equal("4", Forms.Order_frm.t_name)
               End Sub)
    End Sub

    ''' <summary>Foods by group (quantity on the keypad), a priced variant, sold out, search, special items, customers.</summary>
    <Fact>
    Public Sub TakeOrder_FoodsVariantSpecialsSearchAndCustomers()
        Start(Pos.ManagerPin, "1")
        ' These four special items are tied to fodid 2, the food the search later adds as ผัดไทย.
        ' The Finally block removes them again.
        Pos.Scalar("delete from special_spec_order where spfodid = 2")
        Pos.Scalar("insert into special_spec_order (spfodid, spfodname, specgrpid, specgrp, specialdesc, specialdesc_eng, specprice, sp_background) values " &
                   "(2, N'ผัดไทย', 1, N'ระดับความเผ็ด', N'ไม่เผ็ด', 'Not spicy', 0, ''), (2, N'ผัดไทย', 2, N'เพิ่มเติม', N'ไข่ดาว', 'Fried egg', 10, ''), " &
                   "(2, N'ผัดไทย', 2, N'เพิ่มเติม', N'กำหนดข้อความ', 'Note', 0, ''), (2, N'ผัดไทย', 2, N'เพิ่มเติม', N'กำหนดเวลา', 'Time', 0, '')")
        Pos.Scalar("delete from foodgrp where grpdesc = N'ตามราคา'")
        Pos.Scalar("insert into foodgrp (grpdesc, grpdesc_eng, Red, Green, Blue, flag_hide, order_id) values (N'ตามราคา', 'By price', 255, 255, 255, 'N', 3)")
        ' The new group's id is read back so that both rows for the priced variant can point at
        ' it.
        Dim byPrice As Integer = CInt(Pos.Scalar("select grpid from foodgrp where grpdesc = N'ตามราคา'"))
        Pos.Scalar("delete from fodmast where fodname in (N'ข้าวมันไก่', N'ต้มข่าไก่')")
        ' There are two rows with the same name and prices 40 and 50, and Order_FoodByPrice offers
        ' both. The test picks "50.00".
        Pos.Scalar("insert into fodmast (fodname, fodname_eng, fodprice, fodunit, fodgrp, fodprinter, fodset, fodsusales, outofstock, flag_hide, grpid, order_id, fod_image, fodprice_iamge) values " &
                   "(N'ข้าวมันไก่', 'Chicken rice', 40, 1, N'ตามราคา', 3, 'N', 'N', 'N', 'N', @p0, 1, '', ''), (N'ข้าวมันไก่', 'Chicken rice', 50, 1, N'ตามราคา', 3, 'N', 'N', 'N', 'N', @p0, 2, '', '')", byPrice)
        Dim soldOut As Integer = PieceFood("ต้มข่าไก่", 90)
        ' Marking the food out of stock makes its click show Msgbox_frm1 instead of adding a line.
        Pos.Scalar("update fodmast set outofstock = 'Y' where fodid = @p0", soldOut)
        Try
            ClickTable("1")
            ' a food asking for its quantity, and one the keypad is left at 0 for (nothing saved)
            Keypad("2")
            ' With 2 on the keypad, fried rice becomes one line of 2 × 60 = 120, the first amount
            ' asserted below.
            ClickFood("อาหารจานเดียว", "ข้าวผัดกุ้ง")
            ' Button2 on the Calculator is pressed for the second food. The comment above says the
            ' keypad is left at 0 for it, so no line is saved.
            Ui.OnDialog(Of Calculator)(Sub(f) Ui.Click(f, "Button2"))
            ClickFood("อาหารจานเดียว", "ต้มยำกุ้ง")
            ' sold out
            Dim soldOutShown As Boolean
            Ui.OnDialog(Of Msgbox_frm1)(Sub(f)
                                            soldOutShown = True
                                            Ui.Click(f, "Button1")
                                        End Sub)
            ClickFood("อาหารจานเดียว", "ต้มข่าไก่")
            ' a priced variant
            Ui.OnDialog(Of Order_FoodByPrice)(Sub(f) ClickText(f.Panel1, "50.00"))
            ' Only the 50.00 variant is chosen, so the second line is priced 50, not 40.
            ClickFood("ตามราคา", "ข้าวมันไก่")
            ' search
            Ui.OnDialog(Of SearchFood)(Sub(f)
                                           ' The search is driven inside its handler: the name is
                                           ' typed, Button1 runs the search, and a click on row 0
                                           ' is queued with BeginInvoke, so it runs only after
                                           ' this handler returns.
                                           f.Foodname_tbx.Text = "ผัดไทย"
                                           Ui.Click(f, "Button1")
                                           f.BeginInvoke(Sub() CellClick(f.dvgFood, 0))
                                       End Sub)
            Keypad("1")
            ' Button16 opens the SearchFood form prepared above. The keypad value of 1 makes the
            ' Pad Thai line quantity 1 at 50.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button16"))
            Dim dt = Lines("1")
            ' Only three lines exist: the 0-quantity food and the sold-out food left no row.
            Assert.Equal({"ข้าวผัดกุ้ง", "ข้าวมันไก่", "ผัดไทย"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ordfname"))).ToArray())
            Assert.Equal({120D, 50D, 50D}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("ordprice"))).ToArray())
            Assert.True(soldOutShown)

            ' special items on the selected line (Pad Thai): not spicy, a fried egg (+10), a note and a time
            Ui.OnDialog(Of Order_special)(Sub(f) ClickText(f.GroupBox1, "ไม่เผ็ด"))
            ' Each special-item group button on GroupBox7 opens Order_special for the selected
            ' line, which is Pad Thai, the last line added.
            Ui.Run(Sub() ClickText(Forms.Order_frm.GroupBox7, "ระดับความเผ็ด"))
            Ui.OnDialog(Of Order_special)(Sub(f) ClickText(f.GroupBox1, "ไข่ดาว"))
            Ui.Run(Sub() ClickText(Forms.Order_frm.GroupBox7, "เพิ่มเติม"))
            Ui.OnDialog(Of Order_special)(Sub(f) f.BeginInvoke(Sub() ClickText(f.GroupBox1, "กำหนดข้อความ")))
            Ui.OnDialog(Of frm_add_msg)(Sub(f)
                                            f.TextBox1.Text = "ไม่ใส่ถั่ว"
                                            Ui.Click(f, "Button1")
                                        End Sub)
            Ui.Run(Sub() ClickText(Forms.Order_frm.GroupBox7, "เพิ่มเติม"))
            Ui.OnDialog(Of Order_special)(Sub(f) f.BeginInvoke(Sub() ClickText(f.GroupBox1, "กำหนดเวลา")))
            Ui.OnDialog(Of frmsp_time)(Sub(f)
                                           f.MaskedTextBox1.Text = "1930"
                                           Ui.Click(f, "Button1")
                                       End Sub)
            Ui.Run(Sub() ClickText(Forms.Order_frm.GroupBox7, "เพิ่มเติม"))
            dt = Lines("1")
            ' The line text joins the food and its four specials with semicolons in the order they
            ' were chosen. The time 1930 is shown as 19:30.
            Assert.Equal("ผัดไทย;ไม่เผ็ด;ไข่ดาว;ไม่ใส่ถั่ว;ปรุงเวลา 19:30", dt.Rows(2)("ordfnamesp"))
            ' The price is 50 + 10 for the fried egg = 60. The other three specials are priced 0.
            Assert.Equal(60D, CDec(dt.Rows(2)("ordprice")))
            Dim sp = Pos.Query("pos_admin", "select specialfoodname from ordtrans_sp where ordid = @p0 order by specialfoodname", dt.Rows(2)("ordid"))
            ' Each special, including the note and the time, is stored as its own ordtrans_sp row
            ' for the line.
            Assert.Equal(4, sp.Rows.Count)

            ' the number of customers
            Keypad("4")
            ' Button12 saves the keypad value (4) as the table's customer count in tbCustNum.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button12"))
            Assert.Equal(4, CInt(Pos.Scalar("select numberofcust from tbCustNum where tablename = '1' and status = 'Open'")))
            Assert.Contains("บักทึกข้อมูลเรียบร้อย!!", Ui.Messages)
        Finally
            ' This clean-up runs even when an assertion fails, so the extra foods, group and
            ' specials do not leak into other tests.
            Pos.Scalar("delete from fodmast where fodname in (N'ข้าวมันไก่', N'ต้มข่าไก่')")
            Pos.Scalar("delete from foodgrp where grpdesc = N'ตามราคา'")
            Pos.Scalar("delete from special_spec_order where spfodid = 2")
        End Try
    End Sub
    ''' <summary>ส่งก่อน sends the new lines and stays; พิมพ์ครัว sends, releases the table and goes back to the plan. With ActivePrintserver "N" no first ticket is queued.</summary>
    <Fact>
    Public Sub SendToKitchen_SendFirstAndPrintKit()
        Start(Pos.EmployeePin, "1")
        Dim piece As Integer = PieceFood("ไก่ทอด", 80)
        Try
            ClickTable("1")
            ClickFood("อาหารจานเดียว", "ไก่ทอด")
            Keypad("2")
            ClickFood("อาหารจานเดียว", "ผัดไทย")
            Ui.Run(Sub()
                       ' Button15 is hidden for this employee log-in.
                       Assert.False(Forms.Order_frm.Button15.Visible)
                       ' Btn_HoldPage sends both lines but leaves Order_frm open, which is why
                       ' Visible is still asserted true.
                       Ui.Click(Forms.Order_frm, "Btn_HoldPage")
                       Assert.True(Forms.Order_frm.Visible)
                   End Sub)
            Assert.Equal({"ครัว", "ครัว"}, Lines("1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ordstat"))).ToArray())
            ' Nothing new remains to send, so btn_PrintKit only shows the message asserted below.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "btn_PrintKit"))
            Assert.Contains("ไม่มีข้อมูลสำหรับพิมพ์ออกครัว หรือ ไม่สามารถพิมพ์รายการซ้ำได้จากปุ่มนี้!!", Ui.Messages)

            ClickFood("อาหารจานเดียว", "ไก่ทอด")
            Ui.Run(Sub()
                       ' With one unsent line, btn_PrintKit sends it and returns to the plan.
                       Ui.Click(Forms.Order_frm, "btn_PrintKit")
                       Assert.True(Forms.Table_frm.Visible)
                   End Sub)
            Assert.Equal({"ครัว", "ครัว", "ครัว"}, Lines("1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ordstat"))).ToArray())
            Assert.Equal("Close", Pos.Scalar("select tstatus from trn_open_table where tableno = '1'"))
            ' The worker threads are given a second to queue anything, because Tickets with count
            ' 0 stops on its first query.
            Threading.Thread.Sleep(1000)
            Assert.Equal(0, Tickets("1", 0).Rows.Count)
        Finally
            Pos.Scalar("delete from fodmast where fodid = @p0", piece)
        End Try
    End Sub

    ''' <summary>An employee who lacks "print ticket" is refused at พิมพ์ครัว with his own PIN and sends with the manager's.</summary>
    <Fact>
    Public Sub PrintKit_WithoutTheRole_SentWithTheManagersPin()
        ' The role row is removed before Start logs the employee in, so this log-in runs without
        ' "print ticket".
        Pos.Scalar("delete from tbUserRole where Emp_ID = 52002 and RoleName = 'print ticket'")
        Start(Pos.EmployeePin, "1")
        ClickTable("1")
        Keypad("1")
        ClickFood("อาหารจานเดียว", "ผัดไทย")
        ' The same LogInauthen form is answered twice: first the employee's own PIN, which is
        ' refused with the message checked here, then the manager's PIN, which lets the send go
        ' through.
        OnModal(Of LogInauthen)(Sub(f)
                                    f.PasswordTextBox.Text = Pos.EmployeePin
                                    Ui.Click(f, "OK")
                                    Assert.Equal("พนักงานไม่มีสิทธิ์์์พิมครัวกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", Ui.Messages.Last())
                                    f.PasswordTextBox.Text = Pos.ManagerPin
                                    Ui.Click(f, "OK")
                                End Sub)
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "btn_PrintKit"))
        Check()
        ' One line at ครัว shows the order reached the kitchen on the manager's PIN.
        Assert.Equal({"ครัว"}, Lines("1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ordstat"))).ToArray())
    End Sub

    ''' <summary>More, less and a keyed quantity before the kitchen; then, at the kitchen, less and cancel with a reason queue tickets. An employee's less needs a manager's PIN.</summary>
    <Fact>
    Public Sub ChangeLines_MoreLessQuantityAndCancel()
        Start(Pos.EmployeePin, "1")
        Dim piece As Integer = PieceFood("ไก่ทอด", 80)
        Try
            ClickTable("1")
            ClickFood("อาหารจานเดียว", "ไก่ทอด")
            ' Button2 adds one more of the line: 2 × 80 = 160.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button2"))
            Assert.Equal({2D, 160D}, {CDec(Lines("1").Rows(0)("ordqty")), CDec(Lines("1").Rows(0)("ordprice"))})
            Keypad("5")
            ' Button5 sets the line to the keyed quantity of 5, so 5 × 80 = 400.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button5"))
            Assert.Equal({5D, 400D}, {CDec(Lines("1").Rows(0)("ordqty")), CDec(Lines("1").Rows(0)("ordprice"))})
            ' less needs a supervisor: the employee's refusal, then the manager's PIN
            Ui.OnDialog(Of LogInauthen)(Sub(f)
                                           f.PasswordTextBox.Text = Pos.ManagerPin
                                           Ui.Click(f, "OK")
                                       End Sub)
            ' Button3 takes one off: 4 × 80 = 320. The employee's refusal message is checked after
            ' it.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button3"))
            Assert.Equal({4D, 320D}, {CDec(Lines("1").Rows(0)("ordqty")), CDec(Lines("1").Rows(0)("ordprice"))})
            Assert.Contains("พนักงานไม่มีสิทธิ์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", Ui.Messages)
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Btn_HoldPage"))
            ' After sending, the test logs in again as the manager, so the kitchen-stage less and
            ' cancel below need no PIN prompt.
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            ' at the kitchen: one less, with a reason
            GiveReason("ลูกค้าขอลด")
            ' Once the line is at the kitchen, less keeps the line at 3 × 80 = 240 and adds a
            ' separate cancelled line of 1 at 80, which carries the reason.
            Ui.Run(Sub()
                       SelectLine(0)
                       Ui.Click(Forms.Order_frm, "Button3")
                   End Sub)
            Dim dt = Lines("1")
            Assert.Equal({3D, 240D}, {CDec(dt.Rows(0)("ordqty")), CDec(dt.Rows(0)("ordprice"))})
            ' The cancelled piece is Rows(1), because it is a new ordtrans row with a higher
            ' ordid.
            Assert.Equal("ยกเลิก 1 80 ลูกค้าขอลด", dt.Rows(1)("ordstat") & " " & dt.Rows(1)("ordqty") & " " & CDec(dt.Rows(1)("ordprice")).ToString("0") & " " & dt.Rows(1)("ordcancreason"))
            ' then cancel the line
            GiveReason("สั่งผิด")
            ' Button4 cancels the whole remaining line in place. Its status and reason change
            ' instead of a new row being added.
            Ui.Run(Sub()
                       SelectLine(0)
                       Ui.Click(Forms.Order_frm, "Button4")
                   End Sub)
            dt = Lines("1")
            Assert.Equal("ยกเลิก", dt.Rows(0)("ordstat"))
            Assert.Equal("สั่งผิด", dt.Rows(0)("ordcancreason"))
            ' Two tickets are waited for, one for the less and one for the cancel. The qty column
            ' holds 1 and 0 for them, as asserted below.
            Dim t = Tickets("1", 2)
            Assert.Equal(2, t.Rows.Count)
            Assert.Equal({"ยกเลิก ", "ยกเลิก "}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("reason_var"))).ToArray())
            Assert.Equal({1, 0}, t.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("qty"))).ToArray())
        Finally
            Pos.Scalar("delete from fodmast where fodid = @p0", piece)
        End Try
    End Sub
    ''' <summary>Orders the foods ("name" or "namexqty" for a quantity on the keypad) on the table through Order_frm and sends them to the kitchen (ส่งก่อน); the order stays open.</summary>
    Friend Shared Sub OrderSent(ByVal table As String, ByVal ParamArray foods() As String)
        ClickTable(table)
        For Each food As String In foods
            ' "ผัดไทยx2" splits into the name and "2". A name with no x gives one part, and the
            ' keypad is left alone.
            Dim parts() As String = food.Split("x"c)
            If parts.Length > 1 Then Keypad(parts(1))
            ClickFood("อาหารจานเดียว", parts(0))
        Next
        ' Btn_HoldPage sends the lines and leaves Order_frm open, which callers rely on when they
        ' click Button1 next or add more food.
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Btn_HoldPage"))
    End Sub

    ''' <summary>พิมพ์ซ้ำ on a line at the kitchen asks a reason, keeps it on the line and queues a re-print ticket; a line not yet sent is refused.</summary>
    <Fact>
    Public Sub Reprint_QueuesTicketWithReason()
        Start(Pos.ManagerPin, "1")
        OrderSent("1", "ผัดไทยx1")
        Keypad("2")
        ClickFood("อาหารจานเดียว", "ข้าวผัดกุ้ง")
        Ui.Run(Sub()
                   SelectLine(1)
                   ' Button13 on a line not yet sent is refused with the message below.
                   Ui.Click(Forms.Order_frm, "Button13")
               End Sub)
        Assert.Contains("กรุณาใช้ปุ่มพิมพ์ครัวแทน เนื่องจากเป็นการสั่งพิมพ์ครัวครั้งที่ 1", Ui.Messages)
        GiveReason("กระดาษติด")
        Ui.Run(Sub()
                   SelectLine(0)
                   Ui.Click(Forms.Order_frm, "Button13")
               End Sub)
        Assert.Contains("พิมพ์รายการเข้าครัวเรียบร้อย", Ui.Messages)
        Assert.Equal("กระดาษติด", Lines("1").Rows(0)("ordreprintreason"))
        Dim t = Tickets("1", 1)
        Assert.Equal(1, t.Rows.Count)
        ' The re-print ticket goes to KitchenPrinter1 with its own reason text.
        Assert.Equal({"ผัดไทย", "ย้ำรายการ ", "KitchenPrinter1"}, {CStr(t.Rows(0)("ordfname")), CStr(t.Rows(0)("reason_var")), CStr(t.Rows(0)("printername"))})
    End Sub

    ''' <summary>ย้ายโต๊ะ in Order_frm moves 2 of 5 of a line to another open table: a reason, the table, the quantity; a move ticket is queued.</summary>
    <Fact>
    Public Sub MoveLines_TwoOfFiveToAnotherTable()
        Start(Pos.ManagerPin, "1", "2")
        Dim piece As Integer = PieceFood("ไก่ทอด", 80)
        Try
            ' Table 2 is given a sent order first, so it is an open table that Table_List can
            ' offer as the destination.
            OrderSent("2", "ผัดไทยx1")
            ClickTable("1")
            ClickFood("อาหารจานเดียว", "ไก่ทอด")
            Keypad("5")
            ' Button5 sets the fried chicken line to 5, so 5 × 80 = 400 before the move.
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button5"))
            Keypad("1")
            ClickFood("อาหารจานเดียว", "ผัดไทย")
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Btn_HoldPage"))
            ' Cancel on the table list moves nothing
            GiveReason("ลูกค้าขอย้าย")
            ' This first attempt answers the reason and then presses Button2 on Table_List, which
            ' moves nothing. The count of 2 lines below checks that.
            Ui.OnDialog(Of Table_List)(Sub(f) Ui.Click(f, "Button2"))
            Ui.Run(Sub()
                       SelectLine(0)
                       Ui.Click(Forms.Order_frm, "Button14")
                   End Sub)
            Assert.Equal(2, Lines("1").Rows.Count)
            GiveReason("ลูกค้าขอย้าย")
            ' The second attempt picks table 2, then Order_QTY asks how many to move.
            Ui.OnDialog(Of Table_List)(Sub(f) ClickText(f.Panel1, "2"))
            Dim most As Decimal
            Ui.OnDialog(Of Order_QTY)(Sub(f)
                                          ' The upper bound is read before the value is set. The
                                          ' assertion below checks it equals the line's quantity
                                          ' of 5.
                                          most = f.NumericUpDown1.Maximum
                                          f.NumericUpDown1.Value = 2
                                          Ui.Click(f, "Button1")
                                      End Sub)
            Ui.Run(Sub()
                       SelectLine(0)
                       Ui.Click(Forms.Order_frm, "Button14")
                   End Sub)
            Assert.Equal(5D, most)
            Dim dt = Pos.Query("pos_admin", "select ordbillto, ordqty, ordprice, ordstat from ordtrans where ordfood = @p0 order by ordid", piece)
            ' Of 5 at 80 each, 3 stay on table 1 (240) and 2 go to table 2 (160). Both keep the
            ' kitchen status.
            Assert.Equal({"1 3 240 ครัว", "2 2 160 ครัว"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0") & " " & r(3)).ToArray())
            Dim t = Tickets("2", 1)
            ' The move ticket is queued under the destination table with the moved quantity of 2.
            Assert.Equal("ไก่ทอด ย้ายโต๊ะ 2", t.Rows(0)("ordfname") & " " & t.Rows(0)("reason_var") & " " & t.Rows(0)("qty"))
        Finally
            Pos.Scalar("delete from fodmast where fodid = @p0", piece)
        End Try
    End Sub

    ''' <summary>ย้ายโต๊ะ on the plan moves a table's order to a free table (a free source is refused) and frm_movetable lists the move.</summary>
    <Fact>
    Public Sub MoveTable_AndReviewMoves()
        Start(Pos.ManagerPin, "1", "3")
        OrderSent("1", "ผัดไทยx1")
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button1")
                   ' Button4 puts the plan in move mode. The first table clicked is the source, so
                   ' the free table 3 is refused as a source.
                   Ui.Click(Forms.Table_frm, "Button4")
                   Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = "3").PerformClick()
               End Sub)
        Assert.Contains("กรุณาเลือกโต๊ะต้นทางใหม่ โดยเลือกโต๊ะที่มีข้อมูลการรับ order แล้ว", Ui.Messages)
        Ui.Run(Sub()
                   ' The source 1 and the free destination 3 are clicked in turn, and the order is
                   ' moved. The colours swap: 1 becomes free and 3 becomes occupied.
                   Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = "1").PerformClick()
                   Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = "3").PerformClick()
                   Dim plan = Buttons(Forms.Table_frm.GroupBox1).ToDictionary(Function(b) b.Name, Function(b) b.BackColor)
                   Assert.Equal(Drawing.Color.WhiteSmoke, plan("1"))
                   Assert.Equal(Drawing.Color.Yellow, plan("3"))
               End Sub)
        ' The line's ordbillto is rewritten to the destination table.
        Assert.Equal("3", Lines("3").Rows(0)("ordbillto"))
        ' Exactly one move row is recorded for 1 to 3.
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from Tran_movetable where from_table = '1' and to_table = '3'")))

        Ui.Run(Sub()
                   ' Button8 leaves the plan for MainMenu, and Button35 there opens frm_movetable.
                   Ui.Click(Forms.Table_frm, "Button8")
                   Assert.True(Forms.MainMenu.Visible)
                   Ui.Click(Forms.MainMenu, "Button35")
                   ' The newest move is expected in the last grid row.
                   Dim row = Forms.frm_movetable.DataGridView1.Rows.Cast(Of DataGridViewRow)().Last()
                   Assert.Equal("1 3", row.Cells("ftable").Value & " " & row.Cells("ttable").Value)
               End Sub)
    End Sub

    ''' <summary>ย้ายโต๊ะ on the plan without the role: the PIN prompt for an occupied destination is cancelled, and the next table clicked is taken as the destination.</summary>
    <Fact>
    Public Sub MoveTable_WithoutTheRole_CancelledPromptPicksAgain()
        Start(Pos.EmployeePin, "1", "2", "3")
        Pos.Scalar("insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordstat, ordprice, ordqty, ordbillto, ordbillto_lotid, ordlot) values ('1', 1, N'ข้าวผัดกุ้ง', N'ข้าวผัดกุ้ง', N'ครัว', 60, 1, '1', 0, 0), ('2', 1, N'ข้าวผัดกุ้ง', N'ข้าวผัดกุ้ง', N'ครัว', 60, 1, '2', 0, 0)")
        ' The queued Cancel is the answer the PIN prompt for the occupied destination receives.
        Ui.Replies.Enqueue(DialogResult.Cancel)
        Ui.Run(Sub()
                   ' The role is removed before the plan is shown and refreshed, so this move runs
                   ' without "movetable".
                   UserRole.Remove("movetable")
                   Forms.Table_frm.Show()
                   Forms.Table_frm.RefreshForm()
                   Ui.Click(Forms.Table_frm, "Button4")
                   ' Table 1 is the source. Table 2 is occupied, so it asks for a PIN, which is
                   ' cancelled. Table 3 is then taken as the destination.
                   For Each t As String In {"1", "2", "3"}
                       Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = t).PerformClick()
                   Next
               End Sub)
        ' The single line of table 1 now bills to table 3, and table 2 is not the destination.
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from ordtrans where ordbillto = '3'")))
    End Sub

    ''' <summary>แยกโต๊ะ splits a free table into sub-tables (an occupied one is refused); a sub-table then takes its own order.</summary>
    <Fact>
    Public Sub SplitTable_AndUseSubTable()
        Start(Pos.EmployeePin, "1", "5")
        OrderSent("1", "ผัดไทยx1")
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button1")
                   ' Button5 puts the plan in split mode. Table 1 has an order, so it is refused.
                   Ui.Click(Forms.Table_frm, "Button5")
                   Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = "1").PerformClick()
               End Sub)
        Assert.Contains("กรุณาเลือกโต๊ะหลักที่มีสถานะว่าง เพื่อทำการแยกโต๊ะย่อย", Ui.Messages)
        ' The keypad value 3 is the number of sub-tables the split creates.
        Keypad("3")
        Ui.Run(Sub()
                   Ui.Click(Forms.Table_frm, "Button5")
                   Buttons(Forms.Table_frm.GroupBox1).First(Function(b) b.Name = "5").PerformClick()
               End Sub)
        ' Splitting the free table 5 adds lots 1 to 3 to tblsplit, each with status A.
        Assert.Equal({"1 A", "2 A", "3 A"}, Pos.Query("pos_admin", "select Lotnum, Lot_status from tblsplit where Lot_tblname = '5' order by Lotnum").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & r(1)).ToArray())

        Dim lots As String = ""
        ' The handler records every lot button the chooser offers before picking 5_3, so the lot
        ' list can be checked after OrderSent.
        Ui.OnDialog(Of Table_split_frm)(Sub(f)
                                            lots = String.Join(",", Buttons(f.Panel2).Select(Function(b) b.Text))
                                            ClickText(f.Panel2, "5_3")
                                        End Sub)
        ' OrderSent's click on table 5 opens Table_split_frm, because the table now has lots.
        OrderSent("5", "ผัดไทยx2")
        Assert.Equal("5_1,5_2,5_3", lots)
        Ui.Run(Sub() Assert.Equal("โต๊ะ :5_3", Forms.Order_frm.Text))
        Dim dt = Lines("5")
        ' The line bills to table 5 with lot 3, not to a table named "5_3".
        Assert.Equal("5 3 ครัว", dt.Rows(0)("ordbillto") & " " & dt.Rows(0)("ordbillto_lotid") & " " & dt.Rows(0)("ordstat"))
        ' The customer-count row is also kept per lot.
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from tbCustNum where tablename = '5' and tablelot = 3 and status = 'Open'")))
    End Sub

    ''' <summary>รวมบิล packs a table's bill onto another table (refused before the kitchen has the order), unpacks it, and closes a child table its parent pays for.</summary>
    <Fact>
    Public Sub MergeBills_PackUnpackAndCloseChild()
        Start(Pos.ManagerPin, "1", "2")
        OrderSent("1", "ผัดไทยx1")
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button1"))
        ClickTable("2")
        Keypad("1")
        ClickFood("อาหารจานเดียว", "ข้าวผัดกุ้ง")
        ' not yet at the kitchen: refused, and the dialog closed
        Ui.OnDialog(Of PackBill)(Sub(f) f.BeginInvoke(Sub()
                                                          ' Inside the queued call, Button16 (pack) is refused
                                                          ' because nothing is sent yet, and Button1 then
                                                          ' closes PackBill.
                                                          Ui.Click(f, "Button16")
                                                          Ui.Click(f, "Button1")
                                                      End Sub))
        ' Button19 opens the PackBill dialog set up above.
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button19"))
        Assert.Contains("กรุณาสั่งอาหารอย่างน้อย 1 รายการและสั่งพิมพ์ครัว ก่อนทำการรวมบิล !! " & vbCrLf & "รายการที่เช็คบิลแล้วไม่สามารถรวมบิลกับโต๊ะอื่นได้", Ui.Messages)
        ' The line is sent here, which lifts the refusal for the next pack.
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Btn_HoldPage"))

        ' pack: table 1 pays for table 2
        Ui.OnDialog(Of PackBill)(Sub(f) f.BeginInvoke(Sub() Ui.Click(f, "Button16")))
        ' Table_List picks table 1 as the table that pays for table 2.
        Ui.OnDialog(Of Table_List)(Sub(f) ClickText(f.Panel1, "1"))
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button19")
                   Assert.Equal("โต๊ะ :2  - (รวมบิล) เก็บเงินที่โต๊ะ 1", Forms.Order_frm.Text)
                   ' Button7 is disabled while the table's bill is packed onto another table.
                   Assert.False(Forms.Order_frm.Button7.Enabled)
               End Sub)
        ' The active IncludeBill row's ID is stamped on the child's lines as packbill_id.
        Dim id As Integer = CInt(Pos.Scalar("select ID from IncludeBill where tableno_parent = '1' and tableno_child = '2' and status = 'A'"))
        Assert.Equal(id, CInt(Lines("2").Rows(0)("packbill_id")))

        ' unpack
        Ui.OnDialog(Of PackBill)(Sub(f) Ui.Click(f, "Button17"))
        ' Button17 in PackBill unpacks. The title loses its merged-bill suffix.
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button19")
                   Assert.Equal("โต๊ะ :2", Forms.Order_frm.Text)
               End Sub)
        ' Unpacking keeps the IncludeBill row but sets its status to C, and the lines' packbill_id
        ' returns to 0.
        Assert.Equal("C", Pos.Scalar("select status from IncludeBill where ID = @p0", id))
        Assert.Equal(0, CInt(Lines("2").Rows(0)("packbill_id")))

        ' pack again, then the child table leaves: it closes and the parent keeps the bill
        Ui.OnDialog(Of PackBill)(Sub(f) f.BeginInvoke(Sub() Ui.Click(f, "Button16")))
        Ui.OnDialog(Of Table_List)(Sub(f) ClickText(f.Panel1, "1"))
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button19"))
        ' After packing again, Button18 has the child table leave, which returns to the plan.
        Ui.OnDialog(Of PackBill)(Sub(f) Ui.Click(f, "Button18"))
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button19")
                   Assert.True(Forms.Table_frm.Visible)
                   Dim plan = Buttons(Forms.Table_frm.GroupBox1).ToDictionary(Function(b) b.Name, Function(b) b.BackColor)
                   ' Table 2 shows free, and table 1 stays occupied, since it now holds the bill.
                   Assert.Equal(Drawing.Color.WhiteSmoke, plan("2"))
                   Assert.Equal(Drawing.Color.Yellow, plan("1"))
               End Sub)
        ' The pack row is found by status <> 'C' because the first, unpacked row for the same pair
        ' is still there with status C.
        Assert.Equal("H", Pos.Scalar("select status from IncludeBill where tableno_parent = '1' and tableno_child = '2' and status <> 'C'"))
        Assert.Equal("รวมบิลกลับก่อน", Lines("2").Rows(0)("memo2"))
        Assert.Equal("Close", Pos.Scalar("select tstatus from trn_open_table where tableno = '2'"))
    End Sub
    ''' <summary>
    ''' Line amounts: a weighed food is quantity x price / unit, with its satang, also when its
    ''' quantity is keyed again; a piece food is quantity x price, a special item adds its price per
    ''' piece, more keeps the unit price with its special; the screen's total is the sum of the lines.
    ''' </summary>
    <Fact>
    Public Sub OrderAmounts_WeighedPieceAndSpecialItems()
        Start(Pos.ManagerPin, "1")
        Dim piece As Integer = PieceFood("ไก่ทอด", 80)
        Dim weighed As Integer = PieceFood("กุ้งเผา", 600)
        ' Setting fodsusales to 'Y' with unit 1000 turns the second food into a weighed one priced
        ' per 1000 units.
        Pos.Scalar("update fodmast set fodsusales = 'Y', fodunit = 1000 where fodid = @p0", weighed)
        ' This special adds 10 per piece to the fried chicken.
        Pos.Scalar("insert into special_spec_order (spfodid, spfodname, specgrpid, specgrp, specialdesc, specialdesc_eng, specprice, sp_background) values (@p0, N'ไก่ทอด', 2, N'เพิ่มเติม', N'ซอสพิเศษ', 'Extra sauce', 10, '')", piece)
        Try
            ClickTable("1")
            ' 250 × 600 / 1000 = 150, the amount asserted below.
            Keypad("250")
            ClickFood("อาหารจานเดียว", "กุ้งเผา")
            Assert.Equal(150D, CDec(Lines("1").Rows(0)("ordprice")))
            ' Keying 333 again reprices by weight: 333 × 600 / 1000 = 199.8, with the satang kept.
            Keypad("333")
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button5"))
            Assert.Equal({333D, 199.8D}, {CDec(Lines("1").Rows(0)("ordqty")), CDec(Lines("1").Rows(0)("ordprice"))})

            ClickFood("อาหารจานเดียว", "ไก่ทอด")
            Keypad("3")
            Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button5"))
            ' 3 pieces × 80 = 240.
            Assert.Equal(240D, CDec(Lines("1").Rows(1)("ordprice")))
            Ui.OnDialog(Of Order_special)(Sub(f) ClickText(f.GroupBox1, "ซอสพิเศษ"))
            Ui.Run(Sub() ClickText(Forms.Order_frm.GroupBox7, "เพิ่มเติม"))
            ' The special adds 10 per piece: 3 × (80 + 10) = 270.
            Assert.Equal(270D, CDec(Lines("1").Rows(1)("ordprice")))
            Ui.Run(Sub()
                       ' Button2 (more) keeps the unit price with its special: 4 × 90 = 360.
                       Ui.Click(Forms.Order_frm, "Button2")
                       ' The total is 199.80 + 360 = 559.80, the sum of the two lines.
                       Assert.Equal("559.80", Forms.Order_frm.t_total.Text)
                   End Sub)
            Assert.Equal({4D, 360D}, {CDec(Lines("1").Rows(1)("ordqty")), CDec(Lines("1").Rows(1)("ordprice"))})
        Finally
            ' The special is removed before the foods it names.
            Pos.Scalar("delete from special_spec_order where spfodid = @p0", piece)
            Pos.Scalar("delete from fodmast where fodid in (@p0, @p1)", piece, weighed)
        End Try
    End Sub

    ''' <summary>Opening a table with no lines of its own warns when a sub-table (lot 1) merged into its bill still has unpaid lines.</summary>
    <Fact>
    Public Sub MergedSubTableUnpaid_WarnsOnOpeningTheParent()
        Start(Pos.ManagerPin, "1", "2")
        ' The child is table 2, lot 1, packed into parent table 1 with status A, so table 1 has no
        ' lines of its own.
        Pos.Scalar("insert into IncludeBill (tableno_parent, tablelot_parent, tableno_child, tablelot_child, status) values ('1', 0, '2', 1, 'A')")
        Dim id As Integer = CInt(Pos.Scalar("select ID from IncludeBill where tableno_parent = '1' and tableno_child = '2'"))
        ' The unpaid line belongs to table 2, lot 1, and carries the pack's ID, which links it to
        ' the parent's bill.
        Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordqty, ordbillto, ordbillto_lotid, ordstat, ordprn_time, ordcdate, ordlot, packbill_id) values ('2', 1, N'ข้าวผัดกุ้ง', 1, '2', 1, N'ครัว', 0, getdate(), 1, @p0)", id)
        ' Opening the parent shows the warning about unpaid merged lines.
        ClickTable("1")
        Assert.Contains("มีรายการค้างชำระ เนื่องจากการรวมบิล โปรดกดปุ่มเช็คบิลหรือปุ่มรับชำระเพื่อดูข้อมูล", Ui.Messages)
    End Sub

    ''' <summary>The food search with «และ» and «ทุกหมวด» looks for the name in every group.</summary>
    <Fact>
    Public Sub SearchFood_AndAllGroups_FindsTheName()
        Start(Pos.ManagerPin, "1")
        ClickTable("1")
        Dim found As String() = {}
        Ui.OnDialog(Of SearchFood)(Sub(f)
                                       ' op_tbx, foodgroup_tbx and Foodname_tbx are set before
                                       ' Button1 runs the search.
                                       f.op_tbx.Text = "และ"
                                       f.foodgroup_tbx.Text = "ทุกหมวด"
                                       f.Foodname_tbx.Text = "ผัดไทย"
                                       Ui.Click(f, "Button1")
                                       ' The names are read from the grid before Button2 closes
                                       ' the form, since the assertion runs after the dialog is
                                       ' gone.
                                       found = f.dvgFood.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("fodname").Value)).ToArray()
                                       Ui.Click(f, "Button2")
                                   End Sub)
        ' Button16 on Order_frm opens SearchFood, which the handler above answers.
        Ui.Run(Sub() Ui.Click(Forms.Order_frm, "Button16"))
        Assert.Contains("ผัดไทย", found)
    End Sub
End Class
