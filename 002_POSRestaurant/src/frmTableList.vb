''' <summary>
''' Shows the restaurant floor plan as clickable buttons so that a reservation on frmBooking can be
''' given a table. Load reads the booking date and time from frmBooking, queries tblmast for one
''' page of up to MaxTable tables marked 'Free' or 'NFree', and CreateTable turns those rows into
''' buttons placed at their stored POS_X/POS_Y. The back-color that CheckStatus sets is the only
''' record of availability that ButtonClick later reads, so clicking a free table copies its name
''' back to frmBooking and closes the form. Button1 and Button2 page forward and back, using the
''' lowest and highest tblid of the page on screen as bounds, and the context-menu handlers choose
''' or clear a backdrop image kept in the app settings.
''' </summary>
Public Class frmTableList
    ''' <summary>
    ''' Last clicked table button. It starts as an empty Button with no image, so the dispose loop
    ''' in Button8_Click does nothing until a table has been clicked.
    ''' </summary>
    Dim curr_button As New Button
    Dim tb As DataTable
    ''' <summary>
    ''' Lowest and highest tblid of the page on screen, kept as strings and pasted unquoted into the
    ''' paging queries, so tblid must be numeric. They stay Nothing if Load finds no rows, and
    ''' Nothing compares equal to "" in VB, which turns both paging buttons into no-ops.
    ''' </summary>
    Dim min, max As String
    ''' <summary>
    ''' page is the 1-based page number shown in Label1. total is the row count of tblmast, hidden
    ''' tables included.
    ''' </summary>
    Dim page, total, count1, count2 As Integer
    Dim ObjAcc As New Manage.ManageCon()
    Dim ObjGen As New General()
    Dim ArrTbl As New ArrayList()
    Public flag_spilt_table As String = ""
    Public flag_move_table As String = ""
    Public flag_checkf As String = ""
    Dim sel As String
    Dim count_table_select As Integer
    Dim source_table As String = ""
    Dim destination_table As String = ""
    Dim real_color As System.Drawing.Color
    Dim tbOrd As New DataTable
    Dim tbOrd_rev As New DataTable
    Dim sql As String
    Dim date_res As Date
    Dim EngClass As New EngClass
    Private Sub Table_frm3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmTableList()
        End If
        ' In demo mode the next and previous buttons are disabled, so only the first page can be
        ' seen.
        If Demo = "Y" Then
            Me.Button2.Enabled = False
            Me.Button1.Enabled = False
        Else
            Me.Button2.Enabled = True
            Me.Button1.Enabled = True
        End If
        If screenWidth <= 1280 And screenHeight < 1024 Then
            ObjAcc.check_environment_table_frm2()
        End If
        Me.Cursor = Cursors.WaitCursor
        ' If the backdrop path is empty or points to a missing file, the group box gets no image,
        ' and Image.FromFile is never called on a bad path.
        If bg_display_reserve <> "" Then
            Dim file As New System.IO.FileInfo(bg_display_reserve)
            If Not file.Exists() Then
                Me.GroupBox1.BackgroundImage = Nothing
            Else
                Me.GroupBox1.BackgroundImage = Image.FromFile(bg_display_reserve)
                Me.GroupBox1.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            Me.GroupBox1.BackgroundImage = Nothing
        End If
        flag_spilt_table = ""
        t_job.Text = MaxTable
        t_y.Text = ObjAcc.GetTotalY("")
        t_r.Text = ObjAcc.GetTotalR("")

        ' Builds the moment being booked from frmBooking's date, hour, minute and Ship fields.
        ' CDate throws if the joined text is not a valid date, and the load then stops here.
        date_res = CDate(frmBooking.dtpBDate.Text & " " & frmBooking.H.Text & ":" & frmBooking.M.Text & ":00 " & frmBooking.Ship.Text)
        ' The union returns each tblmast row once. The second branch marks a table 'Free' when its
        ' name is not held by a reservation with ResStatus A or B whose window covers date_res
        ' (Res_Blockdate at or before it, ResDate plus Pretime2 minutes at or after it). The name
        ' must also not be the bill target of an ordtrans row whose ordstat and memo2 are outside
        ' the listed values. The first branch labels every other tblid 'NFree', and TOP keeps the
        ' lowest MaxTable ids. Example: Pretime2 = 30 and ResDate 18:00 block the table for any
        ' date_res up to 18:30.
        sel = "select TOP " & MaxTable & " *  from( " & _
        "SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
        " tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'NFree' as status,empid" & _
        " FROM tblmast " & _
        " where tblmast.tblid not in  (SELECT  tblmast.tblid FROM tblmast WHERE (( tblmast.tblname Not In  " & _
        " (select  ResTableno from Tbl_reserv " & _
        "WHERE (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  >=  " & _
        "'" & ObjGen.ChgDate(date_res, 0) & "'  and  Res_Blockdate <=   " & _
       "'" & ObjGen.ChgDate(date_res, 0) & "' ) )   And   " & _
       " tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join " & _
       " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน')))) UNION " & _
        " SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
        "         tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'Free',empid" & _
        "         FROM tblmast WHERE ((tblmast.tblname Not In" & _
        " (select  ResTableno from Tbl_reserv " & _
        "WHERE  (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  " & _
        ">=  '" & ObjGen.ChgDate(date_res, 0) & "'   and  Res_Blockdate <=  " & _
         "'" & ObjGen.ChgDate(date_res, 0) & "' ))  And " & _
        "tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join  " & _
        " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน'))))  AS M  order by  tblid "

        ' The same query text is rebuilt in both paging handlers with an extra tblid bound, so a
        ' change to the availability rules has to be made in all three places.
        tb = ObjAcc.GetDataTable(sel, "tblmast")
        ' Hidden rows still take a TOP slot but get no button, so the page count in Label1 counts
        ' rows, not visible buttons.
        total = CInt(ObjAcc.ExecScalar("select count(*) from tblmast"))
        ' With no rows, CreateTable is never called and min and max stay unset.
        If tb.Rows.Count > 0 Then
            page = 1
            min = tb.Rows(0)("tblid")
            max = tb.Rows(tb.Rows.Count - 1)("tblid")
            CreateTable()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Sub ClearTable()
        General.ClearControls(Me.Controls("GroupBox1"))
    End Sub
    Sub CreateTable()
        ClearTable()
        ' Example: total 45 and MaxTable 20 give 45/20 = 2.25, which rounds up to 3, so the first
        ' page reads "1/3".
        Me.Label1.Text = page & "/" & CInt(Math.Ceiling(total / MaxTable))
        Dim st, en As Integer
        st = 0
        en = 0
        For i As Integer = 0 To tb.Rows.Count - 1
            ' A hidden table gets no button.
            If ObjGen.CheckNull(tb.Rows(i)("flag_hide"), "") = "Y" Then Continue For
            Dim b As New Button
            b.Name = ObjGen.CheckNull(tb.Rows(i)("tblname"), "")
            ' The Tag packs tblid, tblseat, empid and tblname separated by semicolons, with nulls
            ' turned into empty strings by CheckNull.
            b.Tag = ObjGen.CheckNull(tb.Rows(i)("tblid"), "") & ";" & ObjGen.CheckNull(tb.Rows(i)("tblseat"), "") & ";" & _
                  ObjGen.CheckNull(tb.Rows(i)("empid"), "") & ";" & ObjGen.CheckNull(tb.Rows(i)("tblname"), "")
            Dim webh As Integer = 13
            b.Text = ObjGen.CheckNull(tb.Rows(i)("tblname"), "")
            ' A table with a background image shows its name at the top in fixed 13-point Tahoma.
            ' A table without one uses Angsana New at fontHeight_table, centred.
            If ObjGen.CheckNull(tb.Rows(i)("tbl_background"), "") <> "" Then
                If ObjGen.CheckNull(tb.Rows(i)("tbl_seat_image"), "") <> "" Then
                    ' Images are loaded only when the file exists under SavePath. A missing file
                    ' silently leaves the button without that image.
                    Dim file1 As New System.IO.FileInfo(SavePath & tb.Rows(i)("tbl_seat_image"))
                    If file1.Exists() Then
                        b.Image = Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(i)("tbl_seat_image")))
                    End If
                End If
                Dim file As New System.IO.FileInfo(SavePath & tb.Rows(i)("tbl_background"))
                If file.Exists() Then
                    b.BackgroundImage = Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(i)("tbl_background")))
                End If
                b.TextAlign = System.Drawing.ContentAlignment.TopCenter
                b.Font = New Font("Tahoma", webh, FontStyle.Bold)
            Else
                If ObjGen.CheckNull(tb.Rows(i)("tbl_seat_image"), "") <> "" Then
                    Dim file1 As New System.IO.FileInfo(SavePath & tb.Rows(i)("tbl_seat_image"))
                    If file1.Exists() Then
                        b.Image = Image.FromStream(IO.File.OpenRead(SavePath & tb.Rows(i)("tbl_seat_image")))
                    End If
                End If
                b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                b.Font = New Font("Angsana New", fontHeight_table, FontStyle.Bold)
            End If
            ' The back-color set here is what ButtonClick later reads to decide whether the table
            ' can be booked.
            CheckStatus(b, tb.Rows(i)("status"))
            ' POS_X and POS_Y are absolute positions inside GroupBox1, so the order of the rows
            ' does not affect the layout. W and H give every button the same size.
            b.SetBounds(CInt(tb.Rows(i)("POS_X")), CInt(tb.Rows(i)("POS_Y")), W, H)
            SetProperties(b)
            Me.GroupBox1.Controls.Add(b)
            AddHandler b.Click, AddressOf ButtonClick

        Next

    End Sub
    Sub SetProperties(ByVal b As Button)
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center

    End Sub
    ''' <summary>
    ''' Any status other than exactly "Free", including 'NFree', paints the button orange.
    ''' </summary>
    Sub CheckStatus(ByRef bt As Button, ByVal status As String)
        If status = "Free" Then
            bt.BackColor = Color.WhiteSmoke
        Else
            bt.BackColor = Color.Orange
        End If
    End Sub
    ''' <summary>
    ''' Availability is read back from the back-color rather than from the row data, so a change to
    ''' the colors in CheckStatus must be matched here. For a free table, the button's Name (its
    ''' tblname) goes into frmBooking.txtTbName and the form closes. A taken table only shows a
    ''' message, and the form stays open.
    ''' </summary>
    Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        curr_button = sender
        If curr_button.BackColor = Color.WhiteSmoke Then
            frmBooking.txtTbName.Text = curr_button.Name
            Me.Close()
        Else
            MessageBox.Show("โต๊ะที่คุณเลือกมีผู้อื่นจองไว้แล้ว หรือ มีการรับ order อยู่", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Previous page: fetches up to MaxTable rows whose tblid is below the current min, in
    ''' descending order, so these are the rows just before the current page.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim preSel As String = sel

        If max <> "" Then
            sel = "select TOP " & MaxTable & " *  from( " & _
          "SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
          " tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'NFree' as status,empid" & _
          " FROM tblmast " & _
          " where tblmast.tblid not in  (SELECT  tblmast.tblid FROM tblmast WHERE (( tblmast.tblname Not In  " & _
          " (select  ResTableno from Tbl_reserv " & _
          "WHERE (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  >=  " & _
          "'" & ObjGen.ChgDate(date_res, 0) & "'  and  Res_Blockdate <=   " & _
         "'" & ObjGen.ChgDate(date_res, 0) & "' ) )   And   " & _
         " tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join " & _
         " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน')))) UNION " & _
          " SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
          "         tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'Free',empid" & _
          "         FROM tblmast WHERE ((tblmast.tblname Not In" & _
          " (select  ResTableno from Tbl_reserv " & _
          "WHERE  (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  " & _
          ">=  '" & ObjGen.ChgDate(date_res, 0) & "'   and  Res_Blockdate <=  " & _
           "'" & ObjGen.ChgDate(date_res, 0) & "' ))  And " & _
          "tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join  " & _
          " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน'))))  AS M  where  tblid < " & min & "  order by  tblid desc"

            tb = ObjAcc.GetDataTable(sel, "tblmast")
            If tb.Rows.Count > 0 Then
                page = page - 1
                ' Rows come back in descending order, so row 0 holds the largest tblid and the
                ' last row the smallest. Example: with min 21 and MaxTable 20, ids 20 down to 1
                ' give max 20 and min 1. If nothing lies below min, page and the buttons stay as
                ' they are.
                max = tb.Rows(0)("tblid")
                min = tb.Rows(tb.Rows.Count - 1)("tblid")
                CreateTable()
            End If

        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Cursor = Cursors.WaitCursor
        Dim preSel As String = sel

        ' The page size is read from t_job before the query is built, so an edited value changes
        ' MaxTable, which is not a field of this form.
        MaxTable = t_job.Text

        If min <> "" Then
            ' Fetches up to MaxTable rows with tblid above the current max in ascending order, so
            ' row 0 becomes the new min and the last row the new max. Example: max 20 and MaxTable
            ' 20 load the next twenty ids above 20.
            sel = "select TOP " & MaxTable & " *  from( " & _
          "SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
          " tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'NFree' as status,empid" & _
          " FROM tblmast " & _
          " where tblmast.tblid not in  (SELECT  tblmast.tblid FROM tblmast WHERE (( tblmast.tblname Not In  " & _
          " (select  ResTableno from Tbl_reserv " & _
          "WHERE (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  >=  " & _
          "'" & ObjGen.ChgDate(date_res, 0) & "'  and  Res_Blockdate <=   " & _
         "'" & ObjGen.ChgDate(date_res, 0) & "' ) )   And   " & _
         " tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join " & _
         " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน')))) UNION " & _
          " SELECT  tblmast.tblid, tblmast.tblname, tblmast.tblseat, tblmast.POS_X, tblmast.POS_Y, " & _
          "         tblmast.flag_hide, tblmast.tbl_seat_image, tblmast.tbl_background,'Free',empid" & _
          "         FROM tblmast WHERE ((tblmast.tblname Not In" & _
          " (select  ResTableno from Tbl_reserv " & _
          "WHERE  (ResStatus  in ('A','B')  and dateadd(minute," & Pretime2 & ",ResDate)  " & _
          ">=  '" & ObjGen.ChgDate(date_res, 0) & "'   and  Res_Blockdate <=  " & _
           "'" & ObjGen.ChgDate(date_res, 0) & "' ))  And " & _
          "tblmast.tblname Not In (SELECT ordbillto  FROM  ordtrans AS A  Left Join  " & _
          " (select * from IncludeBill where status ='A') E ON (A.ordbillto = E.tableno_child) AND (A.ordbillto_lotid = E.tablelot_child)  WHERE  A.ordstat  Not In ('ยกเลิก','จ่าย') and isnull(A.memo2,'') <> 'รวมบิลกลับก่อน'))))  AS M  where   tblid > " & max & "  order by  tblid "

            tb = ObjAcc.GetDataTable(sel, "tblmast")
            ' When no tblid lies above max, the page counter and the buttons are left unchanged.
            If tb.Rows.Count > 0 Then
                page = page + 1
                min = tb.Rows(0)("tblid")
                max = tb.Rows(tb.Rows.Count - 1)("tblid")
                CreateTable()
            End If

        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Releases the image of the last clicked table button before leaving.
        While curr_button.Image IsNot Nothing
            curr_button.Image.Dispose()
            curr_button.Image = Nothing
        End While
        ' Without Loginpass the handler only closes this form. With it, the whole program exits,
        ' but only when checkdoc_in_printerQ returns an empty string; otherwise the returned text
        ' is shown in the message and the program keeps running.
        If Loginpass Then
            Dim rec As String = ObjAcc.checkdoc_in_printerQ()
            If rec = "" Then
                Me.Cursor = Cursors.WaitCursor
                Dim sqlstr As String
                ' Under strict login the current user's tbUser row is set to status 'D' before
                ' exit, using UserDetail(0) as the Emp_ID value.
                If UserDetail.Count > 0 AndAlso Strict_login = "Y" Then
                    sqlstr = " update tbUser Set status = 'D' where Emp_ID = " & UserDetail(0)
                    ObjAcc.ExecNonquery(sqlstr)
                End If

                Application.Exit()
            Else
                MessageBox.Show("ไม่สามารถปิดโปรแกรมได้ตอนนี้ เพราะตั๋วยังรอคิวในเครื่องพิมพ์ " + rec + " เพื่อรอส่งพิมพ์ครัวหรือพิมพ์บิล", "ผลการทำงาน", MessageBoxButtons.OK)
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub เปลยนพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles เปลยนพนหลงToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        ' The extension test looks for ".JPG", ".GIF" or ".PNG" anywhere in the upper-cased path,
        ' not only at its end. A cancelled dialog leaves FileName empty, which fails this test and
        ' falls into the empty branch below without a message.
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 OrElse _
        OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 OrElse _
        OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then

            Dim file As New System.IO.FileInfo(OpenFileDialog1.FileName)
            ' Only a chosen file that exists is loaded, stretched, and saved to both
            ' bg_display_reserve and the app settings, so Load shows it the next time the form
            ' opens.
            If Not file.Exists() AndAlso OpenFileDialog1.FileName <> "" Then
                Me.GroupBox1.BackgroundImage = Nothing
            Else
                Me.GroupBox1.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)
                Me.GroupBox1.BackgroundImageLayout = ImageLayout.Stretch
                bg_display_reserve = OpenFileDialog1.FileName
                AppConfigFileSettings.UpdateAppSettings("bg_display_reserve", OpenFileDialog1.FileName)
            End If
        Else
            If OpenFileDialog1.FileName = "" Then
            Else
                MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' The setting is cleared as well as the image, so Load does not restore the backdrop the next
    ''' time the form opens.
    ''' </summary>
    Private Sub ไมใชรปพนหลงToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใชรปพนหลงToolStripMenuItem.Click
        bg_display_reserve = ""
        AppConfigFileSettings.UpdateAppSettings("bg_display_reserve", "")
        Me.GroupBox1.BackgroundImage = Nothing
    End Sub
End Class
