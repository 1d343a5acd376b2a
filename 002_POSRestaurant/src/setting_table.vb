''' <summary>
''' Edits the table count: loading shows MaxTable in the box, and saving writes the box's text to
''' the table_num row of tblsetting and then sets MaxTable from it. Both buttons close this form and
''' shadow_frm and return to MainMenu.
''' </summary>
Public Class setting_table
    Dim EngClass As New EngClass
    Dim objacc As New Manage.ManageCon
    Dim objgen As New General

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub setting_table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_table()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)

        TextBox1.Text = CStr(MaxTable)
    End Sub

    
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim strupdate As String
        Dim intValue As Integer
        ' A blank box passes this check and is stored as an empty value; only non-blank text that
        ' is not an integer is rejected.
        If TextBox1.Text <> "" AndAlso Not Integer.TryParse(TextBox1.Text, intValue) Then
            MessageBox.Show("กรุณาระบุเป็นตัวเลข!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        strupdate = "update tblsetting set s_value = '" & Replace(TextBox1.Text, "'", "''") & "'  where function_name = 'table_num'"
        If objacc.ExecNonquery(strupdate) = True Then
            ' MaxTable changes only after a successful update; "0", "-3" or a blank box are stored
            ' as typed, but MaxTable becomes 60.
            If TextBox1.Text <> "" AndAlso CInt(TextBox1.Text) > 0 Then
                MaxTable = CInt(TextBox1.Text)
            Else
                MaxTable = 60
            End If
        End If
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        objgen.chkNumericKeyPress(e)

    End Sub
End Class
