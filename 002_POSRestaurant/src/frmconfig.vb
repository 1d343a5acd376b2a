Public Class frmconfig
    Dim EngClass As New EngClass

    Private Sub frmconfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmconfig()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        NumericUpDown1.Value = Math.Max(1, Math.Min(100, OrderPerPage))
        NumericUpDown2.Value = Math.Max(1, Math.Min(100, BillPerPage))
        NumericUpDown3.Value = Math.Max(1, Math.Min(100, CasheirPerPage))
    End Sub

    ''' <summary>
    ''' Writes the rows per page of the order, bill and payment lists to the config file and to
    ''' ShareValue, which those screens read when they page their lists.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        OrderPerPage = CInt(NumericUpDown1.Value) : UpdateAppSettings("OrderPerPage", CStr(OrderPerPage))
        BillPerPage = CInt(NumericUpDown2.Value) : UpdateAppSettings("BillPerPage", CStr(BillPerPage))
        CasheirPerPage = CInt(NumericUpDown3.Value) : UpdateAppSettings("CasheirPerPage", CStr(CasheirPerPage))
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
