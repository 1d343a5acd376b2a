''' <summary>
''' Asks how many of an order line to move. The caller sets Max (the most that may be moved) and
''' reads selQTY after ShowDialog; Cancel leaves selQTY at 0, which callers treat as no move.
''' </summary>
Public Class Order_QTY
    Public Max As Integer
    Public selQTY As Integer

    Dim EngClass As New EngClass
    Private Sub Order_QTY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_QTY()
        End If
        selQTY = 0
        NumericUpDown1.Minimum = 1
        NumericUpDown1.Maximum = IIf(Max < 1, 1, Max)
        NumericUpDown1.Value = 1
        Label1.Text = "จำนวนที่ต้องการย้าย (1 - " & NumericUpDown1.Maximum & ")"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If NumericUpDown1.Value > NumericUpDown1.Minimum Then NumericUpDown1.Value -= 1
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If NumericUpDown1.Value < NumericUpDown1.Maximum Then NumericUpDown1.Value += 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        selQTY = CInt(NumericUpDown1.Value)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        selQTY = 0
        Me.Close()
    End Sub
End Class
