' Lets the user look up a member and pick one. On load it fills the member-type filter from
' PrivilegeMember and lists active members in dgvmember2. The search button, or Enter in the name
' or phone box, runs the filtered query again. Clicking a data row stores that member's ID and
' expiry date in the public memID and Exp fields, sets up frmMember's controls and closes the
' form. memID stays "0" unless a row was picked, so any other value marks a selection.
Imports POS_Restaurant.Manage

Public Class frmMemberList
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Dim ObjAcc As New ManageCon()
    Public memID As String
    Public Exp As Date
    Dim dt As DataTable
    Dim objgen As New General()

    Private Sub frmMemberList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmMemberList()
            flag_eng = True
        End If
        Dim fader As New FormFader
        fader.SetscreenCenter(Me)
        ' Reset on every load so a reopened instance does not keep the previous pick.
        memID = "0"
        Me.Cursor = Cursors.WaitCursor
        ' BindUser runs before init_value, so the first listing uses whatever the filter boxes
        ' hold at that moment; the type list and phone box are reset only afterwards.
        BindUser()
        init_value()
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub init_value()
        txtType.Items.Clear()
        txttel.Text = ""

        Dim dt As DataTable
        Dim Sql As String = "select distinct MemberTypeName from PrivilegeMember"
        Try
            dt = ObjAcc.GetDataTable(Sql, "tb1")
            ' This first entry is the sentinel that BindUser treats as "no type filter".
            txtType.Items.Add("ทั้งหมด")
            For i As Integer = 0 To dt.Rows.Count - 1
                txtType.Items.Add(dt.Rows(i)("MemberTypeName"))
            Next
            ' Leaving the text empty also means BindUser applies no type filter until the user
            ' chooses one.
            txtType.Text = ""


        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")

        End Try
    End Sub
    Private Sub BindUser()

        dgvmember2.Rows.Clear()

        ' The left joins keep members that have no matching Initial row. A null Status counts as
        ' '' and stays listed, while 'C' rows and MemberType 0 are excluded. "1 = 1" lets each
        ' filter below be appended with " and".
        Dim sql As String = "SELECT Member.MemberID, Initial.InitialName, Member.FullName, Member.Telephone, " & _
                         "Member.Sex, PrivilegeMember.MemberTypeName, Member.Expiredate FROM Member left JOIN Initial ON " & _
                         "Member.InitialID = Initial.InitialID left JOIN PrivilegeMember ON " & _
                         "Member.MemberType = PrivilegeMember.MemberType " & _
                         " where 1 = 1 and isnull(Member.Status,'') <> 'C' and  Member.MemberType <> 0"
        Dim strsex As String = ""
        Dim strtype As String = ""
        ' Both the sentinel and an empty box give an empty strtype, which adds no condition.
        If txtType.Text = "ทั้งหมด" Then
            strtype = ""
        Else
            strtype = txtType.Text
        End If
        If txtsex.Text = "ทั้งหมด" Then
            strsex = ""
        Else
            strsex = txtsex.Text
        End If
        If txtName.Text <> "" Then
            ' Single quotes are doubled so a name such as O'Neil stays inside the SQL literal; the
            ' surrounding % makes this a substring match.
            sql = sql + " and FullName like '%" & txtName.Text.Replace("'", "''") & "%'"
        End If
        If strsex <> "" Then
            sql = sql + " and Sex = '" & txtsex.Text.Replace("'", "''") & "'"
        End If
        If strtype <> "" Then
            sql = sql + " and MemberTypeName = '" & strtype.Replace("'", "''") & "'"
        End If
        If txttel.Text <> "" Then
            sql = sql + " and Telephone like '%" & txttel.Text.Replace("'", "''") & "%'"
        End If
        Dim ds As DataTable

        ds = ObjAcc.GetDataTable(sql, "tb")
        ' A Nothing result or zero rows leaves the grid empty, since it was cleared at the start.
        If Not ds Is Nothing Then
            If ds.Rows.Count > 0 Then
                For i As Integer = 0 To ds.Rows.Count - 1
                    dgvmember2.Rows.Add()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("MemberID").Value = ds.Rows(i)("MemberID").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("InitialName").Value = ds.Rows(i)("InitialName").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("FullName").Value = ds.Rows(i)("FullName").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("Telephone").Value = ds.Rows(i)("Telephone").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("Sex").Value = ds.Rows(i)("Sex").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("MemberTypeName").Value = ds.Rows(i)("MemberTypeName").ToString()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("Expiredate").Value = objgen.ChgDate(ds.Rows(i)("Expiredate").ToString(), 1).Substring(0, 10)
                    ' The cell holds a date-only string, which converts to midnight. An expiry
                    ' equal to today is therefore already before Now, and the cell turns red on
                    ' its expiry day.
                    If Now >= dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("ExpireDate").Value Then
                        dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("ExpireDate").Style.ForeColor = Color.Red
                    End If
                Next
            End If
        End If


    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        BindUser()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closing through this button always reports "no selection".
        memID = "0"
        Me.Close()
    End Sub


    Private Sub dgvmember2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvmember2.CellClick
        ' RowIndex is -1 for the column header, which is ignored.
        If e.RowIndex <> -1 Then
            memID = dgvmember2.Rows(e.RowIndex).Cells("MemberID").Value.ToString()
            ' The stored date string is converted back to a Date for the caller.
            Exp = CDate(dgvmember2.Rows(e.RowIndex).Cells("ExpireDate").Value)

            ' These settings change frmMember's controls directly before this form closes. The
            ' member's details are not loaded here.
            frmMember.txtRegisDay.Enabled = False
            frmMember.tbx_expired.Enabled = False
            frmMember.txtRenew.Enabled = False
            frmMember.dgvMember.Visible = False
            frmMember.Label10.Visible = True

            frmMember.B_Re.Enabled = True
            frmMember.B_up.Enabled = True
            frmMember.B_save.Enabled = True
            frmMember.B_Cancel.Enabled = True
            frmMember.B_Clear.Enabled = True
            frmMember.B_add.Enabled = True
            frmMember.Panel1.Visible = True
            frmMember.dgvMember.Visible = False
            Me.Close()
        End If

    End Sub


    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' Enter in the name box runs the same search as Button2.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.Cursor = Cursors.WaitCursor
            BindUser()

            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub txttel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttel.KeyPress
        ' Enter in the phone box also runs the search.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.Cursor = Cursors.WaitCursor
            BindUser()

            Me.Cursor = Cursors.Arrow
        End If
    End Sub
End Class
