' Builds SQL text for bills, dining tables, user groups, split-table lots and order lines, and
' runs it through the class's ExecNonquery, ExecScalar and GetDataTable helpers. Text values go
' through QuoteSqlText, which doubles single quotes, while numbers are concatenated directly; many
' methods fill a template of angle-bracket placeholders with String.Replace. A bill is created by
' NewFreeBill or NewPaidBill, which insert a billctrl row and read its billid back as the highest
' billid for that table name and lot; Bil_Buy later writes payment details onto an existing
' billid. With Option Strict Off, Integer and Decimal arguments pass into Replace, and ExecScalar
' results land in Integer variables, through implicit conversion.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports POS_Restaurant.ShareFunction
Namespace Manage
Partial Public Class ManageCon
#Region " Bill Function "
    ''' <summary>
    ''' Inserts a billctrl row with no payment recorded: bilchng is 0, bilstatus and the three memo
    ''' columns are empty, and bilccldt is null. The creating user (UserDetail(0)), the machine's
    ''' host name and the current time are stamped on the row. The new id is returned through the
    ''' ByRef BillNo.
    ''' </summary>
    Public Function NewFreeBill(ByRef BillNo As Integer, _
                             ByVal tbname As String, _
                             ByVal Lot As Integer, _
                             ByVal total As Decimal, _
                             ByVal NetAmount As Decimal, _
                             ByVal Dis_Per As Decimal, _
                             ByVal Dis_Cash As Decimal, _
                             ByVal total_dis As Decimal, _
                             ByVal Memid As String, _
                             ByVal Memdiscount As Integer, _
                             ByVal sv_percent As Integer, _
                             ByVal vat_percent As Integer, _
                             ByVal freebill As String, _
                             ByVal vat_cal As String, _
                             ByVal sv_cal As String, _
                             ByVal T_SV As Integer, _
                             ByVal T_vat As Integer, _
                             ByVal disp_amount As Integer, _
                             ByVal dispm_amount As Integer, _
                             Optional ByVal billfree As String = "") As Boolean

        Dim CMD As String
        ' For a bill flagged "Y", the percentages stored in ServiceCharge and Vateexc become 0,
        ' while the amounts T_SV and T_vat are still written unchanged. For example, sv_percent 10
        ' with T_SV 50 stores 0 and 50.
        If billfree = "Y" Then
            sv_percent = 0
            vat_percent = 0
        End If
        ' Column order and value order must match pair by pair; this statement has 31 columns, and
        ' the four empty strings after Dis_Cash fill bilstatus and bilmemo1 to bilmemo3.
        CMD = "Insert into billctrl " & _
                "(bilcdate, bilcnam, biltblnm, billtbllot, bilbeforetotal, biltotal, bilchng, bilcclnm, bilcclrs, bilccldt, bilcreditno, bildiscountp, bildiscountc, " & _
                " bilstatus, bilmemo1, bilmemo2, bilmemo3,biltotal_discount,memid,bildiscountpm,ServiceCharge,Vateexc,freebill,Vat_cal,Service_cal,SV_value,Vat_Value,Terminal,bildiscountp_amount,bildiscountpm_amount,pos_date) " & _
                "values('" & ChgDate(Now, 0) & "','" & UserDetail(0) & "','" & QuoteSqlText(tbname) & "'," & _
                            Lot & "," & _
                            total & "," & _
                            NetAmount & ", " & _
                            " 0,'','',null,'',"
        CMD = CMD & Dis_Per & "," & _
                    Dis_Cash & ",''," & _
                    "''," & _
                    "''," & _
                    "''," & _
                    total_dis & ",'" & _
                    QuoteSqlText(Memid) & "', " & _
                    Memdiscount & "," & _
                    sv_percent & "," & _
                    vat_percent & ",'" & _
                QuoteSqlText(freebill) & "','" & _
                QuoteSqlText(vat_cal) & "','" & _
                QuoteSqlText(sv_cal) & "'," & _
                            T_SV & " , " & _
                            T_vat & ",'" & _
                            System.Net.Dns.GetHostName & "'," & _
                            disp_amount & "," & _
                            dispm_amount & ",'" & _
                            ChgDate(pos_date, 0) & "')"
        ExecNonquery(CMD)

        ' Success is judged only from this read-back: the result of ExecNonquery is not checked,
        ' and False comes back only when the highest billid for this table name and lot is 0.
        BillNo = ExecScalar("select Max(billid) as billids from billctrl where biltblnm = '" & QuoteSqlText(tbname) & "' and billtbllot = " & Lot)
        If BillNo = 0 Then
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Inserts a bill that is already paid in one statement, combining the fields NewFreeBill
    ''' writes with the payment fields that Bil_Buy sets. It then records the new billid on the
    ''' Devmast row whose Dev_id equals the table name. Unlike Bil_Buy, it writes no debt_detail
    ''' row. Unlike NewFreeBill, it does not store the freebill column.
    ''' </summary>
    Public Function NewPaidBill(ByRef BillNo As Integer, _
                                ByVal tbname As String, _
                                ByVal Lot As Integer, _
                                ByVal total As Decimal, _
                                ByVal NetAmount As Decimal, _
                                ByVal Dis_Per As Decimal, _
                                ByVal Dis_Cash As Decimal, _
                                ByVal total_dis As Decimal, _
                                ByVal Memid As String, _
                                ByVal Memdiscount As Integer, _
                                ByVal sv_percent As Integer, _
                                ByVal vat_percent As Integer, _
                                ByVal vat_cal As String, _
                                ByVal sv_cal As String, _
                                ByVal T_SV As Integer, _
                                ByVal T_vat As Integer, _
                                ByVal disp_amt As String, _
                                ByVal dispm_amt As String, _
                                ByVal r_cash As Decimal, _
                                ByVal r_credit As Decimal, _
                                ByVal r_gift As Decimal, _
                                ByVal r_net As Decimal, _
                                ByVal creditno As String, _
                                ByVal debt As Integer, _
                                ByVal dep As Integer, _
                                ByVal dep_name As String, _
                                Optional ByVal credit_name As String = "", _
                                Optional ByVal billfree As String = "") As Boolean

        Dim CMD As String
        If billfree = "Y" Then
            sv_percent = 0
            vat_percent = 0
        End If
        ' 38 columns. The receive columns take r_cash, r_credit and r_gift, bilchng takes r_net,
        ' and user_receive is the logged-in user rather than an employee id. bilstatus gets the
        ' same literal that Bil_Buy sets.
        CMD = "Insert into billctrl " & _
                "(bilcdate, bilcnam, biltblnm, billtbllot, bilbeforetotal, biltotal, bilcclnm, bilcclrs, bilccldt, bildiscountp, bildiscountc, " & _
                " bilmemo1, bilmemo2, bilmemo3,biltotal_discount,memid,bildiscountpm,ServiceCharge,Vateexc,Vat_cal,Service_cal,SV_value,Vat_Value,Terminal,bildiscountp_amount,bildiscountpm_amount,billcash_receive,billcredit_receive,billvoucher_receive,bilchng,bilcreditno,bilstatus,user_receive,debt_amount,deposit_amount,dept_owner,credit_type,pos_date) " & _
                "values('" & ChgDate(Now, 0) & "','" & UserDetail(0) & "','" & QuoteSqlText(tbname) & "'," & _
                            Lot & "," & _
                            total & "," & _
                            NetAmount & ", " & _
                            " '','',null,"
        CMD = CMD & Dis_Per & "," & _
                    Dis_Cash & ",'','','',"
        CMD = CMD & total_dis & ",'" & _
                    QuoteSqlText(Memid) & "', " & _
                    Memdiscount & "," & _
                    sv_percent & "," & _
                    vat_percent & ",'" & _
                QuoteSqlText(vat_cal) & "','" & _
                QuoteSqlText(sv_cal) & "'," & _
                            T_SV & " , " & _
                            T_vat & ",'" & System.Net.Dns.GetHostName & "','" & _
                            QuoteSqlText(disp_amt) & "','" & QuoteSqlText(dispm_amt) & "'," & _
                            r_cash & "," & _
                            r_credit & "," & _
                            r_gift & "," & _
                            r_net & ",'" & _
                            QuoteSqlText(creditno) & "','จ่าย','" & _
                            UserDetail(0) & "'," & _
                            debt & "," & _
                            dep & ",'" & _
                            QuoteSqlText(dep_name) & "','" & _
                            QuoteSqlText(credit_name) & "','" & _
                            ChgDate(pos_date, 0) & "')"
        ExecNonquery(CMD)

        ' BillNo is read back the same way as in NewFreeBill, as the highest billid for this table
        ' name and lot.
        BillNo = ExecScalar("select Max(billid) as billids from billctrl where biltblnm = '" & QuoteSqlText(tbname) & "' and billtbllot = " & Lot)
        ' Runs before the BillNo = 0 check, so Devmast is updated even when the method goes on to
        ' return False.
        Dim UpTable As String = "update Devmast set billid = " & BillNo & " where  Dev_id = '" & QuoteSqlText(tbname) & "' "
        ExecNonquery(UpTable)

        If BillNo = 0 Then
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Turns an existing bill into a paid one. It fills the receive amounts, change, card number
    ''' and receiving employee, sets the paid status literal and stamps the terminal host name. It
    ''' also records debt and deposit figures and a cashopen flag. The return value reflects only
    ''' this update, not the optional debt_detail insert.
    ''' </summary>
    Public Function Bil_Buy(ByVal billid As Integer, _
                            ByVal r_cash As Decimal, _
                            ByVal r_credit As Decimal, _
                            ByVal r_gift As Decimal, _
                            ByVal r_net As Decimal, _
                            ByVal creditno As String, _
                            ByVal empid As Integer, _
                            ByVal debt As Integer, _
                            ByVal dep As Integer, _
                            ByVal dep_name As String, _
                            Optional ByVal credit_name As String = "") As Boolean
        Dim CMD As String
            ' Host name, debt, deposit and the two names are concatenated in directly. The
            ' remaining values are substituted into the <...> placeholders below.
            CMD = "update billctrl set billcash_receive = <billcash_receive>" & _
                                 " ,billcredit_receive = <billcredit_receive> ,billvoucher_receive = <billvoucher_receive>" & _
                                 " ,bilchng = <bilchng> ,bilcreditno = '<bilcreditno>'" & _
                                 " ,user_receive = <user_receive> ,bilstatus = 'จ่าย' , cashopen = '<flag>' ,Terminal='" & System.Net.Dns.GetHostName() & "'" & _
                                 ",debt_amount = " & debt & _
                                 ",deposit_amount = " & dep & _
                                 ",dept_owner = '" & QuoteSqlText(dep_name) & "'" & _
                                 ",credit_type = '" & QuoteSqlText(credit_name) & "'" & _
                                 " where billid = " & billid

        CMD = CMD.Replace("<billcash_receive>", r_cash & "")
        CMD = CMD.Replace("<billcredit_receive>", r_credit & "")
        CMD = CMD.Replace("<billvoucher_receive>", r_gift & "")
        CMD = CMD.Replace("<bilchng>", r_net & "")
        CMD = CMD.Replace("<bilcreditno>", QuoteSqlText(creditno))
        ' empid is an Integer; Option Strict Off converts it to text for Replace, and it is
        ' written unquoted.
        CMD = CMD.Replace("<user_receive>", empid)
        ' cashopen is "Y" only when ShareValue.open_cashdrawer is exactly "Y"; any other value,
        ' including empty, gives "N".
        CMD = CMD.Replace("<flag>", IIf(ShareValue.open_cashdrawer = "Y", "Y", "N"))
        ' A debt ledger row is added only when there is an owner name and a nonzero debt. It
        ' starts with payment 0, a null payment_date and the debt stored as deposit_amount, and it
        ' is inserted before the bill update runs.
        If dep_name <> "" And debt <> 0 Then
            Dim cmdsql As String = "insert into debt_detail (dept_owner,billid,debt_date,payment,payment_date,deposit_amount,pos_date) " & _
                    "values('" & QuoteSqlText(dep_name) & "', " & billid & ", getdate() , 0 ,null," & debt & " , '" & ChgDate(pos_date, 0) & "')"
            ExecNonquery(cmdsql)
        End If
        Bil_Buy = ExecNonquery(CMD)

    End Function
#End Region

#Region " Table Function "
    ''' <summary>
    ''' Adds a dining table with its seat count, notes, hide flag, background image and floor
    ''' position (X and Y default to 0). It returns the new tblid, or 0 if the insert fails.
    ''' </summary>
    Public Function NewTable(ByVal tName As String, _
                             ByVal tSeat As Integer, _
                             ByVal tNote1 As String, _
                             ByVal tNote2 As String, _
                             ByVal tNote3 As String, _
                             ByVal tFlag As String, _
                             ByVal table_image As String, _
                             Optional ByVal X As Integer = 0, _
                             Optional ByVal Y As Integer = 0) As Integer
        Dim CMD As String

        CMD = "Insert into tblmast" & _
                "(tblname,tblseat,tblmemo1,tblmemo2,tblmemo3,POS_X,POS_Y,flag_hide,tblcnam,tbl_background)" & _
                "values('<tblname>',<tblseat>,'<tblmemo1>','<tblmemo2>','<tblmemo3>',<POS_X>,<POS_Y>,'<flag_hide>','<tblcnam>','<tbl_background>')"

        CMD = CMD.Replace("<tblname>", QuoteSqlText(tName))
        CMD = CMD.Replace("<tblseat>", tSeat)
        CMD = CMD.Replace("<tblmemo1>", QuoteSqlText(tNote1))
        CMD = CMD.Replace("<tblmemo2>", QuoteSqlText(tNote2))
        CMD = CMD.Replace("<tblmemo3>", QuoteSqlText(tNote3))
        CMD = CMD.Replace("<POS_X>", X)
        CMD = CMD.Replace("<POS_Y>", Y)
        CMD = CMD.Replace("<flag_hide>", QuoteSqlText(tFlag))
        ' tblcnam records the logged-in user and is not passed through QuoteSqlText.
        CMD = CMD.Replace("<tblcnam>", UserDetail(0))
        CMD = CMD.Replace("<tbl_background>", QuoteSqlText(table_image))

        If ExecNonquery(CMD) Then
            ' The id is found again by table name, so this relies on names being unique;
            ' CheckDupTable offers that test.
            Return ExecScalar("select tblid from tblmast where tblname = '" & QuoteSqlText(tName) & "'")
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Rewrites a table's name and attributes, matching the row by its old name. tName and NewtName
    ''' may be equal to keep the name. POS_X and POS_Y are left alone; UpdatePosition changes those
    ''' by tblid.
    ''' </summary>
    Public Function UpdateTable(ByVal tName As String, _
                                ByVal NewtName As String, _
                                ByVal tSeat As Integer, _
                                ByVal tNote1 As String, _
                                ByVal tNote2 As String, _
                                ByVal tNote3 As String, _
                                ByVal tFlag As String, _
                                ByVal table_image As String) As Boolean
        Dim CMD As String
        CMD = "Update tblmast " & _
                "set tblname = '<NewtName>', " & _
                " tblseat = <tblseat>, tblmemo1 = '<tblmemo1>', tblmemo2 = '<tblmemo2>'," & _
                " tblmemo3 = '<tblmemo3>', flag_hide = '<flag_hide>', tbl_background = '<tbl_background>'" & _
                " where tblname = '<tblname>'"


        CMD = CMD.Replace("<NewtName>", QuoteSqlText(NewtName))
        CMD = CMD.Replace("<tblname>", QuoteSqlText(tName))
        CMD = CMD.Replace("<tblseat>", tSeat)
        CMD = CMD.Replace("<tblmemo1>", QuoteSqlText(tNote1))
        CMD = CMD.Replace("<tblmemo2>", QuoteSqlText(tNote2))
        CMD = CMD.Replace("<tblmemo3>", QuoteSqlText(tNote3))
        CMD = CMD.Replace("<flag_hide>", QuoteSqlText(tFlag))
        CMD = CMD.Replace("<tbl_background>", QuoteSqlText(table_image))

        UpdateTable = ExecNonquery(CMD)
    End Function
    Public Function UpdatePosition(ByVal tID As String, ByVal X As Integer, ByVal Y As Integer) As Boolean
        Dim strSQL As String
        ' tblid is compared against a quoted string value here, while NewTable returns it from
        ' ExecScalar.
        strSQL = " update tblmast set POS_X = " & X & " ,POS_Y = " & Y & " where tblid = '" & QuoteSqlText(tID) & "'"
        Return ExecNonquery(strSQL)
    End Function
    ''' <summary>
    ''' True when one or more tblmast rows already carry this exact name.
    ''' </summary>
    Public Function CheckDupTable(ByVal tName As String) As Boolean
        If ExecScalar("select count(*) from tblmast where tblname = '" & QuoteSqlText(tName) & "'") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Group Function "
    ''' <summary>
    ''' True when at least one tbUser row still belongs to the group, meaning the group is in use.
    ''' </summary>
    Public Function CheckUseGroup(ByVal gid As Integer) As Boolean
        Dim CMD As String = "select * from tbUser where GroupID = " & gid
        Dim T As DataTable = GetDataTable(CMD, "")
        If T.Rows.Count > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Excludes the group's own id, so a group renamed to its current name is not a duplicate. An
    ''' id that no group has checks the name against every group.
    ''' </summary>
    Public Function CheckDupGroup(ByVal gname As String, ByVal gid As Integer) As Boolean
        Dim T As DataTable = GetDataTable("select * from tbGroup where GroupName = '" & QuoteSqlText(gname) & "' and GroupID <> " & gid, "")
        If T.Rows.Count > 0 Then Return True Else Return False
    End Function
    Public Function UpdateGroup(ByVal gid As Integer, ByVal gname As String, ByVal gdesc As String) As Boolean
        Dim CMD As String
        CMD = "Update tbGroup set GroupName = '" & QuoteSqlText(gname) & "' ,GroupDesc = '" & QuoteSqlText(gdesc) & "' " & _
                " where GroupID = " & gid
        UpdateGroup = ExecNonquery(CMD)
    End Function
    ''' <summary>
    ''' Creates a group stamped with the current time and the creating employee's id. The new
    ''' GroupID is not returned; roles are attached separately through NewGroupRole.
    ''' </summary>
    Public Function NewGroup(ByVal gname As String, ByVal gdesc As String, ByVal empid As Integer) As Boolean
        Dim CMD As String
        CMD = "insert into tbGroup (GroupName,GroupDesc,CreateDate,CreateUser) " & _
                "values ('<GroupName>','<GroupDesc>','" & ChgDate(Now, 0) & "',<CreateUser>)"

        CMD = CMD.Replace("<GroupName>", QuoteSqlText(gname))
        CMD = CMD.Replace("<GroupDesc>", QuoteSqlText(gdesc))
        CMD = CMD.Replace("<CreateUser>", empid)
        NewGroup = ExecNonquery(CMD)
    End Function
    ''' <summary>
    ''' Adds one role name to a group per call, so several roles need repeated calls.
    ''' </summary>
    Public Function NewGroupRole(ByVal gid As Integer, ByVal role As String, ByVal empid As Integer) As Boolean
        Dim CMD As String
        CMD = "insert into tbGroupRole (GroupID,RoleName,CreateDate,CreateUser) " & _
                "values (<GroupID>,'<RoleName>','" & ChgDate(Now, 0) & "',<CreateUser>)"

        CMD = CMD.Replace("<GroupID>", gid)
        CMD = CMD.Replace("<RoleName>", QuoteSqlText(role))
        CMD = CMD.Replace("<CreateUser>", empid)
        Return ExecNonquery(CMD)
    End Function
#End Region

#Region " Lot Function "
    ''' <summary>
    ''' tbname is a lot key of the form table name, underscore, lot number, matched against the two
    ''' columns joined the same way. For example, "T1_2" matches Lot_tblname "T1" with Lotnum 2 and
    ''' returns 2.
    ''' </summary>
    Public Function CheckTable_Spilt(ByVal tbname As String) As Integer
        Dim cmd As String = "select Lotnum from tblsplit where Lot_tblname + '_' + cast(Lotnum as varchar)  = '" & QuoteSqlText(tbname) & "'"
        Return ExecScalar(cmd)
    End Function
    ''' <summary>
    ''' New lots are always stored with Lot_status 'A', which is the status there_are_table_spilt
    ''' counts.
    ''' </summary>
    Public Function NewTableSpilt(ByVal tbname As String, ByVal Lot As Integer) As Boolean
        Dim Strsql As String = "insert into tblsplit(Lotnum,Lot_tblname,Lot_status)values(<Lotnum>,'<Lot_tblname>','A')"
        Strsql = Strsql.Replace("<Lotnum>", Lot)
        Strsql = Strsql.Replace("<Lot_tblname>", QuoteSqlText(tbname))
        Return ExecNonquery(Strsql)
    End Function
    ''' <summary>
    ''' Removes every lot row for the table, whatever its status.
    ''' </summary>
    Public Function ClearTableSpilt(ByVal tbname As String) As Boolean
        Dim Strsql As String = "delete from tblsplit where Lot_tblname = '<Lot_tblname>'"
        Strsql = Strsql.Replace("<Lot_tblname>", QuoteSqlText(tbname))
        Return ExecNonquery(Strsql)
    End Function
    ''' <summary>
    ''' True when the table has one or more lots with status 'A'.
    ''' </summary>
    Public Function there_are_table_spilt(ByVal tbname As String) As Boolean
        Dim StrCmd As String = "SELECT count(*) FROM tblsplit where Lot_status = 'A' and Lot_tblname = '" & QuoteSqlText(tbname) & "'"
        Dim Row As Integer = ExecScalar(StrCmd)

        If Row > 0 Then Return True Else Return False
    End Function
#End Region

#Region " Special Function "
    ''' <summary>
    ''' Adds QTY to an order line and keeps the unit price. In a SQL UPDATE, ordqty on the
    ''' right-hand side is the old value. For example, ordqty 2 and ordprice 100 with QTY 1 give
    ''' ordqty 3 and ordprice (100/2)*3 = 150. The current ordqty must be nonzero for the division.
    ''' </summary>
    Public Function UpdateOrderQTY_One(ByVal ordid As Integer, ByVal empid As Integer, ByVal QTY As Decimal) As Boolean
        Dim strSQL As String
        strSQL = "update ordtrans set " & _
                    " ordqty = ordqty + " & QTY & _
                    ", ordprice = (ordprice/ordqty) * (ordqty + " & QTY & ")" & _
                    ", ordrcvnam = <ordrcvnam>" & _
                    " where ordid = " & ordid
        ' ordrcvnam gets empid, or the logged-in user when empid is 0; either is written unquoted.
        strSQL = strSQL.Replace("<ordrcvnam>", IIf(empid = 0, UserDetail(0), empid))
        If ExecNonquery(strSQL) Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Sets an order line's special-request names and price, then rebuilds its ordtrans_sp rows
    ''' from arrSP. It returns False if the update or any insert fails. Rows inserted before a
    ''' failure are kept.
    ''' </summary>
    Public Function InsertSpecial(ByVal ordid As Integer, ByVal arrSP As ArrayList, ByVal menutype As String, ByVal name_sp As String, ByVal name_eng_sp As String, ByVal price As Decimal, ByVal empid As Integer) As Boolean
        Dim strSQL As String
        strSQL = "update ordtrans set  ordfnamesp = '<ordfnamesp>', ordfnamesp_eng = '<ordfnamesp_eng>', ordprice = <ordprice>, ordrcvnam = <ordrcvnam> where ordid = " & ordid
        strSQL = strSQL.Replace("<ordrcvnam>", IIf(empid = 0, UserDetail(0), empid))
        strSQL = strSQL.Replace("<ordprice>", price)
        strSQL = strSQL.Replace("<ordfnamesp>", QuoteSqlText(name_sp))
        strSQL = strSQL.Replace("<ordfnamesp_eng>", QuoteSqlText(name_eng_sp))
        If ExecNonquery(strSQL) Then
            Dim arr_sp_name() As String
            ' Deletes the line's existing special rows whose spid is not 0; rows with spid 0
            ' survive this step.
            ExecScalar("delete from ordtrans_sp where ordid = " & ordid & " and spid <> 0")
            ' name_sp is split on ';' and names are read from index i + 1, so the first segment is
            ' skipped. For example, "Base;Spicy;NoIce" with two ids in arrSP gives "Spicy" and
            ' "NoIce". The split must yield at least arrSP.Count + 1 parts.
            arr_sp_name = name_sp.Split(";"c)
            For i As Integer = 0 To arrSP.Count - 1
                ' Off-menu items store the text from arrSP itself with spid 0. Menu items copy
                ' their spid from special_spec_order, matched by the arrSP value.
                If menutype = "OutofMenu" Then
                    If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) values(" & ordid & ",0,'" & QuoteSqlText(arrSP(i)) & "')") Then Return False
                Else
                    If arr_sp_name.Length > 0 Then
                        If Not ExecNonquery("insert into ordtrans_sp (ordid,spid,specialfoodname) " & _
                                            "select " & ordid & ",spid,'" & QuoteSqlText(arr_sp_name(i + 1)) & "' from special_spec_order where spid = '" & QuoteSqlText(arrSP(i)) & "'") Then Return False
                    End If
                End If

            Next
            Return True
        Else
            Return False
        End If
    End Function
#End Region

    ''' <summary>
    ''' Escapes text for a single-quoted SQL literal by doubling each quote, so "Joe's" becomes
    ''' "Joe''s". Nothing is returned unchanged, and concatenating Nothing with &amp; yields empty
    ''' text.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

End Class
End Namespace
