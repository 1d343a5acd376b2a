' Records restaurant order lines and food groups by filling angle-bracket placeholders in SQL text
' and running it through ExecNonquery and ExecScalar. Order lines go into ordtrans, their special
' requests into ordtrans_sp, kitchen rows into kitstat, and groups into foodgrp. The insert,
' split, copy and cancel methods each write one ordtrans row, then read the new ordid back with a
' Max(ordid) query filtered on values just written, and use that id to add ordtrans_sp rows, so
' the read-back must directly follow the insert. Text values pass through EscapeSqlLiteral before
' being quoted, while numbers are placed by implicit conversion. Shared values read here include
' Table_frm.flag_checkf, UserDetail, pos_date and Show_Kitchen.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net
Imports System
Imports System.Drawing
Imports System.Collections


Namespace Manage
    Partial Public Class ManageCon

        ''' <summary>
        ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
        ''' O'Neil becomes O''Neil; Nothing becomes an empty string so the concatenation never
        ''' fails.
        ''' </summary>
        Private Shared Function EscapeSqlLiteral(ByVal value As String) As String
            If value Is Nothing Then
                Return String.Empty
            End If
            Return value.Replace("'", "''")
        End Function

#Region "Order Manage"

        ''' <summary>
        ''' Adds one order line with ordtype 'D' for table tb_name and lot, and returns the new id
        ''' through ordid before attaching each special request in arrSP. Returns True only when the
        ''' main insert and every special-request insert succeed; any exception gives False, even if
        ''' ordid was already set.
        ''' </summary>
        Public Function InsertOrder(ByRef ordid As Integer, ByVal tb_name As String, ByVal food_id As String, ByVal food_name As String, ByVal food_nameSP As String, ByVal lot As Integer, ByVal empid As Integer _
                                    , ByVal qty As Decimal, ByVal price As Decimal, ByVal printer As Integer, ByVal arrSP As ArrayList, ByVal menutype As String, ByVal fodname_eng As String, ByVal ordfnamesp_eng As String) As Boolean

            Try
                ' When flag_checkf is "Y", the split lot is marked 'A' before the order is
                ' written. The flag is then cleared, so this happens once per setting of the flag.
                If Table_frm.flag_checkf = "Y" Then
                    Dim sql_check As String = "update tblsplit set Lot_status = 'A' where Lot_tblname = '" & EscapeSqlLiteral(tb_name) & "' and Lotnum = " & lot & ""
                    ExecNonquery(sql_check)
                    Table_frm.flag_checkf = ""
                End If

                Dim ordrcvnam As Integer = 0

                ' Finds an active includebill row whose child table and lot match this order; its
                ' ID ends up in packbill_id, not in the ordrcvnam column.
                Dim sql_ordbill As String = "select isnull(ID,0) from includebill where tableno_child = '" & EscapeSqlLiteral(tb_name) & "' and tablelot_child = " & lot & " and status = 'A'"
                ordrcvnam = ExecScalar(sql_ordbill)

                ' orddate, ordtime and ordcdate all take ChgDate(Now, 0), Terminal is this
                ' machine's host name, pos_date comes from the shared pos_date, and the discount,
                ' promotion and tax columns start at zero.
                Dim sql As String = "Insert into ordtrans ( ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit,ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam,ordfname_eng,ordfnamesp_eng,packbill_id,Terminal,pos_date)values( '<ordtableno>',<ordfood>, '<ordfname>','<ordfnamesp>', '', 'ปกติ', <ordprice>,0, 0, 0, 0, <ordqty>, 'D', '" & ChgDate(Now, 0) & "','" & ChgDate(Now, 0) & "', <ordprn>, '', '','<ordbillto>',<ordbillto_lotid>,<ordlot>, <ordrcvnam>,'" & ChgDate(Now, 0) & "','<ordcnam>','<ordfname_eng>','<ordfnamesp_eng>',<packbill_id>,'" & Dns.GetHostName & "', '" & ChgDate(pos_date, 0) & "')"

                sql = sql.Replace("<ordtableno>", EscapeSqlLiteral(tb_name))
                ' food_id is placed without quotes, so it must be numeric text; the same value is
                ' reused unquoted in the read-back query.
                sql = sql.Replace("<ordfood>", food_id)
                sql = sql.Replace("<ordfname>", EscapeSqlLiteral(food_name))
                sql = sql.Replace("<ordfnamesp>", EscapeSqlLiteral(food_nameSP))
                sql = sql.Replace("<ordqty>", qty)
                sql = sql.Replace("<ordprice>", price)
                ' ordbillto and ordbillto_lotid start equal to the ordering table and lot, so the
                ' line bills where it was ordered until MoveOrder changes them.
                sql = sql.Replace("<ordbillto>", EscapeSqlLiteral(tb_name))
                sql = sql.Replace("<ordbillto_lotid>", lot)
                sql = sql.Replace("<ordlot>", lot)
                sql = sql.Replace("<ordprn>", printer)
                ' When empid is 0 the receiving staff id is taken from UserDetail(0); ordcnam
                ' always records UserDetail(0).
                sql = sql.Replace("<ordrcvnam>", IIf(empid = 0, UserDetail(0), empid))
                sql = sql.Replace("<ordcnam>", UserDetail(0))
                sql = sql.Replace("<ordfname_eng>", EscapeSqlLiteral(fodname_eng))
                sql = sql.Replace("<ordfnamesp_eng>", EscapeSqlLiteral(ordfnamesp_eng))
                sql = sql.Replace("<packbill_id>", ordrcvnam)

                If ExecNonquery(sql) Then
                    ' Reads back the new id as the largest ordid for this table and food that
                    ' carries the fixed status text written above.
                    ordid = ExecScalar(" select Max(ordid) as ordid from ordtrans where ordtableno ='" & EscapeSqlLiteral(tb_name) & "' and ordfood = " & food_id & " and ordstat = 'ปกติ'")

                    ' For menutype "OutofMenu" each arrSP item is free text stored with spid 0;
                    ' otherwise each item is an spid whose description is copied from
                    ' special_spec_order. A failed insert returns False at once, leaving earlier
                    ' rows in place, and an empty arrSP simply returns True.
                    For i = 0 To arrSP.Count - 1
                        If menutype = "OutofMenu" Then
                            If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) values(" & ordid & ",0,'" & EscapeSqlLiteral(Convert.ToString(arrSP(i))) & "')") Then
                                Return False
                            End If
                        Else
                            If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) select " & ordid & ",spid,specialdesc from special_spec_order where spid = " & arrSP(i)) Then
                                Return False
                            End If
                        End If
                    Next
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Follows the same steps as InsertOrder and differs only in writing ordtype 'P' instead of
        ''' 'D', so a change to one usually needs the same change in the other.
        ''' </summary>
        Public Function InsertOrder_dev(ByRef ordid As Integer, ByVal tb_name As String, ByVal food_id As String, ByVal food_name As String, ByVal food_nameSP As String, ByVal lot As Integer, ByVal empid As Integer _
                                    , ByVal qty As Decimal, ByVal price As Decimal, ByVal printer As Integer, ByVal arrSP As ArrayList, ByVal menutype As String, ByVal fodname_eng As String, ByVal ordfnamesp_eng As String) As Boolean

            Try
                If Table_frm.flag_checkf = "Y" Then
                    Dim sql_check As String = "update tblsplit set Lot_status = 'A' where Lot_tblname = '" & EscapeSqlLiteral(tb_name) & "' and Lotnum = " & lot & ""
                    ExecNonquery(sql_check)
                    Table_frm.flag_checkf = ""
                End If

                Dim ordrcvnam As Integer = 0

                Dim sql_ordbill As String = "select isnull(ID,0) from includebill where tableno_child = '" & EscapeSqlLiteral(tb_name) & "' and tablelot_child = " & lot & " and status = 'A'"
                ordrcvnam = ExecScalar(sql_ordbill)

                Dim sql As String = "Insert into ordtrans ( ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit,ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam,ordfname_eng,ordfnamesp_eng,packbill_id,Terminal,pos_date)values( '<ordtableno>',<ordfood>, '<ordfname>','<ordfnamesp>', '', 'ปกติ', <ordprice>,0, 0, 0, 0, <ordqty>, 'P', '" & ChgDate(Now, 0) & "','" & ChgDate(Now, 0) & "', <ordprn>, '', '','<ordbillto>',<ordbillto_lotid>,<ordlot>, <ordrcvnam>,'" & ChgDate(Now, 0) & "','<ordcnam>','<ordfname_eng>','<ordfnamesp_eng>',<packbill_id>,'" & Dns.GetHostName & "','" & ChgDate(pos_date, 0) & "')"

                sql = sql.Replace("<ordtableno>", EscapeSqlLiteral(tb_name))
                sql = sql.Replace("<ordfood>", food_id)
                sql = sql.Replace("<ordfname>", EscapeSqlLiteral(food_name))
                sql = sql.Replace("<ordfnamesp>", EscapeSqlLiteral(food_nameSP))
                sql = sql.Replace("<ordqty>", qty)
                sql = sql.Replace("<ordprice>", price)
                sql = sql.Replace("<ordbillto>", EscapeSqlLiteral(tb_name))
                sql = sql.Replace("<ordbillto_lotid>", lot)
                sql = sql.Replace("<ordlot>", lot)
                sql = sql.Replace("<ordprn>", printer)
                sql = sql.Replace("<ordrcvnam>", IIf(empid = 0, UserDetail(0), empid))
                sql = sql.Replace("<ordcnam>", UserDetail(0))
                sql = sql.Replace("<ordfname_eng>", EscapeSqlLiteral(fodname_eng))
                sql = sql.Replace("<ordfnamesp_eng>", EscapeSqlLiteral(ordfnamesp_eng))
                sql = sql.Replace("<packbill_id>", ordrcvnam)

                If ExecNonquery(sql) Then
                    ordid = ExecScalar(" select Max(ordid) as ordid from ordtrans where ordtableno ='" & EscapeSqlLiteral(tb_name) & "' and ordfood = " & food_id & " and ordstat = 'ปกติ'")

                    For i = 0 To arrSP.Count - 1
                        If menutype = "OutofMenu" Then
                            If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) values(" & ordid & ",0,'" & EscapeSqlLiteral(Convert.ToString(arrSP(i))) & "')") Then
                                Return False
                            End If
                        Else
                            If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) select " & ordid & ",spid,specialdesc from special_spec_order where spid = " & arrSP(i)) Then
                                Return False
                            End If
                        End If
                    Next
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Copies order ordid into a new row billed to tb_name_des and lot_des, with status sts and
        ''' quantity qty, and scales the price per unit. Example: ordprice 300 with ordqty 3 and qty
        ''' 1 gives (300/3)*1 = 100. The source row is not changed here, and its ordqty must be
        ''' non-zero for the division.
        ''' </summary>
        Public Function SpiltOrder(ByRef newordid As Integer, ByVal ordid As Integer, ByVal tb_name_cur As String, ByVal tb_name_des As String, ByVal lot_des As Integer, ByVal qty As Decimal, ByVal sts As String) As Boolean
            Try
                ' The copy keeps the source's ordtableno, ordlot, dates, staff and pos_date, while
                ' Terminal becomes this host. ordfname_eng, ordfnamesp_eng and packbill_id are not
                ' in the column list, so they are not copied.
                Dim sql As String = "Insert into ordtrans (ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit,ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam,Terminal,pos_date) select  ordtableno,ordfood, ordfname,ordfnamesp, ordkit, '<ordstat>', (ordprice/ordqty) * <ordqty>,  orddiscpercent, orddisccash, ordprom, ordtax, <ordqty>, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit, '<ordbillto>',<ordbillto_lotid>, ordlot,  ordrcvnam,  ordcdate, ordcnam ,'" & Dns.GetHostName & "',pos_date  from ordtrans where ordid = <ordid> "
                sql = sql.Replace("<ordqty>", qty)
                sql = sql.Replace("<ordbillto>", EscapeSqlLiteral(tb_name_des))
                sql = sql.Replace("<ordbillto_lotid>", lot_des)
                sql = sql.Replace("<ordstat>", EscapeSqlLiteral(sts))
                sql = sql.Replace("<ordid>", ordid)

                If ExecNonquery(sql) Then
                    ' The new id is taken as the largest ordid on the source table name with the
                    ' new status sts.
                    newordid = ExecScalar(" select Max(ordid) as ordid from ordtrans where ordtableno ='" & EscapeSqlLiteral(tb_name_cur) & "' and ordstat = '" & EscapeSqlLiteral(sts) & "'")
                    ' Copies only the special-request names of the source onto the new row,
                    ' without spid; the method's result is the result of this insert.
                    Return ExecNonquery("insert into ordtrans_sp (ordid,specialfoodname) select " & newordid & ",specialfoodname from ordtrans_sp where ordid = " & ordid)
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Acts only when Show_Kitchen is "Y". "new" copies the order into kitstat, "update" sets
        ''' the quantity, and "update2" moves the kitchen rows to another table and lot; any other
        ''' kit_type does nothing, and exceptions are swallowed.
        ''' </summary>
        Public Function manage_kit(ByVal ordid As Integer, ByVal kit_type As String, ByVal qty As Integer, ByVal t_name1 As String, ByVal lot As Integer) As Boolean
            Try
                If Show_Kitchen = "Y" Then
                    If kit_type = "new" Then
                        ' Copies ordinary foods, meaning those not in the set-food group, and only
                        ' while the order has the kitchen status text. ksttableno and kstlotid
                        ' come from the bill-to table and lot rather than ordtableno.
                        Dim sql As String = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, ordfnamesp, ordprn,'ปกติ', ordqty, ordtype,ordid_parent  FROM ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid  WHERE ordid = <ordid> and ordtrans.ordstat = 'ครัว'  and fodmast.fodgrp <> 'อาหารชุด' "
                        sql = sql.Replace("<ordid>", ordid)
                        ExecNonquery(sql)

                        ' Copies set foods by joining fodsetmast on the food id, using fodsetname,
                        ' so one kitstat row is written per matching fodsetmast row.
                        Dim sql2 As String = "INSERT INTO kitstat ( kstordid, ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype,parent_id)  SELECT ordid, ordbillto, ordbillto_lotid,ordfood, fodsetname,ordprn,'ปกติ', ordqty, ordtype,ordid_parent  FROM (ordtrans INNER JOIN fodsetmast ON ordtrans.ordfood = fodsetmast.fodid) INNER JOIN fodmast ON fodsetmast.fodid = fodmast.fodid  WHERE  ordtrans.ordstat='ครัว' and  fodmast.fodgrp ='อาหารชุด' and ordid = <ordid> "
                        sql2 = sql2.Replace("<ordid>", ordid)
                        ExecNonquery(sql2)

                    ElseIf kit_type = "update" Then
                        ' Sets kstqty on every kitstat row for this ordid, including each set-food
                        ' row.
                        Dim sql As String = "update kitstat set kstqty = " & qty & " where kstordid = " & ordid
                        ExecNonquery(sql)

                    ElseIf kit_type = "update2" Then
                        Dim sql As String = "update kitstat set ksttableno = '" & EscapeSqlLiteral(t_name1) & "' , kstlotid = " & lot & " where kstordid = " & ordid
                        ExecNonquery(sql)

                    End If
                End If
            Catch ex As Exception
            End Try
        End Function

        ''' <summary>
        ''' Copies ordid into a new row with the given qty and an unscaled ordprice, and links it to
        ''' its root order. ordid_parent becomes the source's own ordid when its parent is 0,
        ''' otherwise the source's parent. Example: copying order 10 (parent 0) gives parent 10, and
        ''' copying that new row again still gives parent 10.
        ''' </summary>
        Public Function NewOrder_ByOLDid(ByRef newordid As Integer, ByVal ordid As Integer, ByVal qty As Decimal, ByVal ordprice As Decimal) As Boolean
            Try
                Dim sql As String = "Insert into ordtrans ( ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit,ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam, ordid_parent,ordfname_eng,ordfnamesp_eng,Terminal,pos_date) select  ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, <ordprice>,  orddiscpercent, orddisccash, ordprom, ordtax, <ordqty>, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit, ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam,CASE WHEN ordid_parent=0 THEN ordid ELSE ordid_parent END ,ordfname_eng,ordfnamesp_eng,Terminal,pos_date from ordtrans where ordid = <ordid> "
                sql = sql.Replace("<ordqty>", qty)
                sql = sql.Replace("<ordprice>", ordprice)
                sql = sql.Replace("<ordid>", ordid)

                If ExecNonquery(sql) Then
                    ' The new id is the largest ordid matching this qty and price across all
                    ' tables.
                    newordid = ExecScalar(" select Max(ordid) as ordid from ordtrans where ordqty =" & qty & " and ordprice = " & ordprice)
                    Return ExecNonquery("insert into ordtrans_sp (ordid,specialfoodname) select " & newordid & ",specialfoodname from ordtrans_sp where ordid = " & ordid)
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes a cancelled copy of ordid with the fixed cancel status text, reason, the
        ''' canceller id empid and cancel date Now. The price is scaled per unit as in SpiltOrder,
        ''' ordbill is carried over, and the source row is left unchanged.
        ''' </summary>
        Public Function NewOrder_ByOLDid_Cancel(ByRef newordid As Integer, ByVal ordid As Integer, ByVal qty As Decimal, ByVal reason As String, ByVal empid As String) As Boolean
            Try
                Dim sql As String = "Insert into ordtrans (ordbill, ordtableno,ordfood, ordfname,ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordcancreason, ordsplit,ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam, ordcclnam ,ordccldate,ordfname_eng,ordfnamesp_eng,Terminal,pos_date) select ordbill, ordtableno,ordfood, ordfname,ordfnamesp, ordkit, '<ordstat>', (ordprice/ordqty) * <ordqty>,  orddiscpercent, orddisccash, ordprom, ordtax, <ordqty>, ordtype, orddate, ordtime, ordprn, '<ordcancreason>', ordsplit, ordbillto,ordbillto_lotid, ordlot,  ordrcvnam,  ordcdate, ordcnam, '<ordcclnam>','" & ChgDate(Now, 0) & "',ordfname_eng,ordfnamesp_eng,Terminal,pos_date  from ordtrans where ordid = <ordid> "
                sql = sql.Replace("<ordqty>", qty)
                sql = sql.Replace("<ordstat>", "ยกเลิก")
                sql = sql.Replace("<ordcancreason>", EscapeSqlLiteral(reason))
                sql = sql.Replace("<ordcclnam>", EscapeSqlLiteral(empid))
                sql = sql.Replace("<ordid>", ordid)

                If ExecNonquery(sql) Then
                    ' The new id is the largest ordid matching this qty and cancel reason.
                    newordid = ExecScalar(" select Max(ordid) as ordid from ordtrans where ordqty =" & qty & " and ordcancreason = '" & EscapeSqlLiteral(reason) & "'")
                    Return ExecNonquery("insert into ordtrans_sp (ordid,specialfoodname) select " & newordid & ",specialfoodname from ordtrans_sp where ordid = " & ordid)
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Changes only the bill-to table and lot, and records the move reason and host, so
        ''' ordtableno still shows where the line was ordered. kitstat is not touched here;
        ''' manage_kit with "update2" does that. Unlike the order methods, this one has no Try
        ''' block.
        ''' </summary>
        Public Function MoveOrder(ByVal ordid As Integer, ByVal tbname As String, ByVal tb_lot As Integer, ByVal REASON As String) As Boolean
            Dim sql As String = "update ordtrans set ordbillto = '<ordbillto>' ,ordbillto_lotid = <ordbillto_lotid>,  ordmreason = '<REASON>',Terminal = '" & Dns.GetHostName & "'  where ordid = <ordid>"
            sql = sql.Replace("<ordbillto>", EscapeSqlLiteral(tbname))
            sql = sql.Replace("<ordbillto_lotid>", tb_lot)
            sql = sql.Replace("<ordid>", ordid)
            sql = sql.Replace("<REASON>", EscapeSqlLiteral(REASON))

            Return ExecNonquery(sql)
        End Function
#End Region

#Region "Setting foodgrp"

        ''' <summary>
        ''' Appends a group with order_id one past the current maximum, so an empty table gives 1
        ''' and a maximum of 7 gives 8. Red, Green and Blue are stored as separate integers.
        ''' </summary>
        Public Function NewGroupFood(ByVal grpdesc As String, ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer, ByVal Flag_hide As String, ByVal empid As Integer, ByVal grpdesc_eng As String) As Boolean
            Dim max_order_id As Integer = ExecScalar("select  isnull(max(order_id),0)  from foodgrp")
            If max_order_id = 0 Then
                max_order_id = 1
            Else
                max_order_id = max_order_id + 1
            End If
            Dim sql As String = "Insert Into foodgrp(grpdesc,Red,Green,Blue,Flag_hide,CreatebyUser,CreateDate,order_id,grpdesc_eng)values('<grpdesc>',<Red>,<Green>,<Blue>,'<Flag_hide>',<CreatebyUser>,'" & ChgDate(Now, 0) & "',<max_order_id>,'<grpdesc_eng>')"
            sql = sql.Replace("<grpdesc>", EscapeSqlLiteral(grpdesc))
            sql = sql.Replace("<Red>", Red)
            sql = sql.Replace("<Green>", Green)
            sql = sql.Replace("<Blue>", Blue)
            sql = sql.Replace("<Flag_hide>", EscapeSqlLiteral(Flag_hide))
            sql = sql.Replace("<CreatebyUser>", empid)
            sql = sql.Replace("<max_order_id>", max_order_id)
            sql = sql.Replace("<grpdesc_eng>", EscapeSqlLiteral(grpdesc_eng))

            Return ExecNonquery(sql)
        End Function

        ''' <summary>
        ''' Updates the group row, then the group names held in special_spec_order and fodmast for
        ''' the same grpid. Each step runs only if the previous one succeeded, and True comes only
        ''' from a successful fodmast update.
        ''' </summary>
        Public Function UpdateGroupFood(ByVal grpid As Integer, ByVal grpdesc As String, ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer, ByVal Flag_hide As String, ByVal empid As Integer, ByVal old_grpdesc As String, ByVal grpdesc_eng As String) As Boolean
            Dim sql As String = "Update foodgrp set   grpdesc = '<grpdesc>',Red = <Red>,Green = <Green>,Blue = <Blue>, Flag_hide = '<Flag_hide>',ModifybyUser = <ModifybyUser>, ModifyDate = '" & ChgDate(Now, 0) & "',grpdesc_eng = '<grpdesc_eng>' where grpid = " & grpid
            sql = sql.Replace("<grpdesc>", EscapeSqlLiteral(grpdesc))
            sql = sql.Replace("<Red>", Red)
            sql = sql.Replace("<Green>", Green)
            sql = sql.Replace("<Blue>", Blue)
            sql = sql.Replace("<Flag_hide>", EscapeSqlLiteral(Flag_hide))
            sql = sql.Replace("<ModifybyUser>", empid)
            sql = sql.Replace("<grpdesc_eng>", EscapeSqlLiteral(grpdesc_eng))

            ' Special orders and foods keep their own copies of the group name and English name,
            ' so a rename must be written to them as well.
            Dim sql_sp As String = "update special_spec_order set spfodgrp =  '" & EscapeSqlLiteral(grpdesc) & "',spfodgrp_eng = '" & EscapeSqlLiteral(grpdesc_eng) & "'  where spfodgrpid = " & grpid & ""
            Dim sql_fod As String
            If ExecNonquery(sql) Then
                If ExecNonquery(sql_sp) Then
                    sql_fod = "update fodmast set fodgrp =  '" & EscapeSqlLiteral(grpdesc) & "',fodgrp_eng ='" & EscapeSqlLiteral(grpdesc_eng) & "'  where grpid = " & grpid
                    Return ExecNonquery(sql_fod)
                Else
                End If
            Else
            End If
        End Function

#End Region


    End Class
End Namespace
