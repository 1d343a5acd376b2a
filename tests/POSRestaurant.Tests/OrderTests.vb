Imports System.Windows.Forms
Imports POS_Restaurant

''' <summary>Jobs of issue 15: the table plan, taking and changing orders, kitchen tickets, moves, splits, merged bills.</summary>
Public Class OrderTests
    Private Shared ReadOnly Forms As POS_Restaurant.My.MyProject.MyForms = POS_Restaurant.My.MyProject.Forms

    ''' <summary>Logs in, closes the screens an earlier test left open and clears the rows of the given tables.</summary>
    Private Shared Sub Start(ByVal pin As String, ByVal ParamArray tables() As String)
        Ui.Reset()
        Ui.Run(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                       f.Close()
                   Next
                   Pos.LogInAs(pin)
               End Sub)
        For Each t As String In tables
            Pos.Scalar("delete from ordtrans_sp where ordid in (select ordid from ordtrans where ordbillto = @p0 or ordtableno = @p0)", t)
            Pos.Scalar("delete from ordtrans where ordbillto = @p0 or ordtableno = @p0", t)
            Pos.Scalar("delete from tbCustNum where tablename = @p0", t)
            Pos.Scalar("delete from trn_open_table where tableno = @p0", t)
            Pos.Scalar("delete from tblsplit where Lot_tblname = @p0", t)
            Pos.Scalar("delete from IncludeBill where tableno_parent = @p0 or tableno_child = @p0", t)
            Pos.Scalar("delete from Tran_movetable where from_table = @p0 or to_table = @p0", t)
            Pos.Query("PrintServer", "delete from PrintList where ordtableno = @p0 or ordbillto = @p0", t)
        Next
    End Sub

    ''' <summary>Shows the table plan and clicks the table's button; returns its colour before the click.</summary>
    Private Shared Function ClickTable(ByVal name As String) As Drawing.Color
        Dim colour As Drawing.Color
        Ui.Run(Sub()
                   Forms.Table_frm.Show()
                   Dim b As Button = Forms.Table_frm.GroupBox1.Controls.Cast(Of Control)().OfType(Of Button)().First(Function(x) x.Name = name)
                   colour = b.BackColor
                   b.PerformClick()
               End Sub)
        Return colour
    End Function

    ''' <summary>Clicks a food-group button, then a food button, on the open Order_frm.</summary>
    Private Shared Sub ClickFood(ByVal group As String, ByVal food As String)
        Ui.Run(Sub()
                   Console.WriteLine("groups: " & String.Join("|", Forms.Order_frm.p_Gfood_dis.Controls.Cast(Of Control)().Select(Function(x) x.Text)))
                   Forms.Order_frm.p_Gfood_dis.Controls.Cast(Of Control)().OfType(Of Button)().First(Function(x) x.Text = group).PerformClick()
                   Console.WriteLine("foods: " & String.Join("|", Forms.Order_frm.GroupBox3.Controls.Cast(Of Control)().Select(Function(x) x.Text)))
                   Forms.Order_frm.GroupBox3.Controls.Cast(Of Control)().OfType(Of Button)().First(Function(x) x.Text = food).PerformClick()
               End Sub)
    End Sub

    Private Shared Sub AnswerCalculator(ByVal value As String)
        Ui.OnDialog(Of Calculator)(Sub(f)
                                       f.TextBox1.Text = value
                                       Ui.Click(f, "Button3")
                                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenTableAndTakeOrder()
        Start(Pos.EmployeePin, "1")
        Dim colour = ClickTable("1")
        Assert.Equal(Drawing.Color.WhiteSmoke, colour)
        Assert.Equal("Open", Pos.Scalar("select tstatus from trn_open_table where tableno = '1'"))
        AnswerCalculator("2")
        ClickFood("อาหารจานเดียว", "ข้าวผัดกุ้ง")
        Dim dt = Pos.Query("pos_admin", "select ordfname, ordqty, ordprice, ordstat from ordtrans where ordbillto = '1'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(120D, CDec(dt.Rows(0)("ordprice")))
    End Sub
End Class
