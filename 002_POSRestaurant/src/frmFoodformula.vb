Imports POS_Restaurant.Manage
Public Class frmFoodformula
    ''' <summary>
    ''' Set to "ADD" by the save button before saving, and read by adddata to choose between the add
    ''' and edit success messages.
    ''' </summary>
    Public Type As String
    Public OldNum As Double
    Private ObjAcc As New ManageCon
    Private dt As New DataTable
    Private ObjGen As New General
    Private sql As String
    ''' <summary>
    ''' Holds the result of the most recent unit lookup made when the ingredient name changes.
    ''' </summary>
    Private dt5 As New DataTable

    Dim EngClass As New EngClass
    ''' <summary>
    ''' On load, the form switches its captions to English when that language is configured, centres
    ''' itself on screen and then resets to an empty state through init.
    ''' </summary>
    Private Sub frmFoodformula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmFoodformula()
        End If
        Dim fader As New FormFader
        fader.SetscreenCenter(Me)
        init()
    End Sub
    ''' <summary>
    ''' Blanks the id, food, amount, copy-name and ingredient fields and disables food, ingredient
    ''' and amount so they are not typed into directly, then empties the ingredient grid.
    ''' </summary>
    Private Sub init()
        txtid.Text = ""
        txtfood.Text = ""
        txtAmount.Text = ""
        copyname.Text = ""
        cbxItem.Text = ""
        txtfood.Enabled = False
        cbxItem.Enabled = False
        txtAmount.Enabled = False
        ClearAlldata()

    End Sub
    Private Sub showdata()

    End Sub
    ''' <summary>
    ''' Checks the ingredient before the amount, so only the first missing field is reported and
    ''' focused, and returns False to stop the caller from adding a row.
    ''' </summary>
    Public Function validate_field() As Boolean
        If cbxItem.Text = "" Then
            MsgBox("กรุณาระบุวัตถุดิบ")
            cbxItem.Focus()
            Return False
        End If
        If txtAmount.Text = "" Then
            MsgBox("กรุณาระบุปริมาณ")
            txtAmount.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turns every grid row into one insert for the current food id, reading column 0 as the
    ''' ingredient id and column 2 as the amount, which is reformatted with two decimals, so "2.5"
    ''' is written as 2.50. With an empty grid nothing is touched and the result is False.
    ''' </summary>
    Function Newfood() As Boolean
        If dgvItem2.Rows.Count > 0 Then
            Dim sql As String
            Dim rows As String = ""
            For i As Integer = 0 To dgvItem2.Rows.Count - 1
                sql = "Insert Into food_formula(fodid,item_id,amount)values(<fodid>,<item_id>,<amount>)"
                sql = sql.Replace("<fodid>", txtid.Text)
                sql = sql.Replace("<item_id>", dgvItem2.Rows(i).Cells(0).Value.ToString())
                sql = sql.Replace("<amount>", Format(CDbl(ObjGen.CheckNull(dgvItem2.Rows(i).Cells(2).Value.ToString(), "")), "0.00"))

                rows = rows & sql & ";"
            Next
            ' Every row is built before the old formula is deleted, so a bad amount leaves it as it
            ' was; the rows then go in one batch.
            Return Deletefood() AndAlso ObjAcc.ExecNonquery(rows)
        Else
            Return (False)
        End If
        

    End Function
    Public Function find_UnitID(ByVal var_unitname As String) As Integer

    End Function
    ''' <summary>
    ''' Writes the food id, the selected ingredient's id and the typed amount onto the formula row
    ''' whose item_id equals the food text box.
    ''' </summary>
    Function Updatefood() As Boolean
        Dim sql As String
        sql = "Update food_formula set " & _
           "   fodid = '<fodid>',item_id = <item_id>,amount = <amount> where item_id = " & txtfood.Text
        sql = sql.Replace("<fodid>", txtid.Text)
        sql = sql.Replace("<item_id>", cbxItem.Tag)
        sql = sql.Replace("<amount>", txtAmount.Text)


        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Removes every ingredient row of the current food, which is what lets Newfood replace a whole
    ''' formula. With an empty id the function ends without a Return, so VB hands back False and
    ''' Newfood skips its inserts.
    ''' </summary>
    Function Deletefood() As Boolean
        If txtid.Text <> "" Then
            Dim sql As String
            sql = "delete from food_formula" & _
                  " where fodid = " & txtid.Text & " "
            Return ObjAcc.ExecNonquery(sql)
        End If
    End Function

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

    End Sub
    ''' <summary>
    ''' Runs one insert per grid row, each using the selected ingredient and typed amount rather
    ''' than that row's cells, and then shows the add or edit message chosen by Type.
    ''' </summary>
    Private Sub adddata()
        For i As Integer = 0 To dgvItem2.Rows.Count - 1
            Dim sql As String = ""
            Dim itemIdValue As String = dgvItem2.Rows(i).Cells(0).Value.ToString
            Dim itemNameValue As Double = ObjGen.CheckNull(dgvItem2.Rows(i).Cells(1).Value.ToString, "")

            sql = "insert into food_formular (item_id,amount) values  (" & cbxItem.Tag & "," & txtAmount.Text & " )"
            ObjAcc.ExecNonquery(sql)
        Next
        If Type = "ADD" Then
            MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else 'EDIT
            MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Always removes index 0, so the rows shift down each time; the count is read once when the
    ''' loop starts, so exactly that many rows are removed. Any failure is shown with its stack
    ''' trace instead of being thrown.
    ''' </summary>
    Private Sub ClearAlldata()
        Try
            For i As Integer = 0 To dgvItem2.Rows.Count - 1
                dgvItem2.Rows.RemoveAt(0)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Saving needs a chosen food id and at least one grid row; otherwise it explains which one is
    ''' missing. Newfood's return value is not checked, and any exception it throws is reported as
    ''' the formula already existing.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If txtid.Text <> "" Then
            If dgvItem2.RowCount > 0 Then


                If (MessageBox.Show("คุณต้องการบันทึกสูตรอาหาร ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        Type = "ADD"
                        Newfood()
                        Me.Cursor = Cursors.Default

                    Catch ex As Exception
                        MessageBox.Show("สูตรอาหารดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.Cursor = Cursors.Default

                    End Try
                End If
                ' Runs whether the user answered Yes or No, so the form is cleared either way.
                init()
                ClearAlldata()
            Else
                MessageBox.Show("ไม่สามารถบันทึกได้ เนื่องจากคุณยังไม่ได้เลือกวัตถุดิบในการสร้างสูตรอาหาร!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Else
            MessageBox.Show("ไม่สามารถบันทึกได้ เนื่องจากคุณยังไม่ได้เลือกรายการอาหารที่ต้องการสร้างสูตร!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Button2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' When no row is current, CurrentRow is Nothing and the resulting exception is silently
    ''' swallowed.
    ''' </summary>
    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        Try
            dgvItem2.Rows.RemoveAt(dgvItem2.CurrentRow.Index)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The duplicate check compares ingredient names in column 1, not ids. A new row then stores
    ''' id, name, amount and unit in columns 0 to 3, which is the layout Newfood reads back.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        If validate_field() Then
            For i As Integer = 0 To dgvItem2.Rows.Count - 1
                If cbxItem.Text = dgvItem2.Rows(i).Cells(1).Value.ToString Then
                    MsgBox("คุณเลือกวัตถุดิบซ้ำ")
                    Return
                End If

            Next
            dgvItem2.Rows.Add(1)
            dgvItem2.Rows(dgvItem2.Rows.Count - 1).Cells(0).Value = cbxItem.Tag.ToString
            dgvItem2.Rows(dgvItem2.Rows.Count - 1).Cells(1).Value = cbxItem.Text
            dgvItem2.Rows(dgvItem2.Rows.Count - 1).Cells(2).Value = txtAmount.Text
            dgvItem2.Rows(dgvItem2.Rows.Count - 1).Cells(3).Value = cbxUnit.Text
        End If
    End Sub

    ''' <summary>
    ''' Closes this form and then brings the shadow form and the food stock form back into view.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'close form
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        frm_Foodtock.Show()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'clear screen
        init()
        ClearAlldata()
        showdata()

    End Sub

    ''' <summary>
    ''' The "copy" mode is set only while the modal food list is open, and is reset afterwards so
    ''' the next plain lookup is unaffected.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmfoodlist.type = "copy"
        frmfoodlist.ShowDialog()
        frmfoodlist.type = ""
    End Sub


    ''' <summary>
    ''' Enter is let through before the numeric filter, so it still reaches the form rather than
    ''' being rejected as a non-digit.
    ''' </summary>
    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        ObjGen.chkNumericKeyPress(e)
    End Sub

    ''' <summary>
    ''' The food list's search box is emptied after it closes so it opens blank next time, and a
    ''' food id of 0 is taken to mean nothing was picked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmfoodlist.type = ""
        frmfoodlist.ShowDialog()
        frmfoodlist.txtName.Text = ""
        If frmfoodlist.foodID <> 0 Then
            GroupBox1.Tag = CStr(frmfoodlist.foodID)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        frmItemList.type = "Formular_Food"
        frmItemList.ShowDialog()
    End Sub

   
    ''' <summary>
    ''' The statement is built first, but it runs only when a food id is present; only a successful
    ''' delete resets the screen.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim sSql As String
        sSql = " delete  from food_formula where fodid = " & txtid.Text

        If txtid.Text <> "" Then
            If ObjAcc.ExecNonquery(sSql) = True Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                init()
                ClearAlldata()
                showdata()
            End If
        Else
            MessageBox.Show("กรุณาค้นหาชื่อรายการอาหารที่ต้องการลบสูตรก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Button2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Finds the small unit of the named ingredient by joining its unit id to the distinct non-null
    ''' small units. Single quotes are doubled, so a name containing one quote is sent with two, and
    ''' only the first matching row's unit fills cbxUnit.
    ''' </summary>
    Private Sub cbxItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxItem.TextChanged

        If cbxItem.Text <> "" Then


            Dim sSql As String


            sSql = " Select  UnitID ,s_unit    FROM  item_detail D inner join  " & _
                   "(select s_unit,UnitID from (SELECT  distinct ([smallunit]) as s_unit   FROM unit  where smallunit is not null ) A " & _
                   " left join unit B on A.s_unit = B.UnitName) C" & _
                   " on D.Item_UnitID = C.UnitID where item_name = '" & cbxItem.Text.Replace("'", "''") & "' "


            Try
                dt5 = ObjAcc.GetDataTable(sSql, "tb1")
                If dt5.Rows.Count > 0 Then
                    cbxUnit.Text = dt5.Rows(0)("s_unit")
                Else
                    ' When nothing matches, the unit is blanked so btAdd does not store a unit
                    ' left over from the previous ingredient.
                    cbxUnit.Text = ""
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
            End Try

        End If

    End Sub


End Class
