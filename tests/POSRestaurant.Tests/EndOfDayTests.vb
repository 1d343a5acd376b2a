Imports System.Windows.Forms
Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

Public Class EndOfDayTests
    Private Const Hist As String = "pos_admin_report"

    ''' <summary>Empties the current day's tables and this test's rows in the history catalog.</summary>
    Private Shared Sub CleanDay()
        For Each t As String In New String() {"ordtrans", "ordtrans_sp", "billctrl", "Devmast", "kitstat", "tblsplit", "tbCustNum", "money_of_day", "IncludeBill", "opncashdrawer", "IncomeByMember", "Accounting", "Tran_movetable", "trn_open_table", "tbl_reserv"}
            Pos.Query("pos_admin", "delete from " & t)
        Next
        Pos.Query(Hist, "delete from ordtrans where ordtableno = @p0", "7")
        Pos.Query(Hist, "delete from billctrl where biltblnm = @p0", "7")
        Pos.Query(Hist, "delete from tbCustNum where tablename = @p0", "7")
    End Sub

    ''' <summary>An order on table 7, its bill and its guest count, all on pos_date 2024-03-05.</summary>
    Private Shared Sub OrderOnTable7(ByVal ordstat As String)
        Pos.Query("pos_admin", "insert into ordtrans(ordtableno, ordfood, ordfname, ordstat, ordprice, ordqty, orddate, ordtime, ordlot, ordbill, pos_date, Terminal) " &
                  "values ('7', 1, @p0, @p1, 120.50, 2, '2024-03-05 12:30:15', '2024-03-05 12:30:15', 0, 1, '2024-03-05', 'POS1')", "ต้มยำกุ้ง", ordstat)
        Pos.Query("pos_admin", "insert into ordtrans(ordtableno, ordfood, ordfname, ordstat, ordprice, ordqty, orddate, ordtime, ordlot, ordbill, pos_date) " &
                  "values ('7', 2, @p0, @p1, 60, 1, '2024-03-05 12:31:00', '2024-03-05 12:31:00', 0, 1, '2024-03-05')", "ข้าวผัด", ordstat)
        Pos.Query("pos_admin", "insert into billctrl(bilcdate, biltblnm, billtbllot, bilbeforetotal, biltotal, bilstatus, Vat_Value, SV_value, pos_date) " &
                  "values ('2024-03-05 13:00:00', '7', 0, 301, 322.07, @p0, 21.07, 0, '2024-03-05')", "จ่าย")
        Pos.Query("pos_admin", "insert into tbCustNum(tablename, tablelot, numberofcust, status, CreateDate, pos_date) values ('7', 0, 3, 'Close', '2024-03-05 12:00:00', '2024-03-05')")
    End Sub

    <Fact>
    Public Sub EndOfDay_RefusedWhileTableOpen_ThenCopiesToHistoryClearsAndOpensNextDay()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        CleanDay()
        OrderOnTable7("ครัว")
        Pos.Query("PrintServer", "insert into PrintList_lot(tablename, lot, pc_name, number_of_doc) values ('7', 0, 'POS1', 1)")
        Pos.Query("pos_admin", "update pos_date set pos_date = '2024-03-05', Dstatus = 'Open'")

        ' Table 7 is still open: «ดำเนินการ» refuses, and «ยกเลิก» closes the screen.
        Ui.OnDialog(Of Backup_db_frm)(Sub(f) f.BeginInvoke(Sub()
                                                                Ui.Click(f, "Button1")
                                                                Ui.Click(f, "Button2")
                                                            End Sub))
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button4")
                   Ui.Click(Forms.Database_utilities, "Button9")
               End Sub)
        Assert.Contains("คุณยัง Clear โต๊ะไม่หมด", Ui.Messages.Single())
        Assert.Equal(0, Pos.Query(Hist, "select * from ordtrans where ordtableno = '7'").Rows.Count)

        ' Paid: the day is copied, cleared and closed, and the next date is asked for.
        Pos.Query("pos_admin", "update ordtrans set ordstat = 'จ่าย'")
        Ui.Messages.Clear()
        Ui.Replies.Enqueue(DialogResult.Yes)
        Ui.OnDialog(Of Backup_db_frm)(Sub(f) f.BeginInvoke(Sub() Ui.Click(f, "Button1")))
        Ui.OnDialog(Of frmdate2)(Sub(f) f.BeginInvoke(Sub()
                                                          f.DateTimePicker1.Value = New Date(2024, 3, 6)
                                                          Ui.Click(f, "Button1")
                                                      End Sub))
        Ui.Run(Sub() Ui.Click(Forms.Database_utilities, "Button9"))

        Dim ord As DataTable = Pos.Query(Hist, "select ordfname, ordprice, ordqty, orddate, ordstat, Terminal from ordtrans where ordtableno = '7' order by ordfood")
        Assert.Equal(2, ord.Rows.Count)
        Assert.Equal("ต้มยำกุ้ง", ord.Rows(0)("ordfname"))
        Assert.Equal(120.5D, ord.Rows(0)("ordprice"))
        Assert.Equal(2, ord.Rows(0)("ordqty"))
        Assert.Equal(New Date(2024, 3, 5, 12, 30, 15), ord.Rows(0)("orddate"))
        Assert.Equal("POS1", ord.Rows(0)("Terminal"))
        Assert.Equal(DBNull.Value, ord.Rows(1)("Terminal"))
        Dim bill As DataTable = Pos.Query(Hist, "select biltotal, Vat_Value, bilcdate, pos_date from billctrl where biltblnm = '7'")
        Assert.Equal(1, bill.Rows.Count)
        Assert.Equal(322.07D, bill.Rows(0)("biltotal"))
        Assert.Equal(21.07D, bill.Rows(0)("Vat_Value"))
        Assert.Equal(New Date(2024, 3, 5, 13, 0, 0), bill.Rows(0)("bilcdate"))
        Assert.Equal(New Date(2024, 3, 5), bill.Rows(0)("pos_date"))
        Assert.Equal(3, Pos.Query(Hist, "select numberofcust from tbCustNum where tablename = '7'").Rows(0)(0))

        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from ordtrans")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from billctrl")))
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from tbCustNum")))
        Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0)))

        Dim day As DataTable = Pos.Query("pos_admin", "select pos_date, Dstatus from pos_date")
        Assert.Equal(1, day.Rows.Count)
        Assert.Equal(New Date(2024, 3, 6), day.Rows(0)("pos_date"))
        Assert.Equal("Open", day.Rows(0)("Dstatus"))
        Assert.Equal("Close", Pos.Scalar("select Dstatus from trn_pos_date where pos_date = '2024-03-05'"))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("บันทึกข้อมูลเรียบร้อย"))
    End Sub
End Class
