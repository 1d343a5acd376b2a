' Shows employees from empmast as pages of buttons in GroupBox1 and lets the user pick one for the
' current table or split lot of Order_frm. Loading or searching fills tb_emp, and
' CreateTableTempFG copies its columns into tb_fg_tmp. Bindemp then picks a row window, GetDataFG
' copies those rows into tb_fg_tmp, and CreateGroupFood draws one button per row. min_fg, max_fg
' and page_fg persist between calls, so the shown page depends on the sequence of Load, Next and
' Back requests.
Imports System
Imports System.Data
Imports POS_Restaurant.Manage

Public Class EmpList
    Public button_fg As New Button
    Dim emp_list As String = ""
    Dim tb_emp As New DataTable
    Dim tb_fg_tmp As New DataTable
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Window bounds are kept as strings and turned back into numbers by CInt or by implicit
    ''' conversion in Bindemp's arithmetic.
    ''' </summary>
    Dim min_fg, max_fg, min_fl, max_fl, min_ord, max_ord As String
    Dim page_fg, total_fg, page_ord As Integer
    Dim ObjGen As New General
    Public s_emp_id As Integer = 0
    Public s_emp_name As String = ""
    Dim EngClass As New EngClass
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Emplist()
        End If
        page_fg = 0
        total_fg = 0
        ' Sorting by name keeps the page order stable between Next and Back.
        emp_list = "select * from empmast where Emp_Name not in ('GARDATIA','IT') order by Emp_Name"
        tb_emp = ObjAcc.GetDataTable(emp_list, "")
        ' This must follow the query, because the copy table takes its columns from the current
        ' tb_emp.
        CreateTableTempFG()
        Bindemp("Load")
    End Sub

    ''' <summary>
    ''' Matching names and types let GetDataFG copy values by column index.
    ''' </summary>
    Sub CreateTableTempFG()
        tb_fg_tmp = New DataTable()
        Dim i As Integer
        Dim col_fg, col_fgtmp As DataColumn

        For i = 0 To tb_emp.Columns.Count - 1
            col_fg = tb_emp.Columns(i)
            col_fgtmp = New DataColumn
            col_fgtmp.ColumnName = col_fg.ColumnName
            col_fgtmp.DataType = col_fg.DataType
            tb_fg_tmp.Columns.Add(col_fgtmp)
        Next
    End Sub
    ''' <summary>
    ''' Copies rows min through max inclusive. For example, with 23 rows and a window of 20 to 29,
    ''' max is clamped to 22 and three rows are copied. An empty tb_emp gives max -1, so nothing is
    ''' copied.
    ''' </summary>
    Sub GetDataFG(ByVal min As Integer, ByVal max As Integer)

        tb_fg_tmp.Rows.Clear()
        Dim i, j As Integer
        Dim row_fg, row_FGtmp As DataRow

        If min < 0 Then
            min = 0
            min_fl = 0
            max_fl = CInt(ShareValue.MaxEmpbtn - 1)
        End If

        If max > tb_emp.Rows.Count - 1 Then
            max = tb_emp.Rows.Count - 1
        End If

        For i = min To max
            row_fg = tb_emp.Rows(i)
            row_FGtmp = tb_fg_tmp.NewRow
            For j = 0 To tb_emp.Columns.Count - 1
                row_FGtmp(j) = row_fg(j)
            Next
            tb_fg_tmp.Rows.Add(row_FGtmp)
        Next

    End Sub
    ''' <summary>
    ''' With MaxEmpbtn 10 and 23 rows, Load shows 0 to 9 as page 1, Next shows 10 to 19 as page 2
    ''' and 20 to 29 (clamped) as page 3. A further Next takes the wrap branch back to 0 to 9 as
    ''' page 1.
    ''' </summary>
    Sub Bindemp(ByVal Type As String)
        ' Any exception in paging or drawing is caught and ignored, so the earlier buttons stay.
        Try
            If Type = "Load" Then
                min_fg = 0
                max_fg = CInt(ShareValue.MaxEmpbtn - 1)
                GetDataFG(CInt(min_fg), CInt(max_fg))
            ElseIf Type = "Next" And max_fg < tb_emp.Rows.Count - 1 Then
                min_fg = max_fg + 1
                max_fg = min_fg + ShareValue.MaxEmpbtn - 1
                GetDataFG(CInt(min_fg), CInt(max_fg))
            ElseIf Type = "Back" And min_fg > 0 Then
                min_fg = min_fg - ShareValue.MaxEmpbtn
                max_fg = min_fg + ShareValue.MaxEmpbtn - 1
                GetDataFG(CInt(min_fg), CInt(max_fg))
            ElseIf Type = "Next" And max_fg >= tb_emp.Rows.Count - 1 Then
                min_fg = 0
                max_fg = ShareValue.MaxEmpbtn - 1
                GetDataFG(CInt(min_fg), CInt(max_fg))
                page_fg = 0
            Else
                ' This is reached on Back from the first page. The rows are cleared but no redraw
                ' happens, so the old buttons and page number remain.
                tb_fg_tmp.Rows.Clear()
            End If


            total_fg = tb_emp.Rows.Count
            If tb_fg_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fg = page_fg + 1
                    CreateGroupFood()
                Else
                    ' If page_fg is 0, it is set to 1 so the label never shows page 0.
                    If page_fg > 0 Then
                        page_fg = page_fg - 1
                    Else : page_fg = 1
                    End If
                    CreateGroupFood()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub CreateGroupFood()
        Dim x As Integer = 20
        Dim y As Integer = 16
        Dim fgBTN As Integer
        General.ClearControls(GroupBox1)
        ' Total pages are rounded up: 23 rows at 10 per page gives 3.
        l_Gfood.Text = page_fg & "/" & CInt(Math.Ceiling(total_fg / ShareValue.MaxEmpbtn))
        For fgBTN = 0 To tb_fg_tmp.Rows.Count - 1
            Dim b As New Button
            b.Name = "bg" & tb_fg_tmp.Rows(fgBTN)("Emp_ID")
            b.Tag = tb_fg_tmp.Rows(fgBTN)("Emp_ID")
            b.TextAlign = ContentAlignment.MiddleLeft
            b.Text = ObjGen.CheckNull(tb_fg_tmp.Rows(fgBTN)("Emp_Name"), "")
            ' Every PerPageEmp-th button ends a grid row. After it, y moves down by the height
            ' plus 7 and x returns to 20. Other buttons move x right by the width plus 7.
            If (fgBTN + 1) Mod ShareValue.PerPageEmp = 0 Then
                b.SetBounds(x, y, ShareValue.W_Emp, ShareValue.H_Emp)
                y = y + ShareValue.H_Emp + 7
                x = 20
            Else
                b.SetBounds(x, y, ShareValue.W_Emp, ShareValue.H_Emp)
                x = x + ShareValue.W_Emp + 7
            End If
            ' This runs after the earlier alignment line, so the MiddleCenter alignment set here
            ' wins.
            SetProperties(b)
            GroupBox1.Controls.Add(b)
            AddHandler b.Click, AddressOf Button_fg_Click
        Next
    End Sub
    Sub SetProperties(ByVal b As Button)
        Dim f_btn As New Font("Tahoma", 12, FontStyle.Bold)
        b.Font = f_btn
        b.TextAlign = ContentAlignment.MiddleCenter
        b.BackColor = Color.AliceBlue
        b.ForeColor = Color.Black
        b.FlatAppearance.MouseOverBackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Tag holds Emp_ID. A nonzero lotid assigns the employee to the active split lot in tblsplit.
    ''' Otherwise it goes to the table in tblmast, with quotes in the table name doubled. The choice
    ''' is then copied to Order_frm before the form closes.
    ''' </summary>
    Sub Button_fg_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        button_fg = CType(sender, Button)
        s_emp_id = button_fg.Tag
        s_emp_name = button_fg.Text
        Dim sql As String = ""
        If Order_frm.lotid <> 0 Then
            sql = "update tblsplit set empid = " & button_fg.Tag & "  where Lot_tblname = '" & Replace(Order_frm.t_name & "", "'", "''") & "' and Lotnum = " & Order_frm.lotid & " and Lot_status = 'A'"
            ObjAcc.ExecNonquery(sql)
        Else
            sql = "update tblmast set empid = " & button_fg.Tag & " where tblname = '" & Replace(Order_frm.t_name & "", "'", "''") & "'"
            ObjAcc.ExecNonquery(sql)
        End If

        Order_frm.order_empid = button_fg.Tag
        Order_frm.order_empname = button_fg.Text
        Order_frm.Label4.Text = button_fg.Text
        Order_frm.Label4.Tag = button_fg.Tag
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Searches by substring of the trimmed text, resetting the page counters before rebinding from
    ''' the first page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        page_fg = 0
        total_fg = 0
        emp_list = "select * from empmast where Emp_Name like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' order by Emp_Name "
        tb_emp = ObjAcc.GetDataTable(emp_list, "")
        CreateTableTempFG()
        Bindemp("Load")
    End Sub

    Private Sub b_Gnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gnext.Click
        Bindemp("Next")
    End Sub

    Private Sub b_Gback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gback.Click
        Bindemp("Back")
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the same search as Button1.
        If e.KeyChar = Chr(Keys.Enter) Then
            page_fg = 0
            total_fg = 0
            emp_list = "select * from empmast where Emp_Name like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' order by Emp_Name "
            tb_emp = ObjAcc.GetDataTable(emp_list, "")
            CreateTableTempFG()
            Bindemp("Load")
        End If
    End Sub
End Class
