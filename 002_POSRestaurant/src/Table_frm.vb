' Draws the table plan as one button per tblmast row, placed at the row's POS_X/POS_Y and colored
' by open orders and today's reservations. Clicks open an order, split a table into lots, or move
' a table's unpaid orders to another table or lot. Load, the refresh timer, RefreshForm and the
' two paging buttons each reload tb (the page's tables) and tbOrd (their open order statuses) for
' the tblid range held in Min_id and Max_id; all but paging also reload tbOrd_rev (today's
' reservations). Each then calls CreateTable, which asks CheckStatus for every button's color.
' ButtonClick branches on mode fields set by Button5 (split) and Button4 (a two-click move:
' source, then destination), and on the button's BackColor, which doubles as the table's status.
' Opening a table records it as Open in trn_open_table under this host's name, and
' check_before_move reads that record to refuse a table another terminal holds.
Imports System.IO
Imports System.Net

Public Class Table_frm
    ''' <summary>
    ''' Last table button clicked. ButtonClick sets it, and SaveSpilt, checksource_table,
    ''' checkdes_table, save_new_table, clear_sparate_table and Button8_Click all act on it, so
    ''' those must run after a click on the intended button.
    ''' </summary>
    Dim curr_button As New Button
    ''' <summary>
    ''' Rows of tblmast for the page on screen. CreateTable builds one button per row, and the
    ''' paging handlers read its first and last tblid to set Min_id and Max_id.
    ''' </summary>
    Dim tb As DataTable
    Dim min As String = ""
    Dim max As String = ""
    ''' <summary>
    ''' page is the 1-based page number shown in Label1, and total is the tblmast row count read at
    ''' load.
    ''' </summary>
    Dim page, total, count1, count2 As Integer
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim ObjGen As New General
    Dim ArrTbl As New ArrayList
    ''' <summary>
    ''' Set to "Y" by Button5_Click while the user picks a table to split. ButtonClick tests it
    ''' first; SaveSpilt, Button3_Click_1 and the refusal paths in ButtonClick clear it.
    ''' </summary>
    Public flag_spilt_table As String = ""
    ''' <summary>
    ''' Set to "Y" by Button4_Click for the move sequence. save_new_table clears it after a
    ''' successful move, and clear_sparate_table clears it on cancel or refusal.
    ''' </summary>
    Public flag_move_table As String = ""
    ''' <summary>
    ''' Set by ButtonClick to "Y" when a table with active split lots is opened while its button is
    ''' WhiteSmoke, and to "" otherwise, just before Table_split_frm is shown.
    ''' </summary>
    Public flag_checkf As String = ""
    ''' <summary>
    ''' SELECT text for the current page of tblmast. RefreshForm rebuilds it from Min_id and Max_id,
    ''' and Button2_Click puts the previous text back when there is no earlier page.
    ''' </summary>
    Dim sel As String
    ''' <summary>
    ''' Step of the move sequence: 1 while the source table is awaited, 2 once checksource_table has
    ''' accepted a source.
    ''' </summary>
    Dim count_table_select As Integer
    ''' <summary>
    ''' Move source and destination, each either a bare table name or "name_lot" as returned by
    ''' Table_split_frm. save_new_table splits them on "_".
    ''' </summary>
    Dim source_table As String = ""
    Dim destination_table As String = ""
    ''' <summary>
    ''' The source button's color before checksource_table paints it Orange, kept so
    ''' clear_sparate_table can restore it when a move is abandoned after only the source was
    ''' picked.
    ''' </summary>
    Dim real_color As Color
    ''' <summary>
    ''' tblmast rows of the current page left-joined to open order statuses. A table appears once
    ''' with null status, or once per distinct (table, lot, status) coming from ordtrans or from
    ''' IncludeBill groups billed to it. CheckStatus scans it by table name.
    ''' </summary>
    Dim tbOrd As New DataTable
    ''' <summary>
    ''' Today's reservations that are either in status 'A' and past Res_Blockdate, or in status 'B'.
    ''' CheckStatus matches them to tables by ResTableno. Paging does not reload this table.
    ''' </summary>
    Dim tbOrd_rev As New DataTable
    ''' <summary>
    ''' Terminal name taken from the trn_open_table row found by the last failing check_before_move,
    ''' and shown in the warning that follows it.
    ''' </summary>
    Dim open_terminal As String = ""
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Sets the labels and the log-off button, loads the first page of tables with their order and
    ''' reservation data, draws it, and starts the auto-refresh timer when Refresh_Tableplan is "Y".
    ''' tbOrd and tbOrd_rev must be filled before CreateTable, because CheckStatus reads them for
    ''' every button.
    ''' </summary>
    Private Sub Table_frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Table_frm()
        End If
        Label8.Text = pos_date
        Dim sql, strTemp() As String
        ' With Logoff not "Y" the caption is blanked. With Logoff "Y", only a "Level 1 - Employee"
        ' user gets the Log_Off image, which matches Button8_Click logging off instead of exiting
        ' when Logoff is "Y".
        If Logoff <> "Y" Then
            Me.Button8.Text = "    "
        Else
            If UserDetail.Item(1) = "Level 1 - Employee" Then
                Me.Button8.Image = My.Resources.Log_Off
                Me.Button8.Text = "    "
            End If
        End If
        'ปิดปุ่ม page schenario
        If Demo = "Y" Then
            ' In demo mode both paging buttons are disabled, so the paging handlers cannot be
            ' reached.
            Me.Button2.Enabled = False
            Me.Button1.Enabled = False
        Else
            Me.Button2.Enabled = True
            Me.Button1.Enabled = True
        End If
        If screenWidth <= 1280 And screenHeight < 900 Then
            ObjAcc.check_environment_table()
        End If
        ' Cleared before loading, so when no table is found RefreshForm stays on its first-page
        ' branch.
        Min_id = ""
        Max_id = ""
        Button4.Enabled = True
        Cursor = Cursors.WaitCursor
        Me.flag_spilt_table = ""
        ' t_job starts as the page size. Button1_Click copies it back into MaxTable, so an edited
        ' value takes effect from the next forward page.
        t_job.Text = MaxTable
        t_y.Text = ObjAcc.GetTotalY("")
        t_r.Text = ObjAcc.GetTotalR("")
        ' The left join keeps every table of the page. The right side is the union of two sets:
        ' open ordtrans rows billed to a table (status not in the two excluded literals, memo2 not
        ' the excluded marker), and open orders of child tables in 'A' or 'H' IncludeBill groups.
        ' The second set is reported under the parent table, so the parent shows as in use.
        sql = "select * from  (select top " & MaxTable & " * from tblmast order by tblid)   A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
        tbOrd = ObjAcc.GetDataTable(sql, "ordtrans")
        ' Comparing convert(...,112) date strings keeps only reservations dated today. A status
        ' 'A' row counts only once getdate() has reached Res_Blockdate.
        tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")
        sel = "select top " & MaxTable & " * from tblmast order by tblid"
        tb = ObjAcc.GetDataTable(sel, "tblmast")
        ' Read only here. Paging and refresh do not recount, so tables added later do not change
        ' the page count in Label1 until the form loads again.
        total = ObjAcc.ExecScalar("select count(*) from tblmast")
        ' With no tables, page stays 0, Min_id and Max_id stay empty, and no buttons are drawn.
        If tb.Rows.Count > 0 Then
            page = 1
            Min_id = tb.Rows(0).Item("tblid")
            Max_id = tb.Rows(tb.Rows.Count - 1).Item("tblid")
            CreateTable()
        End If
        Cursor = Cursors.Default
        If Refresh_Tableplan = "Y" Then
            Label5.Visible = True
            ' Refresh_tableplan_time is in seconds: 30 gives an Interval of 30000 ms, and the
            ' label divides by 1000 to show 30 again.
            Timer1.Interval = Refresh_tableplan_time * 1000
            Label5.Text = "ข้อมูลล่าสุด ณ เวลา " & Now & "(Refresh ทุก " & Timer1.Interval / 1000 & " วินาที)"
            Timer1.Start()
        Else
            Label5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Redraws the plan on each tick while Refresh_Tableplan is "Y". When it is not, the tick does
    ''' nothing and the timer is left running.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Refresh_Tableplan = "Y" Then
            ' Stopping before RefreshForm and starting after it restarts the countdown, so the
            ' next tick comes a full Interval after the redraw ends, however long the database
            ' calls took.
            Timer1.Stop()
            RefreshForm()
            Label5.Text = "ข้อมูลล่าสุด ณ เวลา " & Now & "(Refresh ทุก " & Timer1.Interval / 1000 & " วินาที)"
            Timer1.Start()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the order and reservation data and the page's tables, redraws the buttons, then the
    ''' two totals. With Max_id empty it shows the first MaxTable tables. Otherwise it reloads the
    ''' same tblid range Min_id..Max_id, so the page stays put, a table inserted inside that range
    ''' appears, and page is not changed.
    ''' </summary>
    Public Sub RefreshForm()
        Dim s_sql As String
        If Max_id = "" Then
            s_sql = "select * from  (select TOP " & MaxTable & " * from tblmast order by tblid)  A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
            tbOrd = ObjAcc.GetDataTable(s_sql, "ordtrans")
            tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")
            sel = "select top " & MaxTable & " * from tblmast order by tblid"
        Else
            ' Min_id and Max_id go into the SQL as bare literals, so they must hold numeric tblid
            ' values. The tbOrd query uses the same range as sel, so CheckStatus finds the order
            ' rows of every button drawn.
            s_sql = "select * from  (select top " & MaxTable & " * from tblmast where (tblid >= " & Min_id & " and tblid <= " & Max_id & ")order by tblid)  A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
            tbOrd = ObjAcc.GetDataTable(s_sql, "ordtrans")
            tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")
            sel = "select top " & MaxTable & " * from tblmast where  (tblid >= " & Min_id & " and tblid <= " & Max_id & ") order by tblid"
        End If
        tb = ObjAcc.GetDataTable(sel, "tblmast")
        CreateTable()
        t_y.Text = ObjAcc.GetTotalY("")
        t_r.Text = ObjAcc.GetTotalR("")
    End Sub
    ''' <summary>
    ''' Looks up GroupBox1 by name among the form's own controls and hands it to
    ''' General.ClearControls. CreateTable calls this first, so the previous page's buttons are gone
    ''' before new ones are added.
    ''' </summary>
    Public Sub ClearTable()
        General.ClearControls(Me.Controls.Item("GroupBox1"))
    End Sub

    ''' <summary>
    ''' Builds one button per row of tb inside GroupBox1. Name and Text come from tblname, which
    ''' ButtonClick and the move logic use as the table key; images come from files under SavePath,
    ''' and CheckStatus picks the color. Position comes from POS_X and POS_Y, so the row order of tb
    ''' does not matter; Button2_Click supplies rows in descending tblid. Hidden tables are built
    ''' and then disposed, so they never receive clicks.
    ''' </summary>
    Public Sub CreateTable()
        ClearTable()
        ' The page count rounds up: total 45 with MaxTable 20 gives Ceiling(2.25) = 3, shown as
        ' "1/3" on the first page.
        Label1.Text = page & "/" & CInt(Math.Ceiling(total / MaxTable))
        Dim count As Integer = 0
        For icount As Integer = 0 To tb.Rows.Count - 1
            Dim btn As New Button
            btn.Name = ObjGen.CheckNull(tb.Rows(icount).Item("tblname"), "")
            ' Tag packs four fields separated by ";": tblid 7, 4 seats, empid 12 and table A7 give
            ' "7;4;12;A7". Null columns become empty fields, so there are always three separators.
            btn.Tag = ObjGen.CheckNull(tb.Rows(icount).Item("tblid"), "") & ";" & ObjGen.CheckNull(tb.Rows(icount).Item("tblseat"), "") & ";" & ObjGen.CheckNull(tb.Rows(icount).Item("empid"), "") & ";" & ObjGen.CheckNull(tb.Rows(icount).Item("tblname"), "")
            Dim font_Height As Integer = fontHeight_table
            Dim font_dat As Integer = 13
            btn.Text = ObjGen.CheckNull(tb.Rows(icount).Item("tblname"), "")
            ' A table with a background image gets 13-point Tahoma captions at the top, keeping
            ' the picture visible. Otherwise the caption is centered in Angsana New at
            ' fontHeight_table.
            If ObjGen.CheckNull(tb.Rows(icount).Item("tbl_background"), "") <> "" Then
                If ObjGen.CheckNull(tb.Rows(icount).Item("tbl_seat_image"), "") <> "" Then
                    ' SavePath is joined to the file name with no separator, so it must end with
                    ' one. Missing files are skipped. The opened file stays open while the
                    ' image lives.
                    Dim seat_file As New FileInfo(SavePath & tb.Rows(icount).Item("tbl_seat_image"))
                    If seat_file.Exists Then
                        btn.Image = System.Drawing.Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(icount).Item("tbl_seat_image")))
                    End If
                End If
                Dim background_file As New FileInfo(SavePath & tb.Rows(icount).Item("tbl_background"))
                If background_file.Exists Then
                    btn.BackgroundImage = System.Drawing.Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(icount).Item("tbl_background")))
                End If
                btn.TextAlign = ContentAlignment.TopCenter
                btn.Font = New Font("Tahoma", font_dat, FontStyle.Bold)
            Else
                If ObjGen.CheckNull(tb.Rows(icount).Item("tbl_seat_image"), "") <> "" Then
                    Dim b As New FileInfo(SavePath & tb.Rows(icount).Item("tbl_seat_image"))
                    If b.Exists Then
                        btn.Image = System.Drawing.Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(icount).Item("tbl_seat_image")))
                    End If
                End If
                btn.TextAlign = ContentAlignment.MiddleCenter
                btn.Font = New Font("Angsana New", font_Height, FontStyle.Bold)
            End If
            ' CheckStatus needs tbOrd and tbOrd_rev already loaded for this page, and it may
            ' update tbl_reserv while the button is being built.
            CheckStatus(btn, IIf(IsDBNull(tb.Rows(icount).Item("tblname")) = True, "", tb.Rows(icount).Item("tblname")))
            ' POS_X and POS_Y are read with no null check, so every tblmast row needs both. The
            ' size arguments come from W and H.
            btn.SetBounds(tb.Rows(icount).Item("POS_X"), tb.Rows(icount).Item("POS_Y"), W, H)
            SetProperties(btn)
            ' Only tables whose flag_hide is not "Y" are added and wired to ButtonClick. A hidden
            ' table has still gone through CheckStatus, so its reservation updates have already
            ' run.
            If ObjGen.CheckNull(tb.Rows(icount).Item("flag_hide"), "") <> "Y" Then
                GroupBox1.Controls.Add(btn)
                AddHandler btn.Click, AddressOf Me.ButtonClick
            Else
                General.DisposeControl(btn)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Puts the seat image at the lower right and centers the background image, the same for every
    ''' table.
    ''' </summary>
    Public Sub SetProperties(ByVal b As Button)
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
    End Sub
    ''' <summary>
    ''' Colors the button from tbOrd and tbOrd_rev and, as a side effect, advances reservation
    ''' statuses in tbl_reserv, so each redraw can write to the database. WhiteSmoke means no open
    ''' order, Yellow an open order, Red a row with status "บิล", and Orange a reservation on a free
    ''' table. ButtonClick and save_new_table read these colors back as status. tbOrd_rev is not
    ''' reloaded after the updates, so a reservation closed here still colors its table until the
    ''' next reload.
    ''' </summary>
    Public Sub CheckStatus(ByRef bt As Button, ByVal tName As String)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim s_status As String = ""
        Dim n1, n2 As Integer
        Dim dt, dt_rev As DateTime
        bt.BackColor = Color.WhiteSmoke
        bt.FlatAppearance.BorderColor = Color.WhiteSmoke
        If tbOrd.Rows.Count > 0 Then
            For i = 0 To tbOrd.Rows.Count - 1
                s_status = ObjGen.CheckNull(tbOrd.Rows(i).Item("ordstat"), "")
                ' A matching "บิล" row wins and ends the scan. Any other matching status makes the
                ' table Yellow but the scan continues, so rows with some other status and then
                ' "บิล" for the same table end Red, not Yellow.
                If ObjGen.CheckNull(tbOrd.Rows(i).Item("ordbillto"), "") = tName Then
                    If s_status = "บิล" Then
                        bt.BackColor = Color.Red
                        bt.FlatAppearance.BorderColor = Color.Red
                        Exit For
                    Else
                        bt.BackColor = Color.Yellow
                        bt.FlatAppearance.BorderColor = Color.Yellow
                    End If
                End If
            Next
        End If
        ' When the table is free, only the first matching reservation acts, because of Exit For.
        ' When the table has orders, every matching reservation is processed.
        If tbOrd_rev.Rows.Count > 0 Then
            For j = 0 To tbOrd_rev.Rows.Count - 1
                If ObjGen.CheckNull(tbOrd_rev.Rows(j).Item("ResTableno"), "") = tName Then
                    If bt.BackColor = Color.WhiteSmoke Or bt.BackColor = Color.Orange Then
                        bt.BackColor = Color.Orange
                        bt.FlatAppearance.BorderColor = Color.Orange
                        ' A reservation past its block time is promoted from 'A' to 'B' with a
                        ' remark. From then on it loads as 'B' whatever Res_Blockdate says.
                        If ObjGen.CheckNull(tbOrd_rev.Rows(j).Item("ResStatus"), "") = "A" Then
                            ObjAcc.ExecNonquery("update tbl_reserv set ResStatus = 'B' ,Remark = '" & "กันโต๊ะจองเรียบร้อยแล้ว" & "' where ResTableno = '" & SqlText(tName) & "' and ResStatus = 'A' and ResID = " & tbOrd_rev.Rows(j).Item("ResID") & " ")
                        Else
                            ' A 'B' reservation with a Res_ReleaseDate moves to 'C' once the
                            ' current time reaches that date, which drops it from the next
                            ' tbOrd_rev load. An empty ChgDate result skips the check and leaves
                            ' the reservation held.
                            If ObjGen.ChgDate(tbOrd_rev.Rows(j).Item("Res_ReleaseDate").ToString, 1) <> "" Then
                                If CDate(ObjGen.ChgDate(Now, 1)) >= CDate(ObjGen.ChgDate(tbOrd_rev.Rows(j).Item("Res_ReleaseDate").ToString, 1)) Then
                                    ObjAcc.ExecNonquery("update tbl_reserv set ResStatus = 'C' ,Remark = '" & "การจองล้มเหลว!!ลูกค้าไม่มา ปล่อยโต๊ะจอง" & "' where ResTableno = '" & SqlText(tName) & "' and ResStatus = 'B' and ResID = " & tbOrd_rev.Rows(j).Item("ResID") & " ")
                                End If
                            End If
                        End If
                        Exit For
                    Else
                        ' The table already has orders. A pending 'A' reservation fails to 'C'
                        ' once the time is within before_reserve_Time minutes of ResDate. For
                        ' example, ResDate 19:00 with before_reserve_Time 30 gives a cutoff of
                        ' 18:30, so at 18:45 it is closed. A 'B' reservation on such a table is
                        ' closed to 'C' with its own remark.
                        If ObjGen.CheckNull(tbOrd_rev.Rows(j).Item("ResStatus"), "") = "A" Then
                            dt = CDate(ObjGen.ChgDate(Now, 1))
                            dt_rev = CDate(ObjGen.ChgDate(tbOrd_rev.Rows(j).Item("ResDate").ToString, 1))
                            If dt >= dt_rev.AddMinutes(CInt(before_reserve_Time) * -1) Then
                                ObjAcc.ExecNonquery("update tbl_reserv set ResStatus = 'C' ,Remark = '" & "การจองล้มเหลว!! ไม่สามารถกันโต๊ะจองได้ เนื่องจากโต๊ะถูกเปิดใช้งาน ณ เวลากันโต๊ะจอง โปรดสำรองโต๊ะจองใหม่" & "' where ResTableno = '" & SqlText(tName) & "' and ResStatus = 'A' and ResID = " & tbOrd_rev.Rows(j).Item("ResID") & " ")
                            End If
                        Else
                            ObjAcc.ExecNonquery("update tbl_reserv set ResStatus = 'C' ,Remark = '" & "การจองสมบูรณ์!!  รับ order เรียบร้อยแล้ว" & "' where ResTableno = '" & SqlText(tName) & "' and ResStatus = 'B' and ResID = " & tbOrd_rev.Rows(j).Item("ResID") & " ")
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Dispatches a table click by mode: split selection when flag_spilt_table is "Y", move source
    ''' at step 1, move destination at step 2, and otherwise opening the table for orders. In the
    ''' first three modes check_before_move must pass, unless Network_version is "N", which skips
    ''' the lock check.
    ''' </summary>
    Public Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim cnt As Integer
        Dim s As String
        Dim s1 As String
        Dim dt As DataTable
        curr_button = CType(sender, Button)
        If Me.flag_spilt_table = "Y" Then
            If check_before_move(curr_button.Name) Or Network_version = "N" Then
                If curr_button.BackColor = Color.WhiteSmoke Then
                    Calculator.Text = "โต๊ะ : " & curr_button.Name & " กรุณาระบุจำนวนโต๊ะย่อยที่ต้องการแยก"
                    Calculator.ShowDialog()
                    ' An empty TextBox1 after the dialog means no count was entered, and split
                    ' mode stays on for another pick.
                    If Calculator.TextBox1.Text <> "" Then
                        Me.SaveSpilt()
                    End If
                Else
                    ' Only a WhiteSmoke (free) table can be split. Otherwise the mode is cancelled
                    ' and the split button is enabled again.
                    MsgBox("กรุณาเลือกโต๊ะหลักที่มีสถานะว่าง เพื่อทำการแยกโต๊ะย่อย")
                    Me.flag_spilt_table = ""
                    ' Restores the normal dark background (RGB 64,64,64) with black text, the same
                    ' pair used by every reset path in this form.
                    GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                    GroupBox1.ForeColor = Color.Black
                    Button5.Enabled = True
                End If
            Else
                MessageBox.Show("เครื่อง " & open_terminal & " กำลังเปิดใช้งานโต๊ะนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.flag_spilt_table = ""
                GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                GroupBox1.ForeColor = Color.Black
                Button5.Enabled = True
            End If
        ElseIf flag_move_table = "Y" And Me.count_table_select = 1 And Me.source_table = "" Then
            If check_before_move(curr_button.Name) Or Network_version = "N" Then
                checksource_table()
            Else
                MessageBox.Show("เครื่อง " & open_terminal & " กำลังเปิดใช้งานโต๊ะนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                clear_sparate_table()
            End If
        ElseIf flag_move_table = "Y" And Me.count_table_select = 2 And Me.source_table <> "" And destination_table = "" Then
            If check_before_move(curr_button.Name) Or Network_version = "N" Then
                checkdes_table()
            Else
                clear_sparate_table()
                MessageBox.Show("เครื่อง " & open_terminal & " กำลังเปิดใช้งานโต๊ะนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' Every color CheckStatus assigns is listed, so any table drawn by CreateTable opens.
            ' A button of another color does nothing.
            If curr_button.BackColor = Color.WhiteSmoke Or curr_button.BackColor = Color.Yellow Or curr_button.BackColor = Color.Red Or curr_button.BackColor = Color.Orange Then
                ' Active lots come back as "name_lotnum": table A1 lot 2 gives "A1_2", which
                ' becomes Order_frm.tb_name when that lot is picked.
                dt = ObjAcc.GetDataTable("SELECT ID,Lot_tblname + '_' + cast(Lotnum as varchar) as Lot_tblname FROM tblsplit where Lot_status = 'A' and Lot_tblname = '" & SqlText(curr_button.Name) & "'", "")
                cnt = 0

                If dt.Rows.Count > 0 Then
                    ' Records whether the parent table looked free before the lot picker opens.
                    If curr_button.BackColor = Color.WhiteSmoke Then
                        flag_checkf = "Y"
                    Else
                        flag_checkf = ""
                    End If
                    Table_split_frm.tb_split_name = curr_button.Name
                    Table_split_frm.Panel2.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                    Table_split_frm.ShowDialog()
                    ' An empty sname means the picker closed without a choice, and the plan stays
                    ' open.
                    If Table_split_frm.sname <> "" Then
                        Order_frm.tb_name = Table_split_frm.sname
                        Order_frm.Show()
                        Me.Close()
                    End If
                Else
                    ' A table without lots is locked through trn_open_table. An existing Open row
                    ' blocks the click only when Network_version is "Y". A row in any other status
                    ' is overwritten to Open with this host and time, and a missing row is
                    ' inserted. Then the order form opens and this form closes.
                    s = "select * from trn_open_table where tableno = '" & SqlText(curr_button.Name) & "'"
                    s1 = "insert into trn_open_table(tableno,tstatus,createdate,Terminal) values('" & SqlText(curr_button.Name) & "','Open',  '" & ObjAcc.ChgDate(Now, 0) & "','" & SqlText(Dns.GetHostName()) & "')"
                    Dim s2 As String = "Update trn_open_table set tstatus = 'Open',createdate = '" & ObjAcc.ChgDate(Now, 0) & "',Terminal = '" & SqlText(Dns.GetHostName()) & "' where tableno = '" & SqlText(curr_button.Name) & "'"
                    Dim dt1 As New DataTable
                    dt1 = ObjAcc.GetDataTable(s, "")
                    If dt1.Rows.Count > 0 Then
                        If dt1.Rows(0).Item("tstatus") = "Open" Then
                            If Network_version = "Y" Then
                                MessageBox.Show("เครื่อง " & dt1.Rows(0).Item("Terminal") & " กำลังเปิดใช้งานโต๊ะนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        Else
                            ObjAcc.ExecNonquery(s2)
                        End If
                    Else
                        ObjAcc.ExecNonquery(s1)
                    End If
                    Order_frm.tb_name = curr_button.Name
                    Order_frm.Show()
                    Me.Close()
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when no terminal holds the table Open in trn_open_table. Otherwise
    ''' open_terminal is left holding that terminal's name.
    ''' </summary>
    Private Function check_before_move(ByVal tableno As String) As Boolean
        Dim s As String
        ' Only rows with tstatus 'Open' count, so a row left in any other status counts as free.
        s = "select * from trn_open_table where tableno = '" & SqlText(tableno) & "' and tstatus = 'Open'"
        Dim dt1 As New DataTable
        dt1 = ObjAcc.GetDataTable(s, "")
        If dt1.Rows.Count > 0 Then
            open_terminal = ObjGen.CheckNull(dt1.Rows(0).Item("Terminal"), "")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Previous page: fetches up to MaxTable tables with tblid below Min_id, highest first, so row
    ''' 0 holds the new Max_id and the last row the new Min_id. Showing ids 21..40 with MaxTable 20
    ''' yields 20 down to 1, giving Max_id 20 and Min_id 1. On the first page nothing is found and
    ''' the buttons are left as they are.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s_sql As String
        Cursor = Cursors.WaitCursor
        ' Kept so sel can be put back when there is no earlier page.
        Dim s_sql_temp = sel
        If Not Min_id = "" Then
            s_sql = "select * from  (select TOP " & MaxTable & " * from tblmast where tblid < " & Min_id & " order by tblid desc)  A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
            tbOrd = ObjAcc.GetDataTable(s_sql, "")
            sel = "select top " & MaxTable & " * from tblmast where tblid < " & Min_id & "  order by tblid desc"
            tb = ObjAcc.GetDataTable(sel, "tblmast")
            If tb.Rows.Count > 0 Then
                If page > 0 Then
                    page = page - 1
                Else
                    page = 1
                End If
                Max_id = tb.Rows(0).Item("tblid")
                Min_id = tb.Rows(tb.Rows.Count - 1).Item("tblid")
                CreateTable()
            Else
                sel = s_sql_temp
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Next page: fetches up to MaxTable tables with tblid above Max_id. Past the last table it
    ''' wraps to the first page and sets page back to 1, so repeated clicks cycle through the plan.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim s_sql As String
        Cursor = Cursors.WaitCursor
        Dim s_sql_temp = sel
        ' The page size is read from t_job on every click, so a value typed there applies to this
        ' and later pages. It must be a whole number, because it is inserted after TOP.
        MaxTable = t_job.Text
        If Not Max_id = "" Then
            s_sql = "select * from  (select top " & MaxTable & " * from tblmast where tblid > " & Max_id & " order by tblid )  A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
            tbOrd = ObjAcc.GetDataTable(s_sql, "")
            sel = "select top " & MaxTable & " * from tblmast where  tblid > " & Max_id & " order by tblid"
            tb = ObjAcc.GetDataTable(sel, "tblmast")
            If tb.Rows.Count > 0 Then
                page = page + 1
                Min_id = tb.Rows(0).Item("tblid")
                Max_id = tb.Rows(tb.Rows.Count - 1).Item("tblid")
                CreateTable()
            Else
                ' The wrap-around reloads the first MaxTable tables with the same queries
                ' Table_frm_Load uses.
                s_sql = "select * from  (select top " & MaxTable & " * from tblmast order by tblid)   A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
                tbOrd = ObjAcc.GetDataTable(s_sql, "ordtrans")
                sel = "select top " & MaxTable & " * from tblmast order by tblid"
                tb = ObjAcc.GetDataTable(sel, "tblmast")
                page = 1
                Min_id = tb.Rows(0).Item("tblid")
                Max_id = tb.Rows(tb.Rows.Count - 1).Item("tblid")
                CreateTable()
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Leaves the table plan in one of three ways, chosen by Loginpass and Logoff: exit the
    ''' application, log off to the login screen, or return to MainMenu.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Releases the image of the last clicked button before leaving. The loop ends as soon as
        ' Image is Nothing.
        While Not Me.curr_button.Image Is Nothing
            curr_button.Image.Dispose()
            curr_button.Image = Nothing
        End While
        If Loginpass = True Then
            Dim s_pass As String
            If Not UserDetail.Count <= 0 Then
                ' With Strict_login "Y", the user row whose Emp_ID is UserDetail(0) is marked
                ' status 'D'.
                If Strict_login = "Y" Then
                    s_pass = " update tbUser Set status = 'D' where Emp_ID = " & UserDetail(0)
                    ObjAcc.ExecNonquery(s_pass)
                End If
            End If
            If Logoff <> "Y" Then
                Cursor = Cursors.WaitCursor
                ' checkdoc_in_printerQ returns "" when no print jobs wait. Otherwise its text
                ' appears in the prompt, and the application exits only on OK.
                Dim s As String = ObjAcc.checkdoc_in_printerQ()
                Cursor = Cursors.Default
                If s = "" Then
                    Application.Exit()
                Else
                    If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & s & vbNewLine & "หากปิดโปรแกรมข้อมูลอาจสูญหาย หากยืนยันการปิดโปรแกรมให้กด OK", "ผลการทำงาน", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        Application.Exit()
                    End If
                End If
            Else
                ' Logging off clears the login password, shows LogIn and only hides this form.
                ' SetVisibleCore re-maximizes it when it is shown again.
                My.Forms.LogIn.PasswordTextBox.Text = ""
                My.Forms.LogIn.Show()
                Me.Hide()
            End If
        Else
            ' Without Loginpass, the form closes and MainMenu is shown.
            Me.Close()
            My.Forms.MainMenu.Show()
        End If
    End Sub


    ''' <summary>
    ''' Enters split mode: GroupBox1 turns gray and Button5 stays disabled until ButtonClick,
    ''' SaveSpilt or Button3_Click_1 ends the mode. A user without the spilt_table role can still
    ''' enter it through LogInauthen, which counts as passed when its PasswordTextBox is not empty
    ''' after the dialog.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If CheckRole("spilt_table", False) Then
            flag_spilt_table = "Y"
            Button5.Enabled = False
            GroupBox1.BackColor = Color.Gray
            GroupBox1.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์แยกโต๊ะย่อยกรุณาให้ผู้ที่มีสิทธิ์ ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "spilt_table"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์แยกโต๊ะย่อย"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    flag_spilt_table = "Y"
                    Button5.Enabled = False
                    GroupBox1.BackColor = Color.Gray
                    GroupBox1.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the lots of curr_button's table with the count from Calculator. Existing lots are
    ''' cleared first, then lots 1..n are created when n is above 1, so entering 1 just removes the
    ''' split. TextBox1 must hold an integer for CInt.
    ''' </summary>
    Public Function SaveSpilt() As Boolean
        If flag_spilt_table <> "" Then
            ObjAcc.ClearTableSpilt(curr_button.Name)
            If CInt(Calculator.TextBox1.Text) > 1 Then
                For i As Integer = 1 To CInt(Calculator.TextBox1.Text)
                    If ObjAcc.NewTableSpilt(curr_button.Name, i) Then
                    Else
                        ' On the first failure, the lots already created are cleared again and
                        ' False is returned with split mode still on, so the user can pick again.
                        ObjAcc.ClearTableSpilt(curr_button.Name)
                        Return False
                    End If
                Next
            End If
            ' Success ends split mode and restores GroupBox1's normal colors.
            Me.flag_spilt_table = ""
            Button5.Enabled = True
            GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
            GroupBox1.ForeColor = Color.Black
            Return True
        Else
            ' Not in split mode: only the controls are reset, and the function returns its default
            ' value, False.
            Button5.Enabled = True
            GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
            GroupBox1.ForeColor = Color.Black
        End If
    End Function

    ''' <summary>
    ''' Accepts the clicked table as the move source. A WhiteSmoke table has nothing to move and is
    ''' refused. For a table with split lots, the source is the lot chosen in Table_split_frm
    ''' ("name_lot"), and cancelling the picker keeps step 1. An accepted source turns the button
    ''' Orange and sets count_table_select to 2.
    ''' </summary>
    Private Sub checksource_table()
        If count_table_select = 1 And curr_button.BackColor = Color.WhiteSmoke Then
            MsgBox("กรุณาเลือกโต๊ะต้นทางใหม่ โดยเลือกโต๊ะที่มีข้อมูลการรับ order แล้ว")
        Else
            ' Saved before the color changes, so clear_sparate_table can restore it.
            real_color = curr_button.BackColor
            If ObjAcc.there_are_table_spilt(curr_button.Name) Then
                Table_split_frm.tb_split_name = curr_button.Name
                Table_split_frm.Panel2.BackColor = Color.DarkGray
                Table_split_frm.Panel2.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                Table_split_frm.ShowDialog()
                If Table_split_frm.sname <> "" Then
                    source_table = Table_split_frm.sname
                    curr_button.BackColor = Color.Orange
                    count_table_select = 2
                End If

            Else
                source_table = curr_button.Name
                curr_button.BackColor = Color.Orange
                count_table_select = 2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes the clicked table, or one of its lots, as the destination and calls save_new_table
    ''' when it differs from the source. A cancelled lot picker leaves destination_table empty, so
    ''' step 2 waits for another click.
    ''' </summary>
    Private Sub checkdes_table()

        If ObjAcc.there_are_table_spilt(curr_button.Name) Then
            Table_split_frm.tb_split_name = curr_button.Name
            Table_split_frm.Panel2.BackColor = Color.DarkGray
            Table_split_frm.Panel2.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
            Table_split_frm.ShowDialog()
            If Table_split_frm.sname <> "" Then
                destination_table = Table_split_frm.sname
            End If

        Else
            destination_table = curr_button.Name
            ' Clears any status left by an earlier lot pick, so save_new_table judges a plain
            ' table only by its button color.
            Table_split_frm.s_status = ""
        End If
        ' Picking the source itself, such as "A1_2" twice, is refused and step 2 continues.
        If destination_table = source_table Then
            destination_table = ""
            MsgBox("ไม่สามารถย้ายโต๊ะ " & source_table & "ไปยังโต๊ะ" & source_table & " ได้ กรุณาเลือกปลายทางใหม่")
        ElseIf destination_table <> source_table And destination_table <> "" Then
            save_new_table()
        End If


    End Sub
    ''' <summary>
    ''' Moves the unpaid orders and bill headers from the source table/lot to the destination,
    ''' closes the source lot in tblsplit, logs the move in Tran_movetable, then redraws. A free
    ''' destination needs no role. An occupied one needs the movetable role or LogInauthen approval,
    ''' and only those two paths merge customer counts. All three paths refuse a destination that
    ''' belongs to an active IncludeBill group.
    ''' </summary>
    Private Sub save_new_table()
        Dim Temp_name_source As String = source_table
        ' Names split on "_": "A1_2" gives table "A1", lot 2, and a plain "A1" gives lot 0. A
        ' table name that itself contains "_" is split the same way.
        Dim temp_source() As String = Temp_name_source.Split("_")
        Dim Temp_lot_source As Integer
        Dim Temp_name As String = destination_table
        Dim temp() As String = Temp_name.Split("_")
        Dim Temp_lot As Integer
        Dim Temp_name_source_f, Temp_name_f As String
        Temp_name_source_f = temp_source(0)
        If temp_source.Length > 1 Then
            Temp_lot_source = temp_source(1)
        Else
            Temp_lot_source = 0
        End If
        Temp_name_f = temp(0)
        If temp.Length > 1 Then
            Temp_lot = temp(1)
        Else
            Temp_lot = 0
        End If

        ' Free destination: either the lot picker reported status "free", or the plain button is
        ' WhiteSmoke (curr_button is the destination at this point).
        If Table_split_frm.s_status = "free" Or curr_button.BackColor = Color.WhiteSmoke Then
            ' countbill counts groups where the destination is parent (status 'A' or 'H').
            ' countbillcatch counts 'A' groups where it is child.
            Dim s1 As String = "select count(*) from IncludeBill where  tableno_parent = '" & SqlText(Temp_name_f) & "' and tablelot_parent = " & Temp_lot & " and status in ('A','H')"
            Dim countbill As Integer = ObjAcc.ExecScalar(s1)
            Dim s1_2 As String = "select count(*) from IncludeBill where  tableno_child = '" & SqlText(Temp_name_f) & "' and tablelot_child = " & Temp_lot & " and status in ('A')"
            Dim countbillcatch As Integer = ObjAcc.ExecScalar(s1_2)
            If countbill > 0 Then
                MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.clear_sparate_table()
                Exit Sub
            ElseIf countbillcatch > 0 Then
                MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.clear_sparate_table()
                Exit Sub
            Else
                ' Only on this free-destination path do the source's IncludeBill rows move with
                ' it, as parent and as child, so its groups follow its orders.
                Dim s_bill As String = "update IncludeBill set tableno_parent = '" & SqlText(Temp_name_f) & "',tablelot_parent =  " & Temp_lot & "  where tableno_parent = '" & SqlText(Temp_name_source_f) & "' and tablelot_parent = " & Temp_lot_source & " and status in ('A','H')"
                ObjAcc.ExecNonquery(s_bill)
                Dim s_bill_2 As String = "update IncludeBill set tableno_child = '" & SqlText(Temp_name_f) & "',tablelot_child =  " & Temp_lot & "  where  tableno_child = '" & SqlText(Temp_name_source_f) & "' and tablelot_child = " & Temp_lot_source & " and status in ('A')"
                ObjAcc.ExecNonquery(s_bill_2)
                ' Order lines move first. Bill headers move only if that update succeeds, and the
                ' lot close, log and redraw happen only if both succeed. If either fails,
                ' flag_move_table stays "Y" and Button4 stays disabled.
                Dim s As Object = "update ordtrans set ordbillto = '" & SqlText(Temp_name_f) & "',ordbillto_lotid = " & Temp_lot & " where ordstat not in ('จ่าย','ยกเลิก') and ordbillto  = '" & SqlText(Temp_name_source_f) & "' and ordbillto_lotid = " & Temp_lot_source & " "
                If ObjAcc.ExecNonquery(s) Then
                    Dim s1_3 As Object = "update billctrl set biltblnm = '" & SqlText(Temp_name_f) & "', billtbllot = " & Temp_lot & " where bilstatus not in ('จ่าย','ยกเลิก') and biltblnm  = '" & SqlText(Temp_name_source_f) & "' and billtbllot = " & Temp_lot_source & " "
                    If ObjAcc.ExecNonquery(s1_3) Then
                        Cursor = Cursors.WaitCursor
                        Me.flag_move_table = ""
                        ' Marks the source lot 'D', so it drops out of the active-lot list read by
                        ' ButtonClick.
                        ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(Temp_name_source_f) & "'  and Lotnum = " & Temp_lot_source & " and Lot_status = 'A'")
                        ' The log row records the server time and the user from UserDetail(2).
                        Dim s_tran As String = "insert into Tran_movetable(from_table,from_lot,to_table,to_lot,move_date,UserCreate) values('" & SqlText(Temp_name_source_f) & "' ," & Temp_lot_source & ",'" & SqlText(Temp_name_f) & "'," & Temp_lot & " ,getdate(),'" & SqlText(CStr(UserDetail.Item(2))) & "')"
                        ObjAcc.ExecNonquery(s_tran)
                        Me.RefreshForm()
                        GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                        GroupBox1.ForeColor = Color.Black
                        Cursor = Cursors.Default
                        Button4.Enabled = True
                    End If
                End If
            End If
        ElseIf CheckRole("movetable", False) Then
            ' Occupied destination with the movetable role: the same checks and order and bill
            ' updates run, but IncludeBill rows are not moved, and customer counts are merged.
            Dim s1 As String = "select count(*) from IncludeBill where  tableno_parent = '" & SqlText(Temp_name_f) & "' and tablelot_parent = " & Temp_lot & " and status in ('A','H')"
            Dim countbill As Integer = ObjAcc.ExecScalar(s1)
            Dim s1_2 As String = "select count(*) from IncludeBill where  tableno_child = '" & SqlText(Temp_name_f) & "' and tablelot_child = " & Temp_lot & " and status in ('A')"
            Dim countbillcatch As Integer = ObjAcc.ExecScalar(s1_2)
            If countbill > 0 Then
                MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.clear_sparate_table()
                Exit Sub
            ElseIf countbillcatch > 0 Then
                MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.clear_sparate_table()
                Exit Sub
            Else
                Dim s As String = "update ordtrans set ordbillto = '" & SqlText(Temp_name_f) & "',ordbillto_lotid = " & Temp_lot & " where ordstat not in ('จ่าย','ยกเลิก') and ordbillto = '" & SqlText(Temp_name_source_f) & "' and ordbillto_lotid = " & Temp_lot_source & " "
                If ObjAcc.ExecNonquery(s) Then
                    Dim s1_3 As String = "update billctrl set biltblnm = '" & SqlText(Temp_name_f) & "', billtbllot = " & Temp_lot & " where bilstatus not in ('จ่าย','ยกเลิก') and biltblnm = '" & SqlText(Temp_name_source_f) & "' and billtbllot = " & Temp_lot_source & " "
                    If ObjAcc.ExecNonquery(s1_3) Then
                        Cursor = Cursors.WaitCursor
                        Me.flag_move_table = ""
                        ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(Temp_name_source_f) & "'  and Lotnum = " & Temp_lot_source & " and Lot_status = 'A'")
                        ' Runs after the orders have moved, merging the source's Open customer
                        ' count into the destination and removing the source's row.
                        checkcustnum(Temp_name_source_f, Temp_lot_source, Temp_name_f, Temp_lot)
                        Dim s_tran As String = "insert into Tran_movetable(from_table,from_lot,to_table,to_lot,move_date,UserCreate) values('" & SqlText(Temp_name_source_f) & "' ," & Temp_lot_source & ",'" & SqlText(Temp_name_f) & "'," & Temp_lot & " ,getdate(),'" & SqlText(CStr(UserDetail.Item(2))) & "')"
                        ObjAcc.ExecNonquery(s_tran)
                        Me.RefreshForm()
                        GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                        GroupBox1.ForeColor = Color.Black
                        Cursor = Cursors.Default
                        Button4.Enabled = True
                    End If
                End If
            End If
        Else
            ' Without the role, an authorized user must enter a password in LogInauthen. A
            ' non-empty password text counts as approval, and the occupied-destination steps then
            ' run.
            If MsgBox("พนักงานไม่มีสิทธิ์์ย้ายรายการไปรวมกับรายการอื่นของโต๊ะที่เปิดใช้งานอยู่" & vbCrLf & "กรุณาให้ผู้ที่มีสิทธิ์ ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "movetable"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ย้ายโต๊ะ"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    Dim s1 As String = "select count(*) from IncludeBill where  tableno_parent = '" & SqlText(Temp_name_f) & "' and tablelot_parent = " & Temp_lot & " and status in ('A','H')"
                    Dim countbill As Integer = ObjAcc.ExecScalar(s1)
                    Dim s1_2 As String = "select count(*) from IncludeBill where  tableno_child = '" & SqlText(Temp_name_f) & "' and tablelot_child = " & Temp_lot & " and status in ('A')"
                    Dim countbillcatch As Integer = ObjAcc.ExecScalar(s1_2)
                    If countbill > 0 Then
                        MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.clear_sparate_table()
                        Exit Sub
                    ElseIf countbillcatch > 0 Then
                        MessageBox.Show("โปรดยกเลิกการรวมบิลก่อนทำการย้ายโต๊ะ!!!" & vbCrLf & "เนื่องจากคุณเลือกโต๊ะที่จ่ายเงินและขอรวมบิลเป็นโต๊ะเดียวกัน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.clear_sparate_table()
                        Exit Sub
                    Else
                        Dim s As Object = "update ordtrans set ordbillto = '" & SqlText(Temp_name_f) & "',ordbillto_lotid = " & Temp_lot & " where ordstat not in ('จ่าย','ยกเลิก') and ordbillto  = '" & SqlText(Temp_name_source_f) & "' and ordbillto_lotid = " & Temp_lot_source & " "
                        If ObjAcc.ExecNonquery(s) Then
                            Dim s1_3 As Object = "update billctrl set biltblnm = '" & SqlText(Temp_name_f) & "', billtbllot = " & Temp_lot & " where bilstatus not in ('จ่าย','ยกเลิก') and biltblnm  = '" & SqlText(Temp_name_source_f) & "' and billtbllot = " & Temp_lot_source & " "
                            If ObjAcc.ExecNonquery(s1_3) Then
                                Cursor = Cursors.WaitCursor
                                Me.flag_move_table = ""
                                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(Temp_name_source_f) & "'  and Lotnum = " & Temp_lot_source & " and Lot_status = 'A'")
                                checkcustnum(Temp_name_source_f, Temp_lot_source, Temp_name_f, Temp_lot)
                                Dim s_tran As String = "insert into Tran_movetable(from_table,from_lot,to_table,to_lot,move_date,UserCreate) values('" & SqlText(Temp_name_source_f) & "' ," & Temp_lot_source & ",'" & SqlText(Temp_name_f) & "'," & Temp_lot & " ,getdate(),'" & SqlText(CStr(UserDetail.Item(2))) & "')"
                                ObjAcc.ExecNonquery(s_tran)
                                Me.RefreshForm()
                                GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                                GroupBox1.ForeColor = Color.Black
                                Cursor = Cursors.Default
                                Button4.Enabled = True
                            End If
                        End If
                    End If

                Else
                    ' Refused or cancelled approval clears the destination, so step 2 waits for
                    ' another pick with the source still selected.
                    destination_table = ""
                End If
            Else
                destination_table = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the source's largest Open numberofcust to the destination's Open row, then deletes the
    ''' source's Open rows. A source of 3 and a destination of 2 leave the destination at 5.
    ''' </summary>
    Private Sub checkcustnum(ByVal Temp_name_source As String, ByVal Temp_lot_source As Integer, ByVal Temp_name As String, ByVal Temp_lot As Integer)
        Dim s, s1, s2 As String
        Dim custnum_int As Integer
        s = "select max(numberofcust) from tbCustNum where tablelot = " & Temp_lot_source & " and tablename   = '" & SqlText(Temp_name_source) & "' and Status =  'Open' "
        custnum_int = ObjAcc.ExecScalar(s)
        s1 = "Update tbCustNum set  numberofcust = numberofcust+ " & custnum_int & " where tablelot = " & Temp_lot & " and tablename   = '" & SqlText(Temp_name) & "' and Status =  'Open' "
        ObjAcc.ExecNonquery(s1)
        s2 = "Delete from tbCustNum where tablelot = " & Temp_lot_source & " and tablename   = '" & SqlText(Temp_name_source) & "' and Status =  'Open' "
        ObjAcc.ExecNonquery(s2)
    End Sub
    ''' <summary>
    ''' Doubles single quotes for SQL string literals, so A'1 becomes A''1. Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Report_frm.Show()
    End Sub

    ''' <summary>
    ''' Starts the move sequence: resets source, destination and step to 1, disables Button4 and
    ''' grays GroupBox1 until save_new_table succeeds or clear_sparate_table cancels.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Button4.Enabled = False
        flag_move_table = "Y"
        count_table_select = 1
        source_table = ""
        destination_table = ""
        GroupBox1.BackColor = Color.Gray
        GroupBox1.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Cancels split mode without changing any table.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        Me.flag_spilt_table = ""
        GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        GroupBox1.ForeColor = Color.Black
        Button5.Enabled = True
    End Sub

    ''' <summary>
    ''' Cancels the move sequence from its button.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click

        clear_sparate_table()
    End Sub
    ''' <summary>
    ''' Leaves move mode and restores the colors of GroupBox1 and Table_split_frm.Panel2. A redraw
    ''' runs only when a source or destination was chosen, since only then has a button's color
    ''' changed. source_table, destination_table and count_table_select are left as they are;
    ''' Button4_Click resets them at the next start.
    ''' </summary>
    Private Sub clear_sparate_table()
        flag_move_table = ""
        GroupBox1.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Table_split_frm.Panel2.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        GroupBox1.ForeColor = Color.Black
        Table_split_frm.Panel2.ForeColor = Color.Black
        If destination_table <> "" Or source_table <> "" Then
            If source_table <> "" And destination_table = "" Then
                ' Puts the source button's real color back before the redraw. RefreshForm then
                ' rebuilds every button from the database.
                curr_button.BackColor = real_color
                Cursor = Cursors.WaitCursor
                RefreshForm()
                Cursor = Cursors.Default
            Else
                Cursor = Cursors.WaitCursor
                RefreshForm()
                Cursor = Cursors.Default
            End If
        End If
        Button4.Enabled = True
    End Sub
End Class
