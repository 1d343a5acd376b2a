' Lays out restaurant tables as draggable buttons, one page of MaxTable tables at a time, and
' saves their positions. On load it reads every tblmast row into tb and the open orders into
' tbOrd. BindTable moves the min/max row window, GetData copies that window into tb_tmp, and
' CreateTable turns each copied row into a button that CheckStatus colours. The mouse handlers
' share curr_button, myMousedown and the grab offset to drag a button. Save writes each button's
' location back by its Tag. Button3 appends a page of hidden placeholder rows through newpage.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Bitmap
Public Class Table_Plan
    Dim EngClass As New EngClass
#Region "Viriable"
    ''' <summary>
    ''' Last button pressed, moved or released. The context-menu edit and delete handlers and
    ''' Button5 act on it; it starts as a detached button so they never see Nothing.
    ''' </summary>
    Dim curr_button As Button = New Button
    ''' <summary>
    ''' tb holds all tblmast rows ordered by tblid; tb_tmp has the same columns but only the current
    ''' page's rows; tbOrd holds open-order rows used only for colouring.
    ''' </summary>
    Dim tb, tb_tmp, tbOrd As DataTable
    ''' <summary>
    ''' Row indexes of the current page window, stored as strings and converted implicitly when
    ''' compared, added or passed to GetData's Integer parameters.
    ''' </summary>
    Dim min, max As String
    ''' <summary>
    ''' page is the 1-based page number shown in Label1; total is tb's row count, used as the
    ''' page-count denominator.
    ''' </summary>
    Dim page, total, count1, count2 As Integer

    Dim ObjAcc As New Manage.ManageCon()
    Dim ObjGen As New General
    Dim ArrTbl As New ArrayList
    ''' <summary>
    ''' Counts buttons added by NewBlankTable so each new one is offset 2 pixels further; Button3
    ''' resets it after appending a page.
    ''' </summary>
    Dim c_blank As Integer = 0
    ''' <summary>
    ''' Name of the button being dragged, or empty when none is; MouseMove only moves the button
    ''' whose name matches.
    ''' </summary>
    Dim myMousedown As String
    ''' <summary>
    ''' Offset between the cursor's screen position and the button's Location at press. Only
    ''' differences are used, so the button keeps its grip point: pressing at 500,300 on a button at
    ''' 100,50 gives 400,250, and moving to 520,310 places the button at 120,60.
    ''' </summary>
    Dim mouseX As Integer
    Dim mouseY As Integer
    ''' <summary>
    ''' Shared by load, Save, RefreshForm and Button3 so paging always follows tblid order.
    ''' </summary>
    Private sel As String = "select * from tblmast order by tblid"
#End Region
    Private Sub Table_Plan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Table_Plan()
        End If
        Dim ObjForm As New FormFader()
        If Demo = "Y" Then
            Button2.Enabled = False
            Button1.Enabled = False
        Else
            Button2.Enabled = True
            Button1.Enabled = True
        End If
        If screenWidth <= 1280 And screenHeight < 1024 Then
            ObjAcc.check_environment_table_plan()
        End If
        Me.Cursor = Cursors.WaitCursor
        ' t_job shows the page size; Button3 copies it back into MaxTable before showing a new
        ' page.
        t_job.Text = MaxTable
        ' Starts at 0 because BindTable("Load") adds 1 when it finds rows.
        page = 0
        ' Read once at load. The left join gives order rows for every table, and the union adds
        ' orders merged into a parent table so the parent table shows their status.
        Dim mySql As String = "select * from  (select * from tblmast ) " & _
                                    " A left join ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " & _
                                    " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย') " & _
                                    " and isnull(memo2,'') <> 'รวมบิลกลับก่อน' " & _
                                    "  union " & _
                                     " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " & _
                                     " FROM IncludeBill INNER JOIN ordtrans ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " & _
                                     " AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto) " & _
                                     " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto"
        ' A table can have several result rows, one per open order; CheckStatus scans them by
        ' ordbillto.
        tbOrd = ObjAcc.GetDataTable(mySql, "ordtrans")
        tb = ObjAcc.GetDataTable(sel, "") '----- table real -----       
        CreateTableTemp()
        BindTable("Load")
        Me.Cursor = Cursors.Default
    End Sub
    Function Save() As Boolean
        Me.Cursor = Cursors.WaitCursor
        For Each btn As Button In GroupBox1.Controls
            If ObjAcc.UpdatePosition(btn.Tag, btn.Location.X, btn.Location.Y) = False Then
                Me.Cursor = Cursors.Default
                MsgBox("พบข้อผิดพลาด กรุณาติดต่อ Admin")
                Return False
            End If
        Next
        tb = ObjAcc.GetDataTable(sel, "")
        Me.Cursor = Cursors.Default
        Return True
    End Function
    ''' <summary>
    ''' Copies only column names and types from tb, so GetData can fill rows by column index; does
    ''' nothing while tb is Nothing.
    ''' </summary>
    Public Sub CreateTableTemp()
        If Not tb Is Nothing Then
            tb_tmp = New DataTable

            For i As Integer = 0 To tb.Columns.Count - 1
                Dim dc As DataColumn = tb.Columns.Item(i)
                Dim dcTmp As New DataColumn()
                dcTmp.ColumnName = dc.ColumnName
                dcTmp.DataType = dc.DataType
                tb_tmp.Columns.Add(dcTmp)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Clears tb_tmp and copies rows min to max inclusive from tb. A negative min resets the window
    ''' to the first page, and max is clipped to the last row: with 25 rows and a window of 20 to
    ''' 29, rows 20 to 24 are copied. If min is past the last row, the loop does not run and tb_tmp
    ''' stays empty.
    ''' </summary>
    Sub GetData(ByVal min As Integer, ByVal max As Integer)
        tb_tmp.Rows.Clear()
        If min < 0 Then
            min = 0
            min = 0
            max = MaxTable - 1

        End If
        If max > tb.Rows.Count - 1 Then
            max = tb.Rows.Count - 1

        End If

        For j As Int32 = min To max
            Dim dr As DataRow = tb.Rows(j)
            Dim drTmp As DataRow = tb_tmp.NewRow
            For i As Int32 = 0 To tb.Columns.Count - 1
                drTmp.Item(i) = dr.Item(i)
            Next
            tb_tmp.Rows.Add(drTmp)

        Next
    End Sub
    ''' <summary>
    ''' Type is "Load", "Next" or "Back". Next runs only while the stored max is below the last row
    ''' index, and Back only while min is above 0. Any other case clears tb_tmp and skips
    ''' CreateTable, so the old buttons stay and page is unchanged. With MaxTable 10 and 25 rows,
    ''' Load shows 0-9 as page 1 and Next shows 10-19 as page 2. The next Next shows 20-24 as page
    ''' 3, and max stays 29 because GetData clips only its own copy, so a further Next is refused.
    ''' </summary>
    Public Sub BindTable(ByVal Type As String)
        Try
            If Type = "Load" Then
                min = 0
                max = MaxTable - 1
                GetData(min, max)
            ElseIf Type = "Next" And max < tb.Rows.Count - 1 Then
                min = max + 1
                max = min + MaxTable - 1
                GetData(min, max)
            ElseIf Type = "Back" And min > 0 Then
                min = min - MaxTable
                max = min + MaxTable - 1
                GetData(min, max)

            Else
                tb_tmp.Rows.Clear()
            End If


            ' Updated on every call so the label's page count follows rows added or deleted since
            ' the last read.
            total = tb.Rows.Count
            If tb_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then

                    page = page + 1
                    CreateTable()
                Else
                    page = page - 1
                    CreateTable()
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub ClearTable()
        General.ClearControls(GroupBox1)
    End Sub
    ''' <summary>
    ''' Rebuilds GroupBox1 from tb_tmp. The label shows page over the rounded-up page count, so 25
    ''' rows with MaxTable 10 on page 2 reads "2/3". Each button's Name and Text are tblname, and
    ''' its Tag is the tblid that Save writes back. Its position comes from POS_X/POS_Y and its size
    ''' from the shared W and H.
    ''' </summary>
    Public Sub CreateTable()
        ClearTable()
        Label1.Text = page & "/" & CInt(Math.Ceiling(total / MaxTable))

        Dim item_left As Integer = 0
        For i As Integer = 0 To tb_tmp.Rows.Count - 1
            Dim Btn_new As New Button

            Btn_new.ContextMenuStrip = ContextMenuStrip1

            Btn_new.Name = ObjGen.CheckNull(tb_tmp.Rows(i).Item("tblname"), "")
            Btn_new.Tag = ObjGen.CheckNull(tb_tmp.Rows(i).Item("tblid"), "")
            Btn_new.Text = ObjGen.CheckNull(tb_tmp.Rows(i).Item("tblname"), "")
            ' The seat image is loaded from SavePath plus the stored file name, only when that
            ' file exists.
            If ObjGen.CheckNull(tb_tmp.Rows(i).Item("tbl_seat_image"), "") <> "" Then
                Dim obj_fi As New System.IO.FileInfo(SavePath & tb_tmp.Rows(i).Item("tbl_seat_image"))
                If obj_fi.Exists = True Then
                    Btn_new.Image = System.Drawing.Image.FromStream(IO.File.OpenRead(SavePath & tb_tmp.Rows(i).Item("tbl_seat_image")))
                End If
            End If
            CheckStatus(Btn_new, IIf(IsDBNull(tb_tmp.Rows(i).Item("tblname")), "", tb_tmp.Rows(i).Item("tblname")))
            Btn_new.SetBounds(tb_tmp.Rows(i).Item("POS_X"), tb_tmp.Rows(i).Item("POS_Y"), W, H)
            SetProperties(Btn_new)
            ' Applied after CheckStatus and SetProperties so the gray of hidden rows, such as
            ' newpage's placeholders, overrides any status colour.
            If ObjGen.CheckNull(tb_tmp.Rows(i).Item("flag_hide"), "") = "Y" Then
                Btn_new.BackColor = Color.DimGray
                Btn_new.ForeColor = Color.White
            End If

            GroupBox1.Controls.Add(Btn_new)
            ' Every button gets the same handler set as those from NewBlankTable, so both kinds
            ' can be dragged and saved.
            AddHandler Btn_new.Click, AddressOf ButtonClick
            AddHandler Btn_new.MouseDown, AddressOf Button_MouseDown
            AddHandler Btn_new.MouseMove, AddressOf Button_MouseMove
            AddHandler Btn_new.MouseUp, AddressOf Button_MouseUp

        Next
    End Sub
    ''' <summary>
    ''' Resets to WhiteSmoke, then scans every tbOrd row whose ordbillto equals the table name. The
    ''' "บิล" status turns it red and ends the scan; any other status turns it yellow but keeps
    ''' scanning, so rows [other, บิล] give yellow then red. Because tbOrd is read only at load,
    ''' colours do not change on RefreshForm.
    ''' </summary>
    Sub CheckStatus(ByRef b As Button, ByVal tName As String)
        Dim i As Integer
        Dim status As String = ""
        b.BackColor = Color.WhiteSmoke
        b.FlatAppearance.BorderColor = Color.WhiteSmoke

        If tbOrd.Rows.Count > 0 Then
            For i = 0 To tbOrd.Rows.Count - 1
                status = ObjGen.CheckNull(tbOrd.Rows(i).Item("ordstat"), "")

                If ObjGen.CheckNull(tbOrd.Rows(i).Item("ordbillto"), "") = tName Then
                    If status = "บิล" Then
                        b.BackColor = Color.Red
                        b.FlatAppearance.BorderColor = Color.Red
                        Exit For
                    Else
                        b.BackColor = Color.Yellow
                        b.FlatAppearance.BorderColor = Color.Yellow
                    End If
                End If
            Next
        Else
            b.BackColor = Color.WhiteSmoke
            b.FlatAppearance.BorderColor = Color.WhiteSmoke

        End If

    End Sub
    ''' <summary>
    ''' Uses the shared fontHeight_table, so the text size follows that shared setting.
    ''' </summary>
    Sub SetProperties(ByVal b As Button)
        Dim myFont As New Font("Angsana New", fontHeight_table, FontStyle.Bold)
        b.Font = myFont
        b.TextAlign = ContentAlignment.MiddleCenter
        b.ImageAlign = ContentAlignment.BottomRight
    End Sub
    ''' <summary>
    ''' The local 27 shadows the shared font height, and the background is set because a new table
    ''' has no order status.
    ''' </summary>
    Sub SetProperties_new(ByVal b As Button)
        Dim fontHeight_table As Integer = 27
        Dim myFont As New Font("Angsana New", fontHeight_table, FontStyle.Bold)
        b.Font = myFont
        b.TextAlign = ContentAlignment.MiddleCenter

        b.BackColor = Color.WhiteSmoke


    End Sub
    Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Shows a table just created by the dialog without reloading tb. It is placed at 10 plus 2 per
    ''' blank button, so the first lands at 12,12 and the second at 14,14. Its Text puts the name
    ''' and seat count on separate lines.
    ''' </summary>
    Sub NewBlankTable(ByVal tb_id As Integer, ByVal tb_name As String, ByVal tb_seat As Integer)
        c_blank += 1
        Dim Btn_new As New Button
        Btn_new.ContextMenuStrip = ContextMenuStrip1
        Btn_new.Name = tb_name
        Btn_new.Text = tb_name & vbNewLine & tb_seat & vbNewLine
        Btn_new.Tag = tb_id
        Btn_new.SetBounds(10 + (c_blank * 2), 10 + (c_blank * 2), W, H)
        SetProperties_new(Btn_new)
        AddHandler Btn_new.Click, AddressOf ButtonClick
        AddHandler Btn_new.MouseDown, AddressOf Button_MouseDown
        AddHandler Btn_new.MouseMove, AddressOf Button_MouseMove
        AddHandler Btn_new.MouseUp, AddressOf Button_MouseUp
        GroupBox1.Controls.Add(Btn_new)
    End Sub
    Public Sub Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
        myMousedown = curr_button.Name
        ' Brings the button to the front so it draws over its neighbours while dragged.
        curr_button.BringToFront()
        mouseX = Cursor.Position.X - curr_button.Location.X
        mouseY = Cursor.Position.Y - curr_button.Location.Y
        curr_button.Cursor = Cursors.Hand

    End Sub
    Private last_cursor As Point
    Public Sub Button_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        curr_button = sender
        ' Acts only when the cursor has really moved since the last event, tracked in last_cursor.
        If New Point(Cursor.Position.X, Cursor.Position.Y) <> last_cursor Then
            If myMousedown = curr_button.Name Then
                curr_button.Location = New Point(Cursor.Position.X - mouseX, Cursor.Position.Y - mouseY)
            End If
            last_cursor = Cursor.Position
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' Sets the final location from the same offset, then clears myMousedown so passing over the
    ''' button later does not drag it.
    ''' </summary>
    Public Sub Button_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
        curr_button.Location = New Point(Cursor.Position.X - mouseX, Cursor.Position.Y - mouseY)
        myMousedown = ""
        curr_button.Cursor = Cursors.Default

    End Sub
    Public Function NewTable() As Boolean
        Dim dlg As New NewTable
        dlg.StartPosition = FormStartPosition.CenterParent
        dlg.ShowDialog()
        ' A nonzero tblid from the dialog means a table was created, so a button is added for it.
        If dlg.tblid <> 0 Then
            NewBlankTable(dlg.tblid, dlg.t_name.Text, Convert.ToInt32(dlg.t_seat.Value))
            dlg.Dispose()
            Return True
        Else
            dlg.Dispose()
            Return False
        End If


    End Function
    ''' <summary>
    ''' Re-reads tb and redraws the same min..max window without changing page; tbOrd is not
    ''' re-read.
    ''' </summary>
    Public Sub RefreshForm()
        tb = ObjAcc.GetDataTable(sel, "") '----- table real -----
        GetData(min, max)
        total = tb.Rows.Count
        CreateTable()
    End Sub
    Public Function DelTable() As Boolean
        If MsgBox("ยืนยันการลบโต๊ะ " & curr_button.Name, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Deletes by tblname taken from curr_button, with single quotes doubled; callers
            ' redraw only on True.
            If ObjAcc.ExecNonquery("delete from tblmast where tblname  = '" & Replace(curr_button.Name, "'", "''") & "'") = True Then
                Return True
            Else
                Return False
            End If
        Else
            Return False

        End If
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        BindTable("Back")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        BindTable("Next")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Counts the buttons now shown; a full page on the last page offers to append a new page
        ' of placeholders, while a full earlier page only points the user onward.
        If GroupBox1.Controls.Count = MaxTable Then
            If page = CInt(Math.Ceiling(total / MaxTable)) Then
                If Demo = "Y" Then
                    MsgBox("เวอร์ชั่นทดลองไม่สามารถสร้างโต๊ะเพิ่มได้อีก อนุญาตให้สร้างโต๊ะเพื่อทดลองใช้ได้เพียง 3 โต๊ะเท่านั้น!!!")
                    Exit Sub
                End If

                If MsgBox("จำนวนโต๊ะในหน้านี้เต็มแล้วคุณจะให้ขึ้นหน้าใหม่เพื่อสร้างโต๊ะหรือไม่ ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' After the insert, total is recounted, MaxTable is taken from t_job and tb is
                    ' reloaded before moving to the new page with Next.
                    If newpage() = True Then
                        c_blank = 0
                        total = ObjAcc.ExecScalar("select count(*) from tblmast")
                        MaxTable = Me.t_job.Text
                        tb = ObjAcc.GetDataTable(sel, "") '----- table real -----                    
                        BindTable("Next")
                    End If
                End If
            Else
                If Demo = "Y" Then
                    MsgBox("เวอร์ชั่นทดลองไม่สามารถสร้างโต๊ะเพิ่มได้อีก อนุญาตให้สร้างโต๊ะเพื่อทดลองใช้ได้เพียง 3 โต๊ะเท่านั้น!!!")
                    Exit Sub
                End If

                MsgBox("จำนวนโต๊ะในหน้านี้เต็มแล้วกรุณาไปยังหน้าถัดไป")

            End If
        Else ' เปิดหน้าใหม่
            ' Page is recomputed from the window start, so min 20 with MaxTable 10 gives page 3,
            ' before placeholders are added and the same window is redrawn.
            page = CInt(min) \ MaxTable + 1
            newpage()

            RefreshForm()
        End If

    End Sub
    ''' <summary>
    ''' Inserts MaxTable hidden placeholder rows named '|' plus a number that counts up from
    ''' max(tblid)+1. The local W and H shadow the shared sizes and hold each row's X and Y.
    ''' </summary>
    Public Function newpage() As Boolean


        Dim W As Integer = 35
        Dim H As Integer = 0

        Dim count As Integer = 0



        Dim max_num_new As String
        max_num_new = "select isnull(max(tblid),0) from tblmast"


        Dim new_num As Integer = 0
        Dim i_start As Integer = 0


        new_num = ObjAcc.ExecScalar(max_num_new) + 1


        '========================================================================================================	
        'loop insert row table minin x
        '=========================================================================================================	

        If screenWidth >= 1280 AndAlso screenHeight >= 800 Then
            i_start = 10
        Else
            i_start = 8
        End If
        ' Lays rows out ten per line. Each multiple of 10 starts a line at X 35, with Y either the
        ' first offset or advanced by ShareValue.H plus a gap; other rows advance X by
        ' ShareValue.W plus a gap. On a large screen with ShareValue.W 100, X runs 35, 150, 265.
        For count = 0 To MaxTable - 1

            If count Mod 10 = 0 Then
                If count = 0 Then


                    If screenWidth >= 1280 AndAlso screenHeight >= 900 Then
                        H = 45
                    ElseIf screenWidth = 1280 AndAlso screenHeight = 800 Then
                        H = 25
                    Else
                        H = 20
                    End If
                    W = 35

                Else
                    If screenWidth >= 1280 AndAlso screenHeight >= 900 Then
                        H = H + ShareValue.H + 25
                    ElseIf screenWidth = 1280 AndAlso screenHeight = 800 Then
                        H = H + ShareValue.H + 15
                    Else
                        H = H + ShareValue.H + 10
                    End If
                    W = 35
                End If
            Else
                If screenWidth >= 1280 AndAlso screenHeight >= 900 Then
                    W = W + ShareValue.W + 15
                ElseIf screenWidth = 1280 AndAlso screenHeight = 800 Then
                    W = W + ShareValue.W + 15
                Else
                    W = W + ShareValue.W + 5
                End If

            End If
            Dim tmp As String
            tmp = "insert into tblmast(tblname,tblseat,POS_X,POS_Y,flag_hide,tblcdate,tblcnam) " & _
                    " values ('|'+ '" & new_num & "',0," & W & _
                    "," & H & ",'Y', '" & ObjGen.ChgDate(Now, 0) & "','" & UserDetail.Item(0) & "') "


            ObjAcc.ExecNonquery(tmp)
            new_num = new_num + 1

        Next
        Return True

    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The confirmation appears only when every position was written.
        If Save() Then
            MsgBox("บันทึกตำแหน่งเรียบร้อย")
        End If
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim dlg As New NewTable
        Dim cnt As Integer
        ' Counts open orders on the selected table so the user is warned before the rename dialog.
        cnt = ObjAcc.ExecScalar("select count(*) as cnt from ordtrans where ordbillto = '" & Replace(curr_button.Name, "'", "''") & "' and ordstat not in ('ยกเลิก','จ่าย')")
        If cnt <> 0 Then
            MsgBox("โต๊ะนี้มี่การรับ Order อยู่ ไม่สามารถแก้ไขข้อมูลชื่อโต๊ะได้ จนกว่าโต๊ะจะมีสถานะว่าง")
        End If
        dlg.type = "Edit"
        dlg.t_name.Text = curr_button.Name
        dlg.ShowDialog()
        dlg.Dispose()
        RefreshForm()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Releases the selected button's image before closing and returning to MainMenu.
        While Not curr_button.Image Is Nothing
            curr_button.Image.Dispose()
            curr_button.Image = Nothing
        End While
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub DelToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New NewTable
        Dim cnt As Integer
        ' Deletion is refused while the table has any order outside the two excluded statuses.
        cnt = ObjAcc.ExecScalar("select count(*) as cnt from ordtrans where ordbillto = '" & Replace(curr_button.Name, "'", "''") & "' and ordstat not in ('ยกเลิก','จ่าย')")
        If cnt <> 0 Then
            MsgBox("โต๊ะนี้มี่การรับ Order อยู่ ไม่สามารถลบโต๊ะได้ จนกว่าโต๊ะจะมีสถานะว่าง")
            Exit Sub
        End If
        If DelTable() = True Then
            RefreshForm()
        End If
    End Sub
End Class
