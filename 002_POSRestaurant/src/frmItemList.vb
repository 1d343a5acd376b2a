Imports POS_Restaurant.Manage
''' <summary>
''' Raw-material picker. The caller sets type; a clicked row sets itemID and is written into the
''' caller's item fields: "Inventory_Food" frmInventory, "Inventory_Bev" frmInventory1,
''' "Formular_Food" frmFoodformula. Cancel leaves itemID at 0.
''' </summary>
Public Class frmItemList
    Dim EngClass As New EngClass
    Dim ObjAcc As New ManageCon
    Dim dt As New DataTable
    Public itemID As Integer
    Public type As String = ""

    Private Sub frmItemList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmItemList()
        End If
        Dim f As New FormFader
        f.SetscreenCenter(Me)
        itemID = 0
        txtName.Text = ""
        ' Beverage stock lists items whose unit is type B; the food screens list type F.
        If type = "Inventory_Bev" Then
            dt = ObjAcc.GetDataTable("SELECT A.item_id, A.item_name, A.Pointlow FROM item_detail A left join Unit D on A.item_UnitID = D.UnitID where D.type = 'B' ORDER BY A.item_id", "")
        Else
            dt = ObjAcc.GetDataTable("SELECT A.item_id, A.item_name, A.Pointlow FROM item_detail A left join Unit D on A.item_UnitID = D.UnitID where D.type = 'F' ORDER BY A.item_id", "")
        End If
        dgvItem.DataSource = dt
    End Sub

    ''' <summary>
    ''' Filters the loaded list in memory by the typed part of the name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If dt Is Nothing Then Exit Sub
        Dim view As DataTable = dt.Clone
        For Each r As DataRow In dt.Rows
            If r("item_name").ToString.IndexOf(txtName.Text.Trim, StringComparison.OrdinalIgnoreCase) >= 0 Then view.ImportRow(r)
        Next
        dgvItem.DataSource = view
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        itemID = 0
        Me.Close()
    End Sub

    Private Sub dgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellClick
        If e.RowIndex = -1 Then Exit Sub
        itemID = CInt(dgvItem.Rows(e.RowIndex).Cells("item_id").Value)
        txtName.Text = dgvItem.Rows(e.RowIndex).Cells("item_name").Value.ToString
        Select Case type
            Case "Inventory_Food"
                frmInventory.tbxItemId.Text = CStr(itemID)
                frmInventory.cbxItem.Text = txtName.Text
            Case "Inventory_Bev"
                frmInventory1.tbxItemId.Text = CStr(itemID)
                frmInventory1.cbxItem.Text = txtName.Text
            Case "Formular_Food"
                ' The Tag is set first: the name's TextChanged handler looks up the unit.
                frmFoodformula.cbxItem.Tag = CStr(itemID)
                frmFoodformula.cbxItem.Text = txtName.Text
        End Select
        Me.Close()
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Button2.PerformClick()
        End If
    End Sub
End Class
