''' <summary>
''' Screen helper the Load handlers use. SetscreenCenter moves a form to the middle of the primary
''' screen's working area.
''' </summary>
Public Class FormFader
    Public Sub SetscreenCenter(ByVal frm As Form)
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = New Point(area.X + (area.Width - frm.Width) \ 2, area.Y + (area.Height - frm.Height) \ 2)
    End Sub
End Class
