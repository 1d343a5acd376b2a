''' <summary>
''' Maintains employee records and their login roles. Choosing an employee through UserList puts the
''' Emp_ID in GroupBox6.Tag, and SelectUser then calls BindUserDetail, which fills the fields and
''' tbUser, selects the employee's group and calls BindRole. BindRole rebuilds a two-level tree of
''' role types and roles for that group, and CheckUserRole ticks the roles found in tbUser.
''' B_Save_Click reads the B_Save caption to choose between SaveUser and UpdateUser; both run
''' CheckValid first and build SQL by replacing placeholders in a template. tbUser, GroupBox6.Tag
''' and t_picture.Tag carry shared state between these steps, and t_perrmiss must be filled before
''' BindRole reads its SelectedValue.
''' </summary>
Public Class ManageUser1
    Dim ObjACC As New Manage.ManageCon
    Dim ObjGen As New General
    Private Shared myDomain As AppDomain
    Public BeforeRole As String = ""
    ''' <summary>
    ''' Rows for the loaded employee, one per role because roles are left-joined (one row with an
    ''' empty Type when the employee has none). CheckUserRole reads Type and RoleName from it.
    ''' Nothing means no employee is loaded, so no roles are ticked.
    ''' </summary>
    Dim tbUser As DataTable = Nothing

    Private Sub ManageUser1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 does the same as B_Search_Click. A non-zero selID from UserList loads that employee;
        ' zero clears the fields and locks the detail group.
        If e.KeyCode = Keys.F2 Then
            UserList.ShowDialog()
            If UserList.selID <> 0 Then
                ' The selected Emp_ID is kept as text in the group box's Tag, which SelectUser
                ' tests and passes on to BindUserDetail.
                GroupBox6.Tag = CStr(UserList.selID)
                SelectUser()
            Else
                ClearDetail()
                GroupBox6.Enabled = False
            End If
        End If
    End Sub

    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' The order matters. BindGroup fills t_perrmiss first, because BndData calls ClearDetail and
    ''' then BindRole, which both build their role query from t_perrmiss.SelectedValue. init_value
    ''' then fills the position list.
    ''' </summary>
    Private Sub ManageUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_ManageUser1()
            flag_eng = True
        End If
        BindGroup()
        BndData()
        init_value()
    End Sub
    Sub init_value()
        ' Refills the position list with distinct group names, leaving out 'Level 0 - Display' and
        ' 'Level 7 - IT'. If the query returns no rows, setting SelectedIndex to 0 throws, and the
        ' catch shows the message and stack trace.
        t_position.Items.Clear()
        Dim str As String = "select distinct GroupName   from tbGroup where GroupName not in('Level 0 - Display','Level 7 - IT') "
        Try
            Dim tbss As DataTable
            tbss = ObjACC.GetDataTable(str, "tb1")
            For ii As Integer = 0 To tbss.Rows.Count - 1
                t_position.Items.Add(tbss.Rows(ii).Item("GroupName"))
            Next
            t_position.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try
        ' With no photo path set, as after ClearDetail, the bundled placeholder picture is shown
        ' instead.
        If t_picture.ImageLocation = "" Then
            t_picture.Image = My.Resources.gallery_icon2
        End If

    End Sub
    Sub BndData()
        ' Idle state: the detail group is locked and no employee is selected, because the Tag is
        ' empty.
        GroupBox6.Enabled = False
        GroupBox6.Tag = ""
        GroupBox6.Text = "ข้อมูลพนักงาน"

        ClearDetail()
        BindRole()
    End Sub
    Sub BindGroup()
        ' GroupID is aliased as ID and GroupName as Label for ObjGen.GenData. Elsewhere
        ' t_perrmiss.SelectedValue is used as the GroupID and t_perrmiss.Text as the group name.
        Dim strbind As String = "SELECT GroupID as ID,GroupName as Label FROM tbGroup where GroupName <> 'Level 7 - IT'"
        ObjGen.GenData(t_perrmiss, strbind, 1)
    End Sub
    Sub BindRole()
        ' Only a logged-in user whose group, held in UserDetail(1), is 'Level 4 - GM' may edit
        ' Panel1 and the two discount fields.
        If ShareValue.UserDetail(1) = "Level 4 - GM" Then
            Panel1.Enabled = True

            t_disPercent.Enabled = True
            t_dcash.Enabled = True
        Else
            Panel1.Enabled = False
            t_disPercent.Enabled = False
            t_dcash.Enabled = False
        End If
        ' Roles granted to the selected group, sorted by Type so that each type's roles arrive in
        ' sequence.
        Dim strbind As String = " SELECT a.GroupID, a.RoleName, b.RoleDescription, b.Type, c.DescriptionType " & _
        " FROM tbGroupRole a INNER JOIN Role b ON a.RoleName = b.RoleName  INNER JOIN tbRoleType c ON b.Type = c.Type " & _
        " inner join tbGroup d on a.GroupID = d.GroupID " & _
        " where a.GroupID = " & t_perrmiss.SelectedValue & _
        " order by b.Type,a.RoleName"
        Dim tbROleP As DataTable = ObjACC.GetDataTable(strbind, "")
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.Nodes.Clear()
        End If
        If tbROleP.Rows.Count > 0 Then
            ' Builds the tree. Each top node is keyed by role Type and shows DescriptionType;
            ' under it, each role node is keyed by RoleName and shows RoleDescription. These keys
            ' let CheckUserRole and the save methods find nodes. Example: rows (1,A), (1,B), (2,C)
            ' give node 1 holding A and B, and node 2 holding C.
            For ir As Integer = 0 To tbROleP.Rows.Count - 1
                ' On the first row, or when Nodes.Item finds no node for this Type key, the type
                ' node is created and the role added under it. Rows of a type already seen only
                ' add their role.
                If ir = 0 Or TreeView1.Nodes.Item(ObjGen.CheckNull(tbROleP.Rows(ir)("Type"), "")) Is Nothing Then
                    TreeView1.Nodes.Add(ObjGen.CheckNull(tbROleP.Rows(ir)("Type"), ""), ObjGen.CheckNull(tbROleP.Rows(ir)("DescriptionType"), ""))
                    TreeView1.Nodes.Item(ObjGen.CheckNull(tbROleP.Rows(ir)("Type"), "")).Nodes.Add(ObjGen.CheckNull(tbROleP.Rows(ir)("RoleName"), ""), ObjGen.CheckNull(tbROleP.Rows(ir)("RoleDescription"), ""))
                Else
                    If Not TreeView1.Nodes.Item(ObjGen.CheckNull(tbROleP.Rows(ir)("Type"), "")) Is Nothing Then
                        TreeView1.Nodes.Item(ObjGen.CheckNull(tbROleP.Rows(ir)("Type"), "")).Nodes.Add(ObjGen.CheckNull(tbROleP.Rows(ir)("RoleName"), ""), ObjGen.CheckNull(tbROleP.Rows(ir)("RoleDescription"), ""))
                    End If

                End If
            Next ir
        End If
        ' Ticks the loaded employee's roles before the defaults below are applied. With tbUser
        ' Nothing, nothing is ticked here.
        CheckUserRole()
        ' For 'Level 0 - Display', every type node is ticked and the tree locked. The AfterCheck
        ' handler carries each type node's tick down to its roles.
        If t_perrmiss.Text = "Level 0 - Display" Then
            For Each currentNode As TreeNode In TreeView1.Nodes
                currentNode.Checked = True
                CheckChildren(currentNode)
            Next
            TreeView1.Enabled = False
        Else
            TreeView1.Enabled = True
            ' For other groups, when t_empid holds no existing Emp_ID (a new or cleared employee),
            ' every role is ticked by default. An existing employee keeps only the ticks set by
            ' CheckUserRole.
            If checkemp() = 0 Then
                For Each currentNode As TreeNode In TreeView1.Nodes
                    currentNode.Checked = True
                    CheckChildren(currentNode)
                Next
            Else
                TreeView1.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Counts empmast rows with the Emp_ID typed in t_empid. An empty box is queried as 0;
    ''' non-numeric text fails the implicit conversion to Integer and throws.
    ''' </summary>
    Function checkemp() As Integer
        Dim str As String
        Dim chkP As Integer
        If t_empid.Text = "" Then
            chkP = 0
        Else
            chkP = t_empid.Text
        End If
        str = "select count(*) from empmast where Emp_ID= " & chkP & " "
        Return ObjACC.ExecScalar(str)
    End Function
    ''' <summary>
    ''' Recurses through the descendants of a checked node. The child check marks themselves are set
    ''' by HandleChildNodeCheckedState through the AfterCheck event.
    ''' </summary>
    Sub CheckChildren(ByVal parentNode)
        If parentNode.Checked = True Then
            If parentNode.Nodes.Count > 0 Then
                For Each childNode As TreeNode In parentNode.Nodes
                    CheckChildren(childNode)
                Next
            End If


        End If
    End Sub
    Sub CheckUserRole()
        If Not tbUser Is Nothing Then
            For ir As Integer = 0 To tbUser.Rows.Count - 1
                ' A row with an empty Type comes from the left join when the employee has no role,
                ' and it is skipped.
                If ObjGen.CheckNull(tbUser.Rows(ir)("Type").ToString, "") <> "" Then
                    ' Roles of the employee that the current group does not grant have no node in
                    ' the tree, so the lookups by key return Nothing and they stay unticked.
                    If Not TreeView1.Nodes.Item(ObjGen.CheckNull(tbUser.Rows(ir)("Type").ToString, "")) Is Nothing Then
                        If Not TreeView1.Nodes.Item(ObjGen.CheckNull(tbUser.Rows(ir)("Type").ToString, "")).Nodes.Item(ObjGen.CheckNull(tbUser.Rows(ir)("RoleName").ToString, "")) Is Nothing Then
                            TreeView1.Nodes.Item(ObjGen.CheckNull(tbUser.Rows(ir)("Type").ToString, "")).Nodes.Item(ObjGen.CheckNull(tbUser.Rows(ir)("RoleName").ToString, "")).Checked = True
                        End If
                    End If
                End If
            Next ir
        End If
        TreeView1.ExpandAll()
    End Sub
    ''' <summary>
    ''' Loads one employee by Emp_ID. The inner join to tbUser means an employee without a login row
    ''' returns nothing and the form is cleared. The roles are left-joined, one row per role, and
    ''' every field is read from row 0.
    ''' </summary>
    Sub BindUserDetail(ByVal UserSel As String)


        Dim str As String = "select a.*,b.Emp_Password,b.GroupID,c.RoleName,d.Type from empmast a inner join tbUser b on a.Emp_ID = b.Emp_ID " & _
        " left join tbUserRole c on b.Emp_ID = c.Emp_ID  " & _
        " left join Role d on c.RoleName = d.RoleName where a.Emp_ID = " & UserSel
        tbUser = ObjACC.GetDataTable(str, "tb")
        If Not tbUser Is Nothing Then
            If tbUser.Rows.Count > 0 Then
                t_add.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Address"), "")
                ' A null date in the database falls back to the current time, because the date
                ' pickers cannot stay empty.
                t_birthdate.Value = If(IsDBNull(tbUser.Rows(0).Item("Emp_Birthday")), Now, tbUser.Rows(0).Item("Emp_Birthday"))
                t_citizen.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_IDCard"), "")
                t_commission.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("WorkOnCom"), "")
                t_dcash.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("dis_cash"), "")
                t_disPercent.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("dis_percent"), "")
                t_empid.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_ID"), "")
                t_fname.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Name"), "")
                t_job.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Status"), "")
                t_last.Value = If(IsDBNull(tbUser.Rows(0).Item("Emp_TerDate")), Now, tbUser.Rows(0).Item("Emp_TerDate"))
                t_lname.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_SName"), "")
                t_mail.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Email"), "")
                t_password.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Password"), "")

                ' ImageLocation and Tag both receive SavePath plus the stored relative photo path.
                ' CopyPicture compares the two later to tell whether a different file has been
                ' chosen since loading.
                t_picture.ImageLocation = IIf(ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), ""), "")
                t_picture.Tag = IIf(ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), ""), "")
                If t_picture.ImageLocation = "" Then
                    t_picture.Image = My.Resources.gallery_icon2
                End If
                t_position.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Positions"), "")
                t_postcode.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Postcode"), "")
                t_provice.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Provcode"), "")
                t_salary.Value = ObjGen.CheckNull(tbUser.Rows(0).Item("HourlyPayRate"), "")
                t_sex.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Sex"), "")
                t_start.Value = If(IsDBNull(tbUser.Rows(0).Item("Emp_JoinDate")), Now, tbUser.Rows(0).Item("Emp_JoinDate"))
                t_status.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Married"), "")
                t_tax.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Exemption"), "")
                t_tel.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Tel"), "")
                t_title.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Title"), "")
                t_social_security_no.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("social_security_no"), "")
                t_bank_account.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("bank_account"), "")

                c_add.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("ContactAdd"), "")
                c_name.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("ContactName"), "")
                c_relation.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("RalationToemp"), "")
                c_tel.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("ContactPhone"), "")

                ' Selecting the stored GroupID here is what makes the following BindRole query
                ' that group's roles and then tick the employee's roles from tbUser.
                t_perrmiss.SelectedValue = tbUser.Rows(0).Item("GroupID")

                BindRole()
            Else
                ClearDetail()
            End If
        Else
            ClearDetail()
        End If

    End Sub
    ''' <summary>
    ''' Copies only when ImageLocation differs from Tag, which means Button2 picked a new file. The
    ''' copy goes to SavePath + EmpID\EmpID + extension, overwriting any existing file, and
    ''' ImageLocation is pointed at the copy. Example: Emp_ID 52003 and a chosen D:\a.jpg give
    ''' SavePath + 52003\52003.jpg, stored as 52003\52003.jpg. The method returns True on every
    ''' path, and file errors propagate as exceptions.
    ''' </summary>
    Function CopyPicture() As Boolean
        ' SavePath is joined directly to the Emp_ID, so it is expected to end with a path
        ' separator.
        If Not System.IO.Directory.Exists(ShareValue.SavePath & t_empid.Text) Then
            System.IO.Directory.CreateDirectory(ShareValue.SavePath & t_empid.Text)
        End If
        If t_picture.ImageLocation <> t_picture.Tag Then
            System.IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & t_empid.Text & "\" & t_empid.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf(".")), True)
            t_picture.ImageLocation = ShareValue.SavePath & t_empid.Text & "\" & t_empid.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf("."))
        End If
        Return True
    End Function
    ''' <summary>
    ''' Doubles single quotes so that the text fits inside a quoted SQL literal; Nothing becomes an
    ''' empty string. Example: O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Returns True when the text holds only digits and dots and something remains after trimming
    ''' dots from both ends. Examples: "12.5" gives True; "..", "" and "1a" give False; "1.2.3"
    ''' still gives True.
    ''' </summary>
    Private Function IsNumberText(ByVal value As String) As Boolean
        For Each ch As Char In If(value, "")
            If Not ((ch >= "0"c AndAlso ch <= "9"c) OrElse ch = "."c) Then
                Return False
            End If
        Next
        Return If(value, "").Trim("."c) <> ""
    End Function
    ''' <summary>
    ''' Inserts the empmast row, then the tbUser login row, then one tbUserRole row per ticked role.
    ''' When the tbUser insert fails, the empmast row just written is deleted, so no employee is
    ''' left without a login. The cursor is reset on every return path.
    ''' </summary>
    Function SaveUser() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' A ticked CheckBox1 drops the photo: the empty ImageLocation is saved as an empty
        ' Emp_Photo and no copy is made.
        If CheckBox1.Checked = True Then
            t_picture.ImageLocation = ""
        End If
        If Not t_picture.ImageLocation = "" Then
            If Not CopyPicture() Then
                t_picture.ImageLocation = ""
            End If
        End If

        ' Each <Name> placeholder is replaced below. Quoted placeholders carry text or dates. The
        ' unquoted ones (dis_cash, dis_percent, Emp_ID and HourlyPayRate) must be numeric text;
        ' CheckValid enforces this for the discount fields.
        Dim strSave As String = "insert into empmast (" & _
        "Emp_Address," & _
        "Emp_Birthday," & _
        "Emp_IDCard," & _
        "WorkOnCom," & _
        "dis_cash," & _
        "dis_percent," & _
        "Emp_ID," & _
        "Emp_Name," & _
        "Emp_Status," & _
        "Emp_SName," & _
        "Emp_Email," & _
        "Emp_Photo," & _
        "Positions," & _
        "Emp_Postcode," & _
        "Emp_Provcode," & _
        "HourlyPayRate," & _
        "Emp_Sex," & _
        "Emp_JoinDate," & _
        "Emp_Married," & _
        "Exemption," & _
        "Emp_Tel," & _
        "Emp_Title," & _
        "ContactAdd," & _
        "ContactName," & _
        "RalationToemp," & _
        "ContactPhone," & _
        "social_security_no," & _
        "bank_account," & _
        "CreatebyUser," & _
        "Emp_TerDate)values(" & _
        "'<Emp_Address>'," & _
        "'<Emp_Birthday>'," & _
        "'<Emp_IDCard>'," & _
        "'<WorkOnCom>'," & _
        "<dis_cash>," & _
        "<dis_percent>," & _
        "<Emp_ID>," & _
        "'<Emp_Name>'," & _
        "'<Emp_Status>'," & _
        "'<Emp_SName>'," & _
        "'<Emp_Email>'," & _
        "'<Emp_Photo>'," & _
        "'<Position>'," & _
        "'<Emp_Postcode>'," & _
        "'<Emp_Provcode>'," & _
        "<HourlyPayRate>," & _
        "'<Emp_Sex>'," & _
        "'<Emp_JoinDate>'," & _
        "'<Emp_Married>'," & _
        "'<Exemption>'," & _
        "'<Emp_Tel>'," & _
        "'<Emp_Title>'," & _
        "'<ContactAdd>'," & _
        "'<ContactName>'," & _
        "'<RalationToemp>'," & _
        "'<ContactPhone>'," & _
        "'<social_security_no>'," & _
        "'<bank_account>'," & _
        "'<CreatebyUser>'," & _
        "'<Emp_TerDate>'" & _
        ")"
        ' Emp_Password goes in unquoted, which relies on CheckValid having accepted only digits
        ' and dots. GroupID goes in quoted here but unquoted in the UpdateUser template.
        Dim strSave1 As String = "insert into tbUser (" & _
        "Emp_Password,Emp_ID,CreateUser,GroupID) values(" & _
        "<Emp_Password>," & _
        "<Emp_ID>," & _
        "'<CreateUser>'," & _
        "'<GroupID>')"

        ' Free-text boxes pass through SqlText. Values from the list controls (commission, status,
        ' position, sex, marital status, tax, title, relation) are inserted as they stand, and
        ' dates are formatted by ObjGen.ChgDate.
        strSave = strSave.Replace("<Emp_Address>", SqlText(t_add.Text))
        strSave = strSave.Replace("<Emp_Birthday>", ObjGen.ChgDate(t_birthdate.Text, 0))
        strSave = strSave.Replace("<Emp_IDCard>", SqlText(t_citizen.Text))
        strSave = strSave.Replace("<WorkOnCom>", t_commission.Text)
        strSave = strSave.Replace("<dis_cash>", t_dcash.Text)
        strSave = strSave.Replace("<dis_percent>", t_disPercent.Text)
        strSave = strSave.Replace("<Emp_ID>", t_empid.Text)
        strSave = strSave.Replace("<Emp_Name>", SqlText(t_fname.Text))
        strSave = strSave.Replace("<Emp_Status>", t_job.Text)
        strSave = strSave.Replace("<Emp_TerDate>", ObjGen.ChgDate(t_last.Text, 0))
        strSave = strSave.Replace("<Emp_SName>", SqlText(t_lname.Text))
        strSave = strSave.Replace("<Emp_Email>", SqlText(t_mail.Text))
        ' The photo is stored relative to SavePath by removing that prefix from the full path that
        ' CopyPicture set.
        strSave = strSave.Replace("<Emp_Photo>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
        strSave = strSave.Replace("<Position>", t_position.Text)
        strSave = strSave.Replace("<Emp_Postcode>", SqlText(t_postcode.Text))
        strSave = strSave.Replace("<Emp_Provcode>", SqlText(t_provice.Text))
        strSave = strSave.Replace("<HourlyPayRate>", t_salary.Value)
        strSave = strSave.Replace("<Emp_Sex>", t_sex.Text)
        strSave = strSave.Replace("<Emp_JoinDate>", ObjGen.ChgDate(t_start.Text, 0))
        strSave = strSave.Replace("<Emp_Married>", t_status.Text)
        strSave = strSave.Replace("<Exemption>", t_tax.Text)
        strSave = strSave.Replace("<Emp_Tel>", SqlText(t_tel.Text))
        strSave = strSave.Replace("<Emp_Title>", t_title.Text)
        strSave = strSave.Replace("<ContactAdd>", SqlText(c_add.Text))
        strSave = strSave.Replace("<ContactName>", SqlText(c_name.Text))
        strSave = strSave.Replace("<RalationToemp>", c_relation.Text)
        strSave = strSave.Replace("<ContactPhone>", SqlText(c_tel.Text))
        strSave = strSave.Replace("<social_security_no>", SqlText(t_social_security_no.Text))
        strSave = strSave.Replace("<bank_account>", SqlText(t_bank_account.Text))
        ' UserDetail(0) of the logged-in user is recorded as the creator. B_Save_Click compares
        ' the same value with t_empid to detect self-edits.
        strSave = strSave.Replace("<CreatebyUser>", ShareValue.UserDetail(0))

        strSave1 = strSave1.Replace("<Emp_Password>", t_password.Text)
        strSave1 = strSave1.Replace("<Emp_ID>", t_empid.Text)
        strSave1 = strSave1.Replace("<CreateUser>", ShareValue.UserDetail(0))
        strSave1 = strSave1.Replace("<GroupID>", t_perrmiss.SelectedValue)

        If ObjACC.ExecNonquery(strSave) Then
            If ObjACC.ExecNonquery(strSave1) Then
                For Each pNode As TreeNode In TreeView1.Nodes
                    For Each cNode As TreeNode In pNode.Nodes
                        If cNode.Checked Then
                            ' Role rows use the child node keys, which BindRole set to RoleName.
                            ' Type nodes are not stored, only the roles under them.
                            ObjACC.ExecNonquery("insert into tbUserRole (Emp_ID,RoleName) values(" & t_empid.Text & ",'" & cNode.Name & "')")
                        End If
                    Next
                Next
                Me.Cursor = Cursors.Default
                Return True

            Else
                ObjACC.ExecNonquery("delete from empmast where Emp_ID = " & t_empid.Text)
                Me.Cursor = Cursors.Default
                Return False
            End If
        Else
            Me.Cursor = Cursors.Default
            Return False
        End If

    End Function
    ''' <summary>
    ''' Updates empmast and tbUser for the Emp_ID in t_empid, then replaces the role set: all
    ''' tbUserRole rows for the employee are deleted and one row is inserted per ticked role. When
    ''' the tbUser update fails, the empmast changes already made stay in place.
    ''' </summary>
    Function UpdateUser() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If CheckBox1.Checked = True Then
            t_picture.ImageLocation = ""
        End If
        If Not t_picture.ImageLocation = "" Then
            If Not CopyPicture() Then

                t_picture.ImageLocation = ""
            End If
        End If
        ' ModifyDate is set to the time the template is built. Emp_ID appears only in the where
        ' clause, so the key itself is never changed.
        Dim strSave As String = "update empmast set " & _
        "Emp_Address = '<Emp_Address>'," & _
        "Emp_Birthday = '<Emp_Birthday>'," & _
        "Emp_IDCard = '<Emp_IDCard>' ," & _
        "WorkOnCom = '<WorkOnCom>'," & _
        "dis_cash = <dis_cash>," & _
        "dis_percent = <dis_percent>," & _
        "Emp_Name = '<Emp_Name>'," & _
        "Emp_Status = '<Emp_Status>'," & _
        "Emp_SName = '<Emp_SName>'," & _
        "Emp_Email = '<Emp_Email>'," & _
        "Emp_Photo = '<Emp_Photo>'," & _
        "Positions = '<Positions>'," & _
        "Emp_Postcode = '<Emp_Postcode>'," & _
        "Emp_Provcode = '<Emp_Provcode>'," & _
        "HourlyPayRate = <HourlyPayRate>," & _
        "Emp_Sex = '<Emp_Sex>'," & _
        "Emp_Married = '<Emp_Married>'," & _
        "Exemption = '<Exemption>'," & _
        "Emp_Tel = '<Emp_Tel>'," & _
        "Emp_Title = '<Emp_Title>'," & _
        "ContactAdd = '<ContactAdd>'," & _
        "ContactName = '<ContactName>'," & _
        "RalationToemp = '<RalationToemp>'," & _
        "ContactPhone = '<ContactPhone>'," & _
        "ModifybyUser = '<ModifybyUser>'," & _
        "social_security_no= '<social_security_no>'," & _
        "bank_account = '<bank_account>'," & _
        "ModifyDate = '" & ObjGen.ChgDate(Now, 0) & "' " & _
        " ,Emp_TerDate = '<Emp_TerDate>'" & _
        ",Emp_JoinDate = '<Emp_JoinDate>' where Emp_ID = <Emp_ID>"
        ' GroupID is unquoted here, so SelectedValue must be the numeric GroupID.
        Dim strSave1 As String = "update tbUser set " & _
        "Emp_Password = <Emp_Password>," & _
        "ModifybyUser = '<ModifybyUser>'," & _
        "ModifyDate = '" & ObjGen.ChgDate(Now, 0) & "'," & _
        "GroupID = <GroupID> where Emp_ID = <Emp_ID>"
        strSave = strSave.Replace("<Emp_Address>", SqlText(t_add.Text))
        strSave = strSave.Replace("<Emp_Birthday>", ObjGen.ChgDate(t_birthdate.Text, 0))
        strSave = strSave.Replace("<Emp_IDCard>", SqlText(t_citizen.Text))
        strSave = strSave.Replace("<WorkOnCom>", t_commission.Text)
        strSave = strSave.Replace("<dis_cash>", t_dcash.Text)
        strSave = strSave.Replace("<dis_percent>", t_disPercent.Text)
        strSave = strSave.Replace("<Emp_ID>", t_empid.Text)
        strSave = strSave.Replace("<Emp_Name>", SqlText(t_fname.Text))
        strSave = strSave.Replace("<Emp_Status>", t_job.Text)
        ' An empty date box falls back to today's date instead of producing an empty literal.
        strSave = strSave.Replace("<Emp_TerDate>", IIf(t_last.Text = "", ObjGen.ChgDate(Now, 0), ObjGen.ChgDate(t_last.Text, 0)))
        strSave = strSave.Replace("<Emp_SName>", SqlText(t_lname.Text))
        strSave = strSave.Replace("<Emp_Email>", SqlText(t_mail.Text))
        strSave = strSave.Replace("<Emp_Photo>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
        strSave = strSave.Replace("<Positions>", t_position.Text)
        strSave = strSave.Replace("<Emp_Postcode>", SqlText(t_postcode.Text))
        strSave = strSave.Replace("<Emp_Provcode>", SqlText(t_provice.Text))
        strSave = strSave.Replace("<HourlyPayRate>", t_salary.Value)
        strSave = strSave.Replace("<Emp_Sex>", t_sex.Text)
        strSave = strSave.Replace("<Emp_JoinDate>", IIf(t_start.Text = "", ObjGen.ChgDate(Now, 0), ObjGen.ChgDate(t_start.Text, 0)))
        strSave = strSave.Replace("<Emp_Married>", t_status.Text)
        strSave = strSave.Replace("<Exemption>", t_tax.Text)
        strSave = strSave.Replace("<Emp_Tel>", SqlText(t_tel.Text))
        strSave = strSave.Replace("<Emp_Title>", t_title.Text)
        strSave = strSave.Replace("<ContactAdd>", SqlText(c_add.Text))
        strSave = strSave.Replace("<ContactName>", SqlText(c_name.Text))
        strSave = strSave.Replace("<RalationToemp>", c_relation.Text)
        strSave = strSave.Replace("<ContactPhone>", SqlText(c_tel.Text))
        strSave = strSave.Replace("<social_security_no>", SqlText(t_social_security_no.Text))
        strSave = strSave.Replace("<bank_account>", SqlText(t_bank_account.Text))

        strSave = strSave.Replace("<ModifybyUser>", ShareValue.UserDetail(0))

        strSave1 = strSave1.Replace("<Emp_Password>", t_password.Text)
        strSave1 = strSave1.Replace("<Emp_ID>", t_empid.Text)
        strSave1 = strSave1.Replace("<ModifybyUser>", ShareValue.UserDetail(0))
        strSave1 = strSave1.Replace("<GroupID>", t_perrmiss.SelectedValue)
        If ObjACC.ExecNonquery(strSave) Then
            If ObjACC.ExecNonquery(strSave1) Then
                ' Deleting first makes unticked roles disappear; inserting every ticked node
                ' afterwards cannot duplicate rows that were already there.
                ObjACC.ExecNonquery("delete from tbUserRole where Emp_ID = " & t_empid.Text)
                For Each pNode As TreeNode In TreeView1.Nodes
                    For Each cNode As TreeNode In pNode.Nodes
                        If cNode.Checked Then
                            ObjACC.ExecNonquery("insert into tbUserRole (Emp_ID,RoleName) values(" & t_empid.Text & ",'" & cNode.Name & "')")
                        End If
                    Next
                Next
            Else
                Me.Cursor = Cursors.Default
                Return False
            End If
            Me.Cursor = Cursors.Default
            Return True

        Else

            Me.Cursor = Cursors.Default
            Return False
        End If

    End Function
    Sub SelectUser()
        ' A non-empty Tag switches the form to update mode. The B_Save caption set here is the
        ' value that B_Save_Click and DeleteUser test.
        If GroupBox6.Tag <> "" Then
            b_add.Enabled = True
            B_Save.Text = "ปรับปรุงข้อมูล"
            GroupBox6.Enabled = True

            GroupBox6.Text = "ข้อมูลพนักงาน " & GroupBox6.Tag
            BindUserDetail(GroupBox6.Tag)

        Else
            ' Without a selected employee, the detail tabs and GroupBox8 are disabled.
            GroupBox6.Text = "ข้อมูลพนักงาน"
            GroupBox8.Enabled = False
            TabControl1.Enabled = False
        End If
    End Sub
    Sub AddUser()
        ' This caption marks add mode for B_Save_Click, and DeleteUser refuses to act while it is
        ' shown.
        B_Save.Text = "บันทึก"

        ' ClearDetail runs before t_empid is set, so BindRole sees no existing employee and ticks
        ' every role by default.
        ClearDetail()
        Dim xnewID As Integer
        ' The next ID is the largest Emp_ID of at least 52001, plus one. Example: existing IDs
        ' 52001 and 52004 give 52005.
        xnewID = ObjACC.ExecScalar("select Max(Emp_ID)+1  from empmast where Emp_ID >= 52001")
        ' A 0 result takes the fallback: the last two digits of the current year followed by 001.
        If xnewID = 0 Then
            t_empid.Text = Year(Now).ToString.Substring(2) & "001"
        Else
            t_empid.Text = xnewID
        End If
        GroupBox6.Text = "เพิ่มข้อมูลพนักงานใหม่"
        GroupBox6.Enabled = True
    End Sub
    Sub ClearDetail()
        ' Forgetting tbUser stops CheckUserRole from ticking the previous employee's roles when
        ' the tree is rebuilt at the end.
        tbUser = Nothing
        GroupBox6.Tag = ""
        t_add.Text = ""
        t_birthdate.Text = ""
        t_citizen.Text = ""
        t_commission.SelectedIndex = 0
        t_dcash.Text = "0"
        t_disPercent.Text = "0"
        t_empid.Text = ""
        t_fname.Text = ""
        t_job.SelectedIndex = 0
        t_last.Text = ""
        t_lname.Text = ""
        t_mail.Text = ""
        t_password.Text = ""
        t_picture.ImageLocation = ""
        t_picture.Tag = ""
        t_postcode.Text = ""
        t_provice.Text = ""
        ' New employees start with an hourly rate of 100 and discounts of 0, the values that
        ' SaveUser writes unquoted.
        t_salary.Value = 100
        t_sex.SelectedIndex = 0
        ' The join date defaults to today, in dd/MM/yyyy form.
        t_start.Text = Format(Now, "dd/MM/yyyy")
        t_status.SelectedIndex = 0

        t_tax.SelectedIndex = 0
        t_tel.Text = ""
        t_title.SelectedIndex = 0
        ' Selecting the first group before BindRole decides which roles the rebuilt tree shows.
        t_perrmiss.SelectedIndex = 0
        t_social_security_no.Text = ""
        t_bank_account.Text = ""
        c_add.Text = ""
        c_name.Text = ""
        c_relation.SelectedIndex = 0
        c_tel.Text = ""
        BindRole()

    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, each time switching to
    ''' the tab that holds the field, focusing it and showing a message. With chk "Add" the password
    ''' must be unused by any tbUser row; with "Update" only other Emp_IDs are compared. Any other
    ''' value skips the uniqueness check.
    ''' </summary>
    Function CheckValid(ByVal chk As String) As Boolean
        Dim msgRet As String = ""
        Dim chkUser As Integer
        If t_citizen.Text = "" Then
            TabControl1.SelectedTab = TabPage1
            t_citizen.Focus()
            MessageBox.Show("กรุณาระบุข้อมูลบัตรประชาชน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If
        If t_empid.Text = "" Then
            TabControl1.SelectedTab = TabPage1
            t_empid.Focus()
            MessageBox.Show("กรุณาระบุข้อมูลรหัสพนักงาน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If

        If t_fname.Text = "" Then
            TabControl1.SelectedTab = TabPage1
            t_fname.Focus()
            MessageBox.Show("กรุณาระบุข้อมูลชื่อพนักงาน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If
        If t_lname.Text = "" Then
            TabControl1.SelectedTab = TabPage1
            t_lname.Focus()
            MessageBox.Show("กรุณาระบุข้อมูลนามสกุลพนักงาน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If
        ' Both discount fields are written unquoted into SQL, so they must pass IsNumberText. An
        ' empty box fails this check.
        If Not IsNumberText(t_disPercent.Text) Then
            TabControl1.SelectedTab = TabPage4
            t_disPercent.Focus()
            MessageBox.Show("กรุณาระบุส่วนลดเปอร์เซ็นต์เป็นตัวเลข", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If
        If Not IsNumberText(t_dcash.Text) Then
            TabControl1.SelectedTab = TabPage4
            t_dcash.Focus()
            MessageBox.Show("กรุณาระบุส่วนลดเงินสดเป็นตัวเลข", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If
        If t_password.Text = "" Then
            TabControl1.SelectedTab = TabPage4
            t_password.Focus()
            MessageBox.Show("กรุณาระบุข้อมูล Password", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        Else
            ' Only the lower bound of 5 characters is enforced here.
            If Len(t_password.Text) < 5 Then
                msgRet = msgRet + vbCrLf + "Password ต้องมี 5 - 8 ตำแหน่ง"
                TabControl1.SelectedTab = TabPage4
                t_password.Focus()
                MessageBox.Show(msgRet, "ผลการตรวจสอบ", MessageBoxButtons.OK)
                Return False
            ElseIf Not IsNumberText(t_password.Text) Then
                TabControl1.SelectedTab = TabPage4
                t_password.Focus()
                MessageBox.Show("Password ต้องเป็นตัวเลขเท่านั้น", "ผลการตรวจสอบ", MessageBoxButtons.OK)
                Return False
            Else
                If chk = "Add" Then
                    ' Passwords must be unique across users; the unquoted value is compared as a
                    ' number.
                    chkUser = ObjACC.ExecScalar("select count(*) from tbUser where Emp_Password = " & t_password.Text)
                    If chkUser > 0 Then
                        TabControl1.SelectedTab = TabPage4
                        t_password.Focus()
                        MessageBox.Show("Password ที่คุณระบุซ้ำกับในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK)
                        Return False
                    End If
                ElseIf chk = "Update" Then
                    chkUser = ObjACC.ExecScalar("select count(*) from tbUser where Emp_ID <> " & t_empid.Text & " and  Emp_Password = " & t_password.Text)
                    If chkUser > 0 Then
                        TabControl1.SelectedTab = TabPage4
                        t_password.Focus()
                        MessageBox.Show("Password ที่คุณระบุซ้ำกับในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK)
                        Return False
                    End If
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Acts only in update mode with an Emp_ID. After confirmation it deletes in child-to-parent
    ''' order (tbUserRole, tbUser, empmast) and stops at the first delete that fails. Every path
    ''' yields False, either explicitly or as the Boolean default, and B_Del_Click ignores the
    ''' result.
    ''' </summary>
    Function DeleteUser() As Boolean
        If t_empid.Text <> "" And B_Save.Text = "ปรับปรุงข้อมูล" Then
            If MsgBox("ยืนยันการลบพนักงาน " & t_fname.Text & "" & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                If ObjACC.ExecNonquery("delete from tbUserRole where  Emp_ID = " & t_empid.Text) Then
                    If ObjACC.ExecNonquery("delete from tbUser where  Emp_ID = " & t_empid.Text) Then
                        If ObjACC.ExecNonquery("delete from empmast where  Emp_ID = " & t_empid.Text) Then
                            MsgBox("ลบพนักงาน " & t_fname.Text & " " & t_lname.Text & " เรียบร้อย")
                            ClearDetail()
                            GroupBox6.Enabled = False

                        Else
                            Return False

                        End If
                    End If
                End If
            End If
        Else
            MsgBox("กรุณาระบุพนักงานที่ต้องการลบก่อน")
        End If
    End Function
    Private Sub t_password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_password.KeyPress
        ' Enter passes through unfiltered; every other key goes to ObjGen.chkNumericKeyPress.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub b_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_add.Click
        ' init_value refills the position list before AddUser resets the fields and proposes a new
        ' Emp_ID.
        init_value()
        AddUser()
    End Sub

    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        ' Clears the fields and locks the detail group without saving, leaving the form as after
        ' loading.
        ClearDetail()
        GroupBox6.Enabled = False
    End Sub

    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        ' The B_Save caption decides the mode: AddUser's caption means insert, any other caption
        ' means update. After a successful insert, the new Emp_ID goes into the Tag and SelectUser
        ' reloads it in update mode.
        If B_Save.Text = "บันทึก" And t_empid.Text <> "" Then
            If MsgBox("ยืนยันการบันทึกข้อมูลพนักงานใหม่ " & t_fname.Text & " " & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                If CheckValid("Add") Then
                    If SaveUser() Then
                        MsgBox("เพิ่มข้อมูลพนักงานใหม่เรียบร้อย")
                        GroupBox6.Tag = t_empid.Text
                        SelectUser()
                    End If
                End If
            End If
        ElseIf (Not (B_Save.Text = "บันทึก")) And Not (t_empid.Text = "") Then
            ' Only a 'Level 4 - GM' login may update an employee whose selected group is 'Level 4
            ' - GM'. Employees whose position is 'Level 0 - Display' are never updated from here.
            If ShareValue.UserDetail(1) <> "Level 4 - GM" And t_perrmiss.Text = ("Level 4 - GM") Then
                MessageBox.Show("คุณไม่มีสิทธิ์ในการปรับปรุงข้อมูลของ เจ้าของร้านค้า", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Else


                If t_position.Text = ("Level 0 - Display") Then
                    MessageBox.Show("คุณไม่มีสิทธิ์ในการปรับปรุงข้อมูลของ " & t_position.Text, "ผลการตรวจสอบ", MessageBoxButtons.OK)
                Else

                    If MsgBox("ยืนยันการปรับปรุงข้อมูลพนักงาน " & t_fname.Text & " " & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        If CheckValid("Update") Then
                            If UpdateUser() Then
                                ' CheckAuthen is called again with ShareValue.UserDetail and
                                ' UserRole. When the edited employee is the logged-in user, the
                                ' newly saved password is passed, because the one used at login
                                ' may just have changed.
                                If ShareValue.UserDetail(0) = t_empid.Text Then
                                    ObjACC.CheckAuthen(t_password.Text, ShareValue.UserDetail, ShareValue.UserRole)
                                Else
                                    ObjACC.CheckAuthen(ShareValue.PasswordLogin, ShareValue.UserDetail, ShareValue.UserRole)
                                End If


                                MsgBox("ปรับปรุงข้อมูลพนักงานเรียบร้อย")
                                GroupBox6.Tag = t_empid.Text
                                SelectUser()
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub B_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Search.Click
        ' Opens the employee picker. A non-zero selID loads that employee; zero clears the fields
        ' and locks the detail group.
        UserList.ShowDialog()
        If UserList.selID <> 0 Then
            GroupBox6.Tag = CStr(UserList.selID)
            SelectUser()
        Else
            ClearDetail()
            GroupBox6.Enabled = False
        End If
    End Sub

    Private Sub B_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Del.Click
        Dim iChk As Integer
        ' Employees in the groups 'Level 0 - Display' and 'Level 6 - Admin' are never deleted.
        If t_perrmiss.Text = "Level 0 - Display" OrElse t_perrmiss.Text = "Level 6 - Admin" Then
            iChk = 1
        Else
            iChk = 0
        End If
        If iChk <> 0 Then
            MessageBox.Show("ไม่สามารถลบ User นี้ออกจากระบบได้ เนื่องจากเป็น User หลักของระบบ")
            Exit Sub
        End If
        ' For position 'Level 4 - GM', deletion is refused while the 'Level 4 - GM' group has
        ' exactly one user, so at least one such user always remains. Example: a count of 2 allows
        ' the delete, a count of 1 blocks it.
        If t_position.Text = "Level 4 - GM" Then
            Dim chkCount As Integer
            Dim strChk As String = "select count(*) from empmast A inner join tbUser  B on A.Emp_ID = B.Emp_ID inner join tbGroup C on B.GroupID = C.GroupID where GroupName = 'Level 4 - GM'"

            chkCount = 0
            chkCount = ObjACC.ExecScalar(strChk)
            If chkCount = 1 Then
                MessageBox.Show("ไม่สามารถลบ User นี้ออกจากระบบได้ เนื่องตอนนี้จากเป็น User ที่มีสิทธิ์สูงสุดเพียงแค่คนเดียวที่สามารถจัดการข้อมูลสิทธิ์พนักงานได้")
                Exit Sub
            Else
                DeleteUser()
            End If
        Else
            DeleteUser()
        End If

    End Sub
    ''' <summary>
    ''' Copies a node's check state onto each direct child. Each child assignment raises AfterCheck
    ''' again, so the state cascades through every level. Example: unticking a type node unticks all
    ''' of its roles.
    ''' </summary>
    Private Sub HandleChildNodeCheckedState(ByRef currentNode As TreeNode)
        Dim currentNodeCheckedState As Boolean

        currentNodeCheckedState = currentNode.Checked

        Dim child As TreeNode
        For Each child In currentNode.Nodes
            child.Checked = currentNodeCheckedState

            CheckChildren(child)
        Next
    End Sub
    ''' <summary>
    ''' Every check change, whether made by the user or by code such as BindRole and CheckUserRole,
    ''' runs the cascade.
    ''' </summary>
    Private Sub TreeView1_AfterCheck1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        HandleChildNodeCheckedState(e.Node)
    End Sub
    Private Sub t_perrmiss_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_perrmiss.SelectionChangeCommitted
        ' Changing the group discards tbUser, so the rebuilt tree is not ticked from the
        ' employee's old roles. An existing employee starts with nothing ticked, a new one with
        ' everything ticked.
        tbUser = Nothing
        BindRole()
    End Sub

    Private Sub B_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Exit.Click
        ' Closes this form and brings back frmAuthorizeMenu.
        Me.Close()

        frmAuthorizeMenu.Show()
    End Sub

    Private Sub t_citizen_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_citizen.KeyPress
        ' Same Enter pass-through and numeric key filter as the password box. The citizen ID is
        ' the first field that CheckValid requires.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub t_bank_account_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_bank_account.KeyPress
        ' The bank account box uses the same Enter pass-through and numeric key filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub t_social_security_no_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_social_security_no.KeyPress
        ' The social security number box uses the same Enter pass-through and numeric key filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub t_postcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_postcode.KeyPress
        ' The postcode box uses the same Enter pass-through and numeric key filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)


    End Sub

    Private Sub t_tel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_tel.KeyPress
        ' The employee phone box uses the same Enter pass-through and numeric key filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub c_tel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c_tel.KeyPress
        ' The contact phone box uses the same Enter pass-through and numeric key filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub t_disPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_disPercent.KeyPress
        ' The percentage discount is filtered at key entry, and CheckValid checks it again with
        ' IsNumberText before it goes unquoted into SQL.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub t_dcash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_dcash.KeyPress
        ' The cash discount is filtered at key entry, and CheckValid checks it again with
        ' IsNumberText before it goes unquoted into SQL.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' FileName is reset so that an empty name afterwards means the dialog was cancelled.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        ' The name must contain .JPG in any letter case. The picture must be at most 160 pixels
        ' high and 140 pixels wide.
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Then
            Dim img As Image

            img = Image.FromFile(OpenFileDialog1.FileName)
            Dim tooLarge As Boolean = img.Height > 160 Or img.Width > 140
            ' Image.FromFile keeps the file locked until the image is disposed, so the image is
            ' released right after measuring.
            img.Dispose()
            If tooLarge Then
                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 160 pixel และความยาวไม่เกิน 140 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' ImageLocation now differs from t_picture.Tag, and that difference makes CopyPicture
            ' copy the file into SavePath on the next save.
            t_picture.ImageLocation = OpenFileDialog1.FileName

        ElseIf OpenFileDialog1.FileName = "" Then
            'กรณี Cancel ไม่ต้องทำอะไร
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
        End If
    End Sub


End Class
