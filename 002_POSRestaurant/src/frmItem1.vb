' Maintains stock items, meaning item_detail rows whose unit has type 'B'. It lists them in a
' grid, loads the zone and unit choices, and adds, updates or deletes the selected item through
' ObjAcc SQL calls. Clicking a grid row copies its values into the inputs and records
' old_unitname, which UpdateItem later compares against. The add and edit buttons set Type before
' calling validate_field, because CheckName builds its duplicate query from Type. After each
' successful write the form runs ClearAlldata then showdata, which resets the inputs and rebuilds
' the grid and both combos.
Imports System.Data.SqlClient
Public Class frmItem1
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the toolbar handlers before validation; CheckName picks its
    ''' duplicate query from it.
    ''' </summary>
    Public Type As String
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim dt_item As New DataTable
    Public dt As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    Public dt4 As New DataTable
    Public dt5 As New DataTable
    Dim ObjGen As New General
    Dim Check_relate As New Check_relationship
    Dim old_qty As Integer = 0
    ''' <summary>
    ''' Unit name of the grid row last clicked, empty until a row is clicked; UpdateItem compares
    ''' its QuantityperUnit with the newly chosen unit's to decide whether to rescale Pointlow.
    ''' </summary>
    Dim old_unitname As String = ""
    Private Sub frmItem1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmItem1()
        End If
        Dim fade_center As New FormFader
        fade_center.SetscreenCenter(Me)
        ClearAlldata()
        showdata()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch on every call, so repeated reloads do not duplicate rows;
    ''' items whose unit has no matching row are left out because the WHERE tests D.type.
    ''' </summary>
    Private Sub showdata()
        dgvItem.Rows.Clear()
        Dim strsql As String
        strsql = "SELECT A.item_id, A.item_name, A.Pointlow,A.ZoneID, StockZone.ZoneName, A.item_UnitID,D.UnitName FROM (item_detail AS A left JOIN StockZone ON A.ZoneID = StockZone.ZoneID) left join Unit D on A.item_UnitID = D.UnitID where  D.type = 'B' ORDER BY A.item_id "

        dt_item = ObjAcc.GetDataTable(strsql, "")
        If Not dt_item Is Nothing Then
            If dt_item.Rows.Count > 0 Then
                For i As Integer = 0 To dt_item.Rows.Count - 1
                    dgvItem.Rows.Add()
                    ' Each value goes into the row just added and is stored as text, so Pointlow
                    ' and ZoneID are strings in the grid and a NULL zone becomes an empty string.
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("item_id").Value = dt_item.Rows(i).Item("item_id").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("item_name").Value = dt_item.Rows(i).Item("item_name").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("Pointlow").Value = dt_item.Rows(i).Item("Pointlow").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("ZoneID").Value = dt_item.Rows(i).Item("ZoneID").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("UnitName").Value = dt_item.Rows(i).Item("UnitName").ToString
                    dgvItem.Rows(dgvItem.Rows.Count - 1).Cells("ZoneName").Value = dt_item.Rows(i).Item("ZoneName").ToString
                Next
            End If
        End If

        ' The zone combo is rebound on each reload and, when zones exist, the first one by name is
        ' preselected.
        Dim strsqlcat As String = "select distinct ZoneName,ZoneID from StockZone order by ZoneName "
        Try

            dt4 = ObjAcc.GetDataTable(strsqlcat, "tb1")
            cbxZone.DataSource = dt4
            If dt4.Rows.Count > 0 Then
                cbxZone.DisplayMember = "ZoneName"
                cbxZone.ValueMember = "ZoneID"
                cbxZone.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

        ' Units use the same type 'B' filter as the grid, so a unit name copied from a grid row
        ' matches an entry in this combo.
        Dim strsqlunit As String = "select distinct UnitName,UnitID from Unit where type = 'B' order by UnitName "
        Try

            dt5 = ObjAcc.GetDataTable(strsqlunit, "tb1")
            cbxUnit.DataSource = dt5
            If dt5.Rows.Count > 0 Then
                cbxUnit.DisplayMember = "UnitName"
                cbxUnit.ValueMember = "UnitID"
                cbxUnit.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the QuantityperUnit of the first unit with this name, or 1 when none matches, so an
    ''' unknown or empty name leaves Pointlow unscaled; a unit of 12 with txtpoint 5 stores Pointlow
    ''' 60.
    ''' </summary>
    Public Function find_matric(ByVal var_unitname As String) As Integer
        Dim strsql As String = "select QuantityperUnit from Unit where UnitName = '" & var_unitname.Replace("'", "''") & "'"
        Dim dt_find As New DataTable
        dt_find = ObjAcc.GetDataTable(strsql, "")
        If dt_find.Rows.Count > 0 Then
            Return dt_find.Rows(0).Item("QuantityperUnit")

        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure with a message and focus; the
    ''' duplicate-name check runs only when Type is "ADD" or "EDIT".
    ''' </summary>
    Public Function validate_field() As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("โปรดระบุชื่อวัตถุดิบ โดยใช้ปุ่มค้นหา", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Button1.Focus()
            Return False
        End If
        If txtpoint.Text = "" Then
            MessageBox.Show("โปรดระบุระดับสินค้าต่ำสุดที่ต้องสั่งซื้อเป็นตัวเลข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtpoint.Focus()
            Return False
        End If
        If Type = "ADD" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        If Type = "EDIT" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False

            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' True means no other type 'B' item has this name. In edit mode with an ID, that ID is
    ''' excluded, so saving item 7 under its own name passes and fails only if another row uses the
    ''' name.
    ''' </summary>
    Public Function CheckName() As Boolean
        Dim strsql As String
        If Type = "ADD" Then
            strsql = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'B'"
        Else
            If txtID.Text <> "" Then
                strsql = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'B' and item_id <> " & txtID.Text
            Else
                strsql = "select * from item_detail A left join Unit B on A.item_unitID = B.UnitID where item_name = '" & txtName.Text.Replace("'", "''") & "' and type = 'B'"
            End If

        End If
        Dim dt As DataTable = ObjAcc.GetDataTable(strsql, "")
        If dt.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Stores Pointlow as the entered number times the selected unit's QuantityperUnit, ZoneID 0
    ''' when no zone text is shown, and as the unit the ID returned by find_UnitID rather than
    ''' cbxUnit.SelectedValue; returns ExecNonquery's result.
    ''' </summary>
    Public Function NewItem() As Boolean
        Dim factor As Integer = 1
        factor = find_matric(cbxUnit.Text)
        Dim zoneValue As Integer
        If cbxZone.Text = "" Then
            zoneValue = 0
        Else
            zoneValue = cbxZone.SelectedValue
        End If
        Dim strsql As String = "Insert Into item_detail(item_name,Item_UnitID,ZoneID,Pointlow,CreateDate,CreateUser)values('<item_name>',<UnitID>,<ZoneID>,<Pointlow>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>')"
        strsql = strsql.Replace("<item_name>", Me.txtName.Text.Replace("'", "''"))
        strsql = strsql.Replace("<UnitID>", find_UnitID)
        strsql = strsql.Replace("<ZoneID>", zoneValue)
        ' The scaled value is written into the SQL as text: txtpoint "3" with factor 10 writes 30.
        strsql = strsql.Replace("<Pointlow>", IIf(txtpoint.Text = "", 0, CInt(txtpoint.Text)) * factor)
        ' Element 2 of ShareValue.UserDetail is written as CreateUser.
        strsql = strsql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        Return ObjAcc.ExecNonquery(strsql)
    End Function
    ''' <summary>
    ''' Factor stays 1 when the new unit's QuantityperUnit equals old_unitname's, so the already
    ''' scaled grid value is written back unchanged; otherwise it multiplies by the new unit's
    ''' factor, e.g. 60 switched to a unit of 6 stores 360.
    ''' </summary>
    Public Function UpdateItem() As Boolean
        Dim strsql As String
        Dim factor As Integer = 1
        Dim zoneValue As Integer
        If find_matric(cbxUnit.Text) = find_matric(old_unitname) Then
            factor = 1
        Else
            factor = find_matric(cbxUnit.Text)

        End If
        If cbxZone.Text = "" Then
            zoneValue = 0
        Else
            zoneValue = cbxZone.SelectedValue
        End If


        ' Targets the row whose item_id is in txtID, and overwrites CreateDate and CreateUser with
        ' the current time and user.
        strsql = "Update item_detail set   item_name = '<item_name>',ZoneID = <ZoneID>,  Pointlow = <Pointlow>,CreateDate = '" & ObjGen.ChgDate(Now, 0) & "',Item_UnitID =<UnitID>,CreateUser = '<CreateUser>' where item_id = " & txtID.Text
        strsql = strsql.Replace("<item_name>", Me.txtName.Text.Replace("'", "''"))
        strsql = strsql.Replace("<ZoneID>", zoneValue)
        strsql = strsql.Replace("<Pointlow>", IIf(txtpoint.Text = "", 0, CInt(txtpoint.Text)) * factor)
        strsql = strsql.Replace("<CreateUser>", ShareValue.UserDetail(2))

        strsql = strsql.Replace("<UnitID>", find_UnitID)
        Return ObjAcc.ExecNonquery(strsql)
    End Function
    ''' <summary>
    ''' Two-step lookup: finds the smallunit name of the selected type 'B' unit, then returns the
    ''' UnitID of a type 'B' unit with that name, or 0 when nothing matches.
    ''' </summary>
    Public Function find_UnitID() As Integer
        Dim strsql As String = "select UnitID from Unit where UnitName in (select smallunit from Unit where UnitName = '" & cbxUnit.Text.Replace("'", "''") & "' and type = 'B') and type = 'B'"
        Dim dt_find As New DataTable
        dt_find = ObjAcc.GetDataTable(strsql, "")
        If dt_find.Rows.Count > 0 Then
            Return dt_find.Rows(0).Item("UnitID")

        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Removes the row whose item_id is in txtID; the delete button calls it only after the
    ''' relationship check passes.
    ''' </summary>
    Public Function DeleteItem() As Boolean

        Dim strsql As String = "select * from item_detail where item_name = '" & txtName.Text.Replace("'", "''") & "' "
        Dim dt As DataTable = ObjAcc.GetDataTable(strsql, "")
        Return ObjAcc.ExecNonquery("delete from item_detail " & _
                                "where item_id = " & Me.txtID.Text)
    End Function
    Public Function CheckRelate_Itemid() As Boolean

    End Function
    ''' <summary>
    ''' Type is set before validation because CheckName reads it; on success the inputs are reset
    ''' and the lists reloaded.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Type = "ADD"
        If validate_field() = False Then
            Exit Sub
        End If
        If NewItem() = True Then
            MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearAlldata()
            showdata()
        End If
    End Sub

    ''' <summary>
    ''' Resets only the text boxes; the combos keep their selection until showdata rebinds them.
    ''' txtpoint becomes "0", not empty, so validate_field accepts it.
    ''' </summary>
    Private Sub ClearAlldata()
        Me.Button1.Focus()
        txtID.Text = ""
        txtName.Text = ""
        txtpoint.Text = "0"
    End Sub
    ''' <summary>
    ''' Validation runs before the ID test, so with no row selected a name or duplicate message can
    ''' appear before the new-record message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "EDIT"
        If validate_field() = False Then
            Exit Sub
        End If
        If txtID.Text <> "" Then
            If UpdateItem() = True Then
                MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()
            End If
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Fills the cost history grid for the item in txtID, reusing the dt_item field and replacing
    ''' the item list held there.
    ''' </summary>
    Private Sub ShowItemCost()
        dgvIwp.Rows.Clear()
        Dim strsql As String
        strsql = "SELECT * from itemWithCost where item_id = " & Me.txtID.Text
        dt_item = ObjAcc.GetDataTable(strsql, "")
        If Not dt_item Is Nothing Then
            If dt_item.Rows.Count > 0 Then
                For i As Integer = 0 To dt_item.Rows.Count - 1
                    dgvIwp.Rows.Add()
                    dgvIwp.Rows(dgvIwp.Rows.Count - 1).Cells("Cost").Value = dt_item.Rows(i).Item("Cost")
                    dgvIwp.Rows(dgvIwp.Rows.Count - 1).Cells("CreateDate").Value = dt_item.Rows(i).Item("CreateDate")
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Header clicks arrive with RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellClick
        If e.RowIndex <> -1 Then
            Me.txtID.Text = dgvItem.Rows(e.RowIndex).Cells("item_id").Value.ToString
            Me.txtName.Text = dgvItem.Rows(e.RowIndex).Cells("item_name").Value.ToString 'ชื่อ
            Me.txtpoint.Text = dgvItem.Rows(e.RowIndex).Cells("Pointlow").Value.ToString
            ' Setting the text selects the matching unit, which find_matric and find_UnitID later
            ' read from cbxUnit.Text.
            Me.cbxUnit.Text = dgvItem.Rows(e.RowIndex).Cells("UnitName").Value.ToString
            old_unitname = dgvItem.Rows(e.RowIndex).Cells("UnitName").Value.ToString
            ' The zone is set only for a non-zero ID, so a row with zone 0 leaves the combo's
            ' previous zone selected.
            If dgvItem.Rows(e.RowIndex).Cells("ZoneID").Value <> 0 Then
                Me.cbxZone.SelectedValue = CInt(Val(dgvItem.Rows(e.RowIndex).Cells("ZoneID").Value))
            End If
            ShowItemCost()
        End If
    End Sub


    ''' <summary>
    ''' Deletes only when a row is selected and check_Relationship_item returns True; otherwise a
    ''' message explains that the item is used in recipes or held in stock.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text <> "" Then
            If Check_relate.check_Relationship_item("DeleteItem", CInt(txtID.Text)) = True Then
                If DeleteItem() = True Then
                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลวัตถุดิบนั้นได้ เนื่องจากวัตถุดิบดังกล่าว ถูกกำหนดเป็นส่วนประกอบในการปรุงอาหารบางรายการ หรือมีข้อมูลการจัดเก็บในคลังสินค้า ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refresh: clears the inputs and reloads the grid and combos.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closing the dialog hides it without disposing it, so its fields keep their values if it is
        ' shown again.
        ' ControlBox is off, so this button is the way out.
        Me.Close()
        ' shadow_frm is hidden and shown again before frm_Bevstock is shown, in that order.
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Bevstock.Show()

    End Sub

    ''' <summary>
    ''' Opens the item list modally; an itemID of 0 means nothing was chosen, otherwise the ID is
    ''' kept as text in GroupBox1.Tag.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmItemList.ShowDialog()
        frmItemList.txtName.Text = ""
        If frmItemList.itemID = 0 Then
        Else
            GroupBox1.Tag = CStr(frmItemList.itemID)

        End If


    End Sub

    ''' <summary>
    ''' Enter passes through unchecked; every other key goes to ObjGen.chkNumericKeyPress.
    ''' </summary>
    Private Sub txtpoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpoint.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    ''' <summary>
    ''' validate_field sends focus here when txtName is empty, since the item name is entered
    ''' through this search dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SearchBev.ShowDialog()
    End Sub
End Class
