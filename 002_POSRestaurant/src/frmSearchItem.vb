' Lets the user search stock items by name and by one optional second condition, then shows the
' matches in dgvItem. Choosing a condition in cbxCon rearranges the input controls and refills
' cbxResult, either from fixed stock categories or from the StockZone table. The search button
' first runs validate_field, then builds one SQL query by appending the name filter and the chosen
' condition, joined by the and/or word picked in op_tbx. The query's result table is then bound to
' the grid. The placeholder text shared by op_tbx, cbxOp and cbxResult marks an unset choice, and
' both validation and the query builder test against it.
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports System.Windows.Forms
Public Class frmSearchItem
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Dim ObjAcc As New Manage.ManageCon
    Dim ds As New DataSet
    ''' <summary>
    ''' Reset to 0 on each load and when Button3 leaves the form.
    ''' </summary>
    Public itemID As Integer
    Public PtxtName As String = ""
    Public type As String = ""
    Dim str As String
    ''' <summary>
    ''' Set only by getopcode_value, and only for the two and/or words; for any other op_tbx text it
    ''' keeps its previous value, which starts empty.
    ''' </summary>
    Dim opJoin As String = ""
    ''' <summary>
    ''' Overwritten by init_sub_zone with the zone list whenever the zone condition is chosen.
    ''' </summary>
    Public dt As New DataTable
    Private Sub frmSearchItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_frmSearchItem()
            flag_eng = True
        End If
        Dim f As FormFader = New FormFader()
        f.SetscreenCenter(Me)
        itemID = 0
        Me.Cursor = Cursors.WaitCursor
        BindItem()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Puts every condition control into its unset state, so validate_field takes the
    ''' no-second-condition branch and a plain name search passes.
    ''' </summary>
    Sub BindItem()
        Me.op_tbx.Text = "ไม่ระบุ"
        Me.cbxOp.Text = "ไม่ระบุ"
        Me.cbxCon.Text = "ใช้เงื่อนไขที่ 2 ในการค้นหา"
    End Sub
    Private Sub init_sub_type()
        cbxResult.Items.Clear()
        cbxResult.Items.Add("คลังอาหาร")
        cbxResult.Items.Add("คลังเครื่องดื่ม")
        ' Removes the first row once for each row counted at the start, which empties the grid.
        For i = 0 To dgvItem.Rows.Count - 1
            dgvItem.Rows.RemoveAt(0)
        Next
    End Sub
    Private Sub init_sub_zone()
        cbxResult.Items.Clear()
        Dim str As String
        ' Zone names are listed in cbxResult, and the query later matches the selected name
        ' against E.ZoneName.
        str = "select distinct ZoneName,ZoneID from StockZone order by ZoneName  "
        Dim j As Integer
        Try
            dt = Me.ObjAcc.GetDataTable(str, "tb1")
            ' The placeholder and the "all" entry go first, so index 0, selected below, is always
            ' the unset choice.
            cbxResult.Items.Add("ไม่ระบุ")
            cbxResult.Items.Add("ทั้งหมด")
            For j = 0 To dt.Rows.Count - 1
                cbxResult.Items.Add(dt.Rows(j)(0))
            Next
            cbxResult.SelectedIndex = 0
        Catch ex As Exception
            ' On failure the list may hold only the entries added before the error.
            MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' With a second condition chosen: a typed name needs an and/or word; the quantity condition
    ''' needs an operator and a value; the other conditions need a real cbxResult entry. With no
    ''' condition chosen, cbxResult must still be unset.
    ''' </summary>
    Function validate_field() As Boolean
        If cbxCon.Text <> "ใช้เงื่อนไขที่ 2 ในการค้นหา" Then
            If op_tbx.Text = "ไม่ระบุ" And txtName.Text <> "" Then
                MessageBox.Show("กรุณาระบุเงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                op_tbx.Focus()
                Return False
            ElseIf cbxCon.Text = "ปริมาณวัตถุดิบคงเหลือในคลังสินค้า" Then
                If cbxOp.Text = "ไม่ระบุ" Then
                    MessageBox.Show("กรุณาระบุเงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbxOp.Focus()
                    Return False
                ElseIf txtRe.Text.Trim() = "" Then
                    MessageBox.Show("กรุณาระบุเงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If txtRe.Visible = True Then
                        txtRe.Focus()
                    Else
                        cbxResult.Focus()
                    End If
                    Return False
                Else
                    Return True
                End If
            ElseIf cbxResult.Text = "ไม่ระบุ" Then
                MessageBox.Show("กรุณาระบุเงื่อนไข", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If txtRe.Visible = True Then
                    txtRe.Focus()
                Else
                    cbxResult.Focus()
                End If
                Return False
            Else
                Return True
            End If
        Else
            If cbxResult.Text <> "ไม่ระบุ" Then
                MessageBox.Show("กรุณาเลือกเงื่อนไขในการค้นหาก่อน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cbxCon.Focus()
                Return False
            Else
                Return True
            End If
        End If

    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim opCod As String = ""
        If validate_field() Then
            ' The 1 = 1 lets every later filter start with and/or without checking whether one
            ' came before.
            str = "SELECT  A.item_id,B.item_name, case when type = 'F' then 'คลังอาหาร' else 'คลังเครื่องดื่ม' end as catname, A.Real_Qty,smallunit,A.Amount, A.AvgCost, B.Pointlow, E.ZoneName      FROM ((((Inventory A INNER JOIN item_detail  B ON A.item_id = 	B.item_id))  left  JOIN Unit D ON B.Item_UnitID = D.UnitID) left JOIN StockZone E ON B.ZoneID = E.ZoneID) where 1 = 1 and  Type in ('F','B')"
            If Me.txtName.Text <> "" Then
                ' Opens a parenthesis, closed below, so the name test and the condition stay
                ' grouped; single quotes are doubled for the SQL literal.
                str = str & " and (item_name like '%" & txtName.Text.Replace("'", "''") & "%' "
            End If
            getopcode_value()
            Select Case cbxCon.Text
                Case "ประเภทวัตถุดิบ"
                    If cbxResult.Text = "คลังอาหาร" Then
                        ' Example: name "tea", op "or", zone "A" appends "and (item_name like
                        ' '%tea%' or  ZoneName = 'A') ".
                        str = str & IIf(Me.txtName.Text <> "", opJoin, "and") & _
                        IIf(Me.cbxResult.Text <> "ทั้งหมด", "  Type = 'F'", " 1 = 1")
                    ElseIf cbxResult.Text = "คลังเครื่องดื่ม" Then
                        str = str & IIf(Me.txtName.Text <> "", opJoin, "and") & _
                       IIf(Me.cbxResult.Text <> "ทั้งหมด", "  Type = 'B'", " 1 = 1")
                    End If
                Case "พื้นที่จัดเก็บวัตถุดิบ"
                    str = str & IIf(Me.txtName.Text <> "", opJoin, "and") & _
                    IIf(Me.cbxResult.Text <> "ทั้งหมด", "  ZoneName = '" & cbxResult.Text.Replace("'", "''") & "'", " 1 = 1")
                Case "ปริมาณวัตถุดิบคงเหลือในคลังสินค้า"
                    ' Exits without searching when the operator text is not in cbxOp's list or is
                    ' its first entry.
                    If cbxOp.Items.IndexOf(cbxOp.Text) < 1 Then Exit Sub
                    str = str & IIf(Me.txtName.Text <> "", opJoin, "and") & _
                     " Real_Qty  " & cbxOp.Text & " " & Val(txtRe.Text).ToString(InvariantCulture)
                Case Else
            End Select
            If Me.txtName.Text <> "" Then
                str = str & ") "
            End If
        Else
            Exit Sub
        End If
        Dim newDt As New DataTable
        newDt = ObjAcc.GetDataTable(str, "tb")
        ' An empty result is still bound, so rows from the previous search are cleared before the
        ' message appears.
        If Not newDt Is Nothing Then
            If newDt.Rows.Count > 0 Then
                dgvItem.DataSource = newDt
            Else
                dgvItem.DataSource = newDt
                MessageBox.Show("ไม่พบข้อมูลตามเงื่อนไขที่คุณระบุ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Turns the and/or word in op_tbx into the SQL keyword used between the name test and the
    ''' condition.
    ''' </summary>
    Private Sub getopcode_value()
        If op_tbx.Text = "และ" Then
            opJoin = "and"
        ElseIf op_tbx.Text = "หรือ" Then
            opJoin = "or"
        End If
    End Sub
    ''' <summary>
    ''' Sets itemID to 0 before closing, then shows stock and redisplays shadow_frm.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        itemID = 0
        stock.Show()
        Me.Close()
        shadow_frm.Hide()
        shadow_frm.Show()
        stock.Show()
    End Sub
    Private Sub cbxCon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxCon.SelectedIndexChanged

        ' The quantity condition swaps cbxResult for the operator box and the free-text value box.
        If cbxCon.Text = "ปริมาณวัตถุดิบคงเหลือในคลังสินค้า" Then
            cbxOp.Visible = True
            txtRe.Visible = True
            cbxResult.Visible = False
            Me.txtRe.Location = New Point(516, 117)
        Else
            cbxOp.Visible = False
            Me.cbxResult.Location = New Point(432, 117)
            ' For the no-condition choice and the two list conditions, cbxResult returns to unset
            ' and the and/or and operator choices are reset, so an earlier selection cannot carry
            ' over into the next query.
            If cbxCon.Text = "ใช้เงื่อนไขที่ 2 ในการค้นหา" Then
                Me.cbxResult.Location = New Point(432, 117)
                cbxResult.Text = "ไม่ระบุ"
                cbxResult.Visible = True
                txtRe.Visible = False
                op_tbx.Text = "ไม่ระบุ"
                cbxOp.Text = "ไม่ระบุ"
            End If
            If cbxCon.Text = "ประเภทวัตถุดิบ" Then
                init_sub_type()
                Me.cbxResult.Location = New Point(432, 117)
                cbxResult.Text = "ไม่ระบุ"
                cbxResult.Visible = True
                txtRe.Visible = False
                op_tbx.Text = "ไม่ระบุ"
                cbxOp.Text = "ไม่ระบุ"
            End If
            If cbxCon.Text = "พื้นที่จัดเก็บวัตถุดิบ" Then
                init_sub_zone()
                Me.cbxResult.Location = New Point(432, 117)
                cbxResult.Text = "ไม่ระบุ"
                cbxResult.Visible = True
                txtRe.Visible = False
                op_tbx.Text = "ไม่ระบุ"
                cbxOp.Text = "ไม่ระบุ"
            End If
        End If
    End Sub
End Class
