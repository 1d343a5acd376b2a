' Handles the member form's save, renew, cancel and picture actions by filling SQL text templates
' from the form's controls and running them through ObjAcc against the Member and IncomeByMember
' tables. Saving an edit runs CheckValid, UpdateMember and then UpdateIncome, all keyed on
' Old_memid, so a new ID typed into txtID is carried to the member row and to its income rows. A
' renewal runs CheckValid, SetExpireDate, UpdateMember in "Renew" mode, then RenewIncome and an
' account entry. ICType is shared state: B_add sets it to "0", and B_Re sets it to "1" just before
' RenewIncome reads it. A grid click fills the fee fields that the save and renew paths read
' later.
Partial Public Class frmMember
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs every SQL statement and lookup in this file, and writes the account entries through
    ''' CheckCat and insert_account.
    ''' </summary>
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' Supplies ChgDate, which turns dates into the text placed in the SQL, and the numeric key
    ''' filter used by the KeyPress handlers.
    ''' </summary>
    Dim ObjGen As New General
    ''' <summary>
    ''' When this holds "Delivery", saving or closing passes txtID to frm_dev_detail and closes the
    ''' form instead of returning to MainMenu.
    ''' </summary>
    Friend Type_Member As String = ""
    Dim rankid As String
    Dim dt As New DataTable
    Dim isMemberSelect As Boolean = True
    ''' <summary>
    ''' ID the member had when the record was loaded. The UPDATE WHERE clauses and the duplicate-ID
    ''' check use it, so txtID can be changed to a new ID and the right row is still found.
    ''' </summary>
    Public Old_memid As String = ""
    Dim dtM As New DataTable
    ''' <summary>
    ''' Income type written by RenewIncome. It is "0" after B_add and "1" after a renewal has
    ''' updated the member.
    ''' </summary>
    Dim ICType As String = "0"

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Turns text into an SQL number by parsing it in the current culture and writing it back in
    ''' invariant form. For example, "1,250.50" under an English culture becomes 1250.50, and "1,5"
    ''' under a comma-decimal culture becomes 1.5. Text that does not parse as a number falls back
    ''' to a quoted SqlText literal.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Dim n As Decimal
        If value IsNot Nothing AndAlso Decimal.TryParse(value, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, n) Then
            Return n.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & SqlText(value) & "'"
    End Function

    ''' <summary>
    ''' Inserts one income row for the member in txtID, dated now. The row uses the ICType field as
    ''' it stands, so callers set ICType first. Returns ExecNonquery's result.
    ''' </summary>
    Public Function RenewIncome() As Boolean
        Dim sql As String = "Insert Into IncomeByMember(MemberID,RecieveDate,Total,ICType) values('<MemberID>','" & ObjGen.ChgDate(Now, 0) & "',<Total>,'<ICType>')"
        sql = sql.Replace("<MemberID>", SqlText(txtID.Text))
        ' Total is the yearly renewal fee times the years entered in Calculator. For example, 500
        ' and 2 give 1000. CDec and CInt throw if either box holds non-numeric text.
        sql = sql.Replace("<Total>", SqlNumber(CStr(CDec(txtRenew.Text) * CInt(Calculator.TextBox1.Text))))
        sql = sql.Replace("<ICType>", SqlText(ICType))
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Writes the form back to the Member row found by Old_memid. Any updtype other than "Renew"
    ''' does a plain edit that reads its dates from the labels and ignores newexpdate and
    ''' numofrenew. "Renew" also sets the new expiry date, adds numofrenew to NumofRenew and stamps
    ''' LastRenewDate. The picture is copied first, so the path stored in MemberPic is the copied
    ''' one.
    ''' </summary>
    Public Function UpdateMember(ByVal newexpdate As Date, ByVal updtype As String, ByVal numofrenew As Integer) As Boolean
        Dim sql, sqlRenew As String
        ' A checked CheckBox1 drops the picture, so nothing is copied and MemberPic is stored
        ' without a picture path.
        If CheckBox1.Checked Then
            t_picture.ImageLocation = ""
        End If
        If t_picture.ImageLocation <> "" Then
            CopyPicture()
        End If
        ' copy_flag must be set from cbCheck before the <copy_flag> placeholder is filled below.
        checkcopy()
        If updtype <> "Renew" Then
            ' The SET part takes the new ID from txtID, concatenated directly into the text, while
            ' only the WHERE part uses the <MemberID> placeholder. Replacing <MemberID> with
            ' Old_memid therefore touches only the WHERE clause.
            sql = "Update Member Set InitialID = '<InitialID>',FullName = '<FullName>',Sex = '<Sex>',IDCard = '<IDCard>',Address = '<Address>',Home = '<Home>',Moo = '<Moo>',Soi = '<Soi>',townname = '<townname>',floor = '<floor>',room = '<room>',road = '<road>',place = '<place>',canton = '<canton>',Province = '<Province>',PostCode = '<PostCode>' ,Telephone = '<Telephone>',BirthDay = '<BirthDay>',MemberPic = '<MemberPic>',M_Email = '<M_Email>',M_Email2 = '<M_Email2>',M_Facebook = '<M_Facebook>',M_twister = '<M_twister>',M_Hi5 = '<M_Hi5>' ,Expiredate = '<Expiredate>',AdmitDate='<AdmitDate>',M_other = '<M_other>',DeliveryName = '<DeliveryName>',Address2 = '<Address2>',Home2 = '<Home2>',Moo2 = '<Moo2>',Soi2 = '<Soi2>',townname2 = '<townname2>',floor2 = '<floor2>',room2 = '<room2>',road2 = '<road2>',place2 = '<place2>', canton2 = '<canton2>',Province2 = '<Province2>',PostCode2 = '<PostCode2>',Tel = '<Tel>',Tel2 = '<Tel2>',mobile = '<mobile>',Detial = '<Detial>',Remark = '<Remark>',copy_flag = '<copy_flag>',MemberID = '" & SqlText(txtID.Text) & "' where MemberID = '<MemberID>'"
            sql = sql.Replace("<MemberID>", SqlText(Old_memid))
            sql = sql.Replace("<InitialID>", SqlText(CStr(txtTitle.SelectedValue)))
            sql = sql.Replace("<FullName>", SqlText(txtName.Text))
            sql = sql.Replace("<Sex>", SqlText(txtSex.Text))
            sql = sql.Replace("<IDCard>", SqlText(txtCitizen.Text))
            sql = sql.Replace("<Address>", SqlText(TextBox3.Text))
            sql = sql.Replace("<Home>", SqlText(txthome.Text))
            sql = sql.Replace("<Moo>", SqlText(txtmoo.Text))
            sql = sql.Replace("<Soi>", SqlText(txtsoi.Text))
            sql = sql.Replace("<townname>", SqlText(txttown.Text))
            sql = sql.Replace("<floor>", SqlText(txtfloor.Text))
            sql = sql.Replace("<room>", SqlText(txtroom.Text))
            sql = sql.Replace("<road>", SqlText(txtroad.Text))
            sql = sql.Replace("<place>", SqlText(txtT.Text))
            sql = sql.Replace("<canton>", SqlText(txtA.Text))
            sql = sql.Replace("<Province>", SqlText(txtProvice.Text))
            sql = sql.Replace("<PostCode>", SqlText(txtPostcode.Text))
            sql = sql.Replace("<DeliveryName>", SqlText(txtDeName.Text))
            sql = sql.Replace("<Address2>", SqlText(cbxAddtype.Text))
            sql = sql.Replace("<Home2>", SqlText(txthome2.Text))
            sql = sql.Replace("<Moo2>", SqlText(txtmoo2.Text))
            sql = sql.Replace("<Soi2>", SqlText(txtsoi2.Text))
            sql = sql.Replace("<townname2>", SqlText(txttown2.Text))
            sql = sql.Replace("<floor2>", SqlText(txtfloor2.Text))
            sql = sql.Replace("<room2>", SqlText(txtroom2.Text))
            sql = sql.Replace("<road2>", SqlText(txtroad2.Text))
            sql = sql.Replace("<place2>", SqlText(txtT2.Text))
            sql = sql.Replace("<canton2>", SqlText(txtA2.Text))
            sql = sql.Replace("<Province2>", SqlText(txtProvice2.Text))
            sql = sql.Replace("<PostCode2>", SqlText(txtPostcode2.Text))
            ' Each placeholder includes its closing bracket, so <Tel> does not match <Tel2> or
            ' <Telephone>, and <Address> does not match <Address2>.
            sql = sql.Replace("<Tel>", SqlText(txttel1.Text))
            sql = sql.Replace("<Tel2>", SqlText(txttel2.Text))
            sql = sql.Replace("<mobile>", SqlText(txtmobile.Text))
            ' Line breaks in the detail and remark boxes are removed before saving, so a
            ' multi-line entry is stored as one joined line.
            sql = sql.Replace("<Detial>", SqlText(txtDetail.Text.Replace(vbCrLf, "")))
            sql = sql.Replace("<Remark>", SqlText(txtRemark.Text.Replace(vbCrLf, "")))
            sql = sql.Replace("<copy_flag>", SqlText(copy_flag))
            sql = sql.Replace("<Telephone>", SqlText(txtTel.Text))
            sql = sql.Replace("<BirthDay>", SqlText(ObjGen.ChgDate(txtBirthdate.Text, 0)))
            ' The SavePath prefix is cut from the picture path, so SavePath & "M01\M01.jpg" is
            ' stored as "M01\M01.jpg".
            sql = sql.Replace("<MemberPic>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
            sql = sql.Replace("<M_Email>", SqlText(tbx_email1.Text))
            sql = sql.Replace("<M_Email2>", SqlText(tbx_email2.Text))
            sql = sql.Replace("<M_Facebook>", SqlText(tbx_FB.Text))
            sql = sql.Replace("<M_twister>", SqlText(tbx_twister.Text))
            sql = sql.Replace("<M_Hi5>", SqlText(tbx_hi5.Text))
            sql = sql.Replace("<M_other>", SqlText(tbx_remark.Text))
            ' In an edit, AdmitDate and Expiredate come from the lb_regist and lb_expired labels,
            ' which SetExpireDate also writes.
            sql = sql.Replace("<AdmitDate>", SqlText(ObjGen.ChgDate(lb_regist.Text, 0)))
            sql = sql.Replace("<Expiredate>", SqlText(ObjGen.ChgDate(lb_expired.Text, 0)))
            Return ObjAcc.ExecNonquery(sql)
        Else
            ' Telephone is unquoted here, so it is filled with a quoted text literal that keeps a
            ' leading 0. CheckValid turns an empty phone into 0 beforehand. A null NumofRenew
            ' counts as 0 before the increment, and AdmitDate is left unchanged.
            sqlRenew = "Update Member Set InitialID = '<InitialID>',FullName = '<FullName>',Sex = '<Sex>',IDCard = '<IDCard>',Address = '<Address>',Home = '<Home>',Moo = '<Moo>',Soi = '<Soi>',townname = '<townname>',floor = '<floor>',room = '<room>',road = '<road>',place = '<place>',canton = '<canton>',Province = '<Province>',PostCode = '<PostCode>' ,Telephone = <Telephone>,BirthDay = '<BirthDay>',MemberPic = '<MemberPic>',Expiredate = '<Expiredate>',NumofRenew= isnull(NumofRenew,0)+<NumofRenew>,LastRenewDate='<LastRenewDate>'  ,M_Email = '<M_Email>',M_Email2 = '<M_Email2>',M_Facebook = '<M_Facebook>',M_twister = '<M_twister>',M_Hi5 = '<M_Hi5>',M_other = '<M_other>',DeliveryName = '<DeliveryName>',Address2 = '<Address2>',Home2 = '<Home2>',Moo2 = '<Moo2>',Soi2 = '<Soi2>',townname2 = '<townname2>',floor2 = '<floor2>',room2 = '<room2>',road2 = '<road2>',place2 = '<place2>', canton2 = '<canton2>',Province2 = '<Province2>',PostCode2 = '<PostCode2>',Tel = '<Tel>',Tel2 = '<Tel2>',mobile = '<mobile>',Detial = '<Detial>',Remark = '<Remark>',copy_flag = '<copy_flag>',MemberID = '" & SqlText(txtID.Text) & "' where MemberID = '<MemberID>'"
            sqlRenew = sqlRenew.Replace("<MemberID>", SqlText(Old_memid))
            sqlRenew = sqlRenew.Replace("<InitialID>", SqlText(CStr(txtTitle.SelectedValue)))
            sqlRenew = sqlRenew.Replace("<FullName>", SqlText(txtName.Text))
            sqlRenew = sqlRenew.Replace("<Sex>", SqlText(txtSex.Text))
            sqlRenew = sqlRenew.Replace("<IDCard>", SqlText(txtCitizen.Text))
            sqlRenew = sqlRenew.Replace("<Address>", SqlText(TextBox3.Text))
            sqlRenew = sqlRenew.Replace("<Home>", SqlText(txthome.Text))
            sqlRenew = sqlRenew.Replace("<Moo>", SqlText(txtmoo.Text))
            sqlRenew = sqlRenew.Replace("<Soi>", SqlText(txtsoi.Text))
            sqlRenew = sqlRenew.Replace("<townname>", SqlText(txttown.Text))
            sqlRenew = sqlRenew.Replace("<floor>", SqlText(txtfloor.Text))
            sqlRenew = sqlRenew.Replace("<room>", SqlText(txtroom.Text))
            sqlRenew = sqlRenew.Replace("<road>", SqlText(txtroad.Text))
            sqlRenew = sqlRenew.Replace("<place>", SqlText(txtT.Text))
            sqlRenew = sqlRenew.Replace("<canton>", SqlText(txtA.Text))
            sqlRenew = sqlRenew.Replace("<Province>", SqlText(txtProvice.Text))
            sqlRenew = sqlRenew.Replace("<PostCode>", SqlText(txtPostcode.Text))
            sqlRenew = sqlRenew.Replace("<DeliveryName>", SqlText(txtDeName.Text))
            sqlRenew = sqlRenew.Replace("<Address2>", SqlText(cbxAddtype.Text))
            sqlRenew = sqlRenew.Replace("<Home2>", SqlText(txthome2.Text))
            sqlRenew = sqlRenew.Replace("<Moo2>", SqlText(txtmoo2.Text))
            sqlRenew = sqlRenew.Replace("<Soi2>", SqlText(txtsoi2.Text))
            sqlRenew = sqlRenew.Replace("<townname2>", SqlText(txttown2.Text))
            sqlRenew = sqlRenew.Replace("<floor2>", SqlText(txtfloor2.Text))
            sqlRenew = sqlRenew.Replace("<room2>", SqlText(txtroom2.Text))
            sqlRenew = sqlRenew.Replace("<road2>", SqlText(txtroad2.Text))
            sqlRenew = sqlRenew.Replace("<place2>", SqlText(txtT2.Text))
            sqlRenew = sqlRenew.Replace("<canton2>", SqlText(txtA2.Text))
            sqlRenew = sqlRenew.Replace("<Province2>", SqlText(txtProvice2.Text))
            sqlRenew = sqlRenew.Replace("<PostCode2>", SqlText(txtPostcode2.Text))
            sqlRenew = sqlRenew.Replace("<Tel>", SqlText(txttel1.Text))
            sqlRenew = sqlRenew.Replace("<Tel2>", SqlText(txttel2.Text))
            sqlRenew = sqlRenew.Replace("<mobile>", SqlText(txtmobile.Text))
            sqlRenew = sqlRenew.Replace("<Detial>", SqlText(txtDetail.Text.Replace(vbCrLf, "")))
            sqlRenew = sqlRenew.Replace("<Remark>", SqlText(txtRemark.Text.Replace(vbCrLf, "")))
            sqlRenew = sqlRenew.Replace("<copy_flag>", SqlText(copy_flag))
            sqlRenew = sqlRenew.Replace("<Telephone>", "'" & SqlText(txtTel.Text) & "'")
            sqlRenew = sqlRenew.Replace("<BirthDay>", SqlText(ObjGen.ChgDate(txtBirthdate.Text, 0)))
            ' LastRenewDate and Expiredate go into the text straight from ChgDate, without
            ' SqlText, inside the quotes that are already in the template.
            sqlRenew = sqlRenew.Replace("<LastRenewDate>", ObjGen.ChgDate(Now, 0))
            ' The renewal count is added to the stored value, so a member with 3 renewals who
            ' renews for 2 years ends with 5.
            sqlRenew = sqlRenew.Replace("<NumofRenew>", CStr(numofrenew))
            sqlRenew = sqlRenew.Replace("<Expiredate>", ObjGen.ChgDate(newexpdate, 0))
            sqlRenew = sqlRenew.Replace("<MemberPic>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
            sqlRenew = sqlRenew.Replace("<M_Email>", SqlText(tbx_email1.Text))
            sqlRenew = sqlRenew.Replace("<M_Email2>", SqlText(tbx_email2.Text))
            sqlRenew = sqlRenew.Replace("<M_Facebook>", SqlText(tbx_FB.Text))
            sqlRenew = sqlRenew.Replace("<M_twister>", SqlText(tbx_twister.Text))
            sqlRenew = sqlRenew.Replace("<M_Hi5>", SqlText(tbx_hi5.Text))
            sqlRenew = sqlRenew.Replace("<M_other>", SqlText(tbx_remark.Text))
            Return ObjAcc.ExecNonquery(sqlRenew)
        End If
    End Function

    Public Function UpdateIncome() As Boolean
        ' Sets the signup row (ICType "0") of Old_memid to the fee in txtFee, then moves every
        ' IncomeByMember row of Old_memid to the ID in txtID.
        Dim sql As String = "Update IncomeByMember Set Total = <Total> Where MemberID = '<MemberID>' And ICType = '0'"
        sql = sql.Replace("<MemberID>", SqlText(Old_memid))
        sql = sql.Replace("<Total>", SqlNumber(txtFee.Text))
        ' If updating the fee fails, the ID move is not attempted.
        If Not ObjAcc.ExecNonquery(sql) Then Return False
        ' The fee update runs first because it still finds the rows by Old_memid. After this move,
        ' they carry the new ID. Here the values go to ExecNonquery as the @p0 and @p1 arguments
        ' instead of being written into the text.
        Return ObjAcc.ExecNonquery("Update IncomeByMember Set MemberID = @p0 Where MemberID = @p1", txtID.Text, Old_memid)
    End Function

    Public Function CancleMember() As Boolean
        Dim result As Boolean
        ' Cancelling needs a loaded member: txtID must not be empty and B_save must show exactly
        ' this caption.
        If txtID.Text <> "" And B_save.Text = "ปรับปรุงข้อมูล" Then
            If MsgBox("ยืนยันการยกเลิกสมาชิก " & txtName.Text & "", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' The row is kept and only marked with status 'C'. It is found by txtID, not by
                ' Old_memid.
                If ObjAcc.ExecNonquery("update Member set status = 'C' where  MemberID = '" & SqlText(txtID.Text) & "'") Then
                    result = True
                    MsgBox("ยกเลิกสมาชิก " & txtName.Text & " เรียบร้อย")
                    ClearDetail()
                    TabControl2.Enabled = False
                    GroupBox2.Enabled = False
                Else
                    result = False
                End If
            End If
        Else
            MsgBox("กรุณาระบุสมาชิกที่ต้องการลบก่อน")
        End If
        ' Stays False when the user presses Cancel or the update fails, and also after the "select
        ' a member first" message.
        Return result
    End Function

    ''' <summary>
    ''' Adds Durations × 365 days to MDate, so 2 years is exactly 730 days rather than two calendar
    ''' anniversaries. Besides returning the date, it writes tbx_expired and lb_expired (as
    ''' dd/MM/yyyy), which the edit path of UpdateMember later reads. Callers pass strings such as
    ''' Format(Now(), "dd/MM/yyyy") and box text, which VB converts implicitly to Date and Integer.
    ''' </summary>
    Function SetExpireDate(ByVal MDate As Date, ByVal Durations As Integer) As Date
        Duration = Durations * 365
        MyDate = MDate
        MyDate2 = DateAdd(DateInterval.Day, Duration, MyDate)
        tbx_expired.Text = MyDate2
        lb_expired.Text = Format(MyDate2, "dd/MM/yyyy")
        Return MyDate2
    End Function

    Public Sub checkcopy()
        If cbCheck.Checked Then
            copy_flag = "Y"
        Else
            copy_flag = "N"
        End If
    End Sub

    Public Sub CopyPicture()
        ' The folder path is SavePath followed directly by the ID, with no separator added, so
        ' SavePath must end with one for the folder to sit under it.
        If Not System.IO.Directory.Exists(ShareValue.SavePath & txtID.Text) Then
            System.IO.Directory.CreateDirectory(ShareValue.SavePath & txtID.Text)
        End If
        ' The copy happens only when ImageLocation differs from the picture box's Tag value. A
        ' picture whose path still equals Tag is not copied again.
        If t_picture.ImageLocation <> t_picture.Tag Then
            ' The file is renamed to the ID plus the original extension, and any existing file is
            ' overwritten. For example, "C:\pics\face.jpg" for ID "M01" becomes SavePath &
            ' "M01\M01.jpg". ImageLocation then points at the copy, which UpdateMember stores.
            System.IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & txtID.Text & "\" & txtID.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf(".")), True)
            t_picture.ImageLocation = ShareValue.SavePath & txtID.Text & "\" & txtID.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf("."))
        End If
    End Sub

    Public Function CheckValid(ByVal chk As String) As Boolean
        Dim msg As String = ""
        ' Looks for another member that already uses the trimmed ID. Excluding Old_memid lets an
        ' edited member keep its own ID. For a new member, Old_memid matches no existing ID, so
        ' any row with that ID counts as taken.
        Dim sql As String = "select * from member where MemberID= '" & SqlText(Trim(txtID.Text)) & "' and MemberID <> '" & SqlText(Old_memid) & "'"
        Dim dtCheck As New DataTable
        If txtID.Text = "" Then
            msg &= vbCrLf & "โปรดระบุรหัสสมาชิก"
        Else
            dtCheck = ObjAcc.GetDataTable(sql, "")
            If dtCheck.Rows.Count > 0 Then
                msg &= vbCrLf & "รหัสสมาชิกที่คุณระบุ เคยมีสมาชิกท่านอื่นใช้ไปแล้ว"
            End If
        End If
        If txtCitizen.Text = "" Then
            msg &= vbCrLf & "ไม่มีเลขที่บัตรประชาชน"
        End If
        If txtTitle.SelectedIndex = -1 Then
            msg &= vbCrLf & "ไม่มีคำนำหน้าชื่อสมาชิก"
        End If
        If txtName.Text = "" Then
            msg &= vbCrLf & "ไม่มีชื่อสมาชิก"
        End If
        If txtTypec.Text = "" Then
            msg &= vbCrLf & "กรุณาเลือกประเภทสมาชิกจาก DataGrid"
        End If
        ' An empty phone is saved as 0.
        If txtTel.Text = "" Then
            txtTel.Text = 0
        End If
        If txtDeName.Text = "" Then
            msg &= vbCrLf & "กรุณากรอกชื่อผู้จัดส่ง"
        End If
        ' Every failed check adds one line to msg. All problems are shown in a single box, and the
        ' form switches to TabPage3. txtTel may already have been changed to 0 even when
        ' validation fails.
        If msg = "" Then
            Return True
        Else
            TabControl2.SelectedTab = TabPage3
            MsgBox("ข้อมูลไม่ถูกต้อง" & msg)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starts a new member. ICType "0" marks the signup income, and B_add stays disabled until
    ''' something re-enables it.
    ''' </summary>
    Private Sub B_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_add.Click
        Button1.Visible = False
        ICType = "0"
        AddUser()
        B_add.Enabled = False
    End Sub
    ' เพิ่มปรับปรุง
    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        ' Any Type other than "Update" is treated as a new member. The steps run in order:
        ' confirm, validate, save the member, record the income, then write the account entry.
        ' Each step runs only if the one before it succeeded.
        If Type <> "Update" Then
            If MsgBox("ยืนยันการบันทึกข้อมูลสมาชิกใหม่ " & txtName.Text & " ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                If CheckValid("Add") Then
                    If SaveMember() Then
                        If Income() Then
                            ' The category is checked before the account entry that uses it is
                            ' written. The amount is the signup fee in txtFee.
                            ObjAcc.CheckCat("ค่าสมัครสมาชิก")
                            ObjAcc.insert_account(txtFee.Text, "ค่าสมัครสมาชิก", "หมายเลขสมาชิก :" & txtID.Text, "I")
                            MsgBox("สมัครสมาชิกใหม่เรียบร้อย" & vbCrLf & "ค่าใช้จ่ายในการสมัครสมาชิกคือ " & CInt(txtFee.Text) & "บาท")
                            TabControl2.Tag = txtID.Text
                            If Type_Member = "Delivery" Then
                                De_ID = txtID.Text
                                frm_dev_detail.BindMemberDeliveryDetail(De_ID)
                                ' Me.Close does not end this handler, so SelectMember and the
                                ' resets below still run afterwards.
                                Me.Close()
                            End If
                            SelectMember()
                            ClearDetail()
                            TabControl2.Enabled = False
                            GroupBox2.Enabled = False
                        Else

                        End If
                    End If
                End If
            End If
        ElseIf Type = "Update" Then
            If MsgBox("ยืนยันการปรับปรุงข้อมูลสมาชิก " & txtName.Text & " ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                If CheckValid("Update") Then
                    ' The label text is converted to Date for the call, so lb_expired must hold a
                    ' parseable date even though the edit branch does not use the parameter. If
                    ' this update succeeds and UpdateIncome then fails, the member row is already
                    ' written and no message is shown.
                    If UpdateMember(lb_expired.Text, "", 0) Then
                        If UpdateIncome() Then
                            MsgBox("ปรับปรุงข้อมูลสมาชิกเรียบร้อย")
                            TabControl2.Tag = txtID.Text
                            If Type_Member = "Delivery" Then
                                De_ID = txtID.Text
                                frm_dev_detail.BindMemberDeliveryDetail(De_ID)
                                Me.Close()
                            End If
                            SelectMember()
                            ClearDetail()
                            TabControl2.Enabled = False
                            GroupBox2.Enabled = False
                        Else

                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ' ค้นหา
    Private Sub B_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_serch.Click
        ' The list is shown modally. A memID of "0" means no member was chosen, and then nothing
        ' else changes.
        frmMemberList.ShowDialog()
        Button1.Visible = True
        If frmMemberList.memID <> "0" Then
            ' When IDs are not generated automatically, the loaded member's ID becomes editable,
            ' which UpdateMember and UpdateIncome carry over through Old_memid.
            If ShareValue.Auto_gen_memid = "N" Then
                txtID.ReadOnly = False
                txtID.Enabled = True
            End If

            ' The chosen ID goes into TabControl2.Tag before SelectMember, as in the save and
            ' renew paths.
            TabControl2.Tag = frmMemberList.memID
            SelectMember()
            StatusMember()
        Else
        End If

    End Sub
    ' เลือกแถว
    Private Sub dgvMember_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMember.CellClick

        ' RowIndex -1 is the header row, which is ignored.
        If e.RowIndex <> -1 Then
            ' The grid columns map to boxes in this order: 0 to txtMem, 1 to txtTypec (required by
            ' CheckValid), 6 to the period, 3 to the signup fee, 4 to the renewal fee and 7 to the
            ' discount.
            txtMem.Text = dgvMember.Rows(e.RowIndex).Cells(0).Value.ToString
            txtTypec.Text = dgvMember.Rows(e.RowIndex).Cells(1).Value.ToString
            txtPeriod.Text = dgvMember.Rows(e.RowIndex).Cells(6).Value.ToString
            txtFee.Text = dgvMember.Rows(e.RowIndex).Cells(3).Value.ToString
            txtRenew.Text = dgvMember.Rows(e.RowIndex).Cells(4).Value.ToString
            tbx_discount.Text = dgvMember.Rows(e.RowIndex).Cells(7).Value.ToString
            ' A period of "0" switches the two labels and tbx_memtype to one set of texts and
            ' positions. Any other period switches them to the other set.
            If txtPeriod.Text = "0" Then
                Label18.Text = "วัน/เดือน/ปี ที่ขอเก็บค่ารักษาสถานภาพ"
                Label18.Location = New Point(10, 80)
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
            ' A new expiry of one year from today is always proposed, whatever the period, and it
            ' updates tbx_expired and lb_expired.
            SetExpireDate(Format(Now(), "dd/MM/yyyy"), 1)
        End If
    End Sub
    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        ClearDetail()
    End Sub
    ' เสมือนกดปุ่มปิดหน้าจอ
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        ' In delivery mode the current ID is passed back to frm_dev_detail. Otherwise the main
        ' menu is shown again.
        If Type_Member = "Delivery" Then
            De_ID = txtID.Text
            frm_dev_detail.BindMemberDeliveryDetail(De_ID)
            Me.Close()
        Else
            Me.Close()
            MainMenu.Show()
        End If

    End Sub
    ' เพิ่มรูปภาพ
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Clearing FileName first lets a cancelled dialog fall into the branch that does nothing.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()

        ' The check looks for ".JPG" anywhere in the upper-cased name. So "face.jpg" passes, while
        ' "face.jpeg" and "face.png" get the format message.
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Then
            ' Using disposes the image after the size check, which releases the file before its
            ' path is assigned to the picture box.
            Using img As Image = Image.FromFile(OpenFileDialog1.FileName)

                ' Pictures larger than 200 pixels in either dimension are rejected and the current
                ' picture is left unchanged.
                If img.Height > 200 Or img.Width > 200 Then
                    MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 200 pixel และความยาวไม่เกิน 200 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Exit Sub
                End If
            End Using

            t_picture.ImageLocation = OpenFileDialog1.FileName
        Else
            If OpenFileDialog1.FileName = "" Then

            Else
                MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        End If

    End Sub
    Private Sub B_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancel.Click
        CancleMember()
    End Sub
    ' Update คาบต่ออายุสมาชิก
    Private Sub B_Re_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Re.Click
        Dim NewExpeDate As String = ""
        ' Calculator returns the number of years in TextBox1. Zero means nothing is renewed.
        Calculator.type = "123"
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> 0 Then
            ' The years entered may not exceed the count shown in lb_remain.
            If CInt(Calculator.TextBox1.Text) > CInt(lb_remain.Text) Then
                MessageBox.Show("สามารถต่ออายุได้ไม่เกิน " & lb_remain.Text & " ปี" & vbCrLf & "โปรดระบุจำนวนปีที่ต้องการต่ออายุใหม่อีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                If CheckValid("Update") Then
                    ' Active members extend from their current expiry date. Any other status
                    ' extends from today, so lapsed time is not carried into the new period.
                    If lblStatus.Text = "Active" Then
                        ' The Date returned here is held as a String and converted back to Date
                        ' for UpdateMember.
                        NewExpeDate = SetExpireDate(lb_expired.Text, Calculator.TextBox1.Text)
                    Else
                        NewExpeDate = SetExpireDate(Format(Now(), "dd/MM/yyyy"), Calculator.TextBox1.Text)
                    End If

                    ' Passes the years as the count that UpdateMember adds to NumofRenew.
                    If UpdateMember(NewExpeDate, "Renew", Calculator.TextBox1.Text) Then
                        ' ICType is set after the member update and before RenewIncome reads it.
                        ICType = "1"
                        If RenewIncome() Then
                            ObjAcc.CheckCat("ค่าต่ออายุสมาชิก")
                            ' The account amount is the same fee × years product that RenewIncome
                            ' stored.
                            ObjAcc.insert_account(CStr(CDec(txtRenew.Text) * CInt(Calculator.TextBox1.Text)), "ค่าต่ออายุสมาชิก", "หมายเลขสมาชิก :" & txtID.Text, "I")
                            MsgBox("ต่ออายุสมาชิกเรียบร้อย" & vbCrLf & "ค่าใช้จ่ายในการต่ออายุสมาชิกคือ " & CInt(txtRenew.Text) * CInt(Calculator.TextBox1.Text) & "บาท")
                            TabControl2.Tag = txtID.Text
                            SelectMember()
                            ClearDetail()
                            TabControl2.Enabled = False
                            GroupBox2.Enabled = False
                        End If
                    End If

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter passes through unchanged. Every other key is handed to ObjGen.chkNumericKeyPress along
    ''' with the event args. txtPostcode and txtTel below use the same rule.
    ''' </summary>
    Private Sub txtCitizen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCitizen.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub
    Private Sub txtPostcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostcode.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub
    Private Sub txtTel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub
    ' Upgrade สมาชิก
    Private Sub B_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_up.Click
        ' Upgrading is offered only while lblStatus reads "Active". Other members must be renewed
        ' first.
        If lblStatus.Text = "Active" Then
            Member_upgrade_list.ShowDialog()
        Else
            MessageBox.Show("ไม่สามารถ Upgrade สมาชิกที่หมดอายุไปแล้ว" & vbCrLf & "โปรดดำเนินการต่ออายุสมาชิกก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' copydata runs on every toggle of cbCheck. copy_flag itself is set separately by checkcopy
    ''' when UpdateMember runs.
    ''' </summary>
    Private Sub cbCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCheck.CheckedChanged
        copydata()
    End Sub
End Class
