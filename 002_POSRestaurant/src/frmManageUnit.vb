' Maintains the Unit table of measuring units. Each unit has a name, a quantity relative to a
' smallest unit, the name of that smallest unit and a one-letter category code. Load and each
' successful add, edit, delete or clear call showdata, which reloads the grid from the database.
' Clicking a grid row copies its values into the text boxes, and validate_field, NewUnit,
' UpdateUnit and DeleteUnit read those boxes. The save handlers set the public Type field to ADD
' or EDIT before validate_field runs, and that field selects the duplicate check in CheckName and
' the existing-smallest-unit rule.
Imports System.Data.SqlClient
Public Class frmManageUnit
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' The add and edit handlers set this just before validation. If it is neither ADD nor EDIT,
    ''' validate_field skips both of its mode blocks.
    ''' </summary>
    Public Type As String
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' Holds the last grid query result and is replaced on each reload. validate_field declares
    ''' locals with the same name, which shadow this field inside that method.
    ''' </summary>
    Dim dt_unit As New DataTable
    Dim Check_relate As New Check_relationship
    Dim ObjGen As New General

    ''' <summary>
    ''' Resets the entry boxes and fills the grid. The quantity box starts at 0, which
    ''' validate_field later turns into 1.
    ''' </summary>
    Private Sub frmManageUnit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmManageUnit()
            flag_eng = True
        End If
        txtName.Focus()
        txtName.Text = ""
        tbx_smallunit.Text = ""
        txtUnit.Text = "0"
        showdata()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch, appending rows in UnitID order and leaving out rows whose
    ''' smallunit is null. The type letter is shown as a category label: F and B each get their own
    ''' label, and any other value, including empty, gets a third. dgvUnit_CellClick copies that
    ''' label into cbxCat, and the save methods map it back, so the third label is saved as an empty
    ''' type.
    ''' </summary>
    Private Sub showdata()
        ' Clearing first stops rows from piling up, since this runs again after every change.
        dgvUnit.Rows.Clear()
        Dim Sql As String = "SELECT UnitID,UnitName,QuantityperUnit,smallunit,type FROM Unit where smallunit is not null order by UnitID"

        dt_unit = ObjAcc.GetDataTable(Sql, "")

        ' A null result or zero rows simply leaves the grid empty.
        If dt_unit IsNot Nothing Then

            If dt_unit.Rows.Count > 0 Then

                For i As Integer = 0 To dt_unit.Rows.Count - 1

                    dgvUnit.Rows.Add()
                    ' The row just added is always the last one, so Rows.Count - 1 addresses it
                    ' for each column.
                    dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("UnitID").Value = dt_unit.Rows(i)("UnitID")
                    dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("UnitName").Value = dt_unit.Rows(i)("UnitName")
                    dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("QuantityperUnit").Value = dt_unit.Rows(i)("QuantityperUnit")
                    dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("smallunit").Value = dt_unit.Rows(i)("smallunit")

                    If dt_unit.Rows(i)("type").ToString = "F" Then

                        dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("CatName").Value = "คลังอาหาร"
                    ElseIf dt_unit.Rows(i)("type").ToString = "B" Then

                        dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("CatName").Value = "คลังเครื่องดื่ม"


                    Else
                        dgvUnit.Rows(dgvUnit.Rows.Count - 1).Cells("CatName").Value = "หมวดบัญชีรายจ่าย"


                    End If
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Add path: sets the mode, validates, inserts, then clears the boxes and reloads the grid so
    ''' the new UnitID appears. If a check or the insert fails, the boxes keep their values for
    ''' correction.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Type = "ADD"

        If validate_field() = True Then
            If NewUnit() = True Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the box
    ''' at fault. A passing call can also change txtUnit, as shown below.
    ''' </summary>
    Function validate_field() As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลชื่อหน่วย!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtName.Focus()
            Return False

        End If

        If txtUnit.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลอัตราส่วนเมื่อเทียบกับหน่วยที่เล็กที่สุด!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtUnit.Focus()
            Return False
        End If

        If tbx_smallunit.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลหน่วยเล็กที่สุดที่ใช้เทียบอัตราส่วน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbx_smallunit.Focus()
            Return False
        End If
        ' A ratio left at its default, e.g. 0, is rewritten to 1 before saving, so the unit is
        ' stored as 1 of its smallest unit.
        If txtUnit.Text = "0" Then
            txtUnit.Text = "1"
        End If
        ' The smallest unit must already exist as a UnitName in any category. A unit that names
        ' itself as its own smallest unit skips this lookup, so it can start a new chain.
        If Type = "ADD" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                If tbx_smallunit.Text <> txtName.Text Then
                    ' Quotes are doubled so that a name containing an apostrophe stays inside the
                    ' SQL literal.
                    Dim Sql_unit = "select * from Unit where Unitname = '" & tbx_smallunit.Text.Replace("'", "''") & "' "
                    Dim dt_unit = New DataTable
                    dt_unit = ObjAcc.GetDataTable(Sql_unit, "")

                    If dt_unit.Rows.Count > 0 Then

                    Else
                        MessageBox.Show("โปรดสร้างหน่วย '" & tbx_smallunit.Text & "' ก่อนทำการสร้างหน่วยนี้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False

                    End If
                End If

            End If
        End If

        If Type = "EDIT" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                If tbx_smallunit.Text <> txtName.Text Then
                    Dim Sql_unit = "select * from Unit where Unitname = '" & tbx_smallunit.Text.Replace("'", "''") & "' "
                    Dim dt_unit = New DataTable
                    dt_unit = ObjAcc.GetDataTable(Sql_unit, "")

                    If dt_unit.Rows.Count > 0 Then

                    Else
                        MessageBox.Show("โปรดสร้างหน่วย '" & tbx_smallunit.Text & "' ก่อนทำการแก้ไขหน่วยนี้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False

                    End If
                End If

            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True when no other row has the same name in the same category, so a name may repeat
    ''' across categories. In EDIT mode the row picked by txtID is excluded, so saving a row with
    ''' its own unchanged name passes.
    ''' </summary>
    Function CheckName() As Boolean
        Dim sql As String
        Dim dt As DataTable
        Dim genarate_type As String = ""
        ' The combo text is matched against the same labels showdata writes. Any other text maps
        ' to an empty type.
        If cbxCat.Text = "คลังอาหาร" Then
            genarate_type = "F"
        ElseIf cbxCat.Text = "คลังเครื่องดื่ม" Then
            genarate_type = "B"

        Else

            genarate_type = ""
        End If


        If Type = "ADD" Then
            sql = "select * from Unit where UnitName = '" & txtName.Text.Replace("'", "''") & "' and type = '" & genarate_type & "'"
        Else
            sql = "select * from Unit where UnitName = '" & txtName.Text.Replace("'", "''") & "' and  type = '" & genarate_type & "'  and UnitID <> " & txtID.Text
        End If

        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Builds the INSERT by filling named placeholders in a template. It returns the Boolean from
    ''' ExecNonquery, which the add handler uses to decide whether to report success.
    ''' </summary>
    Function NewUnit() As Boolean
        Dim sql As String
        Dim genarate_type As String = ""
        If cbxCat.Text = "คลังอาหาร" Then
            genarate_type = "F"
        ElseIf cbxCat.Text = "คลังเครื่องดื่ม" Then
            genarate_type = "B"

        Else

            genarate_type = ""
        End If

        'Change text สำหรับการบันทึกลง DB SQL
        sql = "Insert Into Unit(UnitName,QuantityperUnit,CreateDate,CreateUser,smallunit,type)values('<UnitName>',<QuantityperUnit>,'" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>','<smallunit>','<type>')"

        'Incase that parameter
        sql = sql.Replace("<UnitName>", txtName.Text.Replace("'", "''"))
        ' Val reads the leading number and stops at the first character it cannot parse, e.g. "12"
        ' gives 12 and "12kg" also gives 12. The invariant culture keeps a dot as the decimal
        ' separator in the SQL on any locale.
        sql = sql.Replace("<QuantityperUnit>", Val(txtUnit.Text).ToString(Globalization.CultureInfo.InvariantCulture))
        ' The user written to CreateUser is the third entry of ShareValue.UserDetail.
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<smallunit>", tbx_smallunit.Text.Replace("'", "''"))
        sql = sql.Replace("<type>", genarate_type)
        Return ObjAcc.ExecNonquery(sql)


    End Function


    ''' <summary>
    ''' Uses the same placeholder scheme as NewUnit but rewrites every column of the row picked by
    ''' txtID. CreateDate and CreateUser are reset to the current time and user on each edit.
    ''' </summary>
    Function UpdateUnit() As Boolean
        Dim sql As String
        Dim genarate_type As String = ""
        If cbxCat.Text = "คลังอาหาร" Then
            genarate_type = "F"
        ElseIf cbxCat.Text = "คลังเครื่องดื่ม" Then
            genarate_type = "B"

        Else

            genarate_type = ""
        End If
        'Change text สำหรับการบันทึกลง DB SQL
        sql = "Update Unit set   UnitName = '<UnitName>',QuantityperUnit = <QuantityperUnit>,CreateDate = '" & ObjGen.ChgDate(Now, 0) & "',CreateUser = '<CreateUser>',smallunit ='<smallunit>',type = '<type>' where UnitID = " & txtID.Text

        'Incase that parameter
        sql = sql.Replace("<UnitName>", txtName.Text.Replace("'", "''"))
        sql = sql.Replace("<QuantityperUnit>", Val(txtUnit.Text).ToString(Globalization.CultureInfo.InvariantCulture))
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<smallunit>", tbx_smallunit.Text.Replace("'", "''"))
        sql = sql.Replace("<type>", genarate_type)
        Return ObjAcc.ExecNonquery(sql)


    End Function


    ''' <summary>
    ''' Deletes the row whose UnitID is in txtID. The delete handler runs the relationship check
    ''' before calling this.
    ''' </summary>
    Function DeleteUnit() As Boolean

        Dim Sql_unit = "select * from Unit where UnitName = '" & txtName.Text.Replace("'", "''") & "' "
        Dim dt_unit = ObjAcc.GetDataTable(Sql_unit, "")


        Return ObjAcc.ExecNonquery("delete from Unit where UnitID = " & txtID.Text)


    End Function

    ''' <summary>
    ''' Edit path: requires a row picked from the grid so that txtID is filled. With no ID, the user
    ''' is pointed to the add button instead.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "EDIT"
        If txtID.Text <> "" Then
            If validate_field() = True Then
                If UpdateUnit() = True Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()

                End If
            End If
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Emptying the ID makes a later edit or delete wait until a grid row is picked again. cbxCat
    ''' keeps its current text.
    ''' </summary>
    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""
        txtUnit.Text = ""
        tbx_smallunit.Text = ""
        txtUnit.Text = "0"
    End Sub
    ''' <summary>
    ''' Header clicks give RowIndex -1 and are ignored. Any other click loads the row, including its
    ''' category label, so the next edit or delete targets this UnitID.
    ''' </summary>
    Private Sub dgvUnit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUnit.CellClick
        If Not e.RowIndex = -1 Then

            txtID.Text = dgvUnit.Rows(e.RowIndex).Cells("UnitID").Value.ToString
            txtName.Text = dgvUnit.Rows(e.RowIndex).Cells("UnitName").Value.ToString
            txtUnit.Text = dgvUnit.Rows(e.RowIndex).Cells("QuantityperUnit").Value.ToString
            tbx_smallunit.Text = dgvUnit.Rows(e.RowIndex).Cells("smallunit").Value.ToString
            cbxCat.Text = dgvUnit.Rows(e.RowIndex).Cells("CatName").Value.ToString


        End If

    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closing the dialog hides it without disposing it, so showing the same instance again does
        ' not raise Load and the grid is not refreshed until a save, delete or clear.
        Me.Close()

        ' After this dialog closes, the shadow form is hidden and shown again, and then the stock
        ' form is shown.
        shadow_frm.Hide()
        shadow_frm.Show()
        stock.Show()


    End Sub

    ''' <summary>
    ''' Clear button: resets the boxes and reloads the grid, which also picks up rows changed
    ''' elsewhere.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
        showdata()
    End Sub

    ''' <summary>
    ''' Does nothing when no row is picked. check_Relationship_item is called with the key
    ''' DeleteUnit and the ID, and only a True result lets the delete run. Otherwise a message says
    ''' the unit is still assigned to some items.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        If txtID.Text <> "" Then

            If Check_relate.check_Relationship_item("DeleteUnit", txtID.Text) = True Then
                If DeleteUnit() = True Then
                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()

                End If
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลหน่วยวัตถุดิบนี้ได้ เนื่องจากถูกกำหนดให้เป็นหน่วยของวัตถุดิบบางรายการอยู่!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter is let through untouched, and every other key is handed to ObjGen.chkNumericKeyPress.
    ''' </summary>
    Private Sub txtUnit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnit.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        Else
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

End Class
