''' <summary>
''' Lists rows of the Alcohol table in dgvAllist, optionally filtered by a substring of AlcoholID or
''' DepositsName chosen with the rbID, rbName and rbAll radio buttons and typed into txtData.
''' BindItem rebuilds the grid from the database when the form loads, when Button2 searches and
''' after Button1 deletes. Clicking a row whose Re_Status is "N" copies its values into
''' frmAlcohol_Deposits, sets AlID and closes this form. Clicking a row with any other status only
''' records its AlcoholID in delid, which Button1 later uses for the delete. AlID stays 0 unless an
''' "N" row is picked, and Button3 resets it to 0 before closing.
''' </summary>
Public Class frmAllist
    Dim EngClass As New EngClass

    Dim ObjAcc As New Manage.ManageCon
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the AlcoholID of the row sent to frmAlcohol_Deposits, or 0 when none was chosen; it is
    ''' Public so it can be read from outside this form.
    ''' </summary>
    Public AlID As Integer
    ''' <summary>
    ''' Set on every row click, before the status check, so it also changes when the clicked row
    ''' cannot be edited.
    ''' </summary>
    Public Exp As Date
    Dim objgen As New General
    ''' <summary>
    ''' Empty until a row whose status is not "N" is clicked, and never cleared afterwards, so
    ''' Button1 always acts on the last such row clicked.
    ''' </summary>
    Dim delid As String

    Private Sub frmAllist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmAllist()
        End If
        Dim frmface As New FormFader
        frmface.SetscreenCenter(Me)
        ' Clears any selection left from an earlier showing of the same form instance.
        AlID = 0
        Me.Cursor = Cursors.WaitCursor
        BindItem()
        ' Checking rbAll raises rbAll_CheckedChanged, which empties txtData and makes it
        ' read-only.
        rbAll.Checked = True
        txtData.Focus()
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub BindItem()
        Dim Sql As String
        Sql = "SELECT * FROM Alcohol"
        If rbID.Checked Then
            ' Single quotes are doubled so the text stays inside the SQL literal, e.g. O'Neil
            ' becomes O''Neil; the surrounding % signs match the text anywhere in the column.
            Sql &= " where AlcoholID like '%" & txtData.Text.Replace("'", "''") & "%'"
        ElseIf rbName.Checked Then
            Sql &= " where DepositsName like '%" & txtData.Text.Replace("'", "''") & "%'"
        ElseIf rbAll.Checked Then
            Sql &= ""
        End If
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(Sql, "tb")
        ' Clearing before the null and count checks means an empty or failed query leaves an empty
        ' grid, not the previous rows.
        dgvAllist.Rows.Clear()
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvAllist.Rows.Add()
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholID").Value = dt.Rows(i)("AlcoholID")
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholBrand").Value = dt.Rows(i)("AlcoholBrand")
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Quantity").Value = dt.Rows(i)("Quantity")
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsName").Value = dt.Rows(i)("DepositsName")
                    ' Only the first ten characters of ChgDate's result are kept, and a result
                    ' shorter than ten characters would throw; ReceiveDate below is not cut and
                    ' keeps whatever ChgDate returns.
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsDate").Value = objgen.ChgDate(dt.Rows(i)("DepositsDate").ToString, 1).Substring(0, 10)
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ExpirationDate").Value = objgen.ChgDate(dt.Rows(i)("ExpirationDate").ToString, 1).Substring(0, 10)
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ReceiveDate").Value = objgen.ChgDate(dt.Rows(i)("ReceiveDate").ToString, 1)
                    dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Re_Status").Value = dt.Rows(i)("Re_Status")
                    ' Rows with status "Y" get a misty rose background and red text on every cell
                    ' except Re_Status, which only gets red text.
                    If dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Re_Status").Value = "Y" Then
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholID").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholBrand").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Quantity").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsName").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsDate").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ExpirationDate").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ReceiveDate").Style.BackColor = Color.MistyRose
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Re_Status").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholID").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("AlcoholBrand").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Quantity").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsName").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("DepositsDate").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ExpirationDate").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("ReceiveDate").Style.ForeColor = Color.Red
                        dgvAllist.Rows(dgvAllist.Rows.Count - 1).Cells("Re_Status").Style.ForeColor = Color.Red
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        AlID = 0
        Close()
    End Sub

    Private Sub dgvAllist_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAllist.CellClick
        ' RowIndex is -1 when the header row is clicked.
        If e.RowIndex <> -1 Then
            ' CDate parses the text shown in the grid cell and throws if it is not a valid date.
            Exp = CDate(dgvAllist.Rows(e.RowIndex).Cells("ExpirationDate").Value.ToString)
            If dgvAllist.Rows(e.RowIndex).Cells("Re_Status").Value.ToString = "N" Then
                frmAlcohol_Deposits.txtID.Text = dgvAllist.Rows(e.RowIndex).Cells("AlcoholID").Value.ToString
                frmAlcohol_Deposits.txtBrand.Text = dgvAllist.Rows(e.RowIndex).Cells("AlcoholBrand").Value.ToString
                ' CInt throws if the AlcoholID text is not numeric.
                AlID = CInt(frmAlcohol_Deposits.txtID.Text)
                frmAlcohol_Deposits.txtQuantity.Text = dgvAllist.Rows(e.RowIndex).Cells("Quantity").Value.ToString
                frmAlcohol_Deposits.txtName.Text = dgvAllist.Rows(e.RowIndex).Cells("DepositsName").Value.ToString
                frmAlcohol_Deposits.dtpDe.Text = dgvAllist.Rows(e.RowIndex).Cells("DepositsDate").Value.ToString
                frmAlcohol_Deposits.txtEx.Text = dgvAllist.Rows(e.RowIndex).Cells("ExpirationDate").Value.ToString
                frmAlcohol_Deposits.txtRe.Text = dgvAllist.Rows(e.RowIndex).Cells("ReceiveDate").Value.ToString
                frmAlcohol_Deposits.lblRe.Text = dgvAllist.Rows(e.RowIndex).Cells("Re_Status").Value.ToString
                ' lblRe ends up with this fixed text, replacing the status value written on the
                ' line above.
                frmAlcohol_Deposits.lblRe.Text = "ยังไม่ได้รับ"
                Me.Close()
            Else
                ' Only "N" rows can be sent for editing; for any other row the ID is kept so
                ' Button1 can delete it.
                MessageBox.Show("ลูกค้ารายนี้ได้รับเหล้าไปแล้วไม่สามารถแก้ไขข้อมูลได้" & vbNewLine & "หากคุณต้องการลบข้อมูลของรายการนี้ กรุณากดปุ่มลบข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK)
                delid = dgvAllist.Rows(e.RowIndex).Cells("AlcoholID").Value.ToString
            End If
        Else
            MsgBox("ยังไม่ได้เลือกรายการ")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ' rbAll always reloads the whole table, while a filtered search with empty txtData shows a
        ' message and clears the grid instead of querying.
        If rbAll.Checked = True Then
            BindItem()
        Else
            If rbID.Checked = True AndAlso txtData.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูลที่ต้องการค้นหา!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dgvAllist.Rows.Clear()
            ElseIf rbName.Checked = True AndAlso txtData.Text = "" Then
                MessageBox.Show("กรุณาระบุข้อมูลที่ต้องการค้นหา!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dgvAllist.Rows.Clear()
            Else
                BindItem()
            End If
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbID.CheckedChanged
        ' Changing the filter empties the search box; rbAll also makes it read-only because its
        ' query ignores txtData.
        txtData.Text = ""
        txtData.ReadOnly = False
    End Sub

    Private Sub rbName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbName.CheckedChanged
        txtData.Text = ""
        txtData.ReadOnly = False
    End Sub

    Private Sub rbAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        txtData.Text = ""
        txtData.ReadOnly = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If delid <> "" Then
            ' CInt then CStr puts the ID into the statement in plain integer form, e.g. " 7"
            ' becomes 7, and throws on non-numeric text; since delid is kept, pressing again
            ' repeats the delete for the same ID.
            ObjAcc.ExecNonquery("delete from Alcohol where AlcoholID = " & CStr(CInt(delid)))
            BindItem()
        End If
    End Sub
End Class
