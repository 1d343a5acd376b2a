' Wraps one SQL Server connection. All database work goes through GetDataTable, ExecNonquery or
' ExecScalar. Each opens the shared Conn, runs one command, closes it again, and on errors whose
' text matches a few fixed phrases waits 1.5 s and retries, for loop_count+1 attempts in all.
' Login, group maintenance and printmast lookups build on those helpers: caller text is bound
' positionally as @p0, @p1, while integer ids are written into the SQL text. Printer checks
' compare printmast rows with the printers installed on this machine, accepting either the bare
' printer name or the \\pcname\printer form.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports PrinterClassDll
Namespace Manage
Public Class ManageCon


#Region " initial module"
    ''' <summary>
    ''' Shared by every query method; each call opens it and closes it again, so no connection stays
    ''' open between calls.
    ''' </summary>
    Dim Conn As New SqlClient.SqlConnection
    Dim MaxCat As Integer = 0

    ''' <summary>
    ''' Picks the connection string from the global Demo flag; otherwise uses the global strConn.
    ''' </summary>
    Sub New()
        If Demo = "Y" Then
            Conn = New SqlClient.SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=PrintServer;Integrated Security=False;User ID=admin;Password=YOUR_PASSWORD;")
        Else
            Conn = New SqlClient.SqlConnection(strConn)
        End If
    End Sub
    

    ''' <summary>
    ''' Reassigns strConn only when it differs, because ConnectionString may only be set while the
    ''' connection is not open.
    ''' </summary>
    Private Sub OpenSQL()
        If Conn.ConnectionString <> strConn Then
            Conn.ConnectionString = strConn
        End If

        If Conn.State <> ConnectionState.Open Then
            Try
                Conn.Open()
            Catch ex As Exception
                ' Messages about denied access, unknown or missing databases end the application;
                ' any other failure is only shown. Either way nothing is rethrown, so control
                ' returns to the caller, which goes on to run its command.
                If ex.Message.IndexOf("Access denied for user") <> -1 OrElse _
                    ex.Message.IndexOf("unknown") <> -1 OrElse _
                    ex.Message.IndexOf("not exist") <> -1 Then
                    ' Application.Exit asks the message loops to close; it does not stop the
                    ' current method, so the caller still continues.
                    Application.Exit()
                Else
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Errors while closing are reported with a message box and not rethrown, so callers can close
    ''' in every exit path.
    ''' </summary>
    Private Sub CloseSQL()
        Try
            If Conn.State <> ConnectionState.Closed Then Conn.Close()
        Catch ex As Exception
            MsgBox("can't close DB " & Conn.ConnectionString)
        End Try
    End Sub

    Public Function GetDataTable(ByVal qry As String, ByVal table_name As String) As DataTable
        Return GetDataTable(qry, table_name, New Object() {})
    End Function
    ''' <summary>
    ''' Returns a filled DataTable named table_name, or Nothing after a shown error. Callers must
    ''' check for Nothing before reading Rows.
    ''' </summary>
    Private Function GetDataTable(ByVal qry As String, ByVal table_name As String, ByVal ParamArray values() As Object) As DataTable
        Dim err_msg As String = ""
        Try
            ' Runs loop_count+1 attempts. For example, with loop_count = 2 the query is tried
            ' three times, with up to three 1.5 s waits before giving up.
            For i As Integer = 0 To loop_count
                Try
                    Call OpenSQL()
                    Dim da As New SqlClient.SqlDataAdapter(qry, Conn)
                    For n As Integer = 0 To values.Length - 1
                        ' Values bind by position: values(0) becomes @p0, values(1) becomes @p1. A
                        ' Nothing value is sent as an empty string rather than NULL.
                        da.SelectCommand.Parameters.AddWithValue("@p" & n, If(values(n), ""))
                    Next
                    Dim dt As New DataTable
                    da.Fill(dt)
                    Call CloseSQL()
                    dt.TableName = table_name
                    da.Dispose()
                    Return dt
                Catch ex As Exception
                    ' These substring tests are broad; any message containing "database" or "open"
                    ' counts as retryable. Anything else is shown once and ends the call at once
                    ' with Nothing.
                    If ex.Message.IndexOf("file already in use") <> -1 OrElse _
                        ex.Message.IndexOf("database") <> -1 OrElse _
                        ex.Message.IndexOf("open") <> -1 OrElse _
                        ex.Message.IndexOf("Operation must use an updateable query") <> -1 Then
                        Threading.Thread.Sleep(1500)
                        err_msg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        Return Nothing
                    End If
                End Try
            Next
            ' Reached only after every attempt failed with a retryable message; the last such
            ' message is the one shown.
            MsgBox(err_msg)
            Call CloseSQL()
            Return Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return Nothing
        End Try
    End Function
    Public Function ExecNonquery(ByVal str As String) As Boolean
        Return ExecNonquery(str, New Object() {})
    End Function
    ''' <summary>
    ''' Same open, run, close and retry pattern as GetDataTable. Returns True only when
    ''' ExecuteNonQuery completed, and False after a shown error or after retries run out.
    ''' </summary>
    Private Function ExecNonquery(ByVal str As String, ByVal ParamArray values() As Object) As Boolean
        Dim err_msg As String = ""
        Try
            For i As Integer = 0 To loop_count
                Try
                    Call OpenSQL()
                    Dim cmd As New SqlClient.SqlCommand(str, Conn)
                    For n As Integer = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("@p" & n, If(values(n), ""))
                    Next
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                    Call CloseSQL()
                    Return True
                Catch ex As Exception
                    If ex.Message.IndexOf("file already in use") <> -1 OrElse _
                        ex.Message.IndexOf("database") <> -1 OrElse _
                        ex.Message.IndexOf("open") <> -1 OrElse _
                        ex.Message.IndexOf("Operation must use an updateable query") <> -1 Then
                        Threading.Thread.Sleep(1500)
                        err_msg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        Return False
                    End If
                End Try
            Next
            MsgBox(err_msg)
            Call CloseSQL()
            Return False
        Catch ex As Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes no parameters, so any values must be written into str. The String result comes from
    ''' converting an Object.
    ''' </summary>
    Public Function ExecScalar(ByVal str As String) As String
        Dim err_msg As String = ""
        Dim result As String = Nothing
        Try
            For i As Integer = 0 To loop_count
                Try
                    Call OpenSQL()
                    Dim cmd As New SqlClient.SqlCommand(str, Conn)
                    Dim scalar As Object = cmd.ExecuteScalar
                    ' DBNull is turned into Nothing, and a query with no rows also yields Nothing
                    ' from ExecuteScalar. Both cases reach the IIf below.
                    result = If(IsDBNull(scalar), Nothing, scalar)
                    cmd.Dispose()
                    Call CloseSQL()
                    ' Nothing becomes the number 0, converted to the String "0". For example, a
                    ' SUM over no rows returns "0" rather than an empty value.
                    Return IIf(result Is Nothing, 0, result)
                Catch ex As Exception
                    If ex.Message.IndexOf("file already in use") <> -1 OrElse _
                        ex.Message.IndexOf("database") <> -1 OrElse _
                        ex.Message.IndexOf("open") <> -1 OrElse _
                        ex.Message.IndexOf("Operation must use an updateable query") <> -1 Then
                        Threading.Thread.Sleep(1500)
                        err_msg = ex.Message
                    Else
                        MsgBox(ex.Message)
                        Call CloseSQL()
                        Return IIf(result Is Nothing, 0, result)
                    End If
                End Try
            Next
            MsgBox(err_msg)
            Call CloseSQL()
            Return IIf(result Is Nothing, 0, result)
        Catch ex As Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return IIf(result Is Nothing, 0, result)
        End Try
    End Function
#End Region



    ''' <summary>
    ''' Turns a database value into text, giving the literal "Null" for DBNull and otherwise
    ''' concatenating the value as a string.
    ''' </summary>
    Function CheckType(ByVal values) As String
        If IsDBNull(values) Then Return "Null"
        Return "" & values & ""
    End Function
    ''' <summary>
    ''' On success fills UserList with six values in a fixed order: Emp_ID, GroupName, Emp_Name,
    ''' Emp_SName, Dis_Percent, Dis_Cash. Callers read them by position. Both lists are cleared
    ''' first, so after a failed login they are empty.
    ''' </summary>
    Function CheckAuthen(ByVal pwd As String, ByRef UserList As ArrayList, ByRef RoleList As ArrayList) As Boolean
        Try
            UserList.Clear()
            RoleList.Clear()
            ' The password is bound as @p0, and only employees whose Emp_Status equals the fixed
            ' literal qualify. The join to tbUserRole yields one row per role.
            Dim str As String = "select a.GroupID,B.Emp_ID ,b.Emp_Name,B.Emp_SName ,b.Dis_Percent ,b.Dis_Cash,c.GroupName,d.RoleName from ((tbUser a  inner join  empmast b on a.Emp_ID = b.Emp_ID)inner join tbGroup c on c.GroupID = a.GroupID) inner join tbUserRole d on a.Emp_ID = d.Emp_ID where a.Emp_Password = @p0 and b.Emp_Status = '" & "ทำงาน" & "' "
            Dim dt As DataTable = GetDataTable(str, "usr", pwd)
            ' If the query failed, dt is Nothing and reading Rows throws; the Catch below turns
            ' that into False.
            If dt.Rows.Count > 0 Then
                UserList.Add(dt.Rows(0)("Emp_ID"))
                UserList.Add(dt.Rows(0)("GroupName"))
                UserList.Add(dt.Rows(0)("Emp_Name"))
                UserList.Add(dt.Rows(0)("Emp_SName"))
                UserList.Add(dt.Rows(0)("Dis_Percent"))
                UserList.Add(dt.Rows(0)("Dis_Cash"))
                ' The user fields come from row 0 only, while RoleName is collected from every
                ' row. A user with three roles therefore gives three RoleList entries.
                For i As Integer = 0 To dt.Rows.Count - 1
                    RoleList.Add(dt.Rows(i)("RoleName"))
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
    ''' Returns True when any tbUser row still uses the group, and also when the query failed.
    ''' Either way a caller sees the group as in use.
    ''' </summary>
    Function CheckUseGroup(ByVal gid As Integer) As Boolean
        Dim str As String = "select * from tbUser where GroupID = " & gid
        Dim dt As DataTable = GetDataTable(str, "")
        If dt Is Nothing OrElse dt.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Looks for another group with the same name, excluding row gid, so a group keeping its own
    ''' name is not reported as a duplicate. A failed query also returns True.
    ''' </summary>
    Function CheckDupGroup(ByVal gname As String, ByVal gid As Integer) As Boolean
        Dim dt As DataTable = GetDataTable("select * from tbGroup where GroupName = @p0 and GroupID <> " & gid, "", gname)
        If dt Is Nothing OrElse dt.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    Function UpdateGroup(ByVal gid As Integer, ByVal gname As String, ByVal gdesc As String) As Boolean
        ' Name and description are bound as @p0 and @p1, while gid is concatenated into the WHERE
        ' clause.
        Dim str As String = "Update tbGroup set GroupName = @p0 ,GroupDesc = @p1  where GroupID = " & gid
        Return ExecNonquery(str, gname, gdesc)
    End Function
    Function NewGroup(ByVal gname As String, ByVal gdesc As String, ByVal empid As Integer) As Boolean
        Dim str As String = "insert into tbGroup (GroupName,GroupDesc,CreateDate,CreateUser) values (@p0,@p1,GETDATE(),<CreateUser>)"
        ' Replace converts the Integer to text, so empid 15 gives "...GETDATE(),15)". The creation
        ' date comes from the server clock.
        str = str.Replace("<CreateUser>", empid)
        Return ExecNonquery(str, gname, gdesc)
    End Function
    Function NewGroupRole(ByVal gid As Integer, ByVal role As String, ByVal empid As Integer) As Boolean
        Dim str As String = "insert into tbGroupRole (GroupID,RoleName,CreateDate,CreateUser) values (<GroupID>,@p0,GETDATE(),<CreateUser>)"
        str = str.Replace("<GroupID>", gid)
        str = str.Replace("<CreateUser>", empid)
        Return ExecNonquery(str, role)
    End Function
    ''' <summary>
    ''' Lists each distinct printmast printer that matches no installed printer and shows them in
    ''' one message. All errors, including a failed query, are swallowed silently. The Boolean
    ''' result is never assigned, so it is the default False.
    ''' </summary>
    Function checkprinter() As Boolean
        Try
            Dim result As String = ""
            Dim chk As String = ""
            Dim pcname As String = ""
            Dim sql_printer As String = "SELECT DISTINCT printername,pcname  FROM  printmast "
            Dim dt_printer As DataTable = GetDataTable(sql_printer, "")
            If dt_printer.Rows.Count > 0 Then
                For x As Integer = 0 To dt_printer.Rows.Count - 1
                    ' chk is reset on each installed printer and ends as "Y" only when the loop
                    ' exits on a match. If no printers are installed, chk keeps its earlier value.
                    For Each shortPrinterName As String In PrinterSettings.InstalledPrinters
                        pcname = ""

                        If IsDBNull(dt_printer.Rows(x)("pcname")) Then
                            pcname = ""
                        Else
                            pcname = dt_printer.Rows(x)("pcname")
                        End If
                        ' A row matches either by its bare printername or by \\pcname\printername.
                        ' For example, pcname "PC2" and printername "Kitchen" match an installed
                        ' "\\PC2\Kitchen".
                        If (dt_printer.Rows(x)("printername") = shortPrinterName) Or ("\\" & pcname & "\" & dt_printer.Rows(x)("printername")) = shortPrinterName Then
                            chk = "Y"
                            Exit For
                        Else
                            chk = "N"
                        End If
                    Next
                    If chk = "N" Then
                        result &= vbCrLf & (IIf(pcname <> "", "\\" & pcname & "\" & dt_printer.Rows(x)("printername"), dt_printer.Rows(x)("printername")))
                    End If
                Next
            End If
            If result <> "" Then
                MsgBox("โปรดแจ้ง Admin ให้ติดตั้งเครื่องพิมพ์ดังต่อไปนี้ " & result & vbCrLf & "เนื่องจากมีรายการอาหารบางรายการถูกกำหนดให้พิมพ์ด้วยเครื่องพิมพ์ดังกล่าว")
            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns the matched printmast printers for which obj.jobcnt gives a count above zero, each
    ''' on its own line after a leading vbCrLf. Returns "" when there are none or on any error.
    ''' </summary>
    Function checkdoc_in_printerQ() As String

        Dim result As String = ""
        Dim chk As String = ""
        Dim pcname As String = ""
        Dim obj As New Project1.Class1
        Try
            Dim sql_printer As String = "SELECT DISTINCT printername,pcname  FROM  printmast "
            Dim dt_printer As DataTable = GetDataTable(sql_printer, "")
            If dt_printer.Rows.Count > 0 Then
                For x As Integer = 0 To dt_printer.Rows.Count - 1

                    For Each shortPrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        pcname = ""

                        If IsDBNull(dt_printer.Rows(x)("pcname")) Then
                            pcname = ""
                        Else
                            pcname = dt_printer.Rows(x)("pcname")
                        End If
                        If (dt_printer.Rows(x)("printername") = shortPrinterName) Or ("\\" & pcname & "\" & dt_printer.Rows(x)("printername")) = shortPrinterName Then

                            ' obj.jobcnt is called with the installed name that matched, which may
                            ' be the \\pcname\printer form rather than the bare name.
                            If obj.jobcnt(shortPrinterName) > 0 Then
                                chk = "Y"
                            Else
                                chk = "N"
                            End If
                            Exit For
                        Else
                            chk = "N"
                        End If


                    Next
                    If chk = "Y" Then
                        result &= vbCrLf & (IIf(pcname <> "", "\\" & pcname & "\" & dt_printer.Rows(x)("printername"), dt_printer.Rows(x)("printername")))
                    End If
                Next
            End If
            Return result
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds "name;type;version;style" for printmast row printerid, or for the 'Dressing' row when
    ''' printerid is 999999999. If that printer is not installed it falls back to the 'Bill' row,
    ''' and if that is not installed either it returns a blank first field.
    ''' </summary>
    Function checkPrinter_print(ByVal printerid) As String
      
        ' Starts as this machine's host name so that a printmast pcname naming this same machine
        ' can be recognised and treated as local.
        Dim pcname As String = System.Net.Dns.GetHostName()

        Dim printer As String = ""
        Dim printdesc As String = ""
        Dim print_version As String = ""
        Dim sql As String = ""
        Dim sql_dress As String = ""
        Dim sql_bill As String = ""
        Dim order_style As String = ""
        If printerid <> 999999999 Then
            sql_dress = "select printername,printerType,pcname,print_version, order_style from printmast WHERE printerid = @p0"
        Else
            sql_dress = "select printername,printerType,pcname,print_version,order_style  from printmast WHERE printdesc = 'Dressing'"
        End If
        ' printerid is always passed as @p0; the 'Dressing' query simply has no @p0 placeholder to
        ' use it.
        Dim dt_dress As DataTable = GetDataTable(sql_dress, "printer", printerid)
        If dt_dress IsNot Nothing AndAlso dt_dress.Rows.Count > 0 Then
            printer = IIf(IsDBNull(dt_dress.Rows(0)("printername")), "", dt_dress.Rows(0)("printername"))
            printdesc = IIf(IsDBNull(dt_dress.Rows(0)("printerType")), "", dt_dress.Rows(0)("printerType"))
            print_version = IIf(IsDBNull(dt_dress.Rows(0)("print_version")), "", dt_dress.Rows(0)("print_version"))
            order_style = IIf(IsDBNull(dt_dress.Rows(0)("order_style")), "", dt_dress.Rows(0)("order_style"))

            ' A NULL, blank or same-host pcname leaves a local name; any other pcname gives a UNC
            ' path. For example, host "POS1" with pcname "POS1" gives "Kitchen", while pcname
            ' "POS2" gives "\\POS2\Kitchen".
            If IsDBNull(dt_dress.Rows(0)("pcname")) Then
                pcname = ""
            Else
                If Trim(dt_dress.Rows(0)("pcname")) = pcname Then
                    pcname = ""
                ElseIf Trim(dt_dress.Rows(0)("pcname")) = "" Then
                    pcname = ""
                Else
                    pcname = dt_dress.Rows(0)("pcname")
                End If
            End If
            ' The path is used only if it appears among the installed printers; otherwise the
            ' 'Bill' row is tried next.
            If all_printer(IIf(pcname <> "", "\\" & pcname & "\" & printer, printer)) Then
                Return IIf(pcname <> "", "\\" & pcname & "\" & printer, printer) & ";" & printdesc & ";" & print_version & ";" & order_style
            Else
                sql_bill = "select printername,printerType,pcname,print_version, order_style from printmast WHERE printdesc = 'Bill' "
                Dim dt_bill As DataTable = GetDataTable(sql_bill, "printer")
                If dt_bill IsNot Nothing AndAlso dt_bill.Rows.Count > 0 Then
                    printer = IIf(IsDBNull(dt_bill.Rows(0)("printername")), "", dt_bill.Rows(0)("printername"))
                    printdesc = IIf(IsDBNull(dt_bill.Rows(0)("printerType")), "", dt_bill.Rows(0)("printerType"))
                    print_version = IIf(IsDBNull(dt_bill.Rows(0)("print_version")), "", dt_bill.Rows(0)("print_version"))
                    order_style = IIf(IsDBNull(dt_bill.Rows(0)("order_style")), "", dt_bill.Rows(0)("order_style"))

                    If IsDBNull(dt_bill.Rows(0)("pcname")) Then
                        pcname = ""
                    Else
                        If Trim(dt_bill.Rows(0)("pcname")) = pcname Then
                            pcname = ""
                        ElseIf Trim(dt_bill.Rows(0)("pcname")) = "" Then
                            pcname = ""
                        Else
                            pcname = dt_bill.Rows(0)("pcname")
                        End If
                    End If
                    If all_printer(IIf(pcname <> "", "\\" & pcname & "\" & printer, printer)) Then
                        Return IIf(pcname <> "", "\\" & pcname & "\" & printer, printer) & ";" & printdesc & ";" & print_version & ";" & order_style
                    Else
                        ' Neither printer is installed. The result still splits into four fields
                        ' on ";", the first being a single space.
                        Return " ;;;"
                    End If
                End If
            End If
        Else
           
            ' No row was found for printerid, or the query failed, so the 'Bill' row is used
            ' directly.
            sql_bill = "select printername,printerType,pcname,print_version, order_style from printmast WHERE printdesc = 'Bill' "
            Dim dt_bill As DataTable = GetDataTable(sql_bill, "printer")
            If dt_bill IsNot Nothing AndAlso dt_bill.Rows.Count > 0 Then
                printer = IIf(IsDBNull(dt_bill.Rows(0)("printername")), "", dt_bill.Rows(0)("printername"))
                printdesc = IIf(IsDBNull(dt_bill.Rows(0)("printerType")), "", dt_bill.Rows(0)("printerType"))
                print_version = IIf(IsDBNull(dt_bill.Rows(0)("print_version")), "", dt_bill.Rows(0)("print_version"))
                order_style = IIf(IsDBNull(dt_bill.Rows(0)("order_style")), "", dt_bill.Rows(0)("order_style"))

                If IsDBNull(dt_bill.Rows(0)("pcname")) Then
                    pcname = ""
                Else
                    If dt_bill.Rows(0)("pcname") = pcname Then
                        pcname = ""
                    ElseIf Trim(dt_bill.Rows(0)("pcname")) = "" Then
                        pcname = ""
                    Else
                        pcname = dt_bill.Rows(0)("pcname")
                    End If
                End If
                If all_printer(IIf(pcname <> "", "\\" & pcname & "\" & printer, printer)) Then
                    Return IIf(pcname <> "", "\\" & pcname & "\" & printer, printer) & ";" & printdesc & ";" & print_version & ";" & order_style
                Else
                    ' Unlike the nested fallback above, this string also has a trailing space, so
                    ' the fourth field is " " rather than empty.
                    Return " ;;; "
                End If

            End If
        End If
        ' Reached when the Bill query returns no rows or fails. Fields still hold the first row's
        ' values, or are all empty, giving ";;;".
        Return printer & ";" & printdesc & ";" & print_version & ";" & order_style


    End Function
    ''' <summary>
    ''' Compares the name with each installed printer using =. Returns True on the first match; when
    ''' none matches, the loop ends and the function returns the default False.
    ''' </summary>
    Function all_printer(ByVal Printer_name2) As Boolean
        Dim is_found As String = ""

        For Each shortPrinterName As String In PrinterSettings.InstalledPrinters
            If Printer_name2 = shortPrinterName Then

                is_found = "Y"
                Return True
            Else
                is_found = "N"
            End If
        Next

    End Function
End Class
End Namespace
