''' <summary>
''' Turns a batch of order rows into print-server and kitchen-display records on a worker thread.
''' The base ThreadWorker supplies WorkItem, and Work_Process walks its datatab one row at a time.
''' For each row marked for printing, it first opens or reuses a print lot. To do that it looks up
''' the printer config, inserts into PrintList_lot and PrintList_lot_BK, and reads back the lot_set.
''' It then writes the row to PrintList and PrintList_BK using the lot state held in local
''' variables. Those variables carry over between rows, so row order decides which lot a row joins.
''' When ShareValue.Show_Kitchen is "Y", every row, printed or not, also gets a kitstat record.
''' </summary>
Public Class ChaThreadWorker
    Inherits ThreadWorker(Of DataToWriteToDB)

    Dim DataModel As DataToWriteToDB
    ''' <summary>
    ''' Hands the work item and the optional reset event to ThreadWorker; Work_Process reads the
    ''' item back through the inherited WorkItem.
    ''' </summary>
    Public Sub New(ByVal WorkItem As DataToWriteToDB, Optional ByRef ResetEvent As System.Threading.ManualResetEvent = Nothing)
        MyBase.New(WorkItem, ResetEvent)
    End Sub

    ''' <summary>
    ''' All print-server writes and reads go through this, as do the printer-config lookup, the
    ''' printmast query and the kitstat insert.
    ''' </summary>
    Private objacc As New Manage.ManageCon

    ''' <summary>
    ''' Supplies CheckNull for the order_style test and ChgDate, which formats every date written to
    ''' the database.
    ''' </summary>
    Dim ObjGen As New General


    ''' <summary>
    ''' Processes rows strictly in table order, because lot_set_, TbPC, printerConfig, sTypePrint
    ''' and lotid_sap are set only when a lot opens. Each later print row in the same lot reuses
    ''' them. Each lot is inserted before its lot_set is read back, and each row's PrintList insert
    ''' comes after its lot exists.
    ''' </summary>
    Protected Overrides Sub Work_Process()

        Dim sQLKit As String = "", sSQLBK As String = ""
        Dim sqlPrintLot As String = ""
        Dim sqlKitStat As String = ""
        Dim lot_set_ As Integer
        ' Used as pc_name whenever the printer path has no backslash or no config is found, and
        ' always written as POS_name.
        Dim HostPC As String = System.Net.Dns.GetHostName()
        Dim TbPC As String = ""
        Dim Daybill As String = ""
        Dim PrrBill As String = ""
        Dim sFooter As String = ""
        Dim sNumDoc As String = ""
        Dim sTypePrint As String = ""
        ' Starts equal to the "no config" value that the checks below treat like an empty string.
        Dim printerConfig As String = ";;;"
        Dim lotid_sap As String = ""
        Dim OrderTo_sap As String = ""
        Dim post_ As String = ""
        Dim tmppostname As String = "Y"
        Dim tmpnumdoc As Integer = 0
        ' Taken once per run, so the order_date written to the lot tables matches the one used in
        ' the lot_set lookup that follows.
        Dim Order_Date As String = Format(Now, "dd/MM/yyyy")
        ' Starts empty, so a set-menu row with an empty printername opens no lot when it is the
        ' first print row. It is then written with lot_set 0, pc_name "" and the initial ";;;"
        ' config.
        Dim purnname As String = ""
        Dim check_PP_printer As String = ""
        ' Each row goes through two stages: the lot stage (print rows only), then the
        ' PrintList/kitstat stage.
        For g As Integer = 0 To WorkItem.datatab.Rows.Count - 1

            ' Rows not marked "Y" skip both the lot stage and the PrintList inserts, but still
            ' reach the kitstat step.
            If WorkItem.datatab.Rows(g).Item("sendtoprint") = "Y" Then

                ' Set-menu rows can share one lot per printer run. Any other style takes the else
                ' branch and opens one lot per row.
                If ObjGen.CheckNull(WorkItem.datatab.Rows(g).Item("order_style"), "") = "1 ตั๋ว/1 ชุดรายการอาหาร" Then
                    ' A new lot opens only when printername differs from the one that opened the
                    ' previous set-menu lot, or a single-dish lot came in between. Rows for one
                    ' printer must therefore be adjacent: printers A, B, A open three lots.
                    If purnname <> WorkItem.datatab.Rows(g).Item("printername") Then
                        ' number_of_doc counts the set-menu rows marked for print in the table with
                        ' this printer name. Two such rows for printer A give 2.
                        tmpnumdoc = WorkItem.datatab.Select("printername = '" & SqlText(WorkItem.datatab.Rows(g).Item("printername")) & "' AND sendtoprint = 'Y' AND order_style = '1 ตั๋ว/1 ชุดรายการอาหาร'").Length

                        ' A null printerid is sent as 0. The style name picks which config
                        ' checkPrinter_print returns.
                        printerConfig = objacc.checkPrinter_print(IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")), "1 ตั๋ว/1 ชุดรายการอาหาร")

                        ' An empty string or ";;;" after trimming means no config, and the
                        ' fallback values below are used.
                        If printerConfig <> "" AndAlso Trim(printerConfig) <> ";;;" Then
                            ' Expects at least four semicolon-separated fields: printer path,
                            ' Daybill, footer and document-count text. For example,
                            ' "\\PC1\Kitchen;a;b;c" gives PrrBill "\\PC1\Kitchen".
                            Dim configFields() As String = printerConfig.Split(Chr(59))

                            PrrBill = configFields(0)
                            Daybill = configFields(1)
                            sFooter = configFields(2)
                            sNumDoc = configFields(3)
                            ' Splits a path at its last backslash. For "\\PC1\Kitchen",
                            ' LastIndexOf gives 5, so post_ is Mid from position 7, "Kitchen", and
                            ' TbPC is Mid(3, 3), "PC1". The form assumed is two leading
                            ' backslashes and one host segment.
                            If PrrBill.IndexOf("\") >= 0 Then
                                post_ = Mid(PrrBill, PrrBill.LastIndexOf("\") + 2, PrrBill.Length)
                                TbPC = Mid(PrrBill, 3, PrrBill.LastIndexOf("\") - 2)
                            Else

                                post_ = PrrBill
                                TbPC = HostPC
                            End If

                            ' Looks up the bare printer name in printmast. A matching 'Bill' entry
                            ' makes sTypePrint "Bill", which is later stored as Print_obj.
                            Dim sqlSel As String = "select printdesc from printmast WHERE  printername = '" & SqlText(post_) & "'and printdesc = 'Bill'"
                            Dim datatabP As DataTable = objacc.GetDataTable(sqlSel, "printer")
                            If datatabP.Rows.Count > 0 Then
                                sTypePrint = "Bill"
                            Else
                                sTypePrint = ""
                            End If

                        Else
                            ' With no config, the lot is tied to this machine and sNumDoc takes
                            ' the style name.
                            PrrBill = ""
                            Daybill = ""
                            sFooter = ""
                            sNumDoc = "1 ตั๋ว/1 ชุดรายการอาหาร"
                            sTypePrint = ""
                            post_ = ""

                            TbPC = HostPC
                        End If
                        ' A timestamp down to seven fractional-second digits. It is stored as
                        ' date_check and is the key the lot_set query uses to find the lot row
                        ' inserted just now.
                        lotid_sap = Format(Now, "dd/MM/yyyy hh:mm:ss:fffffff")
                        ' The same values go to PrintList_lot and then to PrintList_lot_BK.
                        ' ordbillto_lotid is joined in unquoted, so it must be a non-null number.
                        sqlPrintLot = "insert into PrintList_lot(tablename,lot,pc_name,number_of_doc,order_date,date_check) values('" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & SqlText(TbPC) & "'," & tmpnumdoc & ",'" & ObjGen.ChgDate(Order_Date, 0) & "','" & lotid_sap & "')"
                        objacc.ExecScalar_PrintServer(sqlPrintLot)
                        OrderTo_sap = "insert into PrintList_lot_BK(tablename,lot,pc_name,number_of_doc,order_date,date_check) values('" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & SqlText(TbPC) & "'," & tmpnumdoc & ",'" & ObjGen.ChgDate(Order_Date, 0) & "','" & lotid_sap & "')"

                        objacc.ExecScalar_PrintServer(OrderTo_sap)
                        ' lot_set is not supplied by the insert; it is read back from the lot row
                        ' matching this pc_name, order_date and date_check. If nothing matches,
                        ' isnull makes it 0.
                        lot_set_ = objacc.ExecScalar_PrintServer("select isnull(max(lot_set),0) from PrintList_lot where pc_name = '" & SqlText(TbPC) & "' and order_date = '" & ObjGen.ChgDate(Order_Date, 0) & "' and date_check = '" & lotid_sap & "'")
                        ' Set only after the lot is fully opened. Later set-menu rows with the
                        ' same printername skip the block above and reuse this lot.
                        purnname = WorkItem.datatab.Rows(g).Item("printername")

                    End If
                Else
                    ' A single-dish row always opens its own lot with number_of_doc 1. Clearing
                    ' purnname makes the next set-menu row open a fresh lot even for the same
                    ' printer.
                    tmpnumdoc = 1
                    purnname = ""
                    ' Same config lookup as the set-menu path, but with the single-dish style, so
                    ' a printer may return different settings for each style.
                    printerConfig = objacc.checkPrinter_print(IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")), "1 ตั๋ว/1 รายการอาหาร")
                    If printerConfig <> "" AndAlso Trim(printerConfig) <> ";;;" Then


                        Dim configFields() As String = printerConfig.Split(Chr(59))

                        PrrBill = configFields(0)
                        Daybill = configFields(1)
                        sFooter = configFields(2)
                        sNumDoc = configFields(3)

                        If PrrBill.IndexOf("\") >= 0 Then
                            post_ = Mid(PrrBill, PrrBill.LastIndexOf("\") + 2, PrrBill.Length)
                            TbPC = Mid(PrrBill, 3, PrrBill.LastIndexOf("\") - 2)
                        Else
                            post_ = PrrBill
                            TbPC = HostPC
                        End If


                        Dim sqlSel As String = "select printdesc from printmast WHERE  printername = '" & SqlText(post_) & "'and printdesc = 'Bill'"

                        Dim datatabP As DataTable = objacc.GetDataTable(sqlSel, "printer")
                        If datatabP.Rows.Count > 0 Then
                            sTypePrint = "Bill"
                        Else
                            sTypePrint = ""
                        End If

                    Else
                        PrrBill = ""
                        Daybill = ""
                        sFooter = ""
                        sNumDoc = "1 ตั๋ว/1 รายการอาหาร"
                        sTypePrint = ""
                        post_ = ""

                        TbPC = HostPC
                    End If

                    ' This stamp uses a 24-hour H, while the set-menu stamp uses hh. Within a
                    ' branch, the insert and the lookup share one stamp, so each matches its own
                    ' row.
                    lotid_sap = Format(Now, "dd/MM/yyyy H:mm:ss:fffffff")

                    sqlPrintLot = "insert into PrintList_lot(tablename,lot,pc_name,number_of_doc,order_date,date_check) values('" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & SqlText(TbPC) & "'," & tmpnumdoc & ",'" & ObjGen.ChgDate(Order_Date, 0) & "','" & lotid_sap & "')"


                    objacc.ExecScalar_PrintServer(sqlPrintLot)


                    OrderTo_sap = "insert into PrintList_lot_BK(tablename,lot,pc_name,number_of_doc,order_date,date_check) values('" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & SqlText(TbPC) & "'," & tmpnumdoc & ",'" & ObjGen.ChgDate(Order_Date, 0) & "','" & lotid_sap & "')"

                    objacc.ExecScalar_PrintServer(OrderTo_sap)
                    Dim sqlMaxLot As String = "select max(lot_set) from PrintList_lot where pc_name = '" & TbPC & "' and order_date = '" & ObjGen.ChgDate(Order_Date, 0) & "' and date_check = '" & lotid_sap & "'"
                    ' Reads back the lot_set of the single-dish lot just inserted, or 0 if none
                    ' matches.
                    lot_set_ = objacc.ExecScalar_PrintServer("select isnull(max(lot_set),0) from PrintList_lot where pc_name = '" & SqlText(TbPC) & "' and order_date = '" & ObjGen.ChgDate(Order_Date, 0) & "' and date_check = '" & lotid_sap & "'")

                End If
            End If
            ' Current time, formatted by ChgDate, used when a row's own ordcdate formats to the
            ' all-zero date.
            Dim D_Bf_Date As String = ObjGen.ChgDate(Now, 0)

            ' An empty reason_var keeps each row's own ordcdate. A non-empty one stamps every
            ' record with the current time instead.
            If WorkItem.reason_var = "" Then
                If WorkItem.datatab.Rows(g).Item("sendtoprint") = "Y" Then
                    ' lot_set_, printerConfig, sTypePrint, TbPC and lotid_sap come from the latest lot
                    ' opened. For a set-menu row that did not open a lot, that is the previous
                    ' row's lot. Numeric columns are concatenated unquoted, so they must hold
                    ' non-null numbers. Real_Printer stores the whole config string from
                    ' checkPrinter_print unchanged.
                    sQLKit = "insert into PrintList (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " & _
                    ",ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name,Holdorder,Emp_ID,Emp_Name) " & _
                    " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfname")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp")) & "'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtableno")) & "' " & _
                     " ," & WorkItem.datatab.Rows(g).Item("ordlot") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & IIf(ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0) = "0000-00-00 00:00:00", D_Bf_Date, ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0)) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("fodgrp")) & "' " & _
                     " ,'" & SqlText(WorkItem.datatab.Rows(g).Item("printername")) & "'," & IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")) & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordstat")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfood")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "'" & _
                     " ," & WorkItem.numof_copy & ",'" & SqlText(WorkItem.lang) & "','" & SqlText(WorkItem.reason_var) & "'," & WorkItem.old_oid & "," & WorkItem.qty & "," & lot_set_ & ",'" & SqlText(IIf(Not (printerConfig.IndexOf("\") = -1), printerConfig, printerConfig)) _
                     & "','" & SqlText(sTypePrint) & "','" & SqlText(TbPC) & "','" & lotid_sap & "','" & SqlText(HostPC) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Holdorder")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordrcvnam")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Emp_Name")) & "')"

                    ' ordcdate is the row's date through ChgDate, unless that yields "0000-00-00
                    ' 00:00:00", in which case D_Bf_Date is written. Emp_ID receives the row's
                    ' ordrcvnam value.
                    objacc.ExecNonquery_PrintServer(sQLKit)

                    ' Writes the same column values a second time into PrintList_BK.
                    sSQLBK = "insert into PrintList_BK (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " & _
                        ",ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name,Holdorder,Emp_ID,Emp_Name) " & _
                        " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfname")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp")) & "'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtableno")) & "' " & _
                         " ," & WorkItem.datatab.Rows(g).Item("ordlot") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & IIf(ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0) = "0000-00-00 00:00:00", D_Bf_Date, ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0)) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("fodgrp")) & "' " & _
                         " ,'" & SqlText(WorkItem.datatab.Rows(g).Item("printername")) & "'," & IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")) & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordstat")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfood")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "'" & _
                         " ," & WorkItem.numof_copy & ",'" & SqlText(WorkItem.lang) & "','" & SqlText(WorkItem.reason_var) & "'," & WorkItem.old_oid & "," & WorkItem.qty & "," & lot_set_ & ",'" & SqlText(IIf(Not (printerConfig.IndexOf("\") = -1), printerConfig, printerConfig)) _
                      & "','" & SqlText(sTypePrint) & "','" & SqlText(TbPC) & "','" & lotid_sap & "','" & SqlText(HostPC) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Holdorder")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordrcvnam")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Emp_Name")) & "')"

                    objacc.ExecNonquery_PrintServer(sSQLBK)
                End If
                ' Runs for every row, including those not sent to print. It goes through
                ' ExecNonquery rather than the print-server call used for the print tables.
                If ShareValue.Show_Kitchen = "Y" Then
                    ' Dish names in ordfnamesp have ";" replaced by "|", so "A;B" is stored as
                    ' "A|B". kstfood, ordbillto_lotid and ordqty are joined in unquoted and must
                    ' be non-null numbers. kstkit is left empty.
                    sqlKitStat = "INSERT INTO kitstat ( kstordid,kstcdate,ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype) " & _
                        " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & IIf(ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0) = "0000-00-00 00:00:00", D_Bf_Date, ObjGen.ChgDate(WorkItem.datatab.Rows(g).Item("ordcdate").ToString, 0)) & "', '" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "' , " & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & "," & WorkItem.datatab.Rows(g).Item("ordfood") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp").ToString.Replace(";", "|")) & "','','ปกติ'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "')"

                    objacc.ExecNonquery(sqlKitStat)

                End If
            Else
                ' With a reason given, the same PrintList/PrintList_BK pair is written, and the
                ' lot state from the latest opened lot still applies.
                If WorkItem.datatab.Rows(g).Item("sendtoprint") = "Y" Then

                    ' Differs from the no-reason insert only in ordcdate, which is ChgDate(Now, 0)
                    ' instead of the row's own date.
                    sQLKit = "insert into PrintList (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " & _
                    ",ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name,Holdorder,Emp_ID,Emp_Name) " & _
                    " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfname")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp")) & "'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtableno")) & "' " & _
                     " ," & WorkItem.datatab.Rows(g).Item("ordlot") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & ObjGen.ChgDate(Now, 0) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("fodgrp")) & "' " & _
                     " ,'" & SqlText(WorkItem.datatab.Rows(g).Item("printername")) & "'," & IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")) & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordstat")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfood")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "'" & _
                     " ," & WorkItem.numof_copy & ",'" & SqlText(WorkItem.lang) & "','" & SqlText(WorkItem.reason_var) & "'," & WorkItem.old_oid & "," & WorkItem.qty & "," & lot_set_ & ",'" & SqlText(IIf(Not (printerConfig.IndexOf("\") = -1), printerConfig, printerConfig)) _
                     & "','" & SqlText(sTypePrint) & "','" & SqlText(TbPC) & "','" & lotid_sap & "','" & SqlText(HostPC) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Holdorder")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordrcvnam")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Emp_Name")) & "')"


                    objacc.ExecNonquery_PrintServer(sQLKit)

                    ' Backup copy with the same current-time ordcdate as the PrintList insert
                    ' above.
                    sSQLBK = "insert into PrintList_BK (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " & _
                        ",ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name,Holdorder,Emp_ID,Emp_Name) " & _
                        " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfname")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp")) & "'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtableno")) & "' " & _
                         " ," & WorkItem.datatab.Rows(g).Item("ordlot") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "'," & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & ",'" & ObjGen.ChgDate(Now, 0) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("fodgrp")) & "' " & _
                         " ,'" & SqlText(WorkItem.datatab.Rows(g).Item("printername")) & "'," & IIf(IsDBNull(WorkItem.datatab.Rows(g).Item("printerid")) = True, 0, WorkItem.datatab.Rows(g).Item("printerid")) & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordstat")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordfood")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "'" & _
                         " ," & WorkItem.numof_copy & ",'" & SqlText(WorkItem.lang) & "','" & SqlText(WorkItem.reason_var) & "'," & WorkItem.old_oid & "," & WorkItem.qty & "," & lot_set_ & ",'" & SqlText(IIf(Not (printerConfig.IndexOf("\") = -1), printerConfig, printerConfig)) _
                      & "','" & SqlText(sTypePrint) & "','" & SqlText(TbPC) & "','" & lotid_sap & "','" & SqlText(HostPC) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Holdorder")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("ordrcvnam")) & "','" & SqlText(WorkItem.datatab.Rows(g).Item("Emp_Name")) & "')"

                    objacc.ExecNonquery_PrintServer(sSQLBK)

                End If
                ' Same kitstat record as the no-reason path, except kstcdate is the current time.
                If ShareValue.Show_Kitchen = "Y" Then
                    ' ordfnamesp again has ";" turned into "|" before quoting.
                    sqlKitStat = "INSERT INTO kitstat ( kstordid,kstcdate,ksttableno, kstlotid, kstfood,kstfname, kstkit, kststat , kstqty, ksttype) " & _
                        " values(" & WorkItem.datatab.Rows(g).Item("ordid") & ",'" & ObjGen.ChgDate(Now, 0) & "', '" & SqlText(WorkItem.datatab.Rows(g).Item("ordbillto")) & "' , " & WorkItem.datatab.Rows(g).Item("ordbillto_lotid") & "," & WorkItem.datatab.Rows(g).Item("ordfood") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordfnamesp").ToString.Replace(";", "|")) & "','','ปกติ'," & WorkItem.datatab.Rows(g).Item("ordqty") & ",'" & SqlText(WorkItem.datatab.Rows(g).Item("ordtype")) & "')"

                    objacc.ExecNonquery(sqlKitStat)

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Makes any value fit inside single quotes in the SQL built above. Nothing or DBNull becomes
    ''' "", and other values go through CStr with each quote doubled, so "it's" becomes "it''s".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function
End Class
