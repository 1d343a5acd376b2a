Imports System.Windows.Forms
Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

Public Class EndOfDayTests
    ''' <summary>
    ''' Name of the history catalog. Pos.Query takes the catalog as its first argument. These tests
    ''' use it to read what end of day copied, next to "pos_admin" for the current day and
    ''' "PrintServer" for the print queue.
    ''' </summary>
    Private Const Hist As String = "pos_admin_report"

    ''' <summary>Empties the current day's tables and this test's rows in the history catalog.</summary>
    Private Shared Sub CleanDay()
        ' Each listed table in the current catalog is emptied by an unfiltered delete, so every
        ' test starts with no orders, bills, guest counts or reservations left by itself or by
        ' earlier tests.
        For Each t As String In New String() {"ordtrans", "ordtrans_sp", "billctrl", "Devmast", "kitstat", "tblsplit", "tbCustNum", "money_of_day", "IncludeBill", "opncashdrawer", "IncomeByMember", "Accounting", "Tran_movetable", "trn_open_table", "tbl_reserv"}
            Pos.Query("pos_admin", "delete from " & t)
        Next
        ' In history only table 7's rows and rows of the test's business day are deleted, so
        ' everything else the history catalog holds stays. @p0 is the first value after the SQL
        ' text.
        Pos.Query(Hist, "delete from ordtrans where ordtableno = @p0", "7")
        Pos.Query(Hist, "delete from billctrl where biltblnm = @p0", "7")
        Pos.Query(Hist, "delete from ordtrans where pos_date = '2024-03-05'")
        Pos.Query(Hist, "delete from billctrl where pos_date = '2024-03-05'")
        Pos.Query(Hist, "delete from tbCustNum where tablename = @p0", "7")
    End Sub

    ''' <summary>A bill on table 7 with its two orders and guest count, all on pos_date 2024-03-05.</summary>
    Private Shared Sub OrderOnTable7(ByVal ordstat As String)
        ' The bill goes in first so that its generated billid can be read back and set as ordbill
        ' on both orders. Its amounts agree with them: bilbeforetotal 301.5 is 241.50 + 60, the
        ' two ordprice values, and biltotal 322.61 is 301.5 + 21.11 Vat_Value.
        Pos.Query("pos_admin", "insert into billctrl(bilcdate, biltblnm, billtbllot, bilbeforetotal, biltotal, bilstatus, Vat_Value, SV_value, pos_date) " &
                  "values ('2024-03-05 13:00:00', '7', 0, 301.5, 322.61, @p0, 21.11, 0, '2024-03-05')", "จ่าย")
        ' CleanDay emptied billctrl just before, so max(billid) is the id of the bill inserted
        ' above.
        Dim bill As Integer = CInt(Pos.Scalar("select max(billid) from billctrl"))
        ' The ordstat argument decides whether table 7 counts as open or settled at end of day.
        ' Only this first order gets a Terminal, so the second keeps a null that the copy must
        ' preserve.
        Pos.Query("pos_admin", "insert into ordtrans(ordtableno, ordfood, ordfname, ordstat, ordprice, ordqty, orddate, ordtime, ordlot, ordbill, dis_percent, dis_member, pos_date, Terminal) " &
                  "values ('7', 1, @p0, @p1, 241.50, 2, '2024-03-05 12:30:15', '2024-03-05 12:30:15', 0, @p2, 0, 0, '2024-03-05', 'POS1')", "ต้มยำกุ้ง", ordstat, bill)
        Pos.Query("pos_admin", "insert into ordtrans(ordtableno, ordfood, ordfname, ordstat, ordprice, ordqty, orddate, ordtime, ordlot, ordbill, dis_percent, dis_member, pos_date) " &
                  "values ('7', 2, @p0, @p1, 60, 1, '2024-03-05 12:31:00', '2024-03-05 12:31:00', 0, @p2, 0, 0, '2024-03-05')", "ข้าวผัด", ordstat, bill)
        ' The guest count of 3 is what the history check reads back after end of day.
        Pos.Query("pos_admin", "insert into tbCustNum(tablename, tablelot, numberofcust, status, CreateDate, pos_date) values ('7', 0, 3, 'Close', '2024-03-05 12:00:00', '2024-03-05')")
    End Sub

    ''' <summary>
    ''' End of day is tried twice. It is refused while an order is unpaid. Once every order is paid,
    ''' it copies the day to history, empties the day's tables and the print queue, and opens the
    ''' date chosen in frmdate2.
    ''' </summary>
    <Fact>
    Public Sub EndOfDay_RefusedWhileTableOpen_ThenCopiesToHistoryClearsAndOpensNextDay()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ' Messages are cleared after logging in, so the assertions below only see messages raised
        ' by the end-of-day screens.
        Ui.Messages.Clear()
        CleanDay()
        OrderOnTable7("ครัว")
        Pos.Query("PrintServer", "insert into PrintList_lot(tablename, lot, pc_name, number_of_doc) values ('7', 0, 'POS1', 1)")
        ' The open business day is set to the orders' pos_date, so the day that gets closed is the
        ' one the orders belong to.
        Pos.Query("pos_admin", "update pos_date set pos_date = '2024-03-05', Dstatus = 'Open'")

        ' Table 7 is still open: «ดำเนินการ» refuses, and «ยกเลิก» closes the screen.
        Ui.OnDialog(Of Backup_db_frm)(Sub(f) f.BeginInvoke(Sub()
                                                                Ui.Click(f, "Button1")
                                                                Ui.Click(f, "Button2")
                                                            End Sub))
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   ' Button4 on the main menu brings up Database_utilities, and its Button9 opens
                   ' the end-of-day dialog that the handler above drives.
                   Ui.Click(Forms.MainMenu, "Button4")
                   Ui.Click(Forms.Database_utilities, "Button9")
               End Sub)
        ' The messages are joined with "|" so that one Contains searches every recorded message.
        Assert.Contains("คุณยัง Clear โต๊ะไม่หมด", String.Join("|", Ui.Messages))
        Assert.Equal(0, Pos.Query(Hist, "select * from ordtrans where ordtableno = '7'").Rows.Count)

        ' Paid: the day is copied, cleared and closed, and the next date is asked for.
        Pos.Query("pos_admin", "update ordtrans set ordstat = 'จ่าย'")
        Ui.Messages.Clear()
        ' Replies are taken in queue order by the boxes the program raises. This Yes is queued
        ' before the click, so a confirmation raised during end of day finds it.
        Ui.Replies.Enqueue(DialogResult.Yes)
        Ui.OnDialog(Of Backup_db_frm)(Sub(f) f.BeginInvoke(Sub() Ui.Click(f, "Button1")))
        Ui.OnDialog(Of frmdate2)(Sub(f) f.BeginInvoke(Sub()
                                                          ' frmdate2 asks for the next business day. The day
                                                          ' after the closed one is picked, and the pos_date
                                                          ' check below expects it.
                                                          f.DateTimePicker1.Value = New Date(2024, 3, 6)
                                                          Ui.Click(f, "Button1")
                                                      End Sub))
        ' Database_utilities is still open from the first attempt, so Button9 is clicked on it
        ' directly.
        Ui.Run(Sub() Ui.Click(Forms.Database_utilities, "Button9"))

        ' Ordered by ordfood, so row 0 is the first order inserted (ordfood 1, with a Terminal)
        ' and row 1 the second.
        Dim ord As DataTable = Pos.Query(Hist, "select ordfname, ordprice, ordqty, orddate, ordstat, Terminal from ordtrans where ordtableno = '7' order by ordfood")
        Assert.Equal(2, ord.Rows.Count)
        Assert.Equal("ต้มยำกุ้ง", ord.Rows(0)("ordfname"))
        ' Converted to Decimal so that 241.5 compares exactly, whatever numeric type the column
        ' comes back as.
        Assert.Equal(241.5D, CDec(ord.Rows(0)("ordprice")))
        Assert.Equal(2, CInt(ord.Rows(0)("ordqty")))
        Assert.Equal(New Date(2024, 3, 5, 12, 30, 15), CDate(ord.Rows(0)("orddate")))
        Assert.Equal("POS1", ord.Rows(0)("Terminal"))
        ' The second order's missing Terminal arrives in history as DBNull, not as an empty
        ' string.
        Assert.Equal(DBNull.Value, ord.Rows(1)("Terminal"))
        Dim bill As DataTable = Pos.Query(Hist, "select biltotal, Vat_Value, bilcdate, pos_date from billctrl where biltblnm = '7'")
        Assert.Equal(1, bill.Rows.Count)
        Assert.Equal(322.61D, CDec(bill.Rows(0)("biltotal")))
        Assert.Equal(21.11D, CDec(bill.Rows(0)("Vat_Value")))
        Assert.Equal(New Date(2024, 3, 5, 13, 0, 0), CDate(bill.Rows(0)("bilcdate")))
        Assert.Equal(New Date(2024, 3, 5), CDate(bill.Rows(0)("pos_date")))
        Assert.Equal(3, CInt(Pos.Query(Hist, "select numberofcust from tbCustNum where tablename = '7'").Rows(0)(0)))
        ' printmast is copied whole: after the copy, the history table has as many rows as the
        ' current one.
        Assert.Equal(CInt(Pos.Scalar("select count(*) from printmast")), CInt(Pos.Query(Hist, "select count(*) from printmast").Rows(0)(0)))

        ' The day's current tables end up empty, and so does the print queue in the PrintServer
        ' catalog.
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from billctrl")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from tbCustNum")))
        Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0)))

        ' pos_date keeps a single row, now the chosen next day and open. The closed day is
        ' recorded as Close in trn_pos_date.
        Dim day As DataTable = Pos.Query("pos_admin", "select pos_date, Dstatus from pos_date")
        Assert.Equal(1, day.Rows.Count)
        Assert.Equal(New Date(2024, 3, 6), CDate(day.Rows(0)("pos_date")))
        Assert.Equal("Open", day.Rows(0)("Dstatus"))
        Assert.Equal("Close", Pos.Scalar("select Dstatus from trn_pos_date where pos_date = '2024-03-05'"))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("บันทึกข้อมูลเรียบร้อย"))

        ' The sales summary, switched to the history catalog, shows the closed day.
        Dim sales As DataTable = Nothing
        Ui.Run(Sub()
                   ' This menu item points Database_utilities at the history catalog. The last
                   ' step of the block points it back, so later tests read the current catalog
                   ' again.
                   Ui.Click(Forms.Database_utilities, "ใชฐานขอมลHistoryToolStripMenuItem")
                   Forms.rptSum_Sale.Show()
                   Forms.rptSum_Sale.fdate.Value = New Date(2024, 3, 5)
                   Forms.rptSum_Sale.tdate.Value = New Date(2024, 3, 5)
                   Ui.Click(Forms.rptSum_Sale, "ToolStripButton1")
                   ' The grid's DataSource is taken before the form closes.
                   sales = CType(Forms.rptSum_Sale.dgvcom.DataSource, DataTable)
                   Forms.rptSum_Sale.Close()
                   Ui.Click(Forms.Database_utilities, "ใชฐานขอมลปจจบนToolStripMenuItem")
               End Sub)
        Assert.Equal(2, sales.Rows.Count)
        ' The two summary rows add up to 301.5, the same as the bill's bilbeforetotal.
        Assert.Equal(241.5D + 60D, sales.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Total"))))
    End Sub

    ''' <summary>
    ''' Clear_db deletes only what is ticked, asks first, and copies nothing into history.
    ''' </summary>
    <Fact>
    Public Sub ClearDb_DeletesTickedDataOnly_AndOnlyReturnedLiquor()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        Ui.Messages.Clear()
        CleanDay()
        OrderOnTable7("ครัว")
        Pos.Query("PrintServer", "insert into PrintList_lot(tablename, lot, pc_name, number_of_doc) values ('7', 0, 'POS1', 1)")
        ' Both rows are removed before being inserted so the test can run again. 9701 is marked
        ' returned (Re_Status 'Y') and 9702 is not.
        Pos.Query("pos_admin", "delete from Alcohol where AlcoholID in (9701, 9702)")
        Pos.Query("pos_admin", "insert into Alcohol(AlcoholID, AlcoholBrand, quantity, Re_Status) values (9701, 'A', 1, 'Y'), (9702, 'B', 0.5, 'N')")
        ' No box for reservations is ever ticked, so this row must survive the wipe.
        Pos.Query("pos_admin", "insert into tbl_reserv(ResName) values ('จองโต๊ะ 7')")

        ' Nothing ticked: nothing happens; then the wipe is declined; then it runs.
        Dim billsAfterNo As Integer = -1
        ' Replies are consumed in queue order, so the No must come before the Yes for the declined
        ' wipe to happen first.
        Ui.Replies.Enqueue(DialogResult.No)
        Ui.Replies.Enqueue(DialogResult.Yes)
        Ui.OnDialog(Of Clear_db)(Sub(f) f.BeginInvoke(Sub()
                                                          Ui.Click(f, "Button1")
                                                          f.CheckBox1.Checked = True
                                                          Ui.Click(f, "Button1")
                                                          ' Counted inside the handler, between the declined
                                                          ' wipe and the accepted one: a count still at 1
                                                          ' means No deleted nothing.
                                                          billsAfterNo = CInt(Pos.Scalar("select count(*) from billctrl"))
                                                          f.CheckBox8.Checked = True
                                                          Ui.Click(f, "Button1")
                                                      End Sub))
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button4")
                   ' Button8 on Database_utilities is what brings up Clear_db for the handler
                   ' above.
                   Ui.Click(Forms.Database_utilities, "Button1")
                   Ui.Click(Forms.Database_utilities, "Button8")
               End Sub)

        Assert.Equal(1, billsAfterNo)
        Assert.Equal(3, Ui.Messages.Count)
        Assert.Contains("ลบข้อมูลเรียบร้อยแล้ว", Ui.Messages(2))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from billctrl")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from tbCustNum")))
        Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0)))
        ' Only the unreturned row 9702 remains, so the wipe removed returned liquor only.
        Assert.Equal("9702", CStr(Pos.Scalar("select AlcoholID from Alcohol where AlcoholID in (9701, 9702)")))
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from tbl_reserv")))
        Assert.Equal(0, CInt(Pos.Query(Hist, "select count(*) from ordtrans where ordtableno = '7'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Behind the password, setting_admin's buttons write a price picture for each food and a seat
    ''' picture for each table, store their paths, and empty the current day's tables.
    ''' </summary>
    <Fact>
    Public Sub AdminScreen_BehindPassword_RedrawsPriceAndSeatPictures_AndWipesCurrentData()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        Ui.Messages.Clear()
        CleanDay()
        OrderOnTable7("จ่าย")
        Pos.Query("PrintServer", "insert into PrintList_lot(tablename, lot, pc_name, number_of_doc) values ('7', 0, 'POS1', 1)")
        ' Picture paths are blanked first, so the checks below can only pass if the admin buttons
        ' wrote them.
        Pos.Query("pos_admin", "update fodmast set fodprice_iamge = ''")
        Pos.Query("pos_admin", "update tblmast set tbl_seat_image = ''")

        ' F2 on the main menu asks for the password: a wrong one is refused, POS123 opens the screen.
        Ui.Replies.Enqueue(DialogResult.OK)
        Ui.Replies.Enqueue(DialogResult.OK)
        Ui.Replies.Enqueue(DialogResult.OK)
        Ui.Replies.Enqueue(DialogResult.Yes)
        Dim shown As Boolean, menuHidden As Boolean
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   ' OnKeyDown is protected, so it is called through reflection with an F2
                   ' KeyEventArgs, as if the key had been pressed on the main menu.
                   GetType(Form).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.MainMenu, New Object() {New KeyEventArgs(Keys.F2)})
                   Forms.Setting_password.TextBox1.Text = "1234"
                   ' Chr(Keys.Enter) is character 13. Press hands it to the password form's
                   ' OnKeyPress, which submits what is in TextBox1.
                   Press(Forms.Setting_password, Chr(Keys.Enter))
                   Forms.Setting_password.TextBox1.Text = "POS123"
                   Press(Forms.Setting_password, Chr(Keys.Enter))
                   shown = Forms.setting_admin.Visible
                   menuHidden = Not Forms.MainMenu.Visible
                   Ui.Click(Forms.setting_admin, "Button1")
                   Ui.Click(Forms.setting_admin, "Button2")
                   Ui.Click(Forms.setting_admin, "Button3")
                   Ui.Click(Forms.setting_admin, "Button28")
                   ' menuHidden stays true only if the menu was hidden while the admin screen was
                   ' open and came back after Button28.
                   menuHidden = menuHidden And Forms.MainMenu.Visible
               End Sub)
        ' Back on the main menu, its buttons work again.
        Ui.Run(Sub()
                   ' This is a separate run after the admin screen closed, to show that the main
                   ' menu responds: Button6 brings up the table plan.
                   Ui.Click(Forms.MainMenu, "Button6")
                   Assert.True(Forms.Table_frm.Visible)
               End Sub)
        Assert.Equal("รหัสผ่านไม่ถูกต้อง", Ui.Messages(0))
        Assert.True(shown)
        Assert.True(menuHidden)

        Dim foods As DataTable = Pos.Query("pos_admin", "select fodid, fodprice_iamge from fodmast")
        For Each r As DataRow In foods.Rows
            ' For example, fodid 12 is expected at foodprice\12.PNG, both in fodprice_iamge and as
            ' a file under SavePath.
            Assert.Equal("foodprice\" & CStr(r("fodid")) & ".PNG", r("fodprice_iamge"))
            Assert.True(PictureSaved("foodprice\" & CStr(r("fodid")) & ".PNG"))
        Next
        Dim tables As DataTable = Pos.Query("pos_admin", "select tblid, tbl_seat_image from tblmast")
        For Each r As DataRow In tables.Rows
            Assert.Equal("table_seat\" & CStr(r("tblid")) & ".PNG", r("tbl_seat_image"))
            Assert.True(PictureSaved("table_seat\" & CStr(r("tblid")) & ".PNG"))
        Next
        ' The orders were paid, yet the admin screen empties the current tables anyway.
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from billctrl")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from tbCustNum")))
        Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0)))
    End Sub

    ''' <summary>True when the picture the program names (SavePath plus e.g. "foodprice\6.PNG") was written where the screens load it.</summary>
    Private Shared Function PictureSaved(ByVal name As String) As Boolean
        ' The stored path uses backslashes. They become forward slashes before being joined to
        ' ShareValue.SavePath.
        Return IO.File.Exists(IO.Path.Combine(ShareValue.SavePath, name.Replace("\"c, "/"c)))
    End Function

    ''' <summary>
    ''' OnKeyPress is protected too, so it is invoked through reflection with the given character,
    ''' the way a typed key reaches the form.
    ''' </summary>
    Private Shared Sub Press(ByVal f As Form, ByVal key As Char)
        GetType(Form).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {New KeyPressEventArgs(key)})
    End Sub
End Class
