''' <summary>
''' Asks for a cooking time as hh:mm. Order_special reads MaskedTextBox1 after ShowDialog; Cancel
''' leaves the mask empty, whose text reads ":", which adds no time.
''' </summary>
Public Class frmsp_time

    Private Sub frmsp_time_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MaskedTextBox1.Text = ""
        Me.ActiveControl = MaskedTextBox1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not MaskedTextBox1.MaskCompleted OrElse CInt(MaskedTextBox1.Text.Substring(0, 2)) > 23 OrElse CInt(MaskedTextBox1.Text.Substring(3, 2)) > 59 Then
            MsgBox("กรุณาระบุเวลาให้ถูกต้อง (00:00 - 23:59)")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MaskedTextBox1.Text = ""
        Me.Close()
    End Sub

    Private Sub MaskedTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaskedTextBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub
End Class
