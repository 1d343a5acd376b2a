''' <summary>
''' Settings screen for the days a deposit is kept: Load shows the stored Time_deposits, save stores
''' the typed number, and both buttons close the form and its shadow and return to MainMenu.
''' </summary>
Public Class setting_expiredate
    Dim EngClass As New EngClass
    Dim objgen As New General

    Private Sub setting_expiredate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_expiredate()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = Time_deposits
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Writes Time_deposits (days a deposited bottle is kept) to the config file and to
    ''' ShareValue, which the deposit screen reads for the expiry date.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Only an empty box is refused; a box of spaces passes and Val reads it as 0.
        If TextBox1.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Val reads the leading number and CInt rounds it to whole days, so "12.7" becomes "13"
        ' and "12.5" becomes "12" because CInt rounds halves to even. Text with no leading number
        ' becomes "0".
        UpdateAppSettings("Time_deposits", CStr(CInt(Val(TextBox1.Text))))
        Time_deposits = CStr(CInt(Val(TextBox1.Text)))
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
