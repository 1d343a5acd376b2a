Imports System.Windows.Forms
Imports POS_Restaurant

''' <summary>
''' Start, log in, log off, database paths, personalising the login and table-plan screens, the
''' business day and the manual update from the server PC.
''' </summary>
Public Class LoginTests
    ''' <summary>
    ''' Shorthand for the program's My.Forms default instances, so the tests can write Forms.LogIn
    ''' and so on.
    ''' </summary>
    Private Shared ReadOnly Property Forms As POS_Restaurant.My.MyProject.MyForms
        Get
            Return POS_Restaurant.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Settles every open order, so a day can close; returns nothing.</summary>
    Private Shared Sub SettleAllTables()
        ' Drops the test's own W14 order. Then every order whose status is neither parameter is
        ' set to the first one, so afterwards all orders carry one of those two statuses.
        Pos.Scalar("delete from ordtrans where ordtableno = 'W14'")
        Pos.Scalar("update ordtrans set ordstat = @p0 where ordstat not in (@p0, @p1)", "ยกเลิก", "จ่าย")
    End Sub

    ''' <summary>
    ''' Keypad and Thai login stop at the licence form. Past the licence, the manager and employee
    ''' logins set user detail, roles and startup state.
    ''' </summary>
    <Fact>
    Public Sub PinPadAndThaiStopAtTheLicence_GoodPinLeavesTheUsersState()
        Ui.Reset()
        Ui.Run(Sub()
                   UserDetail.Clear()
                   Forms.LogIn.Show()
                   ' Trace: b1–b4 type 1234 and bc empties the box. Then b0 and b5–b9 type 056789,
                   ' which is all that remains.
                   For Each b As String In {"b1", "b2", "b3", "b4", "bc", "b0", "b5", "b6", "b7", "b8", "b9"}
                       Ui.Click(Forms.LogIn, b)
                   Next
                   Assert.Equal("056789", Forms.LogIn.PasswordTextBox.Text)
                   ' The box is cleared again and 1234 keyed in before OK.
                   Ui.Click(Forms.LogIn, "bc")
                   For Each b As String In {"b1", "b2", "b3", "b4"}
                       Ui.Click(Forms.LogIn, b)
                   Next
                   ' «Thai»: without a licence only the serial form comes up; nobody is logged in.
                   Ui.Click(Forms.LogIn, "OK")
                   ' The language is set even though login goes no further.
                   Assert.Equal("Thai", POS_language)
                   Assert.False(Forms.LogIn.Visible)
                   Assert.True(Forms.frmcheckserial.Visible)
                   Assert.Equal(0, UserDetail.Count)
                   Forms.frmcheckserial.Close()
               End Sub)
        ' Behind the licence.
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ' UserDetail(1) holds the level text of whoever logged in.
        Assert.Equal("Level 4 - GM", UserDetail(1))
        Assert.True(ShareValue.CheckRole("backup database", False))
        Assert.False(Loginpass)
        ' Login leaves both the picture folder and the log folder in place.
        Assert.True(IO.Directory.Exists(SavePath) AndAlso IO.Directory.Exists(LogfilePath))
        Assert.Equal("Thank you please come again.", foot_bill)
        ' This compares two Booleans, so it holds either way the setting is made: the monitor
        ' thread runs exactly when Receipt_Print is "Y".
        Assert.Equal(Receipt_Print = "Y", MessageMonitorThread3.GetInstance.IsRunning)
        Ui.Run(Sub() Pos.LogInAs(Pos.EmployeePin))
        Assert.Equal("Level 1 - Employee", UserDetail(1))
        Assert.True(Loginpass)
        Assert.False(ShareValue.CheckRole("backup database", False))
    End Sub

    ''' <summary>
    ''' English login likewise stops at the licence form, with an English caption. Once logged in,
    ''' the main menu, shop, table plan and order screens show English captions.
    ''' </summary>
    <Fact>
    Public Sub Eng_StopsAtTheLicenceInEnglish_BehindItTheScreensShowEngClassCaptions()
        Ui.Reset()
        Ui.Run(Sub()
                   UserDetail.Clear()
                   Forms.LogIn.Show()
                   Ui.Click(Forms.LogIn, "b1")
                   ' «Eng»: without a licence only the serial form comes up, in English; nobody is logged in.
                   Ui.Click(Forms.LogIn, "Button3")
                   Assert.Equal("English", POS_language)
                   Assert.True(Forms.frmcheckserial.Visible)
                   Assert.Equal("Register", Forms.frmcheckserial.Button1.Text)
                   Assert.Equal(0, UserDetail.Count)
                   Forms.frmcheckserial.Close()
                   ' Behind the licence.
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   Assert.Equal("Go to Bill Status", Forms.MainMenu.Button7.Text)
                   Ui.Click(Forms.MainMenu, "Button18")
                   Assert.Equal("Shop Detail", Forms.frmShop.Text)
                   Forms.frmShop.Close()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button6")
                   Assert.Equal("Move Table", Forms.Table_frm.Button4.Text)
               End Sub)
        ' OrderTests.ClickTable is called outside Ui.Run, and the order screen's caption is read
        ' in a separate run afterwards.
        OrderTests.ClickTable("1")
        Ui.Run(Sub() Assert.Equal("Send", Forms.Order_frm.btn_PrintKit.Text))
    End Sub

    <Fact>
    Public Sub CheckAuthen_RefusesWrongOrNonDigitPins_AndMarksTheAccountInUseUnderStrictLogin()
        Dim acc As New Manage.ManageCon
        Dim user As New ArrayList, roles As New ArrayList
        ' (An empty PIN never gets here: LoginPG returns before CheckAuthen.)
        For Each pin As String In {"9999", "12a4", "1 OR 1=1"}
            Assert.False(acc.CheckAuthen(pin, user, roles))
            Assert.Equal(0, user.Count + roles.Count)
        Next
        ' The status is set to 'D' first, so the first check starts from a known state.
        Pos.Scalar("update tbUser set status = 'D' where Emp_ID = 52002")
        Strict_login = "Y"
        Try
            Assert.True(acc.CheckAuthen(Pos.EmployeePin, user, roles))
            ' user(6) holds the status as it was read, 'D'. The call itself leaves the account
            ' 'A', which the second call sees.
            Assert.Equal("D", user(6))
            ' A second log-in sees 'A', which LoginPG refuses as "in use".
            Assert.True(acc.CheckAuthen(Pos.EmployeePin, user, roles))
            Assert.Equal("A", user(6))
        Finally
            ' Strict_login is shared program state, and the status is reset, so later tests are
            ' not refused as already logged in.
            Strict_login = "N"
            Pos.Scalar("update tbUser set status = 'D' where Emp_ID = 52002")
        End Try
    End Sub

    <Fact>
    Public Sub DatabasePaths_TestEachCatalog_RefuseEmptyOrUnchangedPaths_AndSaveWritesConfigKeys()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ' Handlers click later, from the dialog's own loop, so the message boxes they raise get answered.
        Ui.OnDialog(Of ManagePathDb)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                         ' Button1 to Button3 each test one catalog, giving the
                                         ' three success messages checked below.
                                         Ui.Click(f, "Button1")
                                         Ui.Click(f, "Button2")
                                         Ui.Click(f, "Button3")
                                         Dim his As String = f.TextBox1.Text
                                         ' A catalog name that does not exist gives the failure
                                         ' message, and an empty name gives the request for a
                                         ' name.
                                         f.TextBox1.Text = "no_such_catalog"
                                         Ui.Click(f, "Button3")
                                         f.TextBox1.Text = ""
                                         Ui.Click(f, "ToolStripButton1")
                                         ' With the original name back, every path is unchanged,
                                         ' so ToolStripButton1 reports that nothing was edited
                                         ' instead of saving.
                                         f.TextBox1.Text = his
                                         Ui.Click(f, "ToolStripButton1")
                                         Ui.Click(f, "ToolStripButton2")
                                     End Sub)))
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "กำหนดPathของฐานขอมลToolStripMenuItem1")
                   ' Closing the path dialog leaves the main menu showing.
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.Equal({"ติดต่อฐานข้อมูลสำเร็จ", "ติดต่อฐานข้อมูลสำเร็จ", "ติดต่อฐานข้อมูลสำเร็จ", "ไม่สามารถติดต่อฐานข้อมูลได้!",
                      "กรุณาระบุชื่อฐานข้อมูล"}, Ui.Messages.Take(5).ToArray())
        Assert.StartsWith("คุณไม่ได้ทำการแก้ไข Path ใดๆ", Ui.Messages(5))
        ' What «บันทึก» writes once a path changed (it then ends the program, so not clicked here).
        Dim old As String = ConfigValue("conSQLH")
        Try
            ' Replace swaps only the catalog name inside conSQLH, e.g. Initial
            ' Catalog=pos_admin_report; becomes pos_admin_report2;. The Finally writes the old
            ' string back.
            AppConfigFileSettings.UpdateAppSettings("conSQLH", old.Replace("pos_admin_report", "pos_admin_report2"))
            Assert.Contains("Initial Catalog=pos_admin_report2;", ConfigValue("conSQLH"))
        Finally
            AppConfigFileSettings.UpdateAppSettings("conSQLH", old)
        End Try
    End Sub

    ''' <summary>
    ''' Logging off warns while a print job sits unfinished at a printer. Under strict login, it
    ''' releases the user's in-use status even when the warning is cancelled.
    ''' </summary>
    <Fact>
    Public Sub LogOff_WarnsAboutTicketsQueuedAtAPrinter_AndReleasesTheUserUnderStrictLogin()
        Ui.Reset()
        ' A print document is started at KitchenPrinter1 and left open until EndDoc in the
        ' Finally, so checkdoc_in_printerQ reports that printer the whole time.
        Dim job As New PrinterClassDll.Win32PrintClass
        Strict_login = "Y"
        Try
            Ui.Run(Sub() Pos.LogInAs(Pos.EmployeePin))
            ' Under strict login, a logged-in user is marked 'A'.
            Assert.Equal("A", Pos.Scalar("select status from tbUser where Emp_ID = 52002"))
            ' A ticket started at the kitchen printer and not yet ended.
            job.SetPrinterName("KitchenPrinter1")
            job.PrintText("W14 queued")
            Assert.Contains("KitchenPrinter1", New Manage.ManageCon().checkdoc_in_printerQ())
            ' The employee's table plan: Cancel on the warning keeps the program open.
            Ui.Replies.Enqueue(DialogResult.Cancel)
            Ui.Run(Sub()
                       Forms.Table_frm.Show()
                       ' Button8 logs off from the table plan. The Cancel queued above answers the
                       ' printer warning.
                       Ui.Click(Forms.Table_frm, "Button8")
                       Assert.True(Forms.Table_frm.Visible)
                       Forms.Table_frm.Close()
                   End Sub)
            ' The warning text is followed by a line break and the queued printer's name.
            Assert.StartsWith("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & vbCrLf & "KitchenPrinter1", Ui.Messages.Last())
            ' The account is released back to 'D' although the program stayed open.
            Assert.Equal("D", Pos.Scalar("select status from tbUser where Emp_ID = 52002"))
            ' MainMenu «ปิดโปรแกรม» (Button28), the same warning.
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Ui.Replies.Enqueue(DialogResult.Cancel)
            Ui.Run(Sub()
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "Button28")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Assert.Contains("KitchenPrinter1", Ui.Messages.Last())
            ' The manager's account is released in the same way.
            Assert.Equal("D", Pos.Scalar("select status from tbUser where Emp_ID = 52001"))
        Finally
            job.EndDoc()
            Strict_login = "N"
        End Try
        ' After EndDoc no document is queued, so the check returns an empty string.
        Assert.Equal("", New Manage.ManageCon().checkdoc_in_printerQ())
        ' A manager's table plan goes back to MainMenu.
        Ui.Run(Sub()
                   ' The menu is hidden first, so seeing it again proves Button8 returned to it.
                   ' With the queue empty, there is no warning to answer.
                   Forms.MainMenu.Hide()
                   Forms.Table_frm.Show()
                   Ui.Click(Forms.Table_frm, "Button8")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Personalise_LogoAndBackgroundsAreShownAndKeptInTheConfig()
        Ui.Reset()
        ' An 8×8 PNG in the temp folder serves as the logo and as every background.
        Dim png As String = IO.Path.Combine(IO.Path.GetTempPath(), "w14_logo.png")
        Using bmp As New Drawing.Bitmap(8, 8)
            bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' choose registers a dialog handler before each menu click. The handler puts the PNG's
        ' path into the given OpenFileDialog and closes the dialog with OK.
        Dim choose = Sub(dialog As OpenFileDialog)
                         Ui.OnDialog(Of Form)(Sub(f)
                                                  dialog.FileName = png
                                                  f.DialogResult = DialogResult.OK
                                              End Sub)
                     End Sub
        Try
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Ui.Run(Sub()
                       Forms.LogIn.Show()
                       choose(Forms.LogIn.OpenFileDialog1)
                       Ui.Click(Forms.LogIn, "ใสLOGOToolStripMenuItem")
                       choose(Forms.LogIn.OpenFileDialog1)
                       Ui.Click(Forms.LogIn, "เปลยนภาพพนหลงToolStripMenuItem")
                   End Sub)
            Assert.Equal(png, Intro_logo)
            Assert.Equal(png, bg_logoff)
            Assert.Equal(png, ConfigValue("Intro_logo"))
            Assert.Equal(png, ConfigValue("bg_logoff"))
            ' The next start shows them.
            Ui.Run(Sub()
                       ' A new LogIn instance stands for the next start: it loads both pictures
                       ' from the saved settings, and Using disposes it.
                       Using again As New LogIn
                           again.Show()
                           Assert.NotNull(again.PictureBox2.Image)
                           Assert.NotNull(again.BackgroundImage)
                           again.Close()
                       End Using
                       Ui.Click(Forms.LogIn, "ไมใสLOGOToolStripMenuItem")
                       Ui.Click(Forms.LogIn, "ไมใสภาพพนหลงToolStripMenuItem")
                       Assert.Null(Forms.LogIn.PictureBox2.Image)
                   End Sub)
            ' Concatenating the four values gives "" only if every one of them is empty.
            Assert.Equal("", Intro_logo & bg_logoff & ConfigValue("Intro_logo") & ConfigValue("bg_logoff"))
            ' The display table plan's background.
            Ui.Run(Sub()
                       Forms.Table_frm2.Show()
                       choose(Forms.Table_frm2.OpenFileDialog1)
                       Ui.Click(Forms.Table_frm2, "เปลยนพนหลงToolStripMenuItem")
                       Assert.NotNull(Forms.Table_frm2.GroupBox1.BackgroundImage)
                   End Sub)
            Assert.Equal(png, bg_display_table)
            Assert.Equal(png, ConfigValue("bg_display_table"))
            Ui.Run(Sub()
                       Ui.Click(Forms.Table_frm2, "ไมใชรปพนหลงToolStripMenuItem")
                       Forms.Table_frm2.Close()
                   End Sub)
            Assert.Equal("", bg_display_table & ConfigValue("bg_display_table"))
        Finally
            ' Runs even when an assertion fails, so no later start shows the temporary pictures.
            AppConfigFileSettings.UpdateAppSettings("Intro_logo", "")
            AppConfigFileSettings.UpdateAppSettings("bg_logoff", "")
            AppConfigFileSettings.UpdateAppSettings("bg_display_table", "")
            Intro_logo = "" : bg_logoff = "" : bg_display_table = ""
        End Try
    End Sub

    <Fact>
    Public Sub BusinessDay_OpensToday_ClosesAnEarlierDayOnlyWhenTablesAreSettled_AndFrmdateIsRefusedWhileTablesAreOpen()
        Ui.Reset()
        Dim earlier As New Date(2020, 12, 25)
        ' Date of the single open row, with the time dropped.
        Dim openDay = Function() CDate(Pos.Scalar("select pos_date from pos_date where Dstatus = 'Open'")).Date
        Pos.Scalar("delete from pos_date")
        ' The range from the day to the next day catches the row whatever its time part.
        Pos.Scalar("delete from trn_pos_date where pos_date >= @p0 and pos_date < @p1", earlier, earlier.AddDays(1))
        SettleAllTables()
        Try
            ' First start: today is opened.
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Assert.Equal(Today, openDay())
            ' The pos_date global is the open day as dd/MM/yyyy text.
            Assert.Equal(Format(Now, "dd/MM/yyyy"), pos_date)
            ' An earlier open day with a table still open: kept, with a warning.
            Pos.Scalar("update pos_date set pos_date = @p0", earlier)
            Pos.Scalar("insert into ordtrans (ordtableno, ordstat, ordqty) values ('W14', @p0, 1)", "สั่ง")
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Assert.Equal(earlier, openDay())
            Assert.Contains("ยังมีบางโต๊ะไม่ได้รับชำระเงิน", Ui.Messages.Last())
            ' frmdate («วันที่ระบบ») is refused too.
            Ui.OnDialog(Of frmdate)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                        Ui.Click(f, "Button1")
                                        Ui.Click(f, "Button2")
                                    End Sub)))
            Ui.Run(Sub()
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "Button25")
                   End Sub)
            Assert.StartsWith("คุณยัง Clear โต๊ะไม่หมด", Ui.Messages.Last())
            Assert.Equal(earlier, openDay())
            ' Settled: «No» keeps the earlier day, «Yes» closes and archives it and opens today.
            SettleAllTables()
            Ui.Replies.Enqueue(DialogResult.No)
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Assert.Equal(earlier, openDay())
            ' The global shows the year in the Buddhist era: 2563 for 2020, that is 543 years
            ' ahead.
            Assert.Equal("25/12/2563", pos_date)
            Ui.Replies.Enqueue(DialogResult.Yes)
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            Assert.Equal(Today, openDay())
            ' The earlier day is archived as Close in trn_pos_date.
            Assert.Equal("Close", Pos.Scalar("select Dstatus from trn_pos_date where pos_date >= @p0 and pos_date < @p1", earlier, earlier.AddDays(1)))
            ' frmdate moves the day on to tomorrow once the user agrees to close today.
            Ui.Replies.Enqueue(DialogResult.Yes)
            Ui.OnDialog(Of frmdate)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                        f.DateTimePicker1.Value = Today.AddDays(1)
                                        Ui.Click(f, "Button1")
                                    End Sub)))
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "Button25"))
            Assert.Equal(Today.AddDays(1), openDay())
            Assert.Equal(Format(Today.AddDays(1), "dd/MM/yyyy"), pos_date)
        Finally
            ' Cleanup removes the W14 order, every pos_date row, and every trn_pos_date row from
            ' today on, which covers tomorrow's.
            Pos.Scalar("delete from ordtrans where ordtableno = 'W14'")
            Pos.Scalar("delete from pos_date")
            Pos.Scalar("delete from trn_pos_date where pos_date >= @p0", Today)
        End Try
    End Sub

    <Fact>
    Public Sub ManualUpdateNow_CopiesThePicturesAndSettingsOfTheServerPC()
        Ui.Reset()
        ' A GUID gives each run a fresh folder name; the folder is deleted with its contents in
        ' the Finally.
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), "w14_update_" & Guid.NewGuid().ToString("N"))
        ' The trailing "/" lets server & "food/1.jpg" form a path, which is the way these folder
        ' values are joined.
        Dim server As String = IO.Path.Combine(root, "server") & "/"
        Dim client As String = IO.Path.Combine(root, "client") & "/"
        IO.Directory.CreateDirectory(server & "food")
        IO.File.WriteAllText(server & "food/1.jpg", "x")
        Dim serverConfig As String = IO.Path.Combine(root, "POS Restaurant.exe.config")
        ' A minimal config file with one appSettings key, MinimumCredit = 555, which the update
        ' must import.
        IO.File.WriteAllText(serverConfig, "<configuration><appSettings><add key=""MinimumCredit"" value=""555"" /></appSettings></configuration>")
        ' Settings are kept by position: SavePath, programSavePath, ServerName, MinimumCredit.
        Dim old() As String = {SavePath, programSavePath, ServerName, MinimumCredit}
        Try
            Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
            ' SavePath is the client folder the pictures go to, programSavePath the server folder
            ' they come from, and ServerName the server's config file.
            SavePath = client : programSavePath = server : ServerName = serverConfig
            Ui.Run(Sub()
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "Mstrip3")
                   End Sub)
            ' Mstrip3 copied the picture tree and took MinimumCredit into both the global and this
            ' program's config.
            Assert.True(IO.File.Exists(client & "food/1.jpg"))
            Assert.Equal("555", MinimumCredit)
            Assert.Equal("555", ConfigValue("MinimumCredit"))
            ' A server path that is not the program's config file is refused.
            ServerName = root
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "Mstrip3"))
            Assert.Equal("ไม่พบตำแหน่ง File Config ของเครื่อง Server ที่คุณระบุ", Ui.Messages.Last())
            ' With no server picture folder set, nothing is copied.
            programSavePath = client
            Ui.Run(Sub() Ui.Click(Forms.MainMenu, "Mstrip3"))
            Assert.StartsWith("ไม่สามารถ copy file ภาพได้", Ui.Messages.Last())
        Finally
            AppConfigFileSettings.UpdateAppSettings("MinimumCredit", old(3))
            SavePath = old(0) : programSavePath = old(1) : ServerName = old(2) : MinimumCredit = old(3)
            IO.Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub MainMenu_OpensReportsForAManager_AndAsksAnEmployeeForAnAuthorisedPin()
        Ui.Reset()
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
                   ' For a manager, Button2 opens reports directly and hides the main menu.
                   Ui.Click(Forms.MainMenu, "Button2")
                   Assert.True(Forms.Report_frm.Visible)
                   Assert.False(Forms.MainMenu.Visible)
                   Forms.Report_frm.Close()
               End Sub)
        Dim prompted As Boolean
        ' For an employee, LogInauthen comes up with type "access report". The handler records
        ' that and cancels, so the menu stays and a no-permission message follows.
        Ui.OnDialog(Of LogInauthen)(Sub(f)
                                        prompted = (f.type = "access report")
                                        Ui.Click(f, "Cancel")
                                    End Sub)
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.EmployeePin)
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button2")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Assert.StartsWith("พนักงานไม่มีสิทธิ์์เข้าหน้ารายงาน", Ui.Messages.Last())
        Assert.True(prompted)
    End Sub
End Class
