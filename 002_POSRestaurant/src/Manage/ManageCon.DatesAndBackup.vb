' Date-text reshaping, database-backup copying, startup path and connection checks, cash-drawer
' opening, PIN login and bill creation for the restaurant program. ChgDate turns day/month/year
' text with an optional 12-hour time into database-ready text, and NewBill uses it for both of its
' date columns. The backup methods select rows, build an insert prefix and hand both to SetValue.
' Most methods go through the shared GetDataTable, ExecScalar and ExecNonquery helpers and read
' settings from ShareValue.
Imports System.Data.SqlClient
Imports POS_Restaurant.Con
Imports System.Net
Imports System.IO

Namespace Manage
    Partial Public Class ManageCon
        ''' <summary>
        ''' Expects "d/m/yyyy" with an optional time after the first space. An AM/PM time becomes
        ''' 24-hour "H:mm:ss". Example: "25/12/2566 1:30:45 PM" becomes "13:30:45", and the
        ''' Buddhist-era year 2566 becomes 2023, so format 0 gives "2023-12-25 13:30:45". Format 1
        ''' keeps day/month/year order. An empty input returns a zero placeholder for the chosen
        ''' format, and an unknown format returns "".
        ''' </summary>
        Public Function ChgDate(ByVal Values As String, Optional ByVal formatx As Integer = 0) As String
            If Values <> "" Then
                Dim HM As String = ""
                ' With no space, HM stays "" and no time is added to the result. A time with no
                ' AM/PM marker is kept exactly as given, for example "13:30:45".
                If Values.IndexOf(" ") <> -1 Then
                    HM = Values.Substring(Values.IndexOf(" ") + 1)
                    Dim DM As String
                    Dim MM As String
                    Dim SM As String
                    Dim HM_arr As Array
                    If HM.IndexOf("PM") <> -1 Then
                        HM_arr = HM.Split(":"c)
                        ' 12 PM stays 12, and any other PM hour gains 12. HM_arr holds Objects, so
                        ' "1" + 12 is late-bound as a numeric sum, giving 13.
                        If CInt(HM_arr(0)) = 12 Then
                            DM = "12"
                        Else
                            DM = CInt(HM_arr(0) + 12)
                        End If
                        ' A two-part time such as "1:30 PM" has no seconds, so "00" is used and
                        ' the marker is stripped from the minutes instead.
                        If HM_arr.Length = 3 Then
                            MM = HM_arr(1)
                            SM = HM_arr(2).ToString.Replace(" PM", "")

                        Else
                            SM = "00"
                            MM = HM_arr(1).ToString.Replace(" PM", "")

                        End If
                        HM = DM & ":" & MM & ":" & SM
                    End If
                    ' After the PM branch has run, HM no longer contains "AM", so only one of the
                    ' two branches changes the time.
                    If HM.IndexOf("AM") <> -1 Then
                        HM_arr = HM.Split(":"c)
                        ' 12 AM maps to "00". Other AM hours are copied without padding, so "9:05
                        ' AM" becomes "9:05:00".
                        If CInt(HM_arr(0)) = 12 Then
                            DM = "00"
                        Else
                            DM = HM_arr(0)
                        End If
                        If HM_arr.Length = 3 Then
                            MM = HM_arr(1)
                            SM = HM_arr(2).ToString.Replace(" AM", "")
                        Else
                            SM = "00"
                            MM = HM_arr(1).ToString.Replace(" AM", "")
                        End If
                        HM = DM & ":" & MM & ":" & SM
                    End If
                    Values = Values.Substring(0, Values.IndexOf(" "))
                End If
                ' Any date without a slash is reported to the user and yields "", which callers
                ' receive in place of a date.
                If Values.IndexOf("/") = -1 Then
                    MsgBox("วันที่ไม่ถูกต้อง : " & Values)
                    Return ""
                End If

                Dim time_arry() As String
                time_arry = Values.Split("/"c)
                If formatx = 0 Then
                    If HM <> "" Then
                        Return YearToEng(time_arry(2)) & "-" & Format(CInt(time_arry(1)), "00") & "-" & Format(CInt(time_arry(0)), "00") & " " & HM
                    Else
                        Return YearToEng(time_arry(2)) & "-" & Format(CInt(time_arry(1)), "00") & "-" & Format(CInt(time_arry(0)), "00")
                    End If
                ElseIf formatx = 1 Then
                    If HM = "" Then
                        Return Format(CInt(time_arry(0)), "00") & "/" & Format(CInt(time_arry(1)), "00") & "/" & time_arry(2)
                    Else
                        Return Format(CInt(time_arry(0)), "00") & "/" & Format(CInt(time_arry(1)), "00") & "/" & time_arry(2) & " " & HM
                    End If
                ElseIf formatx = 2 Then
                    ' Both branches build only "yyyyMMdd", so the time part is not included in
                    ' format 2.
                    If HM <> "" Then
                        Return YearToEng(time_arry(2)) & "" & Format(CInt(time_arry(1)), "00") & "" & Format(CInt(time_arry(0)), "00")
                    Else
                        Return YearToEng(time_arry(2)) & "" & Format(CInt(time_arry(1)), "00") & "" & Format(CInt(time_arry(0)), "00")
                    End If
                Else
                    Return ""
                End If
            Else
                If formatx = 0 Then
                    Return "0000-00-00 00:00:00"
                ElseIf formatx = 1 Then
                    Return "00/00/0000 00:00:00"
                ElseIf formatx = 2 Then
                    Return "00000000 00:00:00"
                Else
                    Return ""
                End If
            End If
        End Function
        ''' <summary>
        ''' Only years above 2500 are treated as Buddhist-era and reduced by 543, so 2566 becomes
        ''' 2023. Values of 2500 or lower, such as 2023, pass through unchanged.
        ''' </summary>
        Public Function YearToEng(ByVal Value As Integer) As Integer
            If Value > 2500 Then
                YearToEng = Value - 543
            Else
                YearToEng = Value
            End If
        End Function
        ''' <summary>
        ''' Nothing and "" both give False. Any other text is tested with DateTime.TryParse under
        ''' the current culture.
        ''' </summary>
        Public Shared Function IsDate(ByVal anyString As String) As Boolean
            If anyString Is Nothing Then
                anyString = ""
            End If

            If anyString.Length > 0 Then
                Dim dummyDate As DateTime = New DateTime()

                Return DateTime.TryParse(anyString, dummyDate)
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Copies every row of TableBackup by reading it into a DataTable and passing SetValue the
        ''' "insert into TableBackup (" and "values(" prefixes. The result is always True.
        ''' </summary>
        Public Function BackupDatabase(ByVal TableBackup As String, ByVal id As Integer) As Boolean
            Dim strsql As String


            Dim strValue As String = "values("

            strsql = "select * from " & TableBackup & " "

            Dim dt2 As DataTable

            Dim GetFieldName = "insert into " & TableBackup & " ("
            dt2 = GetDataTable(strsql, "tb_his")
            SetValue(dt2, GetFieldName, strValue, TableBackup)

            Return True
        End Function
        Public Function BackupDatabase_dev(ByVal TableBackup As String, ByVal id As Integer) As Boolean
            Dim strsql As String


            Dim strValue As String = "values("

            ' Picks devices whose joined orders all share one status, and only when that status is
            ' one of the two listed values. A device with no orders has a null max(ordstat), so
            ' the HAVING test fails and it is left out. The rows always come from Devmast, while
            ' the insert prefix names TableBackup.
            strsql = "select * from Devmast where " & _
                    " dev_id in ( Select distinct(case when dev_id is null then '" & "NONE" & "' " & _
                    " else " & _
                    " dev_id" & _
                    " end) " & _
                    "  FROM Devmast " & _
                    " left join ordtrans on Devmast.dev_id = ordtrans.ordtableno " & _
                    " group by dev_id " & _
                    " having  max(ordstat)= min(ordstat) and max(ordstat) in ('จ่าย','ยกเลิก'))"

            Dim dt2 As DataTable

            Dim GetFieldName = "insert into " & TableBackup & " ("
            dt2 = GetDataTable(strsql, "tb_his")
            SetValue(dt2, GetFieldName, strValue, TableBackup)

            Return True
        End Function
        Public Function BackupDatabase_bill(ByVal TableBackup As String, ByVal id As Integer) As Boolean
            Dim strsql As String


            Dim strValue As String = "values("
            ' Only bills whose bilstatus is one of the two listed closing values are copied.
            strsql = "select * from " & TableBackup & " where bilstatus in ('จ่าย','ยกเลิก')"

            Dim dt2 As DataTable

            Dim GetFieldName = "insert into " & TableBackup & " ("
            dt2 = GetDataTable(strsql, "tb_his")
            SetValue(dt2, GetFieldName, strValue, TableBackup)

            Return True
        End Function
        Public Function BackupDatabase_order(ByVal TableBackup As String, ByVal id As Integer) As Boolean
            Dim strsql As String


            Dim strValue As String = "values("
            ' Only orders whose ordstat is one of the two listed closing values are copied.
            strsql = "select * from " & TableBackup & " where ordstat in ('จ่าย','ยกเลิก')"

            Dim dt2 As DataTable

            Dim GetFieldName = "insert into " & TableBackup & " ("
            dt2 = GetDataTable(strsql, "tb_his")
            SetValue(dt2, GetFieldName, strValue, TableBackup)

            Return True
        End Function
        ''' <summary>
        ''' Returns True when no other order at the same table is still open, meaning its status is
        ''' not one of the two listed values. The table key is ordtableno when ordlot is 0, and
        ''' otherwise table and lot joined by "_". For example, table 5 with lot 2 is matched
        ''' against a tb_name of "5_2". The order oid itself is excluded from the count.
        ''' </summary>
        Public Function last_record(ByVal oid As Integer, ByVal tb_name As String) As Boolean
            Dim chk As Integer
            Dim strsql As String = ""
            strsql = "Select count(*) from ordtrans where ordstat not in ('จ่าย','ยกเลิก') and " & _
                      " CASE WHEN ordlot <> 0 THEN cast(ordtableno as varchar)+'_'+CAST(ordlot as varchar) ELSE ordtableno END " & _
                        " = '" & Replace(tb_name, "'", "''") & "' and ordid <> " & oid
            chk = ExecScalar(strsql)

            If chk = 0 Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Demo mode skips every check. Client installs must also reach the print-server database
        ''' and find a file at the path held in ServerName. Other installs need only the main and
        ''' history databases plus the SavePath folder. Each check runs only after the previous one
        ''' succeeds.
        ''' </summary>
        Public Function checkdatapath() As Boolean
            If ShareValue.Demo = "Y" Then
                Return True
            ElseIf ShareValue.IsClient_version = "Y" Then
                ' An empty ServerName fails here, before any connection or file check is
                ' attempted.
                If ShareValue.ServerName <> "" Then
                    If check_DB_Exists(ShareValue.strConn) = True Then
                        If check_DB_Exists(ShareValue.strConnHis) = True Then
                            If check_DB_Exists(ShareValue.strConn_PrintServer) = True Then
                                If DetermineIfDirectoryExists(ShareValue.SavePath) = True Then
                                    If DetermineIfFileExists(ShareValue.ServerName) = True Then

                                        Return True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                If check_DB_Exists(ShareValue.strConn) = True Then
                    If check_DB_Exists(ShareValue.strConnHis) = True Then
                        If DetermineIfDirectoryExists(ShareValue.SavePath) = True Then
                            Return True
                        End If
                    End If
                End If
            End If
            Return False
        End Function
        ''' <summary>
        ''' Opening a connection is the whole test. A bad connection string, a missing database or
        ''' an unreachable server all land in the Catch and return False.
        ''' </summary>
        Public Function check_DB_Exists(ByVal str As String) As Boolean
            Dim cn As New SqlClient.SqlConnection(str)
            Try
                cn.Open()
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' FileInfo.Exists is False for directories. An empty or malformed path makes the
        ''' constructor throw instead of returning False.
        ''' </summary>
        Public Function DetermineIfFileExists(ByVal filePath As String) As Boolean
            Dim fInfo As New IO.FileInfo(filePath)

            If fInfo.Exists = False Then
                Return False
            Else
                Return True
            End If

        End Function
        ''' <summary>
        ''' DirectoryInfo.Exists is False when the path names a file rather than a folder.
        ''' </summary>
        Public Function DetermineIfDirectoryExists(ByVal directoryPath As String) As Boolean
            Dim dInfo As New IO.DirectoryInfo(directoryPath)

            If dInfo.Exists = False Then
                Return False
            Else
                Return True
            End If

        End Function
        ''' <summary>
        ''' When the open_cashdrawer setting is not "Y", no branch sets a value, so the function
        ''' returns its default of False.
        ''' </summary>
        Public Function open_cashdrawer() As Boolean
            '------------------------- Define Objects --------------------
            If ShareValue.open_cashdrawer = "Y" Then
                Try
                    Dim ObjPrinter As New PrinterClassDll.Win32PrintClass
                    Dim printname As String = ""
                    Dim prin_ver As String = ""

                    ' The drawer is driven through the printer registered for bills. Only the
                    ' first matching row of printmast is used.
                    Dim strsql As String = "select printername,print_version  from printmast WHERE printdesc = 'Bill'"
                    Dim dt As DataTable = GetDataTable(strsql, "printer")
                    If dt.Rows.Count > 0 Then
                        printname = dt.Rows(0)("printername")
                        prin_ver = dt.Rows(0)("print_version")
                        If printname <> "" Then
                            ObjPrinter.SetPrinterName(printname)
                            ' The four listed model versions have a direct drawer command sent
                            ' through the configured COM port data. Every other printer instead
                            ' gets the characters "A" and "a" printed in the device font named
                            ' "control".
                            If prin_ver = "SRP-350" OrElse prin_ver = "SRP-370" OrElse prin_ver = "SRP-270" OrElse prin_ver = "SRP-275" Then
                                ObjPrinter.OpenCashdrawer(ShareValue.comport_data)
                                ObjPrinter.EndDoc()
                                Return True
                            Else
                                ' สำหรับเครื่องพิมพ์ USB Internet  
                                ObjPrinter.SetDeviceFont(10, "control", False, False)
                                ObjPrinter.PrintText("A")
                                ObjPrinter.PrintText("a")
                                ObjPrinter.EndDoc()
                                Return True
                            End If

                        Else
                            MsgBox("ไม่สามารถดำเนินการเปิดลิ้นชักได้โปรดตรวจสอบการติดตั้งเครื่องพิมพ์สำหรับพิมพ์บิลและลิ้นชัก")
                            Return False
                        End If

                    Else
                        MsgBox("ไม่สามารถดำเนินการเปิดลิ้นชักได้โปรดตรวจสอบการติดตั้งเครื่องพิมพ์สำหรับพิมพ์บิลและลิ้นชัก")
                        Return False
                    End If
                Catch ex As Exception
                    MsgBox("ไม่สามารถดำเนินการเปิดลิ้นชักได้หมายเลข Pin ไม่ถูกต้องโปรดตรวจสอบ")

                    Return False
                End Try
            Else

            End If
        End Function
        ''' <summary>
        ''' On success, UserList holds, in order, Emp_ID, GroupName, Emp_Name, Emp_SName,
        ''' Dis_Percent, Dis_Cash and status. RoleList holds one RoleName for each joined role row.
        ''' </summary>
        Public Function CheckAuthen(ByVal pwd As String, ByRef UserList As ArrayList, ByRef RoleList As ArrayList) As Boolean
            Dim oldstat As String = ""
            Try
                ' Clearing both lists first means they are empty whenever False is returned before
                ' a match is found.
                UserList.Clear()
                RoleList.Clear()

                ' The PIN may contain only digits, because it is placed unquoted into the SQL. An
                ' empty string passes this test, and the query then ends in "= ", so its error is
                ' caught below and gives False.
                If pwd Is Nothing OrElse pwd Like "*[!0-9]*" Then
                    Return False
                End If

                Dim cmdtext As String
                cmdtext = "select a.GroupID,B.Emp_ID ,b.Emp_Name,B.Emp_SName ,b.Dis_Percent ,b.Dis_Cash,c.GroupName,d.RoleName," & _
                         "a.status from ((tbUser a  inner join  empmast b on a.Emp_ID = b.Emp_ID)inner join tbGroup c on c.GroupID = a.GroupID)" & _
                          " inner join tbUserRole d on a.Emp_ID = d.Emp_ID " & _
                          " where a.Emp_Password = " & pwd
                ' Only employees with the listed working status can log in.
                cmdtext = cmdtext & " and b.Emp_Status = 'ทำงาน'"
                Dim dtt As DataTable = GetDataTable(cmdtext, "usr")
                If dtt.Rows.Count > 0 Then
                    UserList.Add(dtt.Rows(0)("Emp_ID"))
                    UserList.Add(dtt.Rows(0)("GroupName"))
                    UserList.Add(dtt.Rows(0)("Emp_Name"))
                    UserList.Add(dtt.Rows(0)("Emp_SName"))
                    UserList.Add(dtt.Rows(0)("Dis_Percent"))
                    UserList.Add(dtt.Rows(0)("Dis_Cash"))
                    UserList.Add(dtt.Rows(0)("status"))
                    For i = 0 To dtt.Rows.Count - 1
                        RoleList.Add(dtt.Rows(i)("RoleName"))
                    Next
                    ' With strict login, the user's status is set to 'A' after the login succeeds.
                    ' UserList still holds the status read before this update.
                    If ShareValue.Strict_login = "Y" Then
                        oldstat = " update tbUser Set status = 'A' where Emp_ID = " & dtt.Rows(0)("Emp_ID")
                        ExecNonquery(oldstat)
                    End If
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Function NewBill(ByRef BillNo As Integer, ByVal tbname As String, ByVal Lot As Integer, ByVal total As Decimal, ByVal NetAmount As Decimal, ByVal Dis_Per As Decimal, ByVal Dis_Cash As Decimal, ByVal total_dis As Decimal, ByVal Memid As String,
                                ByVal Memdiscount As Integer, ByVal sv_percent As Integer, ByVal vat_percent As Integer, ByVal vat_cal As String, ByVal sv_cal As String, ByVal T_SV As Integer, ByVal T_vat As Integer, ByVal disp_amount As Integer, ByVal dispm_amount As Integer, Optional billfree As String = "") As Boolean
            ' A free bill stores zero service and VAT percentages. The amounts T_SV and T_vat are
            ' still written as passed in.
            If billfree = "Y" Then
                sv_percent = 0
                vat_percent = 0
            End If


            Dim strsql As String

            ' Columns with no input get fixed values: change is 0, bilccldt is null, and the
            ' credit and memo fields and bilstatus are empty text. Now goes through ChgDate, so
            ' its text form must use slashes in day/month/year order. Terminal records the local
            ' host name.
            strsql = "Insert into billctrl (bilcdate, bilcnam, biltblnm, billtbllot, bilbeforetotal, biltotal, bilchng, bilcclnm, bilcclrs, " & _
                        "bilccldt, bilcreditno, bildiscountp, bildiscountc,  bilstatus, " & _
                        "bilmemo1, bilmemo2, bilmemo3,biltotal_discount,memid,bildiscountpm,ServiceCharge,Vateexc,Vat_cal,Service_cal,SV_value,Vat_Value,Terminal,bildiscountp_amount,bildiscountpm_amount,pos_date)" & _
                        " values('" & ChgDate(Now, 0) & "','" & ShareValue.UserDetail(0) & "','" & Replace(tbname, "'", "''") & "'," & Lot & "," & total & "," & NetAmount & ", " & " 0,'','',null,''," & Dis_Per & "," & Dis_Cash & ",'','','','',"
            strsql = strsql & "" & total_dis & ",'" & Replace(Memid, "'", "''") & "', " & Memdiscount & "," & sv_percent & "," & vat_percent & ",'" & Replace(vat_cal, "'", "''") & "','" & Replace(sv_cal, "'", "''") & "'," & T_SV & " , " & T_vat & ",'" & Dns.GetHostName() & "'," & disp_amount & "," & dispm_amount & ",'" & ChgDate(ShareValue.pos_date, 0) & "')"
            ExecNonquery(strsql)

            ' BillNo is set to the highest billid for this table name and lot, which is the new
            ' row unless another insert for the same pair runs in between. A result of 0 is
            ' reported as failure.
            BillNo = ExecScalar("select Max(billid) as billids from billctrl where biltblnm = '" & Replace(tbname, "'", "''") & "' and billtbllot = " & Lot)
            If BillNo = 0 Then
                Return False
            Else
                Return True
            End If
        End Function


    End Class
End Namespace
