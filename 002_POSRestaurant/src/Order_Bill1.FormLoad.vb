' On load, clears the grid, resets the discount, counter and total fields and the free-bill flag,
' and sets Thai captions, then calls LoadData and BindBill("Load", 0). Discount entry and Button3
' are then enabled or disabled by role and setting.
Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    Private Sub Order_Bill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_OrderBill1()
        End If
        DataGrid_none.Rows.Clear()
        t_disper.Text = "0"
        t_discash.Text = "0.00"
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        flag_free = "N"
        Me.Text = "พิมพ์บิล"
        Button4.Text = "บิลฟรี"
        t_disper.Enabled = True
        Button1.Enabled = True
        t_discash.Enabled = True
        Button2.Enabled = True
        page_ord = 0
        LoadData()
        t_total.Text = "0"
        t_net.Text = "0"
        BindBill("Load", 0)
        ' Overrides the enabling done above, so discount fields stay editable only for a "give
        ' discount" role.
        If ShareValue.CheckRole("give discount", False) = False Then
            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If

        ' Button3 is enabled only when the setting is exactly "Y"; any other value disables it.
        If ShareValue.ShowMemberFunction = "Y" Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
    End Sub

End Class
