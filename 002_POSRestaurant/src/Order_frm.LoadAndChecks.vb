' Prepares the order screen for one table or split-table lot and keeps its title, buttons and
' order grid in step with the database. On load, the table name tb_name is split into a base name
' t_name and a lot number lotid, and every later query uses that pair to find orders, the
' customer-count row, merged-bill links in IncludeBill and the assigned waiter. Merged-bill links
' decide the window title and which billing buttons on this form and on PackBill are enabled.
' BindOrderGrid fills DataGridView1 with status colours and a running total.
' check_remain_transaction and find_emp_detail branch on the grid's row count, so Load calls them
' after the order binding.
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F2 opens the food search as a modal dialog, so the order screen waits until it is closed.
    ''' </summary>
    Private Sub Order_frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            SearchFood.ShowDialog()
        End If
    End Sub
    Private Sub Order_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As New FormFader()
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order()
        End If
        ' Clears the selection, the food-group button text, the paging label and the food-set
        ' flag, so a reopened form starts from a clean state.
        sel_food_id = 0
        button_fg.Text = ""
        l_Lfood.Text = "0/0"
        l_Lfood.Visible = False
        b_Lback.Visible = False
        b_Lnext.Visible = False
        flag_fodset_on = ""
        Label4.Text = "ไม่ระบุ"
        Label3.Text = "โต๊ะ :"
        Label3.Text = Label3.Text & " " & tb_name
        ' At exactly 1600x900 only GroupBox7 is widened. Screens up to 1280 wide and under 900
        ' high, and 1366 or 1360 by 768, go through ObjAcc.check_environment instead. Any other
        ' size keeps the designer layout.
        If ShareValue.screenWidth = 1600 And ShareValue.screenHeight = 900 Then
            GroupBox7.Width = 900
        ElseIf (ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 900) Or ((ShareValue.screenWidth = 1366 Or ShareValue.screenWidth = 1360) And ShareValue.screenHeight = 768) Then
            ObjAcc.check_environment()
        End If
        ' lotid and t_name must be set before ChecktableCust, check_order_heading and the later
        ' binds, because all of them build their SQL from this pair.
        lotid = ObjAcc.CheckTable_Spilt(tb_name)
        ' A lot of 0 means the table is not split, so the name is used as is. Otherwise the "_lot"
        ' suffix is removed, e.g. "A5_2" with lot 2 gives "A5". Replace removes every occurrence
        ' of the suffix, not only the last one.
        t_name = IIf(lotid = 0, tb_name, tb_name.Replace("_" & lotid, ""))
        ' Makes sure an open customer-count row exists before any order work starts.
        ChecktableCust()

        page_fg = 0
        page_ord = 0
        ' Sets the title and the enabled billing buttons from merged-bill links before any lists
        ' are bound.
        check_order_heading()

        If ShareValue.Showdressing = "Y" Then
            Button15.Visible = True
        Else
            Button15.Visible = False
        End If

        If ShareValue.Show_Employee = "N" Then
            Button11.Enabled = False
        Else
            Button11.Enabled = True
        End If

        ' The food-group buttons are rebuilt from foodgrp in order_id order, and the temporary
        ' food-group table is created before BindFood reads from it.
        GroupBox3.Controls.Clear()
        GroupBox3.Text = "รายการอาหาร"
        food_g = "select * from foodgrp order by order_id"
        tb_fg = ObjAcc.GetDataTable(food_g, "")
        CreateTableTempFG()
        ClearOrder()
        BindFood("Load")
        BindSpecial("Load")
        BindOrder("Load", 0)
        ' Runs after BindOrder because it only checks merged children when the grid is empty.
        ' find_emp_detail runs last for the same reason.
        check_remain_transaction()
        find_emp_detail()
    End Sub


    ''' <summary>
    ''' Returns True when at least one live order line (status in the four listed values, memo2 not
    ''' the excluded marker) is billed to this table and lot. Lines moved here from other tables
    ''' count, because the match is on ordbillto and not ordtableno.
    ''' </summary>
    Public Function check_before_BindOrder() As Boolean
        Dim sql As String
        Dim cnt As Integer
        sql = "select count(*) from ordtrans a where  isnull(memo2,'') <> 'รวมบิลกลับก่อน' and (( a.ordbillto = '" & t_name & "' and a.ordbillto_lotid = " & lotid & " )) and a.ordstat in ('ปกติ','ครัว','ส่ง','บิล')"
        cnt = 0
        cnt = ObjAcc.ExecScalar(sql)
        If cnt > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets order_empid and order_empname, then shows them in Label4, with the id in Tag and the
    ''' name in Text.
    ''' </summary>
    Public Sub find_emp_detail()
        Dim sql As String
        order_empid = 0
        order_empname = ""
        Dim dt As New DataTable
        ' With forced waiter entry the waiter comes from the table record. A split lot reads
        ' tblsplit (only the active 'A' lot), and a plain table reads tblmast. Only the first
        ' matching row is used.
        If ShareValue.Force_entry_waiter = "Y" Then
            sql = "select empid ,Emp_Name from tblsplit A inner join empmast B on A.empid = B.Emp_ID where Lot_tblname = '" & t_name & "' and Lotnum = " & lotid & " and Lot_status = 'A'"
            Dim sql_F As String = "select empid,Emp_Name from tblmast A inner join empmast B on A.empid = B.Emp_ID where tblname = '" & t_name & "'"
            ' An empty grid gives id 0 with the placeholder name. A grid with rows but no waiter
            ' record leaves the name empty, not the placeholder.
            If DataGridView1.Rows.Count > 0 Then
                If lotid <> 0 Then
                    dt = ObjAcc.GetDataTable(sql, "")
                Else
                    dt = ObjAcc.GetDataTable(sql_F, "")
                End If

                If dt.Rows.Count > 0 Then
                    order_empid = dt.Rows(0).Item("empid")
                    order_empname = dt.Rows(0).Item("Emp_Name")
                End If
            Else
                order_empid = 0
                order_empname = "ไม่ระบุ"
            End If
        Else
            ' Without forced entry, the logged-in user is the waiter, taken from UserDetail
            ' positions 0 (id) and 2 (name).
            order_empid = ShareValue.UserDetail(0)
            order_empname = ShareValue.UserDetail(2)
        End If
        Label4.Tag = order_empid
        Label4.Text = order_empname
    End Sub
    ''' <summary>
    ''' Checks two cases in order. If this table/lot is an active child in IncludeBill, the parent
    ''' is stored and payment is blocked here. Otherwise, if it is a parent of other tables, the
    ''' children are listed in the title. Only a table with neither link gets the plain title with
    ''' PackBill.Button16 enabled.
    ''' </summary>
    Public Sub check_order_heading()
        Dim sql As String
        Dim tb_h As String = "โต๊ะ :" & tb_name
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        ' A child row only counts with status 'A'. The parent lookup below also accepts 'H'.
        sql = "select * from IncludeBill  where  tableno_child='" & t_name & "' and tablelot_child = " & lotid & " and status ='A'"
        dt = ObjAcc.GetDataTable(sql, "")
        If dt.Rows.Count > 0 Then
            parant_table = dt.Rows(0).Item("tableno_parent")
            parent_lot = dt.Rows(0).Item("tablelot_parent")
            ' The parent is shown as its name, plus "_lot" when its lot is not 0.
            Me.Text = tb_h & "  - (รวมบิล) เก็บเงินที่โต๊ะ " & IIf(dt.Rows(0).Item("tablelot_parent") = 0, dt.Rows(0).Item("tableno_parent"), dt.Rows(0).Item("tableno_parent") & "_" & dt.Rows(0).Item("tablelot_parent"))
            Button7.Enabled = False
            Button8.Enabled = False
            PackBill.Button16.Enabled = False
            PackBill.Button18.Enabled = True
        Else
            Dim sqlo As String
            ' The clause on tableno_child/tablelot_child excludes a row that links the table to
            ' itself.
            sqlo = "select * from IncludeBill  where  tableno_parent='" & t_name & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & t_name & "' or tablelot_child <> " & lotid & ")"
            dt2 = ObjAcc.GetDataTable(sqlo, "")
            If dt2.Rows.Count > 0 Then
                Me.Text = tb_h & "  - (รวมบิล) จ่ายให้โต๊ะ "
                ' hdr_len marks where the child list starts, so Substring(hdr_len) yields only the
                ' names added so far.
                Dim hdr_len As Integer = Me.Text.Length
                For i As Integer = 0 To dt2.Rows.Count - 1
                    If i = 0 Then
                        ' Skips a child already listed by wrapping the list and the candidate in
                        ' commas. After " B3" was added, the list becomes ",B3," and a second B3
                        ' is found and skipped. The commas also stop "B3" from matching inside
                        ' "B31". The first name is joined with a space and later ones with commas.
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dt2.Rows(i).Item("tablelot_child") = 0, dt2.Rows(i).Item("tableno_child"), dt2.Rows(i).Item("tableno_child") & "_" & dt2.Rows(i).Item("tablelot_child")) & ",") < 0 Then
                            Me.Text = Me.Text & " " & IIf(dt2.Rows(i).Item("tablelot_child") = 0, dt2.Rows(i).Item("tableno_child"), dt2.Rows(i).Item("tableno_child") & "_" & dt2.Rows(i).Item("tablelot_child"))
                        End If
                    Else
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dt2.Rows(i).Item("tablelot_child") = 0, dt2.Rows(i).Item("tableno_child"), dt2.Rows(i).Item("tableno_child") & "_" & dt2.Rows(i).Item("tablelot_child")) & ",") < 0 Then
                            Me.Text = Me.Text & "," & IIf(dt2.Rows(i).Item("tablelot_child") = 0, dt2.Rows(i).Item("tableno_child"), dt2.Rows(i).Item("tableno_child") & "_" & dt2.Rows(i).Item("tablelot_child"))
                        End If
                    End If
                Next
                Button7.Enabled = True
                Button8.Enabled = True
                PackBill.Button16.Enabled = False
                PackBill.Button18.Enabled = False
            Else
                Me.Text = tb_h
                Button7.Enabled = True
                Button8.Enabled = True
                PackBill.Button16.Enabled = True
                PackBill.Button18.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only when this table shows no orders of its own does it warn about unpaid lines from tables
    ''' merged into it, so the cashier knows to open the bill screens.
    ''' </summary>
    Private Sub check_remain_transaction()
        If DataGridView1.Rows.Count = 0 Then
            Dim dt As DataTable
            Dim sql As String = "select * from IncludeBill  where  tableno_parent='" & t_name & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & t_name & "' or tablelot_child <> " & lotid & ")"
            Dim sql_f As String
            dt = New DataTable
            Dim clause_idbill As String = ""
            dt = ObjAcc.GetDataTable(sql, "")
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    If i = 0 Then
                        ' Builds the key as ID & child name & "_" & lot, with lot 0 adding nothing, e.g.
                        ' ID 7 and child "B3" give '7B3'.
                        clause_idbill = "'" & dt.Rows(i).Item("ID") & dt.Rows(i).Item("tableno_child") & IIf(dt.Rows(i).Item("tablelot_child") = 0, "", "_" & dt.Rows(i).Item("tablelot_child")) & "'"
                    Else
                        clause_idbill = clause_idbill & ",'" & dt.Rows(i).Item("ID") & dt.Rows(i).Item("tableno_child") & IIf(dt.Rows(i).Item("tablelot_child") = 0, "", "_" & dt.Rows(i).Item("tablelot_child")) & "'"
                    End If

                Next
            End If
            If clause_idbill <> "" Then
                ' The key is built the same way on the database side: packbill_id when it is not
                ' 0, then ordbillto plus "_lot" when the lot is not 0. Lines whose status is in
                ' the two excluded values are not counted.
                sql_f = "select count(*) from ordtrans where CASE when packbill_id <> 0  THEN cast(packbill_id as varchar)  ELSE cast('' as varchar) END+CASE WHEN ordbillto_lotid = 0 THEN cast(ordbillto as varchar) ELSE cast(ordbillto as varchar)+'_'+cast(ordbillto_lotid as varchar) END  in ( " & clause_idbill & " ) and ordstat not in ('จ่าย','ยกเลิก')"
                Dim sql_count As Integer = 0
                sql_count = ObjAcc.ExecScalar(sql_f)
                ' The result is only a warning. Loading continues either way.
                If sql_count > 0 Then
                    MessageBox.Show("มีรายการค้างชำระ เนื่องจากการรวมบิล โปรดกดปุ่มเช็คบิลหรือปุ่มรับชำระเพื่อดูข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts an 'Open' tbCustNum row for this table/lot when none with a status other than
    ''' 'Close' exists. This keeps at most one open row per table when loading the form. The insert
    ''' uses the current time, the user name and the POS business date.
    ''' </summary>
    Private Sub ChecktableCust()
        Dim Sql As String = ""
        Dim sql_Chk As String

        ' The stored name and lot are joined back into the displayed form ("A5" with lot 2 becomes
        ' "A5_2") so they can be compared with tb_name directly.
        sql_Chk = "select count(*) from tbCustNum where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END = '" & tb_name & "' and Status <>  'Close'"

        Dim cou_Chk As String = ""

        cou_Chk = ObjAcc.ExecScalar(sql_Chk)

        If cou_Chk = 0 Then

            Sql = "Insert into tbCustNum (tablename,tablelot,status,CreateDate,CreateUser,pos_date) values('" & t_name & "'," & lotid & ",'" & "Open" & "','" & ObjGen.ChgDate(Now(), 0) & "','" & UserDetail(2) & "','" & ObjGen.ChgDate(ShareValue.pos_date, 0) & "')"
            ObjAcc.ExecNonquery(Sql)

        Else

        End If

    End Sub

    ''' <summary>
    ''' Gives a dynamically created button the shared bold Tahoma group font and a fixed
    ''' white-on-black look. The hover colour is also white, so hovering does not change it.
    ''' </summary>
    Public Sub SetProperties(ByVal b As Button)
        Dim f As New Font("Tahoma", ShareValue.fontHeight_group, FontStyle.Bold)
        b.Font = f
        b.TextAlign = ContentAlignment.MiddleCenter
        b.BackColor = Color.White
        b.ForeColor = Color.Black
        b.FlatAppearance.MouseOverBackColor = Color.White
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView1 from tb_o, one grid row per order line, and then resets the order
    ''' entry.
    ''' </summary>
    Public Sub BindOrderGrid(ByVal tb_o As DataTable)
        Dim i As Integer
        DataGridView1.Rows.Clear()

        DataGridView1.Columns("g_ordfnamesp").Width = ShareValue.fontHeight_orderlist2
        ' Row numbers start at min_ord + 1, so a later page goes on counting from the earlier one.
        Dim tmp_index As Integer = min_ord + 1
        If tb_o.Rows.Count > 0 Then
            For i = 0 To tb_o.Rows.Count - 1
                DataGridView1.Rows.Add()
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = tmp_index
                tmp_index += 1
                ' When the ordering table and lot differ from the billed-to table, the source is
                ' added as "name < table_lot", with no suffix for lot 0.
                If tb_o.Rows(i).Item("ordtableno") = tb_o.Rows(i).Item("ordbillto") AndAlso tb_o.Rows(i).Item("ordlot") = tb_o.Rows(i).Item("ordbillto_lotid") Then
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Value = tb_o.Rows(i).Item("ordfnamesp")
                Else
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Value = tb_o.Rows(i).Item("ordfnamesp") & " < " & tb_o.Rows(i).Item("ordtableno") & IIf(tb_o.Rows(i).Item("ordlot") = 0, "", "_" & tb_o.Rows(i).Item("ordlot"))
                End If
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfname").Value = tb_o.Rows(i).Item("ordfname")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfname_eng").Value = tb_o.Rows(i).Item("ordfname_eng")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp_eng").Value = tb_o.Rows(i).Item("ordfnamesp_eng")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordprn").Value = tb_o.Rows(i).Item("ordprn")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i).Item("ordqty")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i).Item("ordprice")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = tb_o.Rows(i).Item("ordfood")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i).Item("ordid")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i).Item("ordstat")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i).Item("fodsusales")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("Emp_Name").Value = tb_o.Rows(i).Item("Emp_Name")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                ' Status colours cover only the first four columns: orange for kitchen, green for
                ' sent, and red with white text for billed. Any other status keeps the default
                ' style.
                If tb_o.Rows(i).Item("ordstat") = "ครัว" Then
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.FromArgb(255, 192, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.BackColor = Color.FromArgb(255, 192, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.FromArgb(255, 192, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.FromArgb(255, 192, 128)
                ElseIf tb_o.Rows(i).Item("ordstat") = "ส่ง" Then
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.FromArgb(128, 255, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.BackColor = Color.FromArgb(128, 255, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.FromArgb(128, 255, 128)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.FromArgb(128, 255, 128)
                ElseIf tb_o.Rows(i).Item("ordstat") = "บิล" Then
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.BackColor = Color.Red
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.BackColor = Color.Red
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.BackColor = Color.Red
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.BackColor = Color.Red

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.ForeColor = Color.White
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.ForeColor = Color.White
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.ForeColor = Color.White
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.ForeColor = Color.White

                End If
            Next
            ' Moves the current cell to the last added row, which scrolls the grid to the newest
            ' line.
            DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.Rows.Count - 1)
        End If
        ' The total is summed over tb_ord, not over the tb_o rows shown. The text is re-parsed
        ' each time, e.g. 1000 then 234.5 gives "1,234.50".
        t_total.Text = 0
        For i = 0 To tb_ord.Rows.Count - 1
            t_total.Text = Format(CDec(t_total.Text) + CDec(tb_ord.Rows(i).Item("ordprice")), "0,0.00")
        Next
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        ClearOrder()
        SelGrid(-1)
    End Sub

End Class
