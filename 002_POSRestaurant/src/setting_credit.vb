Public Class setting_credit
    Dim EngClass As New EngClass
    Dim objgen As New General

    Private Sub setting_credit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_credit()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = MinimumCredit
    End Sub

    ''' <summary>
    ''' Closes without writing anything and returns to the main menu. ToolStripButton3 is the
    ''' second Cancel the form's caption routine names.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, ToolStripButton3.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Writes MinimumCredit to the config file and to ShareValue, which the credit-card payment
    ''' check reads.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, ToolStripButton4.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        UpdateAppSettings("MinimumCredit", CStr(Val(TextBox1.Text)))
        MinimumCredit = CStr(Val(TextBox1.Text))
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
