''' <summary>
''' Maintains the PrivilegeMember table through a maximized form: on load, and after every
''' successful save or delete, the form clears its inputs and reloads every row into the dgvpm grid,
''' ordered by MemberType. Clicking a grid row copies its cells into the text boxes, so the edit and
''' delete buttons act on the row whose MemberType is held in txtID. The add and edit buttons first
''' set the shared Type field, because validate_field and CheckName choose their duplicate-name
''' query by it. The duration is stored as a number but shown as type1 when it is 0 and type2
''' otherwise; saving writes 0 for type1 and 1 for anything else. Numeric boxes pass through
''' SqlNumber before being placed in the SQL text.
''' </summary>
Public Class frmPrivilegeMember
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the toolbar handlers just before validation; CheckName reads it,
    ''' so it must be set before validate_field runs.
    ''' </summary>
    Public Type As String
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' Holds the last grid load from showdata; CheckName and DeletePM declare their own local dt
    ''' that hides this field.
    ''' </summary>
    Private dt As New DataTable
    Private Check_relate As New Check_relationship
    Dim type1 As String = "ตลอดชีพ"
    Dim type2 As String = "1 ปี"

    Private Sub frmPrivilegeMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form switches to English through EngClass only when the shared language value is
        ' exactly "English".
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmPrivilegeMember()
        End If
        Me.WindowState = FormWindowState.Maximized
        txtName.Focus()
        ' Inputs are reset before the grid is filled, so the combo already holds its two items
        ' when the user first sees the form.
        ClearAllData()
        showdata()
    End Sub
    Private Sub ClearAllData()

        txtID.Text = ""
        txtName.Text = ""
        txtFee.Text = "0"
        txtRenew.Text = "0"
        txtDis.Text = "0"
        txtNum.Text = "0"
        tbx_renew.Text = "0"
        tbxyear.Text = "0"
        ' The combo is rebuilt on every reset, so it never collects duplicate items; type2 at
        ' index 0 becomes the default duration.
        txtPeriod.Items.Clear()
        txtPeriod.Items.Add(type2) '0
        txtPeriod.Items.Add(type1) '1
        txtPeriod.SelectedIndex = 0
    End Sub
    Private Sub showdata()
        ' Grid rows are cleared first, so a failed or empty query leaves an empty grid rather than
        ' stale rows.
        dgvpm.Rows.Clear()

        Dim strshow As String = "SELECT * FROM PrivilegeMember order by MemberType"
        dt = ObjAcc.GetDataTable(strshow, "")

        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1

                    dgvpm.Rows.Add()

                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberType").Value = dt.Rows(i)("MemberType")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberTypeName").Value = dt.Rows(i)("MemberTypeName")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("AdmitMemberfee").Value = dt.Rows(i)("AdmitMemberfee")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberRenew").Value = dt.Rows(i)("MemberRenew")
                    ' A stored duration of 0 is shown as type1; any other value, including 1, is
                    ' shown as type2. This mirrors the IIf used when saving.
                    If dt.Rows(i)("MemberDuration") = 0 Then
                        dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberDuration").Value = type1
                    Else
                        dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberDuration").Value = type2
                    End If

                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("BuyRateDiscount").Value = dt.Rows(i)("BuyRateDiscount")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("QtyRate").Value = dt.Rows(i)("QtyRate")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberUpgrade").Value = dt.Rows(i)("MemberUpgrade")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("YearRenew").Value = dt.Rows(i)("YearRenew")

                Next
            End If
        End If
    End Sub
    Function validate_field() As Boolean

        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If


        ' Both modes call the same check; only CheckName's query differs, which is why Type must
        ' already be set.
        If Type = "ADD" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        If Type = "EDIT" Then
            If Not CheckName() Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ!!", "ผลการตรวจสอบ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True when no conflicting name exists. In ADD mode any row with the same name
    ''' conflicts. Otherwise the row whose MemberType equals txtID is excluded, so saving an edit
    ''' without renaming passes. Single quotes are doubled, so O'Neil is queried as 'O''Neil'.
    ''' </summary>
    Function CheckName() As Boolean
        Dim strSelect As String
        If Type = "ADD" Then
            strSelect = "select * from PrivilegeMember  where MemberTypeName = '" & txtName.Text.Replace("'", "''") & "'"
        Else
            ' txtID is appended without quotes, so it must hold the numeric MemberType copied from
            ' the grid.
            strSelect = "select * from PrivilegeMember  where MemberTypeName = '" & txtName.Text.Replace("'", "''") & "' and MemberType <> " & txtID.Text
        End If
        Dim dt As DataTable = ObjAcc.GetDataTable(strSelect, "")

        If dt.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A number box as an SQL literal: what IsNumeric takes ("1,500", "฿500") is written in the
    ''' invariant form (1500, 500); anything else is 0.
    ''' </summary>
    Private Function SqlNumber(ByVal text As String) As String
        ' Formatting with the invariant culture keeps a dot as the decimal separator whatever the
        ' machine locale. For example, "12,5" read under a comma-decimal culture becomes 12.5 and
        ' is written as "12.5".
        Return If(IsNumeric(text), CDbl(text).ToString(System.Globalization.CultureInfo.InvariantCulture), "0")
    End Function

    Function NewPM() As Boolean
        'MemberType,MemberTypeName,AdmitMemberfee,MemberRenew,MemberDuration,BuyRateDiscount,QtyRate,MemberUpgrade,YearRenew
        'รหัสประเภทสมาชิก,ชื่อประเภทสมาชิก,ค่าสมัครสมาชิก,ค่าต่ออายุสมาชิก,ระยะเวลาต่ออายุสมาชิก(0=ตลอดชีพ หรือ 1=1ปี),ปรับ%ลดค่าอาหาร,จำนวนค่าอาหารที่กำหนดว่าถ้าบาง qtyขึ้นไป สิทธิ์
        'การลดค่าอาหารถึงจะเริ่มทำงาน ,ค่าUpgrade สมาชิก(กรณีเปลี่ยนจากต่ำไปสูง เช่น วีไอพี - วีไอพีพรีเมี่ยม),จำนวนปีที่ให้ต่อทุกๆครั้ง
        'ยัดค่าลง database
        Dim strInsert As String = "Insert Into PrivilegeMember(MemberTypeName,AdmitMemberfee,MemberRenew,MemberDuration,BuyRateDiscount,QtyRate,MemberUpgrade,YearRenew) values('<MemberTypeName>',<AdmitMemberfee>,<MemberRenew>,<MemberDuration>,<BuyRateDiscount>,<QtyRate>,<MemberUpgrade>,<YearRenew>)"
        strInsert = strInsert.Replace("<MemberTypeName>", txtName.Text.Replace("'", "''"))
        strInsert = strInsert.Replace("<AdmitMemberfee>", SqlNumber(txtFee.Text))
        strInsert = strInsert.Replace("<MemberRenew>", SqlNumber(txtRenew.Text))
        ' Only the exact type1 text maps to 0; every other combo text, including type2, is written
        ' as 1.
        strInsert = strInsert.Replace("<MemberDuration>", IIf(txtPeriod.Text = type1, 0, 1))
        strInsert = strInsert.Replace("<BuyRateDiscount>", SqlNumber(txtDis.Text))
        strInsert = strInsert.Replace("<QtyRate>", SqlNumber(txtNum.Text))
        strInsert = strInsert.Replace("<MemberUpgrade>", SqlNumber(tbx_renew.Text))
        strInsert = strInsert.Replace("<YearRenew>", SqlNumber(tbxyear.Text))
        Return ObjAcc.ExecNonquery(strInsert)
    End Function
    Function UpdatePM() As Boolean
        ' The WHERE clause targets the row whose MemberType is in txtID; the placeholders are
        ' filled exactly as in NewPM.
        Dim strUpdate As String = "Update PrivilegeMember set   MemberTypeName = '<MemberTypeName>',AdmitMemberfee = <AdmitMemberfee>,MemberRenew = <MemberRenew>,MemberDuration = <MemberDuration>,BuyRateDiscount = <BuyRateDiscount>,QtyRate = <QtyRate>,YearRenew=<YearRenew> ,MemberUpgrade=<MemberUpgrade> where MemberType = " & txtID.Text
        strUpdate = strUpdate.Replace("<MemberTypeName>", txtName.Text.Replace("'", "''"))
        strUpdate = strUpdate.Replace("<AdmitMemberfee>", SqlNumber(txtFee.Text))
        strUpdate = strUpdate.Replace("<MemberRenew>", SqlNumber(txtRenew.Text))
        strUpdate = strUpdate.Replace("<MemberDuration>", IIf(txtPeriod.Text = type1, 0, 1))
        strUpdate = strUpdate.Replace("<BuyRateDiscount>", SqlNumber(txtDis.Text))
        strUpdate = strUpdate.Replace("<QtyRate>", SqlNumber(txtNum.Text))
        strUpdate = strUpdate.Replace("<MemberUpgrade>", SqlNumber(tbx_renew.Text))
        strUpdate = strUpdate.Replace("<YearRenew>", SqlNumber(tbxyear.Text))

        Return ObjAcc.ExecNonquery(strUpdate)
    End Function
    Function DeletePM() As Boolean
        Dim strselect As String = "select * from PrivilegeMember where MemberTypeName = '" & txtName.Text.Replace("'", "''") & "' "
        Dim dt As DataTable = ObjAcc.GetDataTable(strselect, "")
        ' The row is removed by its MemberType from txtID, not by name.
        Dim strDeletepm As String = "delete from PrivilegeMember where MemberType = " & txtID.Text
        Return ObjAcc.ExecNonquery(strDeletepm)
    End Function
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Type is set before validation so CheckName excludes the row being edited from the
        ' duplicate search.
        Type = "EDIT"
        ' An empty txtID means no grid row was picked, so the user is sent to the add button
        ' instead.
        If Not txtID.Text = "" Then
            If validate_field() Then
                If UpdatePM() Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAllData()
                    showdata()
                End If
            End If
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' ADD mode makes CheckName reject any existing row with the same name.
        Type = "ADD"

        If validate_field() Then
            If NewPM() Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAllData()
                showdata()
            End If
        End If


    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text = "" Then
            Exit Sub
        End If
        ' Deletion goes ahead only when Check_relate approves this MemberType. Otherwise the user
        ' is told the type cannot be removed. CInt expects txtID to hold a whole number, which a
        ' grid click supplies.
        If Check_relate.check_Relationship("DeletePM", CInt(txtID.Text)) Then
            If DeletePM() Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearAllData()
                showdata()
            End If
        Else
            MessageBox.Show("ไม่สามารถลบข้อมูลประเภทสมาชิกนั้นได้ เนื่องจากถูกกำหนดให้เป็นประเภทสมาชิกในข้อมูลสมาชิก!!", "ผลการทำงาน", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAllData()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
        ' ManageMember_nemu is shown after this form closes, returning the user to that screen.
        ManageMember_nemu.Show()
    End Sub

    Private Sub dgvpm_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvpm.CellClick
        ' A RowIndex of -1 is the column header row, so header clicks copy nothing.
        If Not e.RowIndex = -1 Then
            ' Cells are read by position rather than by the column names used in showdata, so this
            ' mapping depends on the grid's column order. Index 4 feeds tbx_renew and index 5
            ' feeds the duration combo.
            txtID.Text = dgvpm.Rows.Item(e.RowIndex).Cells(0).Value.ToString
            txtName.Text = dgvpm.Rows.Item(e.RowIndex).Cells(1).Value.ToString
            txtFee.Text = dgvpm.Rows.Item(e.RowIndex).Cells(2).Value.ToString
            txtRenew.Text = dgvpm.Rows.Item(e.RowIndex).Cells(3).Value.ToString
            txtPeriod.Text = dgvpm.Rows.Item(e.RowIndex).Cells(5).Value.ToString
            txtDis.Text = dgvpm.Rows.Item(e.RowIndex).Cells(6).Value.ToString
            txtNum.Text = dgvpm.Rows.Item(e.RowIndex).Cells(7).Value.ToString
            tbx_renew.Text = dgvpm.Rows.Item(e.RowIndex).Cells(4).Value.ToString
            tbxyear.Text = dgvpm.Rows.Item(e.RowIndex).Cells(8).Value.ToString
        End If
    End Sub
End Class
