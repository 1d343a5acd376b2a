' Shows pending kitchen tickets as a grid of buttons, one per row of kitstat joined to ordtrans,
' paged ShareValue.Maxkitdisplay rows at a time and refreshed by Timer1. kt_tb holds the whole
' query result in flag_sort order. GetData copies the window min_kt..max_kt into kt_tmp, and
' Createkit_list turns kt_tmp into buttons inside GroupBox1. CreateTableTemp must run after kt_tb
' is loaded and before any GetData call, because rows are copied into kt_tmp by column index.
' Clicking a ticket updates ordtrans, deletes the ticket from kitstat, then re-queries through
' RefreshForm while keeping the current window.
Imports POS_Restaurant.Manage
Imports System.Management

Public Class Kitchen
    ''' <summary>
    ''' Last ticket button clicked; ButtonClick sets it from the event sender.
    ''' </summary>
    Dim curr_button As New Button
    ''' <summary>
    ''' Full joined result in the current sort order; every query replaces it.
    ''' </summary>
    Dim kt_tb As New DataTable
    ''' <summary>
    ''' Rows of the page now shown, with the same column layout as kt_tb.
    ''' </summary>
    Dim kt_tmp As New DataTable
    ''' <summary>
    ''' Only the first row is read, for its Red, Green and Blue columns.
    ''' </summary>
    Dim tb_color As New DataTable
    ''' <summary>
    ''' Inclusive zero-based row indexes of the shown window, kept as strings and converted with
    ''' CInt at each use.
    ''' </summary>
    Dim min_kt, max_kt As String
    ''' <summary>
    ''' page_kt is the 1-based page shown, 0 when nothing has been drawn yet; total_kt is kt_tb's
    ''' row count.
    ''' </summary>
    Dim page_kt, total_kt As Integer
    Dim ObjAcc As New ManageCon
    Dim ObjGen As New General
    ''' <summary>
    ''' flag_sort is the column name appended to ORDER BY; kitstat_g is the last query text built
    ''' from it.
    ''' </summary>
    Dim kitstat_g, flag_sort As String
    Dim EngClass As New EngClass

    Private Sub Kitchen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Kitchen()
        End If
        Cursor = Cursors.WaitCursor
        flag_sort = "kstid"
        Label2.Text = "    0/0"
        ' In demo mode the Back and Next buttons are disabled, so only the first page can be seen.
        If ShareValue.Demo = "Y" Then
            Button2.Enabled = False
            Button1.Enabled = False
        Else
            Button2.Enabled = True
            Button1.Enabled = True
        End If
        ' page_kt starts at 0 because BindFood("Load") adds one when it draws rows.
        page_kt = 0
        min_kt = 0
        max_kt = 0
        Dim strSQL As String
        strSQL = "select * from color_control where func_name = 'Kitchen' and Control_name = 'button'"
        tb_color = ObjAcc.GetDataTable(strSQL, "color_control")
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                    " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        ' Builds kt_tmp's columns before BindFood copies rows into it.
        CreateTableTemp()
        BindFood("Load")
        ' time_inter is in seconds; for example, 30 gives an interval of 30000 ms.
        Me.Timer1.Interval = ShareValue.time_inter * 1000
        Me.Label6.Text = "ข้อมูลล่าสุด ณ เวลา " & Now() & "(Refresh ทุก " & Me.Timer1.Interval / 1000 & " วินาที)"
        Me.Cursor = Cursors.Arrow
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Copies only column names and types from kt_tb, with no rows, so GetData can fill kt_tmp by
    ''' position.
    ''' </summary>
    Sub CreateTableTemp()
        Dim kt_column, tmpcls As DataColumn
        kt_tmp = New DataTable
        For i = 0 To kt_tb.Columns.Count() - 1
            kt_column = kt_tb.Columns.Item(i)
            tmpcls = New DataColumn
            tmpcls.ColumnName = kt_column.ColumnName
            tmpcls.DataType = kt_column.DataType
            kt_tmp.Columns.Add(tmpcls)
        Next
    End Sub

    ''' <summary>
    ''' Clears kt_tmp and copies kt_tb rows min through max inclusive. A negative min resets the
    ''' window fields to the first page. max is clamped to the last row: with 23 rows and a window
    ''' of 20..29, only rows 20..22 are copied. If min is past the last row, or kt_tb is empty, the
    ''' loop does not run and kt_tmp stays empty.
    ''' </summary>
    Sub GetData(ByVal min As Integer, ByVal max As Integer)
        Dim tmprow, r As DataRow
        kt_tmp.Rows.Clear()

        If min < 0 Then
            min = 0
            min_kt = 0
            max_kt = ShareValue.Maxkitdisplay - 1
        End If

        If max > kt_tb.Rows.Count - 1 Then
            max = kt_tb.Rows.Count - 1
        End If

        For i = min To max
            tmprow = kt_tb.Rows.Item(i)
            r = kt_tmp.NewRow()
            For j = 0 To kt_tb.Columns.Count() - 1
                r(j) = tmprow(j)
            Next
            kt_tmp.Rows.Add(r)
        Next
    End Sub

    ''' <summary>
    ''' Moves the window by one page. Next runs only when rows exist beyond max_kt, and Back only
    ''' when min_kt &gt; 0. Any other case empties kt_tmp and the grid. For example, with 10 per
    ''' page and rows 10..19 shown, Next gives 20..29. page_kt goes up on Load or Next and down
    ''' otherwise, but only when the new window has rows.
    ''' </summary>
    Sub BindFood(ByVal Type As String)
        If Type = "Load" Then
            min_kt = 0
            max_kt = ShareValue.Maxkitdisplay - 1
            GetData(CInt(min_kt), CInt(max_kt))
        ElseIf Type = "Next" And max_kt < kt_tb.Rows.Count - 1 Then
            min_kt = max_kt + 1
            max_kt = min_kt + ShareValue.Maxkitdisplay - 1
            GetData(CInt(min_kt), CInt(max_kt))
        ElseIf Type = "Back" And min_kt > 0 Then
            min_kt = min_kt - ShareValue.Maxkitdisplay
            max_kt = min_kt + ShareValue.Maxkitdisplay - 1
            GetData(CInt(min_kt), CInt(max_kt))
        Else
            kt_tmp.Rows.Clear()
            ClearTable()
        End If

        total_kt = kt_tb.Rows.Count
        Label3.Text = total_kt

        If kt_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_kt += 1
                Createkit_list()
            Else
                page_kt -= 1
                Createkit_list()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from kt_tmp. The page label shows page_kt over the rounded-up page count;
    ''' for example, 23 rows at 10 per page shows "/3".
    ''' </summary>
    Sub Createkit_list()
        Dim b As Button
        Dim i, posx, posy As Integer

        ClearTable()

        posx = 20
        posy = 20

        Label2.Text = "   " & page_kt & "/" & CInt(Math.Ceiling(total_kt / ShareValue.Maxkitdisplay))
        i = 0

        For j = 0 To kt_tmp.Rows.Count() - 1
            b = New Button
            ' Each button is named by kstid. Its Tag packs the ticket fields separated by ';'.
            ' ButtonClick reads index 1 as the order id, 2 as the food name, 4 as the table number
            ' and 5 as the lot id, so this field order must not change.
            b.Name = ObjGen.CheckNull(kt_tmp.Rows(j)("kstid"), "")
            b.Tag = ObjGen.CheckNull(kt_tmp.Rows(j)("kstid"), "") & ";" & _
                    ObjGen.CheckNull(kt_tmp.Rows(j)("kstordid"), "") & ";" & _
                    ObjGen.CheckNull(kt_tmp.Rows(j)("kstfname"), "") & ";" & _
                    ObjGen.CheckNull(kt_tmp.Rows(j)("kstqty"), "") & ";" & _
                    ObjGen.CheckNull(kt_tmp.Rows(j)("ksttableno") & ";" & ObjGen.CheckNull(kt_tmp.Rows(j)("kstlotid"), "") & ";" & ObjGen.CheckNull(kt_tmp.Rows(j)("kstkit"), "") & ";" & ObjGen.CheckNull(kt_tmp.Rows(j)("kstcdate").ToString, ""), "")
            Dim dspKSTCDate As String = ""
            Dim dspKSTCTime As String = ""
            Dim strIndex As Integer = 0
            ' Splits kstcdate's text at its first colon. The time starts two characters before the
            ' colon, and the date is everything before the separator ahead of the hour. For a
            ' colon at index 12, the time is taken from index 10 and the date is the first 9
            ' characters.
            If ObjGen.CheckNull(kt_tmp.Rows(j)("kstcdate").ToString, "") <> "" Then
                strIndex = ObjGen.CheckNull(kt_tmp.Rows(j)("kstcdate").ToString, "").IndexOf(":")
                dspKSTCTime = kt_tmp.Rows(j)("kstcdate").ToString.Substring(strIndex - 2)
                dspKSTCDate = kt_tmp.Rows(j)("kstcdate").ToString.Substring(0, strIndex - 3)
            End If

            ' The ID shown is ordid_parent when it is non-zero, otherwise kstordid. The food name
            ' is cut to ShareValue.B_hight characters: a 30-character name with B_hight 20 shows
            ' its first 20.
            b.Text = "ID:         " & _
                      IIf(ObjGen.CheckNull(kt_tmp.Rows(j)("ordid_parent"), "") <> 0, ObjGen.CheckNull(kt_tmp.Rows(j)("ordid_parent"), ""), ObjGen.CheckNull(kt_tmp.Rows(j)("kstordid"), "")) & _
                      vbCrLf & "โต๊ะ:       " & ObjGen.CheckNull(kt_tmp.Rows(j)("ksttableno"), "") & _
                      vbCrLf & "อาหาร:   " & IIf(ObjGen.CheckNull(kt_tmp.Rows(j)("kstfname"), "").Length > 0, Mid(ObjGen.CheckNull(kt_tmp.Rows(j)("kstfname"), ""), 1, IIf(ObjGen.CheckNull(kt_tmp.Rows(j)("kstfname"), "").Length > ShareValue.B_hight, ShareValue.B_hight, ObjGen.CheckNull(kt_tmp.Rows(j)("kstfname"), "").Length)), "") & _
                      vbCrLf & "จำนวน:   " & ObjGen.CheckNull(kt_tmp.Rows(j)("kstqty"), "") & _
                      vbCrLf & "วันที่:      " & dspKSTCDate & _
                      vbCrLf & "เวลา:      " & dspKSTCTime

            ' Buttons go left to right with an 8 px gap. After every PerPageKT-th button, posy
            ' moves down one button height plus 8 and posx returns to 20. With PerPageKT 4, the
            ' fifth button starts the second row.
            If (j + 1) Mod ShareValue.PerPageKT = 0 Then
                b.SetBounds(posx, posy, ShareValue.W_Kt, ShareValue.H_Kt)
                posy = posy + ShareValue.H_Kt + 8
                posx = 20
            Else
                b.SetBounds(posx, posy, ShareValue.W_Kt, ShareValue.H_Kt)
                posx = posx + ShareValue.W_Kt + 8
            End If

            ' ClearTable at the top of this method has already removed the previous page's
            ' buttons, so each redraw adds a fresh set.
            SetProperties(b)
            GroupBox1.Controls.Add(b)
            AddHandler b.Click, AddressOf ButtonClick

        Next
    End Sub

    ''' <summary>
    ''' Uses bold 9-point Tahoma, left-middle text, and the color from tb_color's first row, or
    ''' LemonChiffon when the table has no rows.
    ''' </summary>
    Sub SetProperties(ByVal b As Button)
        Dim myFont As Font
        Dim font_sz As Integer

        font_sz = 9
        myFont = New Font("Tahoma", font_sz, Drawing.FontStyle.Bold)
        b.Font = myFont
        b.TextAlign = ContentAlignment.MiddleLeft
        If tb_color.Rows.Count > 0 Then
            b.BackColor = Color.FromArgb(CInt(tb_color.Rows(0)("Red")), CInt(tb_color.Rows(0)("Green")), CInt(tb_color.Rows(0)("Blue")))
        Else
            b.BackColor = Color.LemonChiffon
        End If
    End Sub

    Sub ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strSQL, strSQL1, strSQL2, strSQL3, strSQL4, strSQL5, strSQL6, strSQL7, strTableNo, strFname As String
        Dim intLotID, intOrdid As Integer
        Dim c As String
        curr_button = CType(sender, Button)

        ' Rebuilds the ticket's order id, food name, table and lot id from the Tag written in
        ' Createkit_list. CInt throws if those fields are empty.
        Dim sArray() As String = curr_button.Tag.ToString().Split(";")
        intOrdid = CInt(sArray(1))
        strFname = sArray(2)
        strTableNo = sArray(4)
        intLotID = CInt(sArray(5))
        ' These statements carry a subquery that matches only when kitstat holds exactly one row
        ' for this order. Set-group items therefore change status only when this ticket is the
        ' order's last one left. For example, with three tickets for the order, the first two
        ' clicks change nothing in ordtrans.
        strSQL = "UPDATE ordtrans SET ordtrans.ordstat = 'ส่ง' WHERE ordstat = 'ครัว' and ordid =" & intOrdid & "  and ordid =( SELECT kstordid  FROM kitstat  where kstordid = " & intOrdid & "  group by kstordid  having count(kstordid) = 1 ) "
        strSQL1 = "UPDATE ordtrans SET ordtrans.ordstat = 'ส่ง' WHERE ordstat = 'ครัว' and ordid =" & intOrdid & "  and ordid =( SELECT kstordid  FROM kitstat  where kstordid = " & intOrdid & "  group by kstordid  having count(kstordid) = 1 ) "

        strSQL2 = "UPDATE ordtrans SET memo1 = 'ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)' WHERE ordstat in ('บิล','จ่าย') and ordid =" & intOrdid & "  and ordid =( SELECT kstordid  FROM kitstat  where kstordid = " & intOrdid & "  group by kstordid  having count(kstordid) = 1 ) "
        strSQL3 = "UPDATE ordtrans SET memo1 = 'ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)' WHERE ordstat in ('บิล','จ่าย') and ordid  =" & intOrdid & "  and ordid =( SELECT kstordid  FROM kitstat  where kstordid = " & intOrdid & "  group by kstordid  having count(kstordid) = 1 ) "

        ' These statements have no count condition, so items outside the set group update on every
        ' click.
        strSQL4 = "UPDATE ordtrans SET ordtrans.ordstat = 'ส่ง' WHERE ordstat = 'ครัว' and ordid =" & intOrdid & " "
        strSQL5 = "UPDATE ordtrans SET ordtrans.ordstat = 'ส่ง' WHERE ordstat = 'ครัว' and ordid =" & intOrdid & " "

        strSQL6 = "UPDATE ordtrans SET memo1 = 'ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)' WHERE ordstat in ('บิล','จ่าย') and ordid =" & intOrdid & " "
        strSQL7 = "UPDATE ordtrans SET memo1 = 'ส่งแล้ว(สั่งเช็คบิลก่อนของออกจากครัว)' WHERE ordstat in ('บิล','จ่าย') and ordid =" & intOrdid & " "

        ' Reads the order's status, food group and parent id to choose which statement to run.
        c = "SELECT ordid,ordstat,fodgrp,ordid_parent FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
            " where ordid =" & intOrdid & ""

        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(c, "")
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                ' Items whose ordstat equals the first status literal get a new ordstat. Items in
                ' either of the two other listed statuses keep their ordstat and get memo1 set
                ' instead.
                If dt.Rows(j)("fodgrp") <> "อาหารชุด" Then
                    If dt.Rows(j)("ordstat") = "ครัว" Then
                        If dt.Rows(j)("ordid_parent") <> 0 Then
                            ObjAcc.ExecNonquery(strSQL4)
                        Else
                            ObjAcc.ExecNonquery(strSQL5)
                        End If
                    ElseIf dt.Rows(j)("ordstat") = "บิล" Or dt.Rows(j)("ordstat") = "จ่าย" Then
                        If dt.Rows(j)("ordid_parent") <> 0 Then
                            ObjAcc.ExecNonquery(strSQL6)
                        Else
                            ObjAcc.ExecNonquery(strSQL7)
                        End If
                    End If
                ElseIf dt.Rows(j)("fodgrp") = "อาหารชุด" Then
                    If dt.Rows(j)("ordstat") = "ครัว" Then
                        If dt.Rows(j)("ordid_parent") <> 0 Then
                            ObjAcc.ExecNonquery(strSQL)
                        Else
                            ObjAcc.ExecNonquery(strSQL1)
                        End If
                    ElseIf dt.Rows(j)("ordstat") = "บิล" Or dt.Rows(j)("ordstat") = "จ่าย" Then
                        If dt.Rows(j)("ordid_parent") <> 0 Then
                            ObjAcc.ExecNonquery(strSQL2)
                        Else
                            ObjAcc.ExecNonquery(strSQL3)
                        End If
                    End If
                End If
            Next
        End If

        ' Deletes every kitstat row of this order with the same food name, not only the clicked
        ' kstid. Doubling single quotes keeps names containing an apostrophe from ending the SQL
        ' literal.
        strSQL6 = "delete  from  kitstat where kstordid = " & intOrdid & "  and kstfname = '" & strFname.Replace("'", "''") & "' "

        ObjAcc.ExecNonquery(strSQL6)

        ' Removes the clicked button at once; RefreshForm then redraws the grid from the database.
        GroupBox1.Controls.Remove(sender)

        RefreshForm()
    End Sub

    ''' <summary>
    ''' Re-queries with the current sort but keeps the current row window. If that window is now
    ''' empty, it moves to the last page that has rows. page_kt goes from 0 to 1 when rows appear
    ''' after an empty screen.
    ''' </summary>
    Sub RefreshForm()
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                    " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        ' The old window is reused before total_kt is recomputed, so deleted rows can leave the
        ' window empty.
        GetData(CInt(min_kt), CInt(max_kt))
        total_kt = kt_tb.Rows.Count

        Label3.Text = total_kt

        If kt_tmp.Rows.Count = 0 Then
            ' Jumps to the last page with rows. For example, 21 rows at 10 per page gives page 3
            ' and window 20..29. With 0 rows it gives page 0, window 0..9, and the "0/0" label.
            page_kt = CInt(Math.Ceiling(total_kt / ShareValue.Maxkitdisplay))
            min_kt = Math.Max(page_kt - 1, 0) * ShareValue.Maxkitdisplay
            max_kt = CInt(min_kt) + ShareValue.Maxkitdisplay - 1
            GetData(CInt(min_kt), CInt(max_kt))
            If kt_tmp.Rows.Count = 0 Then
                ClearTable()
                Label2.Text = "    0/0"
            Else
                Createkit_list()
            End If
        Else
            If page_kt = 0 Then
                page_kt = 1
            End If
            Createkit_list()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Paging is skipped when the label shows a single page or no data. The label is trimmed
        ' because it is padded with leading spaces.
        If Trim(Label2.Text) = "1/1" OrElse Trim(Label2.Text) = "0/0" Then
        Else
            BindFood("Back")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(Label2.Text) = "1/1" OrElse Trim(Label2.Text) = "0/0" Then
        Else
            BindFood("Next")
        End If
    End Sub

    ''' <summary>
    ''' Empties GroupBox1 through General.ClearControls, looking the group box up by name in the
    ''' form's controls.
    ''' </summary>
    Sub ClearTable()
        General.ClearControls(Me.Controls("GroupBox1"))
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Closes this form and shows MainMenu.
        Me.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Resets paging so the next BindFood("Load") shows page 1 of a freshly sorted result.
    ''' </summary>
    Sub clear_value()
        min_kt = 0
        max_kt = 0
        page_kt = 0
        total_kt = 0
    End Sub

    Private Sub ordid_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ordid_btn.Click
        ' The timer is stopped so no refresh runs while the sort and page are rebuilt; the other
        ' sort buttons follow the same steps with a different flag_sort column.
        Timer1.Stop()
        clear_value()

        flag_sort = "kstordid"
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                    " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        CreateTableTemp()
        BindFood("Load")
        Timer1.Start()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Stop()
        clear_value()

        ' Sorts the tickets by table number.
        flag_sort = "ksttableno"
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                     " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        CreateTableTemp()
        BindFood("Load")
        Timer1.Start()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Timer1.Stop()
        clear_value()

        ' Sorts the tickets by food name.
        flag_sort = "kstfname"
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                     " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        CreateTableTemp()
        BindFood("Load")
        Timer1.Start()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Timer1.Stop()
        clear_value()

        ' Sorts the tickets by kstcdate.
        flag_sort = "kstcdate"
        kitstat_g = "select * FROM (kitstat INNER JOIN ordtrans ON kitstat.kstordid = ordtrans.ordid) " & _
                    " order by " & flag_sort

        kt_tb = ObjAcc.GetDataTable(kitstat_g, "kitstat")
        CreateTableTemp()
        BindFood("Load")
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer and starting it again after the refresh makes the next tick come a
        ' full interval after this refresh ends.
        Timer1.Stop()

        Cursor = Cursors.WaitCursor

        RefreshForm()

        Me.Label6.Text = "ข้อมูลล่าสุด ณ เวลา " & Now() & "(Refresh ทุก " & Me.Timer1.Interval / 1000 & " วินาที)"

        Me.Cursor = Cursors.Arrow

        Timer1.Start()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim status As Boolean
        Dim r As Integer
        Dim strSQL As String

        ' After OK, every kitstat row is deleted. The grid is cleared and refreshed only when
        ' ExecNonquery reports True.
        r = MessageBox.Show("ยืนยันการล้างข้อมูลกด OK หรือต้องการยกเลิก กด CANCEL", "ผลการตรวจสอบ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If r = Windows.Forms.DialogResult.OK Then
            strSQL = "delete from kitstat"
            status = ObjAcc.ExecNonquery(strSQL)
            If status = True Then
                ClearTable()
                RefreshForm()
            End If
        End If
    End Sub
End Class
