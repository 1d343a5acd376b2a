Imports POS_Restaurant.Manage
Public Class frmInventory
    ''' <summary>
    ''' Holds the English caption routine that the Load handler runs when the shared language
    ''' setting is English.
    ''' </summary>
    Dim EngClass As New EngClass
    Public Type As String
    ''' <summary>
    ''' OldAmount, OldReal_Qty and Oldunit are loaded by CheckNum from the item's current Inventory
    ''' row. UpdateNum, ReplaceTran and DelTran then read them, and the add handler compares against
    ''' Oldunit.
    ''' </summary>
    Public OldNum As Double
    Public OldAmount As Double
    Public OldReal_Qty As Double
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Shared by init, showdata and showdata_trans, which each replace it in turn. Binding a
    ''' control keeps the table object, so the unit combo keeps its table after the field is
    ''' reassigned.
    ''' </summary>
    Dim dt As New DataTable
    Dim Num As Integer
    ''' <summary>
    ''' qty, CostItem and cpu are filled only by CostPerItem. InItem reads cpu afterwards.
    ''' </summary>
    Dim qty As Double = 0
    Dim CostItem As Double
    Dim cpu As Double
    Dim ObjGen As New General
    ''' <summary>
    ''' The unit name and id of the stock row last clicked in the grid. The update and replace paths
    ''' compare its quantity-per-unit factor with the factor of the unit now chosen.
    ''' </summary>
    Dim old_unitname As String = ""
    Dim old_unitid As Integer = 0
    Dim Oldunit As Integer

    Private Sub frmInventory1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English captions are applied first, so that the data bound afterwards appears under
        ' the final layout.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmInventory()
        End If
        Dim objf As New FormFader
        objf.SetscreenCenter(Me)
        Call init()
        ' ClearAlldata calls init again, so the unit list is bound twice during Load.
        Call ClearAlldata()
        Call showdata()
        Call showdata_trans()
    End Sub

    Private Sub init()
        Dim sql As String = "select distinct UnitName,UnitID from Unit where type = 'F' order by UnitName "
        Try
            dt = ObjAcc.GetDataTable(sql, "tb1")
            cbxUnit.DataSource = dt
            cbxUnit.DisplayMember = "UnitName"
            cbxUnit.ValueMember = "UnitID"
            ' Selecting index 0 on an empty unit list throws. The Catch below then shows the
            ' message and stack trace instead of stopping the form.
            cbxUnit.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub

    Private Sub showdata()
        ' Lists stock rows whose unit has type 'F'. Cname is a constant text column, so every row
        ' shows the same store name.
        Dim stockSQL As String = "SELECT  A.item_id,B.item_name, 'คลังอาหาร' as Cname, A.Real_Qty, smallunit,A.Amount,A.AvgCost, B.Pointlow, E.ZoneName,Unit.UnitID FROM ((Inventory AS A INNER JOIN item_detail AS B ON A.item_id = B.item_id)  LEFT JOIN StockZone AS E ON B.ZoneID = E.ZoneID) left JOIN Unit ON A.UnitID = Unit.UnitID where Unit.type = 'F'"
        dt = ObjAcc.GetDataTable(stockSQL, "")

        ' Both branches bind the table, so an empty result still replaces the grid contents and
        ' clears old rows. Only a Nothing result leaves the grid unchanged.
        If Not dt Is Nothing Then
            If dt.Rows.Count <> 0 Then
                dgvStock.DataSource = dt
            Else
                dgvStock.DataSource = dt
            End If
        End If
    End Sub

    Private Sub showdata_trans()
        ' Lists the AdjustItem log for food units, with date, remark and user, in the order the
        ' database returns it.
        Dim tranSQL As String = "SELECT AdjustItem.item_id, item_detail.item_name,  'คลังอาหาร' as Cname,AdjustItem.Real_Qty,smallunit,AdjustItem.Amount, AdjustItem.AvgCost, AdjustItem.CreateDate, AdjustItem.Remark ,AdjustItem.CreateUser FROM (AdjustItem INNER JOIN item_detail ON AdjustItem.item_id = item_detail.item_id) left JOIN Unit ON AdjustItem.UnitID = Unit.UnitID  where Unit.type = 'F' "
        dt = ObjAcc.GetDataTable(tranSQL, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count <> 0 Then
                dgvTran.DataSource = dt
            Else
                dgvTran.DataSource = dt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False and moves focus to the first bad field. Blank quantity and cost boxes are set
    ''' to 0 before the quantity check, so the later CDbl calls never receive empty text.
    ''' </summary>
    Function validate_field() As Boolean
        If cbxItem.Text = "" Or cbxItem.Text = "0" Then
            MessageBox.Show("กรุณาระบุชื่อวัตถุดิบโดยใช้ปุ่มค้นหา!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cbxItem.Focus()
            Return False
        End If

        If cbxItem.Text = "" Then
            cbxItem.Text = 0
        End If

        If txtQuanlity.Text = "" Then
            txtQuanlity.Text = 0
        End If

        If txtCost.Text = "" Then
            txtCost.Text = 0
        End If

        ' A blank quantity was turned into 0 just above, so it is rejected here. A blank cost
        ' stays 0 and is accepted.
        If txtQuanlity.Text = "" Or txtQuanlity.Text = "0" Then
            MessageBox.Show("กรุณาระบุปริมาณวัตถุดิบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtQuanlity.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Adds the entered quantity and cost to the stored stock. Example: stored amount 100 for 10
    ''' units, new cost 50 for 5 units with factor 1, gives amount 150, quantity 15 and AvgCost
    ''' 150/15 = 10.00.
    ''' </summary>
    Function UpdateNum() As Boolean
        Dim Num As Long = 1
        ' When the chosen unit has the same quantity-per-unit as the unit clicked in the grid, the
        ' quantity is used as entered. Otherwise it is multiplied by the chosen unit's factor, for
        ' example 2 of a unit with factor 12 adds 24.
        If find_matric(cbxUnit.Text) = find_matric(old_unitname) Then
            Num = 1
        Else
            Num = find_matric(cbxUnit.Text)
        End If

        Dim NewAmount As Double = OldAmount + CDbl(txtCost.Text)
        Dim New_qty As Double = OldReal_Qty + (CDbl(txtQuanlity.Text) * Num)
        Dim NewAvgCost As Decimal
        If NewAmount <> 0 And New_qty <> 0 Then
            ' Format rounds to two decimals and pads the integer part to two digits, for example
            ' 3.456 becomes "03.46". The text is then stored as a Decimal.
            NewAvgCost = Format((NewAmount / New_qty), "00.00")
        Else
            NewAvgCost = 0.0
        End If
        Dim sqlNum As String = ""
        ' The placeholders are filled with the numbers turned into text. The row is picked by the
        ' item id from tbxItemId, and its unit is changed to the smallest unit that find_UnitID
        ' returns.
        sqlNum = "Update Inventory SET Amount = <Amount> ,AvgCost = <AvgCost>,Real_Qty = <real_qty>,UnitID = <UnitID> where item_id = " & tbxItemId.Text & ""
        sqlNum = sqlNum.Replace("<Amount>", NewAmount)
        sqlNum = sqlNum.Replace("<AvgCost>", NewAvgCost)
        sqlNum = sqlNum.Replace("<real_qty>", New_qty)
        sqlNum = sqlNum.Replace("<UnitID>", find_UnitID(cbxUnit.Text))
        Return ObjAcc.ExecNonquery(sqlNum)
    End Function

    ''' <summary>
    ''' Works like UpdateNum, but the entered values overwrite the stored stock instead of being
    ''' added to it. Editing 200 for 4 units with factor 1 sets the row to amount 200, quantity 4
    ''' and AvgCost 50.00.
    ''' </summary>
    Function ReplaceNum() As Boolean
        Dim Num As Long = 1
        If find_matric(cbxUnit.Text) = find_matric(old_unitname) Then
            Num = 1
        Else
            Num = find_matric(cbxUnit.Text)
        End If

        Dim NewAmount As Double = CDbl(txtCost.Text)
        Dim New_qty As Double = (CDbl(txtQuanlity.Text) * Num)
        Dim NewAvgCost As Decimal
        If NewAmount <> 0 And New_qty <> 0 Then
            NewAvgCost = Format((NewAmount / New_qty), "00.00")
        Else
            NewAvgCost = 0.0
        End If
        Dim sqlNum As String = ""
        sqlNum = "Update Inventory SET Amount = <Amount> ,AvgCost = <AvgCost>,Real_Qty = <real_qty>,UnitID = <UnitID> where item_id = " & tbxItemId.Text & ""
        sqlNum = sqlNum.Replace("<Amount>", NewAmount)
        sqlNum = sqlNum.Replace("<AvgCost>", NewAvgCost)
        sqlNum = sqlNum.Replace("<real_qty>", New_qty)
        sqlNum = sqlNum.Replace("<UnitID>", find_UnitID(cbxUnit.Text))
        Return ObjAcc.ExecNonquery(sqlNum)
    End Function

    ''' <summary>
    ''' Returns QuantityperUnit from the first Unit row with this name, of any type, or 1 when no
    ''' row matches. Apostrophes are doubled so the name stays inside the quoted literal.
    ''' </summary>
    Function find_matric(ByVal var_unitname As String) As Integer
        Dim sql As String = "select QuantityperUnit from Unit where UnitName = '" & Replace(var_unitname, "'", "''") & "'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("QuantityperUnit")
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Looks up the named food unit, reads its smallunit name, and returns the UnitID of the food
    ''' unit with that name. It returns 0 when there is no match, so stock rows always carry the id
    ''' of the smallest unit.
    ''' </summary>
    Function find_UnitID(ByVal var_unitname As String) As Integer
        Dim sql As String = "select UnitID from Unit where UnitName in (select smallunit from Unit where UnitName = '" & Replace(var_unitname, "'", "''") & "' and type = 'F') and type = 'F'"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("UnitID")
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Creates the Inventory row for an item that has no stock yet. The quantity is always
    ''' multiplied by the chosen unit's factor, because there is no earlier unit to compare with.
    ''' </summary>
    Function NewIn() As Boolean
        Dim Num As Long = 1
        Num = find_matric(cbxUnit.Text)
        Dim newAmount As Double = CDbl(txtCost.Text)
        Dim new_qty As Double = (CDbl(txtQuanlity.Text) * Num)
        Dim newAvgCost As Decimal
        If newAmount <> 0 AndAlso new_qty <> 0 Then
            newAvgCost = Format((newAmount / new_qty), "00.00")
        Else
            newAvgCost = 0.0
        End If

        ' Stays 0 when no unit text is chosen, and that 0 is written as the row's UnitID.
        Dim _UnitID As Integer = 0
        If cbxUnit.Text <> "" Then
            _UnitID = find_UnitID(cbxUnit.Text)
        End If

        ' The create date is formatted by ObjGen.ChgDate. The user value is taken from index 2 of
        ' ShareValue.UserDetail.
        Dim sqlin As String = "Insert Into Inventory(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sqlin = sqlin.Replace("<item_id>", tbxItemId.Text)
        sqlin = sqlin.Replace("<Amount>", newAmount)
        sqlin = sqlin.Replace("<AvgCost>", newAvgCost)
        sqlin = sqlin.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sqlin = sqlin.Replace("<Real_Qty>", new_qty)
        sqlin = sqlin.Replace("<UnitID>", _UnitID)
        Return ObjAcc.ExecNonquery(sqlin)
    End Function

    ''' <summary>
    ''' Writes one AdjustItem log entry for the entered quantity and cost, converted by the unit
    ''' factor in the same way as NewIn.
    ''' </summary>
    Function NewTran() As Boolean
        Dim Num As Long = 1
        Num = find_matric(cbxUnit.Text)
        Dim Amount As Double = CDbl(txtCost.Text)
        Dim Real_Qty As Double = (CDbl(txtQuanlity.Text) * Num)
        Dim AvgCost As Decimal
        ' Requires a positive quantity, so a negative quantity is logged with AvgCost 0.
        If Amount <> 0 AndAlso Real_Qty > 0 Then
            AvgCost = Format((Amount / Real_Qty), "00.00")
        Else
            AvgCost = 0.0
        End If

        Dim UnitID As Integer = 0
        If cbxUnit.Text <> "" Then
            UnitID = find_UnitID(cbxUnit.Text)
        End If

        Dim sql As String = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", Real_Qty)
        sql = sql.Replace("<UnitID>", UnitID)
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Edits are logged as two entries. The first cancels the stored values and the second records
    ''' the values now entered, so adding up the log gives the edited stock.
    ''' </summary>
    Function ReplaceTran() As Boolean
        'เสต็บแรก บันทับค่าเดิม ด้วยค่าตรงข้ามก่อน
        Dim Amount As Double = (OldAmount * -1)
        Dim Real_Qty As Double = (OldReal_Qty * -1)
        Dim AvgCost As Decimal
        ' The amount and the quantity are both negated, so the average stays positive. For
        ' example, -150 / -15 gives 10.00.
        If Amount <> 0 AndAlso Real_Qty <> 0 Then
            AvgCost = Format((Amount / Real_Qty), "00.00")
        Else
            AvgCost = 0.0
        End If

        Dim UnitID As Integer = 0
        If cbxUnit.Text <> "" Then
            ' The reversing entry uses the unit stored in the Inventory row, not the unit now
            ' selected.
            UnitID = Oldunit
        End If

        Dim sql As String = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", Real_Qty)
        sql = sql.Replace("<UnitID>", UnitID)
        ' This insert's result is not checked. The function's return value reports only the second
        ' insert.
        ObjAcc.ExecNonquery(sql)

        'เสต็บที่สอง ค่าที่ถูกต้อง Insert ลงไป 
        Dim Num As Long = 1
        If find_matric(cbxUnit.Text) = find_matric(old_unitname) Then
            Num = 1
        Else
            Num = find_matric(cbxUnit.Text)
        End If
        ' Amount is assigned straight from the text box, so the text is converted implicitly,
        ' while the quantity goes through CDbl.
        Amount = txtCost.Text
        Real_Qty = (CDbl(txtQuanlity.Text) * Num)
        If Amount <> 0 AndAlso Real_Qty > 0 Then
            AvgCost = Format((Amount / Real_Qty), "00.00")
        Else
            AvgCost = 0.0
        End If
        UnitID = 0
        If cbxUnit.Text <> "" Then
            UnitID = find_UnitID(cbxUnit.Text)
        End If
        sql = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", Real_Qty)
        sql = sql.Replace("<UnitID>", UnitID)
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' CheckNum runs first so that the Old values belong to this item and not to an earlier action.
    ''' When no Inventory row exists, they stay 0 and a zero entry is logged.
    ''' </summary>
    Function DelTran() As Boolean
        CheckNum()
        Dim Amount As Double = OldAmount * -1
        Dim Real_Qty As Double = OldReal_Qty * -1

        Dim AvgCost As Decimal
        If Amount <> 0 AndAlso Real_Qty <> 0 Then
            AvgCost = Format((Amount / Real_Qty), "00.00")
        Else
            AvgCost = 0.0
        End If

        Dim UnitID As Integer = 0
        If cbxUnit.Text <> "" Then
            UnitID = Oldunit
        End If

        Dim sql As String = "Insert Into AdjustItem(item_id,Amount,AvgCost,CreateDate,CreateUser,Real_Qty,UnitID)values('<item_id>',<Amount>,<AvgCost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<Real_Qty>,<UnitID>)"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Amount>", Amount)
        sql = sql.Replace("<AvgCost>", AvgCost)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<Real_Qty>", Real_Qty)
        sql = sql.Replace("<UnitID>", UnitID)
        ObjAcc.ExecNonquery(sql)

        Dim sqldel As String
        sqldel = ""
        ' Only the result of this delete is returned, after the reversing log entry has been
        ' written.
        sqldel = "delete  from Inventory where item_id = " & tbxItemId.Text & ""
        Return ObjAcc.ExecNonquery(sqldel)
    End Function

    ''' <summary>
    ''' Returns True when the item has no Inventory row, which means it is new, and False when a row
    ''' exists. The Old fields are reset first so that a missing row never leaves stale values.
    ''' </summary>
    Function CheckNum() As Boolean
        Dim sqlNum As String = ""
        OldAmount = 0.0
        OldReal_Qty = 0.0
        Oldunit = 0

        sqlNum = "select item_id,Real_Qty ,Amount,UnitID from Inventory where item_id = " & tbxItemId.Text & ""
        Dim dt As DataTable = ObjAcc.GetDataTable(sqlNum, "")
        If dt.Rows.Count > 0 Then
            OldAmount = dt.Rows(0)("Amount")
            OldReal_Qty = dt.Rows(0)("Real_Qty")
            Oldunit = dt.Rows(0)("UnitID")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Cost per entered unit, before any unit factor is applied. A cost of 50 for 5 units gives 10,
    ''' and a quantity of 0 or less gives 0.
    ''' </summary>
    Private Sub CostPerItem()
        qty = CDbl(txtQuanlity.Text)
        CostItem = CDbl(txtCost.Text)
        If qty > 0 Then
            cpu = 1 * CostItem / qty
        Else
            cpu = 0
        End If
    End Sub

    ''' <summary>
    ''' Logs cpu for the item in ItemwithCost. CostPerItem must run before this, or the previous cpu
    ''' value is written.
    ''' </summary>
    Function InItem() As Boolean
        Dim sql As String
        sql = "Insert Into ItemwithCost(item_id,Cost,CreateDate,CreateUser)values(<item_id>,<Cost>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>')"
        sql = sql.Replace("<item_id>", tbxItemId.Text)
        sql = sql.Replace("<Cost>", cpu)
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Add path: validate, compute the unit cost, then either add to an existing row or create a
    ''' new one. Each database step runs only if the step before it returned True.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "ADD"
        If validate_field() Then
            CostPerItem()
            If Not CheckNum() Then
                ' Adding to an existing row is allowed only when the chosen unit reduces to the
                ' same smallest unit already stored. Otherwise nothing is written and a message is
                ' shown.
                If find_UnitID(cbxUnit.Text) = Oldunit Then
                    If UpdateNum() Then
                        If NewTran() Then
                            If InItem() Then
                                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    End If
                Else
                    MessageBox.Show("ไม่สามารถเพิ่มข้อมูลได้!!หน่วยที่คุณระบุมีหน่วยเล็กที่สุด ต่างกับหน่วยที่เคยถูกเก็บในฐานข้อมูล!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                If NewIn() Then
                    If NewTran() Then
                        If InItem() Then
                            MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            End If
            ' Runs after every valid attempt, whether or not it succeeded, so the form and both
            ' grids always reload.
            ClearAlldata()
            showdata()
            showdata_trans()
        End If

    End Sub

    ''' <summary>
    ''' Clears the inputs and reloads the unit list, which selects the first unit again.
    ''' old_unitname is not reset here.
    ''' </summary>
    Private Sub ClearAlldata()
        tbxItemId.Text = ""
        cbxItem.Text = ""
        txtQuanlity.Text = "0"
        txtCost.Text = "0.00"
        CheckBox1.Checked = False
        init()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call ClearAlldata()
        Call showdata()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closes this form and brings back shadow_frm, hiding it and showing it again, together
        ' with frm_Foodtock.
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Foodtock.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

    End Sub

    Private Sub dgvStock_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock.CellClick
        ' RowIndex -1 is the header row, which carries no data.
        If e.RowIndex <> -1 Then

            cbxItem.Text = dgvStock.Rows(e.RowIndex).Cells("item_name").Value.ToString
            txtQuanlity.Text = dgvStock.Rows(e.RowIndex).Cells("Real_Qty").Value.ToString
            ' The unit text is set first and the selection is then set by UnitID, so the combo
            ' ends on the row's stored unit.
            cbxUnit.Text = dgvStock.Rows(e.RowIndex).Cells("smallunit").Value.ToString
            ' The cost box receives the row's total Amount, not the average cost.
            txtCost.Text = dgvStock.Rows(e.RowIndex).Cells("Amount").Value.ToString
            cbxUnit.SelectedValue = dgvStock.Rows(e.RowIndex).Cells("UnitID").Value

            tbxItemId.Text = dgvStock.Rows(e.RowIndex).Cells("item_id").Value.ToString
            ' Remembered for the factor comparison in UpdateNum, ReplaceNum and ReplaceTran.
            old_unitname = dgvStock.Rows(e.RowIndex).Cells("smallunit").Value.ToString
            old_unitid = CInt(dgvStock.Rows(e.RowIndex).Cells("UnitID").Value.ToString)
        End If
    End Sub

    Private Sub txtQuanlity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuanlity.KeyPress
        ' Enter is allowed through before the numeric filter gets the key.
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        Call ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        Call ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The type is set before the list opens as a modal dialog. This handler waits until the
        ' dialog closes.
        frmItemList.type = "Inventory_Food"
        frmItemList.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edit path: only an item that already has an Inventory row can be edited. The stock row is
    ''' overwritten, and the reversing and new log entries follow.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        Type = "EDIT"
        If validate_field() Then
            CostPerItem()
            If Not CheckNum() Then
                If ReplaceNum() Then
                    If ReplaceTran() Then
                        If InItem() Then
                            MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
                ' Unlike the add path, the form and grids reload only when the row exists.
                ClearAlldata()
                showdata()
                showdata_trans()
            Else
                'ไม่มีถ้าจะแก้ เซฟ
                MessageBox.Show("ยังไม่เคยมีข้อมูลรายการนี้ในฐานข้อมูลกรุณา กดปุ่มบันทึกรายการใหม่แทน")
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        ' A delete needs an item id that is neither blank nor "0". The form reloads only when
        ' DelTran reports success.
        If tbxItemId.Text <> "" AndAlso tbxItemId.Text <> "0" Then
            If DelTran() Then
                Call ClearAlldata()
                Call showdata()
                Call showdata_trans()
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลได้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
            End If
        Else
            MessageBox.Show("โปรดเลือกข้อมูลที่ต้องการจะลบก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If

    End Sub

End Class
