' Draws the restaurant floor plan as one page of table buttons read from tblmast, each coloured by
' its open orders and today's reservations, and sends a click on a table to the order search
' screen or the split-lot picker. Load and RefreshForm fill tbOrd from the orders query, tbOrd_rev
' from the reservation query and tb from the table page, then call CreateTable, which rebuilds the
' buttons in GroupBox1 and colours each one through CheckStatus. Because of this, both status
' tables must be loaded before CreateTable runs. Paging keeps the shared Min_id and Max_id as the
' tblid bounds of the visible page, and the Previous and Next buttons move that window by MaxTable
' rows. CheckStatus also moves reservations forward in tbl_reserv while it colours the buttons.
Imports System.Data.SqlClient
Public Class Table_frm2
    ''' <summary>
    ''' Holds the last table button clicked, so ButtonClick can pass its name and colour on and
    ''' Button8_Click can release its image.
    ''' </summary>
    Dim curr_button As New Button  ' reference of current button selected  [UI]
    Dim tb As DataTable   ' use calc page 

    Dim min As String = ""
    Dim max As String = ""

    ''' <summary>
    ''' Page number shown in Label1. Load sets it to 1 and Button1_Click and Button2_Click change it
    ''' by one; RefreshForm keeps it, because it redraws the same tblid window.
    ''' </summary>
    Dim page As Integer

    ''' <summary>
    ''' Row count of tblmast from Load, used only to work out how many pages there are.
    ''' </summary>
    Dim total As Integer

    Dim count1, count2 As Integer   ' use calc page 

    Dim ObjAcc As New Manage.ManageCon
    Dim ObjGen As New General
    Dim ArrTbl As New ArrayList
    Public flag_spilt_table As String = ""
    Public flag_move_table As String = ""
    ''' <summary>
    ''' Set by ButtonClick to "Y" when the clicked table is free (WhiteSmoke) but has active split
    ''' lots, and cleared otherwise, before the split dialog opens.
    ''' </summary>
    Public flag_checkf As String = ""
    Dim count_table_select As Integer
    Dim source_table As String = ""
    Dim destination_table As String = ""
    Dim real_color As Color
    Dim EngClass As New EngClass

    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Table_frm2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Table_frm2()
        End If
        MyBase.WindowState = FormWindowState.Maximized
        Dim oFadeIn As POS_Restaurant.FormFader

        oFadeIn = New POS_Restaurant.FormFader

        ' When Logoff is not "Y", Button8 exits the program, so its caption is blanked. Otherwise
        ' a Level 1 employee gets the log-off image on that button.
        If Logoff <> "Y" Then
            Me.Button8.Text = "    "
        Else
            'check level user เผื่อเป็น level 1 ให้ดูได้อย่างเดียว
            If UserDetail(1) = "Level 1 - Employee" Then
                Me.Button8.Image = My.Resources.Log_Off
                Me.Button8.Text = "    "
            End If
        End If

        ' Runs only on screens up to 1280 wide and under 900 high.
        If screenWidth <= 1280 And screenHeight < 900 Then
            ObjAcc.check_environment_table_frm2()
        End If

        ' Clearing the shared window bounds makes a later RefreshForm load the first page until
        ' paging or the code below sets them again.
        POS_Restaurant.ShareValue.Min_id = ""
        POS_Restaurant.ShareValue.Max_id = ""

        Cursor = Cursors.WaitCursor

        ' A background path that is stored but whose file is missing leaves the plan without a
        ' picture instead of failing in Image.FromFile.
        If POS_Restaurant.ShareValue.bg_display_table <> "" Then
            Dim p As New System.IO.FileInfo(POS_Restaurant.ShareValue.bg_display_table)

            If p.Exists = False Then
                GroupBox1.BackgroundImage = Nothing
            Else
                GroupBox1.BackgroundImage = Image.FromFile(POS_Restaurant.ShareValue.bg_display_table)
                GroupBox1.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            GroupBox1.BackgroundImage = Nothing
        End If

        flag_spilt_table = ""

        t_job.Text = ShareValue.MaxTable
        t_y.Text = ObjAcc.GetTotalY("")
        t_r.Text = ObjAcc.GetTotalR("")

        ' Takes the first MaxTable tables and left-joins them to open orders. The second half of
        ' the union reports orders of child tables held in active IncludeBill records (status A or
        ' H) under the parent table name, so a parent table is coloured by its children's orders.
        ' A table can give several rows, one per lot and status, and the UNION drops exact
        ' duplicates.
        Dim sql As String
        sql = "select * from " _
                & " (select top " & ShareValue.MaxTable & " * from tblmast order by tblid)  " _
                & " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " _
                & " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " _
                & " and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
                & " union " _
                & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " _
                & " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " _
                & " AND (IncludeBill.ID = ordtrans.packbill_id)" _
                & " AND (IncludeBill.tableno_child = ordtrans.ordbillto) " _
                & " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" _
                & " on A.tblname = B.ordbillto"

        tbOrd = ObjAcc.GetDataTable(sql, "ordtrans")

        ' Loads today's reservations (style 112 compares only the yyyymmdd date) that are either
        ' status A past their block time or already status B. CheckStatus uses them to colour
        ' tables orange and to move their status on.
        tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")

        sel = "select top " & ShareValue.MaxTable & " * from tblmast order by tblid"

        tb = ObjAcc.GetDataTable(sel, "tblmast")
        ' Example: 45 tables with MaxTable 20 gives the label "1/3" in CreateTable.
        total = ObjAcc.ExecScalar("select count(*) from tblmast")

        ' Min_id and Max_id take the first and last tblid of the page, because the rows come
        ' sorted by tblid ascending.
        If tb.Rows.Count > 0 Then
            page = 1
            ShareValue.Min_id = tb.Rows(0)("tblid")
            ShareValue.Max_id = tb.Rows(tb.Rows.Count - 1)("tblid")

            CreateTable()
        End If

        Cursor = Cursors.Default

        ' Refresh_tableplan_time is in seconds; a value of 30 gives an Interval of 30000 ms.
        If Refresh_Tableplan = "Y" Then
            Me.Label5.Visible = True
            Me.Timer1.Interval = Refresh_tableplan_time * 1000
            Me.Label5.Text = "ข้อมูลล่าสุด ณ เวลา " & Now & "(Refresh ทุก " & (Timer1.Interval / 1000) & " วินาที)"
            Me.Timer1.Start()
        Else
            Me.Label5.Visible = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Refresh_Tableplan = "Y" Then
            ' The timer is stopped while the reload runs and started again afterwards, so the next
            ' interval is counted from the end of the refresh.
            Timer1.Stop()
            RefreshForm()

            Me.Label5.Text = "ข้อมูลล่าสุด ณ เวลา " & Now & "(Refresh ทุก " & (Timer1.Interval / 1000) & " วินาที)"
            Me.Timer1.Start()
        End If

    End Sub

    ''' <summary>
    ''' Reloads the orders, reservations and tables for the page now shown, redraws it, and updates
    ''' the t_y and t_r totals. The page counter is left unchanged.
    ''' </summary>
    Public Sub RefreshForm()
        Dim sql As String

        ' An empty Max_id means no window has been set yet, so the first MaxTable tables are used,
        ' as in Load.
        If Max_id = "" Then
            sql = "select * from " _
                & " (select TOP " & ShareValue.MaxTable & " * from tblmast order by tblid) " _
                & " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " _
                & " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " _
                & " and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
                & " union " _
                & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " _
                & " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " _
                & " AND (IncludeBill.ID = ordtrans.packbill_id)" _
                & " AND (IncludeBill.tableno_child = ordtrans.ordbillto) " _
                & " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" _
                & " on A.tblname = B.ordbillto"

            tbOrd = ObjAcc.GetDataTable(sql, "ordtrans")

            tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")
            sel = "select top " & ShareValue.MaxTable & " * from tblmast order by tblid"
        Else

            ' Limits both the joined query and tb to the current tblid range, so the same tables
            ' are redrawn with fresh status. With Min_id 21 and Max_id 40, only tblid values from
            ' 21 to 40 come back.
            sql = "select * from " _
                & " (select top " & ShareValue.MaxTable & " * from tblmast where (tblid >= " & Min_id & " and tblid <= " & Max_id & ")order by tblid) " _
                & " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " _
                & " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " _
                & " and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
                & " union " _
                & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " _
                & " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " _
                & " AND (IncludeBill.ID = ordtrans.packbill_id)" _
                & " AND (IncludeBill.tableno_child = ordtrans.ordbillto) " _
                & " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" _
                & " on A.tblname = B.ordbillto"

            tbOrd = ObjAcc.GetDataTable(sql, "ordtrans")

            tbOrd_rev = ObjAcc.GetDataTable("select * FROM tbl_reserv where ((ResStatus = 'A' and getdate() >= Res_Blockdate) or ResStatus = 'B') and convert(varchar(8),Resdate,112) = convert(varchar(8),getdate(),112) ", "ResStatus")

            sel = "select top " & ShareValue.MaxTable & " * from tblmast where  (tblid >= " & Min_id & " and tblid <= " & Max_id & ") order by tblid"
        End If

        tb = ObjAcc.GetDataTable(sel, "tblmast")

        ' CreateTable uses the tbOrd and tbOrd_rev just loaded, so it has to run after both
        ' queries.
        CreateTable()

        t_y.Text = ObjAcc.GetTotalY("")
        t_r.Text = ObjAcc.GetTotalR("")

    End Sub

    Public Sub ClearTable()
        General.ClearControls(Me.Controls.Item("GroupBox1"))

    End Sub

    ''' <summary>
    ''' Removes the old buttons, then adds one button per tb row that is not hidden. Each button is
    ''' placed at the row's POS_X and POS_Y with the shared size W by H, so the order of rows does
    ''' not affect the layout.
    ''' </summary>
    Public Sub CreateTable()

        ClearTable()   ' ลบ ปุ่มที่สร้าง ก่อนหน้าทั้งหมด 

        ' The "/" operator divides as a floating-point number before Ceiling rounds up. For
        ' example, 45 tables with 20 per page gives 2.25, shown as 3.
        Label1.Text = page & "/" & CInt(Math.Ceiling(total / ShareValue.MaxTable))

        Dim i As Integer = 0

        Dim n As Integer = 0

        For n = 0 To tb.Rows.Count - 1

            Dim bt As New Button

            bt.Name = ObjGen.CheckNull(tb.Rows(n)("tblname"), "")


            ' Packs the table as "tblid;tblseat;empid;tblname", with a null field written as an
            ' empty string.
            bt.Tag = ObjGen.CheckNull(tb.Rows(n)("tblid"), "") & ";" & ObjGen.CheckNull(tb.Rows(n)("tblseat"), "") & ";" & ObjGen.CheckNull(tb.Rows(n)("empid"), "") & ";" & ObjGen.CheckNull(tb.Rows(n)("tblname"), "")

            Dim fontHeight1 As Int32 = ShareValue.fontHeight_table
            Dim fontHeight2 As Int32 = 13


            bt.Text = ObjGen.CheckNull(tb.Rows(n)("tblname"), "")
            ' A table with a background picture gets bold Tahoma 13 text at the top, leaving room
            ' for the picture. One without a background gets centred Angsana New text at the
            ' configured font height. In both cases the seat image is used only if its file exists
            ' under SavePath.
            If ObjGen.CheckNull(tb.Rows(n)("tbl_background"), "") <> "" Then
                If ObjGen.CheckNull(tb.Rows(n)("tbl_seat_image"), "") <> "" Then
                    Dim ptr As New System.IO.FileInfo(ShareValue.SavePath & tb.Rows(n)("tbl_seat_image"))
                    If ptr.Exists = True Then
                        bt.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb.Rows(n)("tbl_seat_image")))
                    End If
                End If
                Dim ptr2 As New System.IO.FileInfo(ShareValue.SavePath & tb.Rows(n)("tbl_background"))
                If ptr2.Exists = True Then
                    bt.BackgroundImage = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb.Rows(n)("tbl_background")))
                End If
                bt.TextAlign = ContentAlignment.TopCenter
                bt.Font = New Font("Tahoma", fontHeight2, FontStyle.Bold)
            Else
                If ObjGen.CheckNull(tb.Rows(n)("tbl_seat_image"), "") <> "" Then
                    Dim ptr As New System.IO.FileInfo(ShareValue.SavePath & tb.Rows(n)("tbl_seat_image"))
                    If ptr.Exists = True Then
                        bt.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb.Rows(n)("tbl_seat_image")))
                    End If
                End If
                bt.TextAlign = ContentAlignment.MiddleCenter
                bt.Font = New Font("Angsana New", fontHeight1, FontStyle.Bold)
            End If

            ' A null tblname is passed as an empty string, so the status lookup never receives
            ' DBNull.
            CheckStatus(bt, IIf(IsDBNull(tb.Rows(n)("tblname")), "", tb.Rows(n)("tblname")))

            bt.SetBounds(CInt(tb.Rows(n)("POS_X")), CInt(tb.Rows(n)("POS_Y")), ShareValue.W, ShareValue.H)

            SetProperties(bt)

            ' Tables flagged "Y" in flag_hide are built but disposed instead of being shown, and
            ' get no click handler.
            If ObjGen.CheckNull(tb.Rows(n)("flag_hide"), "") <> "Y" Then
                GroupBox1.Controls.Add(bt)
                AddHandler bt.Click, AddressOf ButtonClick
            Else
                General.DisposeControl(bt)
            End If
        Next

    End Sub

    Public Sub SetProperties(ByVal b As Button)
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
    End Sub

    Dim tbOrd As New DataTable
    Dim tbOrd_rev As New DataTable

    ''' <summary>
    ''' Colours a table button: WhiteSmoke when free, Yellow when it has an open order, Red when an
    ''' order has status "บิล", and Orange when it has a reservation and no order. While doing this
    ''' it also writes the next reservation status back to tbl_reserv.
    ''' </summary>
    Public Sub CheckStatus(ByRef bt As Button, ByVal tName As String)

        Dim i As Integer
        Dim res As String = ""

        bt.BackColor = Color.WhiteSmoke

        bt.FlatAppearance.BorderColor = Color.WhiteSmoke

        ' Goes through every order row for the table. A "บิล" row sets Red and stops the loop.
        ' Other rows set Yellow and the loop goes on, so a later "บิล" row still turns the button
        ' Red.
        If tbOrd.Rows.Count > 0 Then
            For i = 0 To tbOrd.Rows.Count - 1
                res = ObjGen.CheckNull(tbOrd.Rows(i)("ordstat"), "")
                If ObjGen.CheckNull(tbOrd.Rows(i)("ordbillto"), "") = tName Then
                    If res = "บิล" Then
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

        ' A reservation only colours a table that is still free or already Orange. A table that
        ' has orders instead has its reservations closed as status C.
        If tbOrd_rev.Rows.Count > 0 Then
            For i = 0 To tbOrd_rev.Rows.Count - 1
                '-------------- เช็คว่ามีการจองหรือไม่ --------------------- 
                If ObjGen.CheckNull(tbOrd_rev.Rows(i)("ResTableno"), "") = tName Then
                    If bt.BackColor = Color.WhiteSmoke OrElse bt.BackColor = Color.Orange Then ' ว่างหรือจอง
                        bt.BackColor = Color.Orange
                        bt.FlatAppearance.BorderColor = Color.Orange
                        ' A status A reservation on a free table is moved to B, which blocks the
                        ' table. For a B reservation with a release date, the block moves to C
                        ' once the current time reaches that date. After the first matching
                        ' reservation the method returns, so later reservations for the table are
                        ' left for the next refresh.
                        If ObjGen.CheckNull(tbOrd_rev.Rows(i)("ResStatus"), "") = "A" Then  ' สถานะการจองยังเป็น A
                            Dim sql As String = "update tbl_reserv set ResStatus = 'B' ,Remark = 'กันโต๊ะจองเรียบร้อยแล้ว' where ResTableno = '" & Replace(tName, "'", "''") & "' and ResStatus = 'A' and ResID = " & tbOrd_rev.Rows(i)("ResID") & " "
                            ObjAcc.ExecNonquery(sql)
                        ElseIf ObjGen.ChgDate(tbOrd_rev.Rows(i)("Res_ReleaseDate").ToString, 1) <> "" Then ' มีแล้วแต่ยังไม่ order
                            'ถ้าเวลาปัจจุบัน >= release date ----> เปลี่ยนสถานะจาก B เป็น C
                            If CDate(ObjGen.ChgDate(Now, 1)) >= CDate(ObjGen.ChgDate(tbOrd_rev.Rows(i)("Res_ReleaseDate").ToString, 1)) Then
                                Dim sql As String = "update tbl_reserv set ResStatus = 'C' ,Remark = 'การจองล้มเหลว!!ลูกค้าไม่มา ปล่อยโต๊ะจอง' where ResTableno = '" & Replace(tName, "'", "''") & "' and ResStatus = 'B' and ResID = " & tbOrd_rev.Rows(i)("ResID") & " "
                                ObjAcc.ExecNonquery(sql)
                            End If
                        End If
                        Exit Sub
                    Else
                        ' For an occupied table, a status A reservation fails (C) once the current
                        ' time reaches ResDate minus before_reserve_Time minutes. For example, a
                        ' reservation at 18:00 with 30 minutes fails from 17:30. A status B
                        ' reservation on a table that has an order is completed (C).
                        If ObjGen.CheckNull(tbOrd_rev.Rows(i)("ResStatus"), "") = "A" Then  ' สถานะการจองยังเป็น A
                            If CDate(ObjGen.ChgDate(Now, 1)) >= CDate(ObjGen.ChgDate(tbOrd_rev.Rows(i)("ResDate").ToString, 1)).AddMinutes(CInt(ShareValue.before_reserve_Time) * -1) Then ' สถานะเป็น A ยังไม่ได้ถูกกัน โต๊ะ เปลี่ยนสถานะเป็น C
                                Dim sql As String = "update tbl_reserv set ResStatus = 'C' ,Remark = 'การจองล้มเหลว!! ไม่สามารถกันโต๊ะจองได้ เนื่องจากโต๊ะถูกเปิดใช้งาน ณ เวลากันโต๊ะจอง โปรดสำรองโต๊ะจองใหม่' where ResTableno = '" & Replace(tName, "'", "''") & "' and ResStatus = 'A' and ResID = " & tbOrd_rev.Rows(i)("ResID") & " "
                                ObjAcc.ExecNonquery(sql)
                            End If
                        Else 'ถ้าเป็นสถานะ B มี order การจองสมบูณ์เปลี่ยนสถานะเป็น C
                            Dim sql As String = "update tbl_reserv set ResStatus = 'C' ,Remark = 'การจองสมบูรณ์!!  รับ order เรียบร้อยแล้ว' where ResTableno = '" & Replace(tName, "'", "''") & "' and ResStatus = 'B' and ResID = " & tbOrd_rev.Rows(i)("ResID") & " "
                            ObjAcc.ExecNonquery(sql)
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Every status colour leads on to order search. If the table has active split lots, the user
    ''' first picks a lot in Table_split_frm, and the chosen lot name is used instead of the table
    ''' name.
    ''' </summary>
    Public Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs)

        curr_button = sender   ' save form --> form search.vb ด้วย

        ' select สถานะของโต๊ะ เช็คว่าถ้าสถานะเป็น บิล ให้เข้าจาก Search.vb
        If curr_button.BackColor = Color.WhiteSmoke OrElse curr_button.BackColor = Color.Yellow OrElse curr_button.BackColor = Color.Red OrElse curr_button.BackColor = Color.Orange Then

            Dim tb_split As DataTable
            Dim page_order As Integer
            Dim sqlsplit As String

            ' Lists the table's active lots, named as table name, underscore, lot number. The
            ' apostrophes in the name are doubled so the text literal holds.
            sqlsplit = "SELECT ID,Lot_tblname + '_' +  cast(Lotnum as varchar) as Lot_tblname FROM tblsplit where Lot_status = 'A' and Lot_tblname = '" & Replace(curr_button.Name, "'", "''") & "'"
            tb_split = ObjAcc.GetDataTable(sqlsplit, "")
            page_order = 0

            If tb_split.Rows.Count > 0 Then
                If curr_button.BackColor = Color.WhiteSmoke Then
                    flag_checkf = "Y"
                Else
                    flag_checkf = ""
                End If

                ' เรียก handing บิล
                Table_split_frm.tb_split_name = curr_button.Name
                Table_split_frm.Panel2.BackColor = Color.FromArgb(64, 64, 64)
                ' Closing the split dialog without a choice leaves sname empty, and this form then
                ' stays open.
                Table_split_frm.ShowDialog()
                If Table_split_frm.sname <> "" Then
                    search_order.search_tb_name = Table_split_frm.sname
                    search_order.Show()
                    Me.Close()
                End If
            Else
                search_order.search_tb_name = curr_button.Name
                search_order.Show()
                Me.Close()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Last query used for the tblmast page. Button1_Click and Button2_Click put the previous query
    ''' back when a move finds no rows.
    ''' </summary>
    Dim sel As String
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        Dim old As String = sel
        Dim sql As String

        ' Moves to the previous page. The query takes the MaxTable tables just below Min_id,
        ' sorted by tblid descending, so the first row has the highest id.
        If Min_id <> "" Then
            sql = "select * from " _
                & " (select TOP " & ShareValue.MaxTable & " * from tblmast where tblid < " & Min_id & " order by tblid desc) " _
                & " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " _
                & " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " _
                & " and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
                & " union " _
                & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " _
                & " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " _
                & " AND (IncludeBill.ID = ordtrans.packbill_id)" _
                & " AND (IncludeBill.tableno_child = ordtrans.ordbillto) " _
                & " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" _
                & " on A.tblname = B.ordbillto"

            tbOrd = ObjAcc.GetDataTable(sql, "")

            ' Example: with MaxTable 20 and Min_id 21, this returns tblid 20 down to 1. Max_id
            ' then becomes 20 and Min_id becomes 1.
            sel = "select top " & ShareValue.MaxTable & " * from tblmast where tblid < " & ShareValue.Min_id & "  order by tblid desc"



            tb = ObjAcc.GetDataTable(sel, "tblmast")

            If tb.Rows.Count > 0 Then

                page -= 1

                ' backup max_id
                Max_id = tb.Rows(0)("tblid")
                Min_id = tb.Rows(tb.Rows.Count - 1)("tblid")

                CreateTable()

            Else

                ' On the first page nothing lower exists, so the window, the page counter and the
                ' buttons stay as they are.
                sel = old

            End If
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        Dim old As String = sel
        Dim sql As String
        ' The page size is read again from t_job, so an edited value changes how many tables each
        ' later page loads. The text must convert to an integer.
        ShareValue.MaxTable = CInt(t_job.Text)

        ' Moves to the next page using the MaxTable tables just above Max_id, sorted ascending, so
        ' the first and last rows give the new Min_id and Max_id.
        If Max_id <> "" Then

            sql = "select * from " _
                & " (select top " & ShareValue.MaxTable & " * from tblmast where tblid > " & Max_id & " order by tblid ) " _
                & " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " _
                & " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " _
                & " and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
                & " union " _
                & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " _
                & " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " _
                & " AND (IncludeBill.ID = ordtrans.packbill_id)" _
                & " AND (IncludeBill.tableno_child = ordtrans.ordbillto) " _
                & " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" _
                & " on A.tblname = B.ordbillto"

            tbOrd = ObjAcc.GetDataTable(sql, "")

            sel = "select top " & ShareValue.MaxTable & " * from tblmast where  tblid > " & ShareValue.Max_id & " order by tblid"


            tb = ObjAcc.GetDataTable(sel, "tblmast")

            If tb.Rows.Count > 0 Then

                page += 1

                ' backup max_id
                Min_id = tb.Rows(0)("tblid")
                Max_id = tb.Rows(tb.Rows.Count - 1)("tblid")


                CreateTable()

            Else

                sel = old

            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Releases the last clicked button's image before the screen is left.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        While Not curr_button.Image Is Nothing
            curr_button.Image.Dispose()
            curr_button.Image = Nothing
        End While

        ' With Strict_login on, the user row is marked status 'D' before the screen is left.
        If Loginpass = True Then
            Dim sql As String
            Dim pQ As String
            If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                sql = " update tbUser Set status = 'D' where Emp_ID = " & UserDetail(0)
                ObjAcc.ExecNonquery(sql)
            End If
            ' When Logoff is not "Y" this button ends the program. It first asks the printer queue
            ' check; an empty result exits at once, and otherwise the user must confirm with OK,
            ' or the program keeps running.
            If Logoff <> "Y" Then

                Cursor = Cursors.WaitCursor
                pQ = ObjAcc.checkdoc_in_printerQ()
                Cursor = Cursors.Default

                If pQ = "" Then
                    Application.Exit()
                Else
                    If MessageBox.Show("ยังมีตั๋วรอส่งพิมพ์ครัวหรือพิมพ์บิล ที่เครื่องพิมพ์ " & pQ & ControlChars.CrLf & "หากปิดโปรแกรมข้อมูลอาจสูญหาย หากยืนยันการปิดโปรแกรมให้กด OK", "ผลการทำงาน", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        Application.Exit()
                    End If
                End If
            Else
                ' In log-off mode the password is cleared and the login screen is shown while this
                ' form is only hidden. SetVisibleCore maximizes the form again when it is shown
                ' later.
                LogIn.PasswordTextBox.Text = ""
                LogIn.Show()
                Me.Hide()

            End If
        Else
            ' Without a login session the button returns to the main menu.
            Me.Close()
            MainMenu.Show()
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a .png, .gif or .jpg file as the floor-plan background. A valid choice is
    ''' shown at once and saved both in ShareValue and in the application settings, so Load uses it
    ''' next time.
    ''' </summary>
    Private Sub เปลยนพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles เปลยนพนหลงToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()

        ' The extension check is not case sensitive, because the name is upper-cased before the
        ' search.
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then
            Dim p As New System.IO.FileInfo(OpenFileDialog1.FileName)
            If p.Exists = False AndAlso OpenFileDialog1.FileName <> "" Then
                GroupBox1.BackgroundImage = Nothing
            Else
                GroupBox1.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)
                GroupBox1.BackgroundImageLayout = ImageLayout.Stretch
                ShareValue.bg_display_table = OpenFileDialog1.FileName
                AppConfigFileSettings.UpdateAppSettings("bg_display_table", OpenFileDialog1.FileName)
            End If
        Else
            ' Cancelling the dialog leaves FileName empty and returns without a message. Any other
            ' name that failed the check gets the format warning.
            If OpenFileDialog1.FileName = "" Then
                Exit Sub
            Else
                MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clears the background both for this session and in the stored settings, so Load shows no
    ''' picture next time either.
    ''' </summary>
    Private Sub ไมใชรปพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใชรปพนหลงToolStripMenuItem.Click
        ShareValue.bg_display_table = ""
        AppConfigFileSettings.UpdateAppSettings("bg_display_table", "")
        GroupBox1.BackgroundImage = Nothing
    End Sub
End Class
