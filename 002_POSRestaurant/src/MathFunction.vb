''' <summary>
''' Provides a single-operator calculator and inch/millimetre conversions through shared public
''' fields. A caller sets expression, calls Calculate, MetricConversion or InchConversion, then
''' reads calculatedSum. Calculate also sets calculateMath to report whether the result is valid.
''' </summary>
Module MathFunction
    Public expression As String
    Public parts(1) As String
    Public calculateMath As Boolean
    Public sum As Double = 0
    Public calculatedSum As String
    Public operatorbool As Boolean
    Public NonNumericFlag As Boolean
    Public TextBoxInfo As String

    Sub Calculate()
        ' Errors do not throw here. A bad operand such as "a+2" falls through to the Err check,
        ' which clears calculateMath.
        On Error Resume Next
        ' The first matching operator in the order + - * / wins, but - is skipped when * or /
        ' is present, so a minus sign there marks a negative operand. Only the first two parts are
        ' used, so "2+3+4" gives 5.
        If expression.Contains("+") = True Then
            parts = expression.Split("+")
            sum = CDbl(parts(0).Trim) + CDbl(parts(1).Trim)
            calculateMath = True
        Else
            If expression.Contains("-") = True AndAlso Not expression.Contains("*") AndAlso Not expression.Contains("/") Then
                ' A leading minus gives an empty first part. For example, "-5-2" splits into "",
                ' "5", "2", CDbl("") fails, and calculateMath ends False.
                parts = expression.Split("-")
                sum = CDbl(parts(0).Trim) - CDbl(parts(1).Trim)
                calculateMath = True
            Else
                If expression.Contains("*") = True Then
                    parts = expression.Split("*")
                    sum = CDbl(parts(0).Trim) * CDbl(parts(1).Trim)
                    calculateMath = True
                Else
                    If expression.Contains("/") = True Then
                        parts = expression.Split("/")
                        ' Division of Doubles by zero yields infinity or NaN rather than an error,
                        ' so "5/0" still sets calculateMath True.
                        sum = CDbl(parts(0).Trim) / CDbl(parts(1).Trim)
                        calculateMath = True
                    Else
                        calculateMath = False
                    End If
                End If
            End If
        End If
        If Err.Number <> 0 Then calculateMath = False
        ' On failure calculatedSum keeps its previous value.
        If calculateMath = True Then calculatedSum = sum.ToString
    End Sub

    Sub MetricConversion()
        ' There is no error handler here, so non-numeric input throws. For example, "2" gives
        ' "50.8".
        calculatedSum = CStr(CDbl(expression) * 25.4)
    End Sub

    Sub InchConversion()
        ' For example, "25.4" gives "1".
        calculatedSum = CStr(CDbl(expression) / 25.4)
    End Sub

End Module
