' Maintains the Shop_detail table through one form. showdata reloads every row into dgvShop, a
' grid click copies a row into the text boxes, and the toolbar buttons add, update or delete from
' those boxes. Saving runs validate_field, which calls CheckName to find duplicates. It then runs
' CheckCerrent to turn the checkbox into the shared result field, then NewShop or UpdateShop, and,
' if the shop is marked current, a query that sets current_shop to N on the other rows. Type and
' result are the state these steps share, and txtID carries the selected row's ShopID from the
' grid click to the update or delete.
Imports POS_Restaurant.Manage

Public Class frmShop
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the toolbar handlers before validation. validate_field and
    ''' CheckName branch on it, and any other value skips the duplicate check in validate_field.
    ''' </summary>
    Public Type As String
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Reused by showdata on each reload and replaced on every call, not merged.
    ''' </summary>
    Dim dt As New DataTable
    Dim ObjGen As New General
    ''' <summary>
    ''' Holds "Y" or "N" for current_shop. CheckCerrent fills it from cbxCurrent, a grid click fills
    ''' it from the row, and the two ClearOtherCurrent methods overwrite it with "N". NewShop and
    ''' UpdateShop write whatever value it holds last.
    ''' </summary>
    Dim result As String
    Dim Check_relate As New Check_relationship
    Dim EngClass As New EngClass
    Private Sub frmShop_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Language settings are applied before the data is loaded, so showdata already knows
        ' whether to hide the English columns.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmShop()
        End If
        ' With only one language enabled, the English boxes and their copy buttons are disabled,
        ' and validate_field later fills those boxes from the local ones.
        If Not ShareValue.Enable_2_language = "Y" Then
            Me.Label21.Enabled = False
            Me.txtNameEng.Enabled = False
            Me.Button1.Enabled = False
            Me.Label16.Enabled = False
            Me.txtBranchEng.Enabled = False
            Me.Button3.Enabled = False
            Me.Label20.Enabled = False
            Me.txtAddEng.Enabled = False
            Me.Button4.Enabled = False
            Me.Label13.Enabled = False
            Me.txtProvinceEng.Enabled = False
            Me.Button2.Enabled = False
            Me.Label15.Enabled = False
            Me.Label18.Enabled = False
            Me.Label22.Enabled = False

            Me.Label3.Text = "ชื่อร้านค้า :"
            Me.Label1.Text = "ชื่อสาขา :"
            Me.Label4.Text = "ที่อยู่ :"
        End If
        Me.txtName.Focus()
        Call ClearAllData()
        Call showdata()
    End Sub
    ''' <summary>
    ''' Resets the form to a blank entry. An empty txtID means no row is selected, which the edit
    ''' and delete handlers check. Tax ID, registration ID, postcode, phone and fax start at "0"
    ''' rather than empty, so they already pass the required-field check in validate_field.
    ''' </summary>
    Private Sub ClearAllData()
        With Me
            .txtID.Text = ""
            .txtName.Text = ""
            .txtNameEng.Text = ""
            .txtBranch.Text = ""
            .txtBranchEng.Text = ""
            .txtTaxID.Text = "0"
            .txtRegID.Text = "0"
            .txtAdd.Text = ""
            .txtAddEng.Text = ""
            .txtProvince.Text = ""
            .txtProvinceEng.Text = ""
            .txtPostcode.Text = "0"
            .txtTel.Text = "0"
            .txtFax.Text = "0"
            .txtMail.Text = ""
            .cbxCurrent.Checked = False
            .txtName.Focus()


        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch. Existing rows are cleared first, so calling it after each
    ''' save or delete shows the table as stored, ordered by ShopID.
    ''' </summary>
    Private Sub showdata()
        Me.dgvShop.Rows.Clear()
        Dim sql As String = "SELECT * FROM Shop_detail order by ShopID"
        dt = ObjAcc.GetDataTable(sql, "")
        ' The English columns are hidden, not removed, so the positional cell indexes used by the
        ' click handler stay the same.
        If Not ShareValue.Enable_2_language = "Y" Then
            Me.dgvShop.Columns("ShopName_eng").Visible = False
            Me.dgvShop.Columns("ShopBranch_eng").Visible = False
            Me.dgvShop.Columns("Shop_Add_eng").Visible = False
            Me.dgvShop.Columns("Province_eng").Visible = False
        End If
        ' A Nothing or empty table leaves the grid empty without error.
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    ' The row just added is always the last one, so Rows.Count - 1 addresses it
                    ' for each cell below.
                    Me.dgvShop.Rows.Add()
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopID").Value = dt.Rows(i)("ShopID")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopName").Value = dt.Rows(i)("ShopName")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopName_eng").Value = dt.Rows(i)("ShopName_eng")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopBranch").Value = dt.Rows(i)("ShopBranch")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopBranch_eng").Value = dt.Rows(i)("ShopBranch_eng")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("ShopTaxID").Value = dt.Rows(i)("ShopTaxID")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Shop_RegID").Value = dt.Rows(i)("Shop_RegID")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Shop_Add").Value = dt.Rows(i)("Shop_Add")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Shop_Add_eng").Value = dt.Rows(i)("Shop_Add_eng")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Province").Value = dt.Rows(i)("Province")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Province_eng").Value = dt.Rows(i)("Province_eng")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("PostCode").Value = dt.Rows(i)("PostCode")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Email").Value = dt.Rows(i)("Email")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Shop_tel").Value = dt.Rows(i)("Shop_tel")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("Shop_fax").Value = dt.Rows(i)("Shop_fax")
                    Me.dgvShop.Rows(Me.dgvShop.Rows.Count - 1).Cells("current_shop").Value = dt.Rows(i)("current_shop")
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example
    ''' Joe's Place becomes Joe''s Place.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns a bare number for the unquoted Postcode slot. The Integer style allows surrounding
    ''' spaces and a leading sign, so " 10110 " gives "10110", while empty text, letters, decimals
    ''' or inner spaces all give "0".
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Dim number As Decimal
        If Decimal.TryParse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "0"
    End Function

    ''' <summary>
    ''' Returns False after showing a message when a required box is empty or CheckName reports a
    ''' duplicate. Only exact emptiness is tested, so a box holding just spaces passes.
    ''' </summary>
    Public Function validate_field() As Boolean
        If ShareValue.Enable_2_language = "Y" Then
            If txtName.Text = "" Or txtNameEng.Text = "" Or txtTaxID.Text = "" Or txtAdd.Text = "" Or txtAddEng.Text = "" Or txtProvince.Text = "" Or txtProvinceEng.Text = "" Or txtPostcode.Text = "" Or txtTel.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูลที่มี *** ให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Else
            If txtName.Text = "" Or txtTaxID.Text = "" Or txtAdd.Text = "" Or txtProvince.Text = "" Or txtPostcode.Text = "" Or txtTel.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูลที่มี *** ให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' In single-language mode the English boxes are overwritten with the local values
            ' before CheckName runs. Its English comparisons then use the same text, and saved
            ' rows carry identical values in both language columns.
            txtNameEng.Text = txtName.Text
            txtBranchEng.Text = txtBranch.Text
            txtAddEng.Text = txtAdd.Text
            txtProvinceEng.Text = txtProvince.Text

        End If

        ' Both branches call CheckName the same way; CheckName reads Type itself to choose between
        ' its add and edit queries.
        If Me.Type = "ADD" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        If Me.Type = "EDIT" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the entry counts as a duplicate. With a branch given, that needs one row
    ''' (other than the one being edited) matching both the name and the branch, each in either
    ''' language.
    ''' </summary>
    Public Function CheckName() As Boolean
        Dim chknameSql As String
        Dim dtAdd As DataTable
        ' A branch in either language selects the parameterized count; with both branch boxes
        ' empty, only names are compared.
        If Me.txtBranch.Text <> "" Or Me.txtBranchEng.Text <> "" Then
            If Me.Type = "ADD" Then
                Return CInt(ObjAcc.ExecScalar("select count(*) from Shop_detail where (ShopBranch = @p0 or ShopBranch_eng = @p1) and (ShopName = @p2 or ShopName_eng = @p3)", Me.txtBranch.Text, Me.txtBranchEng.Text, Me.txtName.Text, Me.txtNameEng.Text)) = 0
            Else
                ' ShopID <> txtID leaves out the row being edited, so txtID must hold the numeric id
                ' loaded from the grid.
                Return CInt(ObjAcc.ExecScalar("select count(*) from Shop_detail where (ShopBranch = @p0 or ShopBranch_eng = @p1) and (ShopName = @p2 or ShopName_eng = @p3) and ShopID <> @p4", Me.txtBranch.Text, Me.txtBranchEng.Text, Me.txtName.Text, Me.txtNameEng.Text, CInt(Me.txtID.Text))) = 0
            End If
        Else
            ' Without a branch, adding fails on any existing row whose name matches in either
            ' language. For example, a new name equal to some row's ShopName_eng returns False
            ' even if its ShopName differs.
            If Me.Type = "ADD" Then
                chknameSql = "select * from Shop_detail  where ShopName = '" & SqlText(Me.txtName.Text) & "' or ShopName_eng = '" & SqlText(Me.txtNameEng.Text) & "'"
                dtAdd = ObjAcc.GetDataTable(chknameSql, "")
                If dtAdd.Rows.Count > 0 Then
                    Return False
                End If
                Return True
            Else
                ' An edit with no branch is never reported as a duplicate here.
                Return True

            End If

        End If
    End Function

    ''' <summary>
    ''' Maps the checkbox to "Y" or "N" in result. It must run before NewShop or UpdateShop, which
    ''' write result unchanged into current_shop.
    ''' </summary>
    Private Sub CheckCerrent()

        If cbxCurrent.Checked = True Then
            Me.result = "Y"
        ElseIf cbxCurrent.Checked = False Then
            Me.result = "N"
        End If


    End Sub

    ''' <summary>
    ''' Fills each placeholder of the template from the boxes and runs the insert, returning the
    ''' ExecNonquery result as the success flag. ShopID is left out of the column list.
    ''' </summary>
    Public Function NewShop() As Boolean

        Dim sql As String = "Insert Into Shop_detail(ShopName,ShopName_eng,ShopBranch,ShopBranch_eng,ShopTaxID,Shop_RegID,Shop_Add,Shop_Add_eng,Province,Province_eng,Postcode,Email,Shop_tel,Shop_fax,current_shop) values('<ShopName>','<ShopName_eng>','<ShopBranch>','<ShopBranch_eng>','<ShopTaxID>','<Shop_RegID>','<Shop_Add>','<Shop_Add_eng>','<Province>','<Province_eng>',<Postcode>,'<Email>','<Shop_tel>','<Shop_fax>','<current_shop>')"

        sql = sql.Replace("<ShopName>", SqlText(Me.txtName.Text))
        sql = sql.Replace("<ShopName_eng>", SqlText(Me.txtNameEng.Text))
        sql = sql.Replace("<ShopBranch>", SqlText(Me.txtBranch.Text))
        sql = sql.Replace("<ShopBranch_eng>", SqlText(Me.txtBranchEng.Text))
        ' An empty tax or registration ID is written as 0, and it stays inside quotes like the
        ' other text values.
        sql = sql.Replace("<ShopTaxID>", IIf(Me.txtTaxID.Text = "", 0, SqlText(Me.txtTaxID.Text)))
        sql = sql.Replace("<Shop_RegID>", IIf(Me.txtRegID.Text = "", 0, SqlText(Me.txtRegID.Text)))
        sql = sql.Replace("<Shop_Add>", SqlText(Me.txtAdd.Text))
        sql = sql.Replace("<Shop_Add_eng>", SqlText(Me.txtAddEng.Text))
        sql = sql.Replace("<Province>", SqlText(Me.txtProvince.Text))
        sql = sql.Replace("<Province_eng>", SqlText(Me.txtProvinceEng.Text))
        ' Postcode is the only unquoted slot, so it goes through SqlNumber, and unparsable text
        ' becomes 0 instead of breaking the statement.
        sql = sql.Replace("<Postcode>", SqlNumber(Me.txtPostcode.Text))
        sql = sql.Replace("<Email>", SqlText(Me.txtMail.Text))
        sql = sql.Replace("<Shop_tel>", IIf(Me.txtTel.Text = "", 0, SqlText(Me.txtTel.Text)))
        sql = sql.Replace("<Shop_fax>", IIf(Me.txtFax.Text = "", 0, SqlText(Me.txtFax.Text)))
        ' result must already hold Y or N from CheckCerrent.
        sql = sql.Replace("<current_shop>", Me.result)

        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Uses the same placeholder scheme as NewShop, applied to the row whose ShopID is the text in
    ''' txtID, which a grid click fills.
    ''' </summary>
    Public Function UpdateShop() As Boolean
        Dim sql As String = "Update Shop_detail set " & _
                            "  ShopName = '<ShopName>'" & _
                            ",ShopName_eng = '<ShopName_eng>'" & _
                            ",ShopBranch = '<ShopBranch>'" & _
                            ",ShopBranch_eng = '<ShopBranch_eng>'" & _
                            ",ShopTaxID = '<ShopTaxID>'" & _
                            ",Shop_RegID = '<Shop_RegID>'" & _
                            ",Shop_Add = '<Shop_Add>'" & _
                            ",Shop_Add_eng = '<Shop_Add_eng>'" & _
                            ",Province = '<Province>'" & _
                            ",Province_eng = '<Province_eng>'" & _
                            ",Postcode = <Postcode>" & _
                            ",Email = '<Email>'" & _
                            ",Shop_tel = '<Shop_tel>'" & _
                            ",Shop_fax = '<Shop_fax>'" & _
                            ",current_shop = '<current_shop>'" & _
                            " where ShopID = " & Me.txtID.Text


        sql = sql.Replace("<ShopName>", SqlText(Me.txtName.Text))
        sql = sql.Replace("<ShopName_eng>", SqlText(Me.txtNameEng.Text))
        sql = sql.Replace("<ShopBranch>", SqlText(Me.txtBranch.Text))
        sql = sql.Replace("<ShopBranch_eng>", SqlText(Me.txtBranchEng.Text))
        sql = sql.Replace("<ShopTaxID>", IIf(Me.txtTaxID.Text = "", 0, SqlText(Me.txtTaxID.Text)))
        sql = sql.Replace("<Shop_RegID>", IIf(Me.txtRegID.Text = "", 0, SqlText(Me.txtRegID.Text)))
        sql = sql.Replace("<Shop_Add>", SqlText(Me.txtAdd.Text))
        sql = sql.Replace("<Shop_Add_eng>", SqlText(Me.txtAddEng.Text))
        sql = sql.Replace("<Province>", SqlText(Me.txtProvince.Text))
        sql = sql.Replace("<Province_eng>", SqlText(Me.txtProvinceEng.Text))
        ' As in NewShop, the unquoted postcode goes through SqlNumber.
        sql = sql.Replace("<Postcode>", SqlNumber(Me.txtPostcode.Text))
        sql = sql.Replace("<Email>", SqlText(Me.txtMail.Text))
        sql = sql.Replace("<Shop_tel>", IIf(Me.txtTel.Text = "", 0, SqlText(Me.txtTel.Text)))
        sql = sql.Replace("<Shop_fax>", IIf(Me.txtFax.Text = "", 0, SqlText(Me.txtFax.Text)))
        sql = sql.Replace("<current_shop>", Me.result)

        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Removes the row whose ShopID is in txtID; the toolbar handler only calls it when txtID is
    ''' not empty.
    ''' </summary>
    Public Function DeleteShop() As Boolean
        Dim sql As String = "select * from Shop_detail where ShopName = '" & SqlText(Me.txtName.Text) & "' "
        Dim dtedit As DataTable = ObjAcc.GetDataTable(sql, "")
        Return ObjAcc.ExecNonquery("delete from Shop_detail where ShopID = " & Me.txtID.Text)
    End Function

    ''' <summary>
    ''' A header click has RowIndex -1 and is ignored. Cells are read by position 0 to 15, so the
    ''' grid's column order must match the order showdata fills them, from ShopID through
    ''' current_shop.
    ''' </summary>
    Private Sub dgvSupplier_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvShop.CellClick
        If Not e.RowIndex = -1 Then
            Me.txtID.Text = dgvShop.Rows(e.RowIndex).Cells(0).Value.ToString
            Me.txtName.Text = dgvShop.Rows(e.RowIndex).Cells(1).Value.ToString
            Me.txtNameEng.Text = dgvShop.Rows(e.RowIndex).Cells(2).Value.ToString
            Me.txtBranch.Text = dgvShop.Rows(e.RowIndex).Cells(3).Value.ToString
            Me.txtBranchEng.Text = dgvShop.Rows(e.RowIndex).Cells(4).Value.ToString
            Me.txtTaxID.Text = dgvShop.Rows(e.RowIndex).Cells(5).Value.ToString
            Me.txtRegID.Text = dgvShop.Rows(e.RowIndex).Cells(6).Value.ToString
            Me.txtAdd.Text = dgvShop.Rows(e.RowIndex).Cells(7).Value.ToString
            Me.txtAddEng.Text = dgvShop.Rows(e.RowIndex).Cells(8).Value.ToString
            Me.txtProvince.Text = dgvShop.Rows(e.RowIndex).Cells(9).Value.ToString
            Me.txtProvinceEng.Text = dgvShop.Rows(e.RowIndex).Cells(10).Value.ToString
            Me.txtPostcode.Text = dgvShop.Rows(e.RowIndex).Cells(11).Value.ToString
            Me.txtMail.Text = dgvShop.Rows(e.RowIndex).Cells(12).Value.ToString
            Me.txtTel.Text = dgvShop.Rows(e.RowIndex).Cells(13).Value.ToString
            Me.txtFax.Text = dgvShop.Rows(e.RowIndex).Cells(14).Value.ToString
            ' Any current_shop value other than Y, including an empty one, leaves the checkbox
            ' cleared.
            Me.result = dgvShop.Rows(e.RowIndex).Cells(15).Value.ToString
            If Me.result = "Y" Then
                cbxCurrent.Checked = True
            Else
                cbxCurrent.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats the row with the highest ShopID as the one just inserted and sets current_shop to N
    ''' on every other row. With ids 1 and 2 and a new row 3, rows 1 and 2 become N and row 3 keeps
    ''' the Y that NewShop wrote. result is left as N afterwards.
    ''' </summary>
    Public Function ClearOtherCurrentAfterNew() As Boolean
        Me.result = "N"
        Dim intShop As Integer = ObjAcc.ExecScalar("select Max(shopID) from shop_detail")
        Dim sql As String = "Update shop_detail set current_shop = '<current_shop>' where ShopID <> " & intShop
        'ทำการเปลี่ยนค่าจาก Y เป็น N ให้แสดงว่าสาขาใหม่เป็นสาขาปัจจุบัน Update สาขาเดิมเปลี่ยนตัวเป็น N
        sql = sql.Replace("<current_shop>", Me.result)
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Runs before ClearAllData empties txtID, so the edited row is the one excluded. Every other
    ''' row gets N, and only the edited row keeps its Y.
    ''' </summary>
    Public Function ClearOtherCurrentAfterUpdate() As Boolean
        Me.result = "N"
        Dim sql As String = "Update shop_detail set current_shop = '<current_shop>' " & _
                            " where ShopID <> " & Me.txtID.Text
        'update N ไม่ให้ร้านเก่าเป็นร้านค้าปัจจุบัน และEditให้คนนี้เป็นร้านค้าปัจจุบัน
        sql = sql.Replace("<current_shop>", Me.result)
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Type is set before validate_field so CheckName runs its edit query. The order validate,
    ''' CheckCerrent, UpdateShop, ClearOtherCurrentAfterUpdate matters: each step uses what the one before left in the
    ''' boxes or in result.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Type = "EDIT"
        ' An empty txtID means no row was picked from the grid, so there is nothing to update and
        ' the user is sent to the add button instead.
        If Me.txtID.Text <> "" Then
            If Me.validate_field Then
                Me.CheckCerrent()
                If Me.UpdateShop Then
                    If cbxCurrent.Checked = True Then
                        ' The result of ClearOtherCurrentAfterUpdate does not change what follows; the success message
                        ' and reload happen either way.
                        If ClearOtherCurrentAfterUpdate() Then

                        End If
                    ElseIf cbxCurrent.Checked = False Then

                    End If
                    ' Clearing and then reloading shows the stored state and empties txtID, so a
                    ' following edit needs a new grid click.
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAllData()
                    Call showdata()
                End If
            End If
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same order as the edit path, with Type "ADD" and ClearOtherCurrentAfterNew used after the insert instead of
    ''' ClearOtherCurrentAfterUpdate.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Type = "ADD"
        If Me.validate_field Then
            Me.CheckCerrent()
            ' ClearOtherCurrentAfterNew runs only after a successful insert, so its Max(shopID)
            ' query already sees the new row.
            If Me.NewShop Then
                If cbxCurrent.Checked = True Then
                    If ClearOtherCurrentAfterNew() Then

                    End If
                ElseIf cbxCurrent.Checked = False Then

                End If
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call ClearAllData()
                Call showdata()
            End If
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Deletes only when a row has been selected, and no confirmation is asked before the
        ' delete.
        If Me.txtID.Text <> "" Then
            If Me.DeleteShop Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call ClearAllData()
                Call showdata()
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Resets the form and reloads the grid, dropping any selection.
        Call ClearAllData()
        Call showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closes this form and shows MainMenu.
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub txtRegID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegID.KeyPress
        ' Enter returns before the numeric filter so it is not blocked; every other key goes to
        ' ObjGen.chkNumericKeyPress.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtPostcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostcode.KeyPress
        ' Same Enter pass-through and numeric filter as txtRegID.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub


    Private Sub txtTel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress
        ' Same Enter pass-through and numeric filter as txtRegID.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub txtFax_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFax.KeyPress
        ' Same Enter pass-through and numeric filter as txtRegID.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Copies the local name into the English box. This and the other copy buttons are disabled
        ' when only one language is enabled.
        Me.txtNameEng.Text = Me.txtName.Text
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Copies the local branch into the English branch box.
        Me.txtBranchEng.Text = Me.txtBranch.Text
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Copies the local address into the English address box.
        Me.txtAddEng.Text = Me.txtAdd.Text
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Copies the local province into the English province box.
        Me.txtProvinceEng.Text = Me.txtProvince.Text
    End Sub

End Class
