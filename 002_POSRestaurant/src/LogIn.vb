' The login screen of the restaurant POS. A login first checks the licence file, either tied to
' this machine or in demo mode, and then checks the password typed on the keypad or keyboard.
' After that it fills many shared layout globals according to the screen resolution, starts the
' print monitor threads, prepares folders, settings and printers, and opens the business day in
' pos_date. Finally it shows Table_frm, Table_frm2 or MainMenu depending on the user's level text,
' then hides itself. The steps depend on each other's order: check_serial, then checkdatapath,
' then CheckAuthen, then check_pos_date before the next form opens. Closing this form aborts the
' monitor threads that LoginPG started.
Imports System.IO
Imports System.Management
Imports POS_Restaurant.Manage


Public Class LogIn
    Dim objReader As System.IO.StreamWriter
    ''' <summary>
    ''' objMOS, objMOC and objMO are used only by get_cpuid, which replaces objMOS and sets objMOS
    ''' and objMO to Nothing at the end of each call.
    ''' </summary>
    Dim objMOS As New ManagementObjectSearcher
    Dim objMOC As ManagementObjectCollection
    Dim objMO As New ManagementObject
    ''' <summary>
    ''' objAcc does the database, licence-hash, file and environment work for every method here
    ''' except the printer-queue check in Cancel_Click.
    ''' </summary>
    Dim objAcc As New ManageCon
    ''' <summary>
    ''' Used only for checkdoc_in_printerQ when leaving through Cancel.
    ''' </summary>
    Dim objSQL As New ManageCon
    Dim objgen As New General
    ''' <summary>
    ''' Both monitor threads are fetched through GetInstance. LoginPG starts them and
    ''' LogIn_FormClosed aborts them, and both places test the same print flags.
    ''' </summary>
    Private m_MessageMonitorThread As MessageMonitorThread2
    Private m_MessageMonitorThread3 As MessageMonitorThread3
    Dim m_Count As Integer
    ''' <summary>
    ''' Used only in LogIn_Load, to relabel this form when the shared language is English.
    ''' </summary>
    Dim EngClass As New EngClass

    ''' <summary>
    ''' The Thai entry button. It sets the shared language before LoginPG so the forms opened by a
    ''' successful login see it. The cursor is reset even if LoginPG has hidden the form.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        POS_language = "Thai"
        LoginPG()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub LogIn_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' These conditions mirror the ones LoginPG uses to start each thread, so only the threads
        ' whose print option is on get aborted.
        If Bill_Print = "Y" OrElse Easy_Receipt_Print = "Y" Then
            m_MessageMonitorThread = MessageMonitorThread2.GetInstance
            m_MessageMonitorThread.Abort()
        End If
        If Receipt_Print = "Y" Then
            m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance
            m_MessageMonitorThread3.Abort()
        End If

    End Sub

    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub LogIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_LogIn()
        End If
        ' ProName is read, but the duplicate check below counts processes by the fixed name "POS
        ' Restaurant".
        Dim ProName As String = Process.GetCurrentProcess().ProcessName
        Dim alreadyRunning As Integer
        alreadyRunning = Process.GetProcessesByName("POS Restaurant").Length


        ' GetProcessesByName includes this process, so a count of 2 or more means another copy is
        ' already open. This copy warns and closes itself.
        If alreadyRunning > 1 Then
            MessageBox.Show("คุณกำลังเปิดซ้ำ!!! คุณเปิดโปรแกรมตัวนี้อยู่แล้ว เราจะเรียกหน้าจอเดิมของคุณให้เดี๋ยวนี้", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
        Else
            ' Clearing and focusing the box lets keypad digits and the Enter key start from an
            ' empty password.
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()

            ' The offsets of 222 and 275 are half of a 444 by 550 area, so Panel1 lands centred.
            ' For example, at 1366x768 the point is (683-222, 384-275) = (461, 109). Dividing by 2
            ' gives a Double that is converted when the Point is built.
            Panel1.Location = New Point((screenWidth / 2) - 222, (screenHeight / 2) - 275)
            ' The logo and background saved from the right-click menus.
            If Intro_logo <> "" AndAlso File.Exists(Intro_logo) Then PictureBox2.Image = Image.FromFile(Intro_logo)
            ' Without the File.Exists test, a saved path whose file has since been removed would
            ' make Image.FromFile throw during Load.
            If bg_logoff <> "" AndAlso File.Exists(bg_logoff) Then Me.BackgroundImage = Image.FromFile(bg_logoff)
        End If
    End Sub

    ''' <summary>
    ''' Exit handler. When Logoff is "Y" it checks for pending print jobs and releases the
    ''' strict-login mark before the application exits. Otherwise it exits at once.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Dim ans1 As Integer
        Dim ch_bf As String = ""
        If Logoff = "Y" Then
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            ' An empty result means nothing is waiting. Any other text is shown to the user as the
            ' printer that still has jobs.
            ch_bf = objSQL.checkdoc_in_printerQ()

            ' Under strict login, LoginPG refuses entry while UserDetail(6) is "A". This update
            ' writes "D" to the status of the employee whose id is UserDetail(0), and runs only if
            ' the data path is reachable.
            If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                If (objAcc.checkdatapath()) Then
                    Dim sql As String = " update tbUser Set status = 'D' where Emp_ID = " & UserDetail(0)
                    objAcc.ExecNonquery(sql)

                End If

            End If
            Me.Cursor = Windows.Forms.Cursors.Default
            If ch_bf = "" Then
                Application.Exit()
            Else


                ' The box returns an Integer compared against DialogResult.OK. Choosing Cancel
                ' keeps the application running with this form still open.
                ans1 = MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " + ch_bf + vbCrLf + "หากปิดโปรแกรมข้อมูลอาจสูญหาย หากยืนยันการปิดโปรแกรมให้กด OK", "ผลการทำงาน", MessageBoxButtons.OKCancel)
                If ans1 = System.Windows.Forms.DialogResult.OK Then
                    Application.Exit()
                End If
            End If


        Else
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Returns the ProcessorID read through WMI's Win32_Processor class. The loop keeps overwriting
    ''' cpuId, so with several processors the last one listed wins, and with none the result is "".
    ''' The value feeds the machine hash in check_serial, so any change in it invalidates an
    ''' existing licence file.
    ''' </summary>
    Public Function get_cpuid() As String
        Dim cpuId As String
        objMOS = New ManagementObjectSearcher("Select * From Win32_Processor")
        objMOC = objMOS.Get()

        cpuId = ""
        ' The loop variable is the class field objMO, which is why that field is disposed and
        ' cleared after the loop.
        For Each objMO In objMOC
            cpuId = objMO("ProcessorID")

        Next
        objMOS.Dispose()
        objMOS = Nothing
        objMO.Dispose()
        objMO = Nothing
        Return cpuId
    End Function

    ''' <summary>
    ''' Returns True only when the licence file at the fixed path holds the expected hash. When
    ''' Timebomb is "Y", the registry dates must also pass first. Every failing case except a
    ''' missing file or a caught exception deletes the licence file, so the next check fails at the
    ''' exists test. LoginPG shows frmcheckserial whenever this returns False.
    ''' </summary>
    Function check_serial() As Boolean
        Dim Licence As String = ""
        Licence = "C:\WINDOWS\system32\keypos.txt"
        If Timebomb = "Y" Then

            Dim tToday As Date = CDate((Format(Now, "dd/MM/yyyy hh:mm:ss")))
            Dim tExpire As Date
            Dim dateDiff As System.TimeSpan
            Dim NumOfdate As Integer
            Dim NumOfdate2 As String
            Dim NumOfdate3 As String

            NumOfdate2 = ""
            NumOfdate3 = ""
            Try
                Dim key As Microsoft.Win32.RegistryKey
                ' OpenSubKey returns Nothing when the key is absent, and GetValue returns Nothing
                ' for a missing value. Either case throws on the next line and reaches the Catch,
                ' which returns False.
                key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Melmevik_registry")
                ' The registry text is converted to a Date implicitly, so a value that is not a
                ' date also ends in the Catch.
                tExpire = key.GetValue("tmbmb5687").ToString
                NumOfdate2 = key.GetValue("tmbmb5687").ToString
                NumOfdate3 = key.GetValue("regist5687").ToString

                key.Close()


                ' NumOfdate2 is the same registry value as tExpire. If it is empty, the licence
                ' file is removed and access is refused.
                If NumOfdate2 <> "" Then


                    ' TimeSpan.Days drops the fractional day. An expiry 3.5 days ahead gives
                    ' NumOfdate = 3, and one already past gives a negative number.
                    dateDiff = tExpire - tToday
                    NumOfdate = dateDiff.Days


                    ' Both sides are yyyyMMdd integers, so the time of day is ignored. An expiry
                    ' that falls on today already counts as expired.
                    If CInt(Format(tExpire, "yyyyMMdd")) <= CInt(Format(Now, "yyyyMMdd")) Then
                        If objAcc.DetermineIfFileExists(Licence) Then
                            Kill(Licence)
                        End If
                        MsgBox("Licence Expired!!! สนใจอยากใช้งานต่อ หรือ ต้องการใช้งานฟังก์ชั่นอื่นเพิ่มเติม:" + vbCrLf + "ติดต่อ บริษัทตัวอย่าง โทรศัพท์ : 0-2000-0000 ,080-0000000 , 08-0000-0000" + vbCrLf + "เว็บไซด์ : www.vendor.example ,E-mail :  info@vendor.example")
                        Return False
                    ElseIf NumOfdate > 30 Then

                        If objAcc.DetermineIfFileExists(Licence) Then
                            Kill(Licence)
                        End If
                        MsgBox("Licence Expired!!! สนใจอยากใช้งานต่อ หรือ ต้องการใช้งานฟังก์ชั่นอื่นเพิ่มเติม:" + vbCrLf + "ติดต่อ บริษัทตัวอย่าง โทรศัพท์ : 0-2000-0000 ,080-0000000 , 08-0000-0000" + vbCrLf + "เว็บไซด์ : www.vendor.example ,E-mail :  info@vendor.example")
                        Return False
                    ElseIf (CInt(Format(Now, "yyyyMMdd"))) < CInt(NumOfdate3) Then
                        If objAcc.DetermineIfFileExists(Licence) Then
                            Kill(Licence)
                        End If
                        MsgBox("Licence Expired!! because you tried to set to backdate" + vbCrLf + "สนใจอยากใช้งานต่อ หรือ ต้องการใช้งานฟังก์ชั่นอื่นเพิ่มเติม:" + vbCrLf + "ติดต่อ บริษัทตัวอย่าง โทรศัพท์ : 0-2000-0000 ,080-0000000 , 08-0000-0000" + vbCrLf + "เว็บไซด์ : www.vendor.example ,E-mail :  info@vendor.example")
                        Return False
                    End If
                Else

                    If objAcc.DetermineIfFileExists(Licence) Then
                        Kill(Licence)
                    End If
                    Return False

                End If

            Catch ex As Exception
                Return False
            End Try

        End If

        ' Passing the timebomb checks, or having Timebomb off, still leaves the licence file check
        ' below in both modes.
        If Demo <> "Y" Then


            If objAcc.DetermineIfFileExists(Licence) Then
                Dim s As String = My.Computer.FileSystem.ReadAllText(Licence)
                ' The file text must equal, character for character, the serial built from the CPU
                ' id, "POS", Serial_Version, the HDD value and the MAC value. That string is
                ' hashed with MD5, then passed through EncryptSHA1, then through getserialnumber.
                ' ReadAllText returns the whole file, so an added trailing newline also fails the
                ' comparison.
                If s = objAcc.getserialnumber(objAcc.EncryptSHA1(objAcc.CalculateMD5(get_cpuid() + "POS" + Serial_Version + objAcc.chk_HDD() + objAcc.Mac_Add()))) Then
                    Return True
                Else
                    Kill(Licence)

                    Return False
                End If
            Else
                Return False
            End If

        Else
            Dim demoserial As String

            If objAcc.DetermineIfFileExists(Licence) Then
                demoserial = My.Computer.FileSystem.ReadAllText(Licence)
                ' In demo mode the hash input is a fixed string with no machine identifiers, so
                ' the same file content passes on any machine.
                If demoserial = objAcc.getserialnumber(objAcc.EncryptSHA1(objAcc.CalculateMD5("1111111111111111"))) Then
                    Return True
                Else
                    Kill(Licence)
                    Return False
                End If
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Runs the full login from either entry button or the Enter key. Each failure stops at its own
    ''' step: licence goes to frmcheckserial, data path goes to ManagePathDb or ManagePathDb2, and
    ''' an empty or wrong password stays on this form. A success fills the layout globals, starts
    ''' the monitors, runs the setup calls and opens the next form.
    ''' </summary>
    Private Sub LoginPG()
        If check_serial() = False Then
            Me.Hide()
            frmcheckserial.Show()
        Else

            ' If the data path check fails, none of the password steps run and the path setup form
            ' is shown instead (see the final Else).
            If objAcc.checkdatapath Then

                ' An empty password just returns, with no message.
                If PasswordTextBox.Text = "" Then
                    Exit Sub
                Else
                    ' PasswordLogin is set before authentication, so it holds the typed text even
                    ' when CheckAuthen then fails.
                    PasswordLogin = PasswordTextBox.Text
                End If

                ' After success, UserDetail is read by index: 0 is used as Emp_ID in Cancel_Click,
                ' 1 is the level text that chooses the next form, and 6 is compared with "A" for
                ' strict login.
                If objAcc.CheckAuthen(PasswordTextBox.Text, UserDetail, UserRole) = True Then
                    If Strict_login = "Y" Then
                        If UserDetail(6) = "A" Then
                            System.Windows.Forms.MessageBox.Show("มีผู้อื่นกำลังใช้ Account นี้อยู่ โปรดตรวจสอบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            If Len(PasswordTextBox.Text) > 0 Then
                                PasswordTextBox.Text = ""
                                Exit Sub
                            End If
                        End If

                    End If
                    ' Branches are tried in order and the first match wins. 1600x900 and 1440x900
                    ' are caught before the general 900-and-over branch; 1920x1080 and 1280x1024
                    ' fall into that general branch. 1280x720 and 1280x768 to 800 have their own
                    ' branches, and anything else, such as 1024x768, uses the last Else. Every
                    ' branch assigns the same set of size, font and paging globals that the later
                    ' forms read.
                    If screenHeight = 900 And screenWidth = 1600 Then

                        ' This branch and the 1366/1360 branch take the table count from
                        ' TABLE_num. The other branches use 3 in demo mode and 70 otherwise.
                        MaxTable = TABLE_num
                        W = 108
                        H = 88
                        fontHeight_table = 27
                        PerPageKT = 7

                        Maxkitdisplay = 42

                        H_Kt = 120
                        W_Kt = 184
                        B_hight = 60

                        H_foodgrp = 65
                        W_foodgrp = 121
                        ' Demo mode caps the button counts in every branch: 4 food groups, 10
                        ' special items and, wherever Demo is tested, 20 food items.
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = 24
                        End If
                        PerPageFoodgroup = 12
                        fontHeight_group = 13

                        W_foodlist = 132
                        H_foodlist = 114
                        If Demo = "Y" Then
                            MaxFoodlist = 20
                        Else
                            MaxFoodlist = 30
                        End If
                        PerPageFoodlist = 6
                        ' Only at 1600x900 do the food-list fonts depend on the table count,
                        ' getting smaller when TABLE_num is 60.
                        If TABLE_num = 60 Then

                            fontHeight_foodlist = 12
                            fontHeight_foodlist2 = 9
                        Else
                            fontHeight_foodlist = 13
                            fontHeight_foodlist2 = 11
                        End If
                        fontHeight_foodpic = 12
                        fontHeight_orderlist1 = 12
                        fontHeight_orderlist2 = 276

                        H_foodSp = 65
                        W_foodSp = 97
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            ' Outside demo, the special-item paging comes from the shared SPFood
                            ' settings in every branch except the two smallest, which fix it at 20
                            ' per page and 5 per row.
                            MaxSP = SPFood_Max_Button_page
                        End If
                        PerPageSP = SPFood_Max_Button_row

                        H_Reason = 100
                        W_Reason = 125
                        fontHeight_reason = 12
                        MaxReason = Reason_Max_Button_page
                        PerPageReason = Reason_Max_Button_row
                        W_tblsplit = 120
                        H_tblsplit = 100
                        W_SP = 127
                        H_SP = 107
                        MaxEmpbtn = Emp_Max_Button_page
                        PerPageEmp = Emp_Max_Button_row
                        W_Emp = 125
                        H_Emp = 70
                    ElseIf screenHeight = 900 And screenWidth = 1440 Then
                        If Demo = "Y" Then
                            MaxTable = 3
                        Else
                            MaxTable = 70
                        End If
                        W = 108
                        H = 78
                        fontHeight_table = 27
                        PerPageKT = 7

                        Maxkitdisplay = 42

                        H_Kt = 120
                        W_Kt = 184
                        B_hight = 60

                        H_foodgrp = 65
                        W_foodgrp = 108
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = 24
                        End If
                        PerPageFoodgroup = 12
                        fontHeight_group = 13

                        W_foodlist = 140
                        H_foodlist = 137
                        ' At 1440x900 the food list is fixed at 20 per page whether or not Demo is
                        ' on.
                        MaxFoodlist = 20
                        PerPageFoodlist = 5
                        fontHeight_foodlist = 14
                        fontHeight_foodlist2 = 11
                        fontHeight_foodpic = 12
                        fontHeight_orderlist1 = 12
                        fontHeight_orderlist2 = 276

                        H_foodSp = 65
                        W_foodSp = 97
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = SPFood_Max_Button_page
                        End If
                        PerPageSP = SPFood_Max_Button_row

                        H_Reason = 100
                        W_Reason = 125
                        fontHeight_reason = 12
                        MaxReason = Reason_Max_Button_page
                        PerPageReason = Reason_Max_Button_row
                        W_tblsplit = 120
                        H_tblsplit = 100
                        W_SP = 127
                        H_SP = 107
                        MaxEmpbtn = Emp_Max_Button_page
                        PerPageEmp = Emp_Max_Button_row
                        W_Emp = 125
                        H_Emp = 70
                    ElseIf screenHeight = 768 And (screenWidth = 1366 Or screenWidth = 1360) Then

                        MaxTable = TABLE_num

                        W = 108
                        H = 78
                        fontHeight_table = 27
                        PerPageKT = 6

                        Maxkitdisplay = 30
                        H_Kt = 120
                        W_Kt = 184
                        B_hight = 60
                        H_foodgrp = 65
                        W_foodgrp = 115
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = GFood_Max_Button_page
                        End If
                        PerPageFoodgroup = GFood_Max_Button_row
                        fontHeight_group = 13

                        W_foodlist = 130
                        H_foodlist = 110
                        MaxFoodlist = 20
                        PerPageFoodlist = 5
                        fontHeight_foodlist = 13
                        fontHeight_foodlist2 = 10
                        fontHeight_foodpic = 12
                        MaxEmpbtn = Emp_Max_Button_page
                        PerPageEmp = Emp_Max_Button_row
                        W_Emp = 125
                        H_Emp = 70
                        fontHeight_orderlist1 = 12
                        fontHeight_orderlist2 = 276

                        H_foodSp = 65
                        W_foodSp = 94
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = SPFood_Max_Button_page
                        End If
                        PerPageSP = SPFood_Max_Button_row

                        H_Reason = 100
                        W_Reason = 125
                        fontHeight_reason = 12
                        ' Here the reason buttons are fixed at 15 per page and 5 per row instead
                        ' of using Reason_Max_Button_page and Reason_Max_Button_row.
                        MaxReason = 15
                        PerPageReason = 5
                        W_tblsplit = 120
                        H_tblsplit = 100
                        W_SP = 127
                        H_SP = 107

                    ElseIf screenHeight >= 900 And screenWidth >= 1280 Then
                        If Demo = "Y" Then
                            MaxTable = 3
                        Else
                            MaxTable = 70
                        End If
                        W = 108
                        H = 88
                        fontHeight_table = 27
                        ' Only this general branch takes kitchen paging and food-button size from
                        ' the shared Kit and Food settings. The other branches hard-code them.
                        PerPageKT = Kit_Max_Button_row

                        Maxkitdisplay = Kit_Max_Button_page
                        H_Kt = 120
                        W_Kt = 184
                        B_hight = 60
                        H_foodgrp = 65
                        W_foodgrp = 115
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = GFood_Max_Button_page
                        End If
                        PerPageFoodgroup = GFood_Max_Button_row
                        fontHeight_group = 13

                        W_foodlist = Food_Btn_wide
                        H_foodlist = Food_Btn_Height
                        If Demo = "Y" Then
                            MaxFoodlist = 20
                        Else
                            MaxFoodlist = Food_Max_Button_page
                        End If
                        PerPageFoodlist = Food_Max_Button_row
                        fontHeight_foodlist = 12
                        fontHeight_foodlist2 = 9
                        fontHeight_foodpic = 12
                        MaxEmpbtn = Emp_Max_Button_page
                        PerPageEmp = Emp_Max_Button_row
                        W_Emp = 125
                        H_Emp = 70
                        fontHeight_orderlist1 = 12
                        fontHeight_orderlist2 = 276
                        H_foodSp = 65
                        W_foodSp = 94
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = SPFood_Max_Button_page
                        End If
                        PerPageSP = SPFood_Max_Button_row

                        H_Reason = 100
                        W_Reason = 125
                        fontHeight_reason = 12
                        MaxReason = Reason_Max_Button_page
                        PerPageReason = Reason_Max_Button_row
                        W_tblsplit = 120
                        H_tblsplit = 100
                        W_SP = 127
                        H_SP = 107

                    ElseIf screenHeight = 720 And screenWidth = 1280 Then

                        If Demo = "Y" Then
                            MaxTable = 3
                        Else
                            MaxTable = 70
                        End If
                        W = 108
                        H = 70
                        fontHeight_table = 22
                        PerPageKT = 6
                        Maxkitdisplay = 36
                        H_Kt = 108
                        W_Kt = 184
                        B_hight = 35

                        H_foodgrp = 55
                        W_foodgrp = 115
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = 20
                        End If
                        PerPageFoodgroup = 10
                        fontHeight_group = 10

                        W_foodlist = 102
                        H_foodlist = 83
                        If Demo = "Y" Then
                            MaxFoodlist = 20
                        Else
                            MaxFoodlist = 30
                        End If
                        PerPageFoodlist = 6
                        fontHeight_foodlist = 10
                        fontHeight_foodlist2 = 9
                        fontHeight_foodpic = 9
                        fontHeight_orderlist1 = 9
                        fontHeight_orderlist2 = 276
                        MaxEmpbtn = Emp_Max_Button_page
                        PerPageEmp = Emp_Max_Button_row
                        W_Emp = 125
                        H_Emp = 70
                        H_foodSp = 60
                        W_foodSp = 97
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = SPFood_Max_Button_page
                        End If
                        PerPageSP = SPFood_Max_Button_row

                        H_Reason = 85
                        W_Reason = 122
                        fontHeight_reason = 11
                        MaxReason = Reason_Max_Button_page
                        PerPageReason = Reason_Max_Button_row
                        W_tblsplit = 125
                        H_tblsplit = 85
                        W_SP = 126
                        H_SP = 85

                        ' The 1280x720, 1280x768-800 and fallback branches call
                        ' check_environment_menu. Only the fallback also calls the two table
                        ' checks.
                        objAcc.check_environment_menu()
                    ElseIf screenHeight <= 800 And screenHeight >= 768 And screenWidth = 1280 Then

                        If Demo = "Y" Then
                            MaxTable = 3
                        Else
                            MaxTable = 70
                        End If
                        W = 108
                        H = 70
                        fontHeight_table = 22
                        PerPageKT = 6
                        Maxkitdisplay = 36
                        H_Kt = 108
                        W_Kt = 184
                        B_hight = 35

                        H_foodgrp = 55
                        W_foodgrp = 115
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = 20
                        End If
                        PerPageFoodgroup = 10
                        fontHeight_group = 10


                        W_foodlist = 123
                        H_foodlist = 83
                        If Demo = "Y" Then
                            MaxFoodlist = 20
                        Else
                            MaxFoodlist = 30
                        End If
                        PerPageFoodlist = 5
                        fontHeight_foodlist = 10
                        fontHeight_foodlist2 = 9
                        fontHeight_foodpic = 10
                        fontHeight_orderlist1 = 9
                        fontHeight_orderlist2 = 276
                        H_foodSp = 60
                        W_foodSp = 94
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = 20
                        End If
                        PerPageSP = 5


                        MaxEmpbtn = 30
                        PerPageEmp = 5
                        W_Emp = 120
                        H_Emp = 70

                        H_Reason = 85
                        W_Reason = 122
                        fontHeight_reason = 11
                        MaxReason = 15
                        PerPageReason = 5
                        W_tblsplit = 125
                        H_tblsplit = 85
                        W_SP = 126
                        H_SP = 85
                        objAcc.check_environment_menu()
                    Else
                        If Demo = "Y" Then
                            MaxTable = 3
                        Else
                            MaxTable = 70
                        End If
                        W = 90
                        H = 70
                        fontHeight_table = 22
                        PerPageKT = 5

                        Maxkitdisplay = 25
                        H_Kt = 108
                        W_Kt = 171
                        B_hight = 30

                        H_foodgrp = 50
                        W_foodgrp = 100
                        If Demo = "Y" Then
                            MaxFoodgroup = 4
                        Else
                            MaxFoodgroup = 18
                        End If
                        PerPageFoodgroup = 9
                        fontHeight_group = 10

                        W_foodlist = 94
                        H_foodlist = 80
                        If Demo = "Y" Then
                            MaxFoodlist = 20
                        Else
                            MaxFoodlist = 30
                        End If
                        PerPageFoodlist = 5
                        fontHeight_foodlist = 9
                        fontHeight_foodlist2 = 8
                        fontHeight_orderlist1 = 9
                        ' The fallback branch uses 165 here, while every other branch uses 276.
                        fontHeight_orderlist2 = 165
                        fontHeight_foodpic = 10
                        H_foodSp = 57
                        W_foodSp = 78
                        If Demo = "Y" Then
                            MaxSP = 10
                        Else
                            MaxSP = 20
                        End If
                        PerPageSP = 5


                        MaxEmpbtn = 30
                        PerPageEmp = 5
                        W_Emp = 120
                        H_Emp = 70


                        H_Reason = 70
                        W_Reason = 95
                        fontHeight_reason = 10
                        MaxReason = 15
                        PerPageReason = 5
                        W_tblsplit = 98
                        H_tblsplit = 80
                        W_SP = 99
                        H_SP = 81


                        objAcc.check_environment_menu()
                        objAcc.check_environment_table()
                        objAcc.check_environment_table_plan()

                    End If

                    ' Same flags as in LogIn_FormClosed, so every thread started here is the one
                    ' aborted when this form closes.
                    If Bill_Print = "Y" OrElse Easy_Receipt_Print = "Y" Then
                        m_MessageMonitorThread = MessageMonitorThread2.GetInstance
                        m_MessageMonitorThread.Start()
                    End If
                    If Receipt_Print = "Y" Then
                        m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance
                        m_MessageMonitorThread3.Start()
                    End If
                    ' The level text must match exactly. "Level 1 - Employee" opens Table_frm,
                    ' "Level 0 - Display" opens Table_frm2 if Show_monitor_display is "Y", and
                    ' every other level opens MainMenu. The three branches otherwise repeat the
                    ' same setup order.
                    If UserDetail(1) = "Level 1 - Employee" Then
                        Loginpass = True
                        objAcc.create_all_folder()
                        objAcc.define_setting()
                        If IsClient_version = "N" Then
                            ' check_position runs only on the non-client version. checkprinter
                            ' runs for both.
                            objAcc.check_position()
                        End If

                        objAcc.checkprinter()

                        ' Images are copied from the server only on a client with update_program
                        ' "E" whose local SavePath differs from programSavePath. The box offers
                        ' only OK, so it acts as a notice before the copy starts.
                        If IsClient_version = "Y" AndAlso update_program = "E" AndAlso programSavePath <> SavePath Then

                            Dim ans As DialogResult
                            ans = MessageBox.Show("โปรดรอซักครู่ โปรแกรมกำลังทำการคัดลอกไฟล์รูปภาพจากเครื่อง server", "ผลการทำงาน", MessageBoxButtons.OK)
                            If ans = System.Windows.Forms.DialogResult.OK Then
                                Me.Cursor = Cursors.WaitCursor
                                objAcc.CopyDirectory(programSavePath, SavePath, False)
                                ' A True result does nothing more. False means the server config
                                ' file was not found and only a message is shown; the login goes
                                ' on.
                                If objAcc.update_appconfig() Then
                                Else
                                    MsgBox("ไม่พบตำแหน่ง File Config ของเครื่อง Server ที่คุณระบุ")
                                End If

                                Me.Cursor = Cursors.Default

                            End If

                        End If
                        If ActivePrintserver = "Y" Then
                            open_ManagePrinter()
                        End If

                        Me.Cursor = Cursors.Default
                        ' check_pos_date runs before the next form is shown, so pos_date is
                        ' already set when that form loads.
                        check_pos_date()
                        Table_frm.Show()

                        ' The form is hidden rather than closed, because closing would run
                        ' LogIn_FormClosed and abort the monitor threads just started.
                        ' SetVisibleCore maximizes it again when it is shown later.
                        Me.Hide()

                    ElseIf UserDetail(1) = "Level 0 - Display" Then
                        If Show_monitor_display = "Y" Then
                            Loginpass = True
                            Loginpass = True
                            objAcc.create_all_folder()
                            objAcc.define_setting()
                            If IsClient_version = "N" Then
                                objAcc.check_position()
                            End If

                            objAcc.checkprinter()

                            If IsClient_version = "Y" AndAlso update_program = "E" AndAlso programSavePath <> SavePath Then
                                Dim ans As DialogResult
                                ans = MessageBox.Show("โปรดรอซักครู่ โปรแกรมกำลังทำการคัดลอกไฟล์รูปภาพจากเครื่อง server", "ผลการทำงาน", MessageBoxButtons.OK)
                                If ans = System.Windows.Forms.DialogResult.OK Then
                                    Me.Cursor = Cursors.WaitCursor
                                    objAcc.CopyDirectory(programSavePath, SavePath, False)

                                    If objAcc.update_appconfig() Then
                                    Else
                                        MsgBox("ไม่พบตำแหน่ง File Config ของเครื่อง Server ที่คุณระบุ")
                                    End If

                                    Me.Cursor = Cursors.Default
                                End If

                            End If
                            If ActivePrintserver = "Y" Then
                                open_ManagePrinter()
                            End If

                            Me.Cursor = Cursors.Default
                            check_pos_date()
                            Table_frm2.Show()

                            Me.Hide()
                        Else
                            PasswordTextBox.Text = ""
                            System.Windows.Forms.MessageBox.Show("โปรแกรมของคุณเป็น Version Standalone ไม่เปิดใช้งานสำหรับฟังก์ Monitor ข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Else
                        Loginpass = True
                        objAcc.create_all_folder()
                        objAcc.define_setting()
                        If IsClient_version = "N" Then
                            objAcc.check_position()
                        End If
                        objAcc.checkprinter()

                        If IsClient_version = "Y" AndAlso update_program = "E" AndAlso programSavePath <> SavePath Then
                            Dim ans As DialogResult
                            ans = MessageBox.Show("โปรดรอซักครู่ โปรแกรมกำลังทำการคัดลอกไฟล์รูปภาพจากเครื่อง server", "ผลการทำงาน", MessageBoxButtons.OK)
                            If ans = System.Windows.Forms.DialogResult.OK Then
                                Me.Cursor = Cursors.WaitCursor
                                objAcc.CopyDirectory(programSavePath, SavePath, False)

                                If objAcc.update_appconfig() Then
                                Else
                                    MsgBox("ไม่พบตำแหน่ง File Config ของเครื่อง Server ที่คุณระบุ")
                                End If

                                Me.Cursor = Cursors.Default
                            End If

                        End If
                        If ActivePrintserver = "Y" Then
                            open_ManagePrinter()
                        End If

                        Me.Cursor = Cursors.Default
                        check_pos_date()
                        MainMenu.Show()

                        Me.Hide()
                        ' Loginpass is True while MainMenu.Show runs and is reset to False
                        ' afterwards. In the other two level branches it stays True.
                        Loginpass = False

                    End If

                Else
                    'Pass Invalid
                    System.Windows.Forms.MessageBox.Show("Password ไม่ถูกต้อง โปรดตรวจสอบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' A wrong password only clears the box. There is no attempt counter.
                    If Len(PasswordTextBox.Text) > 0 Then
                        PasswordTextBox.Text = ""

                    End If


                End If

            Else
                ' ManagePathDbtype is set to "Login" before Show, on the client or stand-alone
                ' form as appropriate, and this form hides.
                If IsClient_version = "Y" Then
                    ManagePathDb2.ManagePathDbtype = "Login"
                    ManagePathDb2.Show()
                    Me.Hide()
                Else
                    ManagePathDb.ManagePathDbtype = "Login"
                    ManagePathDb.Show()
                    Me.Hide()
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Keeps the single open business day in pos_date and sets the shared pos_date text. An empty
    ''' table gets today. A closed row is archived to trn_pos_date and replaced with today. An open
    ''' row for today is kept. An open row for an earlier day is either kept, with a warning, or
    ''' closed and replaced, depending on Check_transaction and the user's answer. Only the first
    ''' row returned is examined.
    ''' </summary>
    Private Sub check_pos_date()

        Dim Sql As String
        Dim check As Integer
        Dim dt1 As DataTable
        Dim lastdate As String
        Dim sqlin As String
        Dim sqlin2 As String

        Dim delsql As String
        Dim tran As String
        Dim updatesql As String
        Sql = "select * from pos_date"
        check = 0

        lastdate = Format(DateAdd(DateInterval.Day, 1, Now), "dd/MM/yyyy")
        dt1 = New DataTable
        ' The stored day is the first 10 characters of ChgDate mode 0 for now. CreateDate comes
        ' from the database's own getdate().
        sqlin = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(Now, 0).Substring(0, 10) & "','Open',getdate())"
        sqlin2 = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(lastdate, 0) & "','Open',getdate())"

        delsql = "delete from pos_date"
        ' insert ... select * copies columns by position, so trn_pos_date must have the same
        ' column count and order as pos_date.
        tran = "insert into trn_pos_date select * from pos_date"
        updatesql = "update pos_date set Dstatus = 'Close' where Dstatus = 'Open'"
        dt1 = objAcc.GetDataTable(Sql, "")
        If dt1.Rows.Count = 0 Then
            objAcc.ExecNonquery(sqlin)
            pos_date = Format(Now, "dd/MM/yyyy")
        Else
            If dt1.Rows(0)("Dstatus") = "Close" Then
                ' Rows are archived before the delete, so the closed day survives in trn_pos_date.
                objAcc.ExecNonquery(tran)
                objAcc.ExecNonquery(delsql)
                objAcc.ExecNonquery(sqlin)
                pos_date = Format(Now, "dd/MM/yyyy")
            Else
                ' Both dates are compared through ChgDate mode 2, so an open row for today is
                ' reused without any write.
                If objgen.ChgDate(dt1.Rows(0)("pos_date"), 2) = objgen.ChgDate(Now, 2) Then
                    ' Substring(0, 10) needs at least 10 characters in the stored value's text, or
                    ' it throws.
                    pos_date = dt1.Rows(0)("pos_date").ToString.Substring(0, 10)
                Else
                    ' When Check_transaction is False the old day stays current and the method
                    ' returns, so the business day cannot roll over this way.
                    If objAcc.Check_transaction() = False Then
                        pos_date = dt1.Rows(0)("pos_date").ToString.Substring(0, 10)
                        MessageBox.Show("คุณยังไม่ได้ทำการปิดสิ้นวัน สำหรับข้อมูลวันที่ " & dt1.Rows(0)("pos_date").ToString.Substring(0, 10) & " และยังมีบางโต๊ะไม่ได้รับชำระเงิน โปรดรับชำระและเรียบร้อยและสำเนาข้อมูลก่อนเริ่มทำรายการของวันใหม่", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return
                    Else
                        If MessageBox.Show("คุณยังไม่ได้ทำการปิดสิ้นวัน สำหรับข้อมูลวันที่ " & dt1.Rows(0)("pos_date").ToString.Substring(0, 10) & " ต้องการปิดสิ้นวันตอนนี้เลยหรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            ' Open rows are marked Close first, so the archived copy records the
                            ' day as closed before it is deleted and today is inserted.
                            objAcc.ExecNonquery(updatesql)
                            objAcc.ExecNonquery(tran)
                            objAcc.ExecNonquery(delsql)
                            objAcc.ExecNonquery(sqlin)
                            pos_date = Format(Now, "dd/MM/yyyy")
                        Else
                            pos_date = dt1.Rows(0)("pos_date").ToString.Substring(0, 10)
                        End If

                    End If
                End If


            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts the external print program from the Print_Server folder under the startup path,
    ''' unless a process named ManagePrint is already running, in which case the running one is left
    ''' alone. A failing Process.Start, such as a missing file, only shows a message and the login
    ''' continues.
    ''' </summary>
    Private Sub open_ManagePrinter()
        Dim alreadyRunning As Integer
        alreadyRunning = Process.GetProcessesByName("ManagePrint").Length
        If alreadyRunning >= 1 Then
        Else


            Try
                Dim proc As New Process
                proc.StartInfo.FileName = Application.StartupPath + "\Print_Server\ManagePrint.exe"
                proc.Start()
            Catch ex As Exception
                MsgBox("ไม่พบโปรแกรมสำหรับสั่งพิมพ์ โปรดติดต่อเจ้าหน้าที่ระบบ")
                'Creates a message telling the user the desired file could not be opened
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The digit buttons b0 to b9 each append their digit, so the keypad and the keyboard edit the
    ''' same text that LoginPG reads.
    ''' </summary>
    Private Sub b0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b0.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "0"
    End Sub

    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "1"
    End Sub

    Private Sub b2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b2.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "2"
    End Sub

    Private Sub b3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b3.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "3"
    End Sub

    Private Sub b4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b4.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "4"
    End Sub

    Private Sub b5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b5.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "5"
    End Sub

    Private Sub b6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b6.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "6"
    End Sub

    Private Sub b7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b7.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "7"
    End Sub

    Private Sub b8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b8.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "8"
    End Sub

    Private Sub b9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b9.Click
        PasswordTextBox.Text = PasswordTextBox.Text & "9"
    End Sub

    ''' <summary>
    ''' Focus goes back to the password box so a following Enter key reaches
    ''' PasswordTextBox_KeyPress.
    ''' </summary>
    Private Sub bc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bc.Click
        If Len(PasswordTextBox.Text) > 0 Then
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()

        End If
    End Sub

    Private Sub ใสLOGOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ใสLOGOToolStripMenuItem.Click
        ' FileName is cleared first. A cancelled dialog then leaves it empty and falls into the
        ' empty ElseIf, so nothing changes.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"

        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then

            Dim FileInf As New FileInfo(OpenFileDialog1.FileName)

            ' This branch needs one of the extensions, so FileName is not empty here and the test
            ' comes down to whether the file exists.
            If Not FileInf.Exists AndAlso OpenFileDialog1.FileName <> "" Then
                PictureBox2.Image = Nothing
            Else
                PictureBox2.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                Intro_logo = OpenFileDialog1.FileName
                ' The path goes into the shared global and into the app config, which is where
                ' LogIn_Load reads Intro_logo on the next start.
                AppConfigFileSettings.UpdateAppSettings("Intro_logo", OpenFileDialog1.FileName)
            End If

        ElseIf OpenFileDialog1.FileName = "" Then
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง  โปรดใช้ไฟล์ .png .gif หรือ.jpg")
        End If

    End Sub

    ''' <summary>
    ''' Clearing the setting to "" makes LogIn_Load skip the logo on later starts.
    ''' </summary>
    Private Sub ไมใสLOGOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใสLOGOToolStripMenuItem.Click
        Intro_logo = ""
        AppConfigFileSettings.UpdateAppSettings("Intro_logo", "")
        PictureBox2.Image = Nothing


    End Sub

    Private Sub เปลยนภาพพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles เปลยนภาพพนหลงToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then
            Dim FileInf As New FileInfo(OpenFileDialog1.FileName)

            If Not FileInf.Exists AndAlso OpenFileDialog1.FileName <> "" Then
                ' A chosen file that does not exist puts back the built-in background resource.
                Me.BackgroundImage = My.Resources.Food_Meat_2956_b
            Else
                Me.BackgroundImage = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                ' Stretch is set only for a chosen image. The built-in resource keeps the form's
                ' existing layout.
                Me.BackgroundImageLayout = ImageLayout.Stretch

                bg_logoff = OpenFileDialog1.FileName
                AppConfigFileSettings.UpdateAppSettings("bg_logoff", OpenFileDialog1.FileName)
            End If
        ElseIf OpenFileDialog1.FileName = "" Then
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
        End If

    End Sub

    Private Sub ไมใสภาพพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใสภาพพนหลงToolStripMenuItem.Click
        ' Clearing bg_logoff means LogIn_Load no longer replaces the background, and the built-in
        ' image is shown now.
        bg_logoff = ""
        AppConfigFileSettings.UpdateAppSettings("bg_logoff", "")
        Me.BackgroundImage = My.Resources.Food_Meat_2956_b
    End Sub

    Private Sub PasswordTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        ' Enter runs the same login as the buttons but does not set POS_language, so the shared
        ' language keeps whatever value it already had.
        If e.KeyChar = Chr(Keys.Enter) Then '# Enter
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            LoginPG()
            Me.Cursor = Windows.Forms.Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' The English entry button. Setting the language here does not relabel this form, since
    ''' EngClass.CheckLang_LogIn runs only in LogIn_Load.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        POS_language = "English"
        LoginPG()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
End Class
