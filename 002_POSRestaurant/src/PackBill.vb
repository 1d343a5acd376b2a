Imports POS_Restaurant.Manage

''' <summary>
''' Lets the table open on Order_frm hand its bill to another table, close itself once that hand-off
''' is recorded, or undo the hand-off. IncludeBill rows link a child table and lot, whose orders are
''' carried, to a parent table and lot that pays. Status 'A' means the link is active, 'H' means the
''' child has closed, and 'C' means it was cancelled. Button16 creates the link and writes its ID
''' into ordtrans.packbill_id, and Button18 then marks it 'H' and closes the child. Button17 voids
''' the linked bills, restores order statuses and marks the links 'C', from either the parent's or
''' the child's side. Every handler reads the current table from Order_frm.t_name and
''' Order_frm.lotid and goes through the single ObjAcc connection.
''' </summary>
Public Class PackBill
    ''' <summary>
    ''' Data-access object shared by all handlers for reads, scalar counts and updates.
    ''' </summary>
    Dim ObjAcc As New ManageCon
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        '--เพื่อเป็นการแรกเลยว่าโต๊ะนี้ส่งอาหารก่อนหรือยัง
        If check_transaction_available() = True Then
            ' Table_List is opened as a modal picker in "includebill" mode, with the current table
            ' and lot passed in. The chosen table comes back through its tbname and lotid
            ' properties.
            Table_List.Text = "กรุณาเลือกโต๊ะที่ต้องการจะรวมบิล (โต๊ะที่จะเป็นผู้ชำระเงิน)"
            Table_List.cur_tbname = Order_frm.t_name
            Table_List.cur_lotid = Order_frm.lotid
            Table_List.check_module = "includebill"
            Table_List.ShowDialog()

            ' An empty name together with lot 0 means nothing was picked, so the handler returns
            ' without closing this form.
            If Table_List.tbname = "" And Table_List.lotid = 0 Then
                Exit Sub
            Else
                'ทำการตรวจสอบก่อน ว่าผู้ใช้เลือกโต๊ะที่ทำการรวมบิลจ่ายเงิน ก่อนหน้านี้หรือยัง
                'ถ้าผู้ใช้ยังไม่ได้ทำการรวมบิล ให้ทำการรวมบิลยอดเงินเข้าด้วยกัน
                'ถ้าผู้ใช้ทำการแจ้งรวมบิลไว้ ให้ถาม user จะแก้เลขที่บิลกับโต๊ะของฉัน หรือรวมกับโต๊ะเดิมที่รอจ่ายเงิน
                Dim sql = "select * from IncludeBill " & _
                            " where  tableno_child='" & Table_List.tbname & "'" & _
                            " and tablelot_child = " & Table_List.lotid & _
                            " and status ='A'"
                Dim dt As New DataTable
                dt = ObjAcc.GetDataTable(sql, "")
                ' The picked table is checked for an active link of its own as a child. If one
                ' exists, the payer offered becomes that table's parent, so each child points
                ' straight at the table that actually pays.
                If dt.Rows.Count > 0 Then '----ทันทีที่ว่ารวมบิลไว้ แล้วจะถามทันทีว่าจะรวมบิลกับโต๊ะนั้นด้วยหรือไม่
                    ' Names are shown as the table name alone when the lot is 0, and as name_lot
                    ' otherwise (table "T5", lot 2 gives "T5_2"). Answering No inserts nothing,
                    ' but the form still closes below.
                    If MessageBox.Show("โต๊ะ " & IIf(Table_List.lotid = 0, Table_List.tbname, Table_List.tbname & "_" & Table_List.lotid) & _
                                       " ได้ทำการแจ้งรวมบิลกับโต๊ะ " & _
                                       IIf(dt.Rows(0).Item("tablelot_parent") = 0, dt.Rows(0).Item("tableno_parent"), _
                                           dt.Rows(0).Item("tableno_parent") & "_" & dt.Rows(0).Item("tablelot_parent")) & _
                                       " ไว้แล้ว" & vbCrLf & " คุณต้องการรวมบิลกับโต๊ะ " & _
                                       IIf(dt.Rows(0).Item("tablelot_parent") = 0, dt.Rows(0).Item("tableno_parent"), _
                                           dt.Rows(0).Item("tableno_parent") & "_" & dt.Rows(0).Item("tablelot_parent")) & " ด้วยหรือไม่", _
                                       "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then


                        Dim sqlchk As String = ""
                        ' The new row links the current table as child to the picked table's
                        ' existing parent, not to the picked table itself.
                        sqlchk = "insert into IncludeBill (tableno_parent,tablelot_parent,tableno_child,tablelot_child,status) " & _
                                 "values('" & dt.Rows(0).Item("tableno_parent") & "'," & dt.Rows(0).Item("tablelot_parent") & _
                                ",'" & Order_frm.t_name & "'," & Order_frm.lotid & ",'A')"
                        ' The ID lookup, order stamping and button changes run only when the
                        ' insert reports success.
                        If ObjAcc.ExecNonquery(sqlchk) = True Then
                            ' The highest active IncludeBill ID for this child is the row just
                            ' inserted; isnull turns "no row" into 0. The table name and lot are
                            ' passed as values for @p0 and @p1.
                            Dim sql1 = "select isnull(max(ID),0) from IncludeBill  " & _
                                       " where tableno_child = @p0 and tablelot_child = @p1 and status ='A'"
                            Dim IncludeID As Integer = 0
                            IncludeID = ObjAcc.ExecScalar(sql1, Order_frm.t_name, Order_frm.lotid)

                            ' Each order of this table not yet paid, cancelled or billed gets the
                            ' link ID in packbill_id. Button17 later matches on that ID to find
                            ' the orders to release.
                            Dim sqlBilltrans As String = "update ordtrans set packbill_id = " & IncludeID & _
                                        " where ordbillto = '" & Order_frm.t_name & "'" & _
                                        " and ordbillto_lotid = " & Order_frm.lotid & _
                                        " and ordstat not in ('จ่าย','ยกเลิก','บิล')"
                            ObjAcc.ExecNonquery(sqlBilltrans)

                            ' Merging is disabled and Button18 enabled, because closing the table
                            ' is only allowed once an active child link exists.
                            Order_frm.Button7.Enabled = False
                            Order_frm.Button8.Enabled = False
                            Button16.Enabled = False
                            Button18.Enabled = True

                            'ยอดคงค้างให้เก็บที่โต๊ะ ตะกร้า)
                            Order_frm.Text = "โต๊ะ :" & Order_frm.tb_name & _
                                             "  - (รวมบิล) เก็บเงินที่โต๊ะ " & IIf(dt.Rows(0).Item("tablelot_parent") = 0, _
                                                          dt.Rows(0).Item("tableno_parent"), _
                                                          dt.Rows(0).Item("tableno_parent") & "_" & dt.Rows(0).Item("tablelot_parent"))
                        End If
                    End If
                Else
                    ' The picked table is not itself a child, so it becomes the parent directly.
                    Dim sqlchk As String = ""
                    sqlchk = "insert into IncludeBill (tableno_parent,tablelot_parent,tableno_child,tablelot_child,status) " & _
                            "values('" & Table_List.tbname & "'," & Table_List.lotid & _
                            ",'" & Order_frm.t_name & "'," & Order_frm.lotid & ",'A')"
                    ' This follows the same sequence as the branch above: read back the new ID,
                    ' stamp the open orders, switch the buttons and retitle Order_frm. The only
                    ' difference is that the title names the picked table as the payer.
                    If ObjAcc.ExecNonquery(sqlchk) = True Then
                        'ตรงนี้ต้อง Update Packbill_id เป็น Idc ที่ได้บันทึกลงตาราง PackBill Control ไปแล้ว เพื่อใช้ในการอ้างแยกถึงบิล
                        'ที่ดำเนินการผิดพลาดไม่สามารถตัดบิลได้ให้ ทำการล้างบิลที่ แสดงเลขที่บิลเป็น 'บิล' ออกไปด้วย
                        Dim sql1 = "select isnull(max(ID),0) from IncludeBill  " & _
                                   " where tableno_child = @p0 and tablelot_child = @p1 and status ='A'"
                        Dim IncludeID As Integer = 0
                        IncludeID = ObjAcc.ExecScalar(sql1, Order_frm.t_name, Order_frm.lotid)

                        Dim sqlBilltrans As String = "update ordtrans set packbill_id = " & IncludeID & _
                                                " where ordbillto = '" & Order_frm.t_name & "'" & _
                                                " and ordbillto_lotid = " & Order_frm.lotid & _
                                                " and ordstat not in ('จ่าย','ยกเลิก','บิล')"
                        ObjAcc.ExecNonquery(sqlBilltrans)

                        Order_frm.Button7.Enabled = False
                        Order_frm.Button8.Enabled = False
                        Button16.Enabled = False
                        Button18.Enabled = True

                        'ยอดคงค้างให้เก็บที่โต๊ะ ตะกร้า)
                        Order_frm.Text = "โต๊ะ :" & Order_frm.tb_name & _
                                         "  - (รวมบิล) เก็บเงินที่โต๊ะ " & IIf(Table_List.lotid = 0, _
                                                      Table_List.tbname, _
                                                      Table_List.tbname & "_" & Table_List.lotid)
                    End If
                End If
            End If
            '-- แสดงข้อมูลใน Order_Frm และทำการ lock zoom control

            Me.Close()
        Else
            '---ทุกอาหารที่พิมพ์ครัวได้สั่งไว้ในโต๊ะนี้เรียบร้อยแล้ว ไม่สามารถรวมบิลได้จะต้องไป check อาหารใน 
            'แท็บย้อนหลังถึงจะพิมพ์บิลใบใหม่ได้

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the current table may hand its bill over, and shows the reason otherwise.
    ''' Button16 proceeds only on True.
    ''' </summary>
    Public Function check_transaction_available() As Boolean
        ' Only orders in the 'ครัว' or 'ส่ง' statuses are fetched, so a table with no such orders
        ' falls to the last message below.
        Dim sql = "select * from ordtrans where ordbillto = '" & Order_frm.t_name & "'" & _
              " and ordbillto_lotid = " & Order_frm.lotid & _
               " and ordstat in ('ครัว','ส่ง')"
        Dim dt As New DataTable
        dt = ObjAcc.GetDataTable(sql, "")

        ' If Order_frm's title contains the text that marks this table as already paying for
        ' others, the merge is refused. The check uses IndexOf > 0, so the text must appear after
        ' the first character.
        If Order_frm.Text.IndexOf("จ่ายให้โต๊ะ") > 0 Then
            MessageBox.Show("โต๊ะนี้รับชำระค่าอาหารให้โต๊ะอื่นแล้ว ไม่สามารถโยนภาระการชำระเงินให้อีกโต๊ะได้", _
                                       "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        Else
            If dt.Rows.Count > 0 Then
                ' Returns True at the first row whose ordstat is one of the three listed statuses.
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i).Item("ordstat") = "ปกติ" OrElse dt.Rows(i).Item("ordstat") = "ครัว" OrElse dt.Rows(i).Item("ordstat") = "ส่ง" Then
                        Return True
                    End If
                Next
                ' Otherwise this form's own title decides: it passes if it contains either of the
                ' two keywords.
                If Me.Text.IndexOf("จ่าย") >= 0 OrElse Me.Text.IndexOf("รวม") >= 0 Then
                    Return True
                Else
                    MessageBox.Show("ไม่มีรายการอาหารใดอยู่ในสถานะที่รวมบิลได้" & vbCrLf & "กรุณา void ข้อมูลบิลเก่าทิ้ง ก่อนทำการรวมบิล !!", _
                                       "ผลการตรวจสอบ", MessageBoxButtons.OK)
                    Return False
                End If
            Else
                MessageBox.Show("กรุณาสั่งอาหารอย่างน้อย 1 รายการและสั่งพิมพ์ครัว ก่อนทำการรวมบิล !! " & vbCrLf & "รายการที่เช็คบิลแล้วไม่สามารถรวมบิลกับโต๊ะอื่นได้", _
                                       "ผลการตรวจสอบ", MessageBoxButtons.OK)
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Closes a child table whose bill is now carried by a parent. It needs at least one active
    ''' IncludeBill row that names this table as the child.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        '---กดปุ่มปิดโต๊ะรวมบิล ต้องตรวจสอบ หากไม่มีใครรวมบิลเข้ามา จะไม่อนุญาติให้กดปุ่มนี้ได้ในโต๊ะนี้
        Dim strChk = "select count(*) from IncludeBill where tableno_child='" & Order_frm.t_name & "' and tablelot_child = " & Order_frm.lotid & " and status = 'A'"
        Dim iChk As Integer = 0
        iChk = ObjAcc.ExecScalar(strChk)
        If iChk = 0 Then
            MessageBox.Show("ไม่สามารถใช้ปุ่มนี้เพื่อทำการปิดโต๊ะได้ เนื่องจากไม่มีโต๊ะใดจ่ายเงินให้โต๊ะนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim strBill As String
            'Update Memo2 to cope with this ordertranstion cannot to be canceled in one table , if he is packbill from other table
            ' that will still have no bilctrl id in this session
            strBill = "Update ordtrans set memo2 = 'รวมบิลกลับก่อน' where ordbillto = '" & Order_frm.t_name & "'" & _
                       " and ordbillto_lotid = " & Order_frm.lotid & " "
            ' memo2 is set to the marker text on every order of this table, whatever its status.
            ObjAcc.ExecNonquery(strBill)

            'ตรวจสอบก่อน ว่าโต๊ะตัวเอง ถูกฝากชำระไว้ที่โต๊ะไหนหรือไม่
            Dim strupdatePack As String = ""
            ' The link becomes 'H'. The parent's Button17 counts 'H' rows as belonging to children
            ' that have already left, and will not cancel them.
            strupdatePack = "Update IncludeBill set status = 'H' where  tableno_child='" & Order_frm.t_name & "' and tablelot_child = " & Order_frm.lotid & _
                            " and status = 'A'"
            ObjAcc.ExecNonquery(strupdatePack)

            ' Active split-lot rows for this table and lot are marked 'D'.
            ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & Order_frm.t_name & "'  and Lotnum = " & Order_frm.lotid & " and Lot_status = 'A'")

            ' The table is closed under its display name (name, or name_lot). The table map is
            ' then shown, and both this form and Order_frm are closed.
            ObjAcc.close_table(IIf(Order_frm.lotid = 0, Order_frm.t_name, Order_frm.t_name & "_" & Order_frm.lotid))
            Table_frm.Show()
            Me.Close()
            Order_frm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancels a bill merge. If the current table is a parent, it releases all of its active
    ''' children; otherwise it releases only its own link as a child.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim sql As String
        Dim strChk As String
        Dim tbchild As String = ""
        Dim lotid As Integer = 0
        Dim lotchk As Integer = 0
        '**ตรวจสอบก่อนว่าเรารวมบิลเข้ามาหรือไม่
        strChk = "select count(*) from IncludeBill where tableno_parent = '" & Order_frm.t_name & "' and tablelot_parent = " & Order_frm.lotid & " and status in ('A','H') "
        lotchk = 0
        lotchk = ObjAcc.ExecScalar(strChk)

        ' The parent's table and lot are held in tbchild and lotid. The child query leaves out any
        ' row where child and parent are the same table and lot.
        If lotchk > 0 Then
            tbchild = Order_frm.t_name
            lotid = Order_frm.lotid
            'ค้นหาโต๊ะที่รวมบิลกับเราทั้งหมด
            sql = "select * from IncludeBill  where  tableno_parent='" & tbchild & "' and tablelot_parent = " & lotid & _
                          " and status in ('A') " & _
                          "and (tableno_child <> '" & tbchild & "' or tablelot_child <> " & lotid & ")"
            Dim dt As New DataTable
            dt = ObjAcc.GetDataTable(sql, "")

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim sqlchk_ordtrans As String
                    Dim tblname As String
                    ' Distinct bill number and packbill_id pairs are read from the child's orders
                    ' that are neither paid nor cancelled, so each bill is voided once.
                    sqlchk_ordtrans = "select distinct ordbill,packbill_id from ordtrans where ordbillto = '" & dt.Rows(i).Item("tableno_child") & "' and ordbillto_lotid = " & dt.Rows(i).Item("tablelot_child") & " and ordstat not in ('จ่าย','ยกเลิก') "
                    'ตรวจสอบว่า Order ของ ordbill ของโต๊ะนี้ มีอะไรบ้าง โดยที่ Ordtrans.Packbill_id = IncludeBill.id
                    Dim dt1 As New DataTable
                    dt1 = ObjAcc.GetDataTable(sqlchk_ordtrans, "")
                    If dt1.Rows.Count > 0 Then
                        'ต้อง void bilctrl ในเฉพาะโต๊ะที่รวมบิลตัวนี้ ไม่ Void bilctrl เก่อ
                        For j As Integer = 0 To dt1.Rows.Count - 1
                            ' Only pairs where both the bill number and packbill_id are above 0
                            ' are voided. A bill number of 0 means the bill was already voided.
                            If dt1.Rows(j).Item("ordbill") > 0 And dt1.Rows(j).Item("packbill_id") > 0 Then '---ถ้า bill = 0 แสดงว่าสั่งพัก void ไปแล้ว
                                ' The bill is marked cancelled, with a fixed reason, the server
                                ' time and the first entry of ShareValue.UserDetail as the user.
                                tblname = "update billctrl SET billctrl.bilstatus = 'ยกเลิก', " & _
                                                       "bilcclrs = 'ยกเลิกรวมบิล', " & _
                                                       "bilccldt = getdate(),  bilcclnm = '" & _
                                                       ShareValue.UserDetail(0) & "'" & _
                                                       " WHERE billid = " & dt1.Rows(j).Item("ordbill")
                                Dim strBill = "Update ordtrans set memo2 = '' where memo2 = 'รวมบิลกลับก่อน' and ordbill = " & dt1.Rows(j).Item("ordbill")
                                ' Orders carrying the memo1 marker go back to 'ครัว', and all
                                ' others to 'ส่ง'. Both updates clear packbill_id for that bill
                                ' number.
                                Dim sqlupdateb As String = "Update ordtrans set ordstat = 'ครัว' ,packbill_id = 0 where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & dt1.Rows(j).Item("ordbill")
                                Dim sqlupdates As String = "Update ordtrans set ordstat = 'ส่ง'  ,packbill_id = 0 where   ( memo1  <>'สั่งเช็คบิลก่อนออกของ'  or memo1  is null) and ordbill = " & dt1.Rows(j).Item("ordbill")
                                ObjAcc.ExecNonquery(tblname)
                                ObjAcc.ExecNonquery(sqlupdateb)
                                ObjAcc.ExecNonquery(sqlupdates)
                            End If
                        Next
                        'Reset ค่า porduct_id ของ ordtrans ออก
                        Dim sqlupdate As String
                        ' Any remaining open orders of the child that still carry this link's ID
                        ' get packbill_id reset to 0. This covers orders that had no bill to void.
                        sqlupdate = "Update ordtrans set packbill_id = 0  where ordstat in ('ปกติ','ครัว','ส่ง')" & _
                                    " and ordbillto = '" & dt.Rows(i).Item("tableno_child") & _
                                    "' and ordbillto_lotid = " & dt.Rows(i).Item("tablelot_child") & "" & _
                                    " and packbill_id = " & dt.Rows(i).Item("id") & ""

                        ObjAcc.ExecNonquery(sqlupdate)
                    End If
                Next
            End If

            Dim sqlchk As String = ""
            ' Only the 'A' links become 'C'. The 'H' links of children that already closed stay as
            ' they are and are reported below.
            sqlchk = "Update IncludeBill set status = 'C' where  tableno_parent='" & Order_frm.t_name & _
                     "' and tablelot_parent = " & Order_frm.lotid & _
                     " and status in ('A')"
            ObjAcc.ExecNonquery(sqlchk)

            Order_frm.check_order_heading()

            'เรียกใช้หมายเลขโต๊ะที่อยู่ใน Order_Trans ของ โต๊ะตัวเองแล้ว แจ้งให้ทราบว่ายกเลิกการรวมบิลส่วนลูกหนี้ 
            '-----------------กรณียกเลิกการรวมบิลแล้ว คุณแจ้งโดยได้ทำการยกเลิกโต๊ะลูกหนี้แล้ว ต้องกลับไปประกาศรวมบิลใหม่ทุกโต๊ะ----------------
            'แจ้ง ข้อความโต๊ะที่ชำระเงินไว้แล้ว 
            Dim sqlchkz = "select case when  tablelot_child<>0 " & _
                          "then tableno_child+'_'+ cast(tablelot_child as varchar) else tableno_child end as A from IncludeBill " & _
                          "where  tableno_parent='" & Order_frm.t_name & "' and tablelot_parent = " & Order_frm.lotid & _
                          " and status in ('H')"
            Dim dtz As New DataTable
            dtz = ObjAcc.GetDataTable(sqlchkz, "")

            Dim strText As String = ""
            ' The closed children's display names are joined with commas, for example "T3,T7_1".
            ' The message appears only when at least one exists.
            If dtz.Rows.Count > 0 Then
                For i As Integer = 0 To dtz.Rows.Count - 1
                    If i = 0 Then
                        strText = dtz.Rows(i).Item("A")
                    Else
                        strText = strText & "," & dtz.Rows(i).Item("A")
                    End If
                Next
                MsgBox("ไม่อนุญาติให้ยกเลิกการรวมบิล สำหรับโต๊ะ " & strText & " ที่ลุกกลับไปแล้ว")
            End If
            '-----------------------------------------------------------------------
        Else '--ลูกหนี้ยกเลิก

            ' Child branch. The parent table and lot read here are not used by the statements that
            ' follow.
            tbchild = Order_frm.parant_table
            lotid = Order_frm.parent_lot
            ' ---สำหรับลูกหนี้ ยกเลิกการชำระเงิน แบบนี้ อาหาร Packbill_id จะต้องถูก Reset ออกด้วย
            Dim sqlchk_ordtrans As String
            sqlchk_ordtrans = "select distinct ordbill,packbill_id from ordtrans where ordbillto = '" & Order_frm.t_name & "' and ordbillto_lotid =  " & Order_frm.lotid & " and ordstat not in ('จ่าย','ยกเลิก') "
            'ตรวจสอบว่า Order ของ ordbill ของโต๊ะนี้ มีอะไรบ้าง โดยที่ Ordtrans.Packbill_id = IncludeBill.id
            Dim dt1 As New DataTable
            dt1 = ObjAcc.GetDataTable(sqlchk_ordtrans, "")
            If dt1.Rows.Count > 0 Then
                'ต้อง void bilctrl ในเฉพาะโต๊ะที่รวมบิลตัวนี้ ไม่ Void bilctrl เก่อ
                Dim tblname As String

                For j As Integer = 0 To dt1.Rows.Count - 1
                    ' The rule is the same as in the parent branch: only bills with both a bill
                    ' number and a packbill_id are voided.
                    If dt1.Rows(j).Item("ordbill") > 0 And dt1.Rows(j).Item("packbill_id") > 0 Then '---ถ้า bill = 0 แสดงว่าสั่งพัก void ไปแล้ว

                        tblname = "update billctrl SET billctrl.bilstatus = 'ยกเลิก', " & _
                                               "bilcclrs = 'ยกเลิกรวมบิล', " & _
                                               "bilccldt = getdate(),  bilcclnm = '" & _
                                               ShareValue.UserDetail(0) & "'" & _
                                               " WHERE billid = " & dt1.Rows(j).Item("ordbill")
                        Dim strBill = "Update ordtrans set memo2 = '' where  memo2 = 'รวมบิลกลับก่อน' and ordbill = " & dt1.Rows(j).Item("ordbill")

                        ' These status updates touch every order on the bill number without
                        ' clearing packbill_id. The two updates that follow clear packbill_id, but
                        ' only for this table's own orders on that bill.
                        Dim sqlupdateb As String = "Update ordtrans set ordstat = 'ครัว' " & _
                                                    " where   memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & dt1.Rows(j).Item("ordbill")
                        Dim sqlupdates As String = "Update ordtrans set ordstat = 'ส่ง'  " & _
                                                    " where   ( memo1  <>'สั่งเช็คบิลก่อนออกของ'  or memo1  is null) and ordbill = " & dt1.Rows(j).Item("ordbill")

                        '-- แยกให้เพราะอาหาร คนสั่ง อาจจะ Void ส่วนตัวไปแล้ว หรือ อาจจะเป็นรายการอาหารของคนรวมบิลมาใหม่
                        Dim sqlchkrun2 As String = "Update ordtrans set packbill_id = 0" & _
                                                      " where  ordbillto = '" & Order_frm.t_name & "'" & _
                                                      " and ordbillto_lotid =  " & Order_frm.lotid & _
                                                      "  and memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & dt1.Rows(j).Item("ordbill")
                        Dim sqlchkrun3 As String = "Update ordtrans set packbill_id = 0" & _
                                                     " where   ordbillto = '" & Order_frm.t_name & "'" & _
                                                     " and ordbillto_lotid =  " & Order_frm.lotid & _
                                                     " and ( memo1  <>'สั่งเช็คบิลก่อนออกของ'  or memo1  is null) and ordbill = " & dt1.Rows(j).Item("ordbill")


                        ' The bill is voided first, then statuses are restored, then this table's
                        ' packbill_id values are cleared.
                        ObjAcc.ExecNonquery(tblname)
                        ObjAcc.ExecNonquery(sqlupdateb)
                        ObjAcc.ExecNonquery(sqlupdates)
                        ObjAcc.ExecNonquery(sqlchkrun2)
                        ObjAcc.ExecNonquery(sqlchkrun3)

                    End If
                Next

                'Update ตำแหน่ง มัดจ่าย ของ ordtrans ให้เป็น 0
                Dim StrZzz As String
                ' This join clears packbill_id on open orders through the active link row. It must
                ' run before that row is set to 'C' below, because the join only matches status
                ' 'A'.
                StrZzz = " UPDATE ordtrans   set packbill_id = 0 " & _
                        "FROM IncludeBill  INNER JOIN ordtrans  ON   (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " & _
                        "AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status = 'A' " & _
                        " and ordstat in ('ปกติ','ครัว','ส่ง') and IncludeBill.tableno_child = '" & Order_frm.t_name & _
                        "' and IncludeBill.tablelot_child = " & Order_frm.lotid & "  "
                ObjAcc.ExecNonquery(StrZzz)
            End If
            '---------------------------------------------------------------------------------

            'ตรวจสอบก่อน ว่าโต๊ะตัวเอง ถูกฝากชำระไว้ที่โต๊ะไหนหรือไม่
            Dim strupdatePack As String = ""
            ' This table's active child link is cancelled, so it no longer hands its bill to any
            ' parent.
            strupdatePack = "Update IncludeBill set status = 'C' where  tableno_child='" & Order_frm.t_name & _
                            "' and tablelot_child = " & Order_frm.lotid & _
                            " and status in ('A') "
            ObjAcc.ExecNonquery(strupdatePack)
            Order_frm.check_order_heading()

        End If

        ' Both branches finish by calling BindOrder on Order_frm with "Load" and then closing this
        ' form.
        Order_frm.BindOrder("Load", 0)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Provides the English captions applied when the language setting is English.
    ''' </summary>
    Dim EngClass As New EngClass
    ''' <summary>
    ''' If the order form's title is longer than 55 characters, it is split onto two lines for
    ''' Label1. A 70-character title becomes the first 55 characters, a line break, and the last 15.
    ''' </summary>
    Private Sub PackBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_PackBill()
        End If
        '-- สร้างตัวแปรขึ้นมา 2 ตัวแปร เพราะตัวแปร Stredit จะเก็บ text บน Order_frm หลังจากคลิกบันทึก ไม่ว่าจะเป็นกรณีปกติ
        '--หรือคลิกตอนแยกมาอาหารถูกโอนไปแล้ว แต่มีอาหาร 1 อย่างถูกทิ้งไว้ ถ้าขึ้นบรรทัดใหม่จำนวน text จะเกินหนึ่งบรรทัด
        Dim strEdit As String = ""
        If Order_frm.Text.Length > 55 Then
            strEdit = Order_frm.Text.Substring(0, 55) & vbCrLf & Order_frm.Text.Substring(55, Order_frm.Text.Length - 55)
        Else
            strEdit = Order_frm.Text
        End If

        Label1.Text = strEdit
        ' Screens at least 1280×1024, or exactly 1280 wide with less height, place the form at x
        ' 620. Anything else uses x 450, including a 1366×768 screen. The y position is always
        ' 300.
        If ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight >= 1024 Then
            Me.Location = New System.Drawing.Point(620, 300)
        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight < 1024 Then
            Me.Location = New System.Drawing.Point(620, 300)
        Else
            Me.Location = New System.Drawing.Point(450, 300)
        End If
    End Sub
End Class
