' Manages the member screen's load, lookup and reset. Pressing F2 opens frmMemberList as a modal
' dialog. If it returns a memID other than "0", that ID is stored in TabControl2.Tag before
' SelectMember and StatusMember are called. On load, the form applies English captions at most
' once per instance, then calls ObjAcc.check_environment_MemberSignup. It then resets every field
' through ClearDetail, disables the tab control and GroupBox2, and finishes with showdata.
Partial Public Class frmMember
    Inherits System.Windows.Forms.Form

    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance

    Private Sub frmMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.F2 Then

            frmMemberList.ShowDialog()
            ' Button1 is shown after the dialog closes, even when no member was picked.
            Me.Button1.Visible = True
                ' A memID of "0" loads nothing; any other value is treated as a chosen member.
                If frmMemberList.memID <> "0" Then

                    ' The ID box is unlocked only when Auto_gen_memid is "N"; otherwise its
                    ' ReadOnly and Enabled states stay as they were.
                    If Auto_gen_memid = "N" Then
                        Me.txtID.ReadOnly = False
                        Me.txtID.Enabled = True

                    End If

                    Me.TabControl2.Tag = frmMemberList.memID
                    Call SelectMember()
                    Call StatusMember()
            Else

                End If

        End If


    End Sub

    Private Sub frmMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmMember()
            flag_eng = True
        End If

        ObjAcc.check_environment_MemberSignup()

        ' ClearDetail runs before the tab control and GroupBox2 are disabled, so the form opens
        ' blank and locked until other code enables them.
        Me.TabControl2.SelectedTab = Me.TabPage3
        Call ClearDetail()
        Me.TabControl2.Enabled = False
        Me.GroupBox2.Enabled = False
        Call showdata()

    End Sub


    Public Sub ClearDetail()


        ' Clearing ImageLocation keeps an old path from replacing the placeholder image assigned
        ' next.
        t_picture.ImageLocation = ""
        t_picture.Image = My.Resources.Preview2
        Me.TabControl2.SelectedTab = Me.TabPage3
        Me.TabPage3.Text = "ข้อมูลส่วนตัว "

        With Me
            .txtID.Text = ""
            .txtCitizen.Text = ""
            ' Title is left with no selection, while Sex defaults to its first item.
            .txtTitle.SelectedIndex = -1
            .txtName.Text = ""
            .txtSex.SelectedIndex = 0
            .TextBox3.Text = ""
            .txtProvice.Text = ""
            .txtPostcode.Text = ""
            ' All date fields default to today as two-digit day, two-digit month and four-digit
            ' year.
            .txtBirthdate.Text = Format(Now(), "dd/MM/yyyy")

            .txtTel.Text = ""
            .tbx_email1.Text = ""
            .tbx_email2.Text = ""
            .tbx_FB.Text = ""
            .tbx_hi5.Text = ""
            .tbx_twister.Text = ""
            .tbx_remark.Text = ""

            .txtRegisDay.Text = Format(Now(), "dd/MM/yyyy")
            .tbx_expired.Text = Format(Now(), "dd/MM/yyyy")

            .lb_regist.Text = Format(Now(), "dd/MM/yyyy")
            .lb_expired.Text = Format(Now(), "dd/MM/yyyy")
            .txtPeriod.Text = ""
            .txtTypec.Text = "" 'Type renew กำหนดเอง
            .txtFee.Text = ""
            .lblStatus.Text = ""
            .tbx_discount.Text = ""
            .txtRenew.Text = ""
            ' The usage counters reset to "0" rather than to an empty string.
            .lb_limit.Text = "0"
            .lb_use.Text = "0"
            .lb_remain.Text = "0"

            Me.txtDeName.Text = ""
            Me.cbxAddtype.Text = ""
            Me.txthome2.Text = ""
            Me.txtmoo2.Text = ""
            Me.txtsoi2.Text = ""

            Me.txttown2.Text = ""
            Me.txtfloor2.Text = ""
            Me.txtroom2.Text = ""
            Me.txtroad2.Text = ""
            Me.txtT2.Text = ""
            Me.txtA2.Text = ""
            Me.txtProvice2.Text = ""
            Me.txtPostcode2.Text = ""
            Me.txtDetail.Text = ""
            Me.txtRemark.Text = ""
            Me.txtmobile.Text = ""
            Me.txttel1.Text = ""
            Me.txttel2.Text = ""

            Me.txthome.Text = ""
            Me.txtmoo.Text = ""
            Me.txtsoi.Text = ""
            Me.txttown.Text = ""
            Me.txtfloor.Text = ""
            Me.txtroom.Text = ""
            Me.txtroad.Text = ""
            Me.txtT.Text = ""
            Me.txtA.Text = ""
            Me.txtProvice.Text = ""
            Me.txtPostcode.Text = ""
            Me.TextBox3.Text = ""

            ' Brackets are needed because Type is a Visual Basic keyword.
            [Type] = ""
        End With
        B_save.Text = "กดเพื่อยืนยันการสมัคร"
        ' After a reset, B_add is the only one of these buttons left enabled.
        B_Re.Enabled = False
        B_up.Enabled = False
        B_save.Enabled = False
        B_Cancel.Enabled = False
        B_Clear.Enabled = False
        B_add.Enabled = True
        Me.Panel1.Visible = False
        Me.dgvMember.Visible = False
        Me.Label10.Visible = False
        Me.cbCheck.Checked = False
        txtName.Focus()


    End Sub
End Class
