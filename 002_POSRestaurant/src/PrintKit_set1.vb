''' <summary>
''' Edits the kitchen screen refresh interval in seconds. Load puts the current time_inter into
''' TextBox1, and the save button stores the typed number. Both toolbar buttons close this form and
''' shadow_frm, then show MainMenu again. Typing is limited by General.chkNumericKeyPress, with
''' Enter let through.
''' </summary>
Public Class PrintKit_set1
    Dim EngClass As New EngClass
    Dim objacc As New Manage.ManageCon
    Dim objgen As New General

    Private Sub PrintKit_set1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_kit()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = CStr(time_inter)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Writes the kitchen screen refresh (seconds) to tblsetting row kit_refresh and reads the
    ''' settings back through ManageCon.define_setting, which sets time_inter (0 or less gives 8).
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Val reads only the leading digits, so empty text saves 0.
        Dim sec As Integer = CInt(Val(TextBox1.Text))
        If objacc.ExecNonquery("update tblsetting set s_value = @p0 where function_name = 'kit_refresh'", CStr(sec)) = True Then
            objacc.define_setting()
        End If
        ' The form closes even when the update fails; time_inter then keeps its old value because
        ' define_setting is not called.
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
