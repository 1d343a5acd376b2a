' Maintains the food-group table through a grid-backed editor. Loading the form adapts labels to
' the language settings, then showdata pulls every group ordered by order_id into dgvSpec.
' Clicking a row copies its values into the edit fields. The toolbar handlers set the Type field
' ("ADD" or "EDIT") before calling validate_field, whose checks depend on it. On success they call
' ManageCon, then ClearAlldata and showdata to reload the grid.
Partial Public Class FoodGroup_Detail
    Public Type As String
    Public gid As Integer
    ''' <summary>
    ''' Shared data-access object used for every query, update, insert and delete on this form.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Holds the latest query result, which is bound to dgvSpec as its data source.
    ''' </summary>
    Dim dt_group As New DataTable
#Region "EVENT"
    Dim EngClass As New EngClass
    Private Sub FoodGroup_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The English label swap runs before the two-language check, so that check's Thai caption
        ' for Label1 takes precedence when two-language mode is off.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_FoodGroup_Detail()
        End If
        ' With two-language mode off, the English name controls are disabled and Label1 is
        ' repositioned; validate_field later fills the English name from the main name.
        If ShareValue.Enable_2_language <> "Y" Then
            Label8.Enabled = False
            t_gdesc_eng.Enabled = False
            Button4.Enabled = False
            Label1.Text = "ชื่อกลุ่มอาหาร :"
            Label1.Location = New Point(276, 58)
        End If


        showdata()

       
    End Sub
    Private Sub showdata()
        ClearAlldata()
        ' order_id only sorts the rows and is not shown; the selected columns match the cell names
        ' read in dgvSpec_CellClick.
        Dim strQ As String = "SELECT grpid,grpdesc,Red,Green,Blue,Flag_hide,grpdesc_eng FROM foodgrp  order by order_id"
        dt_group = ObjAcc.GetDataTable(strQ, "tb1")
        If dt_group IsNot Nothing Then
            ' An empty result leaves the grid unbound, so the grid stays as ClearAlldata left it.
            If dt_group.Rows.Count <> 0 Then
                dgvSpec.DataSource = dt_group
            End If
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            t_R.Text = ColorDialog1.Color.R
            t_G.Text = ColorDialog1.Color.G
            t_B.Text = ColorDialog1.Color.B

            ' The text boxes hold the colour as decimal strings that are implicitly converted back
            ' to integers, e.g. picking (255,128,0) stores "255","128","0" and rebuilds the same
            ' colour for the preview.
            t_color.BackColor = Color.FromArgb(t_R.Text, t_G.Text, t_B.Text)

        End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'บันทึกการแก้ไข
        Type = "EDIT"
        ' Type is set before validation because validate_field uses it to choose the
        ' duplicate-name check; an empty id means no row was selected from the grid.
        If t_grpid.Text <> "" Then
            If validate_field() Then
                ' The group id is passed both as the row to update and as a later argument; the
                ' hide flag is saved as "N" when t_flag_n is checked, otherwise "Y".
                If ObjAcc.UpdateGroupFood(t_grpid.Text, t_gdesc.Text, t_R.Text, t_G.Text, t_B.Text, IIf(t_flag_n.Checked, "N", "Y"), ShareValue.UserDetail(0), t_grpid.Text, t_gdesc_eng.Text) Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    showdata()
                End If
            End If

        Else
            MessageBox.Show("ชื่อกลุ่มนี้เป็นชื่อกลุ่มใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
#End Region
#Region "FUNCTION"
    ''' <summary>
    ''' Returns False after showing a message on the first failed check, in this order: required
    ''' fields, demo name restriction, then duplicate name and demo count checks chosen by Type.
    ''' </summary>
    Function validate_field() As Boolean
        'check empty field
        Dim sql As String
        Dim number As Integer
        If ShareValue.Enable_2_language = "Y" Then
            If t_gdesc.Text = "" OrElse t_gdesc_eng.Text = "" OrElse t_R.Text = "" OrElse t_G.Text = "" OrElse t_B.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูล ชื่อกลุ่ม ,สีให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

        Else
            '--------------------check empty field
            If t_gdesc.Text = "" OrElse t_R.Text = "" OrElse t_G.Text = "" OrElse t_B.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูล ชื่อกลุ่ม ,สีให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Copies the main name into the English name so both stored names match in
            ' single-language mode.
            t_gdesc_eng.Text = t_gdesc.Text
        End If


        ' Demo mode rejects any name containing the fixed Thai text searched here, for both add
        ' and edit.
        If ShareValue.Demo = "Y" Then
            If t_gdesc.Text.IndexOf("นอกเมนู") >= 0 Then
                MessageBox.Show("เวอร์ชั่นทดลอง คุณไม่สามารถตั้งชื่อกลุ่มอาหาร 'นอกเมนู' ได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                t_gdesc.Focus()
                Return False
            End If
        End If

        ' When adding, 0 is passed as the third CheckGroupName argument, whereas edit passes the
        ' selected group id.
        If Type = "ADD" Then
            'check duplicate groupfood name
            If ObjAcc.CheckGroupName(t_gdesc.Text, t_gdesc_eng.Text, 0) Then
                MessageBox.Show("ชื่อกลุ่มอาหารนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            If ShareValue.Demo = "Y" Then
                ' The count is taken before the insert, so the add is refused only once the table
                ' already holds more than 4 groups.
                sql = "select count(*) from foodgrp"
                number = 0
                number = ObjAcc.ExecScalar(sql)
                If number > 4 Then
                    MessageBox.Show("คุณกำลังใช้โปรแกรมเวอร์ชั่นทดลอง อนุญาตให้คุณสร้างกลุ่มอาหารได้ไม่เกิน 4 กลุ่ม!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End If
        End If

        If Type = "EDIT" Then
            'check duplicate group name
            If ObjAcc.CheckGroupName(t_gdesc.Text, t_gdesc_eng.Text, t_grpid.Text) Then
                MessageBox.Show("ชื่อกลุ่มอาหารนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function
#End Region

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'ลบ

        If t_grpid.Text <> "" Then
            ' Deletion needs a selected row; nothing happens when t_grpid is empty.
            If ObjAcc.DeleteGroupFood(t_grpid.Text, t_gdesc.Text) Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closes this form and the shadow form, then returns to the main menu.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        FoodGroup.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1 and is ignored.
    ''' </summary>
    Private Sub dgvSpec_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpec.CellClick
        If e.RowIndex <> -1 Then

            t_grpid.Text = dgvSpec.Rows(e.RowIndex).Cells("grpid").Value.ToString()
            t_gdesc.Text = dgvSpec.Rows(e.RowIndex).Cells("grpdesc").Value.ToString()
            t_R.Text = dgvSpec.Rows(e.RowIndex).Cells("Red").Value.ToString()
            t_G.Text = dgvSpec.Rows(e.RowIndex).Cells("Green").Value.ToString()
            t_B.Text = dgvSpec.Rows(e.RowIndex).Cells("Blue").Value.ToString()

            ' Any Flag_hide value other than "Y" selects the "N" option.
            If dgvSpec.Rows(e.RowIndex).Cells("Flag_hide").Value.ToString() = "Y" Then
                t_flag_y.Checked = True
            Else
                t_flag_n.Checked = True
            End If
            ' The stored colour strings are implicitly converted to integers for the preview
            ' swatch.
            t_color.BackColor = Color.FromArgb(t_R.Text, t_G.Text, t_B.Text)
            t_gdesc_eng.Text = dgvSpec.Rows(e.RowIndex).Cells("grpdesc_eng").Value.ToString()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'บันทึกเป็นรายการใหม่
        Type = "ADD"
        ' Setting Type to "ADD" first makes validate_field run the new-name duplicate check and
        ' the demo group limit.
        If validate_field() Then
            If ObjAcc.NewGroupFood(t_gdesc.Text, t_R.Text, t_G.Text, t_B.Text, IIf(t_flag_n.Checked, "N", "Y"), ShareValue.UserDetail(0), t_gdesc_eng.Text) Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                showdata()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets every edit field to its default, with the hide flag set to "N" and the swatch set to
    ''' white, and then removes the grid rows; any exception from the row removal is ignored.
    ''' </summary>
    Sub ClearAlldata()
        t_grpid.Text = ""
        t_gdesc.Text = ""
        t_R.Text = ""
        t_G.Text = ""
        t_B.Text = ""
        t_gdesc_eng.Text = ""
        t_flag_n.Checked = True
        t_color.BackColor = Color.FromArgb(255, 255, 255)

        Try
            Dim row As Integer = 0
            Dim RowCount As Integer = dgvSpec.Rows.Count
            For row = 0 To RowCount
                dgvSpec.Rows.RemoveAt(0)
            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Refreshes the editor by clearing the fields and reloading all groups.
        ClearAlldata()
        showdata()
    End Sub

  
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Copies the main name into the English name field; this button is disabled when
        ' two-language mode is off.
        t_gdesc_eng.Text = t_gdesc.Text
    End Sub
End Class
