''' <summary>
''' Free text for a special item. Order_special reads TextBox1 after ShowDialog; Cancel leaves it
''' empty, which adds no text.
''' </summary>
Public Class frm_add_msg

    Private Sub frm_add_msg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        Me.ActiveControl = TextBox1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ";" separates the entries Order_special joins, so it cannot be part of one.
        TextBox1.Text = Trim(TextBox1.Text.Replace(";", " "))
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub
End Class
