Imports System.IO
Imports System.Data.SqlClient
Public Class frmMember1
    ''' <summary>
    ''' Mode flag that B_save_Click branches on. "Update" sends a save to UpdateMember and
    ''' UpdateIncome, and any other value sends it to SaveMember and Income. ClearDetail resets it
    ''' to an empty string and SelectMember sets it to "Update".
    ''' </summary>
    Public [Type] As String '"Add","Update"
    ''' <summary>
    ''' ObjAcc runs every SQL statement in this form: GetDataTable for reads, ExecScalar for the
    ''' next member ID, ExecNonquery for inserts and updates, plus the CheckCat and insert_account
    ''' postings after a fee is collected.
    ''' </summary>
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim ObjGen As New General
    ''' <summary>
    ''' Holds the row returned by BindMemberDetail's join for the member currently shown.
    ''' </summary>
    Dim tbMember As DataTable
    ''' <summary>
    ''' dt is reused. showdata first fills it with privilege types for the grid, then replaces it
    ''' with the title list that becomes txtTitle's DataSource.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtM As New DataTable
    ''' <summary>
    ''' Duration, MyDate and MyDate2 are scratch values written on every SetExpireDate call.
    ''' </summary>
    Dim Duration As Integer
    Dim MyDate, MyDate2 As Date
    ''' <summary>
    ''' Income type written into IncomeByMember. B_add_Click sets it to "0" for the admission fee,
    ''' and B_Re_Click sets it to "1" before RenewIncome. UpdateIncome only rewrites rows tagged
    ''' '0'.
    ''' </summary>
    Dim ICType As String = "0"
    Dim isDate As Date
    Dim isMemberSelect As Boolean = True
    Dim seMemberID As String
    Public default_pic As System.Drawing.Image

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' AllowDecimalPoint on its own permits only digits and one decimal point under the invariant
    ''' culture. "0812345678" passes, while "081-234", a leading sign, spaces or thousands
    ''' separators fail. A digit string too long for Decimal also returns False.
    ''' </summary>
    Private Function IsNumberText(ByVal value As String) As Boolean
        Dim number As Decimal
        Return value IsNot Nothing AndAlso Decimal.TryParse(value, System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, number)
    End Function

    ''' <summary>
    ''' F2 does the same as B_serch_Click. It opens the member list dialog and, when that dialog
    ''' leaves memID other than "0", loads the member via GroupBox1.Tag and then sets the
    ''' Active/Expired status from the dialog's Exp.
    ''' </summary>
    Private Sub frmMember1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            frmMemberList.ShowDialog()
            If frmMemberList.memID <> "0" Then
                GroupBox1.Tag = frmMemberList.memID
                SelectMember()
                StatusMember()
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks the form, then locks the group box until Add or a member selection enables it. Only
    ''' after that does it fill the privilege grid and the title combo.
    ''' </summary>
    Private Sub frmMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        ClearDetail()
        GroupBox1.Enabled = False
        showdata()
    End Sub
    ''' <summary>
    ''' Resets every input to blank, zero or today's date, clears Type, and leaves B_add as the only
    ''' enabled action button. It also runs after each successful save, renewal and cancellation, so
    ''' the form always returns to this idle state.
    ''' </summary>
    Sub ClearDetail()
        ' Emptying ImageLocation before showing the placeholder resource makes SaveMember and
        ' UpdateMember see "" and skip CopyPicture unless a new file is picked.
        t_picture.ImageLocation = ""
        t_picture.Image = My.Resources.Preview2
        With Me
            .txtID.Text = ""
            .txtCitizen.Text = ""
            .txtTitle.SelectedIndex = -1
            .txtName.Text = ""
            .txtSex.SelectedIndex = 0
            .txtAdd.Text = ""
            .txtProvice.Text = ""
            .txtPostcode.Text = ""
            ' Dates are kept as dd/MM/yyyy text. Later code turns them back into dates through
            ' CDate, ChgDate or implicit conversion.
            .txtBirthdate.Text = Format(Now, "dd/MM/yyyy")
            .txtTel.Text = ""
            .txtRegisDay.Text = Format(Now, "dd/MM/yyyy")
            .tbx_expired.Text = Format(Now, "dd/MM/yyyy")
            .lb_regist.Text = Format(Now, "dd/MM/yyyy")
            .lb_expired.Text = Format(Now, "dd/MM/yyyy")
            .txtPeriod.Text = ""
            .txtType.Text = ""
            .txtFee.Text = ""
            .lblStatus.Text = ""

            .tbx_discount.Text = ""
            .txtRenew.Text = ""

            .lb_limit.Text = "0"
            .lb_use.Text = "0"
            .lb_remain.Text = "0"
            ' With Type empty, the next B_save click is treated as a new-member insert.
            Me.Type = ""
        End With
        ' The save button caption also acts as state. CancleMember only proceeds when the caption
        ' equals the one SelectMember sets, so resetting it here blocks cancellation until a
        ' member is loaded again.
        B_save.Text = "กดเพื่อยืนยันการสมัคร"
        B_Re.Enabled = False
        B_up.Enabled = False
        B_save.Enabled = False
        B_Cancel.Enabled = False
        B_Clear.Enabled = False
        B_add.Enabled = True
        Panel1.Visible = False
        dgvMember.Visible = False
        Label10.Visible = False
        txtName.Focus()
    End Sub
    ''' <summary>
    ''' Rows are copied into dgvMember by hand rather than bound, so Rows.Clear first keeps repeated
    ''' calls from duplicating them. There is one grid row per PrivilegeMember record, in MemberType
    ''' order.
    ''' </summary>
    Sub showdata()
        dgvMember.Rows.Clear()
        Dim strSQL As String = "SELECT PrivilegeMember.MemberType, PrivilegeMember.MemberTypeName, "
        strSQL += "PrivilegeMember.AdmitMemberfee, PrivilegeMember.MemberRenew, "
        strSQL += "PrivilegeMember.MemberDuration, PrivilegeMember.BuyRateDiscount,MemberUpgrade "
        strSQL += "FROM PrivilegeMember ORDER BY MemberType"
        dt = ObjAcc.GetDataTable(strSQL, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For ii As Integer = 0 To dt.Rows.Count - 1
                    dgvMember.Rows.Add()
                    ' Each cell write targets the last row, which is the one just added by
                    ' Rows.Add.
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberType").Value = dt.Rows(ii).Item("MemberType")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberTypeName").Value = dt.Rows(ii).Item("MemberTypeName")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("AdmitMemberfee").Value = dt.Rows(ii).Item("AdmitMemberfee")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberRenew").Value = dt.Rows(ii).Item("MemberRenew")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberDuration").Value = dt.Rows(ii).Item("MemberDuration")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("BuyRateDiscount").Value = dt.Rows(ii).Item("BuyRateDiscount")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberUpgrade").Value = dt.Rows(ii).Item("MemberUpgrade")

                    ' A MemberDuration of exactly 1 gets the yearly label. Any other value,
                    ' including 0, gets the lifetime label.
                    If dt.Rows(ii).Item("MemberDuration") = 1 Then
                        dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("Memtype").Value = "รายปี"
                    Else
                        dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("Memtype").Value = "ตลอดชีพ"
                    End If

                Next
            End If
        End If

        ' Title list for txtTitle. On load ClearDetail runs before this, so index 0 stays
        ' selected. Later ClearDetail calls set the index to -1, which CheckValid then reports as
        ' a missing title.
        Dim strSQL2 As String = "select distinct InitialName ,InitialID from Initial order by InitialID"
        Try
            ' Only the title query is inside Try. A failure shows the message and stack trace, and
            ' the privilege grid already filled above stays as it is.
            dt = ObjAcc.GetDataTable(strSQL2, "tb1")
            If dt.Rows.Count > 0 Then
                txtTitle.DataSource = dt
                txtTitle.DisplayMember = "InitialName"
                txtTitle.ValueMember = "InitialID"
                txtTitle.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Requires a name, then rejects a duplicate name through CheckName, but only when Type is
    ''' exactly "ADD" or "EDIT". For any other Type only the name check applies.
    ''' </summary>
    Function validate_field() As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        'เช็คเบอร์สมาชิก
        If Type = "ADD" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        ElseIf Type = "EDIT" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Returns True when the name is free. In "ADD" mode any Member row with the same FullName
    ''' counts as taken. Otherwise the current txtID is excluded, so a member keeps their own name;
    ''' e.g. saving 24002 under a name only 24002 holds returns True.
    ''' </summary>
    Function CheckName() As Boolean
        Dim strSql As String
        If Me.Type = "ADD" Then
            strSql = "select * from Member  where FullName = '" & SqlText(txtName.Text) & "'"
        Else
            strSql = "select * from Member  where FullName = '" & SqlText(txtName.Text) & "' and MemberID <> '" & SqlText(txtID.Text) & "'"
        End If
        Dim tmp As DataTable = ObjAcc.GetDataTable(strSql, "")
        If tmp.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Prepares entry of a new member. It shows the privilege grid for picking a type and swaps the
    ''' date text boxes for the lb_regist and lb_expired labels, which are the values SaveMember
    ''' writes. It then proposes the next ID.
    ''' </summary>
    Sub AddUser()  'ADD 
        ClearDetail()
        B_save.Enabled = True
        B_Clear.Enabled = True
        txtRegisDay.Visible = False
        tbx_expired.Visible = False
        dgvMember.Visible = True
        Label10.Visible = False
        txtRegisDay.Enabled = False
        lb_regist.Visible = True
        lb_expired.Visible = True
        lbx_lastrenew.Visible = False
        lbx_lastrenewdate.Visible = False
        Label3.Location = New Point(130, 52)
        lb_regist.Location = New Point(356, 47)
        dgvMember.Location = New Point(566, 22)
        ' Takes the largest MemberID among IDs without a 'C' and adds one, or returns 0 when there
        ' are none. For example, a highest ID of 24012 gives 24013.
        Dim intnoID As Integer = ObjAcc.ExecScalar("SELECT CASE WHEN Max(A.MemberID) is null then 0 else Max(A.MemberID)+1 end FROM  (select MemberID from Member where MemberID not like '%C%')  A ")
        If intnoID = 0 Then
            ' With no usable IDs, the first ID is the last two digits of the four-digit year
            ' followed by "001", e.g. the year 2024 gives "24001".
            txtID.Text = Year(Now).ToString.Substring(2) & "001"
        Else
            txtID.Text = intnoID
        End If
        GroupBox1.Text = "เพิ่มข้อมูลสมาชิกใหม่"
        GroupBox1.Enabled = True

    End Sub
    ''' <summary>
    ''' Callers must put the member ID in GroupBox1.Tag first. A non-empty Tag loads that member,
    ''' sets the update caption and switches Type to "Update". An empty Tag only resets the group
    ''' title.
    ''' </summary>
    Private Sub SelectMember()
        If GroupBox1.Tag <> "" Then
            B_add.Enabled = True
            B_save.Text = "ปรับปรุงข้อมูล"
            GroupBox1.Enabled = True
            GroupBox1.Text = "ข้อมูลสมาชิก " & GroupBox1.Tag
            BindMemberDetail(GroupBox1.Tag)
            Me.Type = "Update"

        Else
            GroupBox1.Text = "ข้อมูลสมาชิก"
        End If

    End Sub
    ''' <summary>
    ''' Compares the current time with frmMemberList.Exp, so the result reflects the member last
    ''' picked in that dialog. B_Re_Click uses this label to choose where a renewal starts, and
    ''' B_up_Click uses it to allow upgrades.
    ''' </summary>
    Private Sub StatusMember()
        If Now < frmMemberList.Exp Then
            lblStatus.Text = "Active"
        Else
            lblStatus.Text = "Expired"
        End If
    End Sub
    ''' <summary>
    ''' Left joins keep the member row even when its title or privilege type is missing. CheckNull
    ''' turns null columns into "". The lines that follow compute the remaining renewals as the
    ''' type's YearRenew minus NumofRenew (a null NumofRenew counts as 0); e.g. a limit of 5 with 2
    ''' used leaves 3. No row, or no table, clears the form instead.
    ''' </summary>
    Sub BindMemberDetail(ByVal MemberSel As String)

        Dim str2 As String = "SELECT Member.*, Initial.InitialName, "
        str2 += "PrivilegeMember.MemberTypeName, PrivilegeMember.AdmitMemberfee, "
        str2 += "PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, "
        str2 += "PrivilegeMember.BuyRateDiscount,MemberUpgrade,YearRenew  FROM "
        str2 += "(Member left JOIN Initial ON Member.InitialID = Initial.InitialID) left JOIN PrivilegeMember "
        str2 += "ON Member.MemberType = PrivilegeMember.MemberType  "
        str2 += "where Member.MemberID = '" & SqlText(MemberSel) & "'"
        tbMember = ObjAcc.GetDataTable(str2, "tb")

        If Not tbMember Is Nothing Then
            If tbMember.Rows.Count > 0 Then
                txtID.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberID"), "")
                txtCitizen.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("IDCard"), "")
                txtTitle.SelectedValue = ObjGen.CheckNull(tbMember.Rows(0).Item("InitialID"), "")
                txtName.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("FullName"), "")
                txtSex.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Sex"), "")
                txtAdd.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Address"), "")
                txtProvice.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Province"), "")
                txtPostcode.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("PostCode"), "")
                txtBirthdate.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Birthday"), "")
                txtTel.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("Telephone"), "")
                txtRegisDay.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("AdmitDate"), "")
                txtPeriod.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberDuration"), "")
                txtMem.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberType"), "")
                txtType.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberTypeName"), "")
                ' MemberPic is stored relative to ShareValue.SavePath and is prefixed here. Tag
                ' keeps the same full path, so CopyPicture can tell whether a newly picked file
                ' differs from the stored one.
                t_picture.ImageLocation = IIf(ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), ""), "")
                t_picture.Tag = IIf(ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbMember.Rows(0).Item("MemberPic"), ""), "")


                txtFee.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("AdmitMemberfee"), "")
                txtRenew.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberRenew"), "")
                ' Dates pass through ChgDate mode 1 and keep only their first 10 characters, the
                ' date part. A result shorter than 10 characters makes Substring throw.
                tbx_expired.Text = ObjGen.ChgDate(tbMember.Rows(0).Item("Expiredate").ToString, 1).Substring(0, 10)

                txtRenew.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("MemberRenew"), "")
                tbx_discount.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("BuyRateDiscount"), "")

                'regist day-expired day
                lb_regist.Text = ObjGen.ChgDate(tbMember.Rows(0).Item("AdmitDate").ToString, 1).Substring(0, 10)
                lb_expired.Text = ObjGen.ChgDate(tbMember.Rows(0).Item("Expiredate").ToString, 1).Substring(0, 10)

                'renew day
                lbx_lastrenewdate.Text = ObjGen.ChgDate(tbMember.Rows(0).Item("LastRenewDate").ToString, 1).Substring(0, 10)
                'renew limit
                lb_limit.Text = ObjGen.CheckNull(tbMember.Rows(0).Item("YearRenew"), "")
                'renew use
                lb_use.Text = IIf(ObjGen.CheckNull(tbMember.Rows(0).Item("NumofRenew"), "") = "", 0, ObjGen.CheckNull(tbMember.Rows(0).Item("NumofRenew"), ""))
                'renew remain
                lb_remain.Text = CDbl(lb_limit.Text) - CDbl(lb_use.Text)

                ' Period "0" switches the labels to the lifetime wording, and any other period
                ' uses the expiry wording. dgvMember_CellClick runs the same test but uses
                ' different label positions.
                If txtPeriod.Text = "0" Then
                    Label18.Text = "วัน/เดือน/ปี ที่ขอเก็บค่ารักษาสถานภาพ"
                    Label18.Location = New Point(10, 86)
                    Label12.Text = "ค่ารักษาสภาพ"
                    Label12.Location = New Point(120, 196)
                    tbx_memtype.Text = "ตลอดชีพ"
                Else
                    Label18.Text = "วัน/เดือน/ปี ที่หมดอายุ"
                    Label18.Location = New Point(76, 80)
                    Label12.Text = "ค่าต่ออายุ"
                    Label12.Location = New Point(145, 196)
                    tbx_memtype.Text = "รายปี"

                End If
                ' Rearranges the date area for an existing member so the last-renewal row fits
                ' under the registration date.
                Label3.Location = New Point(50, 22)
                lb_regist.Location = New Point(244, 16)
                lbx_lastrenew.Location = New Point(36, 52)
                lbx_lastrenewdate.Location = New Point(244, 47)


                lbx_lastrenew.Visible = True
                lbx_lastrenewdate.Visible = True
            Else
                ClearDetail()
            End If
        Else
            ClearDetail()
        End If
    End Sub
    ''' <summary>
    ''' Inserts the new Member row. Ticking CheckBox1 drops the picture. Otherwise a picked file is
    ''' first copied into the member's folder by CopyPicture, so the path stored is the copy's.
    ''' </summary>
    Function SaveMember() As Boolean
        If CheckBox1.Checked Then
            t_picture.ImageLocation = ""
        End If
        If Not t_picture.ImageLocation = "" Then
            CopyPicture()
        End If
        ' Each <token> placeholder is distinct, so the order of the Replace calls does not matter.
        ' Telephone is unquoted in the template because its replacement adds the quotes itself.
        Dim strIns As String = "Insert Into Member(MemberID,InitialID,FullName,Sex,IDCard,Address,Province,PostCode,Telephone,BirthDay,MemberType,AdmitDate,Expiredate,MemberPic) " & _
                                   "values('<MemberID>','<InitialID>','<FullName>','<Sex>','<IDCard>','<Address>','<Province>','<PostCode>',<Telephone>,'<BirthDay>','<MemberType>','<AdmitDate>','<Expiredate>','<MemberPic>')"
        strIns = strIns.Replace("<MemberID>", txtID.Text)
        strIns = strIns.Replace("<InitialID>", txtTitle.SelectedValue)
        strIns = strIns.Replace("<FullName>", SqlText(txtName.Text))
        strIns = strIns.Replace("<Sex>", SqlText(txtSex.Text))
        strIns = strIns.Replace("<IDCard>", SqlText(txtCitizen.Text))
        strIns = strIns.Replace("<Address>", SqlText(txtAdd.Text))
        strIns = strIns.Replace("<Province>", SqlText(txtProvice.Text))
        strIns = strIns.Replace("<PostCode>", SqlText(txtPostcode.Text))
        strIns = strIns.Replace("<Telephone>", "'" & SqlText(txtTel.Text) & "'")
        strIns = strIns.Replace("<BirthDay>", ObjGen.ChgDate(txtBirthdate.Text, 0))
        strIns = strIns.Replace("<MemberType>", txtMem.Text)
        strIns = strIns.Replace("<AdmitDate>", ObjGen.ChgDate(lb_regist.Text, 0))
        strIns = strIns.Replace("<Expiredate>", ObjGen.ChgDate(lb_expired.Text, 0))
        ' Removing the SavePath prefix stores a relative path, e.g. SavePath & "24001\24001.jpg"
        ' becomes "24001\24001.jpg". With no picture, '' is stored.
        strIns = strIns.Replace("<MemberPic>", t_picture.ImageLocation.Replace(ShareValue.SavePath, ""))

        ' B_save_Click only records the fee when this result is True.
        Return ObjAcc.ExecNonquery(strIns)

    End Function
    ''' <summary>
    ''' Records the admission fee. txtFee is inserted unquoted as a number, tagged with the current
    ''' ICType and dated by ChgDate(Now, 0).
    ''' </summary>
    Function Income() As Boolean
        Dim stracc_add As String = "Insert Into IncomeByMember(MemberID,RecieveDate,Total,ICType) " & _
                                "values('<MemberID>','" & ObjGen.ChgDate(Now, 0) & "',<Total>,'<ICType>')"
        stracc_add = stracc_add.Replace("<MemberID>", txtID.Text)
        stracc_add = stracc_add.Replace("<Total>", txtFee.Text)
        stracc_add = stracc_add.Replace("<ICType>", ICType)
        Return ObjAcc.ExecNonquery(stracc_add)
    End Function

    ''' <summary>
    ''' The total is the renewal fee times the years typed into Calculator, e.g. 500 × 2 = 1000. It
    ''' reads Calculator.TextBox1 directly, so it relies on the value B_Re_Click's dialog left
    ''' there.
    ''' </summary>
    Function RenewIncome() As Boolean
        Dim stracc_add As String = "Insert Into IncomeByMember(MemberID,RecieveDate,Total,ICType) " & _
                                "values('<MemberID>','" & ObjGen.ChgDate(Now, 0) & "',<Total>,'<ICType>')"
        stracc_add = stracc_add.Replace("<MemberID>", txtID.Text)
        stracc_add = stracc_add.Replace("<Total>", CStr(CDec(txtRenew.Text) * CInt(Calculator.TextBox1.Text)))
        stracc_add = stracc_add.Replace("<ICType>", ICType)
        Return ObjAcc.ExecNonquery(stracc_add)
    End Function

    ''' <summary>
    ''' Neither branch changes MemberType or AdmitDate. When updtype is not "Renew", only personal
    ''' details and the picture are rewritten, and newexpdate and numofrenew are ignored.
    ''' </summary>
    Function UpdateMember(ByVal newexpdate As Date, ByVal updtype As String, ByVal numofrenew As Integer) As Boolean
        If CheckBox1.Checked Then
            t_picture.ImageLocation = ""
        End If
        If Not t_picture.ImageLocation = "" Then
            CopyPicture()
        End If
        If updtype <> "Renew" Then
            Dim str As String

            str = "Update Member Set InitialID = '<InitialID>',FullName = '<FullName>',Sex = '<Sex>',IDCard = '<IDCard>',Address = '<Address>',Province = '<Province>',PostCode = '<PostCode>' " & _
            ",Telephone = <Telephone>,BirthDay = '<BirthDay>',MemberPic = '<MemberPic>' where MemberID = '<MemberID>'"
            str = str.Replace("<MemberID>", txtID.Text)
            str = str.Replace("<InitialID>", txtTitle.SelectedValue)
            str = str.Replace("<FullName>", SqlText(txtName.Text))
            str = str.Replace("<Sex>", SqlText(txtSex.Text))
            str = str.Replace("<IDCard>", SqlText(txtCitizen.Text))
            str = str.Replace("<Address>", SqlText(txtAdd.Text))
            str = str.Replace("<Province>", SqlText(txtProvice.Text))
            str = str.Replace("<PostCode>", SqlText(txtPostcode.Text))
            str = str.Replace("<Telephone>", "'" & SqlText(txtTel.Text) & "'")
            str = str.Replace("<BirthDay>", ObjGen.ChgDate(txtBirthdate.Text, 0))
            str = str.Replace("<MemberPic>", t_picture.ImageLocation.Replace(ShareValue.SavePath, ""))


            Return ObjAcc.ExecNonquery(str)
        Else  'renew update
            Dim str As String

            ' The renewal form also sets Expiredate, stamps LastRenewDate with now and adds the
            ' renewed years to NumofRenew.
            str = "Update Member Set InitialID = '<InitialID>',FullName = '<FullName>',Sex = '<Sex>',IDCard = '<IDCard>',Address = '<Address>',Province = '<Province>',PostCode = '<PostCode>' " & _
            ",Telephone = <Telephone>,BirthDay = '<BirthDay>',MemberPic = '<MemberPic>',Expiredate = '<Expiredate>',NumofRenew= isnull(NumofRenew,0)+<NumofRenew>,LastRenewDate='<LastRenewDate>' where MemberID = '<MemberID>'"
            str = str.Replace("<MemberID>", txtID.Text)
            str = str.Replace("<InitialID>", txtTitle.SelectedValue)
            str = str.Replace("<FullName>", SqlText(txtName.Text))
            str = str.Replace("<Sex>", SqlText(txtSex.Text))
            str = str.Replace("<IDCard>", SqlText(txtCitizen.Text))
            str = str.Replace("<Address>", SqlText(txtAdd.Text))
            str = str.Replace("<Province>", SqlText(txtProvice.Text))
            str = str.Replace("<PostCode>", SqlText(txtPostcode.Text))
            str = str.Replace("<Telephone>", "'" & SqlText(txtTel.Text) & "'")
            str = str.Replace("<BirthDay>", ObjGen.ChgDate(txtBirthdate.Text, 0))
            str = str.Replace("<LastRenewDate>", ObjGen.ChgDate(Now(), 0))
            ' The count is added on the server side, with isnull treating a missing count as 0.
            ' For example, a stored 1 plus a 2-year renewal gives 3, which lb_use shows on the
            ' next bind.
            str = str.Replace("<NumofRenew>", numofrenew)
            str = str.Replace("<Expiredate>", ObjGen.ChgDate(newexpdate, 0))
            str = str.Replace("<MemberPic>", t_picture.ImageLocation.Replace(ShareValue.SavePath, ""))
            Return ObjAcc.ExecNonquery(str)
        End If
    End Function
    ''' <summary>
    ''' Overwrites Total on the member's admission-fee rows (ICType '0') with the current txtFee.
    ''' Renewal rows tagged '1' are left alone.
    ''' </summary>
    Function UpdateIncome() As Boolean
        Dim stracc_add As String = "Update IncomeByMember Set Total = <Total> Where MemberID = '<MemberID>' And ICType = '0'"
        stracc_add = stracc_add.Replace("<MemberID>", txtID.Text)
        stracc_add = stracc_add.Replace("<Total>", txtFee.Text)
        Return ObjAcc.ExecNonquery(stracc_add)
    End Function

    ''' <summary>
    ''' Soft-cancels by setting status 'C' instead of deleting the row. It needs an ID plus the
    ''' update caption, which only SelectMember sets. It returns True after a successful update and
    ''' False on a failed update. On the Cancel answer or the missing-member message it reaches the
    ''' end without Return and so yields VB's default False.
    ''' </summary>
    Function CancleMember() As Boolean
        Dim tmp As Integer
        If txtID.Text <> "" And B_save.Text = "ปรับปรุงข้อมูล" Then
            tmp = MsgBox("ยืนยันการยกเลิกสมาชิก " & txtName.Text & "", MsgBoxStyle.OkCancel)
            Select Case tmp
                Case MsgBoxResult.Ok
                    If ObjAcc.ExecNonquery("update Member set status = 'C' where  MemberID = '" & SqlText(txtID.Text) & "'") Then
                        MsgBox("ยกเลิกสมาชิก " & txtName.Text & " เรียบร้อย", MsgBoxStyle.OkOnly)
                        ClearDetail()
                        GroupBox1.Enabled = False
                        Return True
                    Else
                        Return False
                    End If
                Case MsgBoxResult.Cancel

            End Select
        Else
            MsgBox("กรุณาระบุสมาชิกที่ต้องการลบก่อน", MsgBoxStyle.OkOnly)
        End If
    End Function

    ''' <summary>
    ''' Adds Durations × 365 days, ignoring leap days; e.g. 01/01/2024 plus 1 gives 31/12/2024.
    ''' Callers pass dd/MM/yyyy strings, which VB converts to Date under the current culture. The
    ''' result is written to both expiry controls and returned.
    ''' </summary>
    Public Function SetExpireDate(ByVal MDate As Date, ByVal Durations As Integer) As Date
        Duration = Durations * (365)
        MyDate = MDate
        MyDate2 = DateAdd("d", Duration, MyDate)
        tbx_expired.Text = MyDate2
        lb_expired.Text = Format(MyDate2, "dd/MM/yyyy")
        Return MyDate2
    End Function
    ''' <summary>
    ''' Creates SavePath &amp; ID if needed, then copies the picked file there as ID plus its
    ''' extension, overwriting any earlier copy. Finally it points ImageLocation at the copy, so the
    ''' callers' Replace yields ID\ID.ext. Nothing is copied when ImageLocation still equals Tag,
    ''' i.e. the stored picture is unchanged.
    ''' </summary>
    Sub CopyPicture()
        If Not IO.Directory.Exists(ShareValue.SavePath & txtID.Text) Then
            IO.Directory.CreateDirectory(ShareValue.SavePath & txtID.Text)
        End If
        If t_picture.ImageLocation <> t_picture.Tag Then
            ' The extension is taken from the last dot, so C:\pics\me.photo.jpg gives .jpg.
            ' Button2_Click only accepts paths containing ".JPG", so a dot is present.
            IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & txtID.Text & "\" & txtID.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf(".")), True)
            t_picture.ImageLocation = ShareValue.SavePath & txtID.Text & "\" & txtID.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf("."))
        End If
    End Sub
    ''' <summary>
    ''' Gathers every problem into one message and shows it once. It returns True only when there
    ''' are none.
    ''' </summary>
    Function CheckValid(ByVal chk As String) As Boolean
        Dim strMsg As String = ""
        If txtCitizen.Text = "" Then
            strMsg &= vbNewLine & "ไม่มีเลขที่บัตรประชาชน"
        End If
        If txtTitle.SelectedIndex = -1 Then
            strMsg &= vbNewLine & "ไม่มีคำนำหน้าชื่อสมาชิก"
        End If
        If txtName.Text = "" Then
            strMsg &= vbNewLine & "ไม่มีชื่อสมาชิก"
        End If
        If txtType.Text = "" Then
            strMsg &= vbNewLine & "กรุณาเลือกประเภทสมาชิกจาก DataGrid"
        End If
        ' A blank phone becomes "0" before the numeric check, so it passes and is saved as '0'.
        If txtTel.Text = "" Then
            txtTel.Text = 0
        End If
        If Not IsNumberText(txtTel.Text) Then
            strMsg &= vbNewLine & "หมายเลขโทรศัพท์ไม่ถูกต้อง"
        End If
        If strMsg = "" Then
            Return True
        Else
            MsgBox("ข้อมูลไม่ถูกต้อง" & strMsg)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets ICType to "0" before the insert path so Income tags the admission fee.
    ''' </summary>
    Private Sub B_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_add.Click
        ICType = "0"
        AddUser()
        B_add.Enabled = False
    End Sub

    ''' <summary>
    ''' Type picks insert or update. Each step is nested inside the previous one's success, so a
    ''' failure stops the later writes. Writes already done stay in place; e.g. a saved Member row
    ''' whose Income insert fails is left without an income row.
    ''' </summary>
    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        Dim tmp1 As Boolean
        Dim tmp2 As Boolean

        If Me.Type <> "Update" Then
            tmp1 = MsgBox("ยืนยันการบันทึกข้อมูลสมาชิกใหม่ " & txtName.Text & " ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
            If tmp1 Then
                tmp2 = CheckValid("Add")
                If tmp2 Then
                    If SaveMember() Then
                        If Income() Then
                            ObjAcc.CheckCat("ค่าสมัครสมาชิก")
                            ObjAcc.insert_account(txtFee.Text, "ค่าสมัครสมาชิก", "หมายเลขสมาชิก :" & txtID.Text, "I")
                            ' CInt only affects the amount in the message. The posting above uses
                            ' the txtFee text as typed.
                            MsgBox("สมัครสมาชิกใหม่เรียบร้อย" & vbNewLine & "ค่าใช้จ่ายในการสมัครสมาชิกคือ " & CInt(txtFee.Text) & "บาท", MsgBoxStyle.OkOnly)
                            GroupBox1.Tag = txtID.Text
                            ' SelectMember is immediately followed by ClearDetail, so the form
                            ' ends blank and locked with Type cleared.
                            SelectMember()
                            ClearDetail()
                            GroupBox1.Enabled = False
                        Else

                        End If
                    End If
                End If
            End If
        ElseIf Me.Type = "Update" Then
            tmp2 = MsgBox("ยืนยันการปรับปรุงข้อมูลสมาชิก " & txtName.Text & " ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
            If tmp2 Then
                tmp1 = CheckValid("Update")
                If tmp1 Then
                    ' Passing the current lb_expired with an empty updtype leaves the expiry date
                    ' and renewal count untouched.
                    tmp2 = UpdateMember(CDate(lb_expired.Text), "", 0)
                    If tmp2 Then
                        tmp1 = UpdateIncome()
                        If tmp1 Then
                            MsgBox("ปรับปรุงข้อมูลสมาชิกเรียบร้อย", MsgBoxStyle.OkOnly)
                            GroupBox1.Tag = txtID.Text
                            SelectMember()
                            ClearDetail()
                            GroupBox1.Enabled = False
                        Else

                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the F2 shortcut in frmMember1_KeyDown.
    ''' </summary>
    Private Sub B_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_serch.Click
        frmMemberList.ShowDialog()
        If frmMemberList.memID <> "0" Then
            GroupBox1.Tag = frmMemberList.memID
            SelectMember()
            StatusMember()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen privilege type into the form by cell position (0, 1, 3, 4, 6, 7), so the
    ''' grid's designer column order must match these indexes. The header row (index -1) is ignored.
    ''' </summary>
    Private Sub dgvMember_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMember.CellClick
        If e.RowIndex <> -1 Then
            txtMem.Text = dgvMember.Rows(e.RowIndex).Cells(0).Value.ToString
            txtType.Text = dgvMember.Rows(e.RowIndex).Cells(1).Value.ToString
            txtPeriod.Text = dgvMember.Rows(e.RowIndex).Cells(6).Value.ToString
            txtFee.Text = dgvMember.Rows(e.RowIndex).Cells(3).Value.ToString
            txtRenew.Text = dgvMember.Rows(e.RowIndex).Cells(4).Value.ToString
            tbx_discount.Text = dgvMember.Rows(e.RowIndex).Cells(7).Value.ToString

            If txtPeriod.Text = "0" Then
                Label18.Text = "วัน/เดือน/ปี ที่เรียกเก็บค่ารักษาสถานภาพ"
                Label18.Location = New Point(30, 86)
                Label12.Text = "ค่ารักษาสภาพ"
                Label12.Location = New Point(222, 215)
                tbx_memtype.Text = "ตลอดชีพ"
            Else
                Label18.Text = "วัน/เดือน/ปี ที่หมดอายุ"
                Label18.Location = New Point(165, 86)
                Label12.Text = "ค่าต่ออายุ"
                Label12.Location = New Point(252, 215)
                tbx_memtype.Text = "รายปี"
            End If


            ' The expiry is always one year from today, whichever type was clicked; only the label
            ' wording differs for lifetime types.
            SetExpireDate(Format(Now, "dd/MM/yyyy"), 1)
        End If

    End Sub
    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        ClearDetail()
    End Sub
    ''' <summary>
    ''' Closes this form and brings MainMenu back.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Me.Close()
        MainMenu.Show()
    End Sub
    ''' <summary>
    ''' Cancelling the dialog leaves FileName as "", which falls into the empty branch and changes
    ''' nothing. Any path containing ".JPG", in any case, is treated as a JPEG. The image is
    ''' disposed before only its path is kept, so the file is not held open. The size limits are
    ''' height ≤ 160 and width ≤ 140.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Then
            Dim im As Image = Image.FromFile(OpenFileDialog1.FileName)
            If im.Height > 160 Or im.Width > 140 Then
                im.Dispose()

                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 160 pixel และความยาวไม่เกิน 140 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            Else
                im.Dispose()
                t_picture.ImageLocation = OpenFileDialog1.FileName
            End If

        ElseIf OpenFileDialog1.FileName = "" Then

        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง", MsgBoxStyle.OkOnly)
            Return
        End If
    End Sub
    Private Sub B_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancel.Click
        CancleMember()
    End Sub
    ''' <summary>
    ''' Calculator, opened with type "123", returns the number of years in TextBox1, and 0 aborts. A
    ''' request above lb_remain is rejected. An Active member extends from the current expiry and an
    ''' expired one from today; e.g. expiry 31/12/2024 renewed for 2 years adds 730 days, giving
    ''' 31/12/2026.
    ''' </summary>
    Private Sub B_Re_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Re.Click
        Dim newDate As String = ""
        Calculator.type = "123"
        Calculator.ShowDialog()
        If CDbl(Calculator.TextBox1.Text) <> 0 Then
            If CInt(Calculator.TextBox1.Text) > CInt(lb_remain.Text) Then
                MessageBox.Show("สามารถต่ออายุได้ไม่เกิน " & lb_remain.Text & " ปี" & vbNewLine & "โปรดระบุจำนวนปีที่ต้องการต่ออายุใหม่อีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If CheckValid("Update") Then
                    If lblStatus.Text = "Active" Then
                        ' newDate is a String, so the Date returned is converted to text here and
                        ' back by CDate below, both under the current culture.
                        newDate = SetExpireDate(lb_expired.Text, Calculator.TextBox1.Text)
                    Else
                        newDate = SetExpireDate(Format(Now, "dd/MM/yyyy"), Calculator.TextBox1.Text)

                    End If
                    If UpdateMember(CDate(newDate), "Renew", Calculator.TextBox1.Text) Then
                        ICType = "1"
                        If RenewIncome() Then
                            ObjAcc.CheckCat("ค่าต่ออายุสมาชิก")
                            ObjAcc.insert_account(CStr(CDec(txtRenew.Text) * CInt(Calculator.TextBox1.Text)), "ค่าต่ออายุสมาชิก", "หมายเลขสมาชิก :" & txtID.Text, "I")
                            ' The message multiplies CInt values, while the account posting above
                            ' uses CDec for the fee.
                            MsgBox("ต่ออายุสมาชิกเรียบร้อย" & vbNewLine & "ค่าใช้จ่ายในการต่ออายุสมาชิกคือ " & CInt(txtRenew.Text) * CInt(Calculator.TextBox1.Text) & "บาท", MsgBoxStyle.OkOnly)
                            GroupBox1.Tag = txtID.Text
                            SelectMember()
                            ClearDetail()
                            GroupBox1.Enabled = False
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter passes through unfiltered, and every other key goes to chkNumericKeyPress.
    ''' </summary>
    Private Sub txtCitizen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCitizen.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtPostcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostcode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtTel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Allowed only when StatusMember last set the status to Active.
    ''' </summary>
    Private Sub B_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_up.Click
        If lblStatus.Text = "Active" Then
            Member_upgrade_list.ShowDialog()
        Else
            MessageBox.Show("ไม่สามารถ Upgrade สมาชิกที่หมดอายุไปแล้ว" & vbNewLine & "โปรดดำเนินการต่ออายุสมาชิกก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
