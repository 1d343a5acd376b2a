' Handles main-menu clicks that reset the print-server setting or open the configuration,
' bill-reprint, move-table and device-list forms. The reset path first asks
' objSQL.checkdoc_in_printerQ whether anything waits in a print queue. If so, the user must also
' press OK on a warning before the shared admin-password check. On a correct password it writes
' ActivePrintserver = Y, marks the logged-in user's tbUser row 'D' under strict login, kills
' ManagePrint.exe processes and exits the application. The other handlers hide this menu and show
' another form, either modally over shadow_frm or modelessly.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub Mtool32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mtool32.Click
        Dim strchkDoc As String

        Me.Cursor = Cursors.WaitCursor
        ' An empty result means nothing is waiting. Any other text is put into the confirmation
        ' message in the Else branch.
        strchkDoc = objSQL.checkdoc_in_printerQ
        Me.Cursor = Cursors.Default

        If strchkDoc = "" Then
            Member_cal.Text = "โปรดระบุรหัสผ่าน"
            Member_cal.TextBox1.PasswordChar = "*"
            Member_cal.ShowDialog()
            ' Only the typed text is upper-cased, so an Admin_password containing lower-case
            ' letters can never match.
            If Member_cal.TextBox1.Text.ToUpper = Admin_password Then
                AppConfigFileSettings.UpdateAppSettings("ActivePrintserver", "Y")

                ' UserDetail(0) is used as the Emp_ID value and is concatenated into the SQL
                ' without quotes.
                If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
                    Dim strUpUser As String
                    strUpUser = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
                    objSQL.ExecNonquery(strUpUser)
                End If

                Me.Cursor = Cursors.WaitCursor
                ' Reading MainModule throws for processes this process cannot inspect. The empty
                ' Catch skips those so the scan goes on to the rest.
                For Each clsProcess As Process In System.Diagnostics.Process.GetProcesses
                    Try
                        If clsProcess.MainModule.ModuleName = "ManagePrint.exe" Then
                            clsProcess.Kill()
                        End If
                    Catch
                    End Try
                Next
                Me.Cursor = Cursors.Default
                MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' The setting is already saved and ManagePrint.exe already stopped before the
                ' exit, so the next start reads the new value.
                Application.Exit()
            Else
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
            End If
        Else
            ' Pressing Cancel ends the handler with nothing changed. OK runs the same password,
            ' update, kill and exit steps as above.
            If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & strchkDoc & vbNewLine & "ข้อมูลอาจสูญหาย ยังยืนยันการดำเนินการหรือไม่", "ผลการทำงาน", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Member_cal.Text = "โปรดระบุรหัสผ่าน"
                Member_cal.TextBox1.PasswordChar = "*"
                Member_cal.ShowDialog()

                If Member_cal.TextBox1.Text.ToUpper = Admin_password Then
                    AppConfigFileSettings.UpdateAppSettings("ActivePrintserver", "Y")

                    If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
                        Dim strUpUser As String
                        strUpUser = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
                        objSQL.ExecNonquery(strUpUser)
                    End If

                    Me.Cursor = Cursors.WaitCursor
                    For Each clsProcess As Process In System.Diagnostics.Process.GetProcesses
                        Try
                            If clsProcess.MainModule.ModuleName = "ManagePrint.exe" Then
                                clsProcess.Kill()
                            End If
                        Catch
                        End Try
                    Next
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("โปรแกรมกำลังจะปิดการทำงาน!! เนื่องคุณได้ทำการกำหนดค่าเริ่มต้นโปรแกรมใหม่ โปรด Login เข้าใช้งานระบบอีกครั้ง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Application.Exit()
                Else
                    MessageBox.Show("รหัสผ่านไม่ถูกต้อง ไม่มีสิทธิ์แก้ไขข้อมูล")
                End If
            End If
        End If
    End Sub

    Private Sub กำหนดจำนวนRecordในหนาToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles กำหนดจำนวนRecordในหนาToolStripMenuItem.Click
        ' shadow_frm is shown behind the modal frmconfig. Nothing in this handler shows the menu
        ' again after the dialog returns.
        Me.Hide()
        shadow_frm.Show()
        frmconfig.ShowDialog()
    End Sub

    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.Hide()
        shadow_frm.Show()
        If ShareValue.POS_language = "English" Then
            ' English labels are applied to re_printbill before it opens only when POS_language is
            ' exactly "English".
            EngClass.CheckLang_reprintbill()
        End If
        re_printbill.ShowDialog()
    End Sub

    Private Sub Button35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' Show is modeless, so this handler returns at once and the menu is hidden while
        ' frm_movetable stays open.
        frm_movetable.Show()
        Me.Hide()
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        frm_dev_list.Show()
        Me.Hide()
    End Sub
End Class
