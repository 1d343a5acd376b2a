' Closes a restaurant bill and writes its orders back to the database, with every read and write
' going through ObjAcc queries keyed on the form's tbname and lot fields. Casheir runs once a bill
' number exists: it moves stock out, closes the table's split lot and its merged-bill links when
' no unpaid orders remain, closes the customer-count record, then books the bill total as a sales
' entry. SpiltOrder copies the tb_r lines that are also in tb_l into new orders and re-queues
' their kitchen tickets, deleting the copies it made earlier in the run if a later copy fails.
' UpdateOrder walks tb_l, splits each line's discount into a manual part and a member part, stores
' the commission and marks the line paid under nBill. finddiscount and Button3 set the member rate
' held in Label5 and recompute through CalDiscount.
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A billid of 0 shows an error and returns before any write, so FlagClose and the database
    ''' stay untouched; otherwise stock is moved out before anything else.
    ''' </summary>
    Public Sub Casheir(ByVal billid As Integer)
        If billid <> 0 Then
            ObjAcc.stock(billid, "out")
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "POS Restaurant", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim stmt, st1 As String
        Dim tb As DataTable
        ' Set as soon as closing starts, whatever the later steps find.
        FlagClose = True

        ' Lists orders that are neither 'ยกเลิก' nor 'จ่าย' and that are billed to this table and
        ' lot, either directly or through an active ('A' or 'H') IncludeBill link in which this
        ' table is the parent. Rows with memo2 = 'รวมบิลกลับก่อน' are excluded; because the WHERE
        ' clause tests B's columns, the left join keeps only matched rows.
        stmt = "select * from  (select * from tblmast )  A left join  " _
            & "( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
            & "  union " _
            & " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto  where ordbillto = '" & SqlText(tbname) & "' " _
            & " and ordbillto_lotid = " & lot & ""
        tb = New DataTable
        ' Replaces the empty table created on the line above.
        tb = ObjAcc.GetDataTable(stmt, "")

        '<<<<เก็บยอด
        If tb.Rows.Count = 0 Then
            ' With no open orders left, this table's 'A' split lot for the current lot number is
            ' set to 'D'.
            ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tbname) & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
        End If

        '>>>>
        st1 = "select * from IncludeBill  where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & SqlText(tbname) & "' or tablelot_child <> " & lot & ")"

        ' tb1 receives the active links in which this table and lot is the parent, excluding any
        ' link that points back at the same table and lot.
        Dim tb1 As DataTable = New DataTable
        Dim select_child As String = ""
        '>>เช็คบิลเรียงเข้าไป
        tb1 = ObjAcc.GetDataTable(st1, "")
        If tb1.Rows.Count > 0 Then
            For i As Integer = 0 To tb1.Rows.Count - 1
                If i = 0 Then
                    ' Builds a quoted key of link ID, child table and "_lot" when the lot is
                    ' nonzero; for example, ID 12, child "T5", lot 2 gives '12T5_2', and lot 0
                    ' gives '12T5'.
                    select_child = "'" & tb1.Rows(i).Item("ID") & tb1.Rows(i).Item("tableno_child") & IIf(tb1.Rows(i).Item("tablelot_child") = 0, "", "_" & tb1.Rows(i).Item("tablelot_child")) & "'"
                Else
                    select_child = select_child & ",'" & tb1.Rows(i).Item("ID") & tb1.Rows(i).Item("tableno_child") & IIf(tb1.Rows(i).Item("tablelot_child") = 0, "", "_" & tb1.Rows(i).Item("tablelot_child")) & "'"
                End If
            Next
        End If
        If select_child <> "" Then
            Dim st_sel As String
            Dim Cnum As Integer = 0
            ' Builds the same key form from ordtrans (packbill_id only when nonzero, then
            ' ordbillto, then "_lotid" only when nonzero), so an order with packbill_id 12 on T5
            ' lot 2 matches '12T5_2'. It counts the children's orders that are still unpaid.
            st_sel = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & select_child & " ) and ordstat not in ('จ่าย','ยกเลิก')"
            Cnum = ObjAcc.ExecScalar(st_sel)
            ' While any child order is still open, the links stay as they are.
            If Cnum > 0 Then
            Else
                Dim st_close As String = ""
                ' Closes the links where this table is the child, then those where it is the
                ' parent.
                st_close = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tbname) & "' and tablelot_child = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(st_close)
                Dim st3_pa As String = ""
                '--<<เปิดโต๊ะลูก
                st3_pa = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(st3_pa)
                '---->>
            End If
        Else
            ' With no child links found, only the parent-side links are closed.
            Dim st3_pa As String = ""
            '--<<เปิดโต๊ะลูก
            st3_pa = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
            ObjAcc.ExecNonquery(st3_pa)
            '---->>
        End If


        '----<<นับลูกค้าเพิ่ม
        checkcustnum()
        '---->>
        '<<<<เพิ่มแคทเทอรี่เป็นค่าแรก
        ObjAcc.CheckCat("ยอดขาย")

        ' CInt rounds a fractional total to the nearest whole number, with .5 going to the even
        ' value, and throws on non-numeric text.
        ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")

    End Sub
    ''' <summary>
    ''' Counts unpaid orders by ordtableno and ordlot rather than by the billing columns, and closes
    ''' the 'Open' tbCustNum row only when that count is zero.
    ''' </summary>
    Private Sub checkcustnum()
        Dim st_cust_num As String = "select count(*) from ordtrans where ordtableno = '" & SqlText(tbname) & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        Dim Cnum As String = ""
        Cnum = ObjAcc.ExecScalar(st_cust_num)
        If Cnum > 0 Then

        Else
            Dim updatestatus As String = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & SqlText(tbname) & "' and Status =  'Open' "
            ObjAcc.ExecNonquery(updatestatus)
        End If
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, for example A'1
    ''' becomes A''1; Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Public Function SpiltOrder() As Boolean
        Dim OBJID As New ArrayList
        Dim kitrows As New ArrayList
        Dim i As Integer
        Dim j As Integer
        Dim ck_index As Integer
        Dim ordbil As Integer
        For i = 0 To tb_r.Rows.Count - 1
            ' A row is copied only when fodsusales is "N" and CheckIndex does not return -1 for
            ' its ordid in tb_l.
            ck_index = CheckIndex(tb_l, "ordid", CInt(tb_r.Rows(i).Item("ordid")))
            If tb_r.Rows(i).Item("fodsusales") = "N" And ck_index <> -1 Then
                ' ordbil is reset before each call, and after the call it is used as the new
                ' order's id in the kitchen inserts and in OBJID.
                ordbil = 0
                If ObjAcc.NewOrder_ByOLDid(ordbil, tb_r.Rows(i).Item("ordid"), CDec(tb_r.Rows(i).Item("ordqty")), CDec(tb_r.Rows(i).Item("ordprice"))) = False Then
                    ' On failure, every order created earlier in this run is removed from kitstat,
                    ' ordtrans_sp and ordtrans. The quantities taken off the original tickets
                    ' (rows in kitrows) are then added back; the current row's ticket was not yet
                    ' reduced, so it needs nothing.
                    For j = 0 To OBJID.Count - 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", OBJID.Item(j))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & OBJID.Item(j))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & OBJID.Item(j))
                    Next
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k).Item("ordqty"), tb_r.Rows(k).Item("ordid"))
                    Next
                    Return False
                End If
                ' Only lines in 'ครัว' with the kitchen display on get ticket changes: the
                ' original ticket loses the moved quantity and new tickets are inserted for the
                ' new order.
                If tb_r.Rows(i).Item("ordstat") = "ครัว" Then
                    If ShareValue.Show_Kitchen = "Y" Then
                        Dim state As String
                        state = "Update kitstat  set  kstqty = kstqty - " & tb_r.Rows(i).Item("ordqty") & " WHERE kstordid = " & tb_r.Rows(i).Item("ordid")
                        ObjAcc.ExecNonquery(state)
                        ' Remembers the row so a later failure can restore its ticket quantity.
                        kitrows.Add(i)

                        Dim stateD As String
                        stateD = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " _
                               & " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent " _
                               & " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " _
                               & " WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว' " _
                               & " and fodmast.fodgrp <> 'อาหารชุด' "
                        ' The first insert covers foods outside the 'อาหารชุด' group; the second,
                        ' through fodsetmast, covers set items of the same new order.
                        stateD = stateD.Replace("<ordid>", ordbil)
                        ObjAcc.ExecNonquery(stateD)

                        'ถ้าเป็นชุด
                        Dim stateD_set As String
                        stateD_set = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " _
                               & " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent " _
                               & " FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid " _
                               & " WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                        stateD_set = stateD_set.Replace("<ordid>", ordbil)
                        ObjAcc.ExecNonquery(stateD_set)
                    End If
                End If
                ' Added for every copied line, kitchen or not, so a rollback deletes all of them.
                OBJID.Add(ordbil)
            End If
        Next
        Return True
    End Function
    Public Function UpdateOrder(ByVal nBill As Integer) As Boolean
        Dim i As Integer
        Dim Discountman As Double = 0
        Dim VatDiscount As Double = 0
        Dim res_com As Double = 0
        Dim discount_commion_show As Decimal = 0
        For i = 0 To tb_l.Rows.Count - 1
            ' Discounts are reset for each row; res_com is not, but when show_Commission is "Y" it
            ' is recomputed on every row, and otherwise it stays 0.
            Discountman = 0
            VatDiscount = 0
            ''<<นับเฉพาะส่วนลด

            ''<<<<คิดส่วนกำไร.                                                                  ลดจากบิล                     ลดจากการคีย์ยอด
            If tb_l.Rows(i).Item("fdiscount") = "Y" Then 'ตรวจสอบลดราคา ที่ติ๊กว่าข้าม Vat และ C.com ไว้ด้วยหรือไม่
                ' t_disper is the manual percent and Label5 the member percent. When their sum
                ' reaches the item's fodprom cap, the discount is limited to fodprom, with the
                ' member share taken first. For example, with fodprom 20, member 10, manual 15 and
                ' price 100: VatDiscount = 10 and Discountman = ceil(10% of 100) = 10.
                If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then 'ถ้าส่วนลดรวม >= ยอดลด ลดในรายการ
                    discount_commion_show += ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                    If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                        If CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                            ' The member rate alone covers the cap, so the whole capped amount
                            ' goes to VatDiscount.
                            VatDiscount = Math.Ceiling(VatDiscount + (((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))))
                            Discountman = Discountman + 0
                        ElseIf CInt(Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                            VatDiscount = Math.Ceiling(VatDiscount + (((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))))
                            If CDec(t_disper.Text) >= (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                Discountman = Math.Ceiling(Discountman + (((tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")))
                            ElseIf CDec(t_disper.Text) < (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                Discountman = Math.Ceiling(Discountman + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                            End If
                        End If
                    ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then 'หาลดบิลอย่างเดียว
                        ' Member discount only: the full capped amount goes to the member part.
                        VatDiscount = Math.Ceiling(VatDiscount + (((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))))
                        Discountman = Discountman + 0
                    ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then 'หากรายการอย่างเดียว
                        VatDiscount = VatDiscount + 0
                        Discountman = Math.Ceiling(Discountman + (((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))))

                    End If
                Else 'ลดแยก

                    ' Below the cap, each part is applied in full and rounded up; for example,
                    ' price 99, manual 5 and member 3 give Discountman = ceil(4.95) = 5 and
                    ' VatDiscount = ceil(2.97) = 3.
                    discount_commion_show = discount_commion_show + ((((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")))
                    Discountman = Math.Ceiling(Discountman + (((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))))
                    VatDiscount = Math.Ceiling(VatDiscount + (((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))))
                    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<อัพเดท discount_percent  คิดส่วนลดแบบคิดจากฐาน Commission ของรายการ
                End If
            End If
            ''---->>>

            '<<<<< อัพเดท Commission ของ Ordertrans>>>>>>
            Dim st_rate_com As String = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp from fodmast where fodid = " & tb_l.Rows(i).Item("ordfood")
            Dim tb_rate As New DataTable
            ' Com_emp is an Integer, so a fractional rate from fodmast is rounded on assignment.
            Dim Com_emp As Integer = 0
            If ShareValue.show_Commission = "Y" Then
                tb_rate = ObjAcc.GetDataTable(st_rate_com, "")

                If tb_rate.Rows.Count > 0 Then
                    Com_emp = tb_rate.Rows(0).Item("Commission_emp")
                End If
                If ShareValue.Com_after_discount = "Y" Then
                    ' With Com_after_discount, commission is based on the price less both
                    ' discounts; for example, (100 - 10 - 10) * 5 / 100 = 4. Format returns text,
                    ' which is converted back to Double.
                    res_com = Format(CDbl((((tb_l.Rows(i).Item("ordprice") - Discountman) - VatDiscount) * Com_emp) / 100), "00.00")
                Else
                    res_com = Format(CDbl((tb_l.Rows(i).Item("ordprice") * Com_emp) / 100), "00.00")
                End If
            End If
            ' This must run before the next update: it only matches rows still in 'ส่ง' or
            ' 'ครัว', and the next two statements set them to 'จ่าย'.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & res_com & " , dis_percent = " & Discountman & ", dis_member = " & VatDiscount & "  where ordstat in ('ส่ง','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))
            ' Pays lines that are not yet paid and not in 'ครัว'. The next statement then catches
            ' the remaining unpaid lines, which are the kitchen ones, and also tags them in memo1;
            ' in the reverse order every line would get the tag.
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' where ordstat not in ('จ่าย','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid") & "")
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat <> 'จ่าย' and ordid = " & tb_l.Rows(i).Item("ordid") & "")
        Next
        ' Returns True whatever the updates affected.
        Return True
    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the member rate before recalculating, so CalDiscount sees 0.
        Label5.Text = 0
        CalDiscount()
    End Sub
    ''' <summary>
    ''' Looks up the member's BuyRateDiscount through their member type; the ID is trimmed and its
    ''' quotes doubled before going into the query.
    ''' </summary>
    Private Sub finddiscount(ByVal memberno As String)
        Dim stmt As String = "SELECT Member.MemberID, Member.FullName, PrivilegeMember.BuyRateDiscount " _
                          & " FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType" _
                          & " where MemberID = '" & Trim(memberno).Replace("'", "''") & "' "
        Dim tb As New DataTable
        tb = ObjAcc.GetDataTable(stmt, "")
        If tb.Rows.Count > 0 Then
            txt_idm.Text = memberno
            txt_namem.Text = tb.Rows(0).Item("FullName")
            Label5.Text = tb.Rows(0).Item("BuyRateDiscount")
            CalDiscount()
        Else
            ' For an unknown member the rate is reset to 0 and totals are recomputed, but txt_idm
            ' and txt_namem keep their previous values.
            Label5.Text = 0
            MessageBox.Show("สมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CalDiscount()
        End If
    End Sub
End Class
