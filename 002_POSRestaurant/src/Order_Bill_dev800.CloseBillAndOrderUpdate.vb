' Closes a paid bill and settles the table's order records; the methods share the form's tbname,
' lot, tb_l, tb_r and the member (Label5) and staff (t_disper) discount rates. Casheir deducts
' stock for the bill and closes the table lot and merged-bill links once no unpaid orders remain.
' It then closes the customer count through checkcustnum and posts the sales total. SpiltOrder
' copies orders found in both tb_r and tb_l into new order ids, moving kitchen quantities, and
' undoes its inserts on failure. UpdateOrder writes per-line discounts and commission, then marks
' each tb_l order paid under the bill number.
Partial Public Class Order_Bill_dev800
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A zero bill id shows an error and returns before stock, FlagClose or any table record is
    ''' touched; stock is posted out before any closing step.
    ''' </summary>
    Sub Casheir(ByVal billid As Integer)
        '------------คำนวณ Stock-------------
        If billid <> 0 Then
            ObjAcc.stock(billid, "out")
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "POS Restaurant", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlagClose = True

        ' Finds orders for this table and lot that are neither cancelled nor paid, whether billed
        ' directly (rows with memo2 'รวมบิลกลับก่อน' are ignored) or reached through an
        ' IncludeBill link in status A or H where this table is the parent.
        Dim sql As String = "select * from  (select * from tblmast )  A" _
              + " left join  " _
              + "( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  " _
              + " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " _
              + "  union  " _
              + "SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  " _
              + "FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  " _
              + "AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B " _
              + "on A.tblname = B.ordbillto  where ordbillto = " & QuoteText(tbname) & " " _
              + " and ordbillto_lotid = " & lot & ""
        Dim tborder As New DataTable
        tborder = ObjAcc.GetDataTable(sql, "")
        ' An empty result means nothing is still open, so the active split lot for this table and
        ' lot moves from A to D.
        If tborder.Rows.Count = 0 Then
            ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = " & QuoteText(tbname) & " " _
            & " and Lotnum = " & lot & " and Lot_status = 'A'")
        End If
        ' Selects active or held links where this table and lot is the parent, leaving out the
        ' link that points back to itself.
        Dim strinclude As String = "select * from IncludeBill  where  tableno_parent=" & QuoteText(tbname) & " and tablelot_parent = " & lot & "" _
        & " and status in ('A','H') and (tableno_child <> " & QuoteText(tbname) & " or tablelot_child <> " & lot & ")"
        Dim tbx As New DataTable
        Dim valueinclude As String = ""
        tbx = ObjAcc.GetDataTable(strinclude, "")
        If tbx.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To tbx.Rows.Count - 1
                If i = 0 Then
                    ' Each key is ID, child table and child lot, with the lot left off when it is
                    ' 0. For example, ID 5, table "T1" and lot 0 give '5T1', and lot 2 gives '5T1_2'.
                    valueinclude = QuoteText(tbx.Rows(i)("ID") & tbx.Rows(i)("tableno_child") & IIf((tbx.Rows(i)("tablelot_child") = 0), "", "_" & tbx.Rows(i)("tablelot_child")))
                Else
                    ' Later keys are joined with commas so the whole list can sit inside an SQL IN
                    ' clause.
                    valueinclude = valueinclude & "," & QuoteText(tbx.Rows(i)("ID") & tbx.Rows(i)("tableno_child") & IIf((tbx.Rows(i)("tablelot_child") = 0), "", "_" & tbx.Rows(i)("tablelot_child")))
                End If
            Next
        End If
        If Not valueinclude = "" Then
            ' Rebuilds the same key from ordtrans: packbill_id when nonzero, then ordbillto, plus
            ' '_' and the lot when the lot is nonzero. For example, packbill_id 5, table T1 and
            ' lot 2 give '5T1_2', which matches the key built above; only unpaid, uncancelled rows
            ' are counted.
            Dim str As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & valueinclude & " ) and ordstat not in ('จ่าย','ยกเลิก')"
            Dim numrow As Integer = 0
            numrow = ObjAcc.ExecScalar(str)
            ' While any linked child still has open orders the links stay as they are; otherwise
            ' the links where this table is the child and those where it is the parent all move to
            ' C.
            If numrow > 0 Then

            Else
                Dim strupdate As String = ""
                strupdate = "Update IncludeBill set status = 'C' where  tableno_child=" & QuoteText(tbname) & " and tablelot_child = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strupdate)
                Dim strupdateparent As String = ""
                strupdateparent = "Update IncludeBill set status = 'C' where  tableno_parent=" & QuoteText(tbname) & " and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strupdateparent)
            End If
        Else
            ' With no child links, only the links where this table is the parent are closed.
            Dim strupdateparent As String = ""
            strupdateparent = "Update IncludeBill set status = 'C' where  tableno_parent=" & QuoteText(tbname) & " and tablelot_parent = " & lot & " and status in ('A','H')"
            ObjAcc.ExecNonquery(strupdateparent)
        End If
        ' The sales entry uses CInt, so the total is rounded to a whole number with ties going to
        ' the even value: 125.5 posts 126 and 124.5 posts 124.
        Call checkcustnum()
        ObjAcc.CheckCat("ยอดขาย")
        ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")
    End Sub

    ''' <summary>
    ''' Counts open orders by ordtableno and ordlot rather than by the billed table, and closes the
    ''' Open customer-count row only when that count is zero.
    ''' </summary>
    Private Sub checkcustnum()
        Dim str As String
        str = "select count(*) from ordtrans where ordtableno = " & QuoteText(tbname) & " and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        Dim resurt As String = ""
        resurt = ObjAcc.ExecScalar(str)
        If resurt > 0 Then Exit Sub
        Dim sql As String = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = " & QuoteText(tbname) & " and Status =  'Open' "
        ObjAcc.ExecNonquery(sql)
    End Sub

    ''' <summary>
    ''' Wraps the text in single quotes and doubles any quote inside it, so O'Neil becomes
    ''' 'O''Neil'; Nothing becomes an empty quoted string.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function
    'แยกรายการอาหาร กรณีที่เปิดบิล 2 บิลในโต๊ะเดียวกัน---------------------------------------------------------
    Function SpiltOrder() As Boolean
        ' AryOrder holds each new order id created so far and kitrows holds each tb_r row index
        ' whose kitchen quantity was reduced, both kept only for undoing work on failure.
        Dim AryOrder As New ArrayList
        Dim kitrows As New ArrayList
        Dim idnew As Integer
        Dim index As Integer
        Dim i As Integer = 0
        For i = 0 To tb_r.Rows.Count - 1
            index = CheckIndex(tb_l, "ordid", tb_r.Rows(i)("ordid"))
            ' Only rows marked fodsusales "N" whose ordid CheckIndex finds in tb_l (a result other
            ' than -1) are split; all other rows are skipped.
            If tb_r.Rows(i)("fodsusales") = "N" And index <> -1 Then
                idnew = 0
                ' idnew is reset to 0 before each call and is then used as the id of the new
                ' order.
                If ObjAcc.NewOrder_ByOLDid(idnew, tb_r.Rows(i)("ordid"), tb_r.Rows(i)("ordqty"), tb_r.Rows(i)("ordprice")) = False Then
                    Dim n As Integer
                    ' On failure, every order created earlier in this run is deleted from kitstat,
                    ' ordtrans_sp and ordtrans, and each reduced kitchen row gets its ordqty back.
                    ' The failing row's own kitchen quantity is never reduced, so it needs no
                    ' restore.
                    For n = 0 To AryOrder.Count - 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", AryOrder(n))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & AryOrder(n))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & AryOrder(n))
                    Next
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k)("ordqty"), tb_r.Rows(k)("ordid"))
                    Next
                    Return False
                Else

                    ' Kitchen rows are moved only for orders still in kitchen status and only when
                    ' the kitchen display setting is "Y".
                    If tb_r.Rows(i)("ordstat") = "ครัว" Then
                        If ShareValue.Show_Kitchen = "Y" Then
                            ' Takes the moved quantity off the original kitchen row; an original
                            ' of 5 with 2 moved leaves 3.
                            Dim sbstr As String = "Update kitstat  set  kstqty = kstqty - " & tb_r.Rows(i)("ordqty") & " WHERE kstordid = " & tb_r.Rows(i)("ordid")
                            ObjAcc.ExecNonquery(sbstr)
                            kitrows.Add(i)
                            ' Adds a kitchen row for the new order when its food is not a set
                            ' menu; the next insert covers set menus using fodsetname, so the
                            ' fodgrp conditions let at most one of the two match.
                            Dim sBsql As String = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', " _
                                           & "ordqty, ordtype,ordid_parent " _
                                               & " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " _
                                               & " WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "
                            sBsql = sBsql.Replace("<ordid>", idnew)
                            ObjAcc.ExecNonquery(sBsql)

                            Dim sBsql2 As String = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent " _
                                              & " FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid " _
                                              & " WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                            sBsql2 = sBsql2.Replace("<ordid>", idnew)
                            ObjAcc.ExecNonquery(sBsql2)
                        End If
                    End If

                    AryOrder.Add(idnew)
                End If
            Else

            End If
        Next
        ' Returns True also when no row qualified for splitting.
        Return True
    End Function

    Function UpdateOrder(ByVal nBill As Integer) As Boolean

        Dim i As Integer = 0
        Dim Disper As Double = 0 '% ส่วนลดพนักงาน
        Dim Dismember As Double = 0 '% ส่วนลดสมาชิก
        Dim Com As Double = 0
        Dim Disbath As Decimal = 0
        For i = 0 To tb_l.Rows.Count - 1
            ' Both amounts restart at zero for each line, so a line without fdiscount "Y" is
            ' written with no discount.
            Disper = 0
            Dismember = 0
            If tb_l.Rows(i)("fdiscount") = "Y" Then
                ' When staff and member rates together reach the line's cap fodprom, the total is
                ' limited to the cap, with the member rate applied first and staff getting the
                ' rest. Member 10, staff 15, cap 20 and price 100 give Dismember 10 and Disper 10.
                If CDec(t_disper.Text) + CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                    Disbath += (tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice")
                    If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                        If CInt(Label5.Text) >= tb_l.Rows(i)("fodprom") Then
                            Dismember = Math.Ceiling(Dismember + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice")))
                            Disper += 0
                        ElseIf CInt(Label5.Text) < tb_l.Rows(i)("fodprom") Then
                            Dismember = Math.Ceiling(Dismember + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice")))
                            If CDec(t_disper.Text) >= tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                Disper = Math.Ceiling(Disper + (((tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i)("ordprice")))
                            ElseIf CDec(t_disper.Text) < tb_l.Rows(i)("fodprom") - CInt(Label5.Text) Then
                                Disper = Math.Ceiling(Disper + (CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice"))
                            End If
                        End If
                    ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                        Dismember = Math.Ceiling(Dismember + (tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                        Disper += 0
                    ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                        Dismember += 0
                        Disper = Math.Ceiling(Disper + (tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                    End If
                Else
                    ' Below the cap each rate applies in full and is rounded up: staff 5, member 3
                    ' and price 99 give Disper ceil(4.95) = 5 and Dismember ceil(2.97) = 3.
                    Disbath += (CDec(t_disper.Text) + CInt(Label5.Text)) / 100 * (tb_l.Rows(i)("ordprice"))
                    Disper = Math.Ceiling(Disper + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice")))
                    Dismember = Math.Ceiling(Dismember + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice")))
                End If

            End If

            ' A null commission rate on the food is read as 0.
            Dim sqlcom As String = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp from fodmast where fodid = " & tb_l.Rows(i)("ordfood")
            Dim tbcom As New DataTable
            Dim Commission_emp As Integer = 0
            If ShareValue.show_Commission = "Y" Then
                tbcom = ObjAcc.GetDataTable(sqlcom, "")
                If tbcom.Rows.Count > 0 Then
                    Commission_emp = tbcom.Rows(0)("Commission_emp")
                End If
                If ShareValue.Com_after_discount = "Y" Then
                    ' Commission can be taken after discounts: price 100, discounts 10 and 10 and
                    ' rate 5 give 4.00.
                    Com = Format(CDbl(((tb_l.Rows(i)("ordprice") - Disper - Dismember) * Commission_emp) / 100), "00.00")
                Else
                    Com = Format(CDbl((tb_l.Rows(i)("ordprice") * Commission_emp) / 100), "00.00")
                End If
            End If
            ' Discounts and commission are stored only on lines in status ส่ง or ครัว.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & Com & " , dis_percent = " & Disper & ", dis_member = " & Dismember & "  where ordstat in ('ส่ง','ครัว') and ordid = " & tb_l.Rows(i)("ordid"))
            ' The first update marks paid every line that is neither paid nor in the kitchen.
            ' Because it runs first, the next update can only reach kitchen lines, which are
            ' marked paid with the note in memo1.
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i)("ordqty") & ", ordprice = " & tb_l.Rows(i)("ordprice") & " , ordstat = 'จ่าย' where ordstat not in ('จ่าย','ครัว') and ordid = " & tb_l.Rows(i)("ordid"))
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i)("ordqty") & ", ordprice = " & tb_l.Rows(i)("ordprice") & " , ordstat = 'จ่าย' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat <> 'จ่าย' and ordid = " & tb_l.Rows(i)("ordid"))
        Next
        ' Always returns True; the updates report no failure here.
        Return True
    End Function


    ''' <summary>
    ''' Clears the member rate to 0 and recalculates, so only the staff discount remains.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label5.Text = 0
        CalDiscount()

    End Sub

    ''' <summary>
    ''' Looks up the member's discount rate through its member type, trimming the id and doubling
    ''' quotes. A match fills the id, name and rate; no match sets the rate to 0 and warns. Both
    ''' paths then call CalDiscount so the totals follow the result.
    ''' </summary>
    Private Sub finddiscount(ByVal memberno As String)
        Dim sql As String = "SELECT Member.MemberID, Member.FullName, PrivilegeMember.BuyRateDiscount " _
                & " FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType " _
                & " where MemberID = '" & Trim(memberno).Replace("'", "''") & "' "

        Dim tb As New DataTable
        tb = ObjAcc.GetDataTable(sql, "")
        If tb.Rows.Count > 0 Then
            txt_idm.Text = memberno
            txt_namem.Text = tb.Rows(0)("FullName")
            Label5.Text = tb.Rows(0)("BuyRateDiscount")
            CalDiscount()

        Else
            Label5.Text = 0
            MessageBox.Show("สมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalDiscount()
        End If
    End Sub
End Class
