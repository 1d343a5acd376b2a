Imports POS_Restaurant.Manage

''' <summary>
''' Form for maintaining employee records together with their login password, group and role rights.
''' GroupBox6.Tag holds the selected Emp_ID as a string, or "" when no employee is selected.
''' B_Save.Text doubles as the mode flag: AddUser sets the new-record caption and SelectUser sets
''' the update caption, and both B_Save_Click and DeleteUser test those exact strings, so changing a
''' caption means changing every comparison with it.
''' </summary>
Public Class ManageUser
    Dim ObjACC As New Manage.ManageCon
    Dim ObjGen As New General()
    Shared myDomain As AppDomain
    Public BeforeRole As String = ""
    ''' <summary>
    ''' Rows for the loaded employee, one per assigned role because of the left join in
    ''' BindUserDetail. CheckUserRole reads it to tick tree nodes. ClearDetail and a group change
    ''' set it to Nothing so the next tree is not ticked from another employee's or another group's
    ''' roles.
    ''' </summary>
    Dim tbUser As DataTable = Nothing

    ''' <summary>
    ''' F2 runs the same search as B_Search_Click.
    ''' </summary>
    Private Sub ManageUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            'Search user
            UserList.ShowDialog()
            ' A selID of 0 means the dialog closed without a pick, so the detail is cleared and
            ' locked instead of loaded.
            If UserList.selID <> 0 Then
                ' The ID is stored as text because SelectUser compares the Tag with "" and
                ' BindUserDetail concatenates it into SQL.
                GroupBox6.Tag = CStr(UserList.selID)
                SelectUser()
            Else
                'Does not select anything, clear detail
                ClearDetail()
                GroupBox6.Enabled = False
            End If
        End If

    End Sub

    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub ManageUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_ManageUser()
            flag_eng = True
        End If
        ' BindGroup must fill t_perrmiss before BndData runs. BndData reaches ClearDetail, which
        ' sets t_perrmiss.SelectedIndex = 0, and BindRole, which reads t_perrmiss.SelectedValue
        ' into its query.
        BindGroup()
        BndData()


        ' The position list is filled last. b_add_Click calls it again so a new employee sees the
        ' current groups.
        init_value()

    End Sub
    ''' <summary>
    ''' Fills t_position with group names from tbGroup, leaving out the Display and IT levels. Items
    ''' are cleared first so repeated calls do not duplicate entries.
    ''' </summary>
    Public Sub init_value()
        t_position.Items.Clear()
        Dim sql As String = "select distinct GroupName   " & _
                            "from tbGroup " & _
                            "where GroupName not in('Level 0 - Display','Level 7 - IT') "
        Try
            Dim DT As DataTable = ObjACC.GetDataTable(sql, "tb1")
            If DT.Rows.Count > 0 Then
                For i As Integer = 0 To DT.Rows.Count - 1
                    t_position.Items.Add(DT.Rows(i).Item("GroupName"))
                Next
                ' The first entry is selected only when rows came back; with no rows the list
                ' stays empty and unselected.
                t_position.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

        ' Shows the placeholder icon whenever no picture path is set.
        If t_picture.ImageLocation = "" Then
            t_picture.Image = My.Resources.gallery_icon2
        End If

    End Sub
    ''' <summary>
    ''' Puts the form in its idle state: the detail box is locked and an empty Tag means no employee
    ''' is selected. ClearDetail then resets the fields and rebuilds the role tree.
    ''' </summary>
    Sub BndData()

        GroupBox6.Enabled = False
        GroupBox6.Tag = ""
        GroupBox6.Text = "ข้อมูลพนักงาน"
        'Clear User Detail
        ClearDetail()

        'Bind Role
        BindRole()

    End Sub
    Sub BindGroup()
        ' The columns are aliased ID and Label before being handed to ObjGen.GenData for
        ' t_perrmiss. The IT group is never offered.
        Dim sql As String = "SELECT GroupID as ID,GroupName as Label FROM tbGroup where  GroupName <> 'Level 7 - IT'"
        ObjGen.GenData(t_perrmiss, sql, 1)
    End Sub
    ''' <summary>
    ''' Rebuilds TreeView1 for the group in t_perrmiss: one top-level node per role Type, keyed by
    ''' Type and showing DescriptionType, with one child per role, keyed by RoleName and showing
    ''' RoleDescription. It then applies the ticks. The discount controls are enabled only when the
    ''' logged-in user's group (UserDetail(1)) is GM.
    ''' </summary>
    Sub BindRole()
        If ShareValue.UserDetail(1) = "Level 4 - GM" Then
            Panel1.Enabled = True
            t_disPercent.Enabled = True
            t_dcash.Enabled = True
        Else
            Panel1.Enabled = False
            t_disPercent.Enabled = False
            t_dcash.Enabled = False
        End If
        ' Ordering by Type keeps the roles of one type together under their parent node.
        Dim sql As String = " SELECT a.GroupID, a.RoleName, b.RoleDescription, b.Type, c.DescriptionType " & _
                           " FROM tbGroupRole a INNER JOIN Role b ON a.RoleName = b.RoleName " & _
                           " INNER JOIN tbRoleType c ON b.Type = c.Type " & _
                            " inner join tbGroup d on a.GroupID = d.GroupID " & _
                           " where a.GroupID = " & t_perrmiss.SelectedValue & _
                          " order by b.Type,a.RoleName"
        Dim dt As DataTable = ObjACC.GetDataTable(sql, "")
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.Nodes.Clear()
        End If

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Nodes(key) returns Nothing for a missing key, so a parent is created on the
                ' first row or on the first row of each new Type, and later rows only add
                ' children. Example: rows (A,r1),(A,r2),(B,r3) give parent A with r1 and r2, and
                ' parent B with r3.
                If i = 0 Or TreeView1.Nodes(ObjGen.CheckNull(dt.Rows(i).Item("Type"), "")) Is Nothing Then
                    TreeView1.Nodes.Add(ObjGen.CheckNull(dt.Rows(i).Item("Type"), ""), ObjGen.CheckNull(dt.Rows(i).Item("DescriptionType"), ""))
                    TreeView1.Nodes(ObjGen.CheckNull(dt.Rows(i).Item("Type"), "")).Nodes.Add(ObjGen.CheckNull(dt.Rows(i).Item("RoleName"), ""), ObjGen.CheckNull(dt.Rows(i).Item("RoleDescription"), ""))
                ElseIf Not TreeView1.Nodes(ObjGen.CheckNull(dt.Rows(i).Item("Type"), "")) Is Nothing Then
                    TreeView1.Nodes(ObjGen.CheckNull(dt.Rows(i).Item("Type"), "")).Nodes.Add(ObjGen.CheckNull(dt.Rows(i).Item("RoleName"), ""), ObjGen.CheckNull(dt.Rows(i).Item("RoleDescription"), ""))
                End If
            Next
        End If

        ' Ticks the roles stored in tbUser. This must run after the tree is rebuilt, because it
        ' looks nodes up by key.
        CheckUserRole()

        ' A Display-group user gets every role ticked and a read-only tree. Ticking a parent
        ' raises AfterCheck, and HandleChildNodeCheckedState copies the tick down to the parent's
        ' children.
        If t_perrmiss.Text = "Level 0 - Display" Then

            For Each node As TreeNode In TreeView1.Nodes
                node.Checked = True
                CheckChildren(node)
            Next
            TreeView1.Enabled = False
            Exit Sub
        Else
            ' A count of 0 means t_empid is empty or not yet in empmast, as for a new employee, so
            ' every role of the group starts ticked. An existing employee keeps only the ticks
            ' CheckUserRole applied.
            If checkemp() = 0 Then
                For Each node As TreeNode In TreeView1.Nodes
                    node.Checked = True
                    CheckChildren(node)
                Next
            End If
            TreeView1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns how many empmast rows have the ID in t_empid. An empty box is counted as Emp_ID 0.
    ''' </summary>
    Public Function checkemp() As Integer
        Dim id As Integer
        Dim sql As String = ""
        If t_empid.Text = "" Then
            id = 0
        Else
            id = t_empid.Text
        End If

        sql = "select count(*) from empmast where Emp_ID= " & id & " "
        Return ObjACC.ExecScalar(sql)

    End Function
    ''' <summary>
    ''' Walks down only through checked nodes and sets no state itself. The ticking of children
    ''' comes from the AfterCheck handler.
    ''' </summary>
    Public Sub CheckChildren(ByVal parentNode)
        If parentNode.Checked = True Then

            If parentNode.Nodes.Count > 0 Then
                For Each node As TreeNode In parentNode.Nodes
                    CheckChildren(node)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each tbUser row with a non-empty Type, ticks the child under that Type with that
    ''' RoleName, if both exist in the current tree. Roles outside the selected group are skipped,
    ''' and so are left-join rows with no role, because their DBNull Type becomes "".
    ''' </summary>
    Public Sub CheckUserRole()
        If Not tbUser Is Nothing Then
            For i As Integer = 0 To tbUser.Rows.Count - 1
                If ObjGen.CheckNull(tbUser.Rows(i).Item("Type").ToString, "") <> "" Then
                    If Not TreeView1.Nodes(ObjGen.CheckNull(tbUser.Rows(i).Item("Type").ToString, "")) Is Nothing Then
                        If Not TreeView1.Nodes(ObjGen.CheckNull(tbUser.Rows(i).Item("Type").ToString, "")).Nodes(ObjGen.CheckNull(tbUser.Rows(i).Item("RoleName").ToString, "")) Is Nothing Then
                            TreeView1.Nodes(ObjGen.CheckNull(tbUser.Rows(i).Item("Type").ToString, "")).Nodes(ObjGen.CheckNull(tbUser.Rows(i).Item("RoleName").ToString, "")).Checked = True
                        End If
                    End If
                End If
            Next
        End If
        TreeView1.ExpandAll()
    End Sub
    ''' <summary>
    ''' Loads one employee with their tbUser login row and all their role rows. The field values are
    ''' read from row 0, since every row repeats the same employee columns. tbUser is assigned
    ''' before BindRole so CheckUserRole can tick the stored roles.
    ''' </summary>
    Sub BindUserDetail(ByVal UserSel As String)
        Dim sql As String = "select a.*,b.Emp_Password,b.GroupID,c.RoleName,d.Type " & _
                            "from empmast a " & _
                            "inner join tbUser b on a.Emp_ID = b.Emp_ID " & _
                            " left join tbUserRole c on b.Emp_ID = c.Emp_ID  " & _
                            " left join Role d on c.RoleName = d.RoleName" & _
                            " where a.Emp_ID = " & UserSel

        tbUser = ObjACC.GetDataTable(sql, "tb")
        If Not tbUser Is Nothing Then

            If tbUser.Rows.Count > 0 Then
                t_add.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Address"), "")
                ' DBNull dates fall back to Now so Value always receives a date. The same rule
                ' applies to the termination and join dates below.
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
                ' The photo is stored relative to ShareValue.SavePath, and the full path is
                ' rebuilt here. Tag keeps the same path so CopyPicture can tell whether a
                ' different picture was chosen since loading.
                t_picture.ImageLocation = IIf(ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), ""), "")
                t_picture.Tag = IIf(ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), "") <> "", ShareValue.SavePath & ObjGen.CheckNull(tbUser.Rows(0).Item("Emp_Photo"), ""), "")


                t_position.Text = ObjGen.CheckNull(tbUser.Rows(0).Item("Positions"), "")

                If t_picture.ImageLocation = "" Then
                    t_picture.Image = My.Resources.gallery_icon2

                End If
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
                ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so
                ' tbUser survives and BindRole is called explicitly to rebuild the tree with this
                ' employee's ticks.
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
    ''' Makes sure the folder SavePath &amp; Emp_ID exists. Only when ImageLocation differs from
    ''' Tag, meaning a newly picked file, it copies the file in as &lt;ID&gt;&lt;ext&gt;
    ''' (overwriting any existing copy) and points ImageLocation at the copy. An exception from
    ''' File.Copy propagates to B_Save_Click's handler.
    ''' </summary>
    Function CopyPicture() As Boolean
        If System.IO.Directory.Exists(ShareValue.SavePath & t_empid.Text) = False Then
            System.IO.Directory.CreateDirectory(ShareValue.SavePath & t_empid.Text)
        End If
        If t_picture.ImageLocation <> t_picture.Tag Then


            ' The extension is taken from the last "." of the source path. Example: ID 57001 and
            ' C:\pics\me.jpg give SavePath & "57001\57001.jpg", which SaveUser later stores as
            ' "57001\57001.jpg" after stripping SavePath.
            System.IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & t_empid.Text & "\" & t_empid.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf(".")), True)
            t_picture.ImageLocation = ShareValue.SavePath & t_empid.Text & "\" & t_empid.Text & t_picture.ImageLocation.Substring(t_picture.ImageLocation.LastIndexOf("."))
        End If

        Return True
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value stays inside a '...' SQL literal, for example O'Neil
    ''' becomes O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' True only for a non-empty string made entirely of ASCII 0-9. Both "" and "12a" give False.
    ''' </summary>
    Private Function IsDigits(ByVal value As String) As Boolean
        If String.IsNullOrEmpty(value) Then Return False
        For Each ch As Char In value
            If ch < "0"c OrElse ch > "9"c Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Parses with the current culture, so group separators are accepted, and writes with the
    ''' invariant culture so the SQL always uses "." as the decimal point. For example, "1,234.50"
    ''' under en-US becomes "1234.50". Unparseable text throws, which is why CheckValid tests both
    ''' discount fields with the same styles before saving.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Return Decimal.Parse(value, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Inserts the empmast row, then the tbUser login row, then one tbUserRole row per ticked role.
    ''' When the tbUser insert fails, the empmast row just written is deleted again so no employee
    ''' is left without a login. The cursor is reset on each return path.
    ''' </summary>
    Function SaveUser() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim sqlIn As String = ""
        Dim sqlRoleIn As String = ""

        ' With CheckBox1 ticked, the picture path is dropped and Emp_Photo is saved empty.
        If CheckBox1.Checked = True Then
            t_picture.ImageLocation = ""
        End If


        If t_picture.ImageLocation <> "" Then


            If CopyPicture() = False Then
                t_picture.ImageLocation = ""

            End If

        End If


        ' Each <Name> placeholder is replaced below. Quoted placeholders become text literals.
        ' dis_cash, dis_percent, Emp_ID and HourlyPayRate are left unquoted as numeric values.
        ' CreateDate is filled in at once from Now.
        sqlIn = "insert into empmast " & _
                "(Emp_Address,Emp_Birthday,Emp_IDCard,WorkOnCom,dis_cash,dis_percent," & _
                "Emp_ID,Emp_Name,Emp_Status,Emp_SName,Emp_Email,Emp_Photo,Positions," & _
                "Emp_Postcode,Emp_Provcode,HourlyPayRate,Emp_Sex,Emp_JoinDate,Emp_Married," & _
                "Exemption,Emp_Tel,Emp_Title,ContactAdd,ContactName,RalationToemp,ContactPhone,social_security_no,bank_account,CreatebyUser,Emp_TerDate," & _
                "CreateDate)" & _
                "values('<Emp_Address>','<Emp_Birthday>','<Emp_IDCard>','<WorkOnCom>',<dis_cash>,<dis_percent>," & _
                "<Emp_ID>,'<Emp_Name>','<Emp_Status>','<Emp_SName>','<Emp_Email>','<Emp_Photo>','<Position>'," & _
                "'<Emp_Postcode>','<Emp_Provcode>',<HourlyPayRate>,'<Emp_Sex>','<Emp_JoinDate>','<Emp_Married>'," & _
                "'<Exemption>','<Emp_Tel>','<Emp_Title>','<ContactAdd>','<ContactName>','<RalationToemp>','<ContactPhone>','<social_security_no>','<bank_account>','<CreatebyUser>','<Emp_TerDate>'," & _
                "'" & ObjACC.ChgDate(Now, 0) & "')"

        ' Emp_Password is inserted unquoted, as a number; CheckValid has already required it to be
        ' all digits.
        sqlRoleIn = "insert into tbUser " & _
                    "(Emp_Password,Emp_ID,CreateUser,GroupID) " & _
                    "values(<Emp_Password>,<Emp_ID>,'<CreateUser>','<GroupID>')"

        sqlIn = sqlIn.Replace("<Emp_Address>", SqlText(t_add.Text))
        sqlIn = sqlIn.Replace("<Emp_Birthday>", ObjGen.ChgDate(t_birthdate.Text, 0))
        sqlIn = sqlIn.Replace("<Emp_IDCard>", SqlText(t_citizen.Text))
        sqlIn = sqlIn.Replace("<WorkOnCom>", t_commission.Text)
        sqlIn = sqlIn.Replace("<dis_cash>", SqlNumber(t_dcash.Text))
        sqlIn = sqlIn.Replace("<dis_percent>", SqlNumber(t_disPercent.Text))
        sqlIn = sqlIn.Replace("<Emp_ID>", t_empid.Text)
        sqlIn = sqlIn.Replace("<Emp_Name>", SqlText(t_fname.Text))
        sqlIn = sqlIn.Replace("<Emp_Status>", t_job.Text)
        sqlIn = sqlIn.Replace("<Emp_TerDate>", ObjGen.ChgDate(t_last.Text, 0))
        sqlIn = sqlIn.Replace("<Emp_SName>", SqlText(t_lname.Text))
        sqlIn = sqlIn.Replace("<Emp_Email>", SqlText(t_mail.Text))
        ' Removing the SavePath prefix stores the picture path relative to it, matching how
        ' BindUserDetail rebuilds it.
        sqlIn = sqlIn.Replace("<Emp_Photo>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
        sqlIn = sqlIn.Replace("<Position>", t_position.Text)
        sqlIn = sqlIn.Replace("<Emp_Postcode>", SqlText(t_postcode.Text))
        sqlIn = sqlIn.Replace("<Emp_Provcode>", SqlText(t_provice.Text))
        sqlIn = sqlIn.Replace("<HourlyPayRate>", t_salary.Value)
        sqlIn = sqlIn.Replace("<Emp_Sex>", t_sex.Text)
        sqlIn = sqlIn.Replace("<Emp_JoinDate>", ObjGen.ChgDate(t_start.Text, 0))
        sqlIn = sqlIn.Replace("<Emp_Married>", t_status.Text)
        sqlIn = sqlIn.Replace("<Exemption>", t_tax.Text)
        sqlIn = sqlIn.Replace("<Emp_Tel>", SqlText(t_tel.Text))
        sqlIn = sqlIn.Replace("<Emp_Title>", t_title.Text)
        sqlIn = sqlIn.Replace("<ContactAdd>", SqlText(c_add.Text))
        sqlIn = sqlIn.Replace("<ContactName>", SqlText(c_name.Text))
        sqlIn = sqlIn.Replace("<RalationToemp>", c_relation.Text)
        sqlIn = sqlIn.Replace("<ContactPhone>", SqlText(c_tel.Text))
        sqlIn = sqlIn.Replace("<social_security_no>", SqlText(t_social_security_no.Text))
        sqlIn = sqlIn.Replace("<bank_account>", SqlText(t_bank_account.Text))
        ' UserDetail(0) is the logged-in employee's ID, as the comparison with t_empid in
        ' B_Save_Click shows.
        sqlIn = sqlIn.Replace("<CreatebyUser>", ShareValue.UserDetail(0))

        sqlRoleIn = sqlRoleIn.Replace("<Emp_Password>", t_password.Text)
        sqlRoleIn = sqlRoleIn.Replace("<Emp_ID>", t_empid.Text)
        sqlRoleIn = sqlRoleIn.Replace("<CreateUser>", ShareValue.UserDetail(0))
        sqlRoleIn = sqlRoleIn.Replace("<GroupID>", t_perrmiss.SelectedValue)


        If ObjACC.ExecNonquery(sqlIn) Then
            If ObjACC.ExecNonquery(sqlRoleIn) Then
                'Save Role
                For Each Level_nodes As TreeNode In Me.TreeView1.Nodes
                    ' Only second-level nodes are saved. Each node's Name is its RoleName key from
                    ' BindRole, and the parent Type nodes are never written.
                    For Each level_node As TreeNode In Level_nodes.Nodes
                        If level_node.Checked Then
                            ObjACC.ExecNonquery("insert into tbUserRole (Emp_ID,RoleName) values(" & t_empid.Text & ",'" & level_node.Name & "')")
                        End If
                    Next
                Next

                Me.Cursor = Cursors.Default
                Return True
            Else
                'Error Save Role
                ObjACC.ExecNonquery("delete from empmast where Emp_ID = " & t_empid.Text)
                Me.Cursor = Cursors.Default
                Return False
            End If
        Else
            'Error Save User
            Me.Cursor = Cursors.Default
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same flow as SaveUser, but it updates both rows, keyed by Emp_ID, and then replaces the
    ''' employee's tbUserRole rows. Here the dates fall back to Now when their text is empty.
    ''' </summary>
    Function UpdateUser() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Dim sqlIn As String = ""
        Dim sqlRoleIn As String = ""

        If CheckBox1.Checked = True Then
            t_picture.ImageLocation = ""


        End If

        If t_picture.ImageLocation <> "" Then
            If CopyPicture() = False Then
                t_picture.ImageLocation = ""

            End If
        End If

        sqlIn = "update empmast set " & _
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
                "ModifyDate = '" & ObjGen.ChgDate(Now, 0) & "' ," & _
                "Emp_TerDate = '<Emp_TerDate>'," & _
                "Emp_JoinDate = '<Emp_JoinDate>'" & _
                " where Emp_ID = <Emp_ID>"
        sqlRoleIn = "update tbUser set " & _
                            "Emp_Password = <Emp_Password>," & _
                            "ModifybyUser = '<ModifybyUser>'," & _
                            "ModifyDate = '" & ObjGen.ChgDate(Now, 0) & "'," & _
                            "GroupID = <GroupID>" & _
                            " where Emp_ID = <Emp_ID>"

        sqlIn = sqlIn.Replace("<Emp_Address>", SqlText(t_add.Text))
        sqlIn = sqlIn.Replace("<Emp_Birthday>", ObjGen.ChgDate(t_birthdate.Text, 0))
        sqlIn = sqlIn.Replace("<Emp_IDCard>", SqlText(t_citizen.Text))
        sqlIn = sqlIn.Replace("<WorkOnCom>", t_commission.Text)
        sqlIn = sqlIn.Replace("<dis_cash>", SqlNumber(t_dcash.Text))
        sqlIn = sqlIn.Replace("<dis_percent>", SqlNumber(t_disPercent.Text))
        sqlIn = sqlIn.Replace("<Emp_ID>", t_empid.Text)
        sqlIn = sqlIn.Replace("<Emp_Name>", SqlText(t_fname.Text))
        sqlIn = sqlIn.Replace("<Emp_Status>", t_job.Text)
        ' Only an empty date text switches to Now; any other text goes through ObjGen.ChgDate.
        sqlIn = sqlIn.Replace("<Emp_TerDate>", IIf(t_last.Text = "", ObjGen.ChgDate(Now, 0), ObjGen.ChgDate(t_last.Text, 0)))
        sqlIn = sqlIn.Replace("<Emp_SName>", SqlText(t_lname.Text))
        sqlIn = sqlIn.Replace("<Emp_Email>", SqlText(t_mail.Text))
        sqlIn = sqlIn.Replace("<Emp_Photo>", SqlText(t_picture.ImageLocation.Replace(ShareValue.SavePath, "")))
        sqlIn = sqlIn.Replace("<Positions>", t_position.Text)
        sqlIn = sqlIn.Replace("<Emp_Postcode>", SqlText(t_postcode.Text))
        sqlIn = sqlIn.Replace("<Emp_Provcode>", SqlText(t_provice.Text))
        sqlIn = sqlIn.Replace("<HourlyPayRate>", t_salary.Value)
        sqlIn = sqlIn.Replace("<Emp_Sex>", t_sex.Text)
        sqlIn = sqlIn.Replace("<Emp_JoinDate>", IIf(t_start.Text = "", ObjGen.ChgDate(Now, 0), ObjGen.ChgDate(t_start.Text, 0)))
        sqlIn = sqlIn.Replace("<Emp_Married>", t_status.Text)
        sqlIn = sqlIn.Replace("<Exemption>", t_tax.Text)
        sqlIn = sqlIn.Replace("<Emp_Tel>", SqlText(t_tel.Text))
        sqlIn = sqlIn.Replace("<Emp_Title>", t_title.Text)
        sqlIn = sqlIn.Replace("<ContactAdd>", SqlText(c_add.Text))
        sqlIn = sqlIn.Replace("<ContactName>", SqlText(c_name.Text))
        sqlIn = sqlIn.Replace("<RalationToemp>", c_relation.Text)
        sqlIn = sqlIn.Replace("<ContactPhone>", SqlText(c_tel.Text))
        sqlIn = sqlIn.Replace("<social_security_no>", SqlText(t_social_security_no.Text))
        sqlIn = sqlIn.Replace("<bank_account>", SqlText(t_bank_account.Text))
        sqlIn = sqlIn.Replace("<ModifybyUser>", ShareValue.UserDetail(0))

        sqlRoleIn = sqlRoleIn.Replace("<Emp_Password>", t_password.Text)
        sqlRoleIn = sqlRoleIn.Replace("<Emp_ID>", t_empid.Text)
        sqlRoleIn = sqlRoleIn.Replace("<ModifybyUser>", ShareValue.UserDetail(0))
        sqlRoleIn = sqlRoleIn.Replace("<GroupID>", t_perrmiss.SelectedValue)

        If ObjACC.ExecNonquery(sqlIn) Then
            If ObjACC.ExecNonquery(sqlRoleIn) Then
                ' Deleting every role row first, then re-inserting the ticked ones, makes unticked
                ' roles disappear.
                ObjACC.ExecNonquery("delete from tbUserRole where Emp_ID = " & t_empid.Text)
                'Save Role
                For Each Level_nodes As TreeNode In Me.TreeView1.Nodes
                    For Each level_node As TreeNode In Level_nodes.Nodes
                        If level_node.Checked Then
                            ObjACC.ExecNonquery("insert into tbUserRole (Emp_ID,RoleName) values(" & t_empid.Text & ",'" & level_node.Name & "')")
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
    ''' <summary>
    ''' A non-empty Tag switches the form to update mode: it sets the update caption that
    ''' B_Save_Click and DeleteUser test, enables b_add, titles the box with the ID and loads the
    ''' record. An empty Tag only resets the title and locks GroupBox7 and GroupBox8.
    ''' </summary>
    Sub SelectUser()

        If GroupBox6.Tag <> "" Then
            b_add.Enabled = True
            B_Save.Text = "ปรับปรุงข้อมูล"
            GroupBox6.Enabled = True
            GroupBox6.Text = "ข้อมูลพนักงาน " & GroupBox6.Tag

            BindUserDetail(GroupBox6.Tag)

        Else
            GroupBox6.Text = "ข้อมูลพนักงาน"
            GroupBox8.Enabled = False
            GroupBox7.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Prepares a blank record in add mode. ClearDetail has to run before the ID is set, because it
    ''' empties t_empid. Its BindRole call then sees an unknown ID, so every role of the first group
    ''' starts ticked.
    ''' </summary>
    Sub AddUser()
        B_Save.Text = "บันทึก"
        ClearDetail()
        Dim myResult As Integer = 0
        ' The next ID is one above the highest Emp_ID at or above 52001. When the query yields 0,
        ' the ID is made from the last two digits of the four-digit year followed by "001", so a
        ' year ending in 57 gives 57001.
        myResult = ObjACC.ExecScalar("select Max(Emp_ID)+1  from empmast where Emp_ID >= 52001")
        If myResult = 0 Then
            t_empid.Text = Now.Year.ToString.Substring(2) & "001"
        Else
            t_empid.Text = myResult
        End If
        GroupBox6.Text = "เพิ่มข้อมูลพนักงานใหม่"
        GroupBox6.Enabled = True

    End Sub
    ''' <summary>
    ''' Resets every field to its empty state. tbUser and Tag are cleared first so the closing
    ''' BindRole builds the tree without the previous employee's ticks. The SelectedIndex = 0 lines
    ''' need each of those combo boxes to hold at least one item.
    ''' </summary>
    Sub ClearDetail()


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
        t_salary.Value = 100
        t_sex.SelectedIndex = 0
        ' The start date defaults to today, written as dd/MM/yyyy.
        t_start.Text = Format(Now, "dd/MM/yyyy")
        t_status.SelectedIndex = 0
        t_tax.SelectedIndex = 0
        t_tel.Text = ""
        t_title.SelectedIndex = 0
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
    ''' Collects every problem into one message, shows it once, and returns True only when there are
    ''' none. The password checks stop at the first failure: it must be non-empty, at least 5
    ''' characters and all digits. Only then is uniqueness checked: "Add" rejects any tbUser row
    ''' with the same password, and "Update" ignores the employee's own row. Any other chk value
    ''' skips the uniqueness check.
    ''' </summary>
    Function CheckValid(ByVal chk As String) As Boolean
        Dim Msg As String = ""


        If t_citizen.Text = "" Then
            Msg = Msg & vbNewLine & "ไม่มีเลขที่บัตรประชาชน"
        End If
        If t_empid.Text = "" Then
            Msg = Msg & vbNewLine & "ไม่มีรหัสพนักงาน"
        End If
        If t_fname.Text = "" Then
            Msg = Msg & vbNewLine & "ไม่มีชื่อพนักงาน"
        End If
        If t_lname.Text = "" Then
            Msg = Msg & vbNewLine & "ไม่มีนามสกุลพนักงาน"
        End If
        Dim num As Decimal
        ' Uses the same culture and styles as SqlNumber, so any value accepted here will not make
        ' SqlNumber throw.
        If Not Decimal.TryParse(t_dcash.Text, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, num) Then
            Msg = Msg & vbNewLine & "ส่วนลดเงินสดไม่ถูกต้อง"
        End If
        If Not Decimal.TryParse(t_disPercent.Text, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, num) Then
            Msg = Msg & vbNewLine & "ส่วนลดเปอร์เซ็นต์ไม่ถูกต้อง"
        End If
        If t_password.Text = "" Then
            Msg = Msg & vbNewLine & "ไม่ระบุ Password"
        ElseIf Len(t_password.Text) < 5 Then
            Msg = Msg & vbNewLine & "Password ต้องมี 5 - 8 ตำแหน่ง"
        ElseIf Not IsDigits(t_password.Text) Then
            Msg = Msg & vbNewLine & "Password ต้องเป็นตัวเลขเท่านั้น"
        Else
            If chk = "Add" Then
                ' The password is concatenated as a bare number; IsDigits has already guaranteed
                ' it contains only digits.
                Dim c As Integer = ObjACC.ExecScalar("select count(*) from tbUser where Emp_Password = " & t_password.Text)
                If c > 0 Then
                    Msg = Msg & vbNewLine & "Password ที่คุณระบุซ้ำกับในระบบ"
                End If
            ElseIf chk = "Update" Then
                Dim c As Integer = ObjACC.ExecScalar("select count(*) from tbUser where Emp_ID <> " & t_empid.Text & " and  Emp_Password = " & t_password.Text)
                If c > 0 Then
                    Msg = Msg & vbNewLine & "Password ที่คุณระบุซ้ำกับในระบบ"
                End If
            End If
        End If

        If Msg = "" Then
            Return True
        Else
            MsgBox("ข้อมูลไม่ถูกต้อง" & Msg)
            Return False
        End If


    End Function
    Function DeleteUser() As Boolean


        ' Acts only on a loaded existing employee, in update mode with an ID, and only after the
        ' user confirms.
        If t_empid.Text <> "" And B_Save.Text = "ปรับปรุงข้อมูล" Then

            If MsgBox("ยืนยันการลบพนักงาน " & t_fname.Text & "" & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Role rows are removed first, then the login row, then empmast. Processing stops
                ' at the first failed step, leaving the later rows in place.
                If ObjACC.ExecNonquery("delete from tbUserRole where  Emp_ID = " & t_empid.Text) Then
                    If ObjACC.ExecNonquery("delete from tbUser where  Emp_ID = " & t_empid.Text) Then
                        If ObjACC.ExecNonquery("delete from empmast where  Emp_ID = " & t_empid.Text) Then
                            MsgBox("ลบพนักงาน " & t_fname.Text & " " & t_lname.Text & " เรียบร้อย")
                            ClearDetail()
                            GroupBox6.Enabled = False

                        Else
                            'Delete empmast Error

                            Exit Function
                        End If
                    Else
                        'Delete tbUser Error
                        Exit Function
                    End If
                Else
                    'Delete tbUserrole Error
                    Exit Function
                End If
            End If
        Else
            MsgBox("กรุณาระบุพนักงานที่ต้องการลบก่อน")
            Exit Function
        End If

    End Function
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Accepts a file whose name contains ".JPG" in any case. The image is rejected when it is
    ''' taller than 160 or wider than 140 pixels, so 150×120 passes and 170×100 fails. The image is
    ''' disposed before ImageLocation is set, so the probe does not keep the file open. A cancelled
    ''' dialog leaves the name empty and changes nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 Then

            Dim Im As Image = Image.FromFile(OpenFileDialog1.FileName)
            Dim tooBig As Boolean = (Im.Height > 160) Or (Im.Width > 140)
            Im.Dispose()
            If tooBig Then

                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 160 pixel และความยาวไม่เกิน 140 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                t_picture.ImageLocation = OpenFileDialog1.FileName
            End If


        ElseIf OpenFileDialog1.FileName = "" Then

        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter passes through untouched; every other key goes to ObjGen.chkNumericKeyPress. The other
    ''' KeyPress handlers below follow the same pattern.
    ''' </summary>
    Private Sub t_citizen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_citizen.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub t_password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_password.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    ''' <summary>
    ''' Positions are reloaded before the blank record is prepared.
    ''' </summary>
    Private Sub b_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_add.Click
        init_value()
        AddUser()
    End Sub

    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        ClearDetail()
        GroupBox6.Enabled = False
    End Sub

    ''' <summary>
    ''' The caption chooses the path: the add caption inserts, and any other caption with an ID
    ''' updates. In update mode, a user outside the GM group may not edit a GM-group employee, and a
    ''' Display-position record is refused outright. Any exception from validation, saving or
    ''' copying the picture is shown in a message box.
    ''' </summary>
    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        Try
            If B_Save.Text = "บันทึก" And t_empid.Text <> "" Then
                If MsgBox("ยืนยันการบันทึกข้อมูลพนักงานใหม่ " & t_fname.Text & " " & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    If CheckValid("Add") = True Then
                        If SaveUser() Then

                            MsgBox("เพิ่มข้อมูลพนักงานใหม่เรียบร้อย")
                            ' Storing the new ID in Tag and calling SelectUser switches the form
                            ' to update mode and reloads the record from the database.
                            GroupBox6.Tag = t_empid.Text
                            SelectUser()
                        Else
                            'Error Cannot add new user
                        End If
                    Else

                    End If
                Else

                End If
            ElseIf B_Save.Text <> "บันทึก" And t_empid.Text <> "" Then
                If ShareValue.UserDetail(1) <> "Level 4 - GM" And (t_perrmiss.Text = "Level 4 - GM") Then
                    MessageBox.Show("คุณไม่มีสิทธิ์ในการปรับปรุงข้อมูลของ เจ้าของร้านค้า", "ผลการตรวจสอบ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If t_position.Text = "Level 0 - Display" Then
                    MessageBox.Show("คุณไม่มีสิทธิ์ในการปรับปรุงข้อมูลของ " & t_position.Text, "ผลการตรวจสอบ", MessageBoxButtons.OK)
                    Exit Sub
                End If

                If MsgBox("ยืนยันการปรับปรุงข้อมูลพนักงาน " & t_fname.Text & " " & t_lname.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

                    If CheckValid("Update") = True Then
                        If UpdateUser() Then

                            ' CheckAuthen is run again with ShareValue.UserDetail and UserRole.
                            ' The edited password is used when the logged-in user changed their
                            ' own record, and ShareValue.PasswordLogin otherwise.
                            If ShareValue.UserDetail(0) = t_empid.Text Then
                                ObjACC.CheckAuthen(t_password.Text, ShareValue.UserDetail, ShareValue.UserRole)
                            Else
                                ObjACC.CheckAuthen(ShareValue.PasswordLogin, ShareValue.UserDetail, ShareValue.UserRole)

                            End If

                            MsgBox("ปรับปรุงข้อมูลพนักงานเรียบร้อย")
                            GroupBox6.Tag = t_empid.Text
                            SelectUser()
                        Else
                            'Error Cannot update user
                        End If
                    Else

                    End If
                End If

            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same search as the F2 key in ManageUser_KeyDown.
    ''' </summary>
    Private Sub B_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Search.Click
        'Search user
        UserList.ShowDialog()
        If UserList.selID <> 0 Then
            GroupBox6.Tag = CStr(UserList.selID)

            SelectUser()
        Else
            'Does not select anything, clear detail
            ClearDetail()
            GroupBox6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Display and Admin group members can never be deleted. When the position is GM, the code
    ''' counts employees whose tbUser group is GM: a count of exactly 1 blocks the deletion, and any
    ''' other count lets DeleteUser run.
    ''' </summary>
    Private Sub B_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Del.Click
        'Delete User
        Dim level0 As Integer = If(t_perrmiss.Text = "Level 0 - Display" Or t_perrmiss.Text = "Level 6 - Admin", 1, 0)
        If level0 = 1 Then
            MessageBox.Show("ไม่สามารถลบ User นี้ออกจากระบบได้ เนื่องจากเป็น User หลักของระบบ")
        Else
            If t_position.Text = "Level 4 - GM" Then
                Dim sql As String = "select count(*) from empmast A inner join tbUser  B on A.Emp_ID = B.Emp_ID inner join tbGroup C on B.GroupID = C.GroupID where GroupName = 'Level 4 - GM'"
                Dim cc As Integer = 0
                cc = ObjACC.ExecScalar(sql)
                If cc = 1 Then
                    MessageBox.Show("ไม่สามารถลบ User นี้ออกจากระบบได้ เนื่องตอนนี้จากเป็น User ที่มีสิทธิ์สูงสุดเพียงแค่คนเดียวที่สามารถจัดการข้อมูลสิทธิ์พนักงานได้")
                Else
                    DeleteUser()
                End If
            Else
                'Delete
                DeleteUser()
            End If


        End If


    End Sub

    ''' <summary>
    ''' Copies the node's tick state to each direct child. Setting Checked raises AfterCheck for
    ''' that child, which calls this again, so the state reaches every descendant. Ticking a child
    ''' never changes its parent.
    ''' </summary>
    Private Sub HandleChildNodeCheckedState(ByRef currentNode As TreeNode)

        ' Cycle through each child node.
        For Each childNode As TreeNode In currentNode.Nodes

            ' Set the childNode's checked state to that 
            ' of the parent node.
            childNode.Checked = currentNode.Checked

            ' Call CheckChildren on each child node.
            CheckChildren(childNode)

        Next

    End Sub

    ''' <summary>
    ''' AfterCheck also fires when Checked is set from code, so the ticks set by BindRole and
    ''' CheckUserRole propagate the same way as clicks.
    ''' </summary>
    Private Sub TreeView1_AfterCheck1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Call the HandleChildNodeCheckedState sub, 
        ' passing the node flagged as checked.
        HandleChildNodeCheckedState(e.Node)
    End Sub

    ''' <summary>
    ''' Fires only when the user picks a group. tbUser is dropped so the old group's roles are not
    ''' reapplied. An existing employee therefore sees the new group's roles unticked, while a new
    ''' employee gets them all ticked through checkemp.
    ''' </summary>
    Private Sub t_perrmiss_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_perrmiss.SelectionChangeCommitted
        tbUser = Nothing
        BindRole()
    End Sub

    Private Sub B_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Exit.Click
        ' Closes this form and shows frmAuthorizeMenu.
        Me.Close()
        frmAuthorizeMenu.Show()
    End Sub

    Private Sub t_social_security_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_social_security_no.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub t_bank_account_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_bank_account.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub t_tel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_tel.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub c_tel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c_tel.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub t_postcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_postcode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    ''' <summary>
    ''' CheckValid still parses the discount boxes, because text can also arrive without a
    ''' keystroke, for example when pasted from the context menu.
    ''' </summary>
    Private Sub t_dcash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_dcash.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub t_disPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_disPercent.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub
End Class
