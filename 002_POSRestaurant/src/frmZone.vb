' Maintains the StockZone table through a grid and two text boxes. The grid lists every zone
' ordered by ZoneID, and clicking a row copies its ID and name into txtID and txtName. The toolbar
' buttons then add, update, delete, clear or close. Type is shared state that the add and edit
' handlers set just before validate_field runs, and CheckName reads it to choose its duplicate
' query. Each successful write clears both boxes and reloads the grid so it again matches the
' table.
Imports POS_Restaurant.Manage
Public Class frmZone
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Holds "ADD" or "EDIT", set by ToolStripButton2 and ToolStripButton1 respectively.
    ''' </summary>
    Public Type As String
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Filled by showdata; CheckName and DeleteZone declare their own local dt, which shadows this
    ''' field.
    ''' </summary>
    Private dt As New DataTable
    Private Check_relate As New Check_relationship
    Private Sub frmZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmZone()
        End If
        Dim objScreenCenter As New FormFader
        objScreenCenter.SetscreenCenter(Me)
        txtName.Focus()
        txtName.Text = ""
        showdata()
    End Sub
    Private Sub showdata()
        ' The grid is emptied first so that reloading after every save does not append duplicate
        ' rows.
        dgvZone.Rows.Clear()
        Dim sql As String = "SELECT ZoneID,ZoneName FROM StockZone order by ZoneID"
        dt = ObjAcc.GetDataTable(sql, "")
        ' If the query returns Nothing or no rows, the grid simply stays empty.
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dgvZone.Rows.Add()
                    ' Each new row is the last one, so its cells are filled through Rows.Count - 1
                    ' by column name.
                    dgvZone.Rows(dgvZone.Rows.Count - 1).Cells("ZoneID").Value = dt.Rows(i).Item("ZoneID")
                    dgvZone.Rows(dgvZone.Rows.Count - 1).Cells("ZoneName").Value = dt.Rows(i).Item("ZoneName")

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False after showing a message: first for an empty name, then when CheckName finds
    ''' the name already in use.
    ''' </summary>
    Function validate_field() As Boolean
        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If Type = "ADD" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        If Type = "EDIT" Then
            If CheckName() = False Then
                MessageBox.Show("ข้อมูลนี้มีอยู่แล้วในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function
    Function CheckName() As Boolean
        Dim sql As String
        Dim dt As DataTable
        If Type = "ADD" Then
            ' Single quotes are doubled so that a name like O'Neil becomes O''Neil inside the SQL
            ' literal.
            sql = "select * from StockZone where ZoneName = '" & txtName.Text.Replace("'", "''") & "'"
        Else
            ' In edit mode the row's own ID is excluded. Saving zone 3 unchanged as "Bar" is
            ' therefore allowed, while another ID already holding "Bar" is rejected. CInt throws
            ' if txtID is not numeric.
            sql = "select * from StockZone where ZoneName = '" & txtName.Text.Replace("'", "''") & "' and ZoneID <> " & CInt(txtID.Text)
        End If
        dt = ObjAcc.GetDataTable(sql, "")
        ' True means the name is free and False means a matching row exists.
        If dt.Rows.Count > 0 Then Return False
        Return True
    End Function
    Function NewZone() As Boolean
        Dim sql As String
        ' ZoneID is not supplied, so the inserted row takes whatever ID the table assigns.
        sql = "Insert Into StockZone(ZoneName) values('<ZoneName>')"
        sql = sql.Replace("<ZoneName>", txtName.Text.Replace("'", "''"))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    Function UpdateZone() As Boolean
        Dim sql As String
        sql = "Update StockZone set   ZoneName = '<ZoneName>' where ZoneID = " & CInt(txtID.Text)
        sql = sql.Replace("<ZoneName>", txtName.Text.Replace("'", "''"))
        Return ObjAcc.ExecNonquery(sql)
    End Function
    Function DeleteZone() As Boolean
        Dim sql As String
        Dim dt As DataTable
        sql = "select * from StockZone where ZoneName = '" & txtName.Text.Replace("'", "''") & "' "
        dt = ObjAcc.GetDataTable(sql, "")
        ' The row is removed by the ZoneID held in txtID.
        Return ObjAcc.ExecNonquery("delete from StockZone where ZoneID = " & CInt(txtID.Text))
    End Function
    Private Sub ClearAlldata()
        txtID.Text = ""
        txtName.Text = ""

    End Sub
    Private Sub dgvZone_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvZone.CellClick
        If e.RowIndex <> -1 Then
            ' Cells are read by position 0 and 1, while showdata writes them by name, so ZoneID
            ' must stay the first column. Clicks on the header row (index -1) are ignored.
            txtID.Text = dgvZone.Rows(e.RowIndex).Cells(0).Value.ToString
            txtName.Text = dgvZone.Rows(e.RowIndex).Cells(1).Value.ToString
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Type = "EDIT"
        ' An empty txtID means no row was picked, so an update is refused and a message is shown
        ' instead.
        If txtID.Text <> "" Then
            If validate_field() = True Then
                If UpdateZone() = True Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAlldata()
                    Call showdata()
                End If
            End If
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Type = "ADD"
        If validate_field() = True Then
            If NewZone() = True Then
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call ClearAlldata()
                Call showdata()
            End If
        End If
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If txtID.Text <> "" Then
            ' The delete runs only when check_Relationship_item returns True for this ID;
            ' otherwise an explanatory message is shown. With no row selected, nothing happens.
            If Check_relate.check_Relationship_item("DeleteZone", CInt(txtID.Text)) = True Then
                If DeleteZone() = True Then
                    MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAlldata()
                    Call showdata()
                End If
            Else
                MessageBox.Show("ไม่สามารถลบข้อมูลพื้นที่จัดเก็บนั้นได้ เนื่องจากถูกกำหนดให้เป็นพื้นที่จัดเก็บบางรายการอยู่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Resets the boxes and rereads the table without saving anything.
        Call ClearAlldata()
        Call showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' After this form closes, shadow_frm is hidden and shown again, and then stock is shown.
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        stock.Show()
    End Sub
End Class
