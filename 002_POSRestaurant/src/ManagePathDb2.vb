' Edits the SQL Server connection settings for three databases (main, print server and history),
' which share one server, login and password, along with an image folder and a config file path.
' On load the current connection strings are split into the text boxes, and the original values
' are kept in fields. Saving validates the fields, tests all three connections in turn and checks
' that something changed. Only then does it write the app settings, end any ManagePrint.exe
' process and exit the application so the user logs in again. The test buttons run the same
' connection checks one at a time.
Imports System.Data.SqlClient

Public Class ManagePathDb2

    ''''''''''''''''''''''''''''''''''Change String ConnectionString''''''''''''''''''''''''''''
    Dim Server_name As String
    Dim Server_name_his As String
    Dim User_name As String
    Dim User_name_His As String
    Dim Pass_w As String
    Dim Pass_w_His As String
    Dim DBName As String
    Dim DBName_PrintServer As String
    Dim DBName_HIS As String

    ''''''''''''''''''''''''''''''''''Change Picture Path''''''''''''''''''''''''''''''''''
    Dim Gb_POS_Pic As String = ""
    Dim Gb_POS_Server As String = ""
    ''' <summary>
    ''' When set to "Login", the close button exits the application instead of returning to
    ''' MainMenu.
    ''' </summary>
    Public ManagePathDbtype As String = ""

    ''' <summary>
    ''' Runs the user-status update before the application exits.
    ''' </summary>
    Dim objacc As New Manage.ManageCon

    ''' <summary>
    ''' Builds a connection string from the text boxes with the main catalog, then opens and closes
    ''' a connection. Any exception gives False, so the cause of the failure is not reported.
    ''' </summary>
    Function testconnection() As Boolean

        Dim con As SqlConnection
        Try
            con = New SqlConnection()
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + txtDBName.Text + ";password=" + txtPassword.Text + ";"
                .Open()
                .Close()

            End With

            con = Nothing
            Return True
        Catch
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Same check as testconnection, but against the print server catalog typed in
    ''' tbxDBPrintserver.
    ''' </summary>
    Function testconnection_printserver() As Boolean

        Dim con As SqlConnection
        Try
            con = New SqlConnection()
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + tbxDBPrintserver.Text + ";password=" + txtPassword.Text + ";"

                .Open()
                .Close()

            End With

            con = Nothing
            Return True
        Catch
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Same check again, against the history catalog in TextBox1.
    ''' </summary>
    Function testconnection_history() As Boolean

        Dim con As SqlConnection
        Try
            con = New SqlConnection()
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + TextBox1.Text + ";Password=" + txtPassword.Text + ";"
                .Open()
                .Close()

            End With

            con = Nothing
            Return True
        Catch
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Switches the form's labels to English when the POS language is English.
    ''' </summary>
    Dim EngClass As New EngClass
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_ManagePathDb2()
        End If

        Dim ArrString As String()
        Dim Arr_PrintServer As String()
        Dim Arr_his As String()

        ' Fields are read by position, so the stored strings must keep the order written on save.
        ' For example, "Data Source=S;Initial Catalog=D;Integrated Security=False; User
        ' ID=u;Password=p;" splits into index 0 "Data Source=S", index 1 "Initial Catalog=D",
        ' index 3 " User ID=u" and index 4 "Password=p".
        ArrString = ShareValue.strConn.Split(";")
        Arr_PrintServer = ShareValue.strConn_PrintServer.Split(";")
        Arr_his = ShareValue.strConnHis.Split(";")

        ''''''''''''''''''''''''''''''''Show Path With Form'''''''''''''''''''''''''''''

        POS_Pic.Text = ShareValue.SavePath
        tbx_server.Text = ShareValue.ServerName
        ' Server, user and password come only from the main string; the print server and history
        ' strings supply just their catalog at index 1.
        txtServer.Text = ArrString(0).Replace("Data Source=", "")
        ' Trim strips the space left before "User ID=" in the saved format, giving "u" rather than
        ' " u".
        txtUser.Text = Trim(ArrString(3).Replace("User ID=", ""))
        ' Replace is case-sensitive, so only a "Password=" prefix with a capital P is removed.
        txtPassword.Text = ArrString(4).Replace("Password=", "")
        txtDBName.Text = ArrString(1).Replace("Initial Catalog=", "")
        tbxDBPrintserver.Text = Arr_PrintServer(1).Replace("Initial Catalog=", "")
        TextBox1.Text = Arr_his(1).Replace("Initial Catalog=", "")

        ' Snapshot of the loaded values, taken before any edits, for check_changing.
        Server_name = ArrString(0).Replace("Data Source=", "")
        User_name = Trim(ArrString(3).Replace("User ID=", ""))
        Pass_w = ArrString(4).Replace("Password=", "")
        DBName = ArrString(1).Replace("Initial Catalog=", "")
        DBName_PrintServer = Arr_PrintServer(1).Replace("Initial Catalog=", "")
        DBName_HIS = Arr_his(1).Replace("Initial Catalog=", "")

        Gb_POS_Pic = POS_Pic.Text
        Gb_POS_Server = tbx_server.Text

    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: field validation, then the main, print server and history
    ''' connections, then the change check. A failure stops the chain, focuses the matching field
    ''' and shows a message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        If validate_field() = True Then
            If testconnection() = True Then
                If testconnection_printserver() = True Then
                    If testconnection_history() = True Then
                        If check_changing() = True Then
                            ' Written in the same segment order that Form_Load splits by index.
                            AppConfigFileSettings.UpdateAppSettings("conSQL", "Data Source=" + txtServer.Text + ";" + "Initial Catalog=" + txtDBName.Text + ";" + "Integrated Security=False; User ID=" + txtUser.Text + ";" + "Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("PrintServer", "Data Source=" + txtServer.Text + ";" + "Initial Catalog=" + tbxDBPrintserver.Text + ";" + "Integrated Security=False; User ID=" + txtUser.Text + ";" + "Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("conSQLH", "Data Source=" + txtServer.Text + ";" + "Initial Catalog=" + TextBox1.Text + ";" + "Integrated Security=False; User ID=" + txtUser.Text + ";" + "Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("SavePath", POS_Pic.Text)
                            AppConfigFileSettings.UpdateAppSettings("ServerName", tbx_server.Text)
                            ' PrintServer is also written to a separate settings store. Its key
                            ' uses lowercase "password=", and Form_Load reads only the catalog
                            ' from that string.
                            AppConfigFileSettings.UpdateAppSettings_PrintServer("PrintServer", "Data Source=" + txtServer.Text + ";" + "Initial Catalog=" + tbxDBPrintserver.Text + ";" + "Integrated Security=False; User ID=" + txtUser.Text + ";" + "password=" + txtPassword.Text + ";")
                            MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดตำแหน่งฐานข้อมูลใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            ''''''''''''''''''''''''''''''''Close Form print'''''''''''''''''''''''''''''
                            Me.Cursor = Cursors.WaitCursor
                            ' Every running process is checked. Reading MainModule can throw for
                            ' processes that cannot be inspected, and the empty Catch skips those
                            ' so the loop carries on.
                            Dim pProcessA() As Process = Process.GetProcesses()
                            Dim P As Process
                            For Each P In pProcessA
                                Try
                                    If P.MainModule.ModuleName = "ManagePrint.exe" Then
                                        P.Kill()
                                    End If
                                Catch
                                End Try
                            Next
                            Me.Cursor = Cursors.Default
                            ' When a user is logged in and Strict_login is "Y", that user's tbUser
                            ' status is set to 'D' before exit, with UserDetail(0) used as Emp_ID.
                            If ShareValue.UserDetail.Count > 0 Then
                                If ShareValue.Strict_login = "Y" Then
                                    Dim sql As String
                                    sql = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
                                    objacc.ExecNonquery(sql)
                                End If

                            End If
                            ' The application exits after a save so that the new settings take
                            ' effect at the next login.
                            Application.Exit()

                        Else
                            ' Reached when validation and all three connections pass but no value
                            ' differs from the one loaded.
                            MessageBox.Show("คุณไม่ได้ทำการแก้ไข Path ใดๆ โปรดกดปุ่มปิดหน้าจอ หากต้องการกลับไปทำงานยังเมนูหลัก", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        TextBox1.Focus()
                        MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลประวัติที่คุณกำหนดได้ โปรดตรวจสอบ โดยการ Test Connection", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    End If
                Else
                    tbxDBPrintserver.Focus()
                    MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูล PrintServer ที่คุณกำหนดได้ โปรดตรวจสอบ โดยการ Test Connection", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If


            Else
                txtDBName.Focus()
                MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลหลักที่คุณกำหนดได้ โปรดตรวจสอบ โดยการ Test Connection", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first field that differs from its loaded value, and False only when all
    ''' eight match exactly.
    ''' </summary>
    Public Function check_changing() As Boolean
        If txtServer.Text <> Server_name Then
            Return True
        ElseIf txtUser.Text <> User_name Then
            Return True
        ElseIf txtPassword.Text <> Pass_w Then
            Return True
        ElseIf txtDBName.Text <> DBName Then
            Return True
        ElseIf DBName_PrintServer <> tbxDBPrintserver.Text Then
            Return True
        ElseIf DBName_HIS <> TextBox1.Text Then
            Return True
        ElseIf Gb_POS_Server <> tbx_server.Text Then
            Return True
        ElseIf Gb_POS_Pic <> POS_Pic.Text Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Fields are checked in form order. The first empty one shows a message, gets focus and
    ''' returns False.
    ''' </summary>
    Public Function validate_field() As Boolean

        If txtServer.Text = "" Then
            MsgBox("กรุณาระบุชื่อ Server ")
            txtServer.Focus()
            Return False
        End If

        If txtUser.Text = "" Then
            MsgBox("กรุณาระบุ  Username ")
            txtUser.Focus()
            Return False
        End If

        If txtPassword.Text = "" Then
            MsgBox("กรุณาระบุ  password ในการเข้าใช้งานฐานข้อมูล")
            txtPassword.Focus()
            Return False
        End If

        If txtDBName.Text = "" Then
            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            txtDBName.Focus()
            Return False
        End If


        If tbxDBPrintserver.Text = "" Then
            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            tbxDBPrintserver.Focus()
            Return False
        End If

        If TextBox1.Text = "" Then
            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            TextBox1.Focus()
            Return False
        End If

        If POS_Pic.Text = "" Then
            MsgBox("กรุณาเลือกตำแหน่งเริ่มต้นสำหรับเก็บรูปภาพที่ใช้ในโปรแกรม")
            POS_Pic.Focus()
            Return False
        End If

        ' The config path must contain "POS Restaurant.exe.config" with exact case. For example,
        ' "D:\App\POS Restaurant.exe.config" passes, while "D:\App\app.config" fails.
        If tbx_server.Text.IndexOf("POS Restaurant.exe.config") < 0 Then
            tbx_server.Focus()
            MsgBox("คุณระบุข้อมูลของ File Config ไม่ถูกต้อง")
            Return False
        End If


        Return True
    End Function

    ''' <summary>
    ''' When the form was opened from the main menu, it closes and the menu is shown again. When it
    ''' was opened from login, the same logout update runs and the application exits.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        If ManagePathDbtype <> "Login" Then
            Me.Close()
            shadow_frm.Close()
            MainMenu.Show()
        Else
            If ShareValue.UserDetail.Count > 0 Then
                If ShareValue.Strict_login = "Y" Then
                    Dim sql As String
                    sql = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
                    objacc.ExecNonquery(sql)
                End If

            End If
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a .config file into the given text box. Cancel leaves the box unchanged.
    ''' </summary>
    Private Sub initial_dialog(ByVal tbxname As TextBox)

        Dim dialog = New OpenFileDialog()
        dialog.InitialDirectory = "D:\"
        dialog.FileName = ""
        dialog.Filter = "Config Files (*.config)|*.config"
        Dim sr As DialogResult = dialog.ShowDialog()
        If sr = DialogResult.Cancel Then
            Exit Sub
        End If
        tbxname.Text = dialog.FileName

    End Sub

    ''' <summary>
    ''' Tests only the main database, using whatever is currently in the text boxes.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If testconnection() = True Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If testconnection_printserver() = True Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' A trailing backslash is added unless the path is three characters or fewer. A drive root
    ''' such as "D:\" already ends in one and stays as it is, while "D:\Pics" becomes "D:\Pics\".
    ''' </summary>
    Private Sub pic_path_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_path.Click
        Dim myFolderBrowserDialog As New FolderBrowserDialog
        With myFolderBrowserDialog
            .SelectedPath = "D:\"
            If .ShowDialog() = DialogResult.OK Then
                If myFolderBrowserDialog.SelectedPath.Length > 3 Then
                    POS_Pic.Text = myFolderBrowserDialog.SelectedPath + "\"
                Else
                    POS_Pic.Text = myFolderBrowserDialog.SelectedPath
                End If

            End If
        End With

    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        initial_dialog(tbx_server)
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Tests only the history database catalog in TextBox1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If testconnection_history() = True Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
