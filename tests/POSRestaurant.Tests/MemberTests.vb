Imports System.Windows.Forms
Imports POS_Restaurant

' Kitchen display, print-server and late-ticket switches, members, privileges and titles,
' table bookings and delivery (issue 17).
Public Class MemberTests
    Private ReadOnly F As POS_Restaurant.My.MyProject.MyForms = POS_Restaurant.My.MyProject.Forms

    ''' <summary>An ordtrans line as the order screens leave it; returns its ordid.</summary>
    Private Function AddOrder(ByVal table As String, ByVal food As Integer, ByVal name As String, ByVal stat As String, ByVal qty As Integer) As Integer
        Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordstat, ordprice, ordqty, ordtype, ordbillto, ordbillto_lotid, ordlot, ordcdate, ordid_parent, pos_date, ordtime, orddate) " &
                  "values (@p0, @p1, @p2, @p2, @p3, 50, @p4, 'ปกติ', @p0, 1, 1, getdate(), 0, getdate(), getdate(), getdate())", table, food, name, stat, qty)
        Return CInt(Pos.Scalar("select max(ordid) from ordtrans where ordtableno = @p0 and ordfname = @p1", table, name))
    End Function

    ''' <summary>The kitstat row ChaThreadWorker writes for an order line when Show_Kitchen = "Y".</summary>
    Private Sub AddKitstat(ByVal ordid As Integer, ByVal minutesAgo As Integer)
        Pos.Query("pos_admin", "insert into kitstat (kstordid, kstcdate, ksttableno, kstlotid, kstfood, kstfname, kstkit, kststat, kstqty, ksttype) " &
                  "select ordid, dateadd(minute, -@p1, getdate()), ordbillto, ordbillto_lotid, ordfood, ordfnamesp, '', 'ปกติ', ordqty, ordtype from ordtrans where ordid = @p0", ordid, minutesAgo)
    End Sub

    Private Function Tiles(ByVal k As Kitchen) As List(Of Button)
        Return k.GroupBox1.Controls.OfType(Of Button)().ToList()
    End Function

    <Fact>
    Public Sub Kitchen_TilesServeSortClearAndBack()
        Ui.Reset()
        Pos.Query("pos_admin", "delete from kitstat; delete from ordtrans where ordtableno like 'K%'; update tblsetting set s_value = '5' where function_name = 'kit_refresh'")
        Dim rice As Integer = AddOrder("K2", 1, "ข้าวผัดกุ้ง", "ครัว", 2)
        Dim tea As Integer = AddOrder("K1", 5, "ชาเย็น", "ครัว", 1)
        Dim billed As Integer = AddOrder("K3", 2, "ผัดไทย", "บิล", 1)
        AddKitstat(rice, 3) : AddKitstat(tea, 2) : AddKitstat(billed, 1)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   F.MainMenu.Show()
                   Ui.Click(F.MainMenu, "Button9")
                   Dim k As Kitchen = F.Kitchen
                   Assert.True(k.Visible)
                   Assert.False(F.MainMenu.Visible)
                   Assert.Equal(5000, k.Timer1.Interval)
                   Assert.Equal(3, Tiles(k).Count)
                   Assert.Equal("3", k.Label3.Text)
                   ' «ชื่ออาหาร» sorts by name, «โต๊ะ» by table.
                   Ui.Click(k, "Button5")
                   Assert.Contains("ชาเย็น", Tiles(k)(0).Text)
                   Ui.Click(k, "Button4")
                   Assert.Contains("K1", Tiles(k)(0).Text)
                   Ui.Click(k, "Button6")
                   Assert.Contains("K2", Tiles(k)(0).Text)
                   ' A tap serves the dish: 'ครัว' → 'ส่ง', or a memo once the bill is out.
                   Tiles(k).First(Function(b) b.Text.Contains("ข้าวผัดกุ้ง")).PerformClick()
                   Tiles(k).First(Function(b) b.Text.Contains("ผัดไทย")).PerformClick()
                   Assert.Equal(1, Tiles(k).Count)
               End Sub)
        Assert.Equal("ส่ง", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", rice))
        Assert.Equal("บิล", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", billed))
        Assert.Equal("ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)", Pos.Scalar("select memo1 from ordtrans where ordid = @p0", billed))
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from kitstat")))
        ' «Clear หน้าจอ»: cancelled first, then confirmed; ordtrans stays as it is.
        Ui.Replies.Enqueue(DialogResult.Cancel)
        Ui.Run(Sub() Ui.Click(F.Kitchen, "Button3"))
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from kitstat")))
        Ui.Run(Sub()
                   Ui.Click(F.Kitchen, "Button3")
                   Assert.Empty(Tiles(F.Kitchen))
                   Ui.Click(F.Kitchen, "Button7")
                   Assert.True(F.MainMenu.Visible)
                   F.MainMenu.Hide()
               End Sub)
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from kitstat")))
        Assert.Equal("ครัว", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", tea))
        Pos.Query("pos_admin", "update tblsetting set s_value = '8' where function_name = 'kit_refresh'")
    End Sub
End Class
