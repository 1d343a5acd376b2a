''' <summary>
''' Maintains the Initial table of name prefixes through one form: a grid listing every row, text
''' boxes for the selected ID and name, and toolbar buttons to edit, add, delete, clear and close.
''' Clicking a grid row copies its ID and name into the text boxes, which the edit and delete
''' buttons then act on. The add and edit buttons set the public Type field before validating,
''' because validate_field and CheckName branch on it to decide whether the duplicate-name query
''' excludes the current ID. Each successful add, edit or delete clears the inputs and reloads the
''' grid through showdata, so the grid follows the table after every change. All database access
''' goes through the ManageCon instance ObjAcc.
''' </summary>
Public Class frmInitial
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the toolbar handlers; CheckName treats any value other than "ADD"
    ''' like "EDIT".
    ''' </summary>
    Public Type As String
    Private ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    Dim Check_relate As New Check_relationship

    Private Sub frmInitial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' English captions are applied only when the shared language setting is exactly "English";
        ' otherwise the designer text stays.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmInitial()
        End If
        txtName.Focus()
        txtName.Text = ""
        showdata()
    End Sub
    Private Sub showdata()

        ' Rows are cleared first so that reloading after each change does not append duplicates.
        dgvInitial.Rows.Clear()
        Dim sql As String = "SELECT InitialID,InitialName FROM Initial order by InitialID"
        dt = ObjAcc.GetDataTable(sql, "")
        ' A Nothing or empty result leaves the grid empty.
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For I As Integer = 0 To dt.Rows.Count - 1

                    dgvInitial.Rows.Add()
                    ' Writes into the row just added, which is always the last one, addressing
                    ' cells by column name.
                    dgvInitial.Rows(dgvInitial.Rows.Count - 1).Cells("InitialID").Value = dt.Rows(I)("InitialID")
                    dgvInitial.Rows(dgvInitial.Rows.Count - 1).Cells("InitialName").Value = dt.Rows(I)("InitialName")
                Next
            End If
        End If
    End Sub
    Public Function validate_field() As Boolean

        ' Only an empty string is rejected, so a name made of spaces passes.
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' Both Type branches run the same check; the difference between them lives in CheckName's
        ' query.
        If Type = "ADD" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        If Type = "EDIT" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True

    End Function
    Public Function CheckName() As Boolean
        Dim sql As String
        Dim dtcheck As New DataTable

        If Type = "ADD" Then
            ' Single quotes are doubled so that a name such as a'b is sent as 'a''b' and stays one
            ' string literal.
            sql = "select * from Initial where InitialName = '" & txtName.Text.Replace("'", "''") & "'"
        Else
            ' Excluding the row's own ID lets an edit keep its unchanged name; txtID.Text goes in
            ' unquoted, so it must hold a number.
            sql = "select * from Initial where InitialName = '" & txtName.Text.Replace("'", "''") & "' and InitialID <> " & txtID.Text
        End If
        dtcheck = ObjAcc.GetDataTable(sql, "")
        ' True means no other row has this name; False means it is a duplicate.
        If dtcheck.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function NewInitial() As Boolean
        ' The placeholder is swapped for the quote-escaped name; InitialID is not supplied here.
        Dim sql = "Insert Into Initial(InitialName) values('<InitialName>')"
        sql = sql.Replace("<InitialName>", txtName.Text.Replace("'", "''"))

        ' Success or failure is whatever ExecNonquery reports, and the caller shows its message
        ' only on True.
        Return ObjAcc.ExecNonquery(sql)

    End Function

    Public Function UpdateInitial() As Boolean
        Dim sql = "Update Initial set   InitialName = '<InitialName>' where InitialID = " & txtID.Text
        sql = sql.Replace("<InitialName>", txtName.Text.Replace("'", "''"))

        Return ObjAcc.ExecNonquery(sql)

    End Function
    Public Function DeleteInitial() As Boolean
        Dim sql As String = "select * from Initial where InitialName = '" & txtName.Text.Replace("'", "''") & "' "
        Dim dt = ObjAcc.GetDataTable(sql, "")

        ' The row is deleted by the ID in txtID, not by name.
        sql = "delete from Initial where InitialID = " & txtID.Text
        Return ObjAcc.ExecNonquery(sql)

    End Function
    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""

        txtName.Focus()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Type = "EDIT"
        ' An empty ID means no grid row is selected, so the record cannot be edited and a message
        ' points to the add button.
        If txtID.Text <> "" Then
            If validate_field() Then
                If UpdateInitial() Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAlldata()
                    Call showdata()
                End If
            End If
        Else

            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Type = "ADD"
        If validate_field() Then
            If NewInitial() Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call ClearAlldata()
                Call showdata()
            End If

        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text <> "" Then
            ' The delete goes ahead only when check_Relationship returns True for this ID;
            ' otherwise a message explains why it was refused.
            If Check_relate.check_Relationship("DeleteInitial", CInt(txtID.Text)) Then
                If DeleteInitial() Then
                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลคำนำหน้าชื่อนั้นได้ เนื่องจากถูกกำหนดให้เป็นคำนำหน้าชื่อในข้อมูลสมาชิก!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closes this form, then shadow_frm, then returns to ManageMember_nemu.
        Me.Close()
        My.Forms.shadow_frm.Close()

        My.Forms.ManageMember_nemu.Show()

    End Sub


    Private Sub dgvInitial_CellClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInitial.CellClick
        ' RowIndex -1 is the header row, which carries no record, so it is ignored.
        If e.RowIndex <> -1 Then

            ' Cells 0 and 1 are read by position, so they depend on the ID and name columns
            ' staying first and second.
            txtID.Text = dgvInitial.Rows(e.RowIndex).Cells(0).Value.ToString()
            txtName.Text = dgvInitial.Rows(e.RowIndex).Cells(1).Value.ToString()
        End If


    End Sub
End Class
