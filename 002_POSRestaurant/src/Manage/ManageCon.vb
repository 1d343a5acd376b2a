' Wraps three SQL Server connections (main, history and print server) behind helpers that open the
' connection, run one query or command, and close it again before returning. The constructor sets
' the connection strings once, and every helper on an instance then reuses the same three
' SqlConnection objects, so calls on one instance share connection state. The main and
' print-server helpers retry failures whose message looks transient, pausing 1.5 s between tries;
' the history helpers try once. Errors are shown to the user in message boxes and returned as
' Nothing, False or "0" instead of being thrown, so callers must check the result. GetTotalY and
' GetTotalR build their counts on GetDataTable.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading

Namespace Manage
Partial Public Class ManageCon

#Region "var"
    ''' <summary>
    ''' The main database connection. It is created empty here and replaced by either constructor,
    ''' which runs after these field initializers.
    ''' </summary>
    Dim Conn As New SqlConnection()
    ''' <summary>
    ''' The history database connection, used by the His helpers and by GetReportTable when the
    ''' history database is selected.
    ''' </summary>
    Dim ConnHis As New SqlConnection()
    ''' <summary>
    ''' The print-server database connection, used only by the _PrintServer helpers.
    ''' </summary>
    Dim Conn_PrintServer As New SqlConnection()
#End Region

#Region "Connection Class"

    ''' <summary>
    ''' Opens Conn only when it is not already open. Failures are caught here, so the caller's next
    ''' step on the connection is where a failed open shows up as an exception.
    ''' </summary>
    Private Sub OpenSQL()
        If Conn.State <> ConnectionState.Open Then
            Try
                Conn.Open()
            Catch ex As System.Exception
                ' A failure whose message contains "Access denied for user", "unknown" or "not
                ' exist" counts as a connection problem. For the main database only, that case
                ' ends the application once the user presses OK. Any other message is shown and
                ' execution continues.
                If (ex.Message.IndexOf("Access denied for user") <> -1) OrElse (ex.Message.IndexOf("unknown") <> -1) OrElse (ex.Message.IndexOf("not exist") <> -1) Then
                    If MessageBox.Show("การเชื่อมต่อฐานข้อมูลหลักมีปัญหา โปรดตรวจสอบ Network", "ผลการตรวจสอบ", MessageBoxButtons.OK) = DialogResult.OK Then
                        Application.Exit()
                    End If
                Else
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like OpenSQL but on ConnHis. The connection-problem branch only shows the message and
    ''' does not exit the application.
    ''' </summary>
    Private Sub OpenSQLHis()
        If ConnHis.State <> ConnectionState.Open Then
            Try
                ConnHis.Open()
            Catch ex As Exception
                If (ex.Message.IndexOf("Access denied for user") <> -1) OrElse (ex.Message.IndexOf("unknown") <> -1) OrElse (ex.Message.IndexOf("not exist") <> -1) Then
                    If MessageBox.Show("การเชื่อมต่อฐานข้อมูลประวัติมีปัญหา โปรดตรวจสอบ Network", "ผลการตรวจสอบ", MessageBoxButtons.OK) = DialogResult.OK Then
                    End If
                Else
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Works like OpenSQLHis but on Conn_PrintServer, with its own message text. The application is
    ''' never exited here.
    ''' </summary>
    Private Sub OpenSQL_PrintServer()
        If Conn_PrintServer.State <> ConnectionState.Open Then
            Try
                Conn_PrintServer.Open()
            Catch ex As System.Exception
                If (ex.Message.IndexOf("Access denied for user") <> -1) OrElse (ex.Message.IndexOf("unknown") <> -1) OrElse (ex.Message.IndexOf("not exist") <> -1) Then
                    If MessageBox.Show("การเชื่อมต่อฐานข้อมูล PrintServer มีปัญหา โปรดตรวจสอบ Network", "ผลการตรวจสอบ", MessageBoxButtons.OK) = DialogResult.OK Then
                    End If
                Else
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Closes Conn when it is in any state other than Closed. A failure while closing is reported
    ''' together with the connection string and is not rethrown.
    ''' </summary>
    Private Sub CloseSQL()
        Try
            If (Conn.State <> ConnectionState.Closed) Then
                Conn.Close()
            End If
        Catch ex As System.Exception
            ' The message includes the full connection string of Conn.
            MsgBox("can't close DB " & Conn.ConnectionString)
        End Try

    End Sub
    ''' <summary>
    ''' Unlike CloseSQL, this has no Try, so an exception from Close reaches the caller's Catch
    ''' block.
    ''' </summary>
    Private Sub CloseSQLHis()
        If (ConnHis.State <> ConnectionState.Closed) Then
            ConnHis.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CloseSQL for the print-server connection and also reports close failures instead of
    ''' rethrowing them.
    ''' </summary>
    Private Sub CloseSQL_PrintServer()
        Try

            If (Conn_PrintServer.State <> ConnectionState.Closed) Then
                Conn_PrintServer.Close()
            End If
        Catch ex As System.Exception
            MsgBox("can't close DB " & Conn_PrintServer.ConnectionString)
        End Try

    End Sub
    ''' <summary>
    ''' Fills a new DataTable from qry on the main connection and names it table_name. On failure it
    ''' returns Nothing, so callers that read Rows must handle Nothing.
    ''' </summary>
    Public Function GetDataTable(ByVal qry As String, ByVal table_name As String) As DataTable
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Try
            ' The loop runs ShareValue.loop_count + 1 times. For example, with loop_count = 2
            ' there are three attempts and up to 4.5 s of sleeping before giving up.
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL()
                    Dim da As New SqlDataAdapter(qry, Conn)
                    Dim mytable As New DataTable
                    da.Fill(mytable)
                    Call CloseSQL()
                    mytable.TableName = table_name
                    da.Dispose()
                    Return mytable
                Catch ex As System.Exception
                    ' Only messages containing one of these four fragments are retried. Note that
                    ' "database" and "open" are broad substrings and match many messages.
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        ' This waits before the next attempt, and the message is kept so it can be
                        ' shown if every attempt fails.
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        ' Any other error ends the loop at once, without further tries.
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        Return Nothing
                    End If
                End Try
            Next
            ' This is reached only when every attempt failed with a retryable message; only the
            ' last such message is shown.
            MsgBox(errmsg)
            Call CloseSQL()
            Return Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' This is a single attempt on ConnHis with no retry loop. Any error, including one from
    ''' CloseSQLHis, shows its message and returns Nothing.
    ''' </summary>
    Public Function GetDataTableHis(ByVal qry As String, ByVal table_name As String) As DataTable
        Try
            Call OpenSQLHis()
            Dim da As New SqlDataAdapter(qry, ConnHis)
            Dim mytable As New DataTable
            da.Fill(mytable)
            Call CloseSQLHis()
            mytable.TableName = table_name
            da.Dispose()
            Return mytable
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQLHis()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A report screen's query: it runs on the history database when select_database_history is
    ''' "Y", else on the main one. A failed query gives an empty table, so the report shows no rows.
    ''' </summary>
    Public Function GetReportTable(ByVal qry As String, ByVal table_name As String) As DataTable
        Dim mytable As DataTable
        If ShareValue.select_database_history = "Y" Then
            mytable = GetDataTableHis(qry, table_name)
        Else
            mytable = GetDataTable(qry, table_name)
        End If
        ' A Nothing from either helper becomes an empty DataTable, so callers can read Rows
        ' without a null check.
        Return If(mytable, New DataTable)
    End Function

    ''' <summary>
    ''' This is the same retry loop as GetDataTable, run against Conn_PrintServer with the
    ''' print-server open and close helpers.
    ''' </summary>
    Public Function GetDataTable_PrintServer(ByVal qry As String, ByVal table_name As String) As DataTable
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Try
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL_PrintServer()
                    Dim da As New SqlDataAdapter(qry, Conn_PrintServer)
                    Dim mytable As New DataTable
                    da.Fill(mytable)
                    Call CloseSQL_PrintServer()
                    mytable.TableName = table_name
                    da.Dispose()
                    Return mytable
                Catch ex As System.Exception
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL_PrintServer()
                        Return Nothing
                    End If
                End Try
            Next
            MsgBox(errmsg)
            Call CloseSQL_PrintServer()
            Return Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL_PrintServer()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs str as a command on the main connection with the GetDataTable retry rules. It returns
    ''' True after one successful ExecuteNonQuery and False otherwise. The number of affected rows
    ''' is discarded, so a statement that matches no rows still returns True.
    ''' </summary>
    Public Function ExecNonquery(ByVal str As String) As Boolean
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Try
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL()
                    Dim cmdInsert As New SqlCommand(str, Conn)
                    cmdInsert.ExecuteNonQuery()
                    cmdInsert.Dispose()
                    Call CloseSQL()
                    Return True
                Catch ex As System.Exception
                    ' Retrying re-executes the whole statement. That is safe only if the earlier
                    ' attempt failed before it changed anything.
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        Return False
                    End If
                End Try

            Next
            MsgBox(errmsg)
            Call CloseSQL()
            Return False
        Catch ex2 As System.Exception
            MsgBox(ex2.Message)
            Call CloseSQL()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is a single attempt on ConnHis. The error is shown in a warning box prefixed with a
    ''' Thai text, and the result is False.
    ''' </summary>
    Public Function ExecNonqueryHis(ByVal str As String) As Boolean
        Try
            Call OpenSQLHis()
            Dim cmdInsert As New SqlCommand(str, ConnHis)
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
            Call CloseSQLHis()
            Return True
        Catch ex As System.Exception
            MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call CloseSQLHis()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' This is the same retry-and-report flow as ExecNonquery, run on the print-server connection.
    ''' </summary>
    Public Function ExecNonquery_PrintServer(ByVal str As String) As Boolean
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Try
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL_PrintServer()
                    Dim cmdInsert As New SqlCommand(str, Conn_PrintServer)
                    cmdInsert.ExecuteNonQuery()
                    cmdInsert.Dispose()
                    Call CloseSQL_PrintServer()
                    Return True
                Catch ex As System.Exception
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL_PrintServer()
                        Return False
                    End If
                End Try

            Next
            MsgBox(errmsg)
            Call CloseSQL_PrintServer()
            Return False
        Catch ex2 As System.Exception
            MsgBox(ex2.Message)
            Call CloseSQL_PrintServer()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a string, or "0" when there is no value or the
    ''' query fails. For example, a scalar of 42 gives "42", and a DBNull gives "0".
    ''' </summary>
    Public Function ExecScalar(ByVal str As String) As String
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Dim Result As String = Nothing
        Try
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL()
                    Dim cmd As New SqlCommand(str, Conn)
                    ' No row or a NULL value gives Nothing, which comes back as "0".
                    Dim scalar As Object = cmd.ExecuteScalar()
                    Result = If(IsDBNull(scalar), Nothing, CStr(scalar))
                    cmd.Dispose()
                    Call CloseSQL()
                    ' IIf picks the Integer 0 when Result is Nothing, and CStr turns it into "0".
                    Return CStr(IIf(Result Is Nothing, 0, Result))
                Catch ex As System.Exception
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        ' On a non-retryable error Result is usually still Nothing, so the caller
                        ' gets "0" and cannot tell it from a real zero.
                        Return CStr(IIf(Result Is Nothing, 0, Result))
                    End If
                End Try
            Next
            MsgBox(errmsg)
            Call CloseSQL()
            Return CStr(IIf(Result Is Nothing, 0, Result))
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return CStr(IIf(Result Is Nothing, 0, Result))
        End Try
    End Function

    ''' <summary>
    ''' This is a single attempt on ConnHis. When the query returns no row, CStr(Nothing) leaves
    ''' Result as Nothing and the call returns "0".
    ''' </summary>
    Public Function ExecScalarHis(ByVal str As String) As String
        Dim Result As String = Nothing
        Try
            Call OpenSQLHis()
            Dim cmd As New SqlCommand(str, ConnHis)
            Result = CStr(cmd.ExecuteScalar())
            cmd.Dispose()
            Call CloseSQLHis()
            Return CStr(IIf(Result Is Nothing, 0, Result))
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQLHis()
            ' If the failure happened before Result was assigned, this returns "0"; otherwise it
            ' returns the value already read.
            Return CStr(IIf(Result Is Nothing, 0, Result))
        End Try
    End Function
    ''' <summary>
    ''' This follows ExecScalar's retry flow on Conn_PrintServer, but converts the scalar with CStr
    ''' directly rather than checking for DBNull first.
    ''' </summary>
    Public Function ExecScalar_PrintServer(ByVal str As String) As String
        Dim loop_count As Integer
        Dim errmsg As String = ""
        Dim Result As String = Nothing
        Try
            For loop_count = 0 To ShareValue.loop_count
                Try
                    Call OpenSQL_PrintServer()
                    Dim cmd As New SqlCommand(str, Conn_PrintServer)
                    Result = CStr(cmd.ExecuteScalar())
                    cmd.Dispose()
                    Call CloseSQL_PrintServer()
                    Return CStr(IIf(Result Is Nothing, 0, Result))
                Catch ex As System.Exception
                    If (ex.Message.IndexOf("file already in use") <> -1) OrElse (ex.Message.IndexOf("database") <> -1) OrElse (ex.Message.IndexOf("open") <> -1) OrElse (ex.Message.IndexOf("Operation must use an updateable query") <> -1) Then
                        Thread.Sleep(1500)
                        errmsg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL_PrintServer()
                        Return CStr(IIf(Result Is Nothing, 0, Result))
                    End If
                End Try
            Next
            MsgBox(errmsg)
            Call CloseSQL_PrintServer()
            Return CStr(IIf(Result Is Nothing, 0, Result))
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL_PrintServer()
            Return CStr(IIf(Result Is Nothing, 0, Result))
        End Try
    End Function
#End Region

#Region "Connect New Constructor"
    Dim MaxCat As Integer = 0

    ''' <summary>
    ''' Replaces all three empty connections. In demo mode they get fixed connection strings for a
    ''' local server on port 1433. Otherwise they take the strings held in ShareValue at the moment
    ''' of construction, so later changes to ShareValue do not affect an existing instance.
    ''' </summary>
    Sub New()
        If ShareValue.Demo = "Y" Then
            Conn = New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=pos_admin;Integrated Security=False;User ID=admin;Password=YOUR_PASSWORD;")
            ConnHis = New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=pos_admin_report;Integrated Security=False;User ID=admin;Password=YOUR_PASSWORD;")
            Conn_PrintServer = New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=PrintServer;Integrated Security=False;User ID=admin;Password=YOUR_PASSWORD;")
        Else
            Conn = New SqlConnection(ShareValue.strConn)
            ConnHis = New SqlConnection(ShareValue.strConnHis)
            Conn_PrintServer = New SqlConnection(ShareValue.strConn_PrintServer)
        End If
    End Sub

    ''' <summary>
    ''' Only the main connection gets a connection string here. ConnHis and Conn_PrintServer keep
    ''' the unconfigured instances from their field declarations.
    ''' </summary>
    Sub New(ByVal Sqlconnstring As String)
        Conn = New SqlConnection(Sqlconnstring)
    End Sub
#End Region

    ''' <summary>
    ''' Counts the distinct ordbillto values that have orders in the statuses listed in the first
    ''' part of the query and are absent from the set GetTotalR counts. Passing t_name narrows the
    ''' count to that one ordbillto, so the result is then 0 or 1.
    ''' </summary>
    Public Function GetTotalY(Optional ByVal t_name As String = "") As Integer
        Try
            ' Set B unions three sources: plain ordtrans rows with packbill_id = 0, parent tables
            ' of IncludeBill groups with status A or H, and child tables of groups with status A.
            ' The outer NOT IN removes every ordbillto that is also present in the query used by
            ' GetTotalR.
            Dim sqlstr As String = "select DISTINCT ordbillto from (" & _
" select DISTINCT ordbillto,packbill_id from  " & _
" (" & _
" SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat ,packbill_id " & _
"     FROM ordtrans where ordstat In ('ปกติ','ครัว','ส่ง')   " & _
"  and isnull(memo2,'') <> 'รวมบิลกลับก่อน' and packbill_id = 0 " & _
" union " & _
" SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat,packbill_id " & _
"  FROM IncludeBill INNER JOIN ordtrans " & _
" ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  " & _
" AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  " & _
" where  IncludeBill.status in ('A','H') and ordstat In ('ปกติ','ครัว','ส่ง')    " & _
" union " & _
" SELECT  IncludeBill.tableno_child, IncludeBill.tablelot_child,ordstat,packbill_id " & _
" FROM IncludeBill INNER JOIN ordtrans " & _
" ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  " & _
" AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  " & _
"   where  IncludeBill.status in ('A') and ordstat In ('ปกติ','ครัว','ส่ง') and  isnull(memo2,'')  <> 'รวมบิลกลับก่อน' " & _
" )A" & _
" ) B  where ordbillto not in  " & _
" (select DISTINCT ordbillto from   " & _
" (" & _
" SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat     " & _
" FROM ordtrans where ordstat  In ('บิล')    and isnull(memo2,'')  <> 'รวมบิลกลับก่อน' " & _
" union   " & _
" SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat    " & _
" FROM IncludeBill INNER JOIN ordtrans " & _
" ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)   " & _
" AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)    " & _
" where  IncludeBill.status in ('A','H') and ordstat  In ('บิล') " & _
" ) E) "
            If t_name <> "" Then
                ' This condition is appended after the closing parenthesis of the NOT IN subquery,
                ' so it joins the outer WHERE on B. Single quotes are doubled, so a name such as
                ' O'Neil becomes O''Neil inside the literal.
                sqlstr &= " and ordbillto = '" & t_name.Replace("'", "''") & "'"
            End If
            Dim dt As DataTable = GetDataTable(sqlstr, "")
            ' If GetDataTable returns Nothing, reading Rows throws, and the Catch below turns that
            ' into 0.
            Return dt.Rows.Count
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts the distinct ordbillto values that have orders in the status named in this query,
    ''' either directly in ordtrans or as the parent of an IncludeBill group with status A or H. A
    ''' failed query gives 0 through the Catch.
    ''' </summary>
    Public Function GetTotalR(Optional ByVal t_name As String = "") As Integer
        Try
            Dim sqlstr As String = " select DISTINCT ordbillto from   " & _
" (" & _
" SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat     " & _
" FROM ordtrans where ordstat  In ('บิล')    and isnull(memo2,'')  <> 'รวมบิลกลับก่อน' " & _
" union   " & _
" SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat    " & _
" FROM IncludeBill INNER JOIN ordtrans " & _
" ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)   " & _
" AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)    " & _
" where  IncludeBill.status in ('A','H') and ordstat  In ('บิล') " & _
" ) A "
            Return GetDataTable(sqlstr, "").Rows.Count
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Converts a field value to text for display. DBNull becomes the literal text "Null".
    ''' </summary>
    Public Function CheckType(ByVal values As Object) As String
        If IsDBNull(values) Then
            Return "Null"
        Else
            ' The string concatenation converts values to a string, so 12 gives "12" and Nothing
            ' gives an empty string.
            Return "" & values & ""
        End If
    End Function

End Class
End Namespace
