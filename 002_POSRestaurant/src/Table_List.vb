' Shows the open table/lot bills, except the caller's current one, as a paged grid of buttons and
' hands back the one the user picks. The caller sets check_module, cur_tbname and cur_lotid before
' the form loads. Load runs one query into tb_spilt, and Bindtblspilt/CreateListspilt then draw
' one page of it into Panel1. The page, min and max fields hold the paging position across Next
' and Back clicks. A table click stores the name and lot in tbname and lotid and closes the form,
' while Button2 closes with "" and 0, so the caller reads those fields after closing.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data
Imports POS_Restaurant.Manage
Public Class Table_List
    Dim ObjAcc As New ManageCon
    Dim button_spilt As New Button
    Dim str As String
    Dim tb, tb_spilt As DataTable
    Dim max, min, total, page As Integer
    Dim ObjGen As New General
    Public tbname As String
    Public lotid As Integer
    Public cur_tbname As String
    Public cur_lotid As Integer
    Public check_module As String
    Dim EngClass As New EngClass
    Private Sub Table_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Table_List()
        End If
        ' Only these resolutions change the layout; any other size keeps the designer layout. The
        ' 1280-wide case must be tested before the general height-800 case, which would otherwise
        ' catch it too.
        If ShareValue.screenWidth = 1440 AndAlso ShareValue.screenHeight = 900 Then
            Me.Location = New Point(650, 80)
        ElseIf (ShareValue.screenWidth = 1366 OrElse ShareValue.screenWidth = 1360) AndAlso ShareValue.screenHeight = 768 Then
            Me.Location = New Point(600, 0)
            Me.Height = 760
        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight <= 800 Then
            Me.Location = New Point(555, 210)
            Me.Height = 578
            GroupBox1.Height = 75
            back_btn.Width = 66
            back_btn.Height = 54
            next_btn.Width = 66
            next_btn.Height = 54
            back_btn.Image = My.Resources._3
            next_btn.Image = My.Resources._41
            Button2.Image = My.Resources.exet38
            Button2.Width = 100
            Button2.Height = 65
            l_tblsplit.Location = New Point(341, 20)
            back_btn.Location = New Point(261, 8)
            next_btn.Location = New Point(395, 8)
        ElseIf ShareValue.screenHeight <= 800 Then
            Me.Width = 573
            Me.Height = 578
            GroupBox1.Height = 75
            back_btn.Width = 66
            back_btn.Height = 54
            next_btn.Width = 66
            next_btn.Height = 54
            back_btn.Location = New Point(189, 8)
            next_btn.Location = New Point(335, 8)
            back_btn.Image = My.Resources._3
            next_btn.Image = My.Resources._41
            Button2.Image = My.Resources.exet38
            Button2.Width = 90
            Button2.Height = 54
            Button2.Location = New Point(470, 9)
            l_tblsplit.Location = New Point(275, 27)
            Me.Location = New Point(448, 190)
        End If


        ' Resets the results first, so a form closed without any button click reports "" and 0.
        l_tblsplit.Text = "0/0"
        tbname = ""
        lotid = 0
        min = 0
        max = 0
        page = 0
        ' This local str hides the class-level str field, which this method never uses.
        Dim str As String = ""
        If check_module = "move" Then
            ' Lists each open table/lot once, leaving out the current bill (either the name or the
            ' lot differs), rows with the memo2 marker, and child bills held in IncludeBill with
            ' status H. The child match compares the name and the lot as separate columns.
            str = "SELECT A.ordbillto, A.ordbillto_lotid,tblid  FROM ordtrans  A INNER JOIN tblmast ON A.ordbillto = tblmast.tblname  WHERE (ordbillto <> '" & Replace(cur_tbname, "'", "''") & "' or ordbillto_lotid <> " & cur_lotid & ")AND  A.ordstat  Not In ('จ่าย','ยกเลิก') and  isnull(memo2,'') <> 'รวมบิลกลับก่อน' AND NOT EXISTS (select 1 from IncludeBill where status in ( 'H') and IncludeBill.tableno_child = A.ordbillto and IncludeBill.tablelot_child = A.ordbillto_lotid)  GROUP BY A.ordbillto, A.ordbillto_lotid,tblid order by tblid"
        ElseIf check_module = "includebill" Then
            ' Same query as the move branch, so both modules list the same tables.
            str = "SELECT A.ordbillto, A.ordbillto_lotid,tblid  FROM ordtrans  A INNER JOIN tblmast ON A.ordbillto = tblmast.tblname  WHERE (ordbillto <> '" & Replace(cur_tbname, "'", "''") & "' or ordbillto_lotid <> " & cur_lotid & ")AND  A.ordstat  Not In ('จ่าย','ยกเลิก') and  isnull(memo2,'') <> 'รวมบิลกลับก่อน' AND NOT EXISTS (select 1 from IncludeBill where status in ( 'H') and IncludeBill.tableno_child = A.ordbillto and IncludeBill.tablelot_child = A.ordbillto_lotid)  GROUP BY A.ordbillto, A.ordbillto_lotid,tblid order by tblid"


        End If
        ' The rows are fetched only once here; Next and Back page through this table without
        ' querying again.
        tb_spilt = ObjAcc.GetDataTable(str, "ordtrans")
        Bindtblspilt("Load")
    End Sub

    Private Sub Bindtblspilt(ByVal type As Object)
        CreateListspilt(type)
        ' One page needs no paging controls. With no rows, CreateListspilt exits before writing
        ' the label, so it stays "0/0" and the controls stay visible.
        If l_tblsplit.Text = "1/1" Then
            next_btn.Visible = False
            back_btn.Visible = False
            l_tblsplit.Visible = False
        Else
            next_btn.Visible = True
            back_btn.Visible = True
            l_tblsplit.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Pages use 1-based item numbers min..max. With Maxtblsplit = 12 and 30 rows there are
    ''' ceil(2.5) = 3 pages. Load gives page 1 (1..12), Next gives 13..24, then 25..36. A further
    ''' Next fails the page-count test and leaves everything as it was.
    ''' </summary>
    Public Sub CreateListspilt(ByVal type As Object)
        Dim x As Integer
        Dim y As Integer = 30, h As Integer = 30
        Dim dv As New DataView
        If check_module = "includebill" Then
            dv = New DataView(tb_spilt, "", "tblid", DataViewRowState.CurrentRows)
        Else
            dv = New DataView(tb_spilt, "", "tblid", DataViewRowState.CurrentRows)
        End If
        total = dv.Count
        If type = "Load" Or type = "Next" Then
            If page + 1 <= CInt(Math.Ceiling(total / ShareValue.Maxtblsplit)) Then
                page = page + 1
                min = max + 1
                max = max + ShareValue.Maxtblsplit
            Else
                ' An empty list still clears Panel1, so no old buttons stay on screen.
                If total = 0 Then General.ClearControls(Panel1)
                Exit Sub

            End If
        Else

            ' The first test always holds once a page is shown. The (page - 1) > 0 test keeps Back
            ' on page 1 from doing anything. Going back from page 3 gives max = 24 and min = 13.
            If page - 1 <= CInt(Math.Ceiling(total / ShareValue.Maxtblsplit)) And (page - 1) > 0 Then
                page = page - 1
                max = max - ShareValue.Maxtblsplit
                min = max - ShareValue.Maxtblsplit + 1
            Else
                If total = 0 Then General.ClearControls(Panel1)
                Exit Sub
            End If
        End If

        ' The label is written only after a page move succeeds, so it always matches the buttons
        ' drawn below.
        l_tblsplit.Text = page & "/" & CInt(Math.Ceiling(total / ShareValue.Maxtblsplit))

        General.ClearControls(Panel1)
        ' The loop works on zero-based indexes. The x < dv.Count test trims the last partial page,
        ' so page 3 of 30 rows draws indexes 24..29 only.
        For x = min - 1 To max - 1
            If x < dv.Count Then
                Dim b As New Button
                b.Name = "bl" & x
                ' Button_Click splits the Tag on ';' to get the name and the lot back.
                b.Tag = dv(x).Item("ordbillto") & ";" & ObjGen.CheckNull(dv(x).Item("ordbillto_lotid"), "")
                ' A lot of 0 shows the bare table name; a positive lot is appended, so table T5
                ' lot 2 reads "T5_2".
                If ObjGen.CheckNull(dv(x).Item("ordbillto_lotid"), "") > 0 Then
                    b.Text = ObjGen.CheckNull(dv(x).Item("ordbillto"), "") & "_" & ObjGen.CheckNull(dv(x).Item("ordbillto_lotid"), "")
                Else
                    b.Text = ObjGen.CheckNull(dv(x).Item("ordbillto"), "")

                End If


                ' The row break uses the index across the whole list, not the position on the
                ' page. With PerPagetblsplit = 4, the button at x = 3 takes the last slot in its
                ' row. The next button then starts at y = 30, one button height plus 15 lower.
                If (x + 1) Mod ShareValue.PerPagetblsplit = 0 Then  'จัดบรรทัดใหม่
                    b.SetBounds(y, h, ShareValue.W_tblsplit, ShareValue.H_tblsplit)
                    h = h + ShareValue.H_tblsplit + 15
                    y = 30
                Else
                    b.SetBounds(y, h, ShareValue.W_tblsplit, ShareValue.H_tblsplit)
                    ' Large screens get a 15-pixel gap between buttons and others 5. The vertical
                    ' gap is always 15.
                    If ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight >= 1024 Then
                        y = y + ShareValue.W_tblsplit + 15
                    Else
                        y = y + ShareValue.W_tblsplit + 5
                    End If

                End If

                ' Each button runs its own status query in SetProperties to pick its colour.
                SetProperties(b, ObjGen.CheckNull(dv(x).Item("ordbillto"), ""), ObjGen.CheckNull(dv(x).Item("ordbillto_lotid"), ""))
                Panel1.Controls.Add(b)
                AddHandler b.Click, AddressOf Button_Click
            End If
        Next
    End Sub
    ''' <summary>
    ''' Colours one table button by the open orders on that name and lot. These include child bills
    ''' merged into it through IncludeBill.
    ''' </summary>
    Sub SetProperties(ByVal b As Button, ByVal Lot_tblname As String, ByVal Lotnum As Integer)
        Dim x As Integer
        If ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight >= 1024 Then
            x = 25
        Else
            x = 20
        End If
        b.Font = New Font("Angsana New", x, FontStyle.Bold)
        b.TextAlign = ContentAlignment.MiddleCenter
        ' The union maps each open child order in IncludeBill (status A or H) onto its parent's
        ' name and lot. The WHERE on B's columns then keeps only matches for this table, so a
        ' table with no open orders returns no rows.
        Dim str As String = "select * from  (select * from tblmast )  A left join  ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'    union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto  where ordbillto = '" & Replace(Lot_tblname, "'", "''") & "'  and ordbillto_lotid = " & Lotnum & ""
        Dim tb As DataTable = ObjAcc.GetDataTable(str, "ordtrans")
        ' Red wins as soon as any row has the tested ordstat value, whatever the row order,
        ' because Exit Sub stops the loop. Any other open rows give yellow, and no rows give
        ' WhiteSmoke.
        If tb.Rows.Count > 0 Then
            Dim status As String
            For i As Integer = 0 To tb.Rows.Count - 1
                status = ObjGen.CheckNull(tb.Rows(i).Item("ordstat"), "")
                If status = "บิล" Then
                    b.BackColor = System.Drawing.Color.Red
                    b.FlatAppearance.BorderColor = System.Drawing.Color.Red
                    Exit Sub
                Else
                    b.BackColor = System.Drawing.Color.Yellow
                    b.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
                End If

            Next
        Else

            b.BackColor = System.Drawing.Color.WhiteSmoke
            b.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        End If
    End Sub
    Public Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        button_spilt = sender
        Dim str As String
        Dim array_str As Array
        ' The Tag was built in CreateListspilt as "name;lot".
        str = button_spilt.Tag.ToString
        array_str = str.Split(";")
        tbname = array_str(0)
        ' The lot text is converted to Integer implicitly on assignment.
        lotid = array_str(1)
        ' Closing returns control to the caller, which then reads tbname and lotid.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel: the caller sees "" and 0 and treats that as no table chosen.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        tbname = ""
        lotid = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves one page forward; nothing happens on the last page.
    ''' </summary>
    Private Sub next_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next_btn.Click
        Bindtblspilt("Next")
    End Sub

    ''' <summary>
    ''' Moves one page back; nothing happens on the first page.
    ''' </summary>
    Private Sub back_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back_btn.Click
        Bindtblspilt("Back")
    End Sub

End Class
