Imports POS_Restaurant.Manage
''' <summary>
''' Supplier records (table Supplier), which the accounting screen picks by SupName.
''' </summary>
Public Class frmSupplier
    Dim EngClass As New EngClass
    Dim objacc As New ManageCon
    Dim objgen As New General
    Private Check_relate As New Check_relationship

    Private Sub frmSupplier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmSupplier()
        End If
        ' Both size conditions must hold for the alternate Supplier layout to apply; for example,
        ' 1280x800 gets it, while 1280x1024 and 1366x768 do not.
        If screenWidth <= 1280 And screenHeight < 1024 Then
            objacc.check_environment_Suppliermenu()
        End If
        ClearAlldata()
        showdata()
    End Sub

    Private Sub showdata()
        ' The grid's column names come from this select list, and both the row click handler and
        ' the duplicate-name check read cells by those names, so renaming a column here breaks
        ' them.
        dgvSupplier.DataSource = objacc.GetDataTable("select SupID,SupName,SupAdd,SupTel,SupFax from Supplier order by SupID", "")
    End Sub

    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""
        txtAdd.Text = ""
        txtTel.Text = ""
        txtFax.Text = ""
    End Sub

    Private Sub dgvSupplier_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSupplier.CellClick
        ' A RowIndex of -1 means the header row was clicked, so the text boxes are left unchanged.
        If e.RowIndex <> -1 Then
            Dim r As DataGridViewRow = dgvSupplier.Rows(e.RowIndex)
            ' Each cell goes through CheckNull with a fallback, so NULL address, tel or fax
            ' columns still fill the boxes.
            txtID.Text = objgen.CheckNull(r.Cells("SupID").Value, "")
            txtName.Text = objgen.CheckNull(r.Cells("SupName").Value, "")
            txtAdd.Text = objgen.CheckNull(r.Cells("SupAdd").Value, "")
            txtTel.Text = objgen.CheckNull(r.Cells("SupTel").Value, "")
            txtFax.Text = objgen.CheckNull(r.Cells("SupFax").Value, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs an insert or update whose parameters are name, address, tel, fax and, for an update
    ''' (id not 0), SupID; then reloads.
    ''' </summary>
    Private Sub SaveSupplier(ByVal sql As String, ByVal id As Integer)
        ' Only the name is required; the address, tel and fax may be saved empty.
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The list order is the parameter order @p0 to @p3. For an update, the id is appended as
        ' @p4.
        Dim values As New List(Of Object) From {txtName.Text, txtAdd.Text, txtTel.Text, txtFax.Text}
        If id <> 0 Then values.Add(id)
        If objacc.ExecNonquery(sql, values.ToArray()) = True Then
            MessageBox.Show("บันทึกข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearAlldata()
            showdata()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' txtID is only filled by clicking a grid row and is emptied after every save, delete or
        ' refresh, so an update needs a row picked first.
        If txtID.Text <> "" Then
            SaveSupplier("update Supplier set SupName = @p0, SupAdd = @p1, SupTel = @p2, SupFax = @p3 where SupID = @p4", CInt(txtID.Text))
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The accounting screen finds a supplier by name, so a name may be used once.
        If objgen.CheckDupRecord(txtName.Text, dgvSupplier, "SupName") = True Then
            MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The insert leaves out SupID, so the table supplies it, and passing 0 keeps the id out of
        ' the parameter list.
        SaveSupplier("insert into Supplier (SupName,SupAdd,SupTel,SupFax) values (@p0,@p1,@p2,@p3)", 0)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text = "" Then Exit Sub
        ' A False result means accounting entries still reference this supplier, so the delete is
        ' refused before asking for confirmation.
        If Check_relate.check_Relationshipshop("DeleteSup", CInt(txtID.Text)) = False Then
            MessageBox.Show("ไม่สามารถลบผู้จำหน่ายนี้ได้ เนื่องจากมีรายการบัญชีอ้างอิงอยู่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf MessageBox.Show("ยืนยันการลบข้อมูล", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The grid and boxes are reset only if the delete succeeds.
            If objacc.ExecNonquery("delete from Supplier where SupID = @p0", CInt(txtID.Text)) = True Then
                ClearAlldata()
                showdata()
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clears the form and reloads the grid, which also discards any row selection.
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closes this form and returns to the main menu.
        Me.Close()
        MainMenu.Show()
    End Sub
End Class
