''' <summary>
''' Licence registration, shown by LogIn.LoginPG when check_serial fails. Register writes the typed
''' serial to the licence file that check_serial reads, then lets LogIn's own check decide: only
''' when check_serial accepts it does the log-in screen come back.
''' </summary>
Public Class frmcheckserial
    ' The path check_serial reads (LogIn.vb).
    Const Licence As String = "C:\WINDOWS\system32\keypos.txt"
    Dim EngClass As New EngClass

    Private Sub frmcheckserial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmcheckserial()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Try
            System.IO.File.WriteAllText(Licence, Trim(TextBox1.Text))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If LogIn.check_serial() Then
            Me.Close()
            LogIn.Show()
        Else
            MsgBox("Serial number ไม่ถูกต้อง")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Application.Exit()
    End Sub
End Class
