Imports System.Globalization
Imports POS_Restaurant.Manage
Public Class frmAccounting
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Mode flag. The row-click and revision handlers set it to "Update" and ClearAlldata resets it
    ''' to "". validate_field runs its record checks only when it is "Update".
    ''' </summary>
    Public Type As String
    Public OldNum As Double
    Public OldAmount As Double
    Dim ObjAcc As New ManageCon
    Dim dt As New DataTable
    ''' <summary>
    ''' Status code that UpdateAcc writes. "C" marks a row replaced by a revision and "D" marks a
    ''' deleted row. Any other value takes the branch that leaves New_AccID untouched.
    ''' </summary>
    Dim St As String = ""
    ''' <summary>
    ''' Account type code, "I" or "P", set by SetAccType and substituted into the insert by NewAcc.
    ''' </summary>
    Dim result As String
    ''' <summary>
    ''' MaxCat, MaxUnit and MaxSupID hold the IDs that the Check* lookups resolve from the combo
    ''' texts. NewAcc uses whatever they last held, so the lookups must run before it.
    ''' </summary>
    Dim MaxCat As Integer
    Dim MaxUnit As Integer
    Dim maxid As Integer
    Dim MaxSupID As Integer
    Dim ObjGen As New General
    Private Sub frmAccounting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmAccounting()
        End If
        ' Both limits must hold: 1280x800 takes the alternate layout, but 1280x1024 does not.
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Accountmenu()
        End If
        ' Resets the editors first, so the form opens in insert mode with both type boxes
        ' unchecked.
        ClearAlldata()
        showdata()
    End Sub
    ''' <summary>
    ''' Appends rows to dgvRe without clearing it, so every caller after load clears the grid first
    ''' to avoid duplicates. After the grid it rebinds the four combo boxes, each in its own Try so
    ''' one failing query does not stop the rest.
    ''' </summary>
    Private Sub showdata()
        Dim sql1 As String
        Dim sql2 As String
        Dim sql3 As String
        Dim sql4 As String
        Dim sql0 As String
        ' In demo mode the grid shows at most 20 rows, taken in the ORDER BY order of Status, then
        ' AccID.
        If ShareValue.Demo = "Y" Then
            sql0 = "SELECT top 20 Accounting.AccID, Accounting.Acc_type, Accounting.ItemName, Accounting.CatID, AccItemCategory.CatName, Accounting.Quanlity, Accounting.UnitID, Unit.UnitName, Accounting.Amount, Accounting.AvgCost, Accounting.CreateDate, Accounting.SupID, Supplier.SupName, Accounting.Remark, Accounting.CreateUser, Accounting.Status,New_AccID FROM ((Accounting left JOIN Supplier ON Accounting.SupID = Supplier.SupID) left JOIN Unit ON Accounting.UnitID = Unit.UnitID) left JOIN AccItemCategory ON Accounting.CatID = AccItemCategory.CatID where status not in ('C','D') ORDER BY Status,Accounting.AccID"
        Else
            sql0 = "SELECT Accounting.AccID, Accounting.Acc_type, Accounting.ItemName, Accounting.CatID, AccItemCategory.CatName, Accounting.Quanlity, Accounting.UnitID, Unit.UnitName, Accounting.Amount, Accounting.AvgCost, Accounting.CreateDate, Accounting.SupID, Supplier.SupName, Accounting.Remark, Accounting.CreateUser, Accounting.Status,New_AccID FROM ((Accounting left JOIN Supplier ON Accounting.SupID = Supplier.SupID) left JOIN Unit ON Accounting.UnitID = Unit.UnitID) left JOIN AccItemCategory ON Accounting.CatID = AccItemCategory.CatID where status not in ('C','D') ORDER BY Status,Accounting.AccID"
        End If
        dt = ObjAcc.GetDataTable(sql0, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count <> 0 Then
                For X As Integer = 0 To dt.Rows.Count - 1
                    dgvRe.Rows.Add()
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AccID").Value = dt.Rows(X).Item("AccID")
                    If dt.Rows(X).Item("Acc_type") = "I" Then
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Acc_type").Value = "รายรับ"
                    ElseIf dt.Rows(X).Item("Acc_type") = "P" Then
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Acc_type").Value = "รายจ่าย"
                    Else
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Acc_type").Value = ""
                    End If
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("ItemName").Value = dt.Rows(X).Item("ItemName").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatID").Value = dt.Rows(X).Item("CatID").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatName").Value = dt.Rows(X).Item("CatName").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Quanlity").Value = dt.Rows(X).Item("Quanlity").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitID").Value = dt.Rows(X).Item("UnitID").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitName").Value = dt.Rows(X).Item("UnitName").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Amount").Value = dt.Rows(X).Item("Amount").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AvgCost").Value = dt.Rows(X).Item("AvgCost").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateDate").Value = dt.Rows(X).Item("CreateDate")
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupID").Value = dt.Rows(X).Item("SupID").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupName").Value = dt.Rows(X).Item("SupName").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Remark").Value = dt.Rows(X).Item("Remark").ToString
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateUser").Value = dt.Rows(X).Item("CreateUser")
                    dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("New_AccID").Value = dt.Rows(X).Item("New_AccID").ToString
                    ' CheckNull turns a null status into "" before the comparison, so rows with no
                    ' status fall to the empty label.
                    If ObjGen.CheckNull(dt.Rows(X).Item("Status"), "") = "C" Then
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Value = "ยกเลิกเนื่องจากแก้ไข"
                    ElseIf ObjGen.CheckNull(dt.Rows(X).Item("Status"), "") = "D" Then
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Value = "ยกเลิกเนื่องจากลบข้อมูล"
                    Else
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Value = ""
                    End If
                    ' The colour follows the status label just written: either cancel label paints
                    ' every cell red, and anything else paints it navy.
                    If ObjGen.CheckNull(dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Value, "") = "ยกเลิกเนื่องจากแก้ไข" OrElse ObjGen.CheckNull(dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Value, "") = "ยกเลิกเนื่องจากลบข้อมูล" Then
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AccID").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Acc_type").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("ItemName").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatID").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatName").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Quanlity").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitID").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitName").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Amount").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AvgCost").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateDate").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupID").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupName").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Remark").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateUser").Style.ForeColor = Color.Red
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Style.ForeColor = Color.Red
                    Else
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AccID").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Acc_type").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("ItemName").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatID").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CatName").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Quanlity").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitID").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("UnitName").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Amount").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("AvgCost").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateDate").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupID").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("SupName").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Remark").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("CreateUser").Style.ForeColor = Color.Navy
                        dgvRe.Rows(dgvRe.Rows.Count - 1).Cells("Status").Style.ForeColor = Color.Navy
                    End If
                Next
            End If
        End If
        sql1 = "select distinct CatName,CatID from AccItemCategory order by CatID "
        Try
            dt = ObjAcc.GetDataTable(sql1, "tb1")
            ' A combo box is rebound and set to its first entry only when its query returns rows.
            ' With an empty result it keeps its previous binding.
            If dt.Rows.Count > 0 Then
                cbxType.DataSource = dt
                cbxType.DisplayMember = "CatName"
                cbxType.ValueMember = "CatID"
                cbxType.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try
        ' Item suggestions come from names already used in Accounting, so a new item name appears
        ' here only after it has been saved once.
        sql2 = "Select distinct(ItemName) from Accounting "
        Try
            dt = ObjAcc.GetDataTable(sql2, "tb1")
            If dt.Rows.Count > 0 Then
                cbxItem.DataSource = dt
                cbxItem.DisplayMember = "ItemName"
                cbxItem.ValueMember = "ItemName"
                cbxItem.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try
        sql4 = "select distinct UnitName,UnitID from Unit order by UnitID "
        Try
            dt = ObjAcc.GetDataTable(sql4, "tb1")
            If dt.Rows.Count > 0 Then
                txtDis.DataSource = dt
                txtDis.DisplayMember = "UnitName"
                txtDis.ValueMember = "UnitID"
                txtDis.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try
        sql3 = "select distinct SupName,SupID from Supplier order by SupID "
        Try
            dt = ObjAcc.GetDataTable(sql3, "tb1")
            If dt.Rows.Count > 0 Then
                cbxSup.DataSource = dt
                cbxSup.DisplayMember = "SupName"
                cbxSup.ValueMember = "SupID"
                cbxSup.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + ex.StackTrace, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and returns False.
    ''' A price of "0" gets past the "" and "0.00" price test.
    ''' </summary>
    Function validate_field() As Boolean
        Dim sql As String
        ' One account type must be chosen so that SetAccType sets result. Otherwise result would keep
        ' whatever value it held from an earlier save.
        If CbRe.Checked = False AndAlso CbEx.Checked = False Then
            MessageBox.Show("โปรดเลือกประเภทบัญชี", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CbRe.Focus()
            Return False
        End If
        If Type = "Update" Then
            If tbxAccId.Text = "" Or tbxAccId.Text = "0" Then
                MessageBox.Show("กรุณากดเลือก Record ที่ต้องการแก้ไขก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' In update mode a record whose category text is this reserved label cannot be
            ' revised.
            If cbxType.Text = "ยอดขาย" And tbxAccId.Text <> "" Then
                MessageBox.Show("ไม่สามารถแก้ไขข้อมูล Record นี้ได้ " + vbCrLf + "เนื่องจากเป็น Record ที่สร้างขึ้นโดยระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        If txtCost.Text = "" Or txtCost.Text = "0.00" Then
            MessageBox.Show("กรุณาระบุราคา!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCost.Focus()
            Return False
        End If
        If Not IsNumeric(txtQuanlity.Text) Then
            MessageBox.Show("กรุณาระบุจำนวน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtQuanlity.Focus()
            Return False
        End If
        ' The demo limit counts every Accounting row, including C and D ones. With 21 rows the
        ' save is refused, while with 20 it is allowed and a 21st row is created.
        If ShareValue.Demo = "Y" Then
            sql = "select count(*) from Accounting"
            Dim ck As Integer = 0
            ck = ObjAcc.ExecScalar(sql)
            If ck > 20 Then
                MessageBox.Show("คุณกำลังใช้โปรแกรมเวอร์ชั่นทดลอง อนุญาตให้คุณสร้างรายการได้ไม่เกิน 20 รายการ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' If neither box is checked, result keeps its old value. validate_field rules that case out
    ''' before either save handler calls this.
    ''' </summary>
    Private Sub SetAccType()
        If CbRe.Checked = True Then
            result = "I"
        ElseIf CbEx.Checked = True Then
            result = "P"
        End If
    End Sub
    ''' <summary>
    ''' Builds the INSERT by replacing placeholders in a template. Text values have single quotes
    ''' doubled, and numbers are written with the invariant culture so the decimal separator is
    ''' always a point. CreateDate is the current time and pos_date comes from ShareValue. Both
    ''' callers here pass an empty status.
    ''' </summary>
    Function NewAcc(ByVal status As String) As Boolean
        Dim sql As String = "Insert Into Accounting(Acc_type,ItemName,CatID,Quanlity,UnitID,Amount,AvgCost,Remark,CreateDate,CreateUser,SupID,Status,pos_date)values('<Acc_type>','<ItemName>',<CatID>,<Quanlity>,<UnitID>,<Amount>,<AvgCost>,'<Remark>','" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>',<SupID>,'<Status>','" & ObjGen.ChgDate(ShareValue.pos_date, 0) & "')"
        sql = sql.Replace("<Acc_type>", result)
        sql = sql.Replace("<ItemName>", cbxItem.Text.Replace("'", "''"))
        ' The category, unit and supplier IDs come from fields that CheckCat, Checkunit and
        ' CheckSup filled, not from the combo boxes directly.
        sql = sql.Replace("<CatID>", MaxCat)
        ' CDbl throws on empty or non-numeric text. validate_field checks the price text and that
        ' the quantity is numeric.
        Dim quantity As Double = CDbl(txtQuanlity.Text)
        Dim amount As Double = CDbl(txtCost.Text)
        sql = sql.Replace("<Quanlity>", quantity.ToString(CultureInfo.InvariantCulture))
        sql = sql.Replace("<UnitID>", MaxUnit)
        sql = sql.Replace("<Amount>", amount.ToString(CultureInfo.InvariantCulture))
        ' Average cost is amount divided by quantity, formatted with at least two integer digits:
        ' 150 over 4 gives "37.50" and 15 over 2 gives "07.50". A zero or negative quantity stores
        ' 0.
        sql = sql.Replace("<AvgCost>", IIf(quantity > 0, (amount / quantity).ToString("00.00", CultureInfo.InvariantCulture), 0))
        sql = sql.Replace("<Remark>", txtRemark.Text.Replace("'", "''"))
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        sql = sql.Replace("<SupID>", MaxSupID)
        sql = sql.Replace("<Status>", status)
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Writes St onto the selected row by AccID. For "C" it also stores New_AccID as the current
    ''' largest AccID plus one, for example 41 gives 42, to point at the row the revision inserts
    ''' next. The maximum is read before that insert runs.
    ''' </summary>
    Function UpdateAcc() As Boolean
        Dim sql As String
        Dim maxsql As String = "select Max(AccID) from Accounting"
        maxid = ObjAcc.ExecScalar(maxsql)
        If IsDBNull(maxid) Then
            maxid = 1
        Else
            maxid = maxid + 1
        End If
        sql = ""
        If St = "C" Then
            sql = "Update Accounting Set Status = '<Status>',New_AccID=<maxid> Where AccID = " & tbxAccId.Text
            sql = sql.Replace("<Status>", St)
            sql = sql.Replace("<maxid>", maxid)
        Else
            sql = "Update Accounting Set Status = '<Status>' Where AccID = " & tbxAccId.Text
            sql = sql.Replace("<Status>", St)
        End If
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Removes the row outright by AccID, unlike the delete button, which only marks it D.
    ''' </summary>
    Function DeleteAcc() As Boolean
        Dim sql As String = "select * from Accounting where ItemName = '" & cbxItem.Text.Replace("'", "''") & "' "
        Dim dtStart As System.Data.DataTable = ObjAcc.GetDataTable(sql, "")
        Return ObjAcc.ExecNonquery("delete from Accounting where AccID = " & tbxAccId.Text)
    End Function
    ''' <summary>
    ''' CheckMax, CheckMaxUnit and CheckMaxSub look up an ID by the exact name in their combo box
    ''' and store it in the matching form field.
    ''' </summary>
    Private Sub CheckMax()
        Dim sql As String = "Select CatID From AccItemCategory Where CatName = '" + cbxType.Text.Replace("'", "''") + "'"
        MaxCat = ObjAcc.ExecScalar(sql)
    End Sub
    Private Sub CheckMaxUnit()
        Dim sql As String = "Select UnitID From Unit Where UnitName = '" + txtDis.Text.Replace("'", "''") + "'"
        MaxUnit = ObjAcc.ExecScalar(sql)
    End Sub
    Private Sub CheckMaxSub()
        Dim sql As String = "Select SupID From Supplier Where SupName = '" + cbxSup.Text.Replace("'", "''") + "'"
        MaxSupID = ObjAcc.ExecScalar(sql)
    End Sub
    ''' <summary>
    ''' Resolves the category name to an ID and inserts the category first when no row has that
    ''' name. If the insert fails, MaxCat is left as it was. Checkunit and CheckSup follow the same
    ''' pattern for units and suppliers.
    ''' </summary>
    Private Sub CheckCat()
        Dim sql As String = "select count(*) from AccItemCategory Where CatName = '" + cbxType.Text.Replace("'", "''") + "'"
        Dim Ck As Integer
        Ck = ObjAcc.ExecScalar(sql)
        If Ck > 0 Then
            CheckMax()
        ElseIf Ck = 0 Then
            If InCat() Then
                CheckMax()
            End If
        End If
    End Sub
    Private Sub Checkunit()
        Dim sql As String = "select count(*) from Unit Where UnitName = '" + txtDis.Text.Replace("'", "''") + "'"
        Dim Ck As Integer
        Ck = ObjAcc.ExecScalar(sql)
        If Ck > 0 Then
            CheckMaxUnit()
        ElseIf Ck = 0 Then
            If InUnit() Then
                CheckMaxUnit()
            End If
        End If
    End Sub
    Private Sub CheckSup()
        Dim sql As String = "select count(*) from Supplier Where SupName = '" + cbxSup.Text.Replace("'", "''") + "'"
        Dim Ck As Integer
        Ck = ObjAcc.ExecScalar(sql)
        If Ck > 0 Then
            CheckMaxSub()
        ElseIf Ck = 0 Then
            If InSup() Then
                CheckMaxSub()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates a category row with the current time and user. The caller then reads the new ID back
    ''' by name.
    ''' </summary>
    Function InCat() As Boolean
        Dim sql As String = "Insert Into AccItemCategory(CatName,CreateDate,CreateUser) values('<CatName>','" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>')"
        sql = sql.Replace("<CatName>", cbxType.Text.Replace("'", "''"))
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    Function InUnit() As Boolean
        Dim sql As String = "Insert Into Unit(UnitName,CreateDate,CreateUser) values('<UnitName>','" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>')"
        sql = sql.Replace("<UnitName>", txtDis.Text.Replace("'", "''"))
        sql = sql.Replace("<CreateUser>", ShareValue.UserDetail(2))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Unlike the category and unit inserts, a new supplier row gets only its name.
    ''' </summary>
    Function InSup() As Boolean
        Dim sql As String = "Insert Into Supplier(SupName) values('<SupName>')"
        sql = sql.Replace("<SupName>", cbxSup.Text.Replace("'", "''"))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    ''' <summary>
    ''' Returns the form to insert mode. Type is cleared, so the record checks in validate_field are
    ''' skipped until a row is clicked or a revision is saved. The unit and category combo boxes are
    ''' not reset.
    ''' </summary>
    Private Sub ClearAlldata()
        tbxAccId.Text = ""
        cbxItem.Text = ""
        txtQuanlity.Text = "0"
        txtCost.Text = "0.00"
        lblUnitName.Text = ""
        txtRemark.Text = ""
        cbxSup.Text = ""
        CbRe.Checked = False
        CbEx.Checked = False
        Type = ""
        ToolStripButton5.Text = "บันทึกการปรับปรุง"
        cbxItem.Focus()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ClearAlldata()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closes this form and shows the main menu form.
        Me.Close()
        My.Forms.MainMenu.Show()
    End Sub
    Private Sub txtQuanlity_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQuanlity.KeyPress
        ' Enter passes through unfiltered. ObjGen.chkNumericKeyPress filters every other key.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        '------ Check Key Press 
        ObjGen.chkNumericKeyPress(e)
    End Sub
    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCost.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        '------ Check Key Press 
        ObjGen.chkNumericKeyPress(e)
    End Sub
    ''' <summary>
    ''' Saves a revision in this order: validate, set the type code, mark the old row C, resolve the
    ''' lookup IDs, then insert the edited values as a new row. If marking fails nothing is
    ''' inserted. If the insert fails, the old row stays marked C and the grid is not refreshed.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' This local Boolean hides the form-level result field. SetAccType still writes the field, and
        ' that field is what NewAcc reads.
        Dim result As Boolean
        Type = "Update"
        result = validate_field()
        If result = True Then
            SetAccType()
            St = "C"
            If UpdateAcc() Then
                CheckCat()
                Checkunit()
                CheckSup()
                ' St is cleared before the insert, so a later UpdateAcc call does not reuse "C" by
                ' accident.
                St = ""
                If NewAcc("") Then
                    MessageBox.Show("ปรับปรุงข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    dgvRe.Rows.Clear()
                    showdata()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes softly: the row gets status D and drops out of the grid on refresh. St is cleared
    ''' only when the update succeeds.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If tbxAccId.Text <> "" Then
            St = "D"
            If UpdateAcc() Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                dgvRe.Rows.Clear()
                showdata()
                St = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Header clicks have RowIndex -1 and change only the mode and button text. Cells are read by
    ''' index here but by name in showdata, so reordering the grid columns changes which values
    ''' reach these editors.
    ''' </summary>
    Private Sub dgvRe_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRe.CellClick
        ToolStripButton5.Text = "บันทึกการปรับปรุง"
        Type = "Update"
        If Not e.RowIndex = -1 Then
            tbxAccId.Text = dgvRe.Rows(e.RowIndex).Cells(0).Value.ToString
            ' A type label that matches neither value leaves both checkboxes as they were.
            If dgvRe.Rows(e.RowIndex).Cells(1).Value.ToString = "รายรับ" Then
                CbRe.Checked = True
                CbEx.Checked = False
            ElseIf dgvRe.Rows(e.RowIndex).Cells(1).Value.ToString = "รายจ่าย" Then
                CbRe.Checked = False
                CbEx.Checked = True
            End If
            cbxItem.Text = dgvRe.Rows(e.RowIndex).Cells(2).Value.ToString
            ' Val turns an empty ID cell into 0, so CInt does not throw on a row with no category,
            ' unit or supplier.
            cbxType.SelectedValue = CInt(Val(dgvRe.Rows(e.RowIndex).Cells(3).Value))
            txtQuanlity.Text = dgvRe.Rows(e.RowIndex).Cells(5).Value.ToString
            txtDis.SelectedValue = CInt(Val(dgvRe.Rows(e.RowIndex).Cells(6).Value))
            txtCost.Text = dgvRe.Rows(e.RowIndex).Cells(8).Value.ToString
            cbxSup.SelectedValue = CInt(Val(dgvRe.Rows(e.RowIndex).Cells(11).Value))
            txtRemark.Text = dgvRe.Rows(e.RowIndex).Cells("Remark").Value.ToString
        End If
    End Sub
    ''' <summary>
    ''' Checking one type box unchecks the other, so at most one is checked. Unchecking a box leaves
    ''' the other alone, so both can end up unchecked.
    ''' </summary>
    Private Sub CbRe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbRe.CheckedChanged
        If CbRe.Checked = True Then
            CbEx.Checked = False
        Else
            CbRe.Checked = False
        End If
    End Sub
    Private Sub CbEx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbEx.CheckedChanged
        If CbEx.Checked = True Then
            CbRe.Checked = False
        Else
            CbEx.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Saves a new row: validate in insert mode, resolve or create the category, unit and supplier,
    ''' set the type code, insert, then clear the editors and reload the grid.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Type = ""
        If validate_field() Then
            CheckCat()
            Checkunit()
            CheckSup()
            SetAccType()
            If NewAcc("") = True Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAlldata()
                dgvRe.Rows.Clear()
                showdata()
            End If
        End If
    End Sub

End Class
