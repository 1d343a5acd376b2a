Imports System.Windows.Forms
Imports POS_Restaurant
Imports POS_Restaurant.My.MyProject

''' <summary>Shop, suppliers, staff, program defaults, stock and ledger, opened from MainMenu.</summary>
Public Class BackOfficeShopStaffStockTests
    ''' <summary>
    ''' Each test calls this first, so each one begins from MainMenu shown after a login with the
    ''' manager PIN.
    ''' </summary>
    Private Shared Sub Start()
        Ui.Reset()
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
               End Sub)
    End Sub

    <Fact>
    Public Sub Shop_NewCurrentShop_HeadsTheReceipt()
        Start()
        ' Shops left by earlier runs under the BO prefix are removed first. Otherwise the count of
        ' current shops checked after the run could include them.
        Pos.Query("pos_admin", "delete from Shop_detail where ShopName like 'BO %'")
        Const Tbl As String = "8"
        ' Table 8's bill, orders and open-table row are cleared, so the receipt printed later
        ' holds only the single order line inserted next.
        Pos.Query("pos_admin", "delete from billctrl where biltblnm = @p0; delete from ordtrans where ordtableno = @p0 or ordbillto = @p0; delete from trn_open_table where tableno = @p0", Tbl)
        ' One order line is inserted for table 8, billed to the same table and priced 90. It uses
        ' a menu dish looked up by name and today's date as pos_date.
        Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                  "select @p0, fodid, fodname, fodname, '', N'ส่ง', 90, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, @p0, 0, 0, 52001, 0, 'T', @p1, '' from fodmast where fodname = N'ผัดไทย'", Tbl, Date.Today)
        ' This is the length of the BillPrinter output before the test. The later
        ' Substring(before) keeps only what this test's bill adds to it.
        Dim before As Integer = Pos.Printed("BillPrinter").Length
        Try
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button18")
                       Dim f As frmShop = Forms.frmShop
                       Assert.True(f.Visible)
                       ' A shop without an address is refused.
                       f.txtName.Text = "BO ครัวริมน้ำ"
                       ' Saving with only a name is expected to give the "fill in the *** fields"
                       ' message asserted after the run.
                       Ui.Click(f, "ToolStripButton2")
                       ' Two shops are saved: the first is flagged current (Y) and the second is
                       ' not. Only the first may head the receipt.
                       For Each s As String() In {New String() {"BO ครัวริมน้ำ", "สาขาท่าเรือ", "Y"}, New String() {"BO ครัวบนดอย", "สาขาดอย", "N"}}
                           f.txtName.Text = s(0) : f.txtBranch.Text = s(1)
                           f.txtAdd.Text = "9 ถนนริมน้ำ" : f.txtProvince.Text = "ชลบุรี"
                           f.cbxCurrent.Checked = (s(2) = "Y")
                           Ui.Click(f, "ToolStripButton2")
                       Next
                       ' Edit the second one's telephone.
                       Handler(f, "dgvSupplier_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvShop, "ShopName", "BO ครัวบนดอย")))
                       f.txtTel.Text = "038111222"
                       Ui.Click(f, "ToolStripButton1")
                       ' Closing the shop screen must lead back to MainMenu, which the next line
                       ' checks.
                       Ui.Click(f, "ToolStripButton5")
                       Assert.True(Forms.MainMenu.Visible)
                       ' A bill of table 8 paid in cash: its receipt is headed by the current shop.
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button7")
                       Ui.Click(Forms.Order_Bill, "bt_Bill")
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button8")
                       Ui.OnDialog(Of casheir_calculator)(Sub(c)
                                                              c.TextBox1.Text = "100"
                                                              Ui.Click(c, "Button3")
                                                          End Sub)
                       Ui.Click(Forms.Casheir1366, "B_Cash")
                       Ui.Click(Forms.Casheir1366, "B_Recieve")
                   End Sub)
            Assert.Contains("กรุณาระบุข้อมูลที่มี *** ให้ครบ!!", Ui.Messages)
            Assert.Contains("แก้ไขข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
            ' Exactly one row may carry current_shop = 'Y'. The lowest ShopID was current before
            ' the test, so this count of 1 shows that saving a new current shop took the flag from
            ' the old one.
            Dim dt As DataTable = Pos.Query("pos_admin", "select ShopName, Shop_tel from Shop_detail where current_shop = 'Y'")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("BO ครัวริมน้ำ", dt.Rows(0)(0))
            Assert.Equal("038111222", Pos.Scalar("select Shop_tel from Shop_detail where ShopName = 'BO ครัวบนดอย'"))
            Dim printed As String = ""
            ' This loop checks up to 40 times, 250 ms apart, which is about 10 s, for the total
            ' line. The check therefore does not depend on the receipt being finished when the run
            ' ends.
            For i As Integer = 1 To 40
                printed = Pos.Printed("BillPrinter").Substring(before)
                If printed.Contains("ยอดที่ต้องชำระ") Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Assert.Contains("BO ครัวริมน้ำ", printed)
            Assert.Contains("9 ถนนริมน้ำ", printed)
        Finally
            ' Besides removing the test shops, this gives the current flag back to the lowest
            ' ShopID, because the first test shop took it.
            Pos.Query("pos_admin", "delete from Shop_detail where ShopName like 'BO %'; update Shop_detail set current_shop = 'Y' where ShopID = (select min(ShopID) from Shop_detail)")
        End Try
    End Sub

    <Fact>
    Public Sub Suppliers_NewDuplicateEditDelete()
        Start()
        ' Suppliers from earlier runs are removed, so the single-row count at the end counts only
        ' this run's saves.
        Pos.Query("pos_admin", "delete from Supplier where SupName like 'BO %'")
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button17")
                   Dim f As frmSupplier = Forms.frmSupplier
                   Assert.True(f.Visible)
                   ' Saving the empty form is expected to be refused with the fill-in message
                   ' asserted later.
                   Ui.Click(f, "ToolStripButton2")
                   ' The vegetable supplier is entered twice. The second save is a duplicate and
                   ' should be refused with the already-exists message, so only two suppliers are
                   ' stored.
                   For Each s As String In {"BO ผักสด", "BO ปลาทะเล", "BO ผักสด"}
                       f.txtName.Text = s : f.txtTel.Text = "021234567"
                       Ui.Click(f, "ToolStripButton2")
                   Next
                   ' The fish supplier's row is picked by name, and an address is added and saved
                   ' for it.
                   Handler(f, "dgvSupplier_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvSupplier, "SupName", "BO ปลาทะเล")))
                   f.txtAdd.Text = "ตลาดมหาชัย"
                   Ui.Click(f, "ToolStripButton1")
                   Handler(f, "dgvSupplier_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvSupplier, "SupName", "BO ผักสด")))
                   ' The Yes reply is queued ahead of the delete click, as the answer to the
                   ' confirmation that the delete is expected to ask.
                   Ui.Replies.Enqueue(DialogResult.Yes)
                   Ui.Click(f, "ToolStripButton3")
                   Ui.Click(f, "ToolStripButton5")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.Contains("กรุณาระบุข้อมูลให้ครบ", Ui.Messages)
        Assert.Contains("ข้อมูลนี้มีอยู่แล้วในระบบ", Ui.Messages)
        ' One row is left: the duplicate was never stored and the vegetable supplier was deleted.
        ' The remaining row is the fish supplier with its edited address.
        Dim dt As DataTable = Pos.Query("pos_admin", "select SupName, SupAdd from Supplier where SupName like 'BO %'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("ตลาดมหาชัย", dt.Rows(0)("SupAdd"))
    End Sub

    <Fact>
    Public Sub Staff_NewGroupWithRoles_NewEmployeeLogsInWithExactlyThoseRoles()
        Start()
        ' User roles and users are deleted before the employees they refer to. Employee rows are
        ' matched by the BO name prefix.
        Pos.Query("pos_admin", "delete from tbUserRole where Emp_ID in (select Emp_ID from empmast where Emp_Name like 'BO%'); delete from tbUser where Emp_ID in (select Emp_ID from empmast where Emp_Name like 'BO%'); delete from empmast where Emp_Name like 'BO%'")
        ' Group roles are deleted before their groups.
        Pos.Query("pos_admin", "delete from tbGroupRole where GroupID in (select GroupID from tbGroup where GroupName like 'BO %'); delete from tbGroup where GroupName like 'BO %'")
        ' These are TreeView node names ticked for the group. The login check at the end compares
        ' them with the roles it grants.
        Dim roles As String() = {"access kit", "Stock"}
        ' Both values are set inside the screen handlers and read after them, so they are declared
        ' out here.
        Dim gid As Integer = 0, user As Integer = 0
        ' ManageGroup (frmAuthorizeMenu Button33): no name refused, then a group, then the same again.
        OnModal(Of ManageGroup)(Sub(g)
                                    Ui.Click(g, "B_SaveAS")
                                    g.txtName.Text = "BO ครัว" : g.txtDesc.Text = "พนักงานครัว"
                                    Ui.Click(g, "B_SaveAS")
                                    g.txtName.Text = "BO ครัว"
                                    Ui.Click(g, "B_SaveAS")
                                    ' The new group's id is read from its grid row. It drives the
                                    ' group choice on the role and user screens.
                                    gid = CInt(g.dgvGroup.Rows(RowOf(g.dgvGroup, "GroupName", "BO ครัว")).Cells("GroupID").Value)
                                    Ui.Click(g, "B_Exit")
                                End Sub)
        ' Each screen of frmAuthorizeMenu brings it back, still in its ShowDialog.
        OnModal(Of frmAuthorizeMenu)(Sub(m)
                                         Ui.Click(m, "Button33")
                                         ' ManageGroupRole: tick two roles for the group.
                                         Ui.Click(m, "Button3")
                                         Dim r As ManageGroupRole = Forms.ManageGroupRole
                                         ' Setting SelectedValue from code does not raise
                                         ' SelectionChangeCommitted in WinForms, so the handler is
                                         ' called by hand to load the group's roles.
                                         r.ComboBox1.SelectedValue = gid
                                         Handler(r, "ComboBox1_SelectionChangeCommitted", EventArgs.Empty)
                                         For Each n As String In roles
                                             ' Nodes.Find with True searches every level by node
                                             ' name. First throws if no node carries that name,
                                             ' which would fail the test there.
                                             r.TreeView1.Nodes.Find(n, True).First().Checked = True
                                         Next
                                         Ui.Click(r, "B_Save")
                                         Ui.Click(r, "B_Exit")
                                         ' ManageUser (this screen size): a new employee of the group.
                                         Ui.Click(m, "Button1")
                                         Dim u As ManageUser = Forms.ManageUser
                                         Assert.True(u.Visible)
                                         Ui.Click(u, "b_add")
                                         ' b_add fills t_empid with the new employee's id. It is
                                         ' kept so the employee can be found again in UserList and
                                         ' in the database.
                                         user = CInt(u.t_empid.Text)
                                         u.t_fname.Text = "BOสมศรี" : u.t_lname.Text = "ใจดี" : u.t_citizen.Text = "1100100100100"
                                         u.t_position.Text = "BO ครัว"
                                         u.t_perrmiss.SelectedValue = gid
                                         ' As with the role screen, the commit handler is called
                                         ' by hand because setting SelectedValue from code does
                                         ' not raise it.
                                         Handler(u, "t_perrmiss_SelectionChangeCommitted", EventArgs.Empty)
                                         ' A PIN shorter than 5 digits is refused.
                                         u.t_password.Text = "97"
                                         Ui.Click(u, "B_Save")
                                         u.t_password.Text = "97531"
                                         Ui.Click(u, "B_Save")
                                         ' Picked again from the employee list (UserList), it is shown with its group's roles and edited.
                                         Ui.OnDialog(Of UserList)(Sub(l) l.BeginInvoke(Sub() Handler(l, "DataGridView1_CellClick", New DataGridViewCellEventArgs(0, RowOf(l.DataGridView1, "Emp_ID", CStr(user))))))
                                         Ui.Click(u, "B_Search")
                                         Assert.Equal(gid, u.t_perrmiss.SelectedValue)
                                         ' The top-level nodes' children are summed. With the two
                                         ' roles ticked for the group, the tree should show
                                         ' exactly 2.
                                         Assert.Equal(roles.Length, u.TreeView1.Nodes.Cast(Of TreeNode).Sum(Function(n) n.Nodes.Count))
                                         u.t_lname.Text = "ใจงาม"
                                         Ui.Click(u, "B_Save")
                                         Ui.Click(u, "B_Exit")
                                         Assert.True(m.Visible)
                                         Ui.Click(m, "Button28")
                                     End Sub)
        ' MainMenu's Button33 opens frmAuthorizeMenu, and the answers registered above handle the
        ' screens it leads to.
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button33")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Contains("กรุณาระบุข้อมูลให้ครบ", Ui.Messages)
        Assert.Contains("ข้อมูลนี้มีอยู่แล้วในระบบ", Ui.Messages)
        Assert.Contains(Ui.Messages, Function(x) x.Contains("Password ต้องมี 5 - 8 ตำแหน่ง"))
        Assert.Contains("เพิ่มข้อมูลพนักงานใหม่เรียบร้อย", Ui.Messages)
        Assert.Contains("ปรับปรุงข้อมูลพนักงานเรียบร้อย", Ui.Messages)
        Assert.Equal("ใจงาม", Pos.Scalar("select Emp_SName from empmast where Emp_ID = @p0", user))
        Dim detail As New ArrayList, granted As New ArrayList
        ' A login with the new PIN must succeed. detail(0) holds the employee id and detail(1) the
        ' group name. granted must hold exactly the two roles, sorted on both sides so their order
        ' does not matter.
        Assert.True(New Manage.ManageCon().CheckAuthen("97531", detail, granted))
        Assert.Equal(user, CInt(detail(0)))
        Assert.Equal("BO ครัว", detail(1))
        Assert.Equal(roles.OrderBy(Function(x) x), granted.Cast(Of String)().OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub Staff_EditedWithoutANewPhoto_KeepsTheStoredPhoto()
        Start()
        ' A fixed employee id is cleared before and after the test, so a rerun starts from no
        ' rows.
        Const Emp As Integer = 52990
        Pos.Query("pos_admin", "delete from tbUserRole where Emp_ID = @p0; delete from tbUser where Emp_ID = @p0; delete from empmast where Emp_ID = @p0", Emp)
        ' Emp_Photo is stored as the relative path "52990\52990.jpg". The next lines write a real
        ' file at that path under SavePath.
        Pos.Query("pos_admin", "insert into empmast (Emp_ID, Emp_Title, Emp_Name, Emp_SName, Emp_Status, Positions, Emp_IDCard, Dis_Cash, dis_percent, HourlyPayRate, Emp_JoinDate, Emp_Photo) values (@p0, N'นาย', 'BOรูป', N'ทดสอบ', N'ทำงาน', 'Level 1 - Employee', '1100100100101', 0, 0, 0, '2024-01-01', @p1); " &
                  "insert into tbUser (Emp_ID, Emp_Password, GroupID, status, CreateUser) values (@p0, 97999, 2, 'D', '52001')", Emp, Emp & "\" & Emp & ".jpg")
        Dim photo As String = IO.Path.Combine(ShareValue.SavePath, CStr(Emp), Emp & ".jpg")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(photo))
        ' A 10 × 10 bitmap is saved as JPEG, so the stored photo exists on disk when the employee
        ' is loaded.
        Using b As New Drawing.Bitmap(10, 10)
            b.Save(photo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Try
            ' ManageUser: the employee picked from UserList and saved with its photo untouched.
            OnModal(Of frmAuthorizeMenu)(Sub(m)
                                             Ui.Click(m, "Button1")
                                             Dim u As ManageUser = Forms.ManageUser
                                             Ui.OnDialog(Of UserList)(Sub(l) l.BeginInvoke(Sub() Handler(l, "DataGridView1_CellClick", New DataGridViewCellEventArgs(0, RowOf(l.DataGridView1, "Emp_ID", CStr(Emp))))))
                                             Ui.Click(u, "B_Search")
                                             ' The employee is saved with the photo untouched. The
                                             ' stored relative path must come back unchanged.
                                             Ui.Click(u, "B_Save")
                                             Ui.Click(u, "B_Exit")
                                             Ui.Click(m, "Button28")
                                         End Sub)
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "Button33"))
            Check()
            Assert.Contains("ปรับปรุงข้อมูลพนักงานเรียบร้อย", Ui.Messages)
            Assert.Equal(Emp & "\" & Emp & ".jpg", Pos.Scalar("select Emp_Photo from empmast where Emp_ID = @p0", Emp))
        Finally
            Pos.Query("pos_admin", "delete from tbUserRole where Emp_ID = @p0; delete from tbUser where Emp_ID = @p0; delete from empmast where Emp_ID = @p0", Emp)
        End Try
    End Sub

    <Fact>
    Public Sub UnlockUser_ReleasesALoginLeftInUse()
        Start()
        ' Strict_login is switched on for this test only and restored in Finally.
        Dim old As String = ShareValue.Strict_login
        ShareValue.Strict_login = "Y"
        Try
            Dim detail As New ArrayList, granted As New ArrayList
            ' The employee account starts as not in use ('D').
            Pos.Query("pos_admin", "update tbUser set status = 'D' where Emp_Password = @p0", CInt(Pos.EmployeePin))
            ' Logged in and never logged off: the next login finds the account in use.
            Dim acc As New Manage.ManageCon
            ' A second login without a logoff still returns True, but detail(6) then reads 'A':
            ' the account is marked in use.
            Assert.True(acc.CheckAuthen(Pos.EmployeePin, detail, granted))
            Assert.True(acc.CheckAuthen(Pos.EmployeePin, detail, granted))
            Assert.Equal("A", detail(6))
            Dim emp As String = CStr(detail(0))
            OnModal(Of UnlockUser)(Sub(u)
                                       ' The employee's row is picked in the unlock grid and
                                       ' unlocked, which should give the unlocked message asserted
                                       ' below.
                                       Handler(u, "dgvUser_CellClick", New DataGridViewCellEventArgs(0, RowOf(u.dgvUser, "Emp_ID", emp)))
                                       Ui.Click(u, "Button1")
                                       Ui.Click(u, "ToolStripButton1")
                                   End Sub)
            OnModal(Of frmAuthorizeMenu)(Sub(m)
                                             Ui.Click(m, "Button2")
                                             Assert.True(m.Visible)
                                             Ui.Click(m, "Button28")
                                         End Sub)
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button33")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Check()
            Assert.Contains("ปลดล็อคเรียบร้อยแล้ว!!", Ui.Messages)
            ' After the unlock, the next login reads 'D' again in detail(6).
            Assert.True(acc.CheckAuthen(Pos.EmployeePin, detail, granted))
            Assert.Equal("D", detail(6))
        Finally
            ShareValue.Strict_login = old
            ' Both the employee PIN and the manager PIN used at Start are set back to 'D', so
            ' later strict logins do not find them in use.
            Pos.Query("pos_admin", "update tbUser set status = 'D' where Emp_Password in (@p0, @p1)", CInt(Pos.EmployeePin), CInt(Pos.ManagerPin))
        End Try
    End Sub

    <Fact>
    Public Sub ProgramDefaults_KitchenRefresh_CreditMinimum_PictureUpdateMode()
        Start()
        Dim credit As String = ShareValue.MinimumCredit
        Try
            OnModal(Of PrintKit_set1)(Sub(p)
                                          ' The kitchen refresh value 15 is saved. After the
                                          ' reload through define_setting below it must appear as
                                          ' time_inter = 15.
                                          p.TextBox1.Text = "15"
                                          Ui.Click(p, "ToolStripButton2")
                                      End Sub)
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "MRefresh"))
            Check()
            Assert.Equal("15", Pos.Scalar("select s_value from tblsetting where function_name = 'kit_refresh'"))
            Ui.Run(Sub() Call New Manage.ManageCon().define_setting())
            Assert.Equal(15, ShareValue.time_inter)
            ' Minimum card payment: empty refused, then 300; the card amount pad then asks for 300.
            OnModal(Of setting_credit)(Sub(s)
                                           s.TextBox1.Text = ""
                                           Ui.Click(s, "ToolStripButton2")
                                           s.TextBox1.Text = "300"
                                           Ui.Click(s, "ToolStripButton2")
                                       End Sub)
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "MenuItem1"))
            Check()
            Assert.Contains("กรุณาระบุข้อมูลให้ครบ", Ui.Messages)
            Assert.Equal("300", ConfigValue("MinimumCredit"))
            ' 250 is below the 300 minimum and is refused with the minimum-payment message. 300 is
            ' accepted and closes the pad.
            OnModal(Of casheir_calculator)(Sub(c)
                                               c.TextBox1.Text = "250"
                                               Ui.Click(c, "Button3")
                                               c.TextBox1.Text = "300"
                                               Ui.Click(c, "Button3")
                                           End Sub)
            Ui.Run(Sub()
                       ' type is set before ShowDialog so that the pad runs as the card-amount pad
                       ' that applies the credit minimum.
                       Forms.casheir_calculator.type = "CreditCash"
                       Forms.casheir_calculator.ShowDialog()
                       Assert.True(Forms.MainMenu.Visible)
                       ' Picture update mode: every login (E) or manual (M, which enables Mstrip3).
                       Ui.Click(Forms.MainMenu, "Mstrip1")
                       Assert.False(Forms.MainMenu.Mstrip3.Enabled)
                       Ui.Click(Forms.MainMenu, "Mstrip2")
                       Assert.True(Forms.MainMenu.Mstrip3.Enabled)
                   End Sub)
            Check()
            Assert.Contains("บัตรเครดิตชำระขั้นต่ำ 300", Ui.Messages)
            Assert.Equal("M", ConfigValue("update_program"))
        Finally
            ' The kitchen refresh row and both config keys are restored, so other tests read the
            ' same defaults.
            Pos.Query("pos_admin", "update tblsetting set s_value = '8' where function_name = 'kit_refresh'")
            ShareValue.MinimumCredit = credit
            AppConfigFileSettings.UpdateAppSettings("MinimumCredit", credit)
            AppConfigFileSettings.UpdateAppSettings("update_program", "N")
        End Try
    End Sub

    <Fact>
    Public Sub RowsPerPage_TheBillCancelListShowsTheNewNumber()
        Start()
        Const Tbl As String = "8"
        Pos.Query("pos_admin", "delete from billctrl where biltblnm = @p0; delete from ordtrans where ordtableno = @p0 or ordbillto = @p0; delete from trn_open_table where tableno = @p0", Tbl)
        Pos.Query("pos_admin", "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                  "select @p0, fodid, fodname, fodname, '', N'ส่ง', fodprice, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, @p0, 0, 0, 52001, 0, 'T', @p1, '' from fodmast where fodname in (N'ผัดไทย', N'ชาเย็น', N'น้ำเปล่า')", Tbl, Date.Today)
        ' All three per-page values are kept, but only OrderPerPage is changed here and restored.
        Dim old As Integer() = {ShareValue.OrderPerPage, ShareValue.BillPerPage, ShareValue.CasheirPerPage}
        Try
            OnModal(Of frmconfig)(Sub(c)
                                      ' The screen must open showing the current OrderPerPage
                                      ' before it is changed to 2.
                                      Assert.Equal(old(0), CInt(c.NumericUpDown1.Value))
                                      c.NumericUpDown1.Value = 2
                                      Ui.Click(c, "ToolStripButton1")
                                  End Sub)
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "กำหนดจำนวนRecordในหนาToolStripMenuItem"))
            Check()
            Assert.Equal("2", ConfigValue("OrderPerPage"))
            Ui.Run(Sub()
                       Assert.True(Forms.MainMenu.Visible)
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button7")
                       Ui.Click(Forms.Order_Bill, "bt_Bill")
                       Forms.Order_frm.tb_name = Tbl
                       Forms.Order_frm.Show()
                       Ui.Click(Forms.Order_frm, "Button9")
                       Dim c As Order_Bill_Cancel = Forms.Order_Bill_Cancel
                       ' Three lines at 2 per page give 2 rows on the first page. Button17 moves
                       ' to the next page, where 3 - 2 = 1 row is left.
                       Assert.Equal(2, c.DataGrid_list.Rows.Count)
                       Ui.Click(c, "Button17")
                       Assert.Equal(1, c.DataGrid_list.Rows.Count)
                       c.Close()
                   End Sub)
        Finally
            ShareValue.OrderPerPage = old(0)
            AppConfigFileSettings.UpdateAppSettings("OrderPerPage", CStr(old(0)))
        End Try
    End Sub

    <Fact>
    Public Sub Settings_BottleExpiry_SauceTicket_Booking()
        Start()
        ' The seven values are kept in the same order as the keys in Finally, so old(i) is
        ' restored under keys(i).
        Dim old As Object() = {ShareValue.Time_deposits, ShareValue.Showdressing, ShareValue.Define_Time, ShareValue.Pre_Time, ShareValue.Pretime2, ShareValue.Pre_Book_Time, ShareValue.before_reserve_Time}
        Try
            OnModal(Of setting_expiredate)(Sub(s)
                                               s.TextBox1.Text = "45"
                                               Ui.Click(s, "ToolStripButton2")
                                           End Sub)
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "expired"))
            Check()
            ' setting_dressing's opener in MainMenu has no menu item left to join it to; it is
            ' called as it is.
            OnModal(Of setting_dressing)(Sub(s)
                                             s.RadioButton1.Checked = True
                                             Ui.Click(s, "ToolStripButton2")
                                         End Sub)
            Ui.Run(Sub() Handler(Forms.MainMenu, "แสดงปมนำจมToolStripMenuItem_Click", EventArgs.Empty))
            Check()
            ' Booking times: an empty field is refused.
            OnModal(Of Setting_Booking)(Sub(s)
                                            ' An empty TextBox5 is refused with the fill-in
                                            ' message. All five fields are then filled and saved.
                                            s.TextBox5.Text = ""
                                            Ui.Click(s, "ToolStripButton2")
                                            s.TextBox1.Text = "20" : s.TextBox2.Text = "40" : s.TextBox3.Text = "50" : s.TextBox4.Text = "60" : s.TextBox5.Text = "70"
                                            Ui.Click(s, "ToolStripButton2")
                                        End Sub)
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Reserv_Tool")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Check()
            Assert.Contains("กรุณาระบุข้อมูลให้ครบ", Ui.Messages)
            ' The config values are read in key order. RadioButton1 is expected to give "Y" for
            ' Showdressing.
            Assert.Equal({"45", "Y", "20", "40", "50", "60", "70"}, {"Time_deposits", "Showdressing", "Define_Time", "Pre_Time", "Pretime2", "Pre_Book_Time", "before_reserve_Time"}.Select(AddressOf ConfigValue).ToArray())
            Assert.Equal("45", ShareValue.Time_deposits)
            ' The two values are compared as different types: Time_deposits as the string "45",
            ' Pre_Time as the number 40.
            Assert.Equal(40, ShareValue.Pre_Time)
        Finally
            Dim keys As String() = {"Time_deposits", "Showdressing", "Define_Time", "Pre_Time", "Pretime2", "Pre_Book_Time", "before_reserve_Time"}
            For i As Integer = 0 To keys.Length - 1
                ShareValue.SetParameter(keys(i), CStr(old(i)))
                AppConfigFileSettings.UpdateAppSettings(keys(i), CStr(old(i)))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub PrintOptions_BillFooterAndCashDrawer()
        Start()
        Try
            OnModal(Of setting_bill)(Sub(s)
                                         s.TextBox1.Text = "BO แล้วพบกันใหม่"
                                         Ui.Click(s, "ToolStripButton2")
                                     End Sub)
            OnModal(Of cashdrawer)(Sub(c)
                                       ' Port "2" with the first combo item must be stored as
                                       ' s_value '2' and s_value2 'Y' in the 'port' row.
                                       c.TextBox1.Text = "2"
                                       c.ComboBox1.SelectedIndex = 0
                                       Ui.Click(c, "ToolStripButton2")
                                   End Sub)
            Ui.Run(Sub()
                       ' Button23 opens Printer_menu. Button3 and Button9 each open one of the two
                       ' setting screens answered above and return to it, and Button7 goes back to
                       ' MainMenu.
                       Ui.Click(Forms.MainMenu, "Button23")
                       Ui.Click(Forms.Printer_menu, "Button3")
                       Assert.True(Forms.Printer_menu.Visible)
                       Ui.Click(Forms.Printer_menu, "Button9")
                       Assert.True(Forms.Printer_menu.Visible)
                       Ui.Click(Forms.Printer_menu, "Button7")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Check()
            Dim port As DataRow = Pos.Query("pos_admin", "select s_value, s_value2 from tblsetting where function_name = 'port'").Rows(0)
            Assert.Equal({"2", "Y"}, {CStr(port(0)), CStr(port(1))})
            Assert.Equal("BO แล้วพบกันใหม่", Pos.Scalar("select s_value from tblsetting where function_name = 'foot_bill'"))
            ' As the next login reads them.
            Ui.Run(Sub() Call New Manage.ManageCon().define_setting())
            Assert.Equal("BO แล้วพบกันใหม่", ShareValue.foot_bill)
            Assert.Equal("Y", ShareValue.open_cashdrawer)
        Finally
            ' The port and footer rows are restored and the settings reloaded, so later tests
            ' print with the defaults.
            Pos.Query("pos_admin", "update tblsetting set s_value = '1', s_value2 = 'N' where function_name = 'port'; update tblsetting set s_value = 'Thank you please come again.' where function_name = 'foot_bill'")
            Ui.Run(Sub() Call New Manage.ManageCon().define_setting())
        End Try
    End Sub

    <Fact>
    Public Sub Stock_MenusReachTheirScreensAndComeBack_BeverageItemSaved()
        Start()
        ' The beverage item is removed first, so frmItem1 saves it anew and the Pointlow read back
        ' is the 3 entered here.
        Pos.Query("pos_admin", "delete from item_detail where item_name = N'ชาเย็น'")
        Dim reached As New List(Of String)
        ' Each screen is answered where it opens: note it, then its own close button.
        Dim closeWith = Sub(f As Form, button As String)
                            reached.Add(f.GetType().Name)
                            Ui.Click(f, button)
                        End Sub
        OnModal(Of frmSearchItem)(Sub(f) closeWith(f, "Button3"))
        OnModal(Of frmZone)(Sub(f) closeWith(f, "ToolStripButton5"))
        ' A beverage unit, which frmInventory1 lists.
        OnModal(Of frmManageUnit)(Sub(f)
                                      ' A unit in the beverage stock category, expected to be
                                      ' stored with type 'B'.
                                      f.txtName.Text = "BO ขวด" : f.txtUnit.Text = "1" : f.tbx_smallunit.Text = "BO ขวด"
                                      f.cbxCat.Text = "คลังเครื่องดื่ม"
                                      Ui.Click(f, "ToolStripButton2")
                                      closeWith(f, "ToolStripButton5")
                                  End Sub)
        OnModal(Of frmInventory1)(Sub(f) closeWith(f, "ToolStripButton3"))
        ' The search finds the beverage and row 0 is clicked. That answers the search opened by
        ' frmItem1's Button1 with this item.
        OnModal(Of SearchBev)(Sub(s)
                                  s.Foodname_tbx.Text = "ชาเย็น"
                                  Ui.Click(s, "Button1")
                                  Handler(s, "dvgFood_CellClick", New DataGridViewCellEventArgs(0, 0))
                              End Sub)
        OnModal(Of frmItem1)(Sub(f)
                                 ' No item picked: refused; then one picked through SearchBev.
                                 Ui.Click(f, "ToolStripButton2")
                                 Ui.Click(f, "Button1")
                                 Assert.Equal("ชาเย็น", f.txtName.Text)
                                 f.txtpoint.Text = "3"
                                 Ui.Click(f, "ToolStripButton2")
                                 closeWith(f, "ToolStripButton5")
                             End Sub)
        OnModal(Of frm_Bevstock)(Sub(b)
                                     Ui.Click(b, "Button7")
                                     Assert.True(b.Visible)
                                     Ui.Click(b, "Button8")
                                     Assert.True(b.Visible)
                                     closeWith(b, "Button1")
                                 End Sub)
        OnModal(Of stock)(Sub(s)
                              ' Show_foodstock is "N" here: the food stock menu stays off.
                              Assert.False(s.Button10.Enabled)
                              ' Each of the four buttons opens a screen, and the stock screen must
                              ' be visible again after each one. The button name is passed as the
                              ' failure message.
                              For Each b As String In {"Button4", "Button9", "Button2", "Button14"}
                                  Ui.Click(s, b)
                                  Assert.True(Forms.stock.Visible, b)
                              Next
                              Ui.Click(Forms.stock, "Button1")
                          End Sub)
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button12")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        ' SearchBev is not in the list because its answer does not call closeWith.
        Assert.Equal({"frmSearchItem", "frmZone", "frmManageUnit", "frmInventory1", "frmItem1", "frm_Bevstock"}, reached.ToArray())
        Assert.Contains("โปรดระบุชื่อวัตถุดิบ โดยใช้ปุ่มค้นหา", Ui.Messages)
        ' No shown message may contain " at ". A .NET stack trace has lines of that form, so this
        ' catches an exception text shown as a message.
        Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains(" at "))
        Assert.Equal("B", Pos.Scalar("select type from Unit where UnitName = 'BO ขวด'"))
        Assert.Equal(3, CInt(Pos.Scalar("select Pointlow from item_detail where item_name = N'ชาเย็น'")))
    End Sub

    <Fact>
    Public Sub FoodStockMenu_WhenSwitchedOn_ReachesItsScreensAndComesBack()
        Start()
        Dim old As String = ShareValue.foodstock
        ' A food unit, which frmInventory lists.
        Pos.Query("pos_admin", "insert into Unit (UnitName, QuantityperUnit, smallunit, type) values ('BO กิโลกรัม', 1, 'BO กิโลกรัม', 'F')")
        ' foodstock is switched on so the stock screen's food button is enabled. It is restored in
        ' Finally.
        ShareValue.foodstock = "Y"
        Dim reached As New List(Of String)
        Try
            OnModal(Of frmInventory)(Sub(f)
                                         reached.Add("frmInventory")
                                         Ui.Click(f, "ToolStripButton3")
                                     End Sub)
            OnModal(Of frmFoodformula)(Sub(f)
                                           reached.Add("frmFoodformula")
                                           Ui.Click(f, "ToolStripButton5")
                                       End Sub)
            OnModal(Of frmItem)(Sub(f)
                                    reached.Add("frmItem")
                                    Ui.Click(f, "ToolStripButton5")
                                End Sub)
            OnModal(Of frm_Foodtock)(Sub(b)
                                         For Each n As String In {"Button7", "Button2", "Button8"}
                                             Ui.Click(b, n)
                                             Assert.True(b.Visible, n)
                                         Next
                                         Ui.Click(b, "Button1")
                                     End Sub)
            OnModal(Of stock)(Sub(s)
                                  Ui.Click(s, "Button10")
                                  Assert.True(Forms.stock.Visible)
                                  Ui.Click(Forms.stock, "Button1")
                              End Sub)
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button12")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Check()
            ' The order in which the food screens were reached.
            Assert.Equal({"frmInventory", "frmFoodformula", "frmItem"}, reached.ToArray())
            Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains(" at "))
        Finally
            ShareValue.foodstock = old
        End Try
    End Sub

    <Fact>
    Public Sub Ledger_IncomeAndExpense_NewCategoryUnitSupplier_EditVoids_DeleteMarks()
        Start()
        ' Entries, categories, units and suppliers from earlier runs are removed, because the
        ' saves below type the same BO names again.
        Pos.Query("pos_admin", "delete from Accounting where ItemName like 'BO %'; delete from AccItemCategory where CatName like 'BO %'; delete from Unit where UnitName like 'BO %'; delete from Supplier where SupName like 'BO %'")
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button1")
                   Dim f As frmAccounting = Forms.frmAccounting
                   Assert.True(f.Visible)
                   ' Neither income nor expense chosen: refused.
                   f.cbxItem.Text = "BO ค่าน้ำแข็ง"
                   ' With neither income nor expense ticked, the save is refused with the
                   ' account-type message.
                   Ui.Click(f, "ToolStripButton4")
                   ' An expense of 4 bags for 150, with a new category, unit and supplier typed
                   ' in.
                   f.CbEx.Checked = True
                   f.cbxType.Text = "BO วัตถุดิบ" : f.txtDis.Text = "BO ถุง" : f.cbxSup.Text = "BO น้ำแข็งเย็น"
                   f.txtQuanlity.Text = "4" : f.txtCost.Text = "150"
                   Ui.Click(f, "ToolStripButton4")
                   f.cbxItem.Text = "BO ขายขวด"
                   ' An income entry of 10 for 45, with no supplier.
                   f.CbRe.Checked = True
                   f.cbxType.Text = "BO รายได้อื่น" : f.txtDis.Text = "BO ถุง" : f.cbxSup.Text = ""
                   f.txtQuanlity.Text = "10" : f.txtCost.Text = "45"
                   Ui.Click(f, "ToolStripButton4")
                   ' Edit the ice: the old entry is voided (C) and a new one written.
                   Handler(f, "dgvRe_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvRe, "ItemName", "BO ค่าน้ำแข็ง")))
                   f.txtCost.Text = "200"
                   Ui.Click(f, "ToolStripButton5")
                   Handler(f, "dgvRe_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvRe, "ItemName", "BO ขายขวด")))
                   ' The sale is picked and deleted. It is asserted below as still stored with
                   ' Status 'D'.
                   Ui.Click(f, "ToolStripButton1")
                   Ui.Click(f, "ToolStripButton3")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.Contains("โปรดเลือกประเภทบัญชี", Ui.Messages)
        Assert.Contains("ปรับปรุงข้อมูลเรียบร้อยแล้ว!!", Ui.Messages)
        ' The left joins keep an entry even if its category, unit or supplier is missing. The rows
        ' come in AccID order: the old entry first, then its replacement.
        Dim dt As DataTable = Pos.Query("pos_admin", "select a.Acc_type, a.Amount, a.AvgCost, a.Status, a.New_AccID, a.AccID, c.CatName, u.UnitName, s.SupName from Accounting a left join AccItemCategory c on a.CatID = c.CatID left join Unit u on a.UnitID = u.UnitID left join Supplier s on a.SupID = s.SupID where a.ItemName = 'BO ค่าน้ำแข็ง' order by a.AccID")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("C", dt.Rows(0)("Status"))
        ' The voided entry's New_AccID points at the AccID of the entry that replaced it.
        Assert.Equal(dt.Rows(1)("AccID"), dt.Rows(0)("New_AccID"))
        Assert.Equal("P", dt.Rows(1)("Acc_type"))
        Assert.Equal(200D, CDec(dt.Rows(1)("Amount")))
        ' 200 over 4 bags.
        Assert.Equal(50D, CDec(dt.Rows(1)("AvgCost")))
        ' The edit keeps the entry's category, unit and supplier.
        For Each r As DataRow In dt.Rows
            Assert.Equal({"BO วัตถุดิบ", "BO ถุง", "BO น้ำแข็งเย็น"}, {r("CatName"), r("UnitName"), r("SupName")})
        Next
        Dim sale As DataRow = Pos.Query("pos_admin", "select Acc_type, Status, AvgCost from Accounting where ItemName = 'BO ขายขวด'").Rows(0)
        Assert.Equal({"I", "D"}, {CStr(sale(0)), CStr(sale(1))})
        ' 45 over 10 units gives an average cost of 4.5.
        Assert.Equal(4.5D, CDec(sale(2)))
    End Sub

    <Fact>
    Public Sub Ledger_EditWithQuantityCleared_RefusedAndEntryKept()
        Start()
        Pos.Query("pos_admin", "delete from Accounting where ItemName like 'BO %'; delete from AccItemCategory where CatName like 'BO %'; delete from Unit where UnitName like 'BO %'; delete from Supplier where SupName like 'BO %'")
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button1")
                   Dim f As frmAccounting = Forms.frmAccounting
                   f.cbxItem.Text = "BO ค่าแก๊ส"
                   f.CbEx.Checked = True
                   f.cbxType.Text = "BO วัตถุดิบ" : f.txtDis.Text = "BO ถัง" : f.cbxSup.Text = "BO แก๊สหุงต้ม"
                   f.txtQuanlity.Text = "2" : f.txtCost.Text = "300"
                   Ui.Click(f, "ToolStripButton4")
                   ' Edit it, clear the quantity box and save: refused before the entry is voided.
                   Handler(f, "dgvRe_CellClick", New DataGridViewCellEventArgs(0, RowOf(f.dgvRe, "ItemName", "BO ค่าแก๊ส")))
                   ' The quantity box is cleared after the entry is picked. The save must be
                   ' refused before the old entry is voided, leaving one row with its 300.
                   f.txtQuanlity.Text = ""
                   Ui.Click(f, "ToolStripButton5")
                   Ui.Click(f, "ToolStripButton3")
               End Sub)
        Assert.Contains("กรุณาระบุจำนวน!!", Ui.Messages)
        Dim dt As DataTable = Pos.Query("pos_admin", "select Status, Amount from Accounting where ItemName = 'BO ค่าแก๊ส'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.NotEqual("C", dt.Rows(0)("Status").ToString())
        Assert.Equal(300D, CDec(dt.Rows(0)("Amount")))
    End Sub

    <Fact>
    Public Sub StockScreens_FractionalCostKept_DeleteReversesTheStoredRow()
        Start()
        ' A food unit and item (frmInventory), a beverage unit and item (frmInventory1).
        Pos.Query("pos_admin", "insert into Unit (UnitName, QuantityperUnit, smallunit, type) values (N'BO กิโลกรัม', 1, N'BO กิโลกรัม', 'F'), (N'BO ขวด', 1, N'BO ขวด', 'B'); " &
                  "insert into item_detail (item_name, Item_UnitID) select N'BO กุ้งแห้ง', UnitID from Unit where UnitName = N'BO กิโลกรัม' union all select N'BO โซดา', UnitID from Unit where UnitName = N'BO ขวด'")
        ' 3 in at 10.50, then the row picked from the grid, its cost box changed and deleted.
        OnModal(Of frmInventory)(Sub(f)
                                     ' The item id and the name are both set, and the unit is
                                     ' chosen by its exact text.
                                     f.tbxItemId.Text = CStr(Pos.Scalar("select item_id from item_detail where item_name = N'BO กุ้งแห้ง'")) : f.cbxItem.Text = "BO กุ้งแห้ง"
                                     f.cbxUnit.SelectedIndex = f.cbxUnit.FindStringExact("BO กิโลกรัม")
                                     f.txtQuanlity.Text = "3" : f.txtCost.Text = "10.50"
                                     Ui.Click(f, "ToolStripButton1")
                                     ' The stored row is picked and its cost box changed to 99
                                     ' before the delete. The reversal must still use the stored
                                     ' 10.50, not 99.
                                     Handler(f, "dgvStock_CellClick1", New DataGridViewCellEventArgs(0, RowOf(f.dgvStock, "item_name", "BO กุ้งแห้ง")))
                                     f.txtCost.Text = "99"
                                     Ui.Click(f, "ToolStripButton5")
                                     f.Close()
                                 End Sub)
        OnModal(Of frmInventory1)(Sub(f)
                                      f.tbxItemId.Text = CStr(Pos.Scalar("select item_id from item_detail where item_name = N'BO โซดา'")) : f.cbxItem.Text = "BO โซดา"
                                      f.cbxUnit.SelectedIndex = f.cbxUnit.FindStringExact("BO ขวด")
                                      f.txtQuanlity.Text = "3" : f.txtCost.Text = "10.50"
                                      Ui.Click(f, "ToolStripButton1")
                                      Handler(f, "dgvStock_CellClick1", New DataGridViewCellEventArgs(0, RowOf(f.dgvStock, "item_name", "BO โซดา")))
                                      f.txtCost.Text = "99"
                                      Ui.Click(f, "ToolStripButton5")
                                      f.Close()
                                  End Sub)
        Ui.Run(Sub()
                   ' Both screens are shown modally, so the answers registered above run inside
                   ' them.
                   Forms.frmInventory.ShowDialog()
                   Forms.frmInventory1.ShowDialog()
               End Sub)
        Check()
        ' Each history: the stock in, and its exact reversal in the stored unit, average cost positive.
        For Each s As String() In {New String() {"BO กุ้งแห้ง", "BO กิโลกรัม"}, New String() {"BO โซดา", "BO ขวด"}}
            ' The rows are ordered by Amount, so the reversal (negative) comes before the stock
            ' in.
            Dim dt As DataTable = Pos.Query("pos_admin", "select a.Amount, a.Real_Qty, a.AvgCost from AdjustItem a join item_detail i on a.item_id = i.item_id join Unit u on a.UnitID = u.UnitID where i.item_name = @p0 and u.UnitName = @p1 order by a.Amount", s(0), s(1))
            ' 3 units for 10.50 average 3.50, and the fraction must be kept. The reversal has
            ' -10.50 and -3.00 with the same positive 3.50. Invariant "0.00" formatting keeps the
            ' strings independent of culture.
            Assert.Equal({"-10.50 -3.00 3.50", "10.50 3.00 3.50"}, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(x) CDec(x).ToString("0.00", Globalization.CultureInfo.InvariantCulture)))).ToArray())
        Next
        ' The Inventory table must be empty once the stock in has been reversed.
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from Inventory")))
    End Sub

    <Fact>
    Public Sub Shop_NewNameAndBranch_AreCheckedOnTheSameShop()
        Start()
        Pos.Query("pos_admin", "delete from Shop_detail where ShopName like 'BO %'")
        Try
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button18")
                       Dim f As frmShop = Forms.frmShop
                       ' (A, 1) and (B, 2), then (A, 2): a new pair although A and 2 are each stored; then (A, 1) again.
                       For Each s As String() In {New String() {"BO ร้านเอ", "สาขาหนึ่ง"}, New String() {"BO ร้านบี", "สาขาสอง"}, New String() {"BO ร้านเอ", "สาขาสอง"}, New String() {"BO ร้านเอ", "สาขาหนึ่ง"}}
                           f.txtName.Text = s(0) : f.txtBranch.Text = s(1)
                           f.txtAdd.Text = "9 ถนนริมน้ำ" : f.txtProvince.Text = "ชลบุรี"
                           f.cbxCurrent.Checked = False
                           Ui.Click(f, "ToolStripButton2")
                       Next
                       Ui.Click(f, "ToolStripButton5")
                   End Sub)
            Dim dt As DataTable = Pos.Query("pos_admin", "select ShopName, ShopBranch from Shop_detail where ShopName like 'BO %' order by ShopID")
            ' The three shops in ShopID order, which is the order they were saved.
            Assert.Equal({"BO ร้านเอ/สาขาหนึ่ง", "BO ร้านบี/สาขาสอง", "BO ร้านเอ/สาขาสอง"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("ShopName") & "/" & r("ShopBranch")))
            ' The already-exists message must appear exactly once, for the fourth save.
            Assert.Single(Ui.Messages.Where(Function(m) m.Contains("ข้อมูลนี้มีอยู่แล้วในระบบ")))
        Finally
            Pos.Query("pos_admin", "delete from Shop_detail where ShopName like 'BO %'")
        End Try
    End Sub
End Class
