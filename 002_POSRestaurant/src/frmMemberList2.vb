' Member lookup dialog. On load it centres itself, sets memID to "0", fills the grid with members
' whose Status is not 'C', and fills the type filter from PrivilegeMember. The search button or
' Enter in the name box rebuilds the grid from the name, sex and type filters. Clicking a data row
' stores that member's ID and expiry in memID and Exp, changes frmMember's controls, and closes.
' The close button sets memID back to "0", so "0" is what remains when no member is picked.
Imports POS_Restaurant.Manage
Public Class frmMemberList2
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private ObjAcc As New ManageCon
    Public memID As String
    Public Exp As Date
    Private dt As DataTable
    Private objgen As New General
    Private Sub frmMemberList2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmMemberList2()
            flag_eng = True
        End If
        Dim do_fade As New FormFader
        do_fade.SetscreenCenter(Me)
        ' "0" marks that no member is chosen; resetting it on each load keeps an earlier pick from
        ' carrying over.
        memID = "0"
        Cursor = Cursors.WaitCursor
        ' BindUser runs before init_value fills txtType, so this first query uses only what the
        ' filter boxes already hold.
        BindUser()
        init_value()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub init_value()
        txtType.Items.Clear()
        Dim sql = "select distinct MemberTypeName from PrivilegeMember"
        Try
            Dim tb As DataTable = ObjAcc.GetDataTable(sql, "tb1")
            ' This entry goes first as the "no filter" choice; BindUser turns it into an empty
            ' type filter.
            txtType.Items.Add("ทั้งหมด")
            For i = 0 To tb.Rows.Count - 1
                txtType.Items.Add(tb.Rows(i).Item("MemberTypeName"))
            Next
            ' Empty text means no type is preselected, and BindUser then adds no type clause.
            txtType.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try
    End Sub
    Private Sub BindUser()
        dgvmember2.Rows.Clear()
        ' Left joins keep members that have no initial or no type. "where 1 = 1" lets each filter
        ' be appended as " and ...". Cancelled rows ('C') are dropped, while a null Status counts
        ' as '' and is kept.
        Dim sql As String = "SELECT Member.MemberID, Initial.InitialName, Member.FullName, Member.Sex, PrivilegeMember.MemberTypeName, Member.Expiredate " & _
                  "FROM (Member left JOIN Initial ON Member.InitialID = Initial.InitialID) left JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType  where 1 = 1 and isnull(Member.Status,'') <> 'C' "
        Dim dt As DataTable
        Dim mtype As String = ""
        Dim msex As String = ""
        If txtType.Text = "ทั้งหมด" Then
            mtype = ""
        Else
            mtype = txtType.Text
        End If
        If txtsex.Text = "ทั้งหมด" Then
            msex = ""
        Else
            msex = txtsex.Text
        End If
        If txtName.Text <> "" Then
            ' Quotes are doubled so that O'Neil becomes O''Neil inside the literal; the name can
            ' match anywhere in FullName.
            sql = sql & " and FullName like '%" & txtName.Text.Replace("'", "''") & "%'"
        End If
        If msex <> "" Then
            ' msex only decides whether a sex clause is added; the clause itself uses txtsex.Text.
            sql = sql & " and Sex = '" & txtsex.Text.Replace("'", "''") & "'"
        End If
        If mtype <> "" Then
            sql = sql & " and MemberTypeName = '" & mtype.Replace("'", "''") & "'"
        End If
        sql = sql & " order by PrivilegeMember.MemberTypeName"
        dt = ObjAcc.GetDataTable(sql, "tb")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvmember2.Rows.Add()
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("MemberID").Value = dt.Rows(i).Item("MemberID").ToString
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("InitialName").Value = dt.Rows(i).Item("InitialName").ToString
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("FullName").Value = dt.Rows(i).Item("FullName").ToString
                    dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("Sex").Value = dt.Rows(i).Item("Sex").ToString
                    ' A null type means no PrivilegeMember row matched, so a fallback label is
                    ' shown.
                    If Not IsDBNull(dt.Rows(i).Item("MemberTypeName")) Then
                        dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("MemberTypeName").Value = dt.Rows(i).Item("MemberTypeName").ToString
                    Else
                        dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("MemberTypeName").Value = "ลูกค้าทั่วไป"
                    End If
                    If Not IsDBNull(dt.Rows(i).Item("Expiredate")) Then
                        ' Only the first 10 characters of the converted date are kept.
                        dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("Expiredate").Value = objgen.ChgDate(dt.Rows(i).Item("Expiredate").ToString, 1).Substring(0, 10)
                    End If

                    ' A member whose expiry is at or before the current time gets red text.
                    If Now >= dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("ExpireDate").Value Then
                        dgvmember2.Rows(dgvmember2.Rows.Count - 1).Cells("ExpireDate").Style.ForeColor = Color.Red
                    End If

                Next
            End If
        End If
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        BindUser()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        memID = "0"
        Me.Close()
    End Sub

    Private Sub dgvmember2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvmember2.CellClick
        ' RowIndex is -1 when the header is clicked, and that click is ignored.
        If e.RowIndex <> -1 Then
            memID = dgvmember2.Rows(e.RowIndex).Cells("MemberID").Value.ToString()
            ' Exp is parsed back from the grid's text, so it holds only the date part.
            Exp = CDate(dgvmember2.Rows(e.RowIndex).Cells("ExpireDate").Value)
            ' These lines put frmMember into edit mode: its date fields are locked, its grid is
            ' hidden, Panel1 is shown and its action buttons are enabled.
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

    Private Sub txtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtName.KeyPress
        ' Enter runs the same search as Button2.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cursor = Cursors.WaitCursor
            BindUser()
            Cursor = Cursors.Arrow
        End If
    End Sub
End Class
