Public Class cashdrawer
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Dim objacc As New Manage.ManageCon
    Dim objgen As New General

    Private Sub cashdrawer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_cashdrawer()
            flag_eng = True
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = CStr(comport_data)
        ComboBox1.SelectedIndex = IIf(open_cashdrawer = "Y", 0, 1)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        Printer_menu.Show()
    End Sub

    ''' <summary>
    ''' Writes tblsetting row port and reads the settings back through ManageCon.define_setting:
    ''' s_value is the drawer pin, s_value2 is Y to open the drawer on payment. Items alternate
    ''' open/not open, so an even index means Y whatever language list was appended.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim pin As Integer = CInt(Val(TextBox1.Text))
        Dim opendrawer As String = IIf(ComboBox1.SelectedIndex Mod 2 = 0, "Y", "N")
        If objacc.ExecNonquery("update tblsetting set s_value = @p0, s_value2 = @p1 where function_name = 'port'", CStr(pin), opendrawer) = True Then
            objacc.define_setting()
        End If
        Me.Close()
        shadow_frm.Close()
        Printer_menu.Show()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        objgen.chkNumericKeyPress(e)
    End Sub
End Class
