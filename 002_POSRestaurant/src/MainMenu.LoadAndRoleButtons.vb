Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Dim EngClass As New EngClass

    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_MainMenu()
        End If
        ' The late-ticket monitor runs only when STool2 «เปิด» has written Check_Kit_Delay = "Y".
        If ShareValue.Check_Kit_Delay = "Y" Then
            m_Thread = MessageMonitorThread.GetInstance
            m_Thread.Start()
        End If
        ' Ticks as the click handlers leave them.
        Mstrip1.Checked = (ShareValue.update_program = "E")
        Mstrip2.Checked = Not Mstrip1.Checked
        Mstrip3.Enabled = Mstrip2.Checked
        MemberTool2.Checked = (ShareValue.Auto_gen_memid = "N")
        MemberTool.Checked = Not MemberTool2.Checked
        MHistoryToolStripMenuItem.Checked = (ShareValue.select_database_history = "Y")
        MToolStripMenuItem.Checked = Not MHistoryToolStripMenuItem.Checked
        STool2.Checked = (ShareValue.Check_Kit_Delay = "Y")
        STool1.Checked = Not STool2.Checked
        Mtool32.Checked = (ShareValue.ActivePrintserver = "Y")
        Mtool31.Checked = Not Mtool32.Checked
        ' Features switched on or off by ShareValue switches that nothing else reads.
        Button5.Enabled = (ShareValue.Show_reserve = "Y")
        Button27.Enabled = Button5.Enabled
        MReserv_Tool.Enabled = Button5.Enabled
        Button22.Enabled = (ShareValue.Show_alcohol = "Y")
        ToolStripMenuItem.Enabled = Button22.Enabled
    End Sub

    ''' <summary>
    ''' F2 opens Setting_password, which hides this menu when the admin password opens setting_admin. It only
    ''' hides itself, so it is shown modeless: a hidden modal dialog would leave this menu disabled under Mono.
    ''' </summary>
    Private Sub MainMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Setting_password.Show()
        End If
    End Sub

    ''' <summary>
    ''' The role check of MainMenu's buttons, Printer_menu's and re_printbill's roll-back: True when the user has the role, or when a
    ''' user who has it enters a password in LogInauthen.
    ''' </summary>
    Public Shared Function AllowRole(ByVal role As String, ByVal actionName As String) As Boolean
        If ShareValue.CheckRole(role, False) = True Then
            Return True
        End If
        If MsgBox("พนักงานไม่มีสิทธิ์์" & actionName & " กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            LogInauthen.type = role
            LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์" & actionName
            LogInauthen.ShowDialog()
            Return LogInauthen.PasswordTextBox.Text <> ""
        End If
        Return False
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If AllowRole("Accounting", "ลงบัญชีรายรับ-รายจ่าย") Then
            frmAccounting.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If AllowRole("access report", "เข้าหน้ารายงาน") Then
            Report_frm.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If AllowRole("mamage privilege", "จัดการสิทธิประโยชน์สมาชิก") Then
            Me.Hide()
            shadow_frm.Show()
            ManageMember_nemu.ShowDialog()
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Loginpass is False for a manager, so Table_frm's Button8 brings MainMenu back.
        Table_frm.Show()
        Me.Hide()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' re_printbill holds the «ถอยสถานะบิลกลับ» button (ToolStripButton2).
        If AllowRole("rollback bill status", "ถอยสถานะบิลกลับเป็นสถานะก่อนเช็คบิล") Then
            Me.Hide()
            shadow_frm.Show()
            re_printbill.ToolStripButton2.Visible = True
            If ShareValue.POS_language = "English" Then
                EngClass.CheckLang_rollback_bill()
            End If
            re_printbill.ShowDialog()
            re_printbill.ToolStripButton2.Visible = False
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If AllowRole("access kit", "เข้าใช้งานหน้าครัว") Then
            Kitchen.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.Hide()
        shadow_frm.Show()
        deposit_frm.ShowDialog()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If AllowRole("manage food detail", "จัดการข้อมูลอาหารทั่วไป") Then
            FoodDetail.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If AllowRole("manage food group", "จัดการกลุ่มอาหาร") Then
            Me.Hide()
            shadow_frm.Show()
            FoodGroup_Detail.ShowDialog()
        End If
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If AllowRole("manage food set", "จัดการข้อมูลอาหารชุด") Then
            foodset.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If AllowRole("manage special food", "จัดการข้อมูลรายการพิเศษ") Then
            Adding_Sp.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If AllowRole("manage table plan", "จัดการแผนผังโต๊ะ") Then
            Table_Plan.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ปดToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If AllowRole("manage all reason", "จัดการเหตุผลต่างๆ") Then
            Me.Hide()
            shadow_frm.Show()
            BillReason.ShowDialog()
        End If
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        ' frmAuthorizeMenu checks each of its own buttons' roles.
        Me.Hide()
        shadow_frm.Show()
        frmAuthorizeMenu.ShowDialog()
    End Sub

    ''' <summary>
    ''' «คีย์ข้อมูลวันที่ย้อนหลัง»: pick a past business date in frmdate, with (S2) or without (S1)
    ''' kitchen tickets; «คีย์ข้อมูลวันที่ปัจจุบัน» (SM2): back to the current date through frmdate2.
    ''' </summary>
    Private Sub S1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1.Click
        ShareValue.SetParameter("Insert_DataToKit", "N")
        Me.Hide()
        shadow_frm.Show()
        frmdate.ShowDialog()
    End Sub

    Private Sub S2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S2.Click
        ShareValue.SetParameter("Insert_DataToKit", "Y")
        Me.Hide()
        shadow_frm.Show()
        frmdate.ShowDialog()
    End Sub

    Private Sub SM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SM2.Click
        Me.Hide()
        shadow_frm.Show()
        frmdate2.ShowDialog()
    End Sub
End Class
