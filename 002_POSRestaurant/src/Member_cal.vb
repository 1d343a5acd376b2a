' An on-screen keypad form: each character button appends its own caption to TextBox1, so the
' typed text is built only from button labels and any hardware keystrokes. The Load handler may
' swap the captions to English through EngClass, centers the form and empties the box. Button43,
' Button44 and the Return key close the form, and Button45 clears the box. Nothing in this form
' hands the text on, so the code that shows the form has to read TextBox1 itself.
Option Explicit On
Public Class Member_cal
    ''' <summary>
    ''' Created with the form but used only by the Load handler, and only when the shared language
    ''' setting is "English".
    ''' </summary>
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Closes without clearing, so whatever is in TextBox1 is still there for the caller to read.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Me.Close()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' The order matters: captions are switched before the form is shown, so the appended
    ''' characters match what the user sees. Clearing last means the box starts empty whatever text
    ''' the designer gave it.
    ''' </summary>
    Private Sub Member_cal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the exact value "English" triggers the switch. Any other value, including an empty
        ' setting, keeps the designer captions.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Member_cal()
        End If
        ' The FormFader instance is local and used only to center this form. It is not kept once
        ' Load returns.
        Dim p As New FormFader
        p.SetscreenCenter(Me)
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The appended value is the button's caption at click time, not a fixed character. For
        ' example, if Button2 reads "7" and the box holds "12", the box becomes "127". If EngClass
        ' has changed the caption, the new caption is what gets typed.
        TextBox1.Text = TextBox1.Text & Button2.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = TextBox1.Text & Button1.Text
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = TextBox1.Text & Button3.Text
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TextBox1.Text = TextBox1.Text & Button6.Text
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox1.Text = TextBox1.Text & Button5.Text
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = TextBox1.Text & Button4.Text
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        TextBox1.Text = TextBox1.Text & Button12.Text
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        TextBox1.Text = TextBox1.Text & Button11.Text
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        TextBox1.Text = TextBox1.Text & Button10.Text
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        TextBox1.Text = TextBox1.Text & Button9.Text
    End Sub

    ''' <summary>
    ''' No handler checks length or content before appending, so the box grows without limit unless
    ''' TextBox1 itself caps it.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        TextBox1.Text = TextBox1.Text & Button20.Text
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        TextBox1.Text = TextBox1.Text & Button19.Text
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        TextBox1.Text = TextBox1.Text & Button18.Text
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        TextBox1.Text = TextBox1.Text & Button17.Text
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        TextBox1.Text = TextBox1.Text & Button16.Text
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        TextBox1.Text = TextBox1.Text & Button15.Text
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        TextBox1.Text = TextBox1.Text & Button14.Text
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        TextBox1.Text = TextBox1.Text & Button13.Text
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        TextBox1.Text = TextBox1.Text & Button8.Text
    End Sub

    ''' <summary>
    ''' Each append rebuilds the whole string and adds at the end, ignoring caret position or any
    ''' selected text in the box.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        TextBox1.Text = TextBox1.Text & Button28.Text
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        TextBox1.Text = TextBox1.Text & Button27.Text
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        TextBox1.Text = TextBox1.Text & Button26.Text
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        TextBox1.Text = TextBox1.Text & Button25.Text
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        TextBox1.Text = TextBox1.Text & Button24.Text
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        TextBox1.Text = TextBox1.Text & Button23.Text
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        TextBox1.Text = TextBox1.Text & Button22.Text
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        TextBox1.Text = TextBox1.Text & Button21.Text
    End Sub

    ''' <summary>
    ''' These handlers differ only in which button they read. A new key needs its own handler of the
    ''' same form, or its clicks type nothing.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        TextBox1.Text = TextBox1.Text & Button35.Text
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        TextBox1.Text = TextBox1.Text & Button34.Text
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        TextBox1.Text = TextBox1.Text & Button33.Text
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        TextBox1.Text = TextBox1.Text & Button32.Text
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        TextBox1.Text = TextBox1.Text & Button31.Text
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        TextBox1.Text = TextBox1.Text & Button30.Text
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        TextBox1.Text = TextBox1.Text & Button29.Text
    End Sub

    ''' <summary>
    ''' Button7 and Button36 sit out of sequence in the file but behave exactly like the other
    ''' character buttons.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        TextBox1.Text = TextBox1.Text & Button7.Text
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        TextBox1.Text = TextBox1.Text & Button36.Text
    End Sub

    ''' <summary>
    ''' Same effect as Button44. Both close buttons and the Return key leave the text as typed.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the whole entry at once. There is no single-character delete, so a mistyped character
    ''' means re-entering everything.
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        TextBox1.Text = ""
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(Keys.Enter) is the carriage return that the Return key produces, so a physical Return closes
        ' the form just like Enter. Other keys are not filtered and go straight into the box, so a
        ' hardware keyboard can enter characters the pad lacks.
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Closing from here leaves the typed text in place, the same as the close buttons.
            Me.Close()
        End If
    End Sub
End Class
