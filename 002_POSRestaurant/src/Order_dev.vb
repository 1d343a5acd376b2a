' Runs the order-entry form for one restaurant table. On load it splits the table name from its
' lot number, makes sure the table has an open customer-count row, titles the window with any bill
' merge the table is part of, and fills the food and order lists. The queries are built from the
' shared t_name and lotid values, with single quotes doubled inside the SQL literals. Load order
' matters: t_name and lotid must be set before the table checks run, and the order grid must be
' bound before check_remain_transaction, which does its work only when the grid is empty.
' BindOrderGrid rebuilds the grid rows and the total box from order DataTables.
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pressing F2 opens SearchFood as a modal dialog, so the order form waits until that dialog
    ''' closes. Other keys do nothing here.
    ''' </summary>
    Private Sub Order_frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            SearchFood.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Used in Load only when ShareValue.POS_language is "English", to switch the form's captions.
    ''' </summary>
    Dim EngClass As New EngClass
    Private Sub Order_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language switch runs first, and the Thai literals set below then write over some
        ' captions again.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_dev()
        End If

        ' Resets the food-paging and set-menu state so that nothing is left over from an earlier
        ' opening of the form.
        sel_food_id = 0
        button_fg.Text = ""
        l_Lfood.Text = "0/0"
        l_Lfood.Visible = False
        b_Lback.Visible = False
        b_Lnext.Visible = False
        flag_fodset_on = ""

        ' This placeholder stays only until find_emp_detail, at the end of Load, writes the
        ' logged-in user's name here.
        Label4.Text = "ไม่ระบุ"
        Label3.Text = "โต๊ะ :"
        Label3.Text = Label3.Text & " " & tb_name
        ' At exactly 1600x900 the group box is widened. Screens at most 1280 wide and under 900
        ' high go to ObjAcc.check_environment instead. Any other size keeps the designer layout.
        If ShareValue.screenWidth = 1600 AndAlso ShareValue.screenHeight = 900 Then
            GroupBox7.Width = 900
        ElseIf ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 900 Then
            ObjAcc.check_environment()
        End If
        lotid = ObjAcc.CheckTable_Spilt(tb_name)
        ' Removes the "_lot" suffix so that t_name is the bare table name. For example, tb_name
        ' "A5_2" with lotid 2 gives t_name "A5", while with lotid 0 the name is kept whole.
        t_name = IIf(lotid = 0, tb_name, tb_name.Replace("_" & lotid, ""))
        ' This must run after lotid is known, because any row it inserts stores t_name and lotid.
        ChecktableCust()
        page_fg = 0
        page_ord = 0

        ' Sets the window title and the bill button states before the lists are bound.
        check_order_heading()

        If ShareValue.Showdressing = "Y" Then
            Button15.Visible = True
        Else
            Button15.Visible = False
        End If
        ' Button11 is disabled only for the exact value "N". Any other value, including an empty
        ' one, enables it.
        If ShareValue.Show_Employee = "N" Then
            Button11.Enabled = False
        Else
            Button11.Enabled = True
        End If
        GroupBox3.Controls.Clear()
        GroupBox3.Text = "รายการอาหาร"
        ' Loads the food groups in order_id order into tb_fg.
        food_g = "select * from foodgrp order by order_id"
        tb_fg = ObjAcc.GetDataTable(food_g, "")

        CreateTableTempFG()
        ClearOrder()
        BindFood("Load")
        BindSpecial("Load")
        ' BindOrder must run before check_remain_transaction, because that check reads whether
        ' DataGridView1 has any rows.
        BindOrder("Load", 0)
        check_remain_transaction()
        find_emp_detail()

    End Sub
    ''' <summary>
    ''' Returns True when at least one ordtrans row is billed to this table and lot with one of the
    ''' four listed statuses, leaving out rows whose memo2 equals the excluded marker. A null memo2
    ''' counts as empty through isnull.
    ''' </summary>
    Public Function check_before_BindOrder() As Boolean
        Dim sql As String = "select count(*) from ordtrans a where  isnull(memo2,'') <> 'รวมบิลกลับก่อน' and (( a.ordbillto = '" & Replace(t_name, "'", "''") & "' and a.ordbillto_lotid = " & lotid & " )) and a.ordstat in ('ปกติ','ครัว','ส่ง','บิล')"
        Dim order_c As Integer = 0

        order_c = ObjAcc.ExecScalar(sql)
        If order_c > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Takes the user id from UserDetail(0) and the name from UserDetail(2). CInt throws if the id
    ''' is not numeric. The id is kept in Label4.Tag and the name is shown in Label4.
    ''' </summary>
    Sub find_emp_detail()

        order_empid = 0
        order_empname = ""

        order_empid = CInt(ShareValue.UserDetail(0))
        order_empname = ShareValue.UserDetail(2)
        Label4.Tag = order_empid
        Label4.Text = order_empname

    End Sub
    ''' <summary>
    ''' Looks for this table in the IncludeBill rows, first as a child and then as a parent, to
    ''' decide the title and which bill buttons are enabled.
    ''' </summary>
    Public Sub check_order_heading()
        Dim ord_head As String
        Dim text_ord As String
        text_ord = "โต๊ะ :" & tb_name

        Dim ord_bill, dt_chill As New DataTable
        ord_head = "select * from IncludeBill  where  tableno_child='" & Replace(t_name, "'", "''") & "' and tablelot_child = " & lotid & " and status ='A'"

        ord_bill = ObjAcc.GetDataTable(ord_head, "")

        ' An active row where this table is the child means its bill is paid at another table.
        ' Only the first such row sets parant_table and parent_lot, and Button7 and Button8 are
        ' disabled.
        If ord_bill.Rows.Count > 0 Then

            parant_table = ord_bill.Rows(0).Item("tableno_parent")
            parent_lot = ord_bill.Rows(0).Item("tablelot_parent")
            ' The parent table is shown as "name" when its lot is 0 and as "name_lot" otherwise,
            ' for example "B3_1".
            Me.Text = text_ord & "  - (รวมบิล) เก็บเงินที่โต๊ะ " & IIf(ord_bill.Rows(0).Item("tablelot_parent") = 0, ord_bill.Rows(0).Item("tableno_parent"), ord_bill.Rows(0).Item("tableno_parent") & "_" & ord_bill.Rows(0).Item("tablelot_parent"))
            Button7.Enabled = False
            Button8.Enabled = False
            PackBill.Button16.Enabled = False
            PackBill.Button18.Enabled = True
        Else

            ' Finds the children of this table with status A or H, leaving out any row whose child
            ' is this same table and lot.
            ord_head = "select * from IncludeBill  where  tableno_parent='" & Replace(t_name, "'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & Replace(t_name, "'", "''") & "' or tablelot_child <> " & lotid & ")"
            dt_chill = ObjAcc.GetDataTable(ord_head, "")


            If dt_chill.Rows.Count > 0 Then
                Me.Text = text_ord & "  - (รวมบิล) จ่ายให้โต๊ะ "
                ' hdr_len marks where the list of child tables begins in the title, so the
                ' duplicate check below looks only at the names added after it.
                Dim hdr_len As Integer = Me.Text.Length
                For i = 0 To dt_chill.Rows.Count - 1
                    If i = 0 Then
                        ' The list is wrapped in commas and searched for ",name," so that "B1"
                        ' does not match inside "B12". For the first row the list is still empty,
                        ' so that row is always added.
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, dt_chill.Rows(i).Item("tableno_child"), dt_chill.Rows(i).Item("tableno_child") & "_" & dt_chill.Rows(i).Item("tablelot_child")) & ",") < 0 Then
                            Me.Text = Me.Text & " " & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, dt_chill.Rows(i).Item("tableno_child"), dt_chill.Rows(i).Item("tableno_child") & "_" & dt_chill.Rows(i).Item("tablelot_child"))

                        End If
                    Else
                        ' Rows after the first are joined with commas and skipped when already
                        ' listed. For example, the children B1, B1_2 and B1 give " B1,B1_2".
                        If ("," & Me.Text.Substring(hdr_len).Trim() & ",").IndexOf("," & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, dt_chill.Rows(i).Item("tableno_child"), dt_chill.Rows(i).Item("tableno_child") & "_" & dt_chill.Rows(i).Item("tablelot_child")) & ",") < 0 Then
                            Me.Text = Me.Text & "," & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, dt_chill.Rows(i).Item("tableno_child"), dt_chill.Rows(i).Item("tableno_child") & "_" & dt_chill.Rows(i).Item("tablelot_child"))
                        End If
                    End If
                Next
                Button7.Enabled = True
                Button8.Enabled = True
                PackBill.Button16.Enabled = False
                PackBill.Button18.Enabled = False

            Else
                ' With no merge in either direction the title is just the table name with its lot,
                ' and PackBill.Button16 is the only PackBill button enabled.
                Me.Text = text_ord
                Button7.Enabled = True
                Button8.Enabled = True
                PackBill.Button16.Enabled = True
                PackBill.Button18.Enabled = False

            End If
        End If

    End Sub
    ''' <summary>
    ''' When the grid shows no orders, this warns if orders that were merged into this table through
    ''' IncludeBill are still unpaid.
    ''' </summary>
    Private Sub check_remain_transaction()
        Dim sql As String
        Dim cnt As Integer
        If DataGridView1.Rows.Count = 0 Then
            sql = "select * from IncludeBill  where  tableno_parent='" & Replace(t_name, "'", "''") & "' and tablelot_parent = " & lotid & " and status in ('A','H') and (tableno_child <> '" & Replace(t_name, "'", "''") & "' or tablelot_child <> " & lotid & ")"
            Dim dt_chill As New DataTable

            Dim str_join_bill As String = ""

            dt_chill = ObjAcc.GetDataTable(sql, "")
            If dt_chill.Rows.Count > 0 Then
                For i = 0 To dt_chill.Rows.Count - 1
                    If i = 0 Then
                        ' Each key joins the IncludeBill ID, the child table name and the child
                        ' lot after an underscore, leaving the lot out when it is 0. For example,
                        ' ID 7, table "B3" and lot 0 give '7B3'.
                        str_join_bill = "'" & dt_chill.Rows(i).Item("ID") & dt_chill.Rows(i).Item("tableno_child") & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, "", "_" & dt_chill.Rows(i).Item("tablelot_child")) & "'"
                    Else
                        str_join_bill = str_join_bill & ",'" & dt_chill.Rows(i).Item("ID") & dt_chill.Rows(i).Item("tableno_child") & IIf(dt_chill.Rows(i).Item("tablelot_child") = 0, "", "_" & dt_chill.Rows(i).Item("tablelot_child")) & "'"
                    End If
                Next
            End If

            If str_join_bill <> "" Then
                ' Each ordtrans row gets a key built from packbill_id (left out when 0), then
                ' ordbillto, then "_" and the lot when the lot is not 0. Rows with packbill_id 0
                ' therefore never match an IncludeBill key. Rows whose status is in the excluded
                ' pair are not counted.
                sql = "select count(*) from ordtrans where CASE when packbill_id <> 0  THEN cast(packbill_id as varchar)  ELSE cast('' as varchar) END+CASE WHEN ordbillto_lotid = 0 THEN cast(ordbillto as varchar) ELSE cast(ordbillto as varchar)+'_'+cast(ordbillto_lotid as varchar) END  in ( " & str_join_bill & " ) and ordstat not in ('จ่าย','ยกเลิก')"

                cnt = 0
                cnt = ObjAcc.ExecScalar(sql)
                ' Only a warning is shown here; the caller is not told the result.
                If cnt > 0 Then
                    MessageBox.Show("มีรายการค้างชำระ เนื่องจากการรวมบิล โปรดกดปุ่มเช็คบิลหรือปุ่มรับชำระเพื่อดูข้อมูล", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If


        End If

    End Sub
    ''' <summary>
    ''' Makes sure this table has a tbCustNum row whose Status is not 'Close', and inserts an 'Open'
    ''' one when none exists.
    ''' </summary>
    Private Sub ChecktableCust()
        Dim tb_cust As String = ""
        Dim sql As String
        Dim ch_cust As String = ""
        ' The stored name is rebuilt as tablename, plus "_" and tablelot when the lot is not 0, so
        ' it can be compared with the full tb_name.
        sql = "select count(*) from tbCustNum where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END = '" & Replace(tb_name, "'", "''") & "' and Status <>  'Close'"

        ch_cust = ""
        ch_cust = ObjAcc.ExecScalar(sql)
        ' When a non-closed row already exists, nothing is written, so reopening the form adds no
        ' duplicate row.
        If ch_cust = 0 Then
            tb_cust = "Insert into tbCustNum (tablename,tablelot,status,CreateDate,CreateUser,pos_date) values('" & Replace(t_name, "'", "''") & "'," & lotid & ",'Open','" & ObjGen.ChgDate(Now, 0) & "','" & Replace(ShareValue.UserDetail(2), "'", "''") & "','" & ObjGen.ChgDate(ShareValue.pos_date, 0) & "')"
            ObjAcc.ExecNonquery(tb_cust)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Gives a button bold Tahoma text at the group font size, with black text on white. The hover
    ''' color is also white, so the button shows no highlight when the mouse is over it.
    ''' </summary>
    Public Sub SetProperties(ByVal b As Button)
        Dim newFont As Font = New Font("Tahoma", ShareValue.fontHeight_group, FontStyle.Bold)
        b.Font = newFont
        b.TextAlign = ContentAlignment.MiddleCenter
        b.BackColor = Color.White
        b.ForeColor = Color.Black
        b.FlatAppearance.MouseOverBackColor = Color.White
    End Sub

    ''' <summary>
    ''' Rebuilds every grid row from tb_o. The total box, however, is summed from tb_ord.
    ''' </summary>
    Public Sub BindOrderGrid(ByVal tb_o As DataTable)
        Dim i As Integer
        DataGridView1.Rows.Clear()
        ' ShareValue.fontHeight_orderlist2 is used here as the width of the name column.
        DataGridView1.Columns("g_ordfnamesp").Width = ShareValue.fontHeight_orderlist2
        ' Row numbers start one past min_ord. For example, a min_ord of 10 numbers the first row
        ' 11.
        Dim y_ord As Integer = min_ord + 1
        If tb_o.Rows.Count > 0 Then
            For i = 0 To tb_o.Rows.Count - 1
                DataGridView1.Rows.Add()
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = y_ord
                y_ord = y_ord + 1
                ' When an order was moved from another table, its name gets " < " and the source
                ' table. For example, "Soup" moved from table B2, lot 1, shows as "Soup < B2_1".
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
                ' The Tag of the status cell holds fodsusales next to the status text.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i).Item("fodsusales")
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("Emp_Name").Value = tb_o.Rows(i).Item("Emp_Name")

                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfnamesp").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Style.Font = New Font("Tahoma", ShareValue.fontHeight_orderlist1, FontStyle.Bold)
                ' Each of the three listed statuses gets its own background on the four visible
                ' cells: orange, green, or red with white text. Any other status keeps the default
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
            ' Selects the last row, which scrolls the grid to the newest order.
            DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.Rows.Count - 1)
        End If
        ' The running sum is read back from the box text with CDec on each pass. For example,
        ' prices of 1000 and 234.5 end as "1,234.50". When tb_ord is empty the box keeps 0.
        t_total.Text = 0
        For i = 0 To tb_ord.Rows.Count - 1
            t_total.Text = Format(CDec(t_total.Text) + CDec(tb_ord.Rows(i).Item("ordprice")), "0,0.00")
        Next
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        ClearOrder()
        SelGrid(-1)

    End Sub
End Class
