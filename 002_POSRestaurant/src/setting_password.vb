''' <summary>
''' Gates the admin settings behind a password: pressing Enter compares the box with
''' Setting_admin_password, and a match opens setting_admin and hides this form and MainMenu, while
''' a mismatch shows an error and clears the box for a retry.
''' </summary>
Public Class Setting_password
    Dim EngClass As New EngClass

    Private Sub Setting_password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If TextBox1.Text = Setting_admin_password Then
                setting_admin.Show()
                Me.Hide()
                MainMenu.Hide()
            Else
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Text = ""
                TextBox1.Focus()

            End If
        End If
    End Sub


    Private Sub Setting_password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Setting_password()
        End If
        ' Cleared on each load, so an earlier entry never carries over.
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub
End Class
