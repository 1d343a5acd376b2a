''' <summary>
''' Number pad shared by the order, bill and payment screens. Callers set type, show it, then read
''' TextBox1. "CreditNo" needs exactly 16 digits and, like "123" (counts), takes no decimal point;
''' "" and "money" allow one. Exit leaves "0", which callers treat as nothing entered.
''' </summary>
Public Class Calculator
    Public type As String = ""

    Dim EngClass As New EngClass
    Private Sub Calculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Calculator()
        End If
        TextBox1.Text = "0"
        ButtonDot.Enabled = (type <> "CreditNo" And type <> "123")
    End Sub

    Private Sub AddKey(ByVal key As String)
        If TextBox1.Text = "0" Then TextBox1.Text = ""
        If TextBox1.Text.Length < TextBox1.MaxLength Then TextBox1.Text &= key
    End Sub

    Private Sub Digit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZero.Click, ButtonOne.Click, ButtonTwo.Click, ButtonThree.Click, ButtonFour.Click, ButtonFive.Click, ButtonSix.Click, ButtonSeven.Click, ButtonEight.Click, ButtonNine.Click
        AddKey(CType(sender, Button).Text)
    End Sub

    Private Sub ButtonDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDot.Click
        If ButtonDot.Enabled And TextBox1.Text.IndexOf(".") < 0 Then TextBox1.Text &= "."
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        TextBox1.Text = "0"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = "0"
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If type = "CreditNo" And Len(TextBox1.Text) <> 16 Then
            MsgBox("กรุณาระบุหมายเลขบัตรเครดิต 16 หลัก")
            Exit Sub
        End If
        ' A trailing point ("12.") is dropped so callers can convert the text.
        TextBox1.Text = TextBox1.Text.TrimEnd(CChar("."))
        If TextBox1.Text = "" Then TextBox1.Text = "0"
        Me.Close()
    End Sub

    Private Sub Calculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.Handled = True
        If e.KeyChar >= "0"c And e.KeyChar <= "9"c Then
            AddKey(e.KeyChar)
        ElseIf e.KeyChar = "." Then
            ButtonDot.PerformClick()
        ElseIf e.KeyChar = Chr(Keys.Back) Then
            TextBox1.Text = IIf(TextBox1.Text.Length > 1, TextBox1.Text.Substring(0, TextBox1.Text.Length - 1), "0")
        ElseIf e.KeyChar = Chr(Keys.Enter) Then
            Button3.PerformClick()
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            Button2.PerformClick()
        End If
    End Sub
End Class
