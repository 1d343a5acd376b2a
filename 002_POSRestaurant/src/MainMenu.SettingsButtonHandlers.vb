Imports System.Management
Imports System.Data.OleDb
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens MainMenu's settings and management screens, most of them behind a role check. When
    ''' ShareValue.CheckRole fails, pressing OK on the prompt opens LogInauthen with the role as its
    ''' type, and a non-empty PasswordTextBox afterwards counts as permission, which is the rule
    ''' AllowRole keeps. Each screen opens in one of two ways: modeless, after which the menu hides,
    ''' or modal, with the menu hidden and shadow_frm shown first. The cash-drawer handler writes
    ''' its rows through inset_opencashdraw and objSQL before calling the drawer. Before exiting,
    ''' each exit handler marks the strict-login user 'D'.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Or evaluates both CheckRole calls, and either role is enough to open Printer_menu
        ' directly.
        If ShareValue.CheckRole("manage printer", False) = True Or ShareValue.CheckRole("manage cashdrawer", False) = True Then
            Printer_menu.Show()
            Me.Hide()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการเครื่องพิมพ์หรือลิ้นชักเก็บเงิน กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' The fallback gives LogInauthen "manage printer" as its type, whichever of the
                ' two roles the prompt names.
                LogInauthen.type = "manage printer"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการเครื่องพิมพ์หรือลิ้นชักเก็บเงิน"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Printer_menu.Show()
                    Me.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the same check-then-fallback pattern as AllowRole, written inline with the role
    ''' "backup database".
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ShareValue.CheckRole("backup database", False) = True Then
            Database_utilities.Show()
            Me.Hide()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการฐานข้อมูล กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "backup database"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการฐานข้อมูล"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Database_utilities.Show()
                    Me.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' frmShop is modeless, so it shows first and the menu hides right after without waiting.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If ShareValue.CheckRole("manage Shop", False) = True Then
            frmShop.Show()
            Me.Hide()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการข้อมูลร้านค้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "manage Shop"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการข้อมูลร้านค้า"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    frmShop.Show()
                    Me.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' moneyofday is modal, so the menu is hidden and shadow_frm shown before ShowDialog, and the
    ''' fallback path repeats the same three steps.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If ShareValue.CheckRole("key money of day", False) = True Then
            Me.Hide()
            shadow_frm.Show()
            moneyofday.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์ระบุเงินตั้งต้นของแต่ละวันได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "key money of day"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ระบุเงินตั้งต้นของแต่ละวันได้"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    moneyofday.ShowDialog()
                End If
            End If
        End If
     
    End Sub

    ''' <summary>
    ''' This is the same pattern for specialfood_group, which is modal behind shadow_frm on both
    ''' paths.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If ShareValue.CheckRole("manage special food group", False) = True Then
            Me.Hide()
            shadow_frm.Show()
            specialfood_group.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการกลุ่มรายการพิเศษ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "manage special food group"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการกลุ่มรายการพิเศษ"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    specialfood_group.ShowDialog()
                End If
            End If
        End If
      
    End Sub

    ''' <summary>
    ''' This handler is wired to signup.Click, and the role it checks is "member signup".
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles signup.Click
        If ShareValue.CheckRole("member signup", False) = True Then
            frmMember.Show()
            Me.Hide()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์ใช้งานปุ่มสมัครสมาชิก กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "member signup"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ใช้งานปุ่มสมัครสมาชิก"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    frmMember.Show()
                    Me.Hide()
                End If
            End If
        End If
    End Sub
    Private Sub แกไขขอความทายบลToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
        shadow_frm.Show()
        setting_bill.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim num As Decimal
        ' There are two gates in order: the "open cashdraw" role, then the
        ' ShareValue.open_cashdrawer switch. Unless the switch is "Y", the warning shows even to a
        ' user who holds the role.
        If ShareValue.CheckRole("open cashdraw", False) = True Then
            If ShareValue.open_cashdrawer = "Y" Then
                Reason.group = "เปิดลิ้นชัก"
                ' Reason, opened with group "เปิดลิ้นชัก", supplies the reason. An empty TextBox1
                ' after it closes ends the flow with no rows written and no drawer call.
                Reason.ShowDialog()
                If (Reason.TextBox1.Text <> "") Then
                    casheir_calculator.Text = "ระบุจำนวนเงิน"
                    casheir_calculator.type = "Cash"
                    casheir_calculator.ShowDialog()
                    ' The flow continues only when the amount text is neither "" nor "0".
                    ' Otherwise nothing is recorded and the drawer call is skipped.
                    If casheir_calculator.TextBox1.Text <> "" And casheir_calculator.TextBox1.Text <> "0" Then
                        ' Example: "1500" goes through CDec to 1500, Format turns it into
                        ' "1,500.00", and assigning that string back to the Decimal num gives 1500
                        ' again.
                        num = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
                        ' inset_opencashdraw reads Reason.TextBox1 itself, so it must run before
                        ' the reset further down clears that box.
                        inset_opencashdraw(num)
                        ' A reason of "แลกเงิน" is logged only in opncashdrawer. Any other reason
                        ' also passes through CheckCat and is posted by insert_account with
                        ' "เปิดลิ้นชัก" and "P".
                        If Reason.TextBox1.Text <> "แลกเงิน" Then
                            objSQL.CheckCat(Reason.TextBox1.Text)
                            objSQL.insert_account(num, Reason.TextBox1.Text, "เปิดลิ้นชัก", "P")
                        End If
                        ' The drawer call comes after the rows are written, and only for an
                        ' accepted amount.
                        objSQL.open_cashdrawer()
                    Else
                        num = "0"
                    End If
                End If
                ' The box is cleared on every path through the enabled branch, so Reason opens
                ' empty next time whether or not anything was recorded.
                Reason.TextBox1.Text = ""
            Else
                MessageBox.Show("ไม่สามารถเปิดลิ้นชักได้ เนื่องจากคุณได้ปิดระบบการเปิดลิ้นชักเอาไว้", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Else
            ' Once LogInauthen leaves a non-empty password, the fallback repeats the whole switch,
            ' reason, amount and drawer flow above.
            If MsgBox("พนักงานไม่มีสิทธิ์์เปิดลิ้นชักเก็บเงิน กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "open cashdraw"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์เปิดลิ้นชัก"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    If ShareValue.open_cashdrawer = "Y" Then
                        Reason.group = "เปิดลิ้นชัก"
                        Reason.ShowDialog()
                        If (Reason.TextBox1.Text <> "") Then
                            casheir_calculator.Text = "ระบุจำนวนเงิน"
                            casheir_calculator.type = "Cash"
                            casheir_calculator.ShowDialog()
                            If casheir_calculator.TextBox1.Text <> "" And casheir_calculator.TextBox1.Text <> "0" Then
                                num = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
                                inset_opencashdraw(num)
                                If Reason.TextBox1.Text <> "แลกเงิน" Then
                                    objSQL.CheckCat(Reason.TextBox1.Text)
                                    objSQL.insert_account(num, Reason.TextBox1.Text, "เปิดลิ้นชัก", "P")
                                End If
                                objSQL.open_cashdrawer()
                            Else
                                num = "0"
                            End If
                        End If
                        Reason.TextBox1.Text = ""
                    Else
                        MessageBox.Show("ไม่สามารถเปิดลิ้นชักได้ เนื่องจากคุณได้ปิดระบบการเปิดลิ้นชักเอาไว้", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the opncashdrawer insert by replacing placeholders. The reason comes from
    ''' Reason.TextBox1 with each single quote doubled, the amount from varcash and byuser from
    ''' UserDetail(0). createdate comes from Now and pos_date from ShareValue.pos_date, both
    ''' formatted by ObjGen.ChgDate(..., 0). It needs at least one UserDetail entry and returns
    ''' ExecNonquery's result, which Button10 does not read.
    ''' </summary>
    Function inset_opencashdraw(ByVal varcash As Decimal) As Boolean
        Dim sql As String
        sql = "insert into opncashdrawer (reason,amount,byuser,createdate,pos_date) values('<reason>',<amount>,<byuser>,'" & ObjGen.ChgDate(Now(), 0) & "','" & ObjGen.ChgDate(ShareValue.pos_date, 0) & "')"
        sql = sql.Replace("<reason>", Reason.TextBox1.Text.Replace("'", "''"))
        sql = sql.Replace("<amount>", varcash)
        sql = sql.Replace("<byuser>", ShareValue.UserDetail(0))
        Return objSQL.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' frm_group_arrange opens with no role check, modal behind shadow_frm.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Me.Hide()
        shadow_frm.Show()
        frm_group_arrange.ShowDialog()
    End Sub
    ''' <summary>
    ''' setting_table is also reached from ToolStripMenuItem5 through the same three steps.
    ''' </summary>
    Private Sub กำหนดจำนวนโตะหนาToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles กำหนดจำนวนโตะหนาToolStripMenuItem1.Click
        Me.Hide()
        shadow_frm.Show()
        setting_table.ShowDialog()
    End Sub


    ''' <summary>
    ''' PrintKit_set1 is also opened by the MRefresh handler further down, in the same way.
    ''' </summary>
    Private Sub กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem.Click
     
        Me.Hide()
        shadow_frm.Show()
        PrintKit_set1.ShowDialog()
    End Sub

    ''' <summary>
    ''' setting_credit is also opened by the MenuItem1 handler further down, in the same way.
    ''' </summary>
    Private Sub กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem.Click
        Me.Hide()
        shadow_frm.Show()
        setting_credit.ShowDialog()
    End Sub

    ''' <summary>
    ''' On both paths this item opens ManagePathDb with ManagePathDbtype cleared. The similarly
    ''' named ...ToolStripMenuItem1 handler also considers ManagePathDb2.
    ''' </summary>
    Private Sub กำหนดPathของฐานขอมลToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles กำหนดPathของฐานขอมลToolStripMenuItem.Click
        If ShareValue.CheckRole("edit database path", False) = True Then
            ManagePathDb.ManagePathDbtype = ""
            Me.Hide()
            shadow_frm.Show()
            ManagePathDb.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์กำหนด Path ของฐานข้อมูล กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "edit database path"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์กำหนด Path ของฐานข้อมูล"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    ManagePathDb.ManagePathDbtype = ""
                    Me.Hide()
                    shadow_frm.Show()
                    ManagePathDb.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' setting_dressing opens modal behind shadow_frm with no role check.
    ''' </summary>
    Private Sub แสดงปมนำจมToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
        shadow_frm.Show()
        setting_dressing.ShowDialog()
    End Sub

    ''' <summary>
    ''' No Insert_DataToKit parameter is set before frmdate opens, unlike S1 and S2, so the value
    ''' they last stored stays in effect.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Me.Hide()
        shadow_frm.Show()

        frmdate.ShowDialog()

    End Sub

    ''' <summary>
    ''' The Supplier role opens frmSupplier modeless, and the menu hides after it.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If ShareValue.CheckRole("manage Supplier", False) = True Then
            frmSupplier.Show()
            Me.Hide()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์จัดการข้อมูล Supplier กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "manage Supplier"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์จัดการข้อมูล Supplier"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    frmSupplier.Show()
                    Me.Hide()
                End If
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' Exits without the print-queue check that ปดToolStripMenuItem_Click makes. Only the
    ''' strict-login user row is updated first.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim strsql As String
        If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
            strsql = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
            objSQL.ExecNonquery(strsql)
        End If
        Application.Exit()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.Hide()
        shadow_frm.Show()
        setting_table.ShowDialog()
    End Sub

    ''' <summary>
    ''' checkdoc_in_printerQ returns "" when nothing is waiting, and otherwise the printer name
    ''' shown in the prompt. The queue is read and the user row marked before any prompt, so the
    ''' answer decides only whether Application.Exit runs. Button28 also comes here.
    ''' </summary>
    Private Sub ปดToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ปดToolStripMenuItem.Click
        Dim strsql As String
        Dim num As String
        Me.Cursor = Cursors.WaitCursor
        num = objSQL.checkdoc_in_printerQ()

        ' The row is marked only with strict login on and a loaded user, and UserDetail(0)
        ' supplies the Emp_ID.
        If ShareValue.UserDetail.Count > 0 AndAlso ShareValue.Strict_login = "Y" Then
            strsql = " update tbUser Set status = 'D' where Emp_ID = " & ShareValue.UserDetail(0)
            objSQL.ExecNonquery(strsql)
        End If
        Me.Cursor = Cursors.Default
        If num = "" Then
            Application.Exit()
        Else
            If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & num & vbCrLf & "หากปิดโปรแกรมข้อมูลอาจสูญหาย หากยืนยันการปิดโปรแกรมให้กด OK", "ผลการทำงาน", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Application.Exit()
            End If
        End If


    End Sub

    Private Sub กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MRefresh.Click
        Me.Hide()
        shadow_frm.Show()
        PrintKit_set1.ShowDialog()
    End Sub

    Private Sub กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Hide()
        shadow_frm.Show()
        setting_credit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same role and fallback as the earlier path item, but IsClient_version "Y" opens
    ''' ManagePathDb2 instead of ManagePathDb. Each target has its ManagePathDbtype cleared before
    ''' it opens.
    ''' </summary>
    Private Sub กำหนดPathของฐานขอมลToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles กำหนดPathของฐานขอมลToolStripMenuItem1.Click
        If ShareValue.CheckRole("edit database path", False) = True Then
            If ShareValue.IsClient_version = "Y" Then
                ManagePathDb2.ManagePathDbtype = ""
                Me.Hide()
                shadow_frm.Show()
                ManagePathDb2.ShowDialog()
            Else
                ManagePathDb.ManagePathDbtype = ""
                Me.Hide()
                shadow_frm.Show()
                ManagePathDb.ShowDialog()
            End If
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์กำหนด Path ของฐานข้อมูล กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "edit database path"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์กำหนด Path ของฐานข้อมูล"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    If ShareValue.IsClient_version = "Y" Then
                        ManagePathDb2.ManagePathDbtype = ""
                        Me.Hide()
                        shadow_frm.Show()
                        ManagePathDb2.ShowDialog()
                    Else
                        ManagePathDb.ManagePathDbtype = ""
                        Me.Hide()
                        shadow_frm.Show()
                        ManagePathDb.ShowDialog()
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the in-memory ShareValue.select_database_history changes here, whereas Mtool32 writes
    ''' its flag to the config file. MainMenu_Load sets the two ticks from this value, so they stay
    ''' exclusive.
    ''' </summary>
    Private Sub ฐานขอมลHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MHistoryToolStripMenuItem.Click
        ShareValue.select_database_history = "Y"
        MHistoryToolStripMenuItem.Checked = True
        MToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' This is the counterpart to the History item: "N" ticks the current-database item and unticks
    ''' the other.
    ''' </summary>
    Private Sub ฐานขอมลปจจบนToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MToolStripMenuItem.Click
        ShareValue.select_database_history = "N"
        MHistoryToolStripMenuItem.Checked = False
        MToolStripMenuItem.Checked = True
    End Sub
    ''' <summary>
    ''' frmInvoice is modal, but no shadow_frm is shown before it, unlike the other modal screens
    ''' here.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If ShareValue.CheckRole("Tax", False) = True Then
            Me.Hide()
            frmInvoice.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์ออกใบกำกับภาษี กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "Tax"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ออกใบกำกับภาษี "
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    frmInvoice.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' MainMenu_Load enables Button22 only when Show_alcohol is "Y", so this role check can run
    ''' only then.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If ShareValue.CheckRole("Alcohol_Deposit", False) = True Then
            Me.Hide()
            shadow_frm.Show()
            frmAlcohol_Deposits.ShowDialog()
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์รับฝากเหล้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "Alcohol_Deposit"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์รับฝากเหล้า"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Me.Hide()
                    shadow_frm.Show()
                    frmAlcohol_Deposits.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' setting_expiredate opens with no role check, modal behind shadow_frm.
    ''' </summary>
    Private Sub expired_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expired.Click
        Me.Hide()
        shadow_frm.Show()
        setting_expiredate.ShowDialog()
    End Sub


End Class
