' Asks for a password, typed or entered on an on-screen digit keypad, and checks it against a
' named permission before the form closes. The caller sets type, and for discounts also amt and
' discount, then shows the form. OK or Enter runs LoginPG, which passes the typed text to
' objAcc.CheckAuthen together with UserAuthen and RoleAuthen, then asks CheckRoleNewLogin whether
' RoleAuthen grants the action. When both checks pass the form closes. Otherwise a message is
' shown and the form stays open, so another password can be keyed in.
Imports System.Data.SqlClient
Imports System.windows.forms
Public Class LogInauthen
    ''' <summary>
    ''' objAcc performs the password check for both LoginNew and the "Bill" path of LoginPG.
    ''' </summary>
    Dim objAcc As New Manage.ManageCon
    ''' <summary>
    ''' type is the action key and must equal one of the strings tested in LoginPG exactly. With the
    ''' default empty value or any unmatched text, pressing OK does nothing and the form stays open.
    ''' </summary>
    Public type As String = ""
    ''' <summary>
    ''' UserAuthen and RoleAuthen are handed to CheckAuthen on every attempt and read afterwards.
    ''' Items 4 and 5 of UserAuthen serve as discount limits, and RoleAuthen goes to
    ''' CheckRoleNewLogin. Being Public, both remain readable on the form instance after it closes.
    ''' </summary>
    Public UserAuthen As New ArrayList
    Public RoleAuthen As New ArrayList
    ''' <summary>
    ''' amt is compared with a per-user limit only when type is "Bill". With the default 0, any
    ''' limit of zero or more passes.
    ''' </summary>
    Public amt As Decimal = 0
    ''' <summary>
    ''' The value "Cash" selects the limit in UserAuthen(5). Any other value, including the empty
    ''' default, selects UserAuthen(4).
    ''' </summary>
    Public discount As String = ""
    Dim EngClass As New EngClass
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        LoginPG()
    End Sub

    ''' <summary>
    ''' Switches captions when the shared language setting is English, then hands the form to
    ''' FormFader. It clears and focuses the password box so entry starts empty.
    ''' </summary>
    Private Sub LogIn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_LogInauthen()
        End If
        Dim fade As FormFader = New FormFader
        fade.SetscreenCenter(Me)
        PasswordTextBox.Text = ""
        PasswordTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Closes without any check, so UserAuthen and RoleAuthen keep whatever the last attempt left
    ''' in them.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        PasswordTextBox.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter runs the same check as OK, with a wait cursor for its duration. Other keys reach the
    ''' text box unchanged.
    ''' </summary>
    Private Sub PasswordTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.Cursor = Cursors.WaitCursor
            LoginPG()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' LoginNew is the shared path for every type except "Bill". It checks the password, then the
    ''' right named by Role, and closes only when both pass. Callers pass type itself as Role, so
    ''' the action key and the permission name are the same text.
    ''' </summary>
    Public Function LoginNew(ByVal Role As String, ByVal msg As String) As Boolean
        If objAcc.CheckAuthen(PasswordTextBox.Text, UserAuthen, RoleAuthen) = True Then
            If CheckRoleNewLogin(Role, False, RoleAuthen) = True Then
                Me.Close()
            Else
                MsgBox(msg)
            End If
        Else
            ' The typed password is left in the box after a failure; the bc key clears it.
            MessageBox.Show("Password ไม่ถูกต้อง โปรดตรวจสอบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Function
    ''' <summary>
    ''' Dispatches on type. "Bill" has its own discount-limit logic, and every other known key goes
    ''' through LoginNew with a message specific to that action.
    ''' </summary>
    Private Sub LoginPG()
        If type = "Bill" Then
            If objAcc.CheckAuthen(PasswordTextBox.Text, UserAuthen, RoleAuthen) = True Then
                ' The discount path checks the fixed right "give discount" rather than the value
                ' of type.
                If CheckRoleNewLogin("give discount", False, RoleAuthen) = True Then
                    If discount = "Cash" Then
                        ' Example: discount "Cash", amt 500 and UserAuthen(5) holding 300 gives
                        ' 300 < 500, so the message shows, Exit Sub skips the Close, and the form
                        ' stays open. With a limit of 500 the amounts are equal and the check
                        ' passes. This step needs UserAuthen to hold at least six items that CDec
                        ' can convert.
                        If CDec(UserAuthen(5)) < amt Then
                            MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน ")
                            Exit Sub
                        End If
                    Else
                        ' Non-cash discounts use item 4 as the limit, with the same strict
                        ' less-than test, so an amount equal to the limit is allowed.
                        If CDec(UserAuthen(4)) < amt Then
                            MsgBox("ส่วนลดเกินอำนาจ!!!หากยืนยันในการให้ส่วนลดดังกล่าว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน ")
                            Exit Sub
                        End If
                    End If
                    ' Reached only when the password, the "give discount" right and the limit have
                    ' all passed.
                    Me.Close()
                Else
                    MsgBox("พนักงานไม่มีสิทธิ์์ให้ส่วนลดกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
                End If
            Else
                MessageBox.Show("Password ไม่ถูกต้อง โปรดตรวจสอบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        ElseIf type = "add order before kit" Then
            ' Each remaining branch differs only in its type string and message. Adding a new
            ' guarded action means adding a branch here whose string matches the permission name
            ' that CheckRoleNewLogin expects.
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์เพิ่มจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "sub order qty at kit" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "sub order qty before kit" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ลดจำนวนอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "cancel order before kit" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ยกเลิกอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "cancel order at kit" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ยกเลิกอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "cancel bill" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ยกเลิกบิลกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "get money" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์รับชำระกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "print ticket" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์พิมครัวกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "print bill" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์เช็คบิลกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "move order record" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ย้ายราการอาหารกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "clear order" Then
            LoginNew(type, "พนักงานไม่มีสิทธิ์์์ล้าง Orderกรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน")
        ElseIf type = "access kit" Then
            LoginNew(type, "ไม่มีสิทธิ์์์เข้าใช้งานหน้าครัวได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "access report" Then
            LoginNew(type, "ไม่มีสิทธิ์์์เข้าหน้ารายงานได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "backup database" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการฐานข้อมูลได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "cancel split_table" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ยกเลิกการแยกโต๊ะสำหรับโต๊ะที่ยังไม่รับ order กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "create group user" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สร้าง group user ได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "edit add order qty" Then
            LoginNew(type, "ไม่มีสิทธิ์์์แก้ไขเพื่อเพิ่ม/ลดจำนวนรายการอาหารที่ยังไม่สั่งพิมพ์ครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "edit employee detail" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลทั่วไปของพนักงาน กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "edit sub order qty" Then
            LoginNew(type, "ไม่มีสิทธิ์์์แก้ไขเพื่อลดจำนวนรายการอาหารที่สั่งพิมพ์ครัวแล้ว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "edit user role" Then
            LoginNew(type, "ไม่มีสิทธิ์์์เปลี่ยนแปลงสิทธิ์์พนักงาน กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "key money of day" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ระบุเงินตั้งต้นของแต่ละวันได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage all reason" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการเหตุผลต่างๆได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage food detail" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลอาหารทั่วไปได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage food group" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการกลุ่มอาหารได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage food set" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลอาหารชุด กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage printer" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการเครื่องพิมพ์ได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage special food" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลรายการพิเศษ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage table plan" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการแผนผังโต๊ะได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "movetable" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งย้ายโต๊ะ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "open cashdraw" Then
            LoginNew(type, "ไม่มีสิทธิ์์์เปิดลิ้นชักเงินทอนได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "print report" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งพิมพ์รายงานได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "re-print bill" Then
            LoginNew(type, "ไม่มีสิทธิ์์์พิมพ์บิลซ้ำได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "re-print ticket" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งพิมพ์ครัวซ้ำ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "reservetable" Then
            LoginNew(type, "ไม่มีสิทธิ์์์รับจองโต๊ะ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "rollback bill status" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ถอยสถานะบิลกลับเป็นสถานะก่อนเช็คบิลได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "save employee name" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งบันทึกชื่อพนักงานรับ order กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "save num of cust" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งบันทึกจำนวนลูกค้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "save order" Then
            LoginNew(type, "ไม่มีสิทธิ์์์บันทึกออร์เดอร์ลงฐานข้อมูล กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "spilt_table" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งแยกโต๊ะ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage cashdrawer" Then
            LoginNew(type, "ไม่มีสิทธิ์์์สั่งเปิด/ปิดลิ้นชักเก็บเงินได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage special food group" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการกลุ่มรายการพิเศษ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "edit database path" Then
            LoginNew(type, "ไม่มีสิทธิ์์์แก้ไข path เริ่มต้นของ database กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "billpack" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ใช้งานฟังก์ชั่นรวมบิลกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "onlydisplay" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ใช้งานฟังก์ชั่น Monitor order กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "upload logo" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ upload logo กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "member signup" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ใช้งานปุ่มสมัคร/ต่ออายุสมาชิก กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "mamage privilege" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการสิทธิประโยชน์สมาชิก กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage Shop" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลร้านค้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage Supplier" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูล supplier กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "Accounting" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ลงบัญชีรายรับ-รายจ่าย กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "Tax" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ออกใบกำกับภาษี กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "billfree" Then
            LoginNew(type, "ไม่มีสิทธิ์์์กำหนดบิลฟรี กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "Alcohol_Deposit" Then
            LoginNew(type, "ไม่มีสิทธิ์์์รับฝากเหล้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "Stock" Then
            LoginNew(type, "ไม่มีสิทธิ์์์จัดการข้อมูลคลังสินค้า กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "Booking" Then
            LoginNew(type, "ไม่มีสิทธิ์์์รับจองโต๊ะ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "manage_booking" Then
            LoginNew(type, "ไม่มีสิทธิ์์์แก้ไขค่าเริ่มต้นการจองโต๊ะได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "UnlockUser" Then
            LoginNew(type, "ไม่มีสิทธิ์์์ Unlock User กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        ElseIf type = "EditMemberdate" Then
            LoginNew(type, "ไม่มีสิทธิ์์์แก้ไขวันที่สมัครสมาชิก กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน")
        End If
    End Sub

    ''' <summary>
    ''' Runs the same check as the password box's Enter handler, comparing the character code with
    ''' Keys.Enter, but without switching the cursor.
    ''' </summary>
    Private Sub UsernameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            LoginPG()
        End If
    End Sub

#Region "Keypad"
    ''' <summary>
    ''' Each digit button appends its digit to the end of the password text, with no length limit.
    ''' </summary>
    Private Sub b0_Click(sender As System.Object, e As System.EventArgs) Handles b0.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "0"
    End Sub

    Private Sub b1_Click(sender As System.Object, e As System.EventArgs) Handles b1.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "1"
    End Sub

    Private Sub b2_Click(sender As System.Object, e As System.EventArgs) Handles b2.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "2"
    End Sub

    Private Sub b3_Click(sender As System.Object, e As System.EventArgs) Handles b3.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "3"
    End Sub

    Private Sub b4_Click(sender As System.Object, e As System.EventArgs) Handles b4.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "4"
    End Sub

    Private Sub b5_Click(sender As System.Object, e As System.EventArgs) Handles b5.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "5"
    End Sub

    Private Sub b6_Click(sender As System.Object, e As System.EventArgs) Handles b6.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "6"
    End Sub

    Private Sub b7_Click(sender As System.Object, e As System.EventArgs) Handles b7.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "7"
    End Sub

    Private Sub b8_Click(sender As System.Object, e As System.EventArgs) Handles b8.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "8"
    End Sub

    Private Sub b9_Click(sender As System.Object, e As System.EventArgs) Handles b9.Click
        PasswordTextBox.Text = PasswordTextBox.Text + "9"
    End Sub

    Private Sub bc_Click(sender As System.Object, e As System.EventArgs) Handles bc.Click
        ' Clears the whole password rather than its last digit. It does nothing on an empty box;
        ' otherwise it returns focus to the box so keyboard entry can continue.
        If Len(PasswordTextBox.Text) > 0 Then
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()
        End If
    End Sub
#End Region
End Class
