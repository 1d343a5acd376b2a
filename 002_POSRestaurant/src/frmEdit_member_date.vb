''' <summary>
''' Edits the open member's register and expiry dates. The dates go back into frmMember's
''' lb_regist and lb_expired ("dd/MM/yyyy"), which its save writes to AdmitDate and Expiredate,
''' and into the hidden pickers beside them.
''' </summary>
Public Class frmEdit_member_date
    Dim EngClass As New EngClass

    Private Sub frmEdit_member_date_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmEdit_member_date()
        End If
        DateTimePicker1.Value = ToDate(frmMember.lb_regist.Text)
        DateTimePicker2.Value = ToDate(frmMember.lb_expired.Text)
    End Sub

    ''' <summary>
    ''' Reads the "dd/MM/yyyy" text the member form shows; empty or other text gives today.
    ''' </summary>
    Private Function ToDate(ByVal s As String) As Date
        Dim d As Date
        If Date.TryParseExact(s, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, d) Then Return d
        Return Today
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmMember.lb_regist.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")
        frmMember.lb_expired.Text = Format(DateTimePicker2.Value, "dd/MM/yyyy")
        frmMember.txtRegisDay.Value = DateTimePicker1.Value
        frmMember.tbx_expired.Value = DateTimePicker2.Value
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
