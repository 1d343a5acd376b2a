Imports System.Windows.Forms
Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

''' <summary>Back-office jobs, each opened from MainMenu as a manager's login leaves it.</summary>
Public Class BackOfficeTests
    Private Shared Sub Start()
        Ui.Reset()
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
               End Sub)
    End Sub

    ''' <summary>Calls a form's private handler, e.g. a grid's CellClick.</summary>
    Private Shared Sub Handler(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {target, e})
    End Sub

    <Fact>
    Public Sub FoodItems_NewEditDelete_GuardedByOpenOrders()
        Start()
        Pos.Query("pos_admin", "delete from fodmast where fodname like 'BO %'")
        Pos.Query("pos_admin", "delete from ordtrans where ordfood in (select fodid from fodmast where fodname like 'BO %')")
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button15")
                   Dim f As FoodDetail = Forms.FoodDetail
                   Assert.True(f.Visible)
                   ' An empty name is refused.
                   Ui.Click(f, "ToolStripButton3")
                   f.fodname_tbx.Text = "BO ต้มยำ"
                   f.fodprice_tbx.Text = "120.00"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
                   f.fodname_tbx.Text = "BO ต้มข่า"
                   f.fodprice_tbx.Text = "90"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
               End Sub)
        Assert.Contains("กรุณาระบุชื่ออาหารก่อน!!", Ui.Messages)
        Dim dt As DataTable = Pos.Query("pos_admin", "select fodid, fodprice, fodgrp, fodprinter from fodmast where fodname like 'BO %' order by fodname")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(90D, CDec(dt.Rows(0)("fodprice")))
        Dim id As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'BO ต้มยำ'"))
        ' Edit through the search dialog.
        Ui.OnDialog(Of SearchFoodDetail)(Sub(s)
                                             s.Foodname_tbx.Text = "BO ต้มยำ"
                                             Ui.Click(s, "Button1")
                                             Handler(s, "dvgFood_CellClick", New DataGridViewCellEventArgs(0, 0))
                                         End Sub)
        Ui.Run(Sub()
                   Ui.Click(Forms.FoodDetail, "ToolStripButton1")
                   Assert.Equal(CStr(id), Forms.FoodDetail.fodid_tbx.Text)
                   Forms.FoodDetail.fodprice_tbx.Text = "150"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(Forms.FoodDetail, "ToolStripButton2")
               End Sub)
        Assert.Equal(150D, CDec(Pos.Scalar("select fodprice from fodmast where fodid = @p0", id)))
        ' An open order line blocks the delete; once paid the dish can go.
        Pos.Query("pos_admin", "insert into ordtrans (ordfood, ordstat) values (@p0, 'ปกติ')", id)
        Ui.Run(Sub()
                   Forms.FoodDetail.fodid_tbx.Text = CStr(id)
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(Forms.FoodDetail, "ToolStripButton4")
               End Sub)
        Assert.NotNull(Pos.Scalar("select fodid from fodmast where fodid = @p0", id))
        Pos.Query("pos_admin", "update ordtrans set ordstat = 'จ่าย' where ordfood = @p0", id)
        Ui.Run(Sub()
                   Forms.FoodDetail.fodid_tbx.Text = CStr(id)
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(Forms.FoodDetail, "ToolStripButton4")
                   Ui.Click(Forms.FoodDetail, "ToolStripButton6")
               End Sub)
        Assert.Null(Pos.Scalar("select fodid from fodmast where fodid = @p0", id))
        Assert.Contains("ลบข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
    End Sub
End Class
