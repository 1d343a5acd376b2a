' Settles a table's bill at checkout and keeps the order, kitchen, stock and merged-bill tables
' consistent with it. Casheir runs after the bill exists: it moves stock out, retires the table
' lot and its merged-bill links once nothing is left open, closes the customer count, and books
' the sales total. SpiltOrder copies selected lines from tb_r into new orders and moves their
' kitchen rows, undoing its own inserts on failure. UpdateOrder prices each tb_l line with its
' discounts and commission and marks it paid under the bill number. finddiscount and Button3 set
' the member rate in Label5 that UpdateOrder reads.
Imports System.Data.OleDb
Imports POS_Restaurant.Manage
Imports System.Data
Partial Public Class Order_Bill_dev1024
    Inherits System.Windows.Forms.Form

#Region "function"

    ''' <summary>
    ''' Because billid is an Integer, comparing it with Nothing compares it with 0, so a zero id
    ''' shows the message and stops before any stock or status change.
    ''' </summary>
    Sub Casheir(ByVal billid As Integer)
        If billid <> Nothing Then
            ObjAcc.stock(billid, "out")
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "POS Restaurant", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        ' FlagClose is set only after the stock-out call succeeds in being reached, so a rejected
        ' zero id leaves it unchanged.
        FlagClose = True

        Dim sqlchk As String
        ' Looks for orders on this table and lot that are not 'ยกเลิก' or 'จ่าย', either billed to
        ' it directly or billed to a child table merged into it through an IncludeBill link in
        ' status A or H; rows whose memo2 is 'รวมบิลกลับก่อน' are not counted.
        sqlchk = "select * from  (select * from tblmast )  A left join  ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'    union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto  where ordbillto = '" & Replace(tbname, "'", "''") & "'  and ordbillto_lotid = " & lot & ""
        Dim tb_chk As New DataTable
        tb_chk = ObjAcc.GetDataTable(sqlchk, "")
        ' Only when no such open order remains is the active split lot for this table moved from
        ' status 'A' to 'D'.
        If tb_chk.Rows.Count = 0 Then
            With ObjAcc
                .ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & Replace(tbname, "'", "''") & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
            End With
        End If

        Dim count_qry As String
        ' Lists the other tables or lots merged into this one that are still linked in status A or
        ' H; the row for the table itself is excluded.
        count_qry = "select * from IncludeBill  where  tableno_parent='" & Replace(tbname, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & Replace(tbname, "'", "''") & "' or tablelot_child <> " & lot & ")"

        Dim tb_tmp1 As New DataTable
        Dim strid As String = ""
        tb_tmp1 = ObjAcc.GetDataTable(count_qry, "")
        If tb_tmp1.Rows.Count > 0 Then
            For i As Integer = 0 To tb_tmp1.Rows.Count - 1
                If i = 0 Then
                    ' Builds a key from link ID, child table and child lot in the same shape as
                    ' the SQL below; for example ID 5, table T3, lot 2 gives '5T3_2', and lot 0
                    ' gives '5T3'.
                    strid = "'" & Replace(CStr(tb_tmp1.Rows(i).Item("ID") & tb_tmp1.Rows(i).Item("tableno_child") & IIf(tb_tmp1.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_tmp1.Rows(i).Item("tablelot_child"))), "'", "''") & "'"
                Else
                    strid &= ",'" & Replace(CStr(tb_tmp1.Rows(i).Item("ID") & tb_tmp1.Rows(i).Item("tableno_child") & IIf(tb_tmp1.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_tmp1.Rows(i).Item("tablelot_child"))), "'", "''") & "'"
                End If
            Next
        End If

        If strid <> "" Then
            ' Rebuilds the same key on ordtrans, with packbill_id prefixed only when it is
            ' non-zero, and counts unpaid, uncancelled orders that belong to any listed child.
            Dim sql_head As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & strid & " ) and ordstat not in ('จ่าย','ยกเลิก')"
            Dim open_count As Integer = 0
            open_count = ObjAcc.ExecScalar(sql_head)
            ' While a merged child still has open orders, all links are left active so that child
            ' can still be billed.
            If open_count > 0 Then
            Else
                Dim strchild As String = ""
                ' With every child settled, links where this table is the child are closed along
                ' with links where it is the parent.
                strchild = "Update IncludeBill set status = 'C' where  tableno_child='" & Replace(tbname, "'", "''") & "' and tablelot_child = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strchild)

                Dim strhead As String = ""
                strhead = "Update IncludeBill set status = 'C' where  tableno_parent='" & Replace(tbname, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strhead)
            End If
        Else
            ' With no merged children, only the links where this table is the parent are closed.
            Dim strhead As String = ""
            strhead = "Update IncludeBill set status = 'C' where  tableno_parent='" & Replace(tbname, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H')"
            ObjAcc.ExecNonquery(strhead)
        End If

        checkcustnum()
        ObjAcc.CheckCat("ยอดขาย")
        ' The total is rounded to a whole number by CInt before being posted under the sales
        ' category that CheckCat is called with just before.
        ObjAcc.insert_account(CStr(CInt(t_total.Text)), "ยอดขาย", "หมายเลขบิล :" & billid, "I")
    End Sub


    ''' <summary>
    ''' Closes the open customer count for this table and lot, but only when no unpaid, uncancelled
    ''' order is left on it; the count here uses ordtableno and ordlot rather than the bill-to
    ''' columns.
    ''' </summary>
    Private Sub checkcustnum()
        Dim sqlstring, count_open_tb, sqlstt_Del As String
        sqlstring = "select count(*) from ordtrans where ordtableno = '" & Replace(tbname, "'", "''") & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        count_open_tb = ""
        count_open_tb = ObjAcc.ExecScalar(sqlstring)
        If count_open_tb > 0 Then
            Exit Sub
        End If
        sqlstt_Del = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & Replace(tbname, "'", "''") & "' and Status =  'Open' "
        ObjAcc.ExecNonquery(sqlstt_Del)
    End Sub


    ''' <summary>
    ''' Returns False after undoing its own work when any copy fails, and True otherwise, including
    ''' when tb_r is empty.
    ''' </summary>
    Public Function SpiltOrder() As Boolean
        Dim iparent, inew As Integer
        Dim sqlstt1, sqlstt2 As String
        Dim alparent As New ArrayList
        Dim kitrows As New ArrayList
        For i As Integer = 0 To tb_r.Rows.Count - 1
            ' A row is copied only when its ordid is also found in tb_l and its fodsusales flag is
            ' "N".
            iparent = CheckIndex(tb_l, "ordid", tb_r.Rows(i).Item("ordid"))
            If tb_r.Rows(i).Item("fodsusales") = "N" And iparent <> -1 Then
                inew = 0
                ' The code treats inew as the id of the newly created order, since that id is what
                ' goes into alparent and into the kitchen inserts.
                If Not ObjAcc.NewOrder_ByOLDid(inew, tb_r.Rows(i).Item("ordid"), tb_r.Rows(i).Item("ordqty"), tb_r.Rows(i).Item("ordprice")) Then
                    ' Rollback: every order created earlier in this call is deleted from kitstat,
                    ' ordtrans_sp and ordtrans, so a partial split leaves no copies behind.
                    For ia As Integer = 0 To alparent.Count - 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", alparent(ia))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & alparent(ia))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & alparent(ia))
                    Next
                    ' Restores the quantity taken off each original kitchen row, using the same
                    ' row indexes that were recorded as they were reduced.
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k).Item("ordqty"), tb_r.Rows(k).Item("ordid"))
                    Next
                    Return False
                End If
                If tb_r.Rows(i).Item("ordstat") = "ครัว" Then
                            If ShareValue.Show_Kitchen = "Y" Then
                                ' Reduces the original kitchen row by the moved quantity, and
                                ' records the index so a later failure can add it back.
                                sqlstt1 = "Update kit" & "stat " & " set  kstqty = kstqty - " & tb_r.Rows(i).Item("ordqty") & " WHERE kstordid = " & tb_r.Rows(i).Item("ordid")
                                ObjAcc.ExecNonquery(sqlstt1)
                                kitrows.Add(i)
                                ' Kitchen rows for the new order come from one of two inserts:
                                ' this one covers ordinary foods and uses the order's own name
                                ' field.
                                sqlstt2 = "INSERT INTO kit" & "stat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent  FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid  WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "
                                sqlstt2 = sqlstt2.Replace("<ordid>", inew)
                                ObjAcc.ExecNonquery(sqlstt2)
                                Dim sqlstt3 As String
                                ' This one covers items in group 'อาหารชุด' and takes the name
                                ' from fodsetmast, so each new order gets rows from only the
                                ' insert that matches its group.
                                sqlstt3 = "INSERT INTO kit" & "stat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent  FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid  WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                                sqlstt3 = sqlstt3.Replace("<ordid>", inew)
                                ObjAcc.ExecNonquery(sqlstt3)
                            End If
                End If
                alparent.Add(inew)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Each tb_l line gets a percent discount (nDiscount) and a member discount (mDiscount); a line
    ''' whose fdiscount is not "Y" gets neither.
    ''' </summary>
    Public Function UpdateOrder(ByVal nBill As Integer) As Boolean
        Dim nDiscount As Double = 0
        Dim mDiscount, com As Double
        Dim mDiscount2 As Decimal = 0
        com = 0
        Dim sql_commission As String
        For i As Integer = 0 To tb_l.Rows.Count - 1
            nDiscount = 0 : mDiscount = 0
            If tb_l.Rows(i).Item("fdiscount") = "Y" Then
                ' When the two rates together reach the line's cap fodprom, the member rate is
                ' applied first and the percent rate fills the rest; for example cap 20, member
                ' 10, percent 15, price 100 gives member 10 and percent 10.
                If (CDec(t_disper.Text) + CInt(Label5.Text)) >= tb_l.Rows(i).Item("fodprom") Then
                    mDiscount2 = mDiscount2 + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                    If CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0 Then
                        If CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                            mDiscount = Math.Ceiling(mDiscount + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                            nDiscount += 0
                        ElseIf CInt(Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                            mDiscount = Math.Ceiling(mDiscount + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                            ' The percent part is the smaller of the entered rate and the room
                            ' left under the cap, each rounded up with Math.Ceiling.
                            If CDec(t_disper.Text) >= (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                nDiscount = Math.Ceiling(nDiscount + (((tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")))
                            ElseIf CDec(t_disper.Text) < (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                nDiscount = Math.Ceiling(nDiscount + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                            End If
                        End If
                    ElseIf CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0 Then
                        mDiscount = Math.Ceiling(mDiscount + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                        nDiscount += 0
                    ElseIf CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0 Then
                        mDiscount += 0
                        nDiscount = Math.Ceiling(nDiscount + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                    End If
                Else
                    ' Below the cap both rates apply in full; for example member 5, percent 5,
                    ' price 100 gives 5 and 5.
                    mDiscount2 = mDiscount2 + ((((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")))
                    nDiscount = Math.Ceiling(nDiscount + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                    mDiscount = Math.Ceiling(mDiscount + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                End If
            End If

            sql_commission = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp from fodmast where fodid = " & tb_l.Rows(i).Item("ordfood")
            Dim tb_TMP As New DataTable
            Dim Commission_emp As Integer = 0
            ' com stays 0 unless commission display is on, and then it is rounded to two decimals,
            ' taken from the price either before or after both discounts as Com_after_discount
            ' decides.
            If ShareValue.show_Commission = "Y" Then
                tb_TMP = ObjAcc.GetDataTable(sql_commission, "")
                If tb_TMP.Rows.Count > 0 Then
                    Commission_emp = tb_TMP.Rows(0).Item("Commission_emp")
                End If
                If ShareValue.Com_after_discount = "Y" Then
                    com = Format(CDbl((tb_l.Rows(i).Item("ordprice") - nDiscount - mDiscount) * Commission_emp / 100), "00.00")
                Else
                    com = Format(CDbl((tb_l.Rows(i).Item("ordprice") * Commission_emp) / 100), "00.00")
                End If
            End If

            ' Discount and commission are written only while the line is still 'ส่ง' or 'ครัว'.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & com & " , dis_percent = " & nDiscount & ", dis_member = " & mDiscount & "  where ordstat in ('ส่ง','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))
            ' The first update pays lines that are neither paid nor 'ครัว'; the second then
            ' catches the remaining unpaid lines, which are the 'ครัว' ones, and also tags them in
            ' memo1.
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' where ordstat not in ('จ่าย','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat <> 'จ่าย' and ordid = " & tb_l.Rows(i).Item("ordid"))
        Next
        Return True
    End Function

#End Region

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the member rate and recomputes, so the bill reverts to the entered percent
        ' discount alone.
        Label5.Text = 0
        CalDiscount()
    End Sub

    Private Sub finddiscount(ByVal memberno As String)
        Dim tb1 As New DataTable
        Dim qry4find1 As String
        qry4find1 = "SELECT Member.MemberID, Member.FullName, PrivilegeMember.BuyRateDiscount " & _
                      " FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType where MemberID = '" & Replace(Trim(memberno), "'", "''") & "' "
        tb1 = ObjAcc.GetDataTable(qry4find1, "")
        If tb1.Rows.Count > 0 Then
            txt_idm.Text = memberno
            txt_namem.Text = tb1.Rows(0).Item("FullName")
            ' The member's BuyRateDiscount becomes the member rate that UpdateOrder reads from
            ' Label5.
            Label5.Text = tb1.Rows(0).Item("BuyRateDiscount")
            CalDiscount()

        Else
            ' An unknown member number zeroes the rate before warning, so no earlier member
            ' discount stays on the bill.
            Label5.Text = 0
            MessageBox.Show("สมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CalDiscount()
        End If
    End Sub

End Class
