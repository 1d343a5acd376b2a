' On load, the bill form resets its discount, counter and free-bill fields, calls LoadData and
' BindBill, then sets discount entry and Button3 from the user's role and a shared setting.
Imports System.Data.OleDb
Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form


    Private Sub Order_Bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_OrderBill()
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
        ' page_ord is set back to 0 before LoadData and BindBill run.
        page_ord = 0
        LoadData()

        t_total.Text = "0"
        t_net.Text = "0"
        Call BindBill("Load", 0)
        ' This check must follow the resets above, which enable the discount boxes; without the
        ' "give discount" role they end up disabled.
        If ShareValue.CheckRole("give discount", False) = False Then
            t_disper.Enabled = False
            t_discash.Enabled = False
        Else
            t_disper.Enabled = True
            t_discash.Enabled = True
        End If

        ' Only an exact "Y" enables Button3; any other value disables it.
        If ShareValue.ShowMemberFunction = "Y" Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
    End Sub


End Class
