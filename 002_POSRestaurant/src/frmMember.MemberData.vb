' Holds the data side of the member form: it loads the membership-type grid and the title list,
' fills every control for one member from the database, checks a name for duplicates, and writes a
' new Member row and a fee row in IncomeByMember. Data comes in from the Member, Initial and
' PrivilegeMember tables through BindMemberDetail and goes back out in one INSERT that SaveMember
' builds by replacing placeholders. The parts share state through form fields: Type chooses the
' add or edit checks, TabControl2.Tag carries the chosen member ID, and dt and tbMember hold the
' latest query results. Most values quoted into SQL first pass through SqlText.
Partial Public Class frmMember
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the first address block into the second one when cbCheck is ticked, and clears the
    ''' second block when it is not. Besides the address fields, the name goes to the delivery name
    ''' and txtTel goes to txtmobile. Unticking the box therefore also erases anything typed by hand
    ''' into the second block, not only values that were copied.
    ''' </summary>
    Public Sub copydata()

        If cbCheck.Checked = True Then

            cbxAddtype.Text = TextBox3.Text

            txthome2.Text = txthome.Text
            txtmoo2.Text = txtmoo.Text
            txtsoi2.Text = txtsoi.Text
            txttown2.Text = txttown.Text
            txtfloor2.Text = txtfloor.Text
            txtroom2.Text = txtroom.Text
            txtroad2.Text = txtroad.Text
            txtT2.Text = txtT.Text
            txtA2.Text = txtA.Text
            txtProvice2.Text = txtProvice.Text
            txtPostcode2.Text = txtPostcode.Text
            txtDeName.Text = txtName.Text
            txtmobile.Text = txtTel.Text

        Else

            cbxAddtype.Text = ""

            txthome2.Text = ""
            txtmoo2.Text = ""
            txtsoi2.Text = ""
            txttown2.Text = ""
            txtfloor2.Text = ""
            txtroom2.Text = ""
            txtroad2.Text = ""
            txtT2.Text = ""
            txtA2.Text = ""
            txtProvice2.Text = ""
            txtPostcode2.Text = ""
            txtDeName.Text = ""
            txtmobile.Text = ""

        End If

    End Sub


    ''' <summary>
    ''' Refreshes the two lookups the form needs before a member can be entered: the membership-type
    ''' grid and the title drop-down. Both results pass through the shared dt field, so when this
    ''' returns dt holds the Initial table that is bound to txtTitle.
    ''' </summary>
    Public Sub showdata()
        ' The grid is filled by hand with Rows.Add, not through data binding, so it must be
        ' emptied first or each call would append a second copy of every type.
        dgvMember.Rows.Clear()
        Dim sql As String = "SELECT PrivilegeMember.MemberType, PrivilegeMember.MemberTypeName, PrivilegeMember.AdmitMemberfee, PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, PrivilegeMember.BuyRateDiscount,MemberUpgrade " & _
        "FROM PrivilegeMember " & "ORDER BY MemberType"

        dt = ObjAcc.GetDataTable(sql, "")

        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Each cell is written to the row that was just added, found as Rows.Count -
                    ' 1. The loop depends on the grid starting empty and gaining exactly one row
                    ' per pass.
                    dgvMember.Rows.Add()
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberType").Value = dt.Rows(i)("MemberType")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberTypeName").Value = dt.Rows(i)("MemberTypeName")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("AdmitMemberfee").Value = dt.Rows(i)("AdmitMemberfee")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberRenew").Value = dt.Rows(i)("MemberRenew")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberDuration").Value = dt.Rows(i)("MemberDuration")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("BuyRateDiscount").Value = dt.Rows(i)("BuyRateDiscount")
                    dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("MemberUpgrade").Value = dt.Rows(i)("MemberUpgrade")

                    ' A MemberDuration of 1 shows the yearly label in the Memtype column, and any
                    ' other value shows the lifetime label. BindMemberDetail uses its own test
                    ' instead: it treats a period of "0" as lifetime.
                    If dt.Rows(i)("MemberDuration") = 1 Then
                        dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("Memtype").Value = "รายปี"
                    Else
                        dgvMember.Rows(dgvMember.Rows.Count - 1).Cells("Memtype").Value = "ตลอดชีพ"
                    End If
                Next
            End If
        End If

        Dim query As String = "select distinct " & _
                              "InitialName ,InitialID from Initial " & _
                              "order by InitialID"
        Try
            ' Unlike the first query, this one does not test for Nothing. A failed lookup throws
            ' on dt.Rows, and the Catch shows the error, so the title list is simply left unbound.
            dt = ObjAcc.GetDataTable(query, "tb1")
            If dt.Rows.Count > 0 Then

                ' DataSource is set before DisplayMember and ValueMember. SelectedIndex 0 then
                ' preselects the lowest InitialID, because the query sorts by it. An empty table
                ' leaves the list unbound.
                txtTitle.DataSource = dt
                txtTitle.DisplayMember = "InitialName"
                txtTitle.ValueMember = "InitialID"
                txtTitle.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns False after showing a message on the first rule that fails: an empty name, or a name
    ''' already used while Type is "ADD" or "EDIT". Any other Type, including the "Update" that
    ''' SelectMember sets, checks only that the name is not empty.
    ''' </summary>
    Public Function validate_field() As Boolean

        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If Me.Type = "ADD" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        If Me.Type = "EDIT" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns True when no other Member row has the same FullName. In ADD mode every row counts.
    ''' In any other mode the row whose MemberID equals txtID is left out, so a record being edited
    ''' does not clash with its own stored name.
    ''' </summary>
    Public Function CheckName() As Boolean
        Dim sql As String
        If Me.Type = "ADD" Then
            sql = "select * from Member " & _
                " where FullName = '" & SqlText(txtName.Text) & "'"
        Else
            sql = "select * from Member " & _
                " where FullName = '" & SqlText(txtName.Text) & "' and MemberID <> '" & SqlText(txtID.Text) & "'"
        End If

        Dim dt As DataTable = ObjAcc.GetDataTable(sql, "")

        If dt.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Prepares the form for a new member: it clears the fields, hides the renewal and expiry
    ''' controls, and moves the register-date label and the grid into their add-mode positions. Then
    ''' it assigns or frees the member ID.
    ''' </summary>
    Private Sub AddUser()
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

        Label3.Location = New Point(50, 52)
        lb_regist.Location = New Point(244, 47)
        dgvMember.Location = New Point(520, 52)

        If ShareValue.Auto_gen_memid = "Y" Then
            txtID.ReadOnly = True

            ' Takes the highest number found after the three-letter prefix of any ID containing
            ' MEM, adds 1, and returns 0 when there is no such ID. For example, with MEM24001 and
            ' MEM24002 stored, "24002" gives 24002, plus 1 gives 24003, and the new ID is
            ' MEM24003.
            Dim Obj As Integer = CInt(ObjAcc.ExecScalar("select case when max(cast(SUBSTRING(MemberID,4,len(MemberID)) as int))+1 is null then 0 else  max(cast(SUBSTRING(MemberID,4,len(MemberID)) as int))+1  end from  Member where  MemberID  like '%MEM%' "))
            If Obj = 0 Then
                ' The first ID of all is built from the current two-digit year followed by 001. In
                ' a year ending 25, that gives MEM25001, and later IDs count up from it.
                txtID.Text = "MEM" & Now.Year.ToString.Substring(2) & "001"
            Else
                txtID.Text = "MEM" & Obj
            End If
        Else
            ' With auto-numbering off, the user must type the ID, so the box is emptied and made
            ' writable.
            txtID.Text = ""
            txtID.ReadOnly = False
            txtID.Enabled = True
        End If

        TabControl2.Enabled = True
        GroupBox2.Enabled = True


    End Sub

    ''' <summary>
    ''' TabControl2.Tag carries the ID of the chosen member. When it is not empty, that member is
    ''' loaded, the save button is relabelled for updating, and Type becomes "Update". An empty Tag
    ''' only resets the tab caption.
    ''' </summary>
    Private Sub SelectMember()

        If TabControl2.Tag <> "" Then
            B_add.Enabled = True
            B_save.Text = "ปรับปรุงข้อมูล"



            TabControl2.Enabled = True
            GroupBox2.Enabled = True


            TabPage3.Text = "ข้อมูลส่วนตัวของสมาชิก " & TabControl2.Tag
            BindMemberDetail(TabControl2.Tag)
            Type = "Update"
        Else
            TabPage3.Text = "ข้อมูลทั่วไป "
        End If

    End Sub

    ''' <summary>
    ''' Compares the current time with the expiry value held by frmMemberList. Reaching that moment
    ''' exactly already counts as Expired.
    ''' </summary>
    Private Sub StatusMember()
        If Now >= frmMemberList.Exp Then
            lblStatus.Text = "Expired"
        Else
            lblStatus.Text = "Active"
        End If

    End Sub


    ''' <summary>
    ''' Loads one member by ID and spreads the row across every control on the form. The joins are
    ''' left joins, so a member whose title or type has no match still loads, with the joined
    ''' columns null and shown as empty. A missing row, or a query that returns Nothing, clears the
    ''' form instead.
    ''' </summary>
    Public Sub BindMemberDetail(ByVal MemberSel As String)
        Dim sql2 As String

        sql2 = "SELECT Member.*, Initial.InitialName, PrivilegeMember.MemberTypeName, PrivilegeMember.AdmitMemberfee, PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, PrivilegeMember.BuyRateDiscount,MemberUpgrade,YearRenew  FROM (Member left JOIN Initial ON Member.InitialID = Initial.InitialID) left JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType " & _
            " where Member.MemberID = '" & SqlText(MemberSel) & "'"
        tbMember = ObjAcc.GetDataTable(sql2, "tb")

        If tbMember IsNot Nothing Then
            If tbMember.Rows.Count > 0 Then

                txtID.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberID"), "")
                ' Keeps the ID as it was loaded, apart from txtID, which the user can still
                ' change.
                Old_memid = ObjGen.CheckNull(tbMember.Rows(0)("MemberID"), "")
                txtCitizen.Text = ObjGen.CheckNull(tbMember.Rows(0)("IDCard"), "")

                ' The stored InitialID goes in as it is, a number like the list's values; a null one
                ' matches no title and leaves none selected.
                txtTitle.SelectedValue = tbMember.Rows(0)("InitialID")
                txtName.Text = ObjGen.CheckNull(tbMember.Rows(0)("FullName"), "")
                txtSex.Text = ObjGen.CheckNull(tbMember.Rows(0)("Sex"), "")

                TextBox3.Text = ObjGen.CheckNull(tbMember.Rows(0)("Address"), "")
                txthome.Text = ObjGen.CheckNull(tbMember.Rows(0)("Home"), "")
                txtmoo.Text = ObjGen.CheckNull(tbMember.Rows(0)("Moo"), "")
                txtsoi.Text = ObjGen.CheckNull(tbMember.Rows(0)("Soi"), "")
                txttown.Text = ObjGen.CheckNull(tbMember.Rows(0)("townname"), "")
                txtfloor.Text = ObjGen.CheckNull(tbMember.Rows(0)("floor"), "")
                txtroom.Text = ObjGen.CheckNull(tbMember.Rows(0)("room"), "")
                txtroad.Text = ObjGen.CheckNull(tbMember.Rows(0)("road"), "")
                txtT.Text = ObjGen.CheckNull(tbMember.Rows(0)("place"), "")
                txtA.Text = ObjGen.CheckNull(tbMember.Rows(0)("canton"), "")
                txtDeName.Text = ObjGen.CheckNull(tbMember.Rows(0)("DeliveryName"), "")

                cbxAddtype.Text = ObjGen.CheckNull(tbMember.Rows(0)("Address2"), "")
                txthome2.Text = ObjGen.CheckNull(tbMember.Rows(0)("Home2"), "")
                txtmoo2.Text = ObjGen.CheckNull(tbMember.Rows(0)("Moo2"), "")
                txtsoi2.Text = ObjGen.CheckNull(tbMember.Rows(0)("Soi2"), "")
                txttown2.Text = ObjGen.CheckNull(tbMember.Rows(0)("townname2"), "")
                txtfloor2.Text = ObjGen.CheckNull(tbMember.Rows(0)("floor2"), "")
                txtroom2.Text = ObjGen.CheckNull(tbMember.Rows(0)("room2"), "")
                txtroad2.Text = ObjGen.CheckNull(tbMember.Rows(0)("road2"), "")
                txtT2.Text = ObjGen.CheckNull(tbMember.Rows(0)("place2"), "")
                txtA2.Text = ObjGen.CheckNull(tbMember.Rows(0)("canton2"), "")
                txtProvice2.Text = ObjGen.CheckNull(tbMember.Rows(0)("Province2"), "")
                txtPostcode2.Text = ObjGen.CheckNull(tbMember.Rows(0)("PostCode2"), "")

                txttel1.Text = ObjGen.CheckNull(tbMember.Rows(0)("Tel"), "")
                txttel2.Text = ObjGen.CheckNull(tbMember.Rows(0)("Tel2"), "")
                txtmobile.Text = ObjGen.CheckNull(tbMember.Rows(0)("mobile"), "")


                txtDetail.Text = ObjGen.CheckNull(tbMember.Rows(0)("Detial"), "")
                txtRemark.Text = ObjGen.CheckNull(tbMember.Rows(0)("Remark"), "")

                txtProvice.Text = ObjGen.CheckNull(tbMember.Rows(0)("Province"), "")
                txtPostcode.Text = ObjGen.CheckNull(tbMember.Rows(0)("PostCode"), "")
                ' Null dates fall back to the current time, so the date pickers always receive a
                ' valid value.
                txtBirthdate.Value = CDate(ObjGen.CheckNull(tbMember.Rows(0)("Birthday"), Now))
                txtTel.Text = ObjGen.CheckNull(tbMember.Rows(0)("Telephone"), "")

                tbx_email1.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_Email"), "")
                tbx_email2.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_Email2"), "")
                tbx_FB.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_Facebook"), "")
                tbx_hi5.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_Hi5"), "")
                tbx_twister.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_twister"), "")
                tbx_remark.Text = ObjGen.CheckNull(tbMember.Rows(0)("M_other"), "")

                txtRegisDay.Value = CDate(ObjGen.CheckNull(tbMember.Rows(0)("AdmitDate"), Now))
                txtPeriod.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberDuration"), "")
                txtMem.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberType"), "")

                txtTypec.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberTypeName"), "")

                ' Only the file name is stored in MemberPic. The full path is SavePath plus that
                ' name, and SaveMember strips SavePath again before writing. An empty MemberPic
                ' leaves both the image and the Tag empty.
                t_picture.ImageLocation = IIf(ObjGen.CheckNull(tbMember.Rows(0)("MemberPic"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbMember.Rows(0)("MemberPic"), ""), "")
                t_picture.Tag = IIf(ObjGen.CheckNull(tbMember.Rows(0)("MemberPic"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbMember.Rows(0)("MemberPic"), ""), "")

                txtFee.Text = ObjGen.CheckNull(tbMember.Rows(0)("AdmitMemberfee"), "")
                txtRenew.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberRenew"), "")


                ' Dates are shown as the first ten characters of ChgDate in mode 1. SaveMember
                ' sends lb_regist and lb_expired back through ChgDate in mode 0 when it writes
                ' AdmitDate and Expiredate.
                tbx_expired.Text = ObjGen.ChgDate(tbMember.Rows(0)("Expiredate").ToString, 1).Substring(0, 10)

                txtRenew.Text = ObjGen.CheckNull(tbMember.Rows(0)("MemberRenew"), "")

                tbx_discount.Text = ObjGen.CheckNull(tbMember.Rows(0)("BuyRateDiscount"), "")

                lb_regist.Text = ObjGen.ChgDate(tbMember.Rows(0)("AdmitDate").ToString, 1).Substring(0, 10)

                lb_expired.Text = ObjGen.ChgDate(tbMember.Rows(0)("Expiredate").ToString, 1).Substring(0, 10)

                lbx_lastrenewdate.Text = ObjGen.ChgDate(tbMember.Rows(0)("LastRenewDate").ToString, 1).Substring(0, 10)

                lb_limit.Text = ObjGen.CheckNull(tbMember.Rows(0)("YearRenew"), "")
                ' A null renewal count shows as 0. The remaining count is the limit minus the
                ' count, worked out through VB's implicit string-to-number conversion. For
                ' example, a limit of "5" and a count of "2" give 3.
                lb_use.Text = IIf(ObjGen.CheckNull(tbMember.Rows(0)("NumofRenew"), "") = "", 0, ObjGen.CheckNull(tbMember.Rows(0)("NumofRenew"), ""))
                lb_remain.Text = lb_limit.Text - lb_use.Text


                ' Restores the copy-address tick from the stored flag. Only "Y" ticks it, and a
                ' null or any other value leaves it unticked.
                If ObjGen.CheckNull(tbMember.Rows(0)("copy_flag"), "") = "Y" Then
                    cbCheck.Checked = True
                Else
                    cbCheck.Checked = False
                End If

                ' A period of "0" switches the labels and their positions to the lifetime layout.
                ' Any other value, including an empty one, gets the yearly layout.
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

                ' Moves the register-date controls up to make room for the last-renewal row,
                ' undoing the positions that AddUser set.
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
    ''' Builds and runs one INSERT for a new Member row and returns the result of
    ''' ObjAcc.ExecNonquery. Every placeholder ends with "&gt;", so a shorter one such as
    ''' "&lt;Tel&gt;" never matches inside a longer one such as "&lt;Telephone&gt;" or
    ''' "&lt;Address2&gt;". The order of the Replace calls therefore does not matter.
    ''' </summary>
    Public Function SaveMember() As Boolean
        ' A ticked CheckBox1 drops the picture, so MemberPic is stored empty and CopyPicture is
        ' skipped.
        If CheckBox1.Checked = True Then
            t_picture.ImageLocation = ""
        End If
        If t_picture.ImageLocation <> "" Then
            CopyPicture()
        End If

        ' checkcopy runs before copy_flag is placed into the statement, because the statement
        ' reads that field.
        checkcopy()
        Dim sql As String = "Insert Into Member(MemberID,InitialID,FullName,Sex,IDCard,Address,Home,Moo,Soi,townname,floor,room,road,place,canton,Province,PostCode,Telephone,BirthDay,MemberType,AdmitDate,Expiredate,MemberPic,M_Email,M_Email2,M_Facebook,M_twister,M_Hi5,M_other,DeliveryName,Address2,Home2,Moo2,Soi2,townname2,floor2,room2,road2,place2,canton2,Province2,PostCode2,Tel,Tel2,mobile,Detial,Remark,copy_flag) values('<MemberID>','<InitialID>','<FullName>','<Sex>','<IDCard>','<Address>','<Home>','<Moo>','<Soi>','<townname>','<floor>','<room>','<road>','<place>','<canton>','<Province>','<PostCode>','<Telephone>','<BirthDay>','<MemberType>','<AdmitDate>','<Expiredate>','<MemberPic>','<M_Email>','<M_Email2>','<M_Facebook>','<M_twister>','<M_Hi5>','<M_other>','<DeliveryName>','<Address2>','<Home2>','<Moo2>','<Soi2>','<townname2>','<floor2>','<room2>','<road2>','<place2>','<canton2>','<Province2>','<PostCode2>','<Tel>','<Tel2>','<mobile>','<Detial>','<Remark>','<copy_flag>')"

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

        sql = sql.Replace("<Tel>", SqlText(txttel1.Text))
        sql = sql.Replace("<Tel2>", SqlText(txttel2.Text))
        sql = sql.Replace("<mobile>", SqlText(txtmobile.Text))

        ' Line breaks are removed, so detail and remark text is stored as a single line.
        sql = sql.Replace("<Detial>", SqlText(txtDetail.Text.Replace(vbCrLf, "")))
        sql = sql.Replace("<Remark>", SqlText(txtRemark.Text.Replace(vbCrLf, "")))

        sql = sql.Replace("<copy_flag>", SqlText(copy_flag))

        sql = sql.Replace("<MemberID>", SqlText(txtID.Text))
        sql = sql.Replace("<InitialID>", SqlText(CStr(txtTitle.SelectedValue)))

        sql = sql.Replace("<FullName>", SqlText(txtName.Text))
        sql = sql.Replace("<Sex>", SqlText(txtSex.Text))
        sql = sql.Replace("<IDCard>", SqlText(txtCitizen.Text))
        sql = sql.Replace("<Telephone>", SqlText(txtTel.Text))
        sql = sql.Replace("<BirthDay>", SqlText(ObjGen.ChgDate(txtBirthdate.Text, 0)))
        sql = sql.Replace("<MemberType>", SqlText(txtMem.Text))

        ' The dates come from the display labels, not from the pickers, so they carry the
        ' ten-character format that BindMemberDetail put there.
        sql = sql.Replace("<AdmitDate>", SqlText(ObjGen.ChgDate(lb_regist.Text, 0))) 'txtRegisDay
        sql = sql.Replace("<Expiredate>", SqlText(ObjGen.ChgDate(lb_expired.Text, 0))) 'tbx_expired

        ' Removes SavePath to leave only the file name, the form that BindMemberDetail expects
        ' when it adds SavePath back.
        sql = sql.Replace("<MemberPic>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
        sql = sql.Replace("<M_Email>", SqlText(tbx_email1.Text))
        sql = sql.Replace("<M_Email2>", SqlText(tbx_email2.Text))
        sql = sql.Replace("<M_Facebook>", SqlText(tbx_FB.Text))
        sql = sql.Replace("<M_twister>", SqlText(tbx_twister.Text))
        sql = sql.Replace("<M_Hi5>", SqlText(tbx_hi5.Text))
        sql = sql.Replace("<M_other>", SqlText(tbx_remark.Text))

        Return ObjAcc.ExecNonquery(sql)

    End Function

    ''' <summary>
    ''' Records the admission fee paid by the current member, timestamped with the current time and
    ''' tagged with the form's ICType. It returns False without touching the database when txtFee is
    ''' not a decimal number.
    ''' </summary>
    Public Function Income() As Boolean

        Dim sql As String = "Insert Into IncomeByMember(MemberID,RecieveDate,Total,ICType) values('<MemberID>','" & ObjGen.ChgDate(CStr(Now), 0) & "',<Total>,'<ICType>')"

        sql = sql.Replace("<MemberID>", SqlText(txtID.Text))
        Dim total As Decimal
        If Not Decimal.TryParse(txtFee.Text, total) Then
            Return False
        End If
        ' Total is written unquoted, in invariant culture, so the decimal separator is always ".".
        ' For example, a fee of 1500.5 becomes 1500.5 in the SQL whatever the machine's regional
        ' settings are.
        sql = sql.Replace("<Total>", total.ToString(System.Globalization.CultureInfo.InvariantCulture))
        sql = sql.Replace("<ICType>", SqlText(ICType))

        Return ObjAcc.ExecNonquery(sql)

    End Function

    ''' <summary>
    ''' Doubles each single quote so that the text stays inside one quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil. Nothing becomes an empty string, so callers can pass a null value
    ''' such as an unset SelectedValue.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

End Class
