' Shows the sub-lots of one table (tb_split_name, which must be set before Load) as buttons in
' Panel2, one page at a time, each coloured by the state of its open orders. Paging is
' keyset-based: min_spilt and max_spilt hold the lowest and highest tblsplit ID shown, and Next
' and Back query past those bounds. Clicking a lot marks it Open in trn_open_table for this
' terminal, stores the lot name in sname and a free flag in s_status, then closes the form.
Imports System.Net
Public Class Table_split_frm
    ''' <summary>
    ''' Gets the clicked button's Tag, which is the lot name "table_lotnum". It stays empty when the
    ''' form is cancelled, because Load clears it.
    ''' </summary>
    Public sname As String = ""
    ''' <summary>
    ''' Set to "free" only when the clicked lot had no open orders (its button is WhiteSmoke);
    ''' otherwise empty.
    ''' </summary>
    Public s_status As String = ""
    Public tb_split_name As String = ""
    Dim sql_Table_spilt As String
    Dim tb_spilt As DataTable
    Dim ObjAcc As New Manage.ManageCon
    Dim ObjGen As New General
    Dim total_split As Integer
    ''' <summary>
    ''' Current page number, shown as the numerator in Label1.
    ''' </summary>
    Dim page_spilt As Integer
    ''' <summary>
    ''' Lowest ID on the displayed page; Back fetches IDs below it.
    ''' </summary>
    Dim min_spilt As Integer
    ''' <summary>
    ''' Highest ID on the displayed page; Next fetches IDs above it.
    ''' </summary>
    Dim max_spilt As Integer
    Dim button_spilt As New Button
    Dim EngClass As New EngClass

    Private Sub b_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        Me.Close()
    End Sub

    Private Sub Table_split_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Table_split_frm()
        End If
        Dim objFader As New FormFader
        objFader.SetscreenCenter(Me)
        total_split = 0
        page_spilt = 0
        min_spilt = 0
        max_spilt = 0
        ' Reset so that closing through Cancel leaves both results empty.
        sname = ""
        s_status = ""
        Me.Text = "กรุณาเลือกโต๊ะย่อยของโต๊ะ " & tb_split_name
        BindTable_spilt("Load")
    End Sub
    Private Sub BindTable_spilt(ByVal type As String)
        Try
            ' The subquery drops a table name only when all of its rows have status 'D' (max and
            ' min both 'D'). If a table has lots with statuses D and A, both lots are still
            ' listed.
            If type = "Load" Then
                sql_Table_spilt = "select top " & Maxtblsplit_main & " ID,Lot_tblname + '_' +cast(Lotnum as varchar) as Lot_tblname2 ,Lotnum,Lot_tblname FROM tblsplit " & _
                                  " where Lot_tblname not in (SELECT Lot_tblname FROM tblsplit " & _
                                  "  group by  Lot_tblname  having   max(Lot_status) =  'D' and min(Lot_status) =  'D') and Lot_tblname = '" & Replace(tb_split_name, "'", "''") & "' " & _
                                  "order by ID "
            ElseIf type = "Next" Then
                sql_Table_spilt = "select   top " & Maxtblsplit_main & "  ID,Lot_tblname + '_' +cast(Lotnum as varchar) as Lot_tblname2 ,Lotnum,Lot_tblname FROM tblsplit " & _
                                        " where Lot_tblname not in (SELECT Lot_tblname FROM tblsplit " & _
                                        "  group by  Lot_tblname  having   max(Lot_status) =  'D' and min(Lot_status) =  'D') and Lot_tblname = '" & Replace(tb_split_name, "'", "''") & "' and ID > " & max_spilt & "  order by ID "
            Else
                ' Any type other than Load or Next goes back. Descending order makes TOP pick the
                ' IDs just below min_spilt, so the first row holds the new max and the last row
                ' holds the new min.
                sql_Table_spilt = "select   top " & Maxtblsplit_main & "  ID,Lot_tblname + '_' +cast(Lotnum as varchar) as Lot_tblname2 ,Lotnum,Lot_tblname FROM tblsplit " & _
                                        " where Lot_tblname not in (SELECT Lot_tblname FROM tblsplit " & _
                                        "  group by  Lot_tblname  having   max(Lot_status) =  'D' and min(Lot_status) =  'D') and Lot_tblname = '" & Replace(tb_split_name, "'", "''") & "' and ID < " & min_spilt & "  order by ID desc "
            End If

            tb_spilt = ObjAcc.GetDataTable(sql_Table_spilt, "tblsplit")
            ' Uses the same filter without TOP, so the count covers every page and feeds the page
            ' total in Label1.
            total_split = ObjAcc.ExecScalar("select count(*) FROM tblsplit" & _
                                        " where Lot_tblname not in (SELECT Lot_tblname FROM tblsplit " & _
                                        "  group by  Lot_tblname  having   max(Lot_status) =  'D' and min(Lot_status) =  'D') and Lot_tblname = '" & Replace(tb_split_name, "'", "''") & "'")
            ' An empty result changes nothing. Pressing Next on the last page keeps the same page,
            ' bounds and buttons.
            If tb_spilt.Rows.Count > 0 Then
                If type = "Load" Or type = "Next" Then
                    page_spilt += 1
                    min_spilt = tb_spilt.Rows(0).Item("ID")
                    max_spilt = tb_spilt.Rows(tb_spilt.Rows.Count - 1).Item("ID")
                    Createtablespilt()

                Else
                    page_spilt -= 1
                    max_spilt = tb_spilt.Rows(0).Item("ID")
                    min_spilt = tb_spilt.Rows(tb_spilt.Rows.Count - 1).Item("ID")
                    Createtablespilt()
                End If

            End If

            ' With a single page, for example 8 lots and a page size of 10, the label reads "1/1"
            ' and the navigation is hidden.
            If Label1.Text = "1/1" Then
                b_next.Visible = False
                b_back.Visible = False
                Label1.Visible = False
            Else
                b_next.Visible = True
                b_back.Visible = True
                Label1.Visible = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub Createtablespilt()
        Dim table_location_x As Integer = 35
        Dim table_location_y As Integer = 35
        Dim visiablenumtableRowState As DataViewRowState = DataViewRowState.CurrentRows
        Dim new_button As Button
        ' Removes the previous page's buttons before the new ones are built.
        General.ClearControls(Panel2)

        ' Integer division with / yields a Double here, so Ceiling rounds up. Page 2 of 23 lots
        ' with 10 per page gives Ceiling(2.3) = 3, which shows "2/3".
        Label1.Text = page_spilt & "/" & CInt(Math.Ceiling(total_split / Maxtblsplit_main))

        ' Sorting by ID puts a Back page, fetched in descending order, into ascending order on
        ' screen. Rows with ID 0 are filtered out.
        Dim dv As New DataView(tb_spilt, "ID<>0", "ID", visiablenumtableRowState)
        For i = 0 To dv.Count - 1
            new_button = New Button
            new_button.Name = "bg" & dv(i).Item("ID")
            new_button.Tag = dv(i).Item("Lot_tblname2")
            new_button.TextAlign = ContentAlignment.MiddleLeft
            new_button.Text = ObjGen.CheckNull(dv(i).Item("Lot_tblname2"), "")
            ' Each button sits 17 px to the right of the previous one. After every
            ' PerPagetblsplit_main-th button the row wraps: y moves down by the height plus 20 and
            ' x returns to 35. With 4 per row, buttons 1–3 step right and button 4 ends the row.
            If (i + 1) Mod PerPagetblsplit_main = 0 Then
                new_button.SetBounds(table_location_x, table_location_y, W_tblsplit_main, H_tblsplit_main)
                table_location_y = table_location_y + H_tblsplit_main + 20

                table_location_x = 35
            Else
                new_button.SetBounds(table_location_x, table_location_y, W_tblsplit_main, H_tblsplit_main)
                table_location_x = table_location_x + W_tblsplit_main + 17
            End If
            ' Colours the button from the orders of this lot's table name and lot number.
            Me.SetProperties(new_button, ObjGen.CheckNull(dv(i).Item("Lot_tblname"), ""), ObjGen.CheckNull(dv(i).Item("Lotnum"), ""))
            Me.Panel2.Controls.Add(new_button)
            AddHandler new_button.Click, AddressOf Button_Click
        Next
    End Sub
    ''' <summary>
    ''' Finds orders for the lot in two ways: orders billed directly to the table and lot, and
    ''' orders of child tables merged through IncludeBill with status A or H, reported under the
    ''' parent table and lot. Both exclude the two listed ordstat values, and the direct orders also
    ''' exclude one memo2 value. The rows are joined to tblmast by table name.
    ''' </summary>
    Public Sub SetProperties(ByVal b As Button, ByVal Lot_tblname As String, ByVal Lotnum As Integer)
        Dim t_size As Integer
        Dim i As Integer
        Dim sql As String
        Dim sstat As String

        t_size = 15

        Dim f As New Font("Tahoma", t_size, FontStyle.Bold)
        b.Font = f
        b.TextAlign = ContentAlignment.MiddleCenter

        sql = "select * from  (select * from tblmast)  A left join  ( " & _
               "SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'    " & _
               "union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  " & _
               "where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto  where ordbillto = '" & Replace(Lot_tblname, "'", "''") & "'  and ordbillto_lotid = " & Lotnum & ""
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(sql, "ordtrans")

        ' Any row with the billed status turns the button red and stops the loop, so red wins over
        ' yellow. Rows that all have other statuses give yellow. No rows gives WhiteSmoke.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                sstat = ObjGen.CheckNull(dt.Rows(i).Item("ordstat"), "")
                If sstat = "บิล" Then
                    b.BackColor = Color.Red
                    b.FlatAppearance.BorderColor = Color.Red
                    Exit For
                Else
                    b.BackColor = Color.Yellow
                    b.FlatAppearance.BorderColor = Color.Yellow
                End If

            Next
        Else
            b.BackColor = System.Drawing.Color.WhiteSmoke
            b.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        End If
    End Sub
    Public Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        button_spilt = CType(sender, Button)
        sname = button_spilt.Tag.ToString
        ' Relies on SetProperties using WhiteSmoke only when no open orders were found.
        If button_spilt.BackColor = Color.WhiteSmoke Then
            s_status = "free"
        Else
            s_status = ""
        End If

        Dim sql As String = "select * from trn_open_table where tableno = '" & Replace(sname, "'", "''") & "'"

        Dim sql1 As String = "insert into trn_open_table(tableno,tstatus,createdate,Terminal) values('" & Replace(sname, "'", "''") & "','Open', " & _
        " '" & ObjAcc.ChgDate((Now), 0) & "','" & Dns.GetHostName & "')"

        Dim sql2 As String = "Update trn_open_table set tstatus = 'Open',createdate = '" & ObjAcc.ChgDate((Now), 0) & "',Terminal = '" & Dns.GetHostName & "' where tableno = '" & Replace(sname, "'", "''") & "'"

        Dim dt As New DataTable

        dt = ObjAcc.GetDataTable(sql, "")

        ' If no row exists, one is inserted. A row with a status other than Open is updated to
        ' Open with the current time and host. A row that is already Open blocks the click with a
        ' message only when Network_version is "Y"; otherwise the form closes without writing
        ' anything.
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item("tstatus") = "Open" Then
                If Network_version = "Y" Then
                    MessageBox.Show("เครื่อง " & dt.Rows(0).Item("Terminal") & " กำลังเปิดใช้งานโต๊ะนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Else
                ObjAcc.ExecNonquery(sql2)
            End If
        Else
            ObjAcc.ExecNonquery(sql1)
        End If

        ' Closing hands back sname and s_status as set above.
        Me.Close()
    End Sub

    Private Sub b_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_next.Click
        BindTable_spilt("Next")
    End Sub

    Private Sub b_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_back.Click
        ' "back" matches neither Load nor Next, so BindTable_spilt takes its descending branch.
        BindTable_spilt("back")
    End Sub
End Class
