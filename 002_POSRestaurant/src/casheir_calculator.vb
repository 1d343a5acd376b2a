' Runs a four-function calculator form for the point of sale, with memory, percent, square root,
' reciprocal and cash-denomination buttons. Mouse handlers and the form's KeyUp handler both route
' into the same private routines, so both input paths change the same state. Digits build up in
' TextBox1, and each operator key calls GetAnswer, which applies the previously pending operator
' to TmpValue and the display through one of four arithmetic helpers. Value, TmpValue, Operator_
' and the Boolean flags together form the state between key presses. FrmCalc_Load must run first:
' it sets Cinfo, which formats every result, and calls ClearAll. The public type field, set before
' the form is shown, decides what the confirm button checks before the form closes.
Imports System.Threading
Imports System.Globalization

Public Class casheir_calculator
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Working operand. The helpers set it, GetAnswer resets it to 0 unless CE was pressed, and
    ''' EqualData sets it to the shown result. When both Value and TmpValue are 0, no total is
    ''' pending.
    ''' </summary>
    Dim Value As Double = 0
    ''' <summary>
    ''' Accumulates M+ and MS entries. LabelMemoryDisplay showing "M" is the flag that this holds
    ''' something, and recall and clear check that flag.
    ''' </summary>
    Dim MemoryValue As Double = 0
    Dim IsClickedDot As Boolean = False
    Dim IsInMinus As Boolean = False
    ''' <summary>
    ''' Operator waiting to be applied to the next operand. It is "" only after ClearAll or percent.
    ''' </summary>
    Dim Operator_ As String
    Dim IsOperatorClick As Boolean = False
    Dim IsClear As Boolean = False
    ''' <summary>
    ''' Characters typed into the current operand. Each operator key and ClearAll reset it to 0, and
    ''' ButtonData stops appending once it passes 30.
    ''' </summary>
    Dim TextLenght As Long = 0
    ''' <summary>
    ''' True after =, percent or ClearAll. Backspace is ignored while it is set, and the memory keys
    ''' use it to tell a result from a mid-calculation total.
    ''' </summary>
    Dim EqualClicked As Boolean = False
    ''' <summary>
    ''' Set by CE and cleared by each operator key. While it is set, GetAnswer keeps Value instead
    ''' of zeroing it.
    ''' </summary>
    Dim IsCEClicked As Boolean = False
    Dim Cinfo As CultureInfo
    ''' <summary>
    ''' Number shown before the last reciprocal, so a second 1/x press can restore it.
    ''' </summary>
    Dim XDataValue As Double = 0
    ''' <summary>
    ''' Running total carried between operator presses. The helpers always reparse it from the
    ''' formatted display, so it equals the digits the user sees.
    ''' </summary>
    Dim TmpValue As Double = 0
    ''' <summary>
    ''' Operator key just pressed, or "" for = and percent. GetAnswer uses it only when no operator
    ''' is pending yet.
    ''' </summary>
    Dim OperatorNotify As String = ""
    ''' <summary>
    ''' Cleared by GetAnswer whenever an operator is pending, and set again by =, percent and
    ''' ClearAll.
    ''' </summary>
    Dim FirstClick As Boolean = True
    ''' <summary>
    ''' Set by the caller before showing the form. "CreditNo" and "CreditCash" change Load and the
    ''' confirm button; any other value makes confirm run = and close.
    ''' </summary>
    Public type As String = ""
    ''' <summary>
    ''' Tested only by CheckValue. VB compares a Nothing string as equal to "", so while it is empty
    ''' the denomination buttons add to the display.
    ''' </summary>
    Dim [Operator] As String

#Region "Modules"

    ''' <summary>
    ''' Full reset to the start state. EqualClicked is set True here, so backspace stays idle until
    ''' a digit is typed.
    ''' </summary>
    Private Sub ClearAll()
        Value = 0
        IsClickedDot = False
        IsInMinus = False
        Operator_ = ""
        IsOperatorClick = False
        IsClear = False
        TextLenght = 0
        EqualClicked = True
        IsCEClicked = False
        XDataValue = 0
        TmpValue = 0
        OperatorNotify = ""
        FirstClick = True
        TextBox1.Text = "0"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' CE blanks only the current entry to "0" and leaves TmpValue and Operator_ alone, so the
    ''' pending calculation survives.
    ''' </summary>
    Private Sub ClearLast()
        TextBox1.Text = "0"
        TextBox1.Refresh()
        IsCEClicked = True
    End Sub

    ''' <summary>
    ''' Applies addition. The first branch captures a first operand when nothing is pending: a
    ''' display equal to XDataValue is taken as is, otherwise FirstClick chooses between taking the
    ''' display and combining it with Value, which is 0 on entry. The second branch combines
    ''' TmpValue with the display, so a display of 0 with nothing pending changes nothing.
    ''' </summary>
    Private Sub GetAnswer_Addition()
        If Value = 0 And TmpValue = 0 And TextBox1.Text <> "0" Then
            If TextBox1.Text = XDataValue.ToString("G", Cinfo) Then
                Value = XDataValue
                TmpValue = XDataValue
            Else
                If FirstClick = True Then
                    Value = Convert.ToDouble(TextBox1.Text)
                    FirstClick = False
                Else
                    Value = Value + Convert.ToDouble(TextBox1.Text)
                End If
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        Else
            ' Combines when the display differs from Value, which EqualData sets to the result,
            ' or when a total is pending and Value is 0. Example: 5 + 3 = 8, with TmpValue 5
            ' plus display 3.
            If Value <> Convert.ToDouble(TextBox1.Text) Or (Value = 0 And TmpValue <> 0) Then
                Value = TmpValue
                Value = Value + Convert.ToDouble(TextBox1.Text)
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two branches as GetAnswer_Addition with subtraction. Example: TmpValue 10 and display 4
    ''' give Value 6, which is shown and becomes the new TmpValue.
    ''' </summary>
    Private Sub GetAnswer_Deducte()
        If Value = 0 And TmpValue = 0 And TextBox1.Text <> "0" Then
            If TextBox1.Text = XDataValue.ToString("G", Cinfo) Then
                Value = XDataValue
                TmpValue = XDataValue
            Else
                If FirstClick = True Then
                    Value = Convert.ToDouble(TextBox1.Text)
                    FirstClick = False
                Else
                    Value = Value - Convert.ToDouble(TextBox1.Text)
                End If
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        Else
            If Value <> Convert.ToDouble(TextBox1.Text) Or (Value = 0 And TmpValue <> 0) Then
                Value = TmpValue
                Value = Value - Convert.ToDouble(TextBox1.Text)
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two branches as GetAnswer_Addition with multiplication. Example: TmpValue 8 and display
    ''' 2 give 16.
    ''' </summary>
    Private Sub GetAnswer_MultyPly()
        If Value = 0 And TmpValue = 0 And TextBox1.Text <> "0" Then
            If TextBox1.Text = XDataValue.ToString("G", Cinfo) Then
                Value = XDataValue
                TmpValue = XDataValue
            Else
                If FirstClick = True Then
                    Value = Convert.ToDouble(TextBox1.Text)
                    FirstClick = False
                Else
                    Value = Value * Convert.ToDouble(TextBox1.Text)
                End If
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        Else
            If Value <> Convert.ToDouble(TextBox1.Text) Or (Value = 0 And TmpValue <> 0) Then
                Value = TmpValue
                Value = Value * Convert.ToDouble(TextBox1.Text)
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two branches as GetAnswer_Addition with division. Double division by zero raises no
    ''' exception here; the infinity or NaN result goes to the display.
    ''' </summary>
    Private Sub GetAnswer_Devide()
        If Value = 0 And TmpValue = 0 And TextBox1.Text <> "0" Then
            If TextBox1.Text = XDataValue.ToString("G", Cinfo) Then
                Value = XDataValue
                TmpValue = XDataValue
            Else
                If FirstClick = True Then
                    Value = Convert.ToDouble(TextBox1.Text)
                    FirstClick = False
                Else
                    Value = Value / Convert.ToDouble(TextBox1.Text)
                End If
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        Else
            ' The division is left to right, so TmpValue 9 and display 3 give 3. TmpValue is then
            ' read back from the formatted text.
            If Value <> Convert.ToDouble(TextBox1.Text) Or (Value = 0 And TmpValue <> 0) Then
                Value = TmpValue
                Value = Value / Convert.ToDouble(TextBox1.Text)
                TextBox1.Text = Value.ToString("G", Cinfo)
                TmpValue = Convert.ToDouble(TextBox1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Operator_ is the operator pressed earlier, and OperatorNotify is the one just pressed. With
    ''' nothing pending, the new operator's helper stores the display as the first operand.
    ''' Otherwise the pending operator is applied, so 5 + 3 X 2 = gives 8 when X is pressed and 16
    ''' at =, strictly left to right. IsOperatorClick means no digit has been typed since the last
    ''' operator, so pressing + twice does not add twice.
    ''' </summary>
    Private Sub GetAnswer()
        If Operator_ <> "" Then
            FirstClick = False
        End If
        If Operator_ = "" Then
            Select Case OperatorNotify
                Case "+"
                    GetAnswer_Addition()
                Case "-"
                    GetAnswer_Deducte()
                Case "X"
                    GetAnswer_MultyPly()
                Case "/"
                    GetAnswer_Devide()
            End Select
            ' Value is zeroed after each step so the next helper call sees Value 0 and combines
            ' through TmpValue. CE skips this step.
            If IsCEClicked = False Then
                Value = 0
            End If
        Else
            Select Case Operator_
                Case "+"
                    If IsOperatorClick = True Then Exit Select
                    GetAnswer_Addition()
                Case "-"
                    If IsOperatorClick = True Then Exit Select
                    GetAnswer_Deducte()
                Case "X"
                    If IsOperatorClick = True Then Exit Select
                    GetAnswer_MultyPly()
                Case "/"
                    If IsOperatorClick = True Then Exit Select
                    GetAnswer_Devide()
            End Select
            If IsCEClicked = False Then
                Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one key to the display. Three cases apply. Normal typing appends. The first digit
    ''' after an operator or = replaces the shown total and sets IsClear. Later digits of that
    ''' operand append.
    ''' </summary>
    Private Sub ButtonData(ByVal Passvalue As String)
        ' A lone "0" is dropped before appending, so typing 0 then 7 shows "7", not "07".
        If TextBox1.Text.Length = 1 And TextBox1.Text = "0" Then
            TextBox1.ResetText()
            TextBox1.Refresh()
        End If
        ' The length is counted before the cap test, so the 31st and later characters are counted
        ' but not shown.
        TextLenght += Passvalue.ToString.Length
        If IsOperatorClick = False And IsClear = False Then
            If TextLenght <= 30 Then
                TextBox1.Text += Passvalue
                TextBox1.Refresh()
                IsOperatorClick = False
                EqualClicked = False
            End If
        Else
            If IsOperatorClick = True And IsClear = False Then
                If TextLenght <= 30 Then
                    IsOperatorClick = False
                    EqualClicked = False
                    ' IsClear marks the new operand as started, so the following digits go to the
                    ' append-only branch instead of replacing the display again.
                    IsClear = True
                    IsClickedDot = False
                    TextBox1.ResetText()
                    TextBox1.Refresh()
                    TextBox1.Text += Passvalue
                    TextBox1.Refresh()
                End If
            Else
                If TextLenght <= 30 Then
                    IsOperatorClick = False
                    EqualClicked = False
                    IsClear = True
                    TextBox1.Text += Passvalue
                    TextBox1.Refresh()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every operator key follows the same order: record the key in OperatorNotify, compute via
    ''' GetAnswer, and only then replace Operator_. GetAnswer must still see the previous operator
    ''' for chaining to work.
    ''' </summary>
    Private Sub AdditionData()
        OperatorNotify = "+"
        IsCEClicked = False
        GetAnswer()
        EqualClicked = False
        ' IsOperatorClick makes the next digit replace the shown total. TextLenght restarts at 0
        ' for the new operand.
        Operator_ = "+"
        IsOperatorClick = True
        IsClear = False
        TextLenght = 0
    End Sub

    ''' <summary>
    ''' Same sequence as AdditionData for "-". The pending operator is applied first, and "-"
    ''' becomes pending.
    ''' </summary>
    Private Sub DeducteData()
        OperatorNotify = "-"
        IsCEClicked = False
        GetAnswer()
        EqualClicked = False
        Operator_ = "-"
        IsOperatorClick = True
        IsClear = False
        TextLenght = 0
    End Sub

    ''' <summary>
    ''' Same sequence as AdditionData for "X", the tag the helpers and GetAnswer match on.
    ''' </summary>
    Private Sub MultyPlyData()
        OperatorNotify = "X"
        IsCEClicked = False
        GetAnswer()
        EqualClicked = False
        Operator_ = "X"
        IsOperatorClick = True
        IsClear = False
        TextLenght = 0
    End Sub

    ''' <summary>
    ''' Same sequence as AdditionData for "/".
    ''' </summary>
    Private Sub DevideData()
        OperatorNotify = "/"
        IsCEClicked = False
        GetAnswer()
        EqualClicked = False
        Operator_ = "/"
        IsOperatorClick = True
        IsClear = False
        TextLenght = 0
    End Sub

    ''' <summary>
    ''' Toggles a leading "-" on the display text itself. A lone "0" is left unsigned. Clearing
    ''' IsOperatorClick makes the next digits append to the signed number instead of replacing it.
    ''' </summary>
    Private Sub PluseMinuseData()
        If TextBox1.Text.Length = 1 And TextBox1.Text = "0" Then
            Exit Sub
        End If
        IsOperatorClick = False
        EqualClicked = False
        If Not TextBox1.Text.StartsWith("-") Then
            TextBox1.Text = TextBox1.Text.Insert(0, "-")
            IsInMinus = True
        Else
            ' Removes the leading "-".
            TextBox1.Text = TextBox1.Text.Remove(0, 1)
            IsInMinus = False
        End If
    End Sub

    Private Sub DotData()
        ' IsClickedDot is cleared in ClearAll and when the first digit of a new operand is keyed,
        ' so one dot is accepted per operand. The dot is not counted in TextLenght and does not
        ' drop a leading "0", so "0" becomes "0.".
        If IsClickedDot = True Then Exit Sub
        IsOperatorClick = False
        EqualClicked = False
        TextBox1.Text += "."
        TextBox1.Refresh()
        IsClickedDot = True
    End Sub

    ''' <summary>
    ''' M+ adds the display to memory. The guards skip a display of "0" and the state just after an
    ''' operator key, when the display holds an intermediate total. Example: after 5 + 3 = the
    ''' display 8 is added; pressing M+ while 3 is being entered adds nothing, because Value is 0
    ''' and TmpValue is 5.
    ''' </summary>
    Private Sub MemoryData()
        If TextBox1.Text.Length = 1 And TextBox1.Text = "0" Then
            TextBox1.Refresh()
            Exit Sub
        End If
        If IsOperatorClick = True And EqualClicked = False Then Exit Sub
        If Value = 0 And TmpValue = 0 Then
            ' MemoryValue is a Double, so the display string is converted implicitly before the
            ' addition.
            MemoryValue += TextBox1.Text
        Else
            If Value <> 0 And Convert.ToDouble(TextBox1.Text) <> 0 Then
                MemoryValue += TextBox1.Text
            End If
        End If
        LabelMemoryDisplay.Text = "M"
    End Sub

    ''' <summary>
    ''' MS replaces memory with the display under the same guards as M+.
    ''' </summary>
    Private Sub MemoryLastData()
        If TextBox1.Text.Length = 1 And TextBox1.Text = "0" Then
            TextBox1.Refresh()
            Exit Sub
        End If
        If IsOperatorClick = True And EqualClicked = False Then Exit Sub
        MemoryValue = TextBox1.Text
        LabelMemoryDisplay.Text = "M"
    End Sub

    ''' <summary>
    ''' MR loads memory into both Value and TmpValue, so the recalled number takes part in the next
    ''' operation as an operand already in play. It is formatted with the thread's current culture,
    ''' not Cinfo.
    ''' </summary>
    Private Sub MemoryReplayData()
        If LabelMemoryDisplay.Text <> "M" Then Exit Sub
        Value = MemoryValue
        TmpValue = MemoryValue
        TextBox1.Text = MemoryValue.ToString
    End Sub

    ''' <summary>
    ''' MC zeroes memory and blanks the label that the other memory keys test.
    ''' </summary>
    Private Sub MemoryClearData()
        If LabelMemoryDisplay.Text <> "M" Then Exit Sub
        MemoryValue = 0
        LabelMemoryDisplay.ResetText()
        LabelMemoryDisplay.Refresh()
    End Sub

    ''' <summary>
    ''' Backspace removes the last character. A one-character display falls back to "0" so the
    ''' display is never empty.
    ''' </summary>
    Private Sub GetBack()
        If EqualClicked = True Then Exit Sub
        If TextBox1.Text.Length = 1 Then
            TextBox1.Text = "0"
            TextBox1.Refresh()
        Else
            TextBox1.Text = TextBox1.Text.Remove(TextBox1.Text.Length - 1, 1)
            TextBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The = key. With OperatorNotify "" the call only applies the pending Operator_, which stays
    ''' set. The flags then make the next digit start a fresh operand. Operator_ is kept, so a new
    ''' number followed by an operator still combines with this result through TmpValue.
    ''' </summary>
    Private Sub EqualData()
        OperatorNotify = ""
        GetAnswer()
        FirstClick = True
        EqualClicked = True
        IsOperatorClick = True
        IsClear = False
        Value = TextBox1.Text  'ค่าที่เป็นพื้นฐานที่จำค่าไว้โดยปุ่ม + - / X
    End Sub

    ''' <summary>
    ''' Reciprocal key. Example: display 4 gives XDataValue 4, Value and TmpValue 0.25, and display
    ''' 0.25. Pressing it again before = finds Value equal to the display and shows 4 again,
    ''' restoring TmpValue to 4.
    ''' </summary>
    Private Sub DevideByXData()
        If Value = Convert.ToDouble(TextBox1.Text) And EqualClicked = False Then
            TextBox1.Text = XDataValue.ToString("G", Cinfo)
            TmpValue = XDataValue
        Else
            XDataValue = Convert.ToDouble(TextBox1.Text)
            Value = (1 / (Convert.ToDouble(TextBox1.Text)))
            TmpValue = Value
            TextBox1.Text = Value.ToString("G", Cinfo)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the display with its square root and leaves TmpValue alone, so the root acts as the
    ''' typed operand for the next operator or =. Math.Sqrt returns NaN for a negative input.
    ''' </summary>
    Private Sub SquartData()
        Value = Math.Sqrt(Convert.ToDouble(TextBox1.Text))
        TextBox1.Text = Value.ToString("G", Cinfo)
        Value = 0
    End Sub

    ''' <summary>
    ''' With no pending total, the display is divided by 100, e.g. 50 becomes 0.5. Otherwise the
    ''' pending operation is finished first and its result is divided. Example: 200 + 50 then %
    ''' gives 250, then 2.5.
    ''' </summary>
    Private Sub Percantage()
        If TmpValue = 0 Then
            Value = Convert.ToDouble(TextBox1.Text) / 100
            TmpValue = Value
            TextBox1.Text = Value.ToString("G", Cinfo)
        Else
            ' Mirrors EqualData. The empty OperatorNotify makes GetAnswer apply only the pending
            ' Operator_.
            OperatorNotify = ""
            GetAnswer()
            Operator_ = ""
            Value = TmpValue / 100
            TmpValue = Value
            TextBox1.Text = Value.ToString("G", Cinfo)
            FirstClick = True
            EqualClicked = True
            IsOperatorClick = True
            IsClear = False
            FirstClick = True
            ' Value and TmpValue are zeroed and Operator_ is cleared, so the next operator key
            ' takes the shown percentage as a new first operand.
            Value = 0
            TmpValue = 0
            TextLenght = 0
        End If
        EqualClicked = True
    End Sub

#End Region

#Region "ButtonClick"

    ''' <summary>
    ''' Each click handler wraps its routine in the same Try block. A conversion or arithmetic
    ''' exception is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub ButtonDevideByX_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonDevideByX.MouseClick
        Try
            DevideByXData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonEqual_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonEqual.MouseClick
        Try
            EqualData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonSqurt_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSqurt.MouseClick
        Try
            SquartData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonPercantage_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPercantage.MouseClick
        Try
            Percantage()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The box gets focus back after clearing so typed keys keep reaching the form.
    ''' </summary>
    Private Sub ButtonClear_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClear.MouseClick
        Try
            ClearAll()
            TextBox1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' CE does not refocus the box, unlike the C button.
    ''' </summary>
    Private Sub ButtonClearLast_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClearLast.MouseClick
        Try
            ClearLast()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonBack_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBack.MouseClick
        Try
            GetBack()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonMemoryClear_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMemoryClear.MouseClick
        Try
            MemoryClearData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonMemoryReplay_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMemoryReplay.MouseClick
        Try
            MemoryReplayData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonMemoryLast_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMemoryLast.MouseClick
        Try
            MemoryLastData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonMemory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMemory.MouseClick
        Try
            MemoryData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonDot_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonDot.MouseClick
        Try
            DotData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonPluseMinuse_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPluseMinuse.MouseClick
        Try
            PluseMinuseData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Digit buttons pass a one-character string, which ButtonData appends and counts toward the
    ''' 30-character limit.
    ''' </summary>
    Private Sub ButtonZero_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonZero.MouseClick
        Try
            ButtonData("0")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonOne_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonOne.MouseClick
        Try
            ButtonData("1")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonTwo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonTwo.MouseClick
        Try
            ButtonData("2")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonThree_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonThree.MouseClick
        Try
            ButtonData("3")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonFour_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonFour.MouseClick
        Try
            ButtonData("4")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonFive_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonFive.MouseClick
        Try
            ButtonData("5")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonSix_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSix.MouseClick
        Try
            ButtonData("6")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonSeven_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSeven.MouseClick
        Try
            ButtonData("7")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonEight_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonEight.MouseClick
        Try
            ButtonData("8")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonNine_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonNine.MouseClick
        Try
            ButtonData("9")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Keypress"

    ''' <summary>
    ''' When ShareValue.POS_language is "English", EngClass.CheckLang_casheir_calculator is called
    ''' first. For credit card number entry the dot is disabled so only digits can be typed. Cinfo
    ''' is set to en-US before ClearAll, because every helper formats results with it.
    ''' </summary>
    Private Sub FrmCalc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_casheir_calculator()
        End If
        TextBox1.Text = "0"

        If type = "CreditNo" Then
            ButtonDot.Enabled = False
        Else
            ButtonDot.Enabled = True
        End If


        Try
            Cinfo = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = Cinfo
            ClearAll()
            LabelMemoryDisplay.ResetText()
            LabelMemoryDisplay.Refresh()
            TextBox1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The keyboard map is checked top to bottom, and each match exits. A key code listed twice
    ''' acts only on its first line, and digit keys are tested before the Control check, so Ctrl
    ''' plus a digit still types the digit.
    ''' </summary>
    Private Sub FrmCalc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            If e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.D0 Then ButtonData("0") : Exit Sub
            If e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.D1 Then ButtonData("1") : Exit Sub
            If e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.D2 Then ButtonData("2") : Exit Sub
            If e.KeyCode = Keys.NumPad3 Or e.KeyCode = Keys.D3 Then ButtonData("3") : Exit Sub
            If e.KeyCode = Keys.NumPad4 Or e.KeyCode = Keys.D4 Then ButtonData("4") : Exit Sub
            If e.KeyCode = Keys.NumPad5 Or e.KeyCode = Keys.D5 Then ButtonData("5") : Exit Sub
            If e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.D6 Then ButtonData("6") : Exit Sub
            If e.KeyCode = Keys.NumPad7 Or e.KeyCode = Keys.D7 Then ButtonData("7") : Exit Sub
            If e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.D8 Then ButtonData("8") : Exit Sub
            If e.KeyCode = Keys.NumPad9 Or e.KeyCode = Keys.D9 Then ButtonData("9") : Exit Sub
            ' F9 toggles the sign, and Escape, Delete and Backspace map to C, CE and backspace.
            If e.KeyCode = Keys.F9 Then PluseMinuseData() : Exit Sub
            If e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Decimal Then DotData() : Exit Sub
            If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Oemplus Then AdditionData() : Exit Sub
            If e.KeyCode = Keys.Subtract Or e.KeyCode = Keys.OemMinus Then DeducteData() : Exit Sub
            If e.KeyCode = Keys.Multiply Or e.KeyCode = Keys.D8 Then MultyPlyData() : Exit Sub
            If e.KeyCode = Keys.Divide Or e.KeyCode = Keys.OemQuestion Then DevideData() : Exit Sub
            If e.KeyCode = Keys.Back Then GetBack() : Exit Sub
            If e.KeyCode = Keys.Delete Then ClearLast() : Exit Sub
            If e.KeyCode = Keys.Escape Then ClearAll() : Exit Sub
            ' With Control held, P, M, R and L run M+, MS, MR and MC. Without Control, R is the
            ' reciprocal key instead.
            If e.Control = True Then
                If e.KeyCode = Keys.P Then MemoryData() : Exit Sub
                If e.KeyCode = Keys.M Then MemoryLastData() : Exit Sub
                If e.KeyCode = Keys.R Then MemoryReplayData() : Exit Sub
                If e.KeyCode = Keys.L Then MemoryClearData() : Exit Sub
            Else
                If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then EqualData() : Exit Sub
                If e.KeyCode = Keys.R Then DevideByXData() : Exit Sub
                If e.KeyCode = Keys.D5 Then Percantage() : Exit Sub
                If e.KeyCode = Keys.D2 Then SquartData() : Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

#Region "Method"

    ''' <summary>
    ''' Public, so code outside this form can call it too. It writes TextBox1 directly and updates
    ''' none of the calculator's flags or totals. The sum is computed in Decimal, e.g. display "100"
    ''' plus 500 gives "600", and a display of "0" simply becomes the amount.
    ''' </summary>
    Public Sub CheckValue(ByVal value As String)
        If [Operator] = "" Then
            If TextBox1.Text = "" Then
                TextBox1.Text = value
            Else
                TextBox1.Text = CStr(CDec(TextBox1.Text) + CDec(value))
            End If
        Else
            TextBox1.Text = value
        End If
    End Sub

    Private Sub ButtonDevide_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonDevide.MouseClick
        Try
            DevideData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonMultyPly_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMultyPly.MouseClick
        Try
            MultyPlyData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonDeducte_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonDeducte.MouseClick
        Try
            DeducteData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonAddition_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonAddition.MouseClick
        Try
            AdditionData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Closes the form after resetting the display to "0".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = "0"
        TextBox1.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirm button. What it checks depends on type. A card number must be exactly 16 characters
    ''' long. A credit amount must not fall below ShareValue.MinimumCredit; an empty display counts
    ''' as 0. Otherwise any pending calculation is finished with EqualData so the display holds the
    ''' result. The form closes even if that step raised an error, after the message box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If type = "CreditNo" Then
            If Len(TextBox1.Text) = 16 Then
                TextBox1.Focus()
                Me.Close()
            Else
                MsgBox("กรุณาระบุหมายเลขบัตรเครดิต 16 หลัก")
            End If
        ElseIf type = "CreditCash" Then
            If TextBox1.Text = "" Then TextBox1.Text = "0"
            If CDec(TextBox1.Text) < ShareValue.MinimumCredit Then
                MsgBox("บัตรเครดิตชำระขั้นต่ำ " & ShareValue.MinimumCredit)
                Exit Sub
            Else
                TextBox1.Focus()
                Me.Close()
            End If
        Else
            Try
                EqualData()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            TextBox1.Focus()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The denomination buttons pass integers, which VB converts to the String parameter of
    ''' CheckValue.
    ''' </summary>
    Private Sub button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button50.Click
        CheckValue(50)
    End Sub

    Private Sub button100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button100.Click
        CheckValue(100)
    End Sub

    Private Sub Button500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button500.Click
        CheckValue(500)
    End Sub

    Private Sub Button1000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1000.Click
        CheckValue(1000)
    End Sub
End Class
