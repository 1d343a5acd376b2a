' Lets the user edit where the POS program finds its main, print-server and history SQL Server
' databases and its picture folder. On load it splits the three stored connection strings on
' semicolons and fills the text boxes. It also keeps each loaded value in a field as a baseline.
' The three testconnection functions rebuild a connection string from the text boxes and try to
' open it. The save button chains validation, all three tests and a change check before it writes
' the settings and shuts the application down, so a new path only takes effect after the user logs
' in again.
Imports System.Data.SqlClient
Public Class ManagePathDb

    ''' <summary>
    ''' Baseline values captured in Form1_Load; check_changing compares the current text boxes
    ''' against them to decide whether anything needs saving.
    ''' </summary>
    Dim Server_name As String
    Dim Server_name_his As String
    Dim User_name As String
    Dim User_name_His As String
    Dim Pass_w As String
    Dim Pass_w_His As String
    Dim DBName As String
    Dim DBName_PrintServer As String
    Dim DBName_HIS As String
    Dim Gb_POS_Pic As String = ""
    Dim Gb_POS_Server As String = ""
    ''' <summary>
    ''' Set by the caller: "Login" makes the close button exit the application, and any other value
    ''' returns to MainMenu.
    ''' </summary>
    Public ManagePathDbtype As String = ""

    Dim objacc As New Manage.ManageCon

    ''' <summary>
    ''' Opens and immediately closes a connection built from the server, user, password and main
    ''' database boxes; any exception, such as an unreachable server or a bad login, becomes False
    ''' instead of propagating.
    ''' </summary>
    Public Function testconnection() As Boolean
        Try
            Dim con As New SqlConnection
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + txtDBName.Text + ";Password=" + txtPassword.Text + ";"
                .Open()
                .Close()
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same probe as testconnection but against the print-server database name; server and
    ''' credentials are shared with the main database.
    ''' </summary>
    Public Function testconnection_printserver() As Boolean
        Try
            Dim con As New SqlConnection
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + tbxDBPrintserver.Text + ";Password=" + txtPassword.Text + ";"
                .Open()
                .Close()
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same probe against the history database named in TextBox1, again with the shared server and
    ''' credentials.
    ''' </summary>
    Public Function testconnection_history() As Boolean
        Try
            Dim con As New SqlConnection
            With con
                .ConnectionString = "Data Source=" + txtServer.Text + ";Integrated Security=False;User ID=" + txtUser.Text + "; Initial Catalog=" + TextBox1.Text + ";Password=" + txtPassword.Text + ";"
                .Open()
                .Close()
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Dim EngClass As New EngClass
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_ManagePathDb()
        End If


        ' Parsing depends on the segment order written by the save button: 0 Data Source, 1
        ' Initial Catalog, 2 Integrated Security, 3 User ID, 4 Password. For example "Data
        ' Source=S;Initial Catalog=D;Integrated Security=False;User ID=u;Password=p;" yields
        ' txtServer "S", txtDBName "D", txtUser "u" and txtPassword "p". A main string with fewer
        ' than five segments throws on indexing.
        Dim Path() As String = ShareValue.strConn.Split(CChar(";"))
        Dim Path_PrintServer() As String = ShareValue.strConn_PrintServer.Split(CChar(";"))
        Dim PathHis() As String = ShareValue.strConnHis.Split(CChar(";"))


        POS_Pic.Text = ShareValue.SavePath
        txtServer.Text = Path(0).Replace("Data Source=", "")
        txtUser.Text = Path(3).Replace("User ID=", "")
        txtPassword.Text = Path(4).Replace("Password=", "")
        txtDBName.Text = Path(1).Replace("Initial Catalog=", "")
        ' Only the catalog (index 1) is taken from the print-server and history strings, because
        ' this form edits a single server and login for all three databases.
        tbxDBPrintserver.Text = Path_PrintServer(1).Replace("Initial Catalog=", "")
        TextBox1.Text = PathHis(1).Replace("Initial Catalog=", "")


        ' Baseline copies of the loaded values; if these and the boxes differ by even one
        ' character, check_changing reports a change.
        Server_name = Path(0).Replace("Data Source=", "")
        User_name = Path(3).Replace("User ID=", "")
        Pass_w = Path(4).Replace("Password=", "")
        DBName = Path(1).Replace("Initial Catalog=", "")
        DBName_PrintServer = Path_PrintServer(1).Replace("Initial Catalog=", "")
        DBName_HIS = PathHis(1).Replace("Initial Catalog=", "")
        Gb_POS_Pic = POS_Pic.Text

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Each stage runs only if the previous one passed. A failed connection test focuses the
        ' box for that database, and nothing is written until every test passes and at least one
        ' value has changed.
        If validate_field() Then
            If testconnection() Then
                If testconnection_printserver() Then
                    If testconnection_history() Then
                        If check_changing() Then

                            ' All three connection strings are rebuilt in the same segment order
                            ' that Form1_Load parses, so the next load can split them back into
                            ' the boxes.
                            AppConfigFileSettings.UpdateAppSettings("conSQL", "Data Source=" + txtServer.Text + ";Initial Catalog=" + txtDBName.Text + ";Integrated Security=False; " + "User ID=" + txtUser.Text + ";Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("PrintServer", "Data Source=" + txtServer.Text + ";Initial Catalog=" + tbxDBPrintserver.Text + ";Integrated Security=False; " + "User ID=" + txtUser.Text + ";Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("conSQLH", "Data Source=" + txtServer.Text + ";Initial Catalog=" + TextBox1.Text + ";Integrated Security=False; " + "User ID=" + txtUser.Text + ";Password=" + txtPassword.Text + ";")
                            AppConfigFileSettings.UpdateAppSettings("SavePath", POS_Pic.Text)
                            ' The print-server string is written a second time through
                            ' UpdateAppSettings_PrintServer in addition to the PrintServer key
                            ' above.
                            AppConfigFileSettings.UpdateAppSettings_PrintServer("PrintServer", "Data Source=" + txtServer.Text + ";Initial Catalog=" + tbxDBPrintserver.Text + ";Integrated Security=False; " + "User ID=" + txtUser.Text + ";Password=" + txtPassword.Text + ";")
                            MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดตำแหน่งฐานข้อมูลใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                            Me.Cursor = Cursors.WaitCursor
                            ' Ends every running process whose main module is ManagePrint.exe.
                            ' Reading MainModule can throw for processes this program cannot
                            ' inspect, and the empty Catch skips those so the loop continues.
                            For Each p In System.Diagnostics.Process.GetProcesses()
                                Try
                                    If p.MainModule.ModuleName = "ManagePrint.exe" Then
                                        p.Kill()
                                    End If
                                Catch
                                End Try
                            Next
                            Me.Cursor = Cursors.Default
                            ' Under strict login, the current user's tbUser status is set to 'D'
                            ' before exiting. Single quotes in the employee ID are doubled so it
                            ' stays a valid SQL literal.
                            If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
                                Dim user_last_login As String = " update tbUser Set status = 'D' where Emp_ID = '" & Replace(CStr(ShareValue.UserDetail(0)), "'", "''") & "'"
                                objacc.ExecNonquery(user_last_login)
                            End If

                            Application.Exit()
                        Else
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
    ''' Returns True when any of the seven edited values (server, user, password, three catalog
    ''' names, picture path) differs from its load-time baseline.
    ''' </summary>
    Function check_changing() As Boolean
        If txtServer.Text <> Server_name OrElse txtUser.Text <> User_name OrElse txtPassword.Text <> Pass_w OrElse _
        txtDBName.Text <> DBName OrElse tbxDBPrintserver.Text <> DBName_PrintServer OrElse TextBox1.Text <> DBName_HIS OrElse _
        Gb_POS_Pic <> POS_Pic.Text Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks the boxes in a fixed order and stops at the first empty one, showing a message and
    ''' focusing it; True only when every required box has text.
    ''' </summary>
    Function validate_field() As Boolean

        If txtServer.Text = "" Then

            MsgBox("กรุณาระบุชื่อ Server ")
            txtServer.Focus()
            Return False

        ElseIf txtUser.Text = "" Then

            MsgBox("กรุณาระบุ  Username ")
            txtUser.Focus()
            Return False

        ElseIf txtPassword.Text = "" Then

            MsgBox("กรุณาระบุ  password ในการเข้าใช้งานฐานข้อมูล")
            txtPassword.Focus()
            Return False

        ElseIf txtDBName.Text = "" Then

            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            txtDBName.Focus()
            Return False
        ElseIf tbxDBPrintserver.Text = "" Then

            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            tbxDBPrintserver.Focus()
            Return False
        ElseIf tbxDBPrintserver.Text = "" Then

            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            tbxDBPrintserver.Focus()
            Return False
        ElseIf TextBox1.Text = "" Then

            MsgBox("กรุณาระบุชื่อฐานข้อมูล")
            TextBox1.Focus()
            Return False

        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' When opened from outside the login flow, the form closes together with shadow_frm and
    ''' MainMenu is shown again. From login, it does the same strict-login status update as saving
    ''' and then exits the application.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If ManagePathDbtype <> "Login" Then
            Me.Close()
            shadow_frm.Close()
            MainMenu.Show()
        Else
            If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
                Dim user_last_login As String = " update tbUser Set status = 'D' where Emp_ID = '" & Replace(CStr(ShareValue.UserDetail(0)), "'", "''") & "'"
                objacc.ExecNonquery(user_last_login)
            End If
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Puts the chosen file path into the given text box; Cancel returns early and leaves the box
    ''' unchanged.
    ''' </summary>
    Private Sub initial_dialog(ByVal tbxname As TextBox)
        Dim dialog As New OpenFileDialog()

        dialog.InitialDirectory = "D:\"
        dialog.FileName = ""
        OpenFileDialog1.Filter = ".MDB Files (*.mdb)|*.mdb"

        Dim result As DialogResult = dialog.ShowDialog()
        If result = DialogResult.Cancel Then
            Return
        End If
        tbxname.Text = dialog.FileName
    End Sub

    ''' <summary>
    ''' Manual test buttons: Button1, Button2 and Button3 probe the main, print-server and history
    ''' databases and report the result without saving anything.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If testconnection() Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If testconnection_printserver() Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen folder with a trailing backslash so file names can be appended directly. A
    ''' path of three characters or fewer is a drive root such as "D:\", which already ends in one;
    ''' "D:\Pics" becomes "D:\Pics\".
    ''' </summary>
    Private Sub pic_path_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_path.Click
        Dim dialog As New FolderBrowserDialog()
        With dialog
            .SelectedPath = "D:\"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If dialog.SelectedPath.Length > 3 Then
                    POS_Pic.Text = dialog.SelectedPath & "\"
                Else
                    POS_Pic.Text = dialog.SelectedPath
                End If
            End If
        End With

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If testconnection_history() Then
            MessageBox.Show("ติดต่อฐานข้อมูลสำเร็จ", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("ไม่สามารถติดต่อฐานข้อมูลได้!", "ผลการติดต่อ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
