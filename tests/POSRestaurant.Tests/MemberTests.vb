Imports System.Windows.Forms
Imports POS_Restaurant

' Kitchen display, print-server and late-ticket switches, members, privileges and titles,
' table bookings and delivery.
Public Class MemberTests
    ' The default form instances of the UI thread (each thread has its own).
    Private ReadOnly Property Forms As POS_Restaurant.My.MyProject.MyForms
        Get
            ' My.Forms keeps one set of default instances per thread, so read this property only
            ' inside delegates that run on the UI thread (Ui.Run, OnDialog and OnModal work). Read
            ' from the test thread, it would give a different, empty set of forms.
            Return POS_Restaurant.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The kitchen tiles are the buttons placed directly in GroupBox1. They come back in
    ''' control-collection order, which the tests treat as display order, so index 0 is the top of
    ''' the current sort.
    ''' </summary>
    Private Function Tiles(ByVal k As Kitchen) As List(Of Button)
        Return k.GroupBox1.Controls.OfType(Of Button)().ToList()
    End Function

    ''' <summary>Types on the Member_cal keypad key by key (keys found by caption), then Enter.</summary>
    Private Sub TypeOnPad(ByVal pad As Member_cal, ByVal text As String)
        ' Keys are gathered from the pad and from every nested container at any depth, not only
        ' from the pad's own Controls.
        Dim keys As New List(Of Button)
        ' The lambda calls itself through the variable it is being assigned to. This works because
        ' the variable is declared before the lambda body runs.
        Dim collect As Action(Of Control) = Sub(c)
                                                keys.AddRange(c.Controls.OfType(Of Button)())
                                                For Each child As Control In c.Controls
                                                    collect(child)
                                                Next
                                            End Sub
        collect(pad)
        ' Each character must match a key caption exactly. First throws if no key has that
        ' caption; if two keys share a caption, the earlier one in collection order is pressed.
        For Each ch As Char In text
            keys.First(Function(b) b.Text = CStr(ch)).PerformClick()
        Next
        Ui.Click(pad, "Button43")
    End Sub

    ''' <summary>
    ''' Runs work on the UI thread with Application.Exit stopped at its first step: every open form
    ''' refuses a close for ApplicationExitCall, so the test process lives on. Returns how many
    ''' times the program asked to exit.
    ''' </summary>
    Private Function RunUpToExit(ByVal work As Action) As Integer
        ' The count lives in a local variable that the handler lambda captures, so increments made
        ' during work are visible after Ui.Run returns.
        Dim asked As Integer = 0
        Dim guard As FormClosingEventHandler = Sub(o, e)
                                                   ' Only closes caused by Application.Exit are
                                                   ' refused. Closes from the code under test, such as
                                                   ' a form's own Close, still go through.
                                                   If e.CloseReason = CloseReason.ApplicationExitCall Then
                                                       e.Cancel = True
                                                       asked += 1
                                                   End If
                                               End Sub
        Ui.Run(Sub()
                   ' The open forms are copied once, before work runs. The same list is used to
                   ' remove the handlers, and forms opened during work get no guard.
                   Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                   For Each fm As Form In forms
                       AddHandler fm.FormClosing, guard
                   Next
                   ' Finally removes the guard even when work throws, so later tests can still
                   ' close these forms normally.
                   Try
                       work()
                   Finally
                       For Each fm As Form In forms
                           RemoveHandler fm.FormClosing, guard
                       Next
                   End Try
               End Sub)
        Return asked
    End Function

    ''' <summary>
    ''' Exceptions raised by queued modal work are collected here, because they occur on the
    ''' dialog's message loop and cannot reach the test directly. CheckModal rethrows them.
    ''' </summary>
    Private ReadOnly failures As New List(Of Exception)
    ''' <summary>
    ''' Each form type has its own queue of work, served first in, first out. For example, two
    ''' OnModal(Of frmBooking) calls handle the first and second frmBooking ShowDialog in the order
    ''' they were queued.
    ''' </summary>
    Private ReadOnly modalWork As New Dictionary(Of Type, Queue(Of Action(Of Form)))
    ''' <summary>
    ''' Holds the form instances whose queued work is running at this moment. Proxy checks it so
    ''' that a show of a busy instance does not take the next queued action.
    ''' </summary>
    Private ReadOnly working As New HashSet(Of Form)

    ''' <summary>
    ''' Like Ui.OnDialog, but works on the modal form from its own message loop, so the message
    ''' boxes it opens are answered too; a form already being worked on waits for its next
    ''' ShowDialog. A failure closes the form and is rethrown by CheckModal.
    ''' </summary>
    Private Sub OnModal(Of T As Form)(ByVal work As Action(Of T))
        ' The queue for a type is created on first use.
        If Not modalWork.ContainsKey(GetType(T)) Then modalWork(GetType(T)) = New Queue(Of Action(Of Form))
        ' The typed action is wrapped as Action(Of Form) so one dictionary can hold every type.
        ' The cast succeeds because this queue is dequeued only for forms handed in by OnDialog(Of
        ' T).
        modalWork(GetType(T)).Enqueue(Sub(fm) work(CType(fm, T)))
        ' Each OnModal call registers one Proxy, so each queued action is matched with exactly one
        ' ShowDialog.
        Proxy(Of T)()
    End Sub

    Private Sub Proxy(Of T As Form)()
        Ui.OnDialog(Of T)(Sub(fm)
                              ' While this instance is still being worked on, the show is skipped.
                              ' A fresh Proxy is registered and the queued work stays in place for
                              ' the instance's next ShowDialog.
                              If working.Contains(fm) Then
                                  Proxy(Of T)()
                                  Return
                              End If
                              ' Work is dequeued here, at show time, not in OnModal. That pairs it
                              ' with the form actually shown, even when several OnModal calls for
                              ' the type were queued ahead.
                              Dim w As Action(Of Form) = modalWork(GetType(T)).Dequeue()
                              working.Add(fm)
                              ' BeginInvoke posts the work to the form's own message queue. The
                              ' work therefore runs once the modal loop is pumping, and any
                              ' message box it opens is answered by Ui's handlers rather than
                              ' blocking.
                              fm.BeginInvoke(New Action(Sub()
                                                            Try
                                                                w(fm)
                                                            Catch ex As Exception
                                                                ' The failure is recorded and the form closed so
                                                                ' that ShowDialog returns. Otherwise the modal loop
                                                                ' would keep the UI thread, and the test, waiting.
                                                                failures.Add(ex)
                                                                fm.Close()
                                                            Finally
                                                                ' The mark is removed in every case, so a later
                                                                ' ShowDialog of the same instance can take the next
                                                                ' queued work.
                                                                working.Remove(fm)
                                                            End Try
                                                        End Sub))
                          End Sub)
    End Sub

    ''' <summary>
    ''' Call this after the Ui.Run that drove the dialogs. Only the first failure is rethrown, and
    ''' the list is cleared first so the next check starts empty.
    ''' </summary>
    Private Sub CheckModal()
        If failures.Count > 0 Then
            Dim ex As Exception = failures(0)
            failures.Clear()
            ' The new message is the original's ToString, which keeps the stack trace from the UI
            ' thread in the test output.
            Throw New Exception(ex.ToString(), ex)
        End If
    End Sub

    <Fact>
    Public Sub Kitchen_TilesServeSortClearAndBack()
        Ui.Reset()
        Pos.Query("pos_admin", "update tblsetting set s_value = '5' where function_name = 'kit_refresh'")
        ' The kitchen display on; its kitstat rows are written with the tickets for the print server.
        ShareValue.Show_Kitchen = "Y" : ShareValue.ActivePrintserver = "Y"
        ' The order and kitchen screens are opened with the manager signed in.
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ' Table 3 orders Pad Thai and has its bill checked; then tables 2 and 1 order.
        OrderTests.OrderSent("3", "ผัดไทยx1")
        Ui.Run(Sub()
                   Ui.Click(Forms.Order_frm, "Button7")
                   Ui.Click(Forms.Order_Bill, "bt_Bill")
               End Sub)
        Threading.Thread.Sleep(1000) ' the kitchen's times are whole seconds
        OrderTests.OrderSent("2", "ข้าวผัดกุ้งx2")
        OrderTests.OrderSent("1", "ต้มยำกุ้งx1")
        ' Polls for at most 50 × 100 ms = 5 s until the three tickets have their kitstat rows.
        ' After that time it goes on anyway, and the later counts fail instead.
        For i As Integer = 1 To 50
            If CInt(Pos.Scalar("select count(*) from kitstat")) = 3 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' A dish is looked up by name. This works because each dish is ordered once here, so the
        ' scalar is that dish's ordid.
        Dim id As Func(Of String, Integer) = Function(food) CInt(Pos.Scalar("select ordid from ordtrans where ordfname = @p0", food))
        Dim rice As Integer = id("ข้าวผัดกุ้ง"), soup As Integer = id("ต้มยำกุ้ง"), billed As Integer = id("ผัดไทย")
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   ' Button9 opens Kitchen and hides MainMenu, as the next two asserts show.
                   Ui.Click(Forms.MainMenu, "Button9")
                   Dim k As Kitchen = Forms.Kitchen
                   Assert.True(k.Visible)
                   Assert.False(Forms.MainMenu.Visible)
                   Assert.Equal(5000, k.Timer1.Interval)
                   Assert.Equal(3, Tiles(k).Count)
                   ' Label3 shows the number of tiles, three at this point.
                   Assert.Equal("3", k.Label3.Text)
                   ' «ชื่ออาหาร» sorts by name, «เวลา» oldest first, «โต๊ะ» by table, «ลำดับการสั่ง» by order.
                   Ui.Click(k, "Button5")
                   ' By name the shrimp fried rice sorts first. By time the billed dish comes
                   ' first, because the one-second sleep makes it the oldest. By table, table 1's
                   ' soup comes first. By order, the lowest ordid comes first.
                   Assert.Contains("ข้าวผัดกุ้ง", Tiles(k)(0).Text)
                   Ui.Click(k, "Button6")
                   Assert.Contains("ผัดไทย", Tiles(k)(0).Text)
                   Ui.Click(k, "Button4")
                   Assert.Contains("ต้มยำกุ้ง", Tiles(k)(0).Text)
                   Ui.Click(k, "ordid_btn")
                   Assert.Contains("ผัดไทย", Tiles(k)(0).Text)
                   ' A tap serves the dish: 'ครัว' → 'ส่ง', or a memo once the bill is out.
                   Tiles(k).First(Function(b) b.Text.Contains("ข้าวผัดกุ้ง")).PerformClick()
                   Tiles(k).First(Function(b) b.Text.Contains("ผัดไทย")).PerformClick()
                   ' The two tapped dishes drop off the display, leaving only the soup's tile.
                   Assert.Equal(1, Tiles(k).Count)
               End Sub)
        ' The served dish moves to the sent status. The dish that was billed before it left the
        ' kitchen keeps its bill status and gets the memo instead.
        Assert.Equal("ส่ง", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", rice))
        Assert.Equal("บิล", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", billed))
        Assert.Equal("ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)", Pos.Scalar("select memo1 from ordtrans where ordid = @p0", billed))
        ' Serving removes the kitstat rows of both tapped dishes.
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from kitstat")))
        ' «Clear หน้าจอ»: cancelled first, then confirmed; ordtrans stays as it is.
        Ui.Replies.Enqueue(DialogResult.Cancel)
        Ui.Run(Sub() Ui.Click(Forms.Kitchen, "Button3"))
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from kitstat")))
        Ui.Run(Sub()
                   ' No reply is queued for this press. The asserts that follow show that Ui's
                   ' default answer goes ahead with the clear.
                   Ui.Click(Forms.Kitchen, "Button3")
                   Assert.Empty(Tiles(Forms.Kitchen))
                   ' Button7 leaves the kitchen and shows MainMenu again.
                   Ui.Click(Forms.Kitchen, "Button7")
                   Assert.True(Forms.MainMenu.Visible)
                   Forms.MainMenu.Hide()
               End Sub)
        ' Clearing empties kitstat, while the soup's ordtrans row keeps its kitchen status.
        Assert.Equal(0, CInt(Pos.Scalar("select count(*) from kitstat")))
        Assert.Equal("ครัว", Pos.Scalar("select ordstat from ordtrans where ordid = @p0", soup))
        Pos.Query("pos_admin", "update tblsetting set s_value = '8' where function_name = 'kit_refresh'")
    End Sub

    <Fact>
    Public Sub PrintServerSwitch_WarnsOfQueuedTickets_WritesKey_Exits()
        Ui.Reset()
        ' The switch writes its key into the application's configuration file, so the file's text
        ' is saved here and written back in Finally.
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim saved As String = IO.File.ReadAllText(config)
        ' This PC owns KitchenPrinter1, and a ticket on it is still in the spooler.
        Pos.Query("pos_admin", "update printmast set pcname = @p0 where printername = 'KitchenPrinter1'", Net.Dns.GetHostName())
        ' PrintText without a later EndDoc leaves a document on KitchenPrinter1. The switch's
        ' check then finds a queued ticket.
        Dim spooler As New PrinterClassDll.Win32PrintClass
        spooler.SetPrinterName("KitchenPrinter1")
        spooler.PrintText("queued")
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.MainMenu.Show()
                   End Sub)
            ' «เปิด»: the warning names the printer; Cancel leaves everything as it was.
            Ui.Replies.Enqueue(DialogResult.Cancel)
            ' Mtool32 is «เปิด». With the warning cancelled, no exit is requested and the key
            ' stays "N".
            Assert.Equal(0, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "Mtool32")))
            ' The first message is the warning, and it names the printer on its own line.
            Assert.Contains("ที่เครื่องพิมพ์ " & vbCrLf & "KitchenPrinter1", Ui.Messages(0))
            Assert.Equal("N", ConfigValue("ActivePrintserver"))
            ' OK, then a wrong password.
            Ui.OnDialog(Of Member_cal)(Sub(m) TypeOnPad(m, "POS008"))
            Assert.Equal(0, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "Mtool32")))
            Assert.Equal("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล", Ui.Messages.Last())
            Assert.Equal("N", ConfigValue("ActivePrintserver"))
            ' POS007: the key is written and the program ends.
            Ui.OnDialog(Of Member_cal)(Sub(m) TypeOnPad(m, "POS007"))
            ' The right code writes "Y" and asks once for the program to close, which RunUpToExit
            ' counts and refuses.
            Assert.Equal(1, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "Mtool32")))
            Assert.StartsWith("โปรแกรมกำลังจะปิดการทำงาน!!", Ui.Messages.Last())
            Assert.Equal("Y", ConfigValue("ActivePrintserver"))
            ' «ปิด» with the spooler empty: no warning, straight to the password, here a site's own
            ' code from the Admin_password setting.
            spooler.EndDoc()
            Ui.Messages.Clear()
            ' The pad is shown to accept whatever code the Admin_password setting holds, not only
            ' one built-in value.
            ShareValue.Admin_password = "POS009"
            Ui.OnDialog(Of Member_cal)(Sub(m) TypeOnPad(m, "POS009"))
            Assert.Equal(1, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "Mtool31")))
            ' Only one message appears, the closing notice; there is no spooler warning before it.
            Assert.Single(Ui.Messages)
            Assert.Equal("N", ConfigValue("ActivePrintserver"))
            ' The literal switch stays as the program sets it.
            Assert.Equal("N", ShareValue.ActivePrintserver)
        Finally
            ' The setting is put back to the value the other tests type on the pad.
            ShareValue.Admin_password = "POS007"
            spooler.EndDoc()
            IO.File.WriteAllText(config, saved)
            ' KitchenPrinter1 is handed back to the PC name it is given outside this test.
            Pos.Query("pos_admin", "update printmast set pcname = 'POS-PC' where printername = 'KitchenPrinter1'")
            Ui.Run(Sub() Forms.MainMenu.Hide())
        End Try
    End Sub

    <Fact>
    Public Sub LateTicketWatchdog_SwitchedOn_LogsAndRemovesOldTickets()
        Ui.Reset()
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim saved As String = IO.File.ReadAllText(config)
        ' Both print-server tables are emptied so the counts and lot numbers below depend only on
        ' the rows added here.
        Pos.Query("PrintServer", "delete from PrintList; delete from PrintList_lot")
        ' One lot row is added for table W1 with two documents. The monitor is expected to remove
        ' it with its overdue tickets.
        Pos.Query("PrintServer", "insert into PrintList_lot (tablename, lot, pc_name, number_of_doc, order_date, date_check) values ('W1', 1, 'POS', 2, getdate(), '20240305')")
        ' lot_set is assigned by the database, so the highest value is read back as the lot just
        ' inserted.
        Dim lot As Integer = CInt(Pos.Query("PrintServer", "select max(lot_set) from PrintList_lot").Rows(0)(0))
        ' Two tickets of one lot 20 minutes old, a held one as old, and one 5 minutes old.
        Dim add As String = "insert into PrintList (ordid, ordfnamesp, ordqty, ordbillto, ordbillto_lotid, ordcdate, printername, lot_set, POS_name, date_check, reason_var, Holdorder) " &
                            "values (@p0, @p1, 1, 'W1', @p2, dateadd(minute, -@p3, getdate()), 'KitchenPrinter1', @p4, 'POS', '20240305', '', @p5)"
        ' The parameters are, in order: ordid, item, bill-to lot id, minutes in the past, lot_set
        ' and Holdorder. Rows 1 and 2 are 20 minutes old on lot id 2; row 3 is held; row 4 is only
        ' 5 minutes old.
        Pos.Query("PrintServer", add, 1, "ข้าวผัดกุ้ง", 2, 20, lot, "N")
        Pos.Query("PrintServer", add, 2, "ชาเย็น", 2, 20, lot, "N")
        Pos.Query("PrintServer", add, 3, "ผัดไทย", 0, 20, lot + 1, "Y")
        Pos.Query("PrintServer", add, 4, "ต้มยำกุ้ง", 0, 5, lot + 2, "N")
        Dim logDir As String = ShareValue.LogfilePath
        IO.Directory.CreateDirectory(logDir)
        For Each old As String In IO.Directory.GetFiles(logDir, "NotPrintKit_*")
            IO.File.Delete(old)
        Next
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.MainMenu.Show()
                   End Sub)
            ' «เปิด» with the admin password writes Check_Kit_Delay and ends the program.
            Ui.OnDialog(Of Member_cal)(Sub(m) TypeOnPad(m, "POS007"))
            ' STool2 is «เปิด». The admin code writes Check_Kit_Delay "Y" and requests one exit.
            Assert.Equal(1, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "STool2")))
            Assert.Equal("Y", ConfigValue("Check_Kit_Delay"))
            ' The next start reads it, and MainMenu's Load starts the monitor.
            ShareValue.Check_Kit_Delay = ConfigValue("Check_Kit_Delay")
            Ui.Run(Sub()
                       ' Disposing the default MainMenu makes My.Forms create a new instance, so
                       ' its Load runs again with the switch on and starts the monitor.
                       Forms.MainMenu.Dispose()
                       Forms.MainMenu.Show()
                       Assert.True(Forms.MainMenu.STool2.Checked)
                   End Sub)
            ' The loop waits at most 20 s. It keeps waiting while more than two PrintList rows
            ' remain or no NotPrintKit log has any content yet.
            Dim watch As Stopwatch = Stopwatch.StartNew()
            ' The monitor deletes the rows before it closes (writes) the log.
            Do While (CInt(Pos.Query("PrintServer", "select count(*) from PrintList").Rows(0)(0)) > 2 OrElse Not IO.Directory.GetFiles(logDir, "NotPrintKit_*.txt").Any(Function(l) New IO.FileInfo(l).Length > 0)) AndAlso watch.Elapsed.TotalSeconds < 20
                Threading.Thread.Sleep(300)
            Loop
            Dim left As DataTable = Pos.Query("PrintServer", "select ordid from PrintList order by ordid")
            ' Only the two 20-minute tickets are removed. The held ticket (3) and the 5-minute one
            ' (4) are below what the log calls the 15-minute limit or are on hold.
            Assert.Equal({3, 4}, left.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))))
            ' The lot row is deleted together with its tickets.
            Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0)))
            Dim logs As String() = IO.Directory.GetFiles(logDir, "NotPrintKit_*.txt")
            Assert.Single(logs)
            Dim text As String = IO.File.ReadAllText(logs(0))
            Assert.Contains("เกิน 15 นาที", text)
            ' A log line joins the table and the lot id as W1_2, then a tab, then the item. The
            ' held dish does not appear in the log.
            Assert.Contains("โต๊ะ :W1_2" & vbTab & "ข้าวผัดกุ้ง", text)
            Assert.Contains("ชาเย็น", text)
            Assert.DoesNotContain("ผัดไทย", text)
            ' «ปิด» writes it back.
            Ui.OnDialog(Of Member_cal)(Sub(m) TypeOnPad(m, "POS007"))
            ' STool1 is «ปิด». It writes the key back to "N" and again requests an exit.
            Assert.Equal(1, RunUpToExit(Sub() Ui.Click(Forms.MainMenu, "STool1")))
            Assert.Equal("N", ConfigValue("Check_Kit_Delay"))
        Finally
            ' The monitor singleton is disposed so it does not keep deleting PrintList rows while
            ' later tests run.
            CType(MessageMonitorThread.GetInstance(), MessageMonitorThread).Dispose()
            ShareValue.Check_Kit_Delay = "N"
            IO.File.WriteAllText(config, saved)
            Ui.Run(Sub() Forms.MainMenu.Hide())
        End Try
    End Sub

    <Fact>
    Public Sub Members_SignUpSearchRenewUpgradePictureDatesCancel()
        Ui.Reset()
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim saved As String = IO.File.ReadAllText(config)
        ' Earlier runs' members, income and accounting rows, test types and test title are
        ' removed. Automatic numbering then starts again at 001 for the year, and the lookups
        ' below find one row each.
        Pos.Query("pos_admin", "delete from IncomeByMember where MemberID like 'MEM%'; delete from Accounting where Remark like 'หมายเลขสมาชิก :MEM%'; delete from Member where MemberID like 'MEM%'; delete from PrivilegeMember where MemberTypeName like 'ทดสอบ%'; delete from Initial where InitialName = 'ทดสอบนาย'")
        ' The yearly type costs 500 to join and 300 per renewal year, lasts 1 year, gives 10% off,
        ' allows 3 renewal years and upgrades for 200. The lifetime type has a duration of 0.
        Pos.Query("pos_admin", "insert into Initial (InitialName) values ('ทดสอบนาย'); " &
                  "insert into PrivilegeMember (MemberTypeName, AdmitMemberfee, MemberRenew, MemberDuration, BuyRateDiscount, QtyRate, MemberUpgrade, YearRenew) values ('ทดสอบรายปี', 500, 300, 1, 10, 0, 200, 3); " &
                  "insert into PrivilegeMember (MemberTypeName, AdmitMemberfee, MemberRenew, MemberDuration, BuyRateDiscount, QtyRate, MemberUpgrade, YearRenew) values ('ทดสอบตลอดชีพ', 2000, 0, 0, 20, 0, 0, 0)")
        Dim yearly As Integer = CInt(Pos.Scalar("select MemberType from PrivilegeMember where MemberTypeName = 'ทดสอบรายปี'"))
        Dim title As Integer = CInt(Pos.Scalar("select InitialID from Initial where InitialName = 'ทดสอบนาย'"))
        ' The first automatic ID is "MEM", then the last two digits of the year, then "001".
        Dim first As String = "MEM" & Now.Year.ToString().Substring(2) & "001"
        ' A blank 100 × 80 JPEG in the temp folder serves as the member picture.
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "w17member.jpg")
        Using bmp As New Drawing.Bitmap(100, 80)
            bmp.Save(pic, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ' signUp fills frmMember and picks the yearly type by clicking the grid row whose column 1
        ' holds its name, then saves. It must run inside Ui.Run.
        Dim signUp As Action(Of String, String) =
            Sub(name, delivery)
                Dim m As frmMember = Forms.frmMember
                Ui.Click(m, "B_add")
                m.txtCitizen.Text = "1100100100100"
                m.txtTitle.SelectedValue = title
                m.txtName.Text = name
                m.txtTel.Text = "0811111111"
                m.txtDeName.Text = delivery
                ' The row is found by the text in column 1.
                ClickCell(m.dgvMember, m.dgvMember.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "ทดสอบรายปี").Index, 1)
                Ui.Click(m, "B_save")
            End Sub
        Try
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.MainMenu.Show()
                       Ui.Click(Forms.MainMenu, "MemberTool")
                       Ui.Click(Forms.MainMenu, "signup")
                       Assert.True(Forms.frmMember.Visible)
                       ' A missing delivery name is refused; nothing is saved.
                       signUp("สมชาย ใจดี", "")
                       ' The save is refused while the delivery name is empty. Filling it in and
                       ' pressing save again succeeds without refilling the other fields.
                       Assert.Equal("ข้อมูลไม่ถูกต้อง" & vbCrLf & "กรุณากรอกชื่อผู้จัดส่ง", Ui.Messages.Last())
                       Forms.frmMember.txtDeName.Text = "สมชาย"
                       Ui.Click(Forms.frmMember, "B_save")
                       ' The quoted fee of 500 is the type's AdmitMemberfee.
                       Assert.Equal("สมัครสมาชิกใหม่เรียบร้อย" & vbCrLf & "ค่าใช้จ่ายในการสมัครสมาชิกคือ 500บาท", Ui.Messages.Last())
                       ' Automatic numbers follow on.
                       signUp("สมหญิง รักดี", "สมหญิง")
                   End Sub)
            Dim rows As DataTable = Pos.Query("pos_admin", "select MemberID, FullName, MemberType, InitialID, AdmitDate, Expiredate from Member where MemberID like 'MEM%' order by MemberID")
            ' The second ID takes the digits after "MEM" as one integer and adds one, so a number
            ' ending …001 is followed by one ending …002.
            Assert.Equal({first, "MEM" & (CInt(first.Substring(3)) + 1)}, rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("MemberID"))))
            Assert.Equal(yearly, CInt(rows.Rows(0)("MemberType")))
            Assert.Equal(title, CInt(rows.Rows(0)("InitialID")))
            Assert.Equal(Today, CDate(rows.Rows(0)("AdmitDate")).Date)
            ' A MemberDuration of 1 year gives an expiry 365 days after joining.
            Assert.Equal(Today.AddDays(365), CDate(rows.Rows(0)("Expiredate")).Date)
            ' ICType '0' is the sign-up income row. The same 500 is also booked as an income line
            ' in Accounting, with the member number in its remark.
            Assert.Equal(500D, CDec(Pos.Scalar("select Total from IncomeByMember where MemberID = @p0 and ICType = '0'", first)))
            Assert.Equal(500D, CDec(Pos.Scalar("select Amount from Accounting where Acc_type = 'I' and ItemName = 'ค่าสมัครสมาชิก' and Remark = @p0", "หมายเลขสมาชิก :" & first)))

            ' Search, renew two years, then look at the upgrade list.
            OnModal(Of frmMemberList)(Sub(l)
                                          l.txtName.Text = "สมชาย"
                                          Ui.Click(l, "Button2")
                                          Assert.Equal(1, l.dgvmember2.Rows.Count)
                                          ClickCell(l.dgvmember2, 0, 2)
                                      End Sub)
            ' The calculator opens when B_Re is pressed. It takes 2 and confirms with Button3,
            ' which asks for a two-year renewal.
            OnModal(Of Calculator)(Sub(c)
                                       c.ButtonTwo.PerformClick()
                                       Ui.Click(c, "Button3")
                                   End Sub)
            Dim upgrades As New List(Of String)
            ' The upgrade list's type names are copied out before its first row is picked.
            OnModal(Of Member_upgrade_list)(Sub(u)
                                                upgrades.AddRange(u.dgvpm.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
                                                ClickCell(u.dgvpm, 0, 1)
                                            End Sub)
            Ui.Run(Sub()
                       Dim m As frmMember = Forms.frmMember
                       Ui.Click(m, "B_serch")
                       Assert.Equal(first, m.txtID.Text)
                       Assert.Equal("Active", m.lblStatus.Text)
                       ' Before any renewal, lb_remain shows 3, the type's YearRenew.
                       Assert.Equal("3", m.lb_remain.Text)
                       ' B_up opens the upgrade list and B_Re opens the calculator. Each runs the
                       ' work queued above for its own form type.
                       Ui.Click(m, "B_up")
                       Ui.Click(m, "B_Re")
                   End Sub)
            CheckModal()
            ' The upgrade list offers the other type but not the member's own.
            Assert.Contains("ทดสอบตลอดชีพ", upgrades)
            Assert.DoesNotContain("ทดสอบรายปี", upgrades)
            ' The renewal charge is 2 years × 300 = 600.
            Assert.Equal("ต่ออายุสมาชิกเรียบร้อย" & vbCrLf & "ค่าใช้จ่ายในการต่ออายุสมาชิกคือ 600บาท", Ui.Messages.Last())
            Dim renewed As DataRow = Pos.Query("pos_admin", "select Expiredate, NumofRenew, LastRenewDate from Member where MemberID = @p0", first).Rows(0)
            ' The expiry moves from 365 days to 365 + 2 × 365 = 365 × 3 days after today.
            Assert.Equal(Today.AddDays(365 * 3), CDate(renewed("Expiredate")).Date)
            Assert.Equal(2, CInt(renewed("NumofRenew")))
            ' ICType '1' is the renewal income row, and its 600 is also booked in Accounting.
            Assert.Equal(600D, CDec(Pos.Scalar("select Total from IncomeByMember where MemberID = @p0 and ICType = '1'", first)))
            Assert.Equal(600D, CDec(Pos.Scalar("select Amount from Accounting where Acc_type = 'I' and ItemName = 'ค่าต่ออายุสมาชิก' and Remark = @p0", "หมายเลขสมาชิก :" & first)))
            ' Renewing leaves the rest of the member's data unchanged, such as the phone number.
            Assert.Equal("0811111111", Pos.Scalar("select Telephone from Member where MemberID = @p0", first))

            ' Pick the member again: picture and new dates, then save.
            OnModal(Of frmMemberList)(Sub(l) ClickCell(l.dgvmember2, l.dgvmember2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = first).Index, 2))
            Ui.OnDialog(Of Form)(Sub(d)
                                     Forms.frmMember.OpenFileDialog1.FileName = pic
                                     d.DialogResult = DialogResult.OK
                                 End Sub)
            ' The date editor is given a new join date and expiry date and confirmed with Button1.
            OnModal(Of frmEdit_member_date)(Sub(d)
                                                d.DateTimePicker1.Value = New Date(2024, 1, 15)
                                                d.DateTimePicker2.Value = New Date(2030, 1, 14)
                                                Ui.Click(d, "Button1")
                                            End Sub)
            Ui.Run(Sub()
                       Dim m As frmMember = Forms.frmMember
                       Ui.Click(m, "B_serch")
                       ' lb_use shows 2, the renewals already made.
                       Assert.Equal("2", m.lb_use.Text)
                       Ui.Click(m, "Button2")
                       Assert.Equal(pic, m.t_picture.ImageLocation)
                       ' Button1 opens the date editor, whose queued work sets the dates before
                       ' B_save writes the member.
                       Ui.Click(m, "Button1")
                       Ui.Click(m, "B_save")
                   End Sub)
            CheckModal()
            Assert.Equal("ปรับปรุงข้อมูลสมาชิกเรียบร้อย", Ui.Messages.Last())
            Dim edited As DataRow = Pos.Query("pos_admin", "select AdmitDate, Expiredate, MemberPic from Member where MemberID = @p0", first).Rows(0)
            Assert.Equal(New Date(2024, 1, 15), CDate(edited("AdmitDate")).Date)
            Assert.Equal(New Date(2030, 1, 14), CDate(edited("Expiredate")).Date)
            ' MemberPic is stored as the ID folder and file name. The image is copied under
            ' SavePath into a folder named after the ID.
            Assert.Equal(first & "\" & first & ".jpg", CStr(edited("MemberPic")))
            Assert.True(IO.File.Exists(IO.Path.Combine(ShareValue.SavePath, first, first & ".jpg")))

            ' Cancel the second member: it leaves the search list.
            Dim second As String = "MEM" & (CInt(first.Substring(3)) + 1)
            ' The name box is emptied so the search lists every member, and the second member is
            ' picked by ID.
            OnModal(Of frmMemberList)(Sub(l)
                                          l.txtName.Text = ""
                                          Ui.Click(l, "Button2")
                                          ClickCell(l.dgvmember2, l.dgvmember2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = second).Index, 2)
                                      End Sub)
            Dim listed As New List(Of String)
            ' This second queued list work waits for the next show of the list, the B_serch after
            ' B_Cancel. It records the listed IDs, and Button3 closes the list.
            OnModal(Of frmMemberList)(Sub(l)
                                          Ui.Click(l, "Button2")
                                          listed.AddRange(l.dgvmember2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
                                          Ui.Click(l, "Button3")
                                      End Sub)
            Ui.Run(Sub()
                       Ui.Click(Forms.frmMember, "B_serch")
                       ' B_Cancel sets the member's status to "C". The following search no longer
                       ' lists that member.
                       Ui.Click(Forms.frmMember, "B_Cancel")
                       Ui.Click(Forms.frmMember, "B_serch")
                   End Sub)
            CheckModal()
            Assert.Equal("C", Pos.Scalar("select status from Member where MemberID = @p0", second))
            Assert.Contains(first, listed)
            Assert.DoesNotContain(second, listed)

            ' With Auto_gen_memid off the number is typed in.
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "MemberTool2")
                       Ui.Click(Forms.frmMember, "B_add")
                       ' With automatic numbering off, the new member's ID starts empty and can be
                       ' typed in.
                       Assert.Equal("", Forms.frmMember.txtID.Text)
                       Assert.False(Forms.frmMember.txtID.ReadOnly)
                       Ui.Click(Forms.frmMember, "B_Close")
                       Assert.True(Forms.MainMenu.Visible)
                   End Sub)
            Assert.Equal("N", ConfigValue("Auto_gen_memid"))
        Finally
            IO.File.WriteAllText(config, saved)
            ' Writing the file back does not change the value in memory, so ShareValue is reset
            ' separately.
            ShareValue.Auto_gen_memid = "Y"
            Ui.Run(Sub()
                       Forms.frmMember.Close()
                       Forms.MainMenu.Hide()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub PrivilegesAndTitles_AddEditDelete_TitleInUseKept()
        Ui.Reset()
        ' Rows from earlier runs are removed, the test member first, so the names added below are
        ' new.
        Pos.Query("pos_admin", "delete from Member where MemberID = 'W17T'; delete from PrivilegeMember where MemberTypeName like 'สิทธิ%'; delete from Initial where InitialName like 'คำนำ%'")
        Ui.Run(Sub()
                   Pos.LogInAs(Pos.ManagerPin)
                   Forms.MainMenu.Show()
               End Sub)
        ' MainMenu «จัดการสิทธิประโยชน์สมาชิก» → the member admin menu → privileges.
        Ui.OnDialog(Of ManageMember_nemu)(Sub(n) Ui.Click(n, "Button2"))
        Ui.Run(Sub()
                   Ui.Click(Forms.MainMenu, "Button3")
                   Dim p As frmPrivilegeMember = Forms.frmPrivilegeMember
                   Assert.True(p.Visible)
                   ' An empty name is refused.
                   Ui.Click(p, "ToolStripButton2")
                   Assert.Equal("กรุณาระบุข้อมูลให้ครบ!!", Ui.Messages.Last())
                   p.txtName.Text = "สิทธิทอง" : p.txtFee.Text = "500" : p.txtRenew.Text = "300" : p.txtDis.Text = "10" : p.tbx_renew.Text = "abc" : p.tbxyear.Text = "3"
                   Ui.Click(p, "ToolStripButton2")
                   p.txtName.Text = "สิทธิเพชร" : p.txtFee.Text = "2000" : p.txtPeriod.SelectedIndex = 1
                   Ui.Click(p, "ToolStripButton2")
                   Assert.Equal("เพิ่มข้อมูลเรียบร้อยแล้ว!!", Ui.Messages.Last())
                   ' The same name again is refused.
                   p.txtName.Text = "สิทธิทอง"
                   Ui.Click(p, "ToolStripButton2")
                   Assert.Equal("ข้อมูลนี้มีอยู่แล้วในระบบ!!", Ui.Messages.Last())
                   ' Pick «สิทธิทอง» and raise its discount.
                   ClickCell(p.dgvpm, p.dgvpm.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "สิทธิทอง").Index, 1)
                   Assert.Equal("1 ปี", p.txtPeriod.Text)
                   p.txtDis.Text = "15"
                   ' ToolStripButton1 saves the edit, changing the discount from 10 to 15.
                   Ui.Click(p, "ToolStripButton1")
                   Assert.Equal("แก้ไขข้อมูลเรียบร้อยแล้ว!!", Ui.Messages.Last())
               End Sub)
        Dim gold As DataRow = Pos.Query("pos_admin", "select * from PrivilegeMember where MemberTypeName = 'สิทธิทอง'").Rows(0)
        Assert.Equal({500D, 300D, 15D, 0D}, {CDec(gold("AdmitMemberfee")), CDec(gold("MemberRenew")), CDec(gold("BuyRateDiscount")), CDec(gold("MemberUpgrade"))})
        Assert.Equal({1, 3}, {CInt(gold("MemberDuration")), CInt(gold("YearRenew"))})
        Assert.Equal(0, CInt(Pos.Scalar("select MemberDuration from PrivilegeMember where MemberTypeName = 'สิทธิเพชร'")))
        ' A type a member holds stays; a free one goes.
        Pos.Query("pos_admin", "insert into Member (MemberID, FullName, MemberType) values ('W17T', 'ทดสอบ', @p0)", gold("MemberType"))
        Ui.Run(Sub()
                   Dim p As frmPrivilegeMember = Forms.frmPrivilegeMember
                   ClickCell(p.dgvpm, p.dgvpm.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "สิทธิทอง").Index, 1)
                   ' ToolStripButton3 deletes. It is refused for the type a member holds and goes
                   ' through for the unused one.
                   Ui.Click(p, "ToolStripButton3")
                   Assert.StartsWith("ไม่สามารถลบข้อมูลประเภทสมาชิกนั้นได้", Ui.Messages.Last())
                   ClickCell(p.dgvpm, p.dgvpm.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "สิทธิเพชร").Index, 1)
                   Ui.Click(p, "ToolStripButton3")
                   Assert.Equal("ลบข้อมูลเรียบร้อยแล้ว!!", Ui.Messages.Last())
                   ' ToolStripButton5 goes back to the admin menu.
                   Ui.Click(p, "ToolStripButton5")
                   Assert.True(Forms.ManageMember_nemu.Visible)
               End Sub)
        ' Only the type in use is left of the two added here.
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from PrivilegeMember where MemberTypeName like 'สิทธิ%'")))

        ' Name titles: add two, rename one, one in use can't be deleted.
        OnModal(Of frmInitial)(Sub(t)
                                   Ui.Click(t, "ToolStripButton2")
                                   t.txtName.Text = "คำนำหนึ่ง"
                                   Ui.Click(t, "ToolStripButton2")
                                   t.txtName.Text = "คำนำสอง"
                                   Ui.Click(t, "ToolStripButton2")
                                   ClickCell(t.dgvInitial, t.dgvInitial.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "คำนำสอง").Index, 1)
                                   t.txtName.Text = "คำนำสาม"
                                   Ui.Click(t, "ToolStripButton1")
                                   ' The database is changed while the dialog is open, so the
                                   ' form's in-use check finds the first title held by the test
                                   ' member.
                                   Pos.Query("pos_admin", "update Member set InitialID = (select InitialID from Initial where InitialName = 'คำนำหนึ่ง') where MemberID = 'W17T'")
                                   ClickCell(t.dgvInitial, t.dgvInitial.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "คำนำหนึ่ง").Index, 1)
                                   Ui.Click(t, "ToolStripButton3")
                                   ClickCell(t.dgvInitial, t.dgvInitial.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "คำนำสาม").Index, 1)
                                   Ui.Click(t, "ToolStripButton3")
                                   Ui.Click(t, "ToolStripButton5")
                               End Sub)
        Ui.Run(Sub()
                   ' Button28 leaves the admin menu for MainMenu.
                   Ui.Click(Forms.ManageMember_nemu, "Button3")
                   Ui.Click(Forms.ManageMember_nemu, "Button28")
                   Assert.True(Forms.MainMenu.Visible)
                   Forms.MainMenu.Hide()
               End Sub)
        CheckModal()
        ' The last six messages are: refusal, two adds, rename, refused delete, delete. Skip and
        ' Take select the first four of these.
        Assert.Equal({"กรุณาระบุข้อมูลให้ครบ!!", "เพิ่มข้อมูลเรียบร้อยแล้ว!!", "เพิ่มข้อมูลเรียบร้อยแล้ว!!", "แก้ไขข้อมูลเรียบร้อยแล้ว!!"}, Ui.Messages.Skip(Ui.Messages.Count - 6).Take(4))
        Assert.StartsWith("ไม่สามารถลบข้อมูลคำนำหน้าชื่อนั้นได้", Ui.Messages(Ui.Messages.Count - 2))
        Assert.Equal("ลบข้อมูลเรียบร้อยแล้ว!!", Ui.Messages.Last())
        ' The title in use stays, and the renamed title is deleted, so only one of the test titles
        ' remains.
        Assert.Equal({"คำนำหนึ่ง"}, Pos.Query("pos_admin", "select InitialName from Initial where InitialName like 'คำนำ%'").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Pos.Query("pos_admin", "delete from Member where MemberID = 'W17T'")
    End Sub

    <Fact>
    Public Sub Booking_DefaultsBookEditCancel_ShownOnTablePlan()
        Ui.Reset()
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim saved As String = IO.File.ReadAllText(config)
        ' The five module-level booking settings are boxed so Integer and String values can be
        ' saved together and restored in Finally.
        Dim before As Object() = {Define_Time, Pre_Time, Pretime2, Pre_Book_Time, before_reserve_Time}
        ' Earlier bookings and orders on tables 4 and 5 are removed so the table plan shows only
        ' this test's booking.
        Pos.Query("pos_admin", "delete from Tbl_reserv; delete from ordtrans where ordbillto in ('4', '5')")
        ' The booking time is five minutes ahead, inside the 60-minute block window saved below.
        Dim at As Date = Now.AddMinutes(5)
        ' Not a time whose text holds "12:00 PM", which frmBooking writes as 11:59 PM.
        If at.Minute = 12 OrElse at.Minute = 0 Then at = at.AddMinutes(2)
        ' The form takes a 12-hour hour, minutes and AM/PM. For example, 13:07 becomes "01", "07",
        ' "PM". Seconds are not entered.
        Dim setTime As Action(Of frmBooking, Date) = Sub(b, d)
                                                         b.dtpBDate.Value = d
                                                         b.H.Text = Format(d, "hh")
                                                         b.M.Text = Format(d, "mm")
                                                         b.Ship.Text = If(d.Hour < 12, "AM", "PM")
                                                     End Sub
        ' The handler must be registered before btnTb opens frmTableList. It then presses the
        ' table button whose name is the table number.
        Dim pickTable As Action(Of String) = Sub(t) Ui.OnDialog(Of frmTableList)(Sub(l) CType(l.GroupBox1.Controls(t), Button).PerformClick())
        Try
            ' Defaults: an empty box is refused, then saved.
            OnModal(Of Setting_Booking)(Sub(s)
                                            s.TextBox4.Text = ""
                                            Ui.Click(s, "ToolStripButton2")
                                            s.TextBox1.Text = "30" : s.TextBox2.Text = "60" : s.TextBox3.Text = "0" : s.TextBox4.Text = "1" : s.TextBox5.Text = "30"
                                            Ui.Click(s, "ToolStripButton2")
                                        End Sub)
            ' A booking: no time, then a past date, then today in five minutes on table 5.
            OnModal(Of frmBooking)(Sub(b)
                                       b.txtName.Text = "จองหนึ่ง"
                                       b.txtNum.Value = 4
                                       Ui.Click(b, "tbSave")
                                       setTime(b, at.AddDays(-1))
                                       pickTable("5")
                                       Ui.Click(b, "btnTb")
                                       Ui.Click(b, "tbSave")
                                       setTime(b, at)
                                       Ui.Click(b, "tbSave")
                                   End Sub)
            ' A second one tomorrow on table 4, renamed, then cancelled.
            OnModal(Of frmBooking)(Sub(b)
                                       b.txtName.Text = "จองสอง"
                                       setTime(b, at.AddDays(1))
                                       pickTable("4")
                                       Ui.Click(b, "btnTb")
                                       Ui.Click(b, "tbSave")
                                   End Sub)
            ' This third work is served by the dialog that btnEdit opens. It checks that the
            ' chosen booking is loaded and renames it.
            OnModal(Of frmBooking)(Sub(b)
                                       Assert.Equal("จองสอง", b.txtName.Text)
                                       b.txtName.Text = "จองสองแก้"
                                       Ui.Click(b, "TbUpdate")
                                   End Sub)
            Dim listed As New List(Of String)
            OnModal(Of frmSearchBook)(Sub(s)
                                          Ui.Click(s, "btnBook")
                                          Ui.Click(s, "btnBook")
                                          ' Row indexes are looked up by name on each call,
                                          ' because the grid may be refilled after each save or
                                          ' edit.
                                          Dim row As Func(Of String, Integer) = Function(n) s.dgvBook.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("ResName").Value) = n).Index
                                          ClickCell(s.dgvBook, row("จองสอง"), 1)
                                          Ui.Click(s, "btnEdit")
                                          listed.AddRange(s.dgvBook.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("ResName").Value)))
                                          ClickCell(s.dgvBook, row("จองสองแก้"), 1)
                                          ' BtnDel cancels the renamed booking, and
                                          ' ToolStripButton1 closes the search form.
                                          Ui.Click(s, "BtnDel")
                                          Ui.Click(s, "ToolStripButton1")
                                      End Sub)
            Ui.Run(Sub()
                       Pos.LogInAs(Pos.ManagerPin)
                       Forms.MainMenu.Show()
                   End Sub)
            Ui.Messages.Clear()
            Ui.Run(Sub()
                       Ui.Click(Forms.MainMenu, "Button27")
                       Ui.Click(Forms.MainMenu, "Button5")
                   End Sub)
            CheckModal()
            ' The messages come in order: the settings refusal, the missing-time refusal, the
            ' past-date refusal, then the two adds, the edit and the cancel.
            Assert.Equal({"กรุณาระบุข้อมูลให้ครบ", "กรุณาระบุข้อมูลเวลาที่ต้องการจอง!!"}, Ui.Messages.Take(2))
            Assert.StartsWith("ไม่สามารถจองโต๊ะย้อนหลังได้", Ui.Messages(2))
            Assert.Equal({"เพิ่มข้อมูลเรียบร้อยแล้ว!!", "เพิ่มข้อมูลเรียบร้อยแล้ว!!", "แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ยกเลิกการจองเรียบร้อยแล้ว!!"}, Ui.Messages.Skip(3))
            Assert.Equal({"30", "60", "0", "1", "30"}, {"Define_Time", "Pre_Time", "Pretime2", "Pre_Book_Time", "before_reserve_Time"}.Select(Function(k) ConfigValue(k)))
            ' The saved Pre_Time is also live in memory, not only in the configuration file.
            Assert.Equal(60, Pre_Time)
            ' After the edit, the grid shows the first booking and the renamed one.
            Assert.Equal({"จองหนึ่ง", "จองสองแก้"}, listed)
            Dim books As DataTable = Pos.Query("pos_admin", "select * from Tbl_reserv")
            Assert.Equal(1, books.Rows.Count)
            Dim booked As DataRow = books.Rows(0)
            ' Seconds are dropped because the form takes only the hour and minute.
            Dim due As New Date(at.Year, at.Month, at.Day, at.Hour, at.Minute, 0)
            Assert.Equal({"5", "จองหนึ่ง", "A"}, {CStr(booked("ResTableno")), CStr(booked("ResName")), CStr(booked("ResStatus"))})
            Assert.Equal(4, CInt(booked("ResNum")))
            Assert.Equal(due, CDate(booked("ResDate")))
            ' The block starts Pre_Time, 60 minutes, before the booking. The release comes 30
            ' minutes after it, matching the 30 entered in the settings.
            Assert.Equal(due.AddMinutes(-60), CDate(booked("Res_Blockdate")))
            Assert.Equal(due.AddMinutes(30), CDate(booked("Res_ReleaseDate")))

            ' Within the block time the table plan holds table 5 for the booking.
            Ui.Run(Sub()
                       ' Button6 opens the table plan. The booking is five minutes away, inside
                       ' its block window, so table 5 is shown orange, while table 4's cancelled
                       ' booking leaves it plain.
                       Ui.Click(Forms.MainMenu, "Button6")
                       Dim t5 As Button = CType(Forms.Table_frm.GroupBox1.Controls("5"), Button)
                       Assert.Equal(Drawing.Color.Orange, t5.BackColor)
                       Assert.Equal(Drawing.Color.WhiteSmoke, CType(Forms.Table_frm.GroupBox1.Controls("4"), Button).BackColor)
                       Ui.Click(Forms.Table_frm, "Button8")
                       Assert.True(Forms.MainMenu.Visible)
                       Forms.MainMenu.Hide()
                   End Sub)
            ' Showing the plan inside the block window moves the booking's status from "A" to "B".
            Assert.Equal("B", Pos.Scalar("select ResStatus from Tbl_reserv"))
        Finally
            IO.File.WriteAllText(config, saved)
            ' The in-memory settings are restored from the boxed values, since writing the file
            ' back does not change them.
            Define_Time = CInt(before(0)) : Pre_Time = CInt(before(1)) : Pretime2 = CStr(before(2)) : Pre_Book_Time = CInt(before(3)) : before_reserve_Time = CStr(before(4))
        End Try
    End Sub
End Class
