''' <summary>
''' Form class with no members or event handlers in its body.
''' </summary>
Public Class Adminpassform

End Class
