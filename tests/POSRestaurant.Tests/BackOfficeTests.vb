Imports System.Windows.Forms
Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

''' <summary>Back-office jobs, each opened from MainMenu as a manager's login leaves it.</summary>
Public Class BackOfficeTests
    ''' <summary>
    ''' Each test below calls this first, so every job starts from MainMenu shown after a login with
    ''' the manager's PIN.
    ''' </summary>
    Private Shared Sub Start()
        Ui.Reset()
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
               End Sub)
    End Sub


    ''' <summary>
    ''' Opens a colour dialog through open and answers it with colour, as a user picking that colour
    ''' and pressing OK.
    ''' </summary>
    Private Shared Sub PickColour(ByVal dialog As ColorDialog, ByVal colour As Drawing.Color, ByVal owner As Form, ByVal open As Action)
        ' The colour is set before the dialog opens, so pressing OK in it returns this colour
        ' rather than whatever an earlier pick left.
        dialog.Color = colour
        ' The answer is queued with BeginInvoke before open runs. It can only run once open has
        ' shown the dialog and a message loop pumps again, which is why the dialog is then the
        ' last entry in OpenForms.
        owner.BeginInvoke(Sub()
                              Dim d As Form = Windows.Forms.Application.OpenForms.Cast(Of Form)().Last()
                              ' The list grows while it is read by index, so this walks every
                              ' nested control breadth-first without recursion. A For Each over a
                              ' list that is being added to would throw.
                              Dim all As New List(Of Control) From {d}
                              Dim i As Integer = 0
                              While i < all.Count
                                  all.AddRange(all(i).Controls.Cast(Of Control)())
                                  i += 1
                              End While
                              ' If no button reads exactly "OK", the dialog is closed with Cancel
                              ' instead, so the test never hangs on a modal window.
                              If all.OfType(Of Button)().Any(Function(b) b.Text = "OK") Then
                                  all.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                              Else
                                  d.DialogResult = DialogResult.Cancel
                              End If
                          End Sub)
        ' open is expected to show the dialog, for example by clicking the form's button that
        ' calls ColorDialog1.
        open()
    End Sub

    ''' <summary>Pages a button screen forward (its Button1) until a tile shows text, then clicks it.</summary>
    Private Shared Sub ClickTile(ByVal f As Form, ByVal box As Control, ByVal text As String)
        ' The loop makes 21 looks. Between looks, Button1 pages forward once, so at most 21 page
        ' turns happen before the assertion fails.
        For i As Integer = 0 To 20
            ' Contains is a substring match, and only direct children of box are searched. A tile
            ' whose text merely includes text also counts, and the first such tile wins.
            Dim b As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(c) c.Text.Contains(text))
            If b IsNot Nothing Then
                b.PerformClick()
                Return
            End If
            Ui.Click(f, "Button1")
        Next
        Assert.True(False, text & " not on screen")
    End Sub

    <Fact>
    Public Sub FoodItems_NewEditDelete_GuardedByOpenOrders()
        Start()
        ' Dishes named with the "BO " prefix are this file's own test data, so clearing them makes
        ' reruns start empty.
        Pos.Query("pos_admin", "delete from fodmast where fodname like 'BO %'")
        Pos.Query("pos_admin", "delete from ordtrans where ordfood in (select fodid from fodmast where fodname like 'BO %')")
        ' An 80 by 60 blank PNG in the temp folder stands as the picture for the first dish.
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "bo_food.png")
        Using b As New Drawing.Bitmap(80, 60)
            b.Save(pic, Drawing.Imaging.ImageFormat.Png)
        End Using
        Ui.Run(Sub()
                   ' Button15 opens FoodDetail, as the next assertion checks.
                   Ui.Click(Forms.MainMenu, "Button15")
                   Dim f As FoodDetail = Forms.FoodDetail
                   Assert.True(f.Visible)
                   ' An empty name is refused.
                   Ui.Click(f, "ToolStripButton3")
                   ' The first dish gets a price with decimals and a picture. The second dish
                   ' below gets a whole-number price and no picture.
                   f.fodname_tbx.Text = "BO ต้มยำ"
                   f.fodgrp_cmb.Text = "อาหารจานเดียว"
                   f.fodprice_tbx.Text = "120.00"
                   ' The picture Button1's file dialog picks.
                   f.t_picture.ImageLocation = pic
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
                   f.fodname_tbx.Text = "BO ต้มข่า"
                   f.fodgrp_cmb.Text = "อาหารจานเดียว"
                   f.fodprice_tbx.Text = "90"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
               End Sub)
        ' This message comes from the save tried with an empty name.
        Assert.Contains("กรุณาระบุชื่ออาหารก่อน!!", Ui.Messages)
        ' Ordered by name, the ต้มข่า dish sorts before ต้มยำ, because ข comes before ย. So row 0
        ' is the dish saved at 90, not 120.
        Dim dt As DataTable = Pos.Query("pos_admin", "select fodid, fodprice, fodgrp, fodprinter from fodmast where fodname like 'BO %' order by fodname")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(90D, CDec(dt.Rows(0)("fodprice")))
        Assert.Equal("อาหารจานเดียว", dt.Rows(0)("fodgrp"))
        ' The id of the dish with the picture is kept for the edit, order-screen and delete steps
        ' that follow.
        Dim id As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'BO ต้มยำ'"))
        Dim image As String = CStr(Pos.Scalar("select fod_image from fodmast where fodid = @p0", id))
        ' The stored image path is relative, under foodpic\. It is appended directly to SavePath,
        ' so the file check only passes when SavePath ends with a separator.
        Assert.StartsWith("foodpic\", image)
        Assert.True(IO.File.Exists(ShareValue.SavePath & image))
        ' The order screen shows the dish with its picture among the rest of its group.
        OrderTests.ClickTable("1")
        Ui.Run(Sub()
                   ClickText(Forms.Order_frm.p_Gfood_dis, "อาหารจานเดียว")
                   Dim dishes = Forms.Order_frm.GroupBox3.Controls.OfType(Of Button)()
                   ' The new dish's tile carries the saved picture. An existing dish of the same
                   ' group must still be listed beside it.
                   Assert.NotNull(dishes.First(Function(b) b.Text = "BO ต้มยำ").BackgroundImage)
                   Assert.Contains(dishes, Function(b) b.Text = "ข้าวผัดกุ้ง")
                   Ui.Click(Forms.Order_frm, "Button1")
               End Sub)
        ' Edit through the search dialog.
        Ui.OnDialog(Of SearchFoodDetail)(Sub(s)
                                             s.Foodname_tbx.Text = "BO ต้มยำ"
                                             Ui.Click(s, "Button1")
                                             Handler(s, "dvgFood_CellClick", New DataGridViewCellEventArgs(0, 0))
                                         End Sub)
        Ui.Run(Sub()
                   Ui.Click(Forms.FoodDetail, "ToolStripButton1")
                   ' The search pick must have loaded the same record that was saved earlier,
                   ' matched by its id.
                   Assert.Equal(CStr(id), Forms.FoodDetail.fodid_tbx.Text)
                   Forms.FoodDetail.fodprice_tbx.Text = "150"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(Forms.FoodDetail, "ToolStripButton2")
               End Sub)
        Assert.Equal(150D, CDec(Pos.Scalar("select fodprice from fodmast where fodid = @p0", id)))
        ' An open order line in either catalog blocks the delete; once paid the dish can go.
        For Each catalog As String In {"pos_admin", "pos_admin_report"}
            ' The fixed ordid 990001 is removed first, so a rerun or a second round does not stack
            ' duplicate lines.
            Pos.Query(catalog, "delete from ordtrans where ordid = 990001")
            Pos.Query(catalog, "insert into ordtrans (ordid, ordfood, ordstat) values (990001, @p0, 'ปกติ')", id)
            Ui.Run(Sub()
                       Forms.FoodDetail.fodid_tbx.Text = CStr(id)
                       Ui.Replies.Enqueue(DialogResult.Yes)
                       Ui.Click(Forms.FoodDetail, "ToolStripButton4")
                   End Sub)
            ' The dish row must still exist after the delete was tried against an open order line.
            Assert.NotNull(Pos.Scalar("select fodid from fodmast where fodid = @p0", id))
            ' Marking the line paid is what later lets the delete through. The first round's line
            ' stays in pos_admin as paid.
            Pos.Query(catalog, "update ordtrans set ordstat = 'จ่าย' where ordfood = @p0", id)
        Next
        ' Both catalogs now hold only paid lines for the dish, so this delete is expected to
        ' succeed.
        Ui.Run(Sub()
                   Forms.FoodDetail.fodid_tbx.Text = CStr(id)
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(Forms.FoodDetail, "ToolStripButton4")
                   Ui.Click(Forms.FoodDetail, "ToolStripButton6")
               End Sub)
        ' The row is gone, and the delete-success message must be among those shown.
        Assert.Null(Pos.Scalar("select fodid from fodmast where fodid = @p0", id))
        Assert.Contains("ลบข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
    End Sub

    <Fact>
    Public Sub FoodGroups_NewWithColour_EditDelete()
        Start()
        ' Groups left by earlier runs are removed, so the duplicate-name check below meets only
        ' this run's data.
        Pos.Query("pos_admin", "delete from foodgrp where grpdesc like 'BO %'")
        Ui.OnDialog(Of FoodGroup_Detail)(Sub(f) Later(f,
            Sub()
                ' A group without name or colour is refused.
                Ui.Click(f, "ToolStripButton4")
                ' BO ยำ gets its colour from the colour dialog opened by Button1. BO ทอด gets its
                ' colour typed straight into the R, G and B boxes.
                f.t_gdesc.Text = "BO ยำ"
                PickColour(f.ColorDialog1, Drawing.Color.FromArgb(10, 20, 30), f, Sub() Ui.Click(f, "Button1"))
                Ui.Click(f, "ToolStripButton4")
                f.t_gdesc.Text = "BO ทอด"
                ' Several statements sit on one line here, separated by colons. The typed values
                ' 200, 100 and 50 are what the second group is saved with.
                f.t_R.Text = "200" : f.t_G.Text = "100" : f.t_B.Text = "50"
                Ui.Click(f, "ToolStripButton4")
                ' The same name again is refused.
                f.t_gdesc.Text = "BO ทอด"
                f.t_R.Text = "1" : f.t_G.Text = "1" : f.t_B.Text = "1"
                Ui.Click(f, "ToolStripButton4")
                ' Pick BO ยำ in the grid, hide it and save; then delete BO ทอด.
                Handler(f, "dgvSpec_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvSpec, "grpdesc", "BO ยำ")))
                f.t_flag_y.Checked = True
                Ui.Click(f, "ToolStripButton1")
                ' BO ทอด is picked and deleted with ToolStripButton2. ToolStripButton3 then ends
                ' the dialog, so control returns to the MainMenu click.
                Handler(f, "dgvSpec_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvSpec, "grpdesc", "BO ทอด")))
                Ui.Click(f, "ToolStripButton2")
                Ui.Click(f, "ToolStripButton3")
            End Sub))
        Ui.Run(Sub()
                   ' Button16 opens FoodGroup_Detail, which the script above then drives.
                   Ui.Click(Forms.MainMenu, "Button16")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Contains("กรุณาระบุข้อมูล ชื่อกลุ่ม ,สีให้ครบ!!", Ui.Messages)
        Assert.Contains("ชื่อกลุ่มอาหารนี้มีอยู่แล้วในระบบ", Ui.Messages)
        ' Only BO ยำ may remain. This proves the delete of BO ทอด, the colour 10, 20, 30 from the
        ' dialog, and the hide flag 'Y' from the edit.
        Dim dt As DataTable = Pos.Query("pos_admin", "select Red, Green, Blue, flag_hide from foodgrp where grpdesc like 'BO %'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({10, 20, 30}, {CInt(dt.Rows(0)("Red")), CInt(dt.Rows(0)("Green")), CInt(dt.Rows(0)("Blue"))})
        Assert.Equal("Y", dt.Rows(0)("flag_hide"))
    End Sub

    <Fact>
    Public Sub SetMenus_PickItemsThroughAddfoodset_Saved()
        Start()
        ' Set rows go before the dish they belong to, so no fodsetmast row is left pointing at a
        ' deleted fodid.
        Pos.Query("pos_admin", "delete from fodsetmast where fodid in (select fodid from fodmast where fodname = 'BO ชุด')")
        Pos.Query("pos_admin", "delete from fodmast where fodname = 'BO ชุด'")
        ' The set dish is given the lowest printer id described as 'Kit'. The sibling test below
        ' inserts one without any printer.
        Pos.Query("pos_admin", "insert into fodmast (fodname, fodname_eng, fodprice, fodgrp, grpid, flag_hide, fodprinter, order_id) values ('BO ชุด', 'BO set', 99, 'อาหารชุด', 1, 'N', (select min(printerid) from printmast where printdesc = 'Kit'), 99)")
        Dim setid As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'BO ชุด'"))
        ' addfoodset opens from ToolStripButton7. The script adds two dishes, each by searching
        ' and picking result row 0, and Button2 closes it.
        Ui.OnDialog(Of addfoodset)(Sub(a) Later(a,
            Sub()
                For Each dish As String In {"ข้าวผัดกุ้ง", "ผัดไทย"}
                    a.Foodname_tbx.Text = dish
                    Ui.Click(a, "Button1")
                    Handler(a, "dvgFood_CellClick", New DataGridViewCellEventArgs(0, 0))
                Next
                Ui.Click(a, "Button2")
            End Sub))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button19")
                   Dim f As foodset = Forms.foodset
                   Assert.True(f.Visible)
                   ' Saving before a set is chosen is refused.
                   Ui.Click(f, "ToolStripButton8")
                   ' Combo items join the Thai and English names with '|'. Choosing one must load
                   ' that set's fodid into T_fodid.
                   f.foodsetname_tbx.SelectedItem = "BO ชุด|BO set"
                   Assert.Equal(CStr(setid), f.T_fodid.Text)
                   Ui.Click(f, "ToolStripButton7")
                   Check()
                   ' A third dish through the screen's own search.
                   f.Foodname_tbx.Text = "น้ำเปล่า"
                   Ui.Click(f, "Button1")
                   Handler(f, "dvgFood_CellClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Equal(3, f.Dvg_foodset.Rows.Count)
                   ' 125 is the sum of the three item prices. The same total must hold for the
                   ' saved rows checked at the end.
                   Assert.Equal(125D, CDec(f.T_Anount_foodset.Text))
                   Ui.Click(f, "ToolStripButton8")
                   ' ToolStripButton12 closes foodset and returns to MainMenu.
                   Ui.Click(f, "ToolStripButton12")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Contains("กรุณาเลือกชื่ออาหารชุดก่อน!!", Ui.Messages)
        Assert.Contains("บันทึกข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
        ' Sorting by price puts the water first and the shrimp fried rice last. This checks the
        ' relative prices that were copied, not just the names.
        Dim dt As DataTable = Pos.Query("pos_admin", "select fodsetname, fodsetprice from fodsetmast where fodid = @p0 order by fodsetprice", setid)
        Assert.Equal({"น้ำเปล่า", "ผัดไทย", "ข้าวผัดกุ้ง"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(125D, dt.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r(1))))
    End Sub

    <Fact>
    Public Sub SetMenus_SetAndItemWithoutPrinter_AreShownForEditing()
        Start()
        Pos.Query("pos_admin", "delete from fodsetmast where fodid in (select fodid from fodmast where fodname = 'BO ชุด')")
        Pos.Query("pos_admin", "delete from fodmast where fodname in ('BO ชุด', 'BO น้ำแข็ง')")
        ' Neither the set nor its item has a printer.
        Pos.Query("pos_admin", "insert into fodmast (fodname, fodname_eng, fodprice, fodgrp, grpid, flag_hide, order_id) values ('BO ชุด', 'BO set', 99, 'อาหารชุด', 1, 'N', 99), ('BO น้ำแข็ง', 'BO ice', 5, 'เครื่องดื่ม', 2, 'N', 98)")
        Dim setid As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'BO ชุด'"))
        ' The ice dish becomes the set's only item, with its own name and price of 5, copied from
        ' fodmast.
        Pos.Query("pos_admin", "insert into fodsetmast (fodid, foodsetold_id, fodsetname, fodsetprice) select @p0, fodid, fodname, fodprice from fodmast where fodname = 'BO น้ำแข็ง'", setid)
        ' The finally block removes both dishes and the set row even when an assertion fails, so
        ' no printer-less data is left behind.
        Try
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button19")
                       Dim f As foodset = Forms.foodset
                       f.foodsetname_tbx.SelectedItem = "BO ชุด|BO set"
                       ' A save would replace the items of the set in T_fodid.
                       Assert.Equal(CStr(setid), f.T_fodid.Text)
                       ' The single item and the total of 5 both come from the ice row inserted
                       ' above.
                       Assert.Equal(1, f.Dvg_foodset.Rows.Count)
                       Assert.Equal(5D, CDec(f.T_Anount_foodset.Text))
                       Ui.Click(f, "ToolStripButton12")
                   End Sub)
        Finally
            ' Both deletes run as one batch, child set rows before the fodmast rows.
            Pos.Query("pos_admin", "delete from fodsetmast where fodid = @p0; delete from fodmast where fodname in ('BO ชุด', 'BO น้ำแข็ง')", setid)
        End Try
    End Sub

    <Fact>
    Public Sub SpecialItems_NewInAGroup_AndGroupRenamed()
        Start()
        Pos.Query("pos_admin", "delete from master_special where msp_name like 'BO %'")
        ' A group renamed by an earlier run that stopped before its restore is put back. Without
        ' this, the Extras lookup on the next line finds nothing.
        Pos.Query("pos_admin", "update specgrp_tbl set specgrp = 'เพิ่มเติม', specgrp_eng = 'Extras' where specgrp = 'BO เพิ่ม'")
        Dim grp As Integer = CInt(Pos.Scalar("select specgrpid from specgrp_tbl where specgrp_eng = 'Extras'"))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button20")
                   Dim f As Adding_Sp = Forms.Adding_Sp
                   Assert.True(f.Visible)
                   ' The group is picked by value before the nameless save, so the refusal can
                   ' only come from the missing name.
                   f.sp_grp_cmb.SelectedValue = grp
                   ' A special item without a name is refused.
                   Ui.Click(f, "ToolStripButton2")
                   For Each item As String() In {New String() {"BO ไข่ดาว", "10"}, New String() {"BO ไข่เจียว", "15"}}
                       ' The group is set again before each item, so both saves use grp whatever
                       ' the previous save left in the combo.
                       f.sp_grp_cmb.SelectedValue = grp
                       f.sp_name_tbx.Text = item(0)
                       f.sp_price_tbx.Text = item(1)
                       Ui.Click(f, "ToolStripButton2")
                   Next
                   ' ToolStripButton5 closes Adding_Sp back to MainMenu.
                   Ui.Click(f, "ToolStripButton5")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.Contains("กรุณาระบุรายการพิเศษก่อน!!", Ui.Messages)
        ' Both items must land in grp with prices 10 and 15, in that order.
        Dim dt As DataTable = Pos.Query("pos_admin", "select msp_price from master_special where msp_name like 'BO %' and msp_grpid = @p0 order by msp_price", grp)
        Assert.Equal({10D, 15D}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))).ToArray())
        ' specialfood_group (at most 9 groups, so only edited): rename a group.
        Ui.OnDialog(Of specialfood_group)(Sub(g) Later(g,
            Sub()
                ' The group's grid row is found by its specgrpid. The new name is typed, confirmed
                ' and saved with ToolStripButton1, and ToolStripButton5 closes the dialog.
                Handler(g, "dgvprinter_CellClick", New DataGridViewCellEventArgs(0, RowOf(g.dgvprinter, "specgrpid", CStr(grp))))
                g.t_gspname.Text = "BO เพิ่ม"
                Ui.Replies.Enqueue(DialogResult.Yes)
                Ui.Click(g, "ToolStripButton1")
                Ui.Click(g, "ToolStripButton5")
            End Sub))
        ' Button31 opens specialfood_group.
        Ui.Run(Sub() Ui.Click(Forms.MainMenu, "Button31"))
        Check()
        Assert.Equal("BO เพิ่ม", Pos.Scalar("select specgrp from specgrp_tbl where specgrpid = @p0", grp))
        ' The original Thai and English names are restored, so other tests and later runs find
        ' Extras again.
        Pos.Query("pos_admin", "update specgrp_tbl set specgrp = 'เพิ่มเติม', specgrp_eng = 'Extras' where specgrpid = @p0", grp)
    End Sub

    <Fact>
    Public Sub ButtonLayout_FoodsAndGroups_SwapColourHide()
        Start()
        Pos.Query("pos_admin", "delete from fodmast where fodname like 'BO %'")
        Pos.Query("pos_admin", "delete from foodgrp where grpdesc like 'BO %'")
        For Each g As String In {"BO จัด", "BO วาง"}
            ' Each group is appended after the current highest order_id. The same parameter fills
            ' both the Thai and English names.
            Pos.Query("pos_admin", "insert into foodgrp (grpdesc, grpdesc_eng, Red, Green, Blue, flag_hide, order_id) values (@p0, @p0, 1, 2, 3, 'N', (select max(order_id) + 1 from foodgrp))", g)
        Next
        Dim grp As Integer = CInt(Pos.Scalar("select grpid from foodgrp where grpdesc = 'BO จัด'"))
        For Each fn As String In {"BO แกง", "BO ผัด"}
            ' Both dishes belong to BO จัด, and each is given the next order_id at the time of its
            ' insert.
            Pos.Query("pos_admin", "insert into fodmast (fodname, fodname_eng, fodprice, fodgrp, grpid, flag_hide, order_id) values (@p0, @p0, 10, 'BO จัด', @p1, 'N', (select max(order_id) + 1 from fodmast))", fn, grp)
        Next
        ' The order_ids are kept as Object, so the later comparisons check the exact values read
        ' from the database.
        Dim curry As Object = Pos.Scalar("select order_id from fodmast where fodname = 'BO แกง'")
        Dim fried As Object = Pos.Scalar("select order_id from fodmast where fodname = 'BO ผัด'")
        ' MainMenu Button26 → frm_group_arrange → FoodDetail_arrange (the food buttons).
        Ui.OnDialog(Of frm_group_arrange)(Sub(m) Later(m, Sub() Ui.Click(m, "Button26")))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button26")
                   Dim f As FoodDetail_arrange = Forms.FoodDetail_arrange
                   Assert.True(f.Visible)
                   ' The group is chosen by its text, so GroupBox1 shows only that group's dishes.
                   f.fodgrp_cmb.Text = "BO จัด"
                   ' Clicking one tile and then the other swaps their places. The assertions after
                   ' the form closes check this as exchanged order_ids.
                   ClickTile(f, f.GroupBox1, "BO แกง")
                   ClickTile(f, f.GroupBox1, "BO ผัด")
                   ' Right-click menu on BO แกง: a colour, then hide.
                   Dim b As Button = f.GroupBox1.Controls.OfType(Of Button)().First(Function(c) c.Text = "BO แกง")
                   ' The right mouse button is raised through the form's own handler, with b as
                   ' the sender, so the context menu acts on that tile.
                   Handler(f, "Button_MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0), b)
                   PickColour(f.ColorDialog1, Drawing.Color.FromArgb(40, 50, 60), f, Sub() Ui.Click(f, "ToolStripMenuItem1"))
                   ' The tile is looked up again by its text, so the hide item is raised on the
                   ' button that is in GroupBox1 now.
                   b = f.GroupBox1.Controls.OfType(Of Button)().First(Function(c) c.Text = "BO แกง")
                   Handler(f, "Button_MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0), b)
                   Ui.Click(f, "ซอนปมToolStripMenuItem")
                   Ui.Click(f, "Button5")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        ' BO แกง must now hold BO ผัด's old order_id and the reverse, with colour 40, 50, 60 and
        ' hidden 'Y'.
        Dim after As DataRow = Pos.Query("pos_admin", "select order_id, Red, Green, Blue, flag_hide from fodmast where fodname = 'BO แกง'").Rows(0)
        Assert.Equal(fried, after("order_id"))
        Assert.Equal(curry, Pos.Scalar("select order_id from fodmast where fodname = 'BO ผัด'"))
        Assert.Equal({40, 50, 60}, {CInt(after("Red")), CInt(after("Green")), CInt(after("Blue"))})
        Assert.Equal("Y", after("flag_hide"))
        ' MainMenu Button26 → frm_group_arrange → FoodGroup (the group buttons): swap two groups.
        Dim firstGroup As Object = Pos.Scalar("select order_id from foodgrp where grpdesc = 'BO จัด'")
        Ui.OnDialog(Of frm_group_arrange)(Sub(m) Later(m, Sub() Ui.Click(m, "Button25")))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button26")
                   Dim g As FoodGroup = Forms.FoodGroup
                   Assert.True(g.Visible)
                   ClickTile(g, g.GroupBox1, "BO จัด")
                   ClickTile(g, g.GroupBox1, "BO วาง")
                   Ui.Click(g, "Button5")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Equal(firstGroup, Pos.Scalar("select order_id from foodgrp where grpdesc = 'BO วาง'"))
        ' The test ends by clearing its dishes and groups, so the order_id values it appended do
        ' not pile up.
        Pos.Query("pos_admin", "delete from fodmast where fodname like 'BO %'")
        Pos.Query("pos_admin", "delete from foodgrp where grpdesc like 'BO %'")
    End Sub

    <Fact>
    Public Sub Reasons_NewByGroup_DuplicateRefused_Delete()
        Start()
        ' Earlier runs' reasons are cleared, so the third entry below is a duplicate only of this
        ' run's first one.
        Pos.Query("pos_admin", "delete from reasonmast where reasondesc like 'BO %'")
        Ui.OnDialog(Of BillReason)(Sub(f) Later(f,
            Sub()
                ' No group chosen: refused.
                f.reason_name_tbx.Text = "BO หมึกหมด"
                Ui.Click(f, "ToolStripButton2")
                ' The third pair repeats the first, so it must be refused as a duplicate. Exactly
                ' two reasons get saved.
                For Each r As String() In {New String() {"พิมพ์ซ้ำ", "BO หมึกหมด"}, New String() {"ยกเลิกบิล", "BO ลูกค้าเปลี่ยนใจ"}, New String() {"พิมพ์ซ้ำ", "BO หมึกหมด"}}
                    f.reason_grp_cmb.Text = r(0)
                    f.reason_name_tbx.Text = r(1)
                    Ui.Click(f, "ToolStripButton2")
                Next
                ' The grid's name column is msp_name here. The second reason is picked by that
                ' value, then deleted with ToolStripButton3.
                Handler(f, "dgvSpec_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvSpec, "msp_name", "BO ลูกค้าเปลี่ยนใจ")))
                Ui.Replies.Enqueue(DialogResult.Yes)
                Ui.Click(f, "ToolStripButton3")
                Ui.Click(f, "ToolStripButton5")
            End Sub))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button32")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Contains("กรุณาเลือกชื่อปุ่มก่อน!!", Ui.Messages)
        Assert.Contains("เหตุผลดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", Ui.Messages)
        ' Only the reprint reason survives, since its duplicate was refused and the other reason
        ' was deleted.
        Dim dt As DataTable = Pos.Query("pos_admin", "select reasongrp from reasonmast where reasondesc like 'BO %'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("พิมพ์ซ้ำ", dt.Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TableLayout_PerPage_NewPage_EditTable_SavePositions()
        Start()
        ' Tables whose names start with '|' are the blank tables a new page creates. Together with
        ' the BO tables, they are this test's leftovers.
        Pos.Query("pos_admin", "delete from tblmast where tblname like '|%' or tblname like 'BO %'")
        ' Tables per page (setting_table), from MainMenu's menu.
        Ui.OnDialog(Of setting_table)(Sub(s) Later(s,
            Sub()
                ' The tables-per-page setting, saved here as "12", sets how many blank tables the
                ' new page below adds.
                s.TextBox1.Text = "12"
                Ui.Click(s, "ToolStripButton2")
            End Sub))
        Ui.Run(Sub() Ui.Click(Forms.MainMenu, "ToolStripMenuItem5"))
        Check()
        Assert.Equal("12", Pos.Scalar("select s_value from tblsetting where function_name = 'table_num'"))
        ' The count is taken before the page is added, so the rise can be checked against the
        ' per-page setting.
        Dim before As Integer = CInt(Pos.Scalar("select count(*) from tblmast"))
        ' Table_Plan: a new page of blank tables, one renamed through NewTable, then positions saved.
        Ui.OnDialog(Of NewTable)(Sub(n) Later(n,
            Sub()
                ' The name "1" belongs to an existing table, so the first save must show the
                ' duplicate-name message. The second try renames the tile to BO 11 with 4 seats.
                n.t_name.Text = "1"
                Ui.Click(n, "Button1")
                n.t_name.Text = "BO 11"
                n.t_seat.Value = 4
                n.t_flag_n.Checked = True
                Ui.Click(n, "Button1")
            End Sub))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button24")
                   Dim f As Table_Plan = Forms.Table_Plan
                   ' t_job must show the per-page value saved just above.
                   Assert.Equal("12", f.t_job.Text)
                   Ui.Click(f, "Button3")
                   Dim blank As Button = Nothing
                   ' After Button3 adds the page, the grid is paged forward with Button1, up to
                   ' six times, until a blank tile whose name starts with '|' is found.
                   For i As Integer = 0 To 5
                       blank = f.GroupBox1.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Name.StartsWith("|"))
                       If blank IsNot Nothing Then Exit For
                       Ui.Click(f, "Button1")
                   Next
                   ' Button_MouseDown and Button_MouseUp are called directly with the right
                   ' button, then ToolStripMenuItem1 opens NewTable on that tile.
                   f.Button_MouseDown(blank, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                   f.Button_MouseUp(blank, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                   Ui.Click(f, "ToolStripMenuItem1")
                   Check()
                   Dim t As Button = f.GroupBox1.Controls.OfType(Of Button)().First(Function(b) b.Name = "BO 11")
                   ' The renamed tile is moved to 321, 123. Button4 saves the positions and
                   ' Button5 returns to MainMenu.
                   t.Location = New Drawing.Point(321, 123)
                   Ui.Click(f, "Button4")
                   Ui.Click(f, "Button5")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.Contains("ชื่อโต๊ะนี้มีอยู่แล้ว", Ui.Messages)
        Assert.Contains("บันทึกตำแหน่งเรียบร้อย", Ui.Messages)
        ' Renaming a blank table does not add a row, so the count rises by exactly the 12 blank
        ' tables of the new page.
        Assert.Equal(before + 12, CInt(Pos.Scalar("select count(*) from tblmast")))
        Dim r As DataRow = Pos.Query("pos_admin", "select tblseat, flag_hide, POS_X, POS_Y from tblmast where tblname = 'BO 11'").Rows(0)
        Assert.Equal({4, 321, 123}, {CInt(r("tblseat")), CInt(r("POS_X")), CInt(r("POS_Y"))})
        ' t_flag_n being checked must store flag_hide as 'N'.
        Assert.Equal("N", r("flag_hide"))
        Pos.Query("pos_admin", "delete from tblmast where tblname like '|%' or tblname like 'BO %'")
        ' The page size is set back to 10 after this test.
        Pos.Query("pos_admin", "update tblsetting set s_value = '10' where function_name = 'table_num'")
    End Sub

    <Fact>
    Public Sub Printers_NewKitchenPrinter_GetsTheNextTicket()
        Start()
        ' Dishes pointing at KitchenPrinter2 are moved first to the lowest 'Kit' printer, so
        ' deleting the printer below leaves no dish on a missing printer id.
        Pos.Query("pos_admin", "update fodmast set fodprinter = (select min(printerid) from printmast where printdesc = 'Kit') where fodprinter in (select printerid from printmast where printername = 'KitchenPrinter2')")
        Pos.Query("pos_admin", "delete from printmast where printername = 'KitchenPrinter2'")
        ' PrintList lives in the PrintServer catalog. Old rows for the bill 'BO 9' would otherwise
        ' satisfy the poll below at once.
        Pos.Query("PrintServer", "delete from PrintList where ordbillto = 'BO 9'")
        ' MainMenu Button23 → Printer_menu Button2 → Addprinter: an empty name is refused, then
        ' KitchenPrinter2 for 'Kit'.
        Ui.OnDialog(Of Addprinter)(Sub(a) Later(a,
            Sub()
                ' The first save with nothing filled in must be refused with the incomplete-data
                ' message.
                Ui.Click(a, "ToolStripButton2")
                a.cbxName.Text = "KitchenPrinter2"
                a.cbxDesc.Text = "Kit"
                Ui.Click(a, "ToolStripButton2")
                Ui.Click(a, "ToolStripButton5")
            End Sub))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button23")
                   ' Printer_menu's Button2 opens Addprinter. Printer_menu stays open afterwards,
                   ' and its Button7 returns to MainMenu.
                   Ui.Click(Forms.Printer_menu, "Button2")
                   Assert.True(Forms.Printer_menu.Visible)
                   Ui.Click(Forms.Printer_menu, "Button7")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Contains("กรุณาระบุข้อมูลให้ครบ", Ui.Messages)
        ' The new printer must be stored for 'Kit' with sendtoprint 'Y', or this lookup finds
        ' nothing.
        Dim id As Integer = CInt(Pos.Scalar("select printerid from printmast where printername = 'KitchenPrinter2' and printdesc = 'Kit' and sendtoprint = 'Y'"))
        ' A dish on that printer: its next ticket's lot goes to KitchenPrinter2.
        Pos.Query("pos_admin", "update fodmast set fodprinter = @p0 where fodname = 'ชาเย็น'", id)
        Dim food As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'ชาเย็น'"))
        Pos.Query("pos_admin", "delete from ordtrans where ordbillto = 'BO 9'")
        ' One line of 2 iced teas is placed on bill 'BO 9', lot 1, with ordprn_time 0.
        Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordqty, ordbillto, ordbillto_lotid, ordstat, ordprn_time, ordcdate, ordlot) values ('BO 9', @p0, 'ชาเย็น', 2, 'BO 9', 0, 'ปกติ', 0, getdate(), 1)", food)
        Ui.Run(Sub() Call New Prepare_data.Prepare_datatoprint().gendata(0, "", "ปกติ", 0, "BO 9", "", 1, "T", 0))
        Dim rows As DataTable = Nothing
        ' The PrintList row may not exist yet when gendata returns, so it is polled up to 51
        ' times, 200 ms apart, about ten seconds in all.
        For i As Integer = 0 To 50
            rows = Pos.Query("PrintServer", "select printername, ordqty from PrintList where ordbillto = 'BO 9'")
            If rows.Rows.Count > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        ' If no row ever appeared, reading Rows(0) throws and the test fails there. Otherwise the
        ' ticket must name the new printer with the quantity 2.
        Assert.Equal("KitchenPrinter2", rows.Rows(0)("printername"))
        Assert.Equal(2, CInt(rows.Rows(0)("ordqty")))
        ' The iced tea goes back to the lowest 'Kit' printer, and its order line is removed, so
        ' other tests see the usual data.
        Pos.Query("pos_admin", "update fodmast set fodprinter = (select min(printerid) from printmast where printdesc = 'Kit') where fodid = @p0", food)
        Pos.Query("pos_admin", "delete from ordtrans where ordbillto = 'BO 9'")
    End Sub

    ''' <summary>A new dish priced 12345 is saved with its price image, and success is shown.</summary>
    <Fact>
    Public Sub DishWithFiveDigitPriceIsSaved()
        Start()
        Pos.Query("pos_admin", "delete from fodmast where fodname = 'BO ล็อบสเตอร์'")
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button15")
                   Dim f As FoodDetail = Forms.FoodDetail
                   f.fodname_tbx.Text = "BO ล็อบสเตอร์"
                   f.fodgrp_cmb.Text = "อาหารจานเดียว"
                   ' 12345 is a five-digit price. The saved record must point at a price image
                   ' file that exists.
                   f.fodprice_tbx.Text = "12345"
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
               End Sub)
        Assert.Contains("เพิ่มข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
        ' The column name is used exactly as the table defines it.
        Dim image As String = CStr(Pos.Scalar("select fodprice_iamge from fodmast where fodname = 'BO ล็อบสเตอร์'"))
        ' The stored path is turned from backslashes to forward slashes before it is joined to
        ' SavePath.
        Assert.True(IO.File.Exists(IO.Path.Combine(ShareValue.SavePath, image.Replace("\"c, "/"c))))
    End Sub

    ''' <summary>A set item whose price cell was emptied: the save fails with a message and the set keeps its items.</summary>
    <Fact>
    Public Sub SetWithEmptiedPriceKeepsItsItems()
        Start()
        Pos.Query("pos_admin", "delete from fodsetmast where fodid in (select fodid from fodmast where fodname = 'BO ชุด')")
        Pos.Query("pos_admin", "delete from fodmast where fodname = 'BO ชุด'")
        ' The set dish is inserted without a printer, then given two existing dishes as its items.
        Pos.Query("pos_admin", "insert into fodmast (fodname, fodname_eng, fodprice, fodgrp, grpid, flag_hide, order_id) values ('BO ชุด', 'BO set', 99, 'อาหารชุด', 1, 'N', 99)")
        Dim setid As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = 'BO ชุด'"))
        Pos.Query("pos_admin", "insert into fodsetmast (fodid, foodsetold_id, fodsetname, fodsetprice) select @p0, fodid, fodname, fodprice from fodmast where fodname in (N'ผัดไทย', N'ข้าวผัดกุ้ง')", setid)
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button19")
                   Dim f As foodset = Forms.foodset
                   f.foodsetname_tbx.SelectedItem = "BO ชุด|BO set"
                   Assert.Equal(2, f.Dvg_foodset.Rows.Count)
                   ' Emptying the second row's price cell is what makes the save fail.
                   f.Dvg_foodset.Rows(1).Cells("fodprice").Value = ""
                   Ui.Click(f, "ToolStripButton8")
               End Sub)
        Assert.Contains("บันทึกข้อมูลไม่สำเร็จ!!", Ui.Messages)
        ' Both original items must still be in fodsetmast after the failed save.
        Assert.Equal(2, CInt(Pos.Scalar("select count(*) from fodsetmast where fodid = @p0", setid)))
    End Sub

    ''' <summary>A formula saved with a mistyped amount ("1..5") leaves the food's old formula as it was.</summary>
    <Fact>
    Public Sub FormulaWithBadAmountKeepsTheOldOne()
        Start()
        Dim fodid As Integer = CInt(Pos.Scalar("select fodid from fodmast where fodname = N'ผัดไทย'"))
        ' The food's existing formula is seeded as item 1 with amount 2 and item 2 with amount 3.
        Pos.Query("pos_admin", "delete from food_formula where fodid = @p0; insert into food_formula (fodid, item_id, amount) values (@p0, 1, 2), (@p0, 2, 3)", fodid)
        Ui.Run(Sub()
                   Dim f As frmFoodformula = Forms.frmFoodformula
                   ' frmFoodformula is shown directly rather than from MainMenu, and the food is
                   ' chosen by typing its id.
                   f.Show()
                   f.txtid.Text = CStr(fodid)
                   For Each row As String() In {New String() {"1", "BO หมู", "2"}, New String() {"2", "BO กุ้ง", "1..5"}}
                       ' The item id rides in cbxItem.Tag, and the display name goes in Text. The
                       ' second line's amount "1..5" is not a valid number.
                       f.cbxItem.Tag = row(0)
                       f.cbxItem.Text = row(1)
                       f.txtAmount.Text = row(2)
                       Ui.Click(f, "btAdd")
                   Next
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton2")
                   f.Close()
               End Sub)
        Dim dt As DataTable = Pos.Query("pos_admin", "select item_id, amount from food_formula where fodid = @p0 order by item_id", fodid)
        ' The amounts must still read 2 and 3, the seeded formula. The first new line, with amount
        ' 2, did not replace it either.
        Assert.Equal({2D, 3D}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("amount"))).ToArray())
    End Sub

    ''' <summary>The history copy of fodmast keeps a dish whose English name has a quote in it.</summary>
    <Fact>
    Public Sub HistoryCopyKeepsNameWithQuote()
        Start()
        ' The doubled quote in the SQL literal stores the English name as Chef's noodles.
        Pos.Query("pos_admin", "update fodmast set fodname_eng = 'Chef''s noodles' where fodname = N'ผัดไทย'")
        Ui.Run(Sub() Call New Manage.ManageCon().BackupDatabase("fodmast", 0))
        ' The name is passed as a parameter, so the quote needs no escaping in this lookup of the
        ' report catalog.
        Assert.Equal(1, CInt(Pos.Query("pos_admin_report", "select count(*) from fodmast where fodname_eng = @p0", "Chef's noodles").Rows(0)(0)))
    End Sub

    ''' <summary>Rebuilding the seat images draws every table, one without a seat count too, and gives the cursor back.</summary>
    <Fact>
    Public Sub SeatImagesWithTableWithoutSeatCount()
        Start()
        ' Table 1 loses its seat count, so the image rebuild must cope with a null seat value.
        Pos.Query("pos_admin", "update tblmast set tblseat = null where tblname = '1'")
        ' The table's id names its image file in table_seat.
        Dim tblid As Integer = CInt(Pos.Scalar("select tblid from tblmast where tblname = '1'"))
        Dim cursor As Cursor = Nothing
        Ui.Run(Sub()
                   Dim f As setting_admin = Forms.setting_admin
                   f.Show()
                   Ui.Click(f, "Button2")
                   ' The cursor is read before the form closes. After Button2 finishes, it must be
                   ' back to the default.
                   cursor = f.Cursor
                   f.Close()
               End Sub)
        Assert.Equal(Cursors.Default, cursor)
        ' The image for the table without a seat count must still have been written.
        Assert.True(IO.File.Exists(IO.Path.Combine(ShareValue.SavePath, "table_seat/" & tblid & ".PNG")))
    End Sub
End Class
