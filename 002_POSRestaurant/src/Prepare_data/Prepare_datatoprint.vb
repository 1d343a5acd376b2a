Imports POS_Restaurant.Manage
Imports POS_Restaurant.Manage_kitchen
Imports System.Data.SqlClient
Imports POS_Restaurant.ShareValue
Namespace Prepare_data
Partial Public Class Prepare_datatoprint
    Private objprint As New Print_Ticket
    Private kit_arraylist As New ArrayList
    Private bill_arraylist As New ArrayList
    Private bill_arraylist2 As New ArrayList
    Private report_arraylist As New ArrayList
    Private receipt_arraylist As New ArrayList
    Private Full_receipt_arraylist2 As New ArrayList
    Private Full_receipt_arraylist As New ArrayList
    Dim ObjAcc As New ManageCon
    Dim ObjGen As New General
    Dim no_of_bill As Integer
    ''' <summary>
    ''' Builds the kitchen-ticket query for one order or a whole bill and hands the rows to a
    ''' worker. A nonzero ordid selects only that order. Zero selects not-yet-printed rows
    ''' (ordprn_time = 0) whose bill key equals t_name1. The bill key is ordbillto alone when
    ''' ordbillto_lotid is 0, else ordbillto + "_" + lotid; for example bill 5 with lot 2 matches
    ''' "5_2" and bill 5 with lot 0 matches "5". c_ordstat is placed between quotes inside an IN
    ''' list. t_user is not used here.
    ''' </summary>
    Public Sub gendata(ByVal ordid As Integer, ByVal reason_var As String, ByVal c_ordstat As String, ByVal qty As Integer, ByVal t_name1 As String, ByVal t_user As String, Optional ByVal numofcopy As Integer = 1, Optional ByVal kit_lang As String = "T", Optional ByVal old_oid As Integer = 0)

        Dim strdate As String = ""
        ' Doubles each apostrophe so a bill key containing one stays inside the quoted SQL literal
        ' it is pasted into below.
        Dim safe_t_name1 As String = Replace(t_name1, "'", "''")
        ' The shared Ticket_language setting picks the name columns. "T" reads ordfname and
        ' fodsetname, and any other value reads the _eng columns. This is separate from the
        ' kit_lang argument, which goes to the worker unchanged.
        If Ticket_language = "T" Then
            ' Two halves are joined by UNION. The first takes ordinary items from ordtrans,
            ' excluding the food-set group. The second takes set items from Print_kit_foodset and
            ' names them from fodsetmast. The first half emits 0 as fodsetid so both halves have
            ' the same column list. UNION also drops rows that are identical in every column. The
            ' outer ORDER BY on printerid, then ordid, keeps each printer's rows together.
            strdate = " SELECT * FROM (SELECT ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, " &
                        "ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " &
                        ",ordstat,ordfood,ordtype,order_style,0 as fodsetid,Holdorder,ordrcvnam,Emp_Name,sendtoprint " &
                        "FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) " &
                        " left JOIN printmast ON fodmast.fodprinter = printmast.printerid " &
                        " left Join empmast on ordrcvnam = empmast.Emp_ID " &
                        " where ordstat in ('" & c_ordstat &
                        "') " &
                        " and fodgrp <> 'อาหารชุด'" &
                        IIf(ordid <> 0, " and ordid = " & ordid & " ", " and ordprn_time = 0 and CASE WHEN ordbillto_lotid <> 0 THEN cast(ordbillto as varchar)+'_'+CAST(ordbillto_lotid as varchar) ELSE ordbillto END  = '" & safe_t_name1 & "' ") &
                        " union " &
                        " SELECT Print_kit_foodset.ordid, fodsetmast.fodsetname,fodsetmast.fodsetname, Print_kit_foodset.ordqty,Print_kit_foodset.ordtableno, " &
                        " Print_kit_foodset.ordlot, Print_kit_foodset.ordbillto ,Print_kit_foodset.ordbillto_lotid, " &
                        " Print_kit_foodset.ordcdate,Print_kit_foodset.fodgrp, printmast.printername, printmast.printerid ,ordstat,ordfood,ordtype,order_style,fodsetid,Holdorder,ordrcvnam,Emp_Name,sendtoprint" &
                        " FROM Print_kit_foodset Left JOIN ((fodsetmast INNER JOIN fodmast ON fodsetmast.foodsetold_id=fodmast.fodid) " &
                        " left JOIN printmast ON fodmast.fodprinter=printmast.printerid) ON Print_kit_foodset.ordfood=fodsetmast.fodid " &
                        " WHERE (((Print_kit_foodset.fodgrp)='อาหารชุด') AND ((Print_kit_foodset.ordstat) in ('" & c_ordstat & "')))" &
                        IIf(ordid <> 0, " and Print_kit_foodset.ordid = " & ordid & " ", " and Print_kit_foodset.ordprn_time = 0 and CASE WHEN Print_kit_foodset.ordbillto_lotid <> 0 THEN cast(Print_kit_foodset.ordbillto as varchar)+'_'+CAST(Print_kit_foodset.ordbillto_lotid as varchar) ELSE Print_kit_foodset.ordbillto END  = '" & safe_t_name1 & "'") &
                        " ) AB order by printerid,ordid"
        Else
            ' Same query as the branch above except for the name columns. The _eng columns are
            ' aliased back to ordfname and ordfnamesp, so readers of the table see the same column
            ' names either way. Any filter change must be made in both branches.
            strdate = " SELECT * FROM  (SELECT ordid,ordfname_eng as ordfname,ordfnamesp_eng as ordfnamesp,ordqty, ordtableno, ordlot, " &
                        "ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid " &
                        ",ordstat,ordfood,ordtype,order_style,0 as fodsetid,Holdorder,ordrcvnam,Emp_Name,sendtoprint " &
                        "FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) " &
                        " left JOIN printmast ON fodmast.fodprinter = printmast.printerid " &
                        " left Join empmast on ordrcvnam = empmast.Emp_ID " &
                        " where ordstat in ('" & c_ordstat &
                        "') " &
                        " and fodgrp <> 'อาหารชุด'" &
                        IIf(ordid <> 0, " and ordid = " & ordid & " ", " and ordprn_time = 0 and CASE WHEN ordbillto_lotid <> 0 THEN cast(ordbillto as varchar)+'_'+CAST(ordbillto_lotid as varchar) ELSE ordbillto END  = '" & safe_t_name1 & "' ") &
                        " union " &
                        " SELECT Print_kit_foodset.ordid, fodsetmast.fodsetname_eng,fodsetmast.fodsetname_eng, Print_kit_foodset.ordqty,Print_kit_foodset.ordtableno, " &
                        " Print_kit_foodset.ordlot, Print_kit_foodset.ordbillto ,Print_kit_foodset.ordbillto_lotid, " &
                        " Print_kit_foodset.ordcdate,Print_kit_foodset.fodgrp, printmast.printername, printmast.printerid ,ordstat,ordfood,ordtype,order_style,fodsetid,Holdorder,ordrcvnam,Emp_Name,sendtoprint" &
                        " FROM Print_kit_foodset Left JOIN ((fodsetmast INNER JOIN fodmast ON fodsetmast.foodsetold_id=fodmast.fodid) " &
                        " left JOIN printmast ON fodmast.fodprinter=printmast.printerid) ON Print_kit_foodset.ordfood=fodsetmast.fodid " &
                        " WHERE (((Print_kit_foodset.fodgrp)='อาหารชุด') AND ((Print_kit_foodset.ordstat) in ('" & c_ordstat & "')))" &
                        IIf(ordid <> 0, " and Print_kit_foodset.ordid = " & ordid & " ", " and Print_kit_foodset.ordprn_time = 0 and CASE WHEN Print_kit_foodset.ordbillto_lotid <> 0 THEN cast(Print_kit_foodset.ordbillto as varchar)+'_'+CAST(Print_kit_foodset.ordbillto_lotid as varchar) ELSE Print_kit_foodset.ordbillto END  = '" & safe_t_name1 & "'") &
                        " ) AB order by printerid,ordid"
        End If

        Dim dt_order As New DataTable
        ' Runs the query through ObjAcc into a table named "tbkit", the table that is then handed
        ' to the worker.
        dt_order = ObjAcc.GetDataTable(strdate, "tbkit")


        Dim row_dt_order As Integer = 0
        row_dt_order = dt_order.Rows.Count
        ' Bundles the fetched rows with the copy count, kitchen language, reason, previous order
        ' id and quantity, so the worker gets everything it needs in one payload.
        Dim port As New DataToWriteToDB(dt_order, numofcopy, kit_lang, reason_var, old_oid, qty)
        Dim WorkerThread As New ChaThreadWorker(port)
        ' All three handlers are attached before Start, so no abort, error or finish event raised
        ' during the run is missed.
        AddHandler WorkerThread.OnAbort, AddressOf Worker_OnAbort 'xxxหลังจบการทำงาน EventหลังAbort
        AddHandler WorkerThread.OnError, AddressOf Worker_OnError 'xxxหลังจบการทำงาน Eventที่หลังError
        AddHandler WorkerThread.OnFinish, AddressOf Worker_OnFinish 'xxxหลังจบการทำงาน Eventที่หลัง Finish
        ' After this call gendata has no further steps. Its result is whatever the worker does
        ' with the payload.
        WorkerThread.Start()

    End Sub

    Private Sub Worker_OnAbort(ByVal Sender As Object, _
                            ByVal EventArgs As ThreadWorkerAbortEventArgs(Of DataToWriteToDB))
    End Sub
    Private Sub Worker_OnError(ByVal Sender As Object, _
                            ByVal EventArgs As ThreadWorkerErrorEventArgs(Of DataToWriteToDB))
    End Sub
    ''' <summary>
    ''' Matches the worker's finish event, which is typed on the same DataToWriteToDB payload that
    ''' gendata passes to the worker.
    ''' </summary>
    Private Sub Worker_OnFinish(ByVal Sender As Object, _
                            ByVal EventArgs As ThreadWorkerFinishEventArgs(Of DataToWriteToDB))
    End Sub

End Class
End Namespace
