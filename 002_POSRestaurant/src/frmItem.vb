' Maintains the item records kept in item_detail whose unit has type F, with a grid of items and
' editors that drive add, edit and delete. Form load, and each successful add, edit or delete,
' clear the editors and call showdata, which refills the grid and rebinds the zone and unit
' comboboxes. Clicking a grid row copies it into the editors, stores its unit name in old_unitname
' and lists that item's cost history. The add and edit buttons set Type before validate_field
' runs, because CheckName builds a different duplicate query for each mode. Saves convert the
' reorder point into the chosen unit's small unit before writing it.
Imports POS_Restaurant.Manage

Public Class frmItem
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Holds "ADD" or "EDIT", set by the toolbar handlers just before validation; CheckName reads
    ''' it to decide whether the current item_id is excluded from the duplicate search.
    ''' </summary>
    Public Type As String
    Private ObjAcc As New ManageCon
    ''' <summary>
    ''' Shared by showdata and ShowItemCost, so a row click replaces the grid's source table with
    ''' cost rows until showdata runs again.
    ''' </summary>
    Private dt_item As New DataTable
    Public dt As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    Public dt4 As New DataTable
    Public dt5 As New DataTable
    Private ObjGen As New General
    Private Check_relate As New Check_relationship
    Dim old_qty As Integer = 0
    ''' <summary>
    ''' Unit name of the row last clicked in the grid; UpdateItem compares its QuantityperUnit with
    ''' the newly chosen unit's to decide whether Pointlow is rescaled.
    ''' </summary>
    Dim old_unitname As String = ""

    Private Sub frmItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmItem()
        End If
        Dim dlg As New FormFader
        dlg.SetscreenCenter(Me)
        ' Clearing before showdata puts the reorder point box at "0" and leaves no selected item,
        ' so an edit is refused until a row is clicked.
        ClearAlldata()
        showdata()
    End Sub

    Private Sub showdata()

        Dim sql_item As String
        Dim sql_zone As String
        Dim sql_unit As String
        dgvItem.Rows.Clear()

        ' The WHERE on D.type drops items with no matching unit even though the join is a left
        ' join, so only items whose unit is type F appear; items with no zone still appear with an
        ' empty ZoneName.
        sql_item = "SELECT A.item_id, A.item_name, A.Pointlow,A.ZoneID, StockZone.ZoneName, A.item_UnitID,D.UnitName" & _
      " FROM (item_detail AS A left JOIN StockZone ON A.ZoneID = StockZone.ZoneID) left join Unit D on A.item_UnitID = D.UnitID where  D.type = 'F' ORDER BY A.item_id "


        dt_item = ObjAcc.GetDataTable(sql_item, "")
        If dt_item IsNot Nothing Then
            If dt_item.Rows.Count > 0 Then
                For i As Integer = 0 To dt_item.Rows.Count - 1
                    dgvItem.Rows.Add()
                    ' Every cell gets a string, so ZoneID and Pointlow are read back later as text
                    ' and converted where they are used.
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("item_id").Value = dt_item.Rows(i)("item_id").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("item_name").Value = dt_item.Rows(i)("item_name").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("Pointlow").Value = dt_item.Rows(i)("Pointlow").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("ZoneID").Value = dt_item.Rows(i)("ZoneID").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("UnitName").Value = dt_item.Rows(i)("UnitName").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("ZoneName").Value = dt_item.Rows(i)("ZoneName").ToString

                Next
            End If

        End If
        'ดึงข้อมูลมาแสดงในคอมโบบ็อกซ์พื้นที่จัดเก็บ จากตาราง StockZone
        sql_zone = "select distinct ZoneName,ZoneID from StockZone order by ZoneName "
        Try
            dt4 = ObjAcc.GetDataTable(sql_zone, "tb1")
            cbxZone.DataSource = dt4
            If dt4.Rows.Count > 0 Then
                cbxZone.DisplayMember = "ZoneName"
                cbxZone.ValueMember = "ZoneID"
                ' Selecting the first zone means a new item gets that zone unless the user picks
                ' another; an empty list leaves the text empty, which NewItem and UpdateItem save
                ' as zone 0.
                cbxZone.SelectedIndex = 0
            Else
                cbxZone.DataSource = dt4
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try


        'ดึงข้อมูลมาแสดงในคอมโบบ็อกซ์หน่วย จากตาราง Unit เฉพาะประเภท F
        sql_unit = "select distinct UnitName,UnitID from Unit where type = 'F' order by UnitName "
        Try
            dt5 = ObjAcc.GetDataTable(sql_unit, "tb1")
            cbxUnit.DataSource = dt5
            If dt5.Rows.Count > 0 Then
                cbxUnit.DisplayMember = "UnitName"
                cbxUnit.ValueMember = "UnitID"
                ' The first unit by name becomes the default unit for a new item.
                cbxUnit.SelectedIndex = 0
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try

    End Sub

    Public Function validate_field() As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("โปรดระบุชื่อวัตถุดิบ", "ผลการตรวจสอบ", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtName.Focus()
            Return False
        End If
        If txtpoint.Text = "" Then
            MessageBox.Show("โปรดระบุระดับสินค้าต่ำสุดที่ต้องสั่งซื้อ", "ผลการตรวจสอบ", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtpoint.Focus()
            Return False
        End If
        ' Both modes run the duplicate check; the difference lies inside CheckName, where edit
        ' mode leaves out the item's own row.
        If Type = "ADD" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        If Type = "EDIT" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", _
                   MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function
    Public Function CheckName() As Boolean
        Dim strSQL As String
        Dim dt As DataTable
        If Type = "ADD" Then
            ' Duplicates are judged by exact item name among type F units only, so the same name
            ' under a non-F unit does not block saving.
            strSQL = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'F'"
        Else
            If txtID.Text <> "" Then
                ' Excluding the current item_id lets an item be saved under its unchanged name;
                ' with no ID loaded the check falls back to the add-mode query.
                strSQL = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'F' and item_id <> " & txtID.Text & ""
            Else
                strSQL = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'F'"
            End If
        End If

        dt = ObjAcc.GetDataTable(strSQL, "")
        ' Any matching row means the name is taken, so False here means "duplicate", not failure.
        If dt.Rows.Count > 0 Then
            Return False
        End If
        Return True
    End Function

    Public Function NewItem() As Boolean
        Dim ZoneID As Integer
        Dim sql As String
        Dim Matric As Integer = 1
        ' Matric is the selected unit's QuantityperUnit; the entered reorder point is multiplied
        ' by it so Pointlow is stored in the small unit written as Item_UnitID.
        Matric = find_matric(cbxUnit.Text)
        If cbxZone.Text = "" Then
            ZoneID = 0
        Else
            ZoneID = cbxZone.SelectedValue
        End If

        sql = "Insert Into item_detail(item_name,Item_UnitID,ZoneID,Pointlow,CreateDate,CreateUser)" & _
            "values('<item_name>',<UnitID>,<ZoneID>,<Pointlow>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>')"
        sql = sql.Replace("<item_name>", txtName.Text.Replace("'", "''"))
        ' Item_UnitID is the small unit of the chosen unit, not the chosen unit itself, e.g. a
        ' unit with QuantityperUnit 12 and entered point 5 stores Pointlow 60 against its small
        ' unit.
        sql = sql.Replace("<UnitID>", find_UnitID)
        sql = sql.Replace("<ZoneID>", ZoneID)
        sql = sql.Replace("<Pointlow>", IIf(txtpoint.Text = "", 0, CInt(txtpoint.Text)) * Matric)
        ' The creating user is element 2 of UserDetail.
        sql = sql.Replace("<CreateUser>", UserDetail(2))

        Return ObjAcc.ExecNonquery(sql)

    End Function
    ''' <summary>
    ''' Returns the first matching row's QuantityperUnit, or 1 when the name is unknown, so an
    ''' unmatched unit leaves the reorder point unscaled.
    ''' </summary>
    Public Function find_matric(ByVal var_unitname As String) As Integer
        Dim strSQL As String = "select QuantityperUnit from Unit where UnitName = '" & var_unitname.Replace("'", "''") & "'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(strSQL, "")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("QuantityperUnit")
        End If
        Return 1
    End Function
    Public Function find_UnitID() As Integer
        ' Two-step lookup: the inner query takes the selected type F unit's smallunit name, and
        ' the outer one returns the UnitID of the type F unit with that name; 0 is returned when
        ' either step finds nothing.
        Dim strSQL As String = "select UnitID from Unit where UnitName in (select smallunit from Unit where UnitName = '" & cbxUnit.Text.Replace("'", "''") & "' and type = 'F') " & _
            " and type = 'F'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(strSQL, "")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("UnitID")
        End If
        Return 0
    End Function

    Public Function UpdateItem() As Boolean
        Dim strSQL As String
        Dim ZoneID As Integer
        Dim Matric As Integer = 1
        ' When the old and new units have the same QuantityperUnit the displayed Pointlow is
        ' written back unchanged; otherwise it is multiplied by the new unit's factor, e.g. old
        ' factor 12, new factor 6 and point 10 store 60.
        If find_matric(cbxUnit.Text) = find_matric(old_unitname) Then
            Matric = 1
        Else
            Matric = find_matric(cbxUnit.Text)
        End If
        If cbxZone.Text = "" Then
            ZoneID = 0
        Else
            ZoneID = cbxZone.SelectedValue
        End If
        strSQL = "Update item_detail set   item_name = '<item_name>',ZoneID = <ZoneID>,  " &
        "Pointlow = <Pointlow>,CreateDate = '" & ObjGen.ChgDate(Now, 0) & "',Item_UnitID =<UnitID>,CreateUser = '<CreateUser>' where item_id = " & txtID.Text


        strSQL = strSQL.Replace("<item_name>", txtName.Text.Replace("'", "''"))
        strSQL = strSQL.Replace("<ZoneID>", ZoneID)
        strSQL = strSQL.Replace("<Pointlow>", IIf(txtpoint.Text = "", 0, CInt(txtpoint.Text)) * Matric)
        strSQL = strSQL.Replace("<CreateUser>", UserDetail(2))
        strSQL = strSQL.Replace("<UnitID>", find_UnitID)
        Return ObjAcc.ExecNonquery(strSQL)
    End Function
    Public Function DeleteItem() As Boolean
        Dim sql As String
        Dim dt As DataTable

        sql = "select * from item_detail where item_name = '" & txtName.Text.Replace("'", "''") & "' "
        dt = ObjAcc.GetDataTable(sql, "")
        ' Deletion is by item_id only; the name lookup above does not affect what is deleted.
        Return ObjAcc.ExecNonquery("delete from item_detail where item_id = " & txtID.Text)

    End Function
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Type must be set before validate_field, since CheckName reads it.
        Type = "ADD"
        If validate_field() Then
            If NewItem() Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()
            End If
        End If
    End Sub
    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""
        txtpoint.Text = "0"

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "EDIT"
        If validate_field() Then
            ' An ID comes only from clicking a grid row, so an empty ID means the editors hold an
            ' item not yet saved and the user is told to use the add button.
            If txtID.Text <> "" Then
                If UpdateItem() Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If
            Else
                MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

    Private Sub ShowItemCost()
        Dim sql As String

        dgvIwp.Rows.Clear()

        ' Cost rows come from itemWithCost for the loaded item_id.
        sql = "SELECT * from itemWithCost where item_id = " & txtID.Text

        dt_item = ObjAcc.GetDataTable(sql, "")
        If dt_item IsNot Nothing Then
            If dt_item.Rows.Count > 0 Then
                For i As Integer = 0 To dt_item.Rows.Count - 1
                    dgvIwp.Rows.Add()
                    dgvIwp.Rows(dgvIwp.Rows.Count - 1).Cells("Cost").Value = dt_item.Rows(i)("Cost")
                    dgvIwp.Rows(dgvIwp.Rows.Count - 1).Cells("CreateDate").Value = dt_item.Rows(i)("CreateDate")
                Next
            End If
        End If
    End Sub

    Private Sub dgvItem_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellClick

        If e.RowIndex <> -1 Then
            txtID.Text = dgvItem.Rows(e.RowIndex).Cells("item_id").Value.ToString
            txtName.Text = dgvItem.Rows(e.RowIndex).Cells("item_name").Value.ToString

            ' Pointlow is shown as stored, in the small unit, while the unit box shows the item's
            ' unit name.
            txtpoint.Text = dgvItem.Rows(e.RowIndex).Cells("Pointlow").Value.ToString


            ' Setting the text of the bound combobox selects the unit with that name for the later
            ' find_matric and find_UnitID lookups.
            cbxUnit.Text = dgvItem.Rows(e.RowIndex).Cells("UnitName").Value.ToString
            old_unitname = dgvItem.Rows(e.RowIndex).Cells("UnitName").Value.ToString

            ' The cell holds text and is compared with 0 by conversion; a zero ZoneID leaves the
            ' zone combobox on its previous selection.
            If dgvItem.Rows(e.RowIndex).Cells("ZoneID").Value <> 0 Then
                cbxZone.SelectedValue = CInt(Val(dgvItem.Rows(e.RowIndex).Cells("ZoneID").Value))
            End If

            ShowItemCost()

        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text <> "" Then
            ' The delete runs only when check_Relationship_item returns True for this item;
            ' otherwise the message explains that the item is used in recipes or has stock stored.
            If Check_relate.check_Relationship_item("DeleteItem", txtID.Text) Then
                If DeleteItem() Then
                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลวัตถุดิบนั้นได้ เนื่องจากวัตถุดิบดังกล่าว" & " ถูกกำหนดเป็นส่วนประกอบในการปรุงอาหารบางรายการ" _
                                & " หรือมีข้อมูลการจัดเก็บในคลังสินค้า " _
                           , "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closing the dialog hides it without disposing it, so its instance and fields survive until
        ' shown again.
        Me.Close()
        ' After this form closes, shadow_frm is hidden and shown again, then frm_Foodtock is
        ' shown.
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Foodtock.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' After frmItemList closes, its name box is cleared and a non-zero chosen itemID is stored
        ' as text in GroupBox1.Tag.
        frmItemList.ShowDialog()
        frmItemList.txtName.Text = ""
        If frmItemList.itemID <> 0 Then
            GroupBox1.Tag = CStr(frmItemList.itemID)
        End If

    End Sub

    Private Sub txtpoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpoint.KeyPress
        ' Enter is passed through untouched; every other key goes to chkNumericKeyPress.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SearchBev is given the type "Food" before it opens as a dialog.
        SearchBev.type = "Food"
        SearchBev.ShowDialog()
    End Sub
End Class
