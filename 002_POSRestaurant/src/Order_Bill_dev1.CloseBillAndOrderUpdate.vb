' Closes out a table's bill and the order rows behind it. Billing reads the member rate from
' Label5 and the extra percent from t_disper, prices each row of tb_l, and stamps it with the bill
' number. Splitting copies rows of tb_r into new orders and moves their kitchen quantities,
' undoing its own inserts if a copy fails. Closing posts stock out and closes the split lot,
' merged-bill links and customer count for the shared tbname and lot once nothing is open there,
' then books the sale total. Every database call goes through ObjAcc.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management


Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a nonzero billid and the form's tbname and lot. Each closing step acts only when the
    ''' table, or the tables merged into it, has no order still open.
    ''' </summary>
    Public Sub Casheir(ByVal billid As Integer)
        Dim sql As String
        Dim tb, tb_chk As DataTable
        Dim i As Integer

        Dim strsql As String
        Dim strsqlchk As String


        Dim incluebill As Integer


        ' A zero billid stops here, before FlagClose is set or any database change is made.
        If billid <> 0 Then
            ObjAcc.stock(billid, "out")
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "POS Restaurant", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        FlagClose = True
        ' Side B lists open orders by bill-to table and lot, plus the parent table of any open
        ' child order through IncludeBill links with status A or H. So a row returns while this
        ' table/lot or anything merged into it is still open. Rows with memo2 'รวมบิลกลับก่อน' do
        ' not count.
        sql = "select * from  " & _
            "(select * from tblmast )  A left join " & _
            " ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " & _
            "  union  " & _
            "SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " & _
            " FROM IncludeBill INNER JOIN ordtrans " & _
            " ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " & _
            " AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto) " & _
            " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')" & _
            ") B on A.tblname = B.ordbillto " & _
            " where ordbillto = '" & SqlText(tbname) & "'" & _
            "  and ordbillto_lotid = " & lot & ""

        tb = New DataTable
        tb = ObjAcc.GetDataTable(sql, "")

            ' With nothing open, only an active ('A') split lot for this table/lot is marked 'D'.
            If tb.Rows.Count = 0 Then
                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tbname) & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
            End If


            ' Finds the tables merged into this one. The last clause drops a link from this
            ' table/lot to itself.
            sql = "select * from IncludeBill  where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H')" & _
                " and (tableno_child <> '" & SqlText(tbname) & "' or tablelot_child <> " & lot & ")"

            tb_chk = New DataTable
            strsql = ""
            tb_chk = ObjAcc.GetDataTable(sql, "")
            If tb_chk.Rows.Count > 0 Then
                For i = 0 To tb_chk.Rows.Count - 1
                    If i = 0 Then
                        ' Each key is link ID, then child table name, then "_" and child lot, with
                        ' the lot dropped when it is 0. For example, ID 12, table "T5", lot 0 gives
                        ' '12T5'. The query below also drops a zero packbill_id and a zero lot
                        ' when it builds the value it compares.
                        strsql = "'" & SqlText(tb_chk.Rows(i).Item("ID") & tb_chk.Rows(i).Item("tableno_child") & _
                                IIf(tb_chk.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_chk.Rows(i).Item("tablelot_child"))) & "'"
                    Else
                        ' Later keys follow a comma, so strsql becomes a list such as
                        ' '12T5','12T6_2' for the IN clause below.
                        strsql = strsql & ",'" & SqlText(tb_chk.Rows(i).Item("ID") & tb_chk.Rows(i).Item("tableno_child") & _
                                IIf(tb_chk.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_chk.Rows(i).Item("tablelot_child"))) & "'"
                    End If

                Next

            End If

            If strsql <> "" Then
                ' Rebuilds the same key for each order. Packbill_id 12, ordbillto 'T5' and lot 3
                ' give '12T5_3', which matches a link with ID 12, child T5 and lot 3.
                strsqlchk = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + " & _
                            "CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & strsql & " ) and ordstat not in ('จ่าย','ยกเลิก')"
                incluebill = 0
                incluebill = ObjAcc.ExecScalar(strsqlchk)

                ' While any merged child still has an open order, every link stays active. Only a
                ' count of 0 closes the links where this table/lot is the child and where it is
                ' the parent.
                If incluebill > 0 Then
                Else

                    Dim strupdatechild As String = ""
                    strupdatechild = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tbname) & "' and tablelot_child = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strupdatechild)
                    Dim strupdateparent = ""
                    strupdateparent = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strupdateparent)
                End If

            Else
                ' With no other child linked, only this table/lot's parent-side links are closed.
                Dim strupdateparent As String = ""
                strupdateparent = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tbname) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strupdateparent)

            End If

            ' The sale is booked under "ยอดขาย" with the bill id in its text. CInt rounds t_total
            ' to a whole number.
            checkcustnum()
            ObjAcc.CheckCat("ยอดขาย")
            ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")

    End Sub

    ''' <summary>
    ''' Counts open orders by ordtableno and ordlot, not the bill-to columns Casheir uses. The Open
    ''' tbCustNum row is closed only when that count is zero.
    ''' </summary>
    Private Sub checkcustnum()
        Dim sql As String
        Dim Result As String
        Dim strqty As String
        sql = "select count(*) from ordtrans where ordtableno = '" & SqlText(tbname) & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        Result = ""
        Result = ObjAcc.ExecScalar(sql)
        If Result > 0 Then
            Return
        Else
            strqty = "Update tbCustNum set  status = 'Close'" & _
            " where tablelot = " & lot & " and tablename   = '" & SqlText(tbname) & "'" & _
             " and Status =  'Open' "
            ObjAcc.ExecNonquery(strqty)
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote for use inside a SQL literal, so O'Neil becomes O''Neil. Nothing
    ''' gives an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function


    ''' <summary>
    ''' Copies each tb_r row whose fodsusales is "N" and whose ordid also appears in tb_l into a new
    ''' order, using that row's quantity and price. Returns False after undoing on the first
    ''' failure. Otherwise it returns True, which includes an empty tb_r.
    ''' </summary>
    Public Function SpiltOrder() As Boolean

        Dim indexfound As Integer
        Dim newid As Integer
        Dim arr_id As New ArrayList
        Dim kitrows As New ArrayList
        Dim i As Integer
        Dim j As Integer
        Dim str As String
        Dim str_kit As String
        Dim str_kit_set As String

        For i = 0 To tb_r.Rows.Count - 1

            indexfound = CheckIndex(tb_l, "ordid", tb_r.Rows(i).Item("ordid"))

            If tb_r.Rows(i).Item("fodsusales") = "N" And indexfound <> -1 Then
                newid = 0
                ' Newid goes in as 0, and its value after the call is the id used below. On
                ' failure, the kitstat, ordtrans_sp and ordtrans rows of every id already in
                ' arr_id are deleted. The kitchen quantity is then added back for each tb_r index
                ' in kitrows. The row that failed is in neither list.
                If Not ObjAcc.NewOrder_ByOLDid(newid, tb_r.Rows(i).Item("ordid"), tb_r.Rows(i).Item("ordqty"), tb_r.Rows(i).Item("ordprice")) Then
                    For j = 0 To arr_id.Count - 1
                        ObjAcc.ExecNonquery("delete from kitstat where kstordid = @p0", arr_id.Item(j))
                        ObjAcc.ExecNonquery("delete from ordtrans_sp where ordid = " & arr_id.Item(j))
                        ObjAcc.ExecNonquery("delete from ordtrans where ordid = " & arr_id.Item(j))
                    Next
                    For Each k As Integer In kitrows
                        ObjAcc.ExecNonquery("Update kitstat  set  kstqty = kstqty + @p0 WHERE kstordid = @p1", tb_r.Rows(k).Item("ordqty"), tb_r.Rows(k).Item("ordid"))
                    Next
                    Return False
                End If

                ' Only kitchen-status rows move kitchen quantity, and only when Show_Kitchen is
                ' "Y". The original kitstat line is reduced by the split quantity, and its row
                ' index is kept so a later failure can restore it.
                If tb_r.Rows(i).Item("ordstat") = "ครัว" Then
                    If ShareValue.Show_Kitchen = "Y" Then
                        str = "Update kitstat  set  kstqty = kstqty - " & tb_r.Rows(i).Item("ordqty") & " WHERE kstordid = " & tb_r.Rows(i).Item("ordid")
                        ObjAcc.ExecNonquery(str)
                        kitrows.Add(i)

                        ' Both inserts copy the new order into kitstat with status 'ปกติ'. The
                        ' first excludes the 'อาหารชุด' group and the second requires it, taking
                        ' its name from fodsetmast. So only one of them can add rows for a given
                        ' order.
                        str_kit = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " & _
                                    " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent " & _
                                    " FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid " & _
                                    " WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "
                        str_kit = str_kit.Replace("<ordid>", newid)
                        ObjAcc.ExecNonquery(str_kit)

                        str_kit_set = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id) " & _
                                    " SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent " & _
                                    " FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid " & _
                                    " WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                        str_kit_set = str_kit_set.Replace("<ordid>", newid)
                        ObjAcc.ExecNonquery(str_kit_set)

                    End If
                End If
                ' Added only after the copy and any kitchen rows succeed, so a later failure
                ' deletes this order too.
                arr_id.Add(newid)
            Else

            End If
        Next
        Return True


    End Function


    ''' <summary>
    ''' Works out per-row discounts and commission for each tb_l row, then marks the row paid under
    ''' nBill. Always returns True.
    ''' </summary>
    Public Function UpdateOrder(ByVal nBill As Integer) As Boolean

        Dim i As Integer
        Dim dis_p As Double = 0
        Dim dis_m As Double = 0
        Dim Real_Commission As Double = 0
        Dim Member_Discount As Decimal = 0
        Dim sql_Com_Emp As String

        Dim tb_Com_Emp As DataTable
        Dim Com_Emp As Integer

        For i = 0 To tb_l.Rows.Count - 1
            dis_p = 0
            dis_m = 0
            ' Fodprom caps the combined member and percent discount for the item, and each amount
            ' is rounded up. Example: price 200, cap 20, member 10, t_disper 15. The total of 25
            ' is at least 20, so dis_m = ceil(10% of 200) = 20 and dis_p takes the remaining 10%,
            ' which is 20.
            If tb_l.Rows(i).Item("fdiscount") = "Y" Then
                If ((CDec(t_disper.Text) + CInt(Label5.Text)) >= tb_l.Rows(i).Item("fodprom")) Then
                    Member_Discount += (tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")
                    If ((CInt(Label5.Text) > 0) And ((CDec(t_disper.Text)) > 0)) Then
                        If CInt(Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                            dis_m = Math.Ceiling(dis_m + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                            dis_p = dis_p + 0
                        ElseIf CInt(Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                            dis_m = Math.Ceiling(dis_m + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                            If CDec(t_disper.Text) >= (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                dis_p = Math.Ceiling(dis_p + ((tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice"))
                            ElseIf CDec(t_disper.Text) < (tb_l.Rows(i).Item("fodprom") - CInt(Label5.Text)) Then
                                dis_p = Math.Ceiling(dis_p + (CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                            End If
                        End If
                    ElseIf (CInt(Label5.Text) > 0) And ((CDec(t_disper.Text)) = 0) Then
                        dis_m = Math.Ceiling(dis_m + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                        dis_p = dis_p + 0
                    ElseIf (CInt(Label5.Text) = 0) And ((CDec(t_disper.Text)) > 0) Then
                        dis_m = dis_m + 0
                        dis_p = Math.Ceiling(dis_p + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice")))
                    End If
                Else
                    ' Below the cap, each rate applies in full. Price 200, cap 30, member 5 and
                    ' t_disper 10 give dis_p 20 and dis_m 10.
                    Member_Discount += ((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")
                    dis_p = Math.Ceiling(dis_p + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                    dis_m = Math.Ceiling(dis_m + ((CDec(Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice")))
                End If
            End If

            sql_Com_Emp = "select case when Commission_emp is null then 0 else Commission_emp end as Commission_emp from fodmast where fodid = " & tb_l.Rows(i).Item("ordfood")
            tb_Com_Emp = New DataTable
            Com_Emp = 0

            ' With commission off, Real_Commission stays 0 for every row. A null Commission_emp is
            ' read as 0.
            If ShareValue.show_Commission = "Y" Then
                tb_Com_Emp = ObjAcc.GetDataTable(sql_Com_Emp, "")
                If tb_Com_Emp.Rows.Count > 0 Then Com_Emp = tb_Com_Emp.Rows(0).Item("Commission_emp")
                If ShareValue.Com_after_discount = "Y" Then
                    ' Price 200, discounts 40 and rate 5 give (160×5)/100 = 8. Format yields
                    ' "08.00", which converts back to 8.
                    Real_Commission = Format(CDbl(((tb_l.Rows(i).Item("ordprice") - dis_p - dis_m) * Com_Emp) / 100), "00.00")
                Else
                    Real_Commission = Format(CDbl((tb_l.Rows(i).Item("ordprice") * Com_Emp) / 100), "00.00")
                End If

            End If

            ' The order of these steps matters. Discounts and commission are written first, while
            ' the row is still 'ส่ง' or 'ครัว'. Non-kitchen rows are marked paid next. The third
            ' update then catches the remaining kitchen rows and adds the memo1 note. Marking rows
            ' paid earlier would stop the first update from matching them.
            ObjAcc.ExecNonquery("Update ordtrans set Real_commission = " & Real_Commission & " , dis_percent = " & dis_p & ", dis_member = " & dis_m & "  where ordstat in ('ส่ง','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & _
                                ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' where ordstat not in ('จ่าย','ครัว') and ordid = " & tb_l.Rows(i).Item("ordid"))
            ObjAcc.ExecNonquery("Update ordtrans set ordbill = " & nBill & " , ordqty = " & tb_l.Rows(i).Item("ordqty") & _
                                ", ordprice = " & tb_l.Rows(i).Item("ordprice") & " , ordstat = 'จ่าย' ,memo1 = 'สั่งเช็คบิลก่อนออกของ'" & _
                                " where ordstat <> 'จ่าย' and ordid = " & tb_l.Rows(i).Item("ordid"))

        Next

        Return True

    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the member rate so recalculation uses only t_disper.
        Label5.Text = 0
        CalDiscount()
    End Sub

    ''' <summary>
    ''' Looks the member up through PrivilegeMember by type, trimming and escaping the id inline. A
    ''' match fills the id, name and rate into Label5. A miss sets the rate to 0 and warns. Either
    ''' way CalDiscount runs, so totals follow the new Label5 that UpdateOrder later reads.
    ''' </summary>
    Private Sub finddiscount(ByVal memberno As String)

        Dim sql1 As String
        sql1 = "SELECT Member.MemberID, Member.FullName, PrivilegeMember.BuyRateDiscount  " & _
                "FROM Member INNER JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType " & _
                "where MemberID = '" & Trim(memberno).Replace("'", "''") & "' "
        Dim dt11 As New DataTable
        dt11 = ObjAcc.GetDataTable(sql1, "")

        If dt11.Rows.Count > 0 Then
            txt_idm.Text = memberno
            txt_namem.Text = dt11.Rows(0).Item("FullName")
            Label5.Text = dt11.Rows(0).Item("BuyRateDiscount")
            CalDiscount()
        Else
            Label5.Text = 0
            MessageBox.Show("สมาชิกไม่ถูกต้อง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CalDiscount()
        End If

    End Sub

End Class
