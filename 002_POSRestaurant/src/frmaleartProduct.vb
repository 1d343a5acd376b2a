' Lists stock items whose real quantity is at or below their low point into the grid dgvalert,
' then lets the user refilter that list by name, category and a combine option. On load, init_sub
' sets the filter defaults before showdata fills the grid row by row. Button2_Click picks one
' query from op_tbx, cbxCat and txtName and binds the resulting table to the grid through
' DataSource. Every query comes from ObjAcc.GetDataTable and is kept in the shared field dt.
Imports System
Imports System.Data
Imports System.Windows
Imports System.Windows.Forms


Public Class frmaleartProduct
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Dim ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    Dim dt2 As New DataTable
    Dim dt3 As New DataTable
    ''' <summary>
    ''' itemID is reset to 0 on load and in Button3_Click.
    ''' </summary>
    Public itemID As Integer
    Public SitemID As Integer

    Private Sub frmaleartProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translation runs only for English, and only once per form instance.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmaleartProduct()
            flag_eng = True
        End If
        Me.WindowState = FormWindowState.Maximized
        Dim sForm As New FormFader
        sForm.SetscreenCenter(Me)

        itemID = 0
        Me.Cursor = Cursors.WaitCursor
        Call init_sub()
        Me.Cursor = Cursors.Arrow
        Call showdata()
    End Sub
    Private Sub init_sub()
        ' Selects the first category and the op_tbx value that Button2_Click treats as
        ' unspecified.
        cbxCat.SelectedIndex = 0
        op_tbx.Text = "ไม่ระบุ"
    End Sub

    ''' <summary>
    ''' An item counts as low when Real_Qty is equal to or below Pointlow, for example 5 against 5,
    ''' and its type is F or B.
    ''' </summary>
    Private Sub showdata()
        Dim str As String
        ' Clearing first keeps a second call from appending duplicate rows.
        dgvalert.Rows.Clear()
        str = " SELECT Inventory.item_id, item_detail.item_name, Inventory.Real_Qty, item_detail.Pointlow " & _
        " FROM  (item_detail INNER JOIN Inventory ON item_detail.item_id = Inventory.item_id ) inner join Unit on item_detail.item_unitid = Unit.UnitID " & _
        "WHERE Inventory.Real_Qty <= item_detail.Pointlow and type in ('F','B')"
        dt = ObjAcc.GetDataTable(str, "")

        If Not dt Is Nothing Then
            ' A Nothing or empty result leaves the grid cleared.
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    dgvalert.Rows.Add()
                    ' Each cell goes into the last row, which is the one just added.
                    dgvalert.Rows(dgvalert.Rows.Count - 1).Cells("item_id").Value = dt.Rows(i).Item("item_id")
                    dgvalert.Rows(dgvalert.Rows.Count - 1).Cells("item_name").Value = dt.Rows(i).Item("item_name")
                    dgvalert.Rows(dgvalert.Rows.Count - 1).Cells("Real_Qty").Value = dt.Rows(i).Item("Real_Qty")
                    dgvalert.Rows(dgvalert.Rows.Count - 1).Cells("Pointlow").Value = dt.Rows(i).Item("Pointlow")

                Next
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim tmp As String
        Dim tmp_type As String = ""
        ' Doubling single quotes keeps a name such as O'Brien inside the SQL string literal.
        Dim searchName As String = txtName.Text.Replace("'", "''")

        ' The all-categories entry and the unspecified entry both mean no category, so tmp becomes
        ' empty.
        If cbxCat.Text = "ทุกหมวด" Or cbxCat.Text = "ไม่ระบุ" Then
            tmp = ""
        Else
            tmp = cbxCat.Text
        End If

        ' The food-store category maps to type F. Any other named category maps to B.
        If tmp = "คลังอาหาร" Then
            tmp_type = "F"
        Else
            If tmp = "" Then
                ' Combined with the quotes around it in the query, this gives type in ( 'F','B'),
                ' so both types are matched.
                tmp_type = "F',"+"'B"
            Else
                tmp_type = "B"
            End If
        End If

        ' In this branch a row matches on either its name or its type. With an empty txtName, like
        ' '%%' matches every non-null name.
        If op_tbx.Text = "หรือ" Then
            Dim strsearch As String = "SELECT Inventory.item_id, item_detail.item_name, Inventory.Real_Qty, item_detail.Pointlow " & _
                                      " FROM  (item_detail INNER JOIN Inventory ON item_detail.item_id = Inventory.item_id ) inner join Unit on item_detail.item_unitid = Unit.UnitID " & _
                                      "WHERE Inventory.Real_Qty <= item_detail.Pointlow and (item_name like '%" & searchName & "%' or  type in ( '" & tmp_type & "'))"

            dt = ObjAcc.GetDataTable(strsearch, "tb1")
            If Not dt Is Nothing Then
                dgvalert.DataSource = dt
            End If
        End If
        ' In this branch a row must match both the name and the type set.
        If op_tbx.Text = "และ" Then
            Dim strsearch As String = "SELECT Inventory.item_id, item_detail.item_name, Inventory.Real_Qty, item_detail.Pointlow " & _
                                      " FROM  (item_detail INNER JOIN Inventory ON item_detail.item_id = Inventory.item_id ) inner join Unit on item_detail.item_unitid = Unit.UnitID " & _
                                      "WHERE Inventory.Real_Qty <= item_detail.Pointlow and item_name like '%" & searchName & "%' and type in ( '" & tmp_type & "') and type in ('F','B')"

            dt = ObjAcc.GetDataTable(strsearch, "tb1")
            If Not dt Is Nothing Then
                dgvalert.DataSource = dt
            End If
        End If
        ' With no operator and no category, the search filters by name only, over both types.
        If op_tbx.Text = "ไม่ระบุ" And cbxCat.Text = "ไม่ระบุ" Then
            Dim strsearch As String = "SELECT Inventory.item_id, item_detail.item_name, Inventory.Real_Qty, item_detail.Pointlow " & _
                                     " FROM  (item_detail INNER JOIN Inventory ON item_detail.item_id = Inventory.item_id ) inner join Unit on item_detail.item_unitid = Unit.UnitID " & _
                                     "WHERE Inventory.Real_Qty <= item_detail.Pointlow and item_name like '%" & searchName & "%'  and type in ('F','B')"
            dt = ObjAcc.GetDataTable(strsearch, "tb1")
            If Not dt Is Nothing Then
                dgvalert.DataSource = dt
            End If
        End If

        ' Here the search filters by category only. IIf adds the type filter only when tmp is not
        ' empty, so the all-categories entry gives no type restriction.
        If op_tbx.Text = "ไม่ระบุ" And txtName.Text = "" And Not cbxCat.Text = "ไม่ระบุ" Then
            Dim strsearch As String = "SELECT Inventory.item_id, item_detail.item_name, Inventory.Real_Qty, item_detail.Pointlow " & _
                                      " FROM  (item_detail INNER JOIN Inventory ON item_detail.item_id = Inventory.item_id ) inner join Unit on item_detail.item_unitid = Unit.UnitID " & _
                                      "where Inventory.Real_Qty <= item_detail.Pointlow" & IIf(tmp <> "", " and type in ( '" & tmp_type & "')", "")
            dt = ObjAcc.GetDataTable(strsearch, "tb1")
            If Not dt Is Nothing Then
                dgvalert.DataSource = dt
            End If
        End If
        ' A name and a category with no operator run no query. The user is warned, and focus moves
        ' to op_tbx.
        If op_tbx.Text = "ไม่ระบุ" And Not txtName.Text = "" And Not cbxCat.Text = "ไม่ระบุ" Then
            MessageBox.Show("กรุณาเลือก และ/หรือ หากท่านต้องการค้นหาข้อมูล ด้วย 2 เงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            op_tbx.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Resets itemID to 0 before closing.
        itemID = 0
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Opens Report_frm, then closes this form.
        Report_frm.Show()
        Me.Close()
    End Sub
End Class
