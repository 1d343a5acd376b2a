''' <summary>
''' Maintains stock for units of type 'B'. It fills the unit combo from Unit, shows Inventory totals
''' in dgvStock and AdjustItem history in dgvTran, and writes the item, quantity, cost and unit
''' entered on the form. Add, edit and delete each call CheckNum first, which loads the stored
''' Amount, Real_Qty and UnitID into OldAmount, OldReal_Qty and Oldunit for the writers that follow.
''' Quantities are multiplied by the chosen unit's QuantityperUnit before storage, and every change
''' to Inventory is paired with AdjustItem rows. Adds and edits also log a per-unit cost to
''' ItemwithCost, and after each action the fields are cleared and the grids are reloaded.
''' </summary>
Public Class frmInventory1
    Dim EngClass As New EngClass
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Shared result table reassigned by init, showdata and showdata_trans; find_matric,
    ''' find_UnitID and CheckNum use their own local tables instead.
    ''' </summary>
    Dim dt As New DataTable
    Dim Num As Integer
    ''' <summary>
    ''' qty, CostItem and cpu are set together by CostPerItem; only cpu is read afterwards, by
    ''' InItem.
    ''' </summary>
    Dim qty As Double = 0
    Dim CostItem As Double
    Dim cpu As Double
    Dim ObjGen As New General
    ''' <summary>
    ''' Unit name taken from the clicked stock row; its factor decides whether the selected unit's
    ''' factor is applied in UpdateNum, ReplaceNum and ReplaceTran.
    ''' </summary>
    Dim old_unitname As String = ""
    Dim old_unitid As Integer = 0
    ''' <summary>
    ''' Stored UnitID loaded by CheckNum (0 when the item has no Inventory row). The add path
    ''' compares against it, and the reversing history rows carry it.
    ''' </summary>
    Dim Oldunit As Integer = 0
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the matching toolbar handlers before validation runs.
    ''' </summary>
    Public Type As String
    Public OldNum As Double
    ''' <summary>
    ''' OldAmount and OldReal_Qty hold the stored totals read by CheckNum, or 0 when there is no
    ''' row. The add path sums onto them, while edit and delete negate them.
    ''' </summary>
    Public OldAmount As Double
    Public OldReal_Qty As Double
    ''' <summary>
    ''' Labels are switched first, then the form is centred. The units are bound before ClearAlldata
    ''' resets the fields and before both grids load.
    ''' </summary>
    Private Sub frmInventory1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmInventory1()
        End If
        Dim FromAlert As New FormFader
        FromAlert.SetscreenCenter(Me)
        init()
        ClearAlldata()
        showdata()
        showdata_trans()
    End Sub

    ''' <summary>
    ''' Binds distinct type 'B' units to the combo and selects the first one. With no units, setting
    ''' SelectedIndex to 0 throws, and the catch shows the message and stack trace instead.
    ''' </summary>
    Private Sub init()
        Dim sql As String = "select distinct UnitName,UnitID from Unit where type = 'B' order by UnitName "

        Try
            dt = ObjAcc.GetDataTable(sql, "tb1")
            cbxUnit.DataSource = dt
            cbxUnit.DisplayMember = "UnitName"
            cbxUnit.ValueMember = "UnitID"
            cbxUnit.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Both branches bind the table, so an empty result still clears the grid. Because the WHERE
    ''' clause tests Unit.type after a LEFT JOIN, rows with no matching Unit are dropped.
    ''' </summary>
    Private Sub showdata()
        Dim sql As String = "SELECT  A.item_id,B.item_name, 'คลังเครื่องดื่ม' as Cname, A.Real_Qty, smallunit,A.Amount,A.AvgCost, B.Pointlow, E.ZoneName,Unit.UnitID FROM ((Inventory AS A INNER JOIN item_detail AS B ON A.item_id = B.item_id)  LEFT JOIN StockZone AS E ON B.ZoneID = E.ZoneID) left JOIN Unit ON A.UnitID = Unit.UnitID where Unit.type = 'B'"
        dt = ObjAcc.GetDataTable(sql, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count <> 0 Then
                dgvStock.DataSource = dt
            Else
                dgvStock.DataSource = dt
            End If
        End If
    End Sub

    ''' <summary>
    ''' History view with the same unit filter as showdata, so only AdjustItem rows whose unit is
    ''' type 'B' appear.
    ''' </summary>
    Private Sub showdata_trans()
        Dim sql As String = "SELECT AdjustItem.item_id, item_detail.item_name, 'คลังเครื่องดื่ม' as Cname,AdjustItem.Real_Qty,smallunit,AdjustItem.Amount, AdjustItem.AvgCost, AdjustItem.CreateDate, AdjustItem.Remark ,AdjustItem.CreateUser FROM (AdjustItem INNER JOIN item_detail ON AdjustItem.item_id = item_detail.item_id) left JOIN Unit ON AdjustItem.UnitID = Unit.UnitID  where Unit.type = 'B'"
        dt = ObjAcc.GetDataTable(sql, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count <> 0 Then
                dgvTran.DataSource = dt
            Else
                dgvTran.DataSource = dt
            End If
        End If

    End Sub

    ''' <summary>
    ''' Requires item text other than "" or "0", and fills empty quantity and cost with 0 so later
    ''' CDbl calls get a number. Only the exact text "0" is rejected for quantity, so "0.0" passes,
    ''' while a cost of 0 is allowed.
    ''' </summary>
    Function validate_field() As Boolean
        If cbxItem.Text = "" Or cbxItem.Text = "0" Then
            MessageBox.Show("กรุณาระบุชื่อวัตถุดิบโดยใช้ปุ่มค้นหา!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cbxItem.Focus()
            Return False
        End If
        If cbxItem.Text = "" Then cbxItem.Text = 0
        If txtQuanlity.Text = "" Then txtQuanlity.Text = 0
        If txtCost.Text = "" Then txtCost.Text = 0
        If txtQuanlity.Text = "" Or txtQuanlity.Text = "0" Then
            MessageBox.Show("กรุณาระบุปริมาณวัตถุดิบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtQuanlity.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds the entered cost and scaled quantity onto the totals CheckNum loaded and rewrites the
    ''' row. The selected unit's factor is applied only when it differs from the factor of the unit
    ''' clicked in the grid.
    ''' </summary>
    Function UpdateNum() As Boolean
        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql As String
        Dim matric As Integer = 1
        If Me.find_matric(cbxUnit.Text) = Me.find_matric(old_unitname) Then
            matric = 1
        Else
            matric = Me.find_matric(cbxUnit.Text)
        End If

        ' Example: 200 + 100 = 300, and 40 + 2 × 10 = 60, giving AvgCost 5.00.
        Amount = OldAmount + CDbl(txtCost.Text)
        real_qty = OldReal_Qty + CDbl(txtQuanlity.Text) * matric
        If Amount <> 0 And real_qty <> 0 Then
            ' Format with "00.00" rounds to two places before conversion to Decimal; for example
            ' 100 / 3 is stored as 33.33. A zero amount or quantity stores 0 and avoids the
            ' division.
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If

        sql = ""
        sql = "Update Inventory SET Amount = <Amount> ,AvgCost = <AvgCost>,Real_Qty = <real_qty>,UnitID = <UnitID> where item_id = " & Me.tbxItemId.Text & ""
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<real_qty>", real_qty)
        ' Stores the UnitID of the selected unit's smallest unit, as resolved by find_UnitID.
        sql = sql.Replace("<UnitID>", Me.find_UnitID(cbxUnit.Text))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Overwrites the stored totals with the entered values instead of adding to them. Example:
    ''' cost 90 and quantity 3 of a unit with factor 12, whose factor differs from the old unit's,
    ''' store Real_Qty 36 and AvgCost 2.50.
    ''' </summary>
    Function ReplaceNum() As Boolean
        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql As String
        Dim matric As Long = 1
        If Me.find_matric(cbxUnit.Text) = Me.find_matric(old_unitname) Then
            matric = 1
        Else
            matric = Me.find_matric(cbxUnit.Text)
        End If

        Amount = CDbl(txtCost.Text)
        real_qty = CDbl(txtQuanlity.Text) * matric
        If Amount <> 0 And real_qty <> 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If

        sql = ""
        sql = "Update Inventory SET Amount = <Amount> ,AvgCost = <AvgCost>,Real_Qty = <real_qty>,UnitID = <UnitID> where item_id = " & Me.tbxItemId.Text & ""
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<real_qty>", real_qty)
        sql = sql.Replace("<UnitID>", Me.find_UnitID(cbxUnit.Text))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Returns QuantityperUnit from the first unit with this name, or 1 when none matches, so an
    ''' empty or unknown name leaves quantities unscaled. Apostrophes are doubled to keep the SQL
    ''' literal intact.
    ''' </summary>
    Public Function find_matric(ByVal var_unitname As String) As Integer
        Dim sql As String = "select QuantityperUnit from Unit where UnitName = '" & Replace(var_unitname, "'", "''") & "'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then

            Return dt.Rows(0).Item("QuantityperUnit")
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Two-step lookup: it finds the smallunit name of the named type 'B' unit, then returns the
    ''' UnitID of the type 'B' unit with that name. The result is 0 when either step finds nothing.
    ''' </summary>
    Public Function find_UnitID(ByVal var_unitname As String) As Integer
        Dim sql As String = "select UnitID from Unit where UnitName in (select smallunit from Unit where UnitName = '" & Replace(var_unitname, "'", "''") & "' and type = 'B') and type = 'B'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item("UnitID")
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Creates the Inventory row for an item with no stock yet. Unlike the update paths, it always
    ''' applies the selected unit's factor, because there is no previous unit to compare with.
    ''' </summary>
    Function NewIn() As Boolean
        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql As String
        Dim UnitID As Integer
        Dim matric As Long = 1
        matric = Me.find_matric(cbxUnit.Text)
        Amount = CDbl(txtCost.Text)
        real_qty = CDbl(txtQuanlity.Text) * matric
        If Amount <> 0 And real_qty <> 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If
        UnitID = 0
        ' An empty unit combo leaves UnitID at 0.
        If cbxUnit.Text <> "" Then UnitID = Me.find_UnitID(cbxUnit.Text)

        sql = "Insert Into Inventory(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", real_qty)
        sql = sql.Replace("<UnitID>", UnitID)
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Logs the entered values, not the running totals, to AdjustItem. The history row therefore
    ''' holds the increment even when UpdateNum has just summed the totals.
    ''' </summary>
    Function NewTran() As Boolean
        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql As String
        Dim UnitID As Integer
        Dim matric As Long = 1
        matric = Me.find_matric(cbxUnit.Text)
        Amount = CDbl(txtCost.Text)
        real_qty = CDbl(txtQuanlity.Text) * matric
        ' Here the quantity must be positive, so a negative scaled quantity logs AvgCost 0 rather
        ' than a computed average.
        If Amount <> 0 And real_qty > 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If
        UnitID = 0
        If cbxUnit.Text <> "" Then UnitID = Me.find_UnitID(cbxUnit.Text)
        sql = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", real_qty)
        sql = sql.Replace("<UnitID>", UnitID)
        Return ObjAcc.ExecNonquery(sql)

    End Function

    ''' <summary>
    ''' Writes two AdjustItem rows: first one that reverses the stored totals under the stored unit,
    ''' then one with the new values. Only the second insert's result is returned.
    ''' </summary>
    Function ReplaceTran() As Boolean

        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql As String
        Dim UnitID As Integer
        ' Example: old 200 over 40 gives Amount -200, Real_Qty -40 and AvgCost 5.00. The two
        ' negatives cancel, so the average stays positive.
        Amount = OldAmount * -1
        real_qty = OldReal_Qty * -1
        If Amount <> 0 And real_qty <> 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If
        UnitID = 0
        ' Oldunit comes from the CheckNum call made by the edit handler, so the reversal keeps the
        ' unit the old totals were stored in.
        If cbxUnit.Text <> "" Then UnitID = Me.Oldunit
        sql = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", real_qty)
        sql = sql.Replace("<UnitID>", UnitID)
        ObjAcc.ExecNonquery(sql)
        Dim matric As Long = 1

        ' Same factor rule as ReplaceNum, so this history row matches the quantity ReplaceNum just
        ' stored.
        If Me.find_matric(cbxUnit.Text) = Me.find_matric(old_unitname) Then
            matric = 1
        Else
            matric = Me.find_matric(cbxUnit.Text)
        End If
        Amount = CDbl(txtCost.Text)
        real_qty = CDbl(txtQuanlity.Text) * matric
        If Amount <> 0 And real_qty > 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If
        UnitID = 0
        If cbxUnit.Text <> "" Then UnitID = Me.find_UnitID(cbxUnit.Text)
        sql = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", real_qty)
        sql = sql.Replace("<UnitID>", UnitID)
        Return ObjAcc.ExecNonquery(sql)

    End Function

    ''' <summary>
    ''' Records a negated history line for the stored stock row, then deletes that row.
    ''' </summary>
    Function DelTran() As Boolean

        Dim Amount As Double
        Dim AvgCost As Decimal
        Dim real_qty As Double
        Dim sql, sql2 As String
        Dim UnitID As Integer

        ' Reloads the stored values for the current item id. If no row exists, the Old fields stay
        ' 0 and the history row records zeros.
        CheckNum()
        ' Example: a stored cost of 150 over 30 gives Amount -150, Real_Qty -30 and AvgCost 5.00.
        Amount = OldAmount * -1
        real_qty = OldReal_Qty * -1
        If Amount <> 0 And real_qty <> 0 Then
            AvgCost = Format(CDbl(Amount / real_qty), "00.00")
        Else
            AvgCost = 0
        End If
        UnitID = 0
        If cbxUnit.Text <> "" Then UnitID = Me.Oldunit
        sql = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", real_qty)
        sql = sql.Replace("<UnitID>", UnitID)
        ObjAcc.ExecNonquery(sql)
        sql2 = ""
        sql2 = "delete  from Inventory where item_id = " & Me.tbxItemId.Text & ""
        ' The result reflects only the delete; the history insert's result is not checked.
        Return ObjAcc.ExecNonquery(sql2)

    End Function

    ''' <summary>
    ''' The return value is inverted: True means no Inventory row exists, and False means one was
    ''' found and its values were loaded. The Old fields are reset first, so values from an earlier
    ''' item never carry over.
    ''' </summary>
    Function CheckNum() As Boolean
        Dim sql As String = ""
        OldAmount = 0
        OldReal_Qty = 0
        Oldunit = 0
        sql = "select item_id,Real_Qty ,Amount,UnitID from Inventory where item_id = " & Me.tbxItemId.Text & ""
        Dim dt As DataTable = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            OldAmount = dt.Rows(0).Item("Amount")
            OldReal_Qty = dt.Rows(0).Item("Real_Qty")
            Oldunit = dt.Rows(0).Item("UnitID")
            Return False
        Else
            Return True

        End If

    End Function

    ''' <summary>
    ''' Per-unit cost of the entered quantity, without the unit factor; for example, cost 90 and
    ''' quantity 3 give cpu 30. A quantity of zero or less gives 0.
    ''' </summary>
    Private Sub CostPerItem()

        qty = CDbl(txtQuanlity.Text)
        CostItem = CDbl(txtCost.Text)

        If qty > 0 Then
            cpu = (1 * CostItem) / qty
        Else
            cpu = 0
        End If

    End Sub

    ''' <summary>
    ''' Records cpu, so CostPerItem must run before this within the same action.
    ''' </summary>
    Function InItem() As Boolean
        Dim sql As String = "Insert Into ItemwithCost(item_id,Cost,CreateDate,CreateUser)values(<item_id>,<Cost>,'" & ObjGen.ChgDate(Now, False) & "','<CreateUser>')"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Cost>", cpu)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))

        Return ObjAcc.ExecNonquery(sql)
    End Function
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "ADD"
        If validate_field() = False Then
            Exit Sub
        End If

        CostPerItem()
        If CheckNum() = False Then
            ' Stock is only added when the selected unit resolves to the same smallest UnitID as
            ' the stored row; otherwise the user is warned and nothing is written.
            If Me.find_UnitID(cbxUnit.Text) = Me.Oldunit Then
                If UpdateNum() Then
                    ' Each step runs only if the previous one succeeded, and the success message
                    ' shows only when the whole chain succeeds.
                    If NewTran() = True Then
                        If InItem Then
                            MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    End If
                End If
            Else
                MessageBox.Show("ไม่สามารถเพิ่มข้อมูลได้!!หน่วยที่คุณระบุมีหน่วยเล็กที่สุด ต่างกับหน่วยที่เคยถูกเก็บในฐานข้อมูล!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If NewIn() = True Then
                If NewTran() = True Then
                    If InItem Then
                        MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End If
            End If
        End If
        ' Fields and grids are reset whatever the outcome, including after the unit warning.
        ClearAlldata()
        showdata()
        showdata_trans()

    End Sub

    ''' <summary>
    ''' Also calls init, which rebinds the unit combo and selects its first unit again.
    ''' </summary>
    Private Sub ClearAlldata()
        tbxItemId.Text = ""
        cbxItem.Text = ""
        txtQuanlity.Text = "0"
        txtCost.Text = "0.00"
        CheckBox1.Checked = False
        init()

    End Sub


    ''' <summary>
    ''' Resets the fields and reloads only the stock grid; the history grid is left as it is.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ClearAlldata()
        showdata()
    End Sub



    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closing the dialog hides it without disposing it, so it keeps its state for the next Show.
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Bevstock.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

    End Sub

    Private Sub dgvStock_CellClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock.CellClick
        ' A RowIndex of -1 is the header row and is ignored.
        If e.RowIndex <> -1 Then

            cbxItem.Text = dgvStock.Rows(e.RowIndex).Cells("item_name").Value.ToString

            txtQuanlity.Text = dgvStock.Rows(e.RowIndex).Cells("Real_Qty").Value.ToString
            cbxUnit.Text = dgvStock.Rows(e.RowIndex).Cells("smallunit").Value.ToString
            txtCost.Text = dgvStock.Rows(e.RowIndex).Cells("Amount").Value.ToString
            ' Assigned after Text, so the stored UnitID decides the selection whenever that id is
            ' in the bound list.
            cbxUnit.SelectedValue = dgvStock.Rows(e.RowIndex).Cells("UnitID").Value
            tbxItemId.Text = dgvStock.Rows(e.RowIndex).Cells("item_id").Value.ToString
            ' Kept for the unit comparison in UpdateNum, ReplaceNum and ReplaceTran.
            old_unitname = dgvStock.Rows(e.RowIndex).Cells("smallunit").Value.ToString
            old_unitid = CInt(dgvStock.Rows(e.RowIndex).Cells("UnitID").Value.ToString)

        End If

    End Sub

    Private Sub txtQuanlity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuanlity.KeyPress
        ' Enter is let through before the numeric key filter; txtCost_KeyPress does the same.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Sets frmItemList.type to "Inventory_Bev" before showing it modally.
        frmItemList.type = "Inventory_Bev"
        frmItemList.ShowDialog()


    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Type = "EDIT"
        If validate_field() = False Then
            Exit Sub
        End If

        CostPerItem()
        ' Editing needs an existing Inventory row. ReplaceNum overwrites it, then ReplaceTran logs
        ' the reversal and the new values.
        If CheckNum() = False Then
            If Me.ReplaceNum Then
                If ReplaceTran() Then
                    If InItem() Then

                        MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            ClearAlldata()
            showdata()
            showdata_trans()
        Else
            MessageBox.Show("ยังไม่เคยมีข้อมูลรายการนี้ในฐานข้อมูลกรุณา กดปุ่มบันทึกรายการใหม่แทน")
        End If


    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' An empty or "0" item id means no row has been chosen, so nothing is deleted.
        If Me.tbxItemId.Text = "" Or Me.tbxItemId.Text = "0" Then
            MessageBox.Show("โปรดเลือกข้อมูลที่ต้องการจะลบก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The grids reload only after a successful delete; otherwise an error message is shown and
        ' the fields are kept.
        If Me.DelTran = True Then
            ClearAlldata()
            showdata()
            showdata_trans()
        Else
            MessageBox.Show("ไม่สามารถลบข้อมูลได้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub
End Class
