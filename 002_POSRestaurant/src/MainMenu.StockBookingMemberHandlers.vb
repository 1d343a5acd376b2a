Imports System.Management
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the stock form when CheckRole grants "Stock". Otherwise, after the user presses OK, it
    ''' asks for another employee's code through LogInauthen and opens the form only if that
    ''' dialog's password box is left non-empty. The main menu is hidden and shadow_frm shown first,
    ''' and ShowDialog then blocks here until the stock form closes; nothing in this handler shows
    ''' the menu again.
    ''' </summary>
    Private Sub Button12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim aut As Boolean = CheckRole("Stock", False)
        If aut Then
            Me.Hide()
            shadow_frm.Show()
            stock.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการข้อมูลคลังสินค้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' The dialog is given the same permission name as the CheckRole call above, along
                ' with its caption, before it opens.
                LogInauthen.type = "Stock"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีจัดการข้อมูลคลังสินค้า"
                LogInauthen.ShowDialog()
                ' The only test after the dialog closes is whether its password box holds any
                ' text; a dialog closed with an empty box leaves the menu as it was.
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    stock.ShowDialog()
                End If

            End If
        End If
    End Sub
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Same flow as Button12 with the "Booking" right, leading to frmSearchBook instead of the
    ''' stock form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim aut As Boolean = CheckRole("Booking", False)
        If aut Then
            Me.Hide()
            shadow_frm.Show()
            frmSearchBook.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์รับจองโต๊ะ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "Booking"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์รับจองโต๊ะ"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    frmSearchBook.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow with the "manage_booking" right, opening Setting_Booking; the Reserv_Tool menu
    ''' item below repeats it step for step, so a change to one belongs in both.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim aut As Boolean = CheckRole("manage_booking", False)
        If aut Then
            Me.Hide()
            shadow_frm.Show()
            Setting_Booking.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์แก้ไขค่าเริ่มต้นการจองโต๊ะได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "manage_booking"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์แก้ไขค่าเริ่มต้นการจองโต๊ะได้"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    Setting_Booking.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the picture folder from programSavePath into SavePath and then calls
    ''' update_appconfig, but only when the two paths differ. Equal paths lead to a message telling
    ''' the user where to set the server picture folder, and nothing is copied.
    ''' </summary>
    Private Sub Mstrip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mstrip3.Click
        If programSavePath <> SavePath Then
            ' An OK-only box is used as a notice, so the copy starts as soon as it is dismissed.
            If MessageBox.Show("โปรดรอซักครู่ โปรแกรมกำลังทำการคัดลอกไฟล์รูปภาพจากเครื่อง server", "ผลการทำงาน", _
               MessageBoxButtons.OK) = DialogResult.OK Then
                ' The wait cursor covers both the copy and the config update; a failed update only
                ' shows a message and does not undo the files already copied.
                Me.Cursor = Cursors.WaitCursor
                objSQL.CopyDirectory(programSavePath, SavePath, False)
                If Not objSQL.update_appconfig Then
                    MsgBox("ไม่พบตำแหน่ง File Config ของเครื่อง Server ที่คุณระบุ")
                End If
                Me.Cursor = Cursors.Default
            End If
        Else
            MessageBox.Show("ไม่สามารถ copy file ภาพได้เนื่องจาก คุณยังไม่ได้กำหนดตำแหน่ง Folder ภาพของเครื่องแม่" + vbNewLine + _
            "โปรดไปที่หน้าเมนูหลัก>กำหนด Path ฐานข้อมูล>กำหนด path ของ file ภาพ" + vbNewLine + _
            "แล้วค่อยกลับมาใช้งานฟังก์ชั่นนี้อีกครั้ง")
        End If

    End Sub

    ''' <summary>
    ''' Stores "E" under update_program and keeps Mstrip1 and Mstrip2 as a pair of exclusive
    ''' choices; Mstrip3, the picture copy, is disabled in this mode and enabled again only by
    ''' Mstrip2.
    ''' </summary>
    Private Sub Mstrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mstrip1.Click
        AppConfigFileSettings.UpdateAppSettings("update_program", "E")
        Me.Mstrip1.Checked = True
        Me.Mstrip2.Checked = False
        Mstrip3.Enabled = False
    End Sub

    ''' <summary>
    ''' Counterpart of Mstrip1: stores "M", swaps the check marks and re-enables the picture copy.
    ''' </summary>
    Private Sub Mstrip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mstrip2.Click
        AppConfigFileSettings.UpdateAppSettings("update_program", "M")
        Mstrip2.Checked = True
        Mstrip1.Checked = False
        Mstrip3.Enabled = True
    End Sub

    ''' <summary>
    ''' Menu-item twin of Button27: same "manage_booking" check, same prompt and same
    ''' Setting_Booking form.
    ''' </summary>
    Private Sub กำหนดคาเรมตนการจองโตะToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reserv_Tool.Click
        Dim aut As Boolean = CheckRole("manage_booking", False)
        If aut Then
            Me.Hide()
            shadow_frm.Show()
            Setting_Booking.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์แก้ไขค่าเริ่มต้นการจองโต๊ะได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "manage_booking"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์แก้ไขค่าเริ่มต้นการจองโต๊ะได้"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    Setting_Booking.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes "Y" to the config file and also sets the Auto_gen_memid field, so the running session
    ''' uses the new choice at once instead of on the next read of the config; MemberTool2 does the
    ''' same with "N".
    ''' </summary>
    Private Sub MemberTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberTool.Click
        AppConfigFileSettings.UpdateAppSettings("Auto_gen_memid", "Y")
        MemberTool.Checked = True
        MemberTool2.Checked = False
        Auto_gen_memid = "Y"
    End Sub

    Private Sub MemberTool2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberTool2.Click
        AppConfigFileSettings.UpdateAppSettings("Auto_gen_memid", "N")
        MemberTool.Checked = False
        MemberTool2.Checked = True
        Auto_gen_memid = "N"
    End Sub

    Private Sub จดการระบบToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Resets Check_Kit_Delay to "N" and closes the program. It first asks checkdoc_in_printerQ for
    ''' printers with waiting jobs: an empty string means none, and any other result is shown by
    ''' name and needs an extra OK, because pending kitchen or bill tickets may be lost. Both paths
    ''' then need the admin password typed into Member_cal before anything is written.
    ''' </summary>
    Private Sub STool1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STool1.Click

        Dim sqlStr As String
        Me.Cursor = Cursors.WaitCursor
        Dim printstr As String = objSQL.checkdoc_in_printerQ
        Me.Cursor = Cursors.Default
        If printstr = "" Then
            Member_cal.Text = "โปรดระบุรหัสผ่าน"
            Member_cal.TextBox1.PasswordChar = "*"
            Member_cal.ShowDialog()
            ' The typed text is upper-cased before the equality test, so "abc" and "ABC" both
            ' match an Admin_password stored as "ABC", while a stored value holding lower-case
            ' letters can never match.
            If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                Dim logined As Integer
                AppConfigFileSettings.UpdateAppSettings("Check_Kit_Delay", "N")
                ' logined is 1 only when a user is loaded and Strict_login is "Y"; VB treats the
                ' nonzero Integer as True in the If below.
                If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                    logined = 1
                Else
                    logined = 0
                End If
                If logined Then
                    ' Marks the current employee's tbUser row with status 'D' before exit, keyed
                    ' on Val of UserDetail(0). Val reads only a leading number, e.g. "12A" gives
                    ' 12 and "A12" gives 0.
                    sqlStr = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                    objSQL.ExecNonquery(sqlStr)
                End If
                MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' Application.Exit ends the program right after the notice, so the new setting
                ' only takes effect through the next start and login.
                Application.Exit()
            Else
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
            End If

        Else
            ' Same steps as the branch above, run only after the user confirms with OK despite
            ' waiting print jobs on the listed printers; Cancel leaves every setting unchanged.
            If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & printstr & vbNewLine & _
           "ข้อมูลอาจสูญหาย ยังยืนยันการดำเนินการหรือไม่", _
            "ผลการทำงาน", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Member_cal.Text = "โปรดระบุรหัสผ่าน"
                Member_cal.TextBox1.PasswordChar = "*"
                Member_cal.ShowDialog()
                If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                    Dim sqlStr2 As String
                    Dim logined As Integer
                    AppConfigFileSettings.UpdateAppSettings("Check_Kit_Delay", "N")
                    If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                        logined = 1
                    Else
                        logined = 0
                    End If
                    If logined Then
                        sqlStr2 = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                        objSQL.ExecNonquery(sqlStr2)
                    End If
                    MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                    "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Application.Exit()
                Else
                    MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same flow as STool1 but writes "Y" to Check_Kit_Delay; the two handlers differ only in that
    ''' value.
    ''' </summary>
    Private Sub STool2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STool2.Click

        Dim sqlstr As String
        Me.Cursor = Cursors.WaitCursor
        Dim printstr As String = objSQL.checkdoc_in_printerQ
        Me.Cursor = Cursors.Default
        If printstr = "" Then
            Member_cal.Text = "โปรดระบุรหัสผ่าน"
            Member_cal.TextBox1.PasswordChar = "*"
            Member_cal.ShowDialog()
            If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                Dim logined As Integer
                AppConfigFileSettings.UpdateAppSettings("Check_Kit_Delay", "Y")
                If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                    logined = 1
                Else
                    logined = 0
                End If
                If logined Then
                    sqlstr = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                    objSQL.ExecNonquery(sqlstr)
                End If
                MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Application.Exit()
            Else
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
            End If

        Else
            If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & printstr & vbNewLine & _
           "ข้อมูลอาจสูญหาย ยังยืนยันการดำเนินการหรือไม่", _
            "ผลการทำงาน", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Member_cal.Text = "โปรดระบุรหัสผ่าน"
                Member_cal.TextBox1.PasswordChar = "*"
                Member_cal.ShowDialog()
                If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                    Dim sqlstr2 As String

                    Dim logined As Integer
                    AppConfigFileSettings.UpdateAppSettings("Check_Kit_Delay", "Y")
                    If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                        logined = 1
                    Else
                        logined = 0
                    End If
                    If logined Then
                        sqlstr2 = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                        objSQL.ExecNonquery(sqlstr2)
                    End If
                    MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                        "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Application.Exit()
                Else
                    MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as STool1, writing "N" to ActivePrintserver and, before exiting, ending every
    ''' running process whose main module is ManagePrint.exe.
    ''' </summary>
    Private Sub Mtool31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mtool31.Click

        Dim sqlstr As String
        Me.Cursor = Cursors.WaitCursor
        Dim printstr As String = objSQL.checkdoc_in_printerQ
        Me.Cursor = Cursors.Default
        If printstr = "" Then
            Member_cal.Text = "โปรดระบุรหัสผ่าน"
            Member_cal.TextBox1.PasswordChar = "*"
            Member_cal.ShowDialog()
            If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                Dim logined As Integer
                AppConfigFileSettings.UpdateAppSettings("ActivePrintserver", "N")
                If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                    logined = 1
                Else
                    logined = 0
                End If
                If logined Then
                    sqlstr = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                    objSQL.ExecNonquery(sqlstr)
                End If
                Dim prc As Process
                Dim procs As Process()
                Me.Cursor = Cursors.WaitCursor
                procs = System.Diagnostics.Process.GetProcesses()
                ' Reading MainModule throws for processes this program may not inspect, such as
                ' system processes or ones of another bitness. That is why each check sits in its
                ' own Try with an empty Catch: such processes are skipped and the loop goes on.
                For Each prc In procs
                    Try
                        If prc.MainModule.ModuleName = "ManagePrint.exe" Then
                            prc.Kill()
                        End If
                    Catch
                    End Try
                Next prc
                Me.Cursor = Cursors.Default
                MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Application.Exit()
            Else
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
            End If

        Else
            ' Confirmed-despite-pending-jobs branch; it repeats the password check, config write,
            ' status update and process kill of the branch above.
            If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & printstr & vbNewLine & _
           "ข้อมูลอาจสูญหาย ยังยืนยันการดำเนินการหรือไม่", _
            "ผลการทำงาน", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Member_cal.Text = "โปรดระบุรหัสผ่าน"
                Member_cal.TextBox1.PasswordChar = "*"
                Member_cal.ShowDialog()
                If UCase(Member_cal.TextBox1.Text) = Admin_password Then
                    Dim sqlstr2 As String

                    Dim logined As Integer
                    AppConfigFileSettings.UpdateAppSettings("ActivePrintserver", "N")

                    If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                        logined = 1
                    Else
                        logined = 0
                    End If
                    If logined Then
                        sqlstr2 = " update tbUser Set status = 'D' where Emp_ID = " & Val(UserDetail(0))
                        objSQL.ExecNonquery(sqlstr2)
                    End If
                    Dim prc As Process
                    Dim procs As Process()
                    Me.Cursor = Cursors.WaitCursor
                    procs = System.Diagnostics.Process.GetProcesses()
                    For Each prc In procs
                        Try
                            If prc.MainModule.ModuleName = "ManagePrint.exe" Then
                                prc.Kill()
                            End If
                        Catch
                        End Try
                    Next prc
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", _
                                    "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Application.Exit()
                Else
                    MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
                End If
            End If
        End If

    End Sub

End Class
