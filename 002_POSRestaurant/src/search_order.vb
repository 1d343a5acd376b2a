' Shows the open order lines billed to one table or table lot in a maximized grid with a running
' total, and tells staff how that table takes part in a combined bill. On load the form splits
' search_tb_name into a base name and lot number and queries IncludeBill to build the title. It
' then calls bindorder to fill DataGridView1, and check_remain_transaction, which depends on that
' grid already being filled. The background image path is shared through
' ShareValue.bg_display_order and saved to app settings by the two menu handlers. The caller must
' set search_tb_name before the form loads.
Imports POS_Restaurant.Manage
Imports System.IO

Public Class search_order

    ''' <summary>
    ''' Table name set by the caller before showing the form; it may carry a "_lot" suffix.
    ''' </summary>
    Public search_tb_name As String
    Dim ObjAcc As New ManageCon
    Dim ObjGen As New General
    ''' <summary>
    ''' Lot number returned by CheckTable_Spilt; 0 means the table is not split, and every query
    ''' pairs it with t_name.
    ''' </summary>
    Dim lotid As Integer
    ''' <summary>
    ''' Base table name without the lot suffix; Load sets it, and bindorder and
    ''' check_remain_transaction read it.
    ''' </summary>
    Public t_name As String
    Dim EngClass As New EngClass
    Private Sub search_order_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_search_order()
        End If
        Me.WindowState = FormWindowState.Maximized
        Dim sql, cn_company As String
        ' The smaller-screen layout is applied when either dimension is small, e.g. a 1366 by 768
        ' screen triggers it through the height test alone.
        If ShareValue.screenWidth <= 1280 Or ShareValue.screenHeight < 900 Then
            ObjAcc.check_environment_searchorder()
        End If
        ' An empty path and a missing file both leave the form without a background, so
        ' Image.FromFile is only reached for a file that exists.
        If ShareValue.bg_display_order <> "" Then
            Dim CheckFile As System.IO.FileInfo = New System.IO.FileInfo(ShareValue.bg_display_order)
            If Not CheckFile.Exists Then
                Me.BackgroundImage = Nothing
            Else
                Me.BackgroundImage = System.Drawing.Image.FromFile(ShareValue.bg_display_order)
                Me.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            Me.BackgroundImage = Nothing
        End If
        lotid = ObjAcc.CheckTable_Spilt(search_tb_name)
        ' Example: search_tb_name "T5_2" with CheckTable_Spilt returning 2 gives t_name "T5"; with
        ' lot 0 the name is kept whole.
        t_name = IIf(lotid = 0, search_tb_name, search_tb_name.Replace("_" & lotid, ""))
        cn_company = "Order ของโต๊ะ :" & search_tb_name & "  - พนักงานรับรายการ คือ : " & ShareValue.UserDetail(2)

        ' First check whether this table is a child in an active ('A') combine; if so, the title
        ' names the parent table that takes the payment.
        Dim dtB As New DataTable, dtC As New DataTable
        sql = "select * from IncludeBill  where  tableno_child='" & t_name.Replace("'", "''") & "' and tablelot_child = " & lotid & " and status = 'A'"
        dtB = ObjAcc.GetDataTable(sql, "")
        If dtB.Rows.Count > 0 Then
            ' The parent label follows the same rule as t_name: lot 0 shows only the table number,
            ' otherwise "number_lot", e.g. "T1_3".
            Me.Text = cn_company & "  - (รวมบิล) เก็บเงินที่โต๊ะ " & IIf(dtB.Rows(0)("tablelot_parent") = 0, dtB.Rows(0)("tableno_parent"), dtB.Rows(0)("tableno_parent") & "_" & dtB.Rows(0)("tablelot_parent"))
        Else
            ' Otherwise look for other tables (status A or H) combined into this one; the row
            ' whose child is this same table and lot is excluded.
            Dim sql2 As String
            sql2 = "select * from IncludeBill  where  tableno_parent='" & t_name.Replace("'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & t_name.Replace("'", "''") & "' or tablelot_child <> " & lotid & ")"
            dtC = ObjAcc.GetDataTable(sql2, "")
            If dtC.Rows.Count > 0 Then
                Me.Text = cn_company & "  - (รวมบิล) จ่ายให้โต๊ะ "
                ' hdr_len marks where the appended child list starts, so duplicate checks look
                ' only at the names added after the header.
                Dim hdr_len As Integer = Me.Text.Length
                For i As Integer = 0 To dtC.Rows.Count - 1
                    If i = 0 Then
                        ' Wrapping both the list and the candidate in commas matches whole
                        ' entries, so "T1" is not found inside "T10". The first entry gets a space
                        ' and later ones a comma, e.g. " T2,T3_1".
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dtC.Rows(i)("tablelot_child") = 0, dtC.Rows(i)("tableno_child"), dtC.Rows(i)("tableno_child") & "_" & dtC.Rows(i)("tablelot_child")) & ",") < 0 Then
                            Me.Text &= " " & IIf(dtC.Rows(i)("tablelot_child") = 0, dtC.Rows(i)("tableno_child"), dtC.Rows(i)("tableno_child") & "_" & dtC.Rows(i)("tablelot_child"))
                        End If
                    Else
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dtC.Rows(i)("tablelot_child") = 0, dtC.Rows(i)("tableno_child"), dtC.Rows(i)("tableno_child") & "_" & dtC.Rows(i)("tablelot_child")) & ",") < 0 Then
                            Me.Text &= "," & IIf(dtC.Rows(i)("tablelot_child") = 0, dtC.Rows(i)("tableno_child"), dtC.Rows(i)("tableno_child") & "_" & dtC.Rows(i)("tablelot_child"))
                        End If
                    End If
                Next
            Else
                Me.Text = cn_company
            End If
        End If

        ' Order matters: check_remain_transaction reads DataGridView1.Rows.Count, so the grid must
        ' be filled first.
        bindorder()
        check_remain_transaction()
    End Sub

    ''' <summary>
    ''' Acts only when this table has no open lines of its own. It then counts the unpaid lines that
    ''' belong to tables combined into it, and warns staff if any remain.
    ''' </summary>
    Private Sub check_remain_transaction()
        If DataGridView1.Rows.Count = 0 Then
            Dim sql2 As String = "select * from IncludeBill  where  tableno_parent='" & t_name.Replace("'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & t_name.Replace("'", "''") & "' or tablelot_child <> " & lotid & ")"
            Dim dtC As New DataTable
            Dim strppid_check As String = ""
            dtC = ObjAcc.GetDataTable(sql2, "")
            If dtC.Rows.Count > 0 Then
                For i As Integer = 0 To dtC.Rows.Count - 1
                    If i = 0 Then
                        ' Each key is the IncludeBill ID followed by the child table name and an
                        ' optional "_lot", quoted for an SQL IN list. For example, ID 7, child T2
                        ' and lot 1 give '7T2_1'.
                        strppid_check = "'" & dtC.Rows(i)("ID") & dtC.Rows(i)("tableno_child").ToString.Replace("'", "''") & IIf(dtC.Rows(i)("tablelot_child") = 0, "", "_" & dtC.Rows(i)("tablelot_child")) & "'"
                    Else
                        strppid_check &= ",'" & dtC.Rows(i)("ID") & dtC.Rows(i)("tableno_child").ToString.Replace("'", "''") & IIf(dtC.Rows(i)("tablelot_child") = 0, "", "_" & dtC.Rows(i)("tablelot_child")) & "'"
                    End If
                Next
            End If
            If strppid_check <> "" Then
                ' Builds the same key on the ordtrans side: packbill_id (left out when 0), then
                ' ordbillto, plus "_lot" when ordbillto_lotid is nonzero. A line matches only when
                ' its packbill_id equals the combine ID. Lines with status 'จ่าย' or 'ยกเลิก' are
                ' not counted.
                Dim sql_command As String = "select count(*) from ordtrans where CASE when packbill_id <> 0  THEN cast(packbill_id as varchar)  ELSE cast('' as varchar) END+CASE WHEN ordbillto_lotid = 0 THEN cast(ordbillto as varchar) ELSE cast(ordbillto as varchar)+'_'+cast(ordbillto_lotid as varchar) END  in ( " & strppid_check & " ) and ordstat not in ('จ่าย','ยกเลิก')"
                Dim check2 As Integer = 0
                check2 = ObjAcc.ExecScalar(sql_command)
                ' Any positive count shows the warning; zero shows nothing.
                If check2 > 0 Then
                    MessageBox.Show("มีรายการค้างชำระ เนื่องจากการรวมบิล โปรดกดปุ่มเช็คบิลหรือปุ่มรับชำระเพื่อดูข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Table_frm2.Show()
    End Sub

    ''' <summary>
    ''' Reloads the grid and t_total from ordtrans lines billed to t_name and lotid that have one of
    ''' the four listed statuses. Lines whose memo2 is 'รวมบิลกลับก่อน' are skipped. The left join
    ''' to empmast keeps lines whose receiver has no employee record, leaving ename empty.
    ''' </summary>
    Private Sub bindorder()
        Dim strSql As String
        Dim ds As New DataTable
        ' The total restarts at 0 so a reload does not add onto the previous sum.
        t_total.Text = 0
        Try
            Dim i As Integer
            DataGridView1.Rows.Clear()
            strSql = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales, a.ordcdate ,a.ordrcvnam, empmast.Emp_Name as ename FROM (ordtrans AS a INNER JOIN fodmast AS b ON a.ordfood = b.fodid) left JOIN empmast ON a.ordrcvnam = empmast.Emp_ID  where isnull(memo2,'') <> 'รวมบิลกลับก่อน' and (( a.ordbillto = '" & t_name.Replace("'", "''") & "' and a.ordbillto_lotid = " & lotid & " )) and a.ordstat in ('ปกติ','ครัว','ส่ง','บิล') order by a.ordid "
            ds = ObjAcc.GetDataTable(strSql, "")
            If ds.Rows.Count > 0 Then
                For i = 0 To ds.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    ' g_Index is the 1-based row number, read from the count right after the row
                    ' is added.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = DataGridView1.Rows.Count
                    ' A line ordered at another table but billed here gets " < table_lot"
                    ' appended, e.g. "Soup < T3_1", so staff can see where it came from.
                    If ds.Rows(i)("ordtableno") = ds.Rows(i)("ordbillto") AndAlso ds.Rows(i)("ordlot") = ds.Rows(i)("ordbillto_lotid") Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = ds.Rows(i)("ordfnamesp")
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    Else
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = ds.Rows(i)("ordfnamesp") & " < " & ds.Rows(i)("ordtableno") & IIf(ds.Rows(i)("ordlot") = 0, "", "_" & ds.Rows(i)("ordlot"))
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    End If

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = ds.Rows(i)("ordqty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = ds.Rows(i)("ordprice")
                    ' Cell Tags carry extra data: g_price holds the food ID and g_stat holds
                    ' fodsusales.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = ds.Rows(i)("ordfood")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = ds.Rows(i)("ordid")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = ds.Rows(i)("ordstat")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = ds.Rows(i)("fodsusales")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_date").Value = ObjGen.ChgDate(ds.Rows(i)("ordcdate").ToString, 1)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_emp").Value = ds.Rows(i)("ename")
                    ' Status colours: 'ครัว' orange, 'ส่ง' green, 'บิล' red with white text, while
                    ' 'ปกติ' keeps the default style. The g_ordid and g_stat cells are not
                    ' recoloured.
                    If ds.Rows(i)("ordstat") = "ครัว" Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.FromArgb(255, 192, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Style.BackColor = Color.FromArgb(255, 192, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.FromArgb(255, 192, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.FromArgb(255, 192, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_date").Style.BackColor = Color.FromArgb(255, 192, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_emp").Style.BackColor = Color.FromArgb(255, 192, 128)
                    ElseIf ds.Rows(i)("ordstat") = "ส่ง" Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.FromArgb(128, 255, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Style.BackColor = Color.FromArgb(128, 255, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.FromArgb(128, 255, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.FromArgb(128, 255, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_date").Style.BackColor = Color.FromArgb(128, 255, 128)
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_emp").Style.BackColor = Color.FromArgb(128, 255, 128)
                    ElseIf ds.Rows(i)("ordstat") = "บิล" Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.Red
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Style.BackColor = Color.Red
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.Red
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.Red
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_date").Style.BackColor = Color.Red
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_emp").Style.BackColor = Color.Red

                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.ForeColor = Color.White
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Style.ForeColor = Color.White
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.ForeColor = Color.White
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.ForeColor = Color.White
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_date").Style.ForeColor = Color.White
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_emp").Style.ForeColor = Color.White
                    End If
                    ' t_total is parsed and reformatted for every row, summing ordprice. The
                    ' "0,0.00" format shows 1234.5 as "1,234.50".
                    t_total.Text = Format(CDec(t_total.Text) + CDec(ds.Rows(i)("ordprice")), "0,0.00")
                Next
                ' Selects column 1 of the last row, so the newest line is current.
                DataGridView1.CurrentCell = DataGridView1.Item(1, DataGridView1.Rows.Count - 1)
            End If
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a background image. It is accepted only when the path contains .JPG, .GIF
    ''' or .PNG in any case and the file exists. It is then applied, stored in ShareValue and saved
    ''' to app settings, so later loads reuse it.
    ''' </summary>
    Private Sub เปลยนรปพนหลงToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles เปลยนรปพนหลงToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName.ToUpper.IndexOf(".JPG") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".GIF") >= 0 OrElse OpenFileDialog1.FileName.ToUpper.IndexOf(".PNG") >= 0 Then
            Dim CheckFile As System.IO.FileInfo = New System.IO.FileInfo(OpenFileDialog1.FileName)
            If Not CheckFile.Exists Then
                Me.BackgroundImage = Nothing
            Else
                Me.BackgroundImage = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                Me.BackgroundImageLayout = ImageLayout.Stretch
                ShareValue.bg_display_order = OpenFileDialog1.FileName
                AppConfigFileSettings.UpdateAppSettings("bg_display_order", OpenFileDialog1.FileName)
            End If
        Else
            ' An empty name means the dialog was cancelled, so no message is shown.
            If OpenFileDialog1.FileName = "" Then
            Else
                MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the background and saves an empty path, so the empty-path check in Load leaves no
    ''' image next time.
    ''' </summary>
    Private Sub ไมใชรปพนหลงToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ไมใชรปพนหลงToolStripMenuItem.Click
        Me.BackgroundImage = Nothing
        ShareValue.bg_display_order = ""
        AppConfigFileSettings.UpdateAppSettings("bg_display_order", "")
    End Sub
End Class
