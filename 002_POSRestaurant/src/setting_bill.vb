Public Class setting_bill
    Dim EngClass As New EngClass
    Dim objacc As New Manage.ManageCon

    Private Sub setting_bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_bill()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = foot_bill
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        Printer_menu.Show()
    End Sub

    ''' <summary>
    ''' Writes the bill footer to tblsetting row foot_bill and reads the settings back through
    ''' ManageCon.define_setting, which sets foot_bill (empty text gives the default thank-you line).
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If objacc.ExecNonquery("update tblsetting set s_value = @p0 where function_name = 'foot_bill'", TextBox1.Text) = True Then
            objacc.define_setting()
        End If
        Me.Close()
        shadow_frm.Close()
        Printer_menu.Show()
    End Sub
End Class
