''' <summary>
''' Asks for the name of the person who owes the debt. The payment screens read TextBox1 after
''' ShowDialog; Cancel and Exit leave it empty, which they treat as no debt.
''' </summary>
Public Class dept_name

    Dim EngClass As New EngClass
    Private Sub dept_name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_dept_name()
        End If
        TextBox1.Text = ""
        Me.ActiveControl = TextBox1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = Trim(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, TbClose.Click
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
