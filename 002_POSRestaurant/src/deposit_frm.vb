' Maintains the deposit records in tbl_dep through one form: the text boxes hold one record, the
' grid lists the stored rows, and the toolbar buttons add, update, delete, clear or leave. Insert
' and update both run validate_data first, and both reload the grid only if the database call
' returns True. The grid click is the only thing that fills t_depid, so update and delete act only
' on the row last picked, and init empties it again. Demo mode both caps the rows shown and blocks
' saving once the table holds more than 20 records.
Imports POS_Restaurant.Manage
Imports POS_Restaurant.ShareValue
Public Class deposit_frm
    Dim EngClass As New EngClass
    Dim ObjAcc As New ManageCon
    Dim ObjGen As New General
    ''' <summary>
    ''' Holds the table from the latest showdata call, replaced on each reload.
    ''' </summary>
    Dim tb As New DataTable

    ''' <summary>
    ''' The form is cleared and reloaded only on success, so a failed insert leaves the typed values
    ''' in place for another try.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If validate_data() Then
            If insert_data() Then
                init()
                showdata()
            End If
        End If

    End Sub
    Function validate_data() As Boolean
        If Trim(t_name.Text) = "" Then
            MessageBox.Show("โปรดระบุชื่อผู้วางมัดจำ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            t_name.Focus()
            Return False
        ElseIf Trim(t_surname.Text) = "" Then
            MessageBox.Show("โปรดระบุนามสกุลผู้วางมัดจำ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            t_surname.Focus()
            Return False
        ElseIf Trim(t_amount.Text) = "" OrElse Trim(t_amount.Text) = "0" Then
            MessageBox.Show("โปรดระบุจำนวนเงินที่ต้องการวางมัดจำ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            t_amount.Focus()
            Return False
        ElseIf Trim(t_tel.Text) = "" Then
            MessageBox.Show("โปรดระบุหมายเลขโทรศัพท์ของผู้วางมัดจำ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            t_tel.Focus()
            Return False
        Else
            ' This count runs for updates too, since they also call validate_data. With 20 stored
            ' rows a save still passes, because only a count of 21 or more is refused.
            If Demo = "Y" Then
                Dim sql As String
                Dim i As Integer
                sql = "select count(*) from tbl_dep"
                i = 0
                i = ObjAcc.ExecScalar(sql)
                If i > 20 Then
                    MessageBox.Show("คุณกำลังใช้โปรแกรมเวอร์ชั่นทดลอง อนุญาตให้คุณสร้างรายการได้ไม่เกิน 20 รายการ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
            ' This writes back into the form, so the insert or update that follows stores the text
            ' 0 for an empty fax.
            If Trim(t_fax.Text) = "" Then
                t_fax.Text = "0"
            End If
            Return True
        End If

    End Function

    Function insert_data() As Boolean
        Dim sql As String
        ' The deposit date comes from the t_date picker, Createdate is taken from the database
        ' server clock, and pos_date is the shared value, not a form field.
        sql = "insert into tbl_dep (dep_name,dep_surname,dep_amount,dep_tel,dep_fax,remark,dep_date,Createdate,pos_date) values('" & Replace(Trim(t_name.Text), "'", "''") & "','" & Replace(Trim(t_surname.Text), "'", "''") & "'," & Str(Val(t_amount.Text)) & " ,'" & Replace(t_tel.Text, "'", "''") & "','" & Replace(t_fax.Text, "'", "''") & "','" & Replace(t_remark.Text, "'", "''") & "', '" & ObjGen.ChgDate(t_date.Text, 0) & "',getdate(),'" & ObjGen.ChgDate(pos_date, 0) & "')"

        ' The Boolean from ExecNonquery decides whether ToolStripButton1_Click clears and
        ' refreshes the form.
        Return ObjAcc.ExecNonquery(sql)

    End Function

    Private Sub deposit_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language switch runs before init and showdata so the relabelled form is what gets
        ' filled.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_deposit_frm()
        End If
        init()
        showdata()
    End Sub
    Sub showdata()
        Dim i As Integer
        ' The grid is cleared first, so an empty result or a Nothing table leaves it blank rather
        ' than stale.
        dgvSpec.Rows.Clear()
        Dim str As String
        If Demo = "Y" Then
            ' Newest rows come first by depid, so demo mode shows only the 20 highest ids.
            str = "SELECT top 20 * FROM tbl_dep order by depid desc"
        Else
            str = "SELECT * FROM tbl_dep order by depid desc"
        End If

        tb = ObjAcc.GetDataTable(str, "tb1")
        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                For i = 0 To tb.Rows.Count - 1
                    dgvSpec.Rows.Add()
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_name").Value() = tb.Rows(i)("dep_name").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_surname").Value() = tb.Rows(i)("dep_surname").ToString
                    ' A null amount shows as 0, so the grid never holds an empty amount cell.
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_amount").Value() = IIf(IsDBNull(tb.Rows(i)("dep_amount")), 0, tb.Rows(i)("dep_amount")).ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_tel").Value() = tb.Rows(i)("dep_tel").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_fax").Value() = tb.Rows(i)("dep_fax").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("dep_date").Value() = tb.Rows(i)("dep_date").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("remark").Value() = tb.Rows(i)("remark").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("depid").Value() = tb.Rows(i)("depid").ToString
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("Createdate").Value() = tb.Rows(i)("Createdate").ToString

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' The t_date picker is left unchanged. The amount resets to 0, which validate_data rejects
    ''' until it is edited.
    ''' </summary>
    Sub init()
        t_depid.Text = ""
        t_name.Text = ""
        t_surname.Text = ""
        t_amount.Text = "0"
        t_tel.Text = ""
        t_fax.Text = ""
        t_remark.Text = ""
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' An empty t_depid means no row has been picked since the last init, so nothing is
        ' updated.
        If t_depid.Text <> "" AndAlso validate_data() Then
            If update_data() Then
                init()
                showdata()
            End If
        End If
    End Sub
    Function update_data() As Boolean

        Dim sql As String
        ' Val reads only leading numeric text and Str always uses a period as the decimal point,
        ' so a fractional amount is kept. The where clause needs a depid, which is set only by
        ' clicking a grid row and is cleared by init.
        sql = "update tbl_dep set dep_name = '" & Replace(t_name.Text, "'", "''") & "' ,dep_surname = '" & Replace(t_surname.Text, "'", "''") & "', dep_amount = " & Str(Val(t_amount.Text)) & ", dep_tel = '" & Replace(t_tel.Text, "'", "''") & "', dep_fax = '" & Replace(t_fax.Text, "'", "''") & "',remark = '" & Replace(t_remark.Text, "'", "''") & "',dep_date = '" & ObjGen.ChgDate(t_date.Text, 0) & "' where depid = " & t_depid.Text
        Return ObjAcc.ExecNonquery(sql)

    End Function
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If t_depid.Text <> "" Then
            Dim sql As String
            ' The delete result is not checked. The form is cleared and the grid reloaded either
            ' way.
            sql = "delete from tbl_dep where depid = " & t_depid.Text
            ObjAcc.ExecNonquery(sql)
            init()
            showdata()
        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The form closes first, then shadow_frm, then MainMenu is brought back.
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Only the text boxes are cleared here, and the grid stays as loaded.
        init()
    End Sub

    Private Sub dgvSpec_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpec.CellClick

        ' RowIndex is -1 for a header click, which is skipped so the form keeps its values.
        If e.RowIndex <> -1 Then
            t_name.Text = dgvSpec.Rows(e.RowIndex).Cells("dep_name").Value.ToString
            t_surname.Text = dgvSpec.Rows(e.RowIndex).Cells("dep_surname").Value.ToString
            t_amount.Text = dgvSpec.Rows(e.RowIndex).Cells("dep_amount").Value.ToString
            t_depid.Text = dgvSpec.Rows(e.RowIndex).Cells("depid").Value.ToString
            t_tel.Text = dgvSpec.Rows(e.RowIndex).Cells("dep_tel").Value.ToString
            t_fax.Text = dgvSpec.Rows(e.RowIndex).Cells("dep_fax").Value.ToString
            t_remark.Text = dgvSpec.Rows(e.RowIndex).Cells("remark").Value.ToString
            ' The date cell holds the text written by showdata, and CDate parses it back with the
            ' current culture so the picker can take it.
            t_date.Value = CDate(dgvSpec.Rows(e.RowIndex).Cells("dep_date").Value)
            t_depid.Text = dgvSpec.Rows(e.RowIndex).Cells("depid").Value.ToString
        End If

    End Sub

    Private Sub t_tel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_tel.KeyPress
        ' Enter is let through unchanged, while every other key is passed with its event args to
        ' ObjGen.chkNumericKeyPress. The same rule is used for the fax and amount boxes below.
        If Asc(e.KeyChar) = Keys.Return Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub t_fax_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_fax.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    ''' <summary>
    ''' Like the phone and fax boxes, the amount box lets Enter through and sends every other key to
    ''' the same check.
    ''' </summary>
    Private Sub t_amount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_amount.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub
End Class
