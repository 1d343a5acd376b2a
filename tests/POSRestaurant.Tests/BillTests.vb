Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

''' <summary>Checking the bill, payment, cancel, reprint, drawer, float, deposits, bottles, invoices.</summary>
Public Class BillTests
    Const Tbl As String = "7"

    ''' <summary>Empties table 7 and gives it the lines (food name, qty, line price) as sent to the kitchen.</summary>
    Private Shared Sub SeedTable(ByVal ParamArray lines() As Object)
        Pos.Query("pos_admin", "delete from billctrl where biltblnm = @p0; delete from ordtrans where ordtableno = @p0 or ordbillto = @p0; " &
                  "delete from trn_open_table where tableno = @p0; delete from IncludeBill where tableno_parent = @p0 or tableno_child = @p0; " &
                  "delete from tblsplit where Lot_tblname = @p0; delete from tbCustNum where tablename = @p0", Tbl)
        For i As Integer = 0 To lines.Length - 1 Step 3
            Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                      "select @p0, fodid, fodname, fodname, '', N'ส่ง', @p2, 0, 0, 0, 0, @p1, 'D', getdate(), getdate(), fodprinter, @p0, 0, 0, 52001, 0, 'T', @p3, '' from fodmast where fodname = @p4",
                      Tbl, lines(i + 1), lines(i + 2), Date.Today, lines(i))
        Next
    End Sub

    Private Shared Function Bill() As DataRow
        Return Pos.Query("pos_admin", "select * from billctrl where biltblnm = @p0 order by billid desc", Tbl).Rows(0)
    End Function

    Private Shared Sub Clicks(ByVal form As Object, ByVal ParamArray names() As String)
        For Each n As String In names
            Ui.Click(form, n)
        Next
    End Sub

    Private Shared Sub Keypad(ByVal value As String)
        Ui.OnDialog(Of Calculator)(Sub(c)
                                       c.TextBox1.Text = value
                                       Ui.Click(c, "Button3")
                                   End Sub)
    End Sub

    Private Shared Sub Supervisor(ByVal pin As String)
        Ui.OnDialog(Of LogInauthen)(Sub(l)
                                        l.PasswordTextBox.Text = pin
                                        Ui.Click(l, "OK")
                                    End Sub)
    End Sub

    <Fact>
    Public Sub CheckBill_MovesLinesGivesDiscountsWithOverrideAndWritesBill()
        Ui.Reset()
        SeedTable("ข้าวผัดกุ้ง", 2, 120, "ต้มยำกุ้ง", 1, 120, "น้ำเปล่า", 1, 15)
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
                       Assert.Equal("196.00", b.t_net.Text)
                       Ui.Click(b, "bt_Bill")
                   End Sub)
            Dim r As DataRow = Bill()
            Assert.Equal(240D, r("bilbeforetotal"))
            ' Net 196 plus 10 % service charge on the discounted net (19, rounded down).
            Assert.Equal(215D, r("biltotal"))
            Assert.Equal(19D, r("SV_value"))
            Assert.Equal(10D, r("ServiceCharge"))
            Assert.Equal(0D, r("Vateexc"))
            Assert.Equal(24D, r("bildiscountp_amount"))
            Dim lines As DataTable = Pos.Query("pos_admin", "select ordfnamesp, ordstat, ordbill from ordtrans where ordtableno = @p0 order by ordid", Tbl)
            Assert.Equal({"บิล", "บิล", "ส่ง"}, lines.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("ordstat"))).ToArray())
            Assert.Equal(r("billid"), lines.Rows(0)("ordbill"))
            Assert.Equal(2, Ui.Messages.Count)
        Finally
            Pos.Query("pos_admin", "update fodmast set fodprom = 0; update empmast set Dis_Percent = 0, Dis_Cash = 0")
        End Try
    End Sub
End Class
