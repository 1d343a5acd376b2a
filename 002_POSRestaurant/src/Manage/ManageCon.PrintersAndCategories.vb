' Works out which printer a job should go to, reports which configured printers have queued jobs,
' loads till settings, and records accounting entries with their categories. Rows from printmast
' become either a bare printer name or a \\pc\printer path. all_printer checks that name against
' the printers installed on this machine, and checkPrinter_print falls back to the 'Bill' printer
' when the chosen one is missing. define_setting copies tblsetting rows into ShareValue fields.
' insert_account writes the category id that CheckCat or CheckFoodCat last left in MaxCat, so one
' of them must run first for the intended category.
Namespace Manage
Partial Public Class ManageCon


    ''' <summary>
    ''' Returns each configured printer that has jobs queued, each one preceded by a CRLF, so a
    ''' non-empty result starts with a line break; any exception gives an empty string. E.g. a row
    ''' with pcname "KITCHEN1" and printername "EPSON", read on a host with another name, adds a
    ''' CRLF followed by "\\KITCHEN1\EPSON" when jobcnt reports at least one job.
    ''' </summary>
    Public Function checkdoc_in_printerQ() As String
        Dim project1 As New Project1.Class1Class
        Dim oneprints As String
        oneprints = ""

        Dim Mydt5 As DataTable

        Dim havejob As String
        Dim havecount As Integer
        Dim SQL5 As String
        Dim have_jobq As String = ""
        havejob = ""
        SQL5 = "SELECT DISTINCT printername,pcname  FROM  printmast "
        Try
            Mydt5 = GetDataTable(SQL5, "")
            If Mydt5.Rows.Count > 0 Then
                For j As Integer = 0 To Mydt5.Rows.Count - 1
                    For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        ' have_jobq holds the remote pc name for this row. It stays empty when
                        ' pcname is null or equals this machine's host name, so the printer is
                        ' matched by its bare name.
                        have_jobq = ""
                        If IsDBNull(Mydt5.Rows(j).Item("pcname")) Then
                            have_jobq = ""
                        Else

                            If Mydt5.Rows(j).Item("pcname") = Net.Dns.GetHostName Then
                                have_jobq = ""
                            Else
                                have_jobq = Mydt5.Rows(j).Item("pcname")
                            End If

                        End If
                        If have_jobq <> "" Then
                            ' The pc name is tried as stored, upper-cased and lower-cased, since
                            ' the installed list may spell the host in any of these; the printer
                            ' part must match exactly.
                            If ("\\" & have_jobq & "\" & Mydt5.Rows(j).Item("printername")) = strPrinter _
                                Or ("\\" & have_jobq.ToUpper & "\" & Mydt5.Rows(j).Item("printername")) = strPrinter _
                                Or ("\\" & have_jobq.ToLower & "\" & Mydt5.Rows(j).Item("printername")) = strPrinter Then
                                ' Only the first matching installed printer is queried; Exit For
                                ' stops the scan so havejob keeps this answer.
                                havecount = project1.jobcnt(strPrinter)
                                If havecount > 0 Then
                                    havejob = "Y"
                                Else
                                    havejob = "N"
                                End If
                                Exit For
                            End If
                            ' Each non-matching installed printer sets havejob back to "N", so
                            ' after the loop "Y" remains only when a match broke out of it.
                            havejob = "N"
                        Else
                            If Mydt5.Rows(j).Item("printername") = strPrinter Then

                                havecount = project1.jobcnt(strPrinter)
                                If havecount > 0 Then
                                    havejob = "Y"
                                Else
                                    havejob = "N"
                                End If
                                Exit For
                            End If
                            havejob = "N"
                        End If

                    Next
                    ' The name is rebuilt from have_jobq with the pc name's stored casing, which
                    ' may differ from the upper- or lower-cased entry that matched.
                    If havejob = "Y" Then

                        oneprints = oneprints & vbCrLf & _
                                        IIf(have_jobq <> "", "\\" & have_jobq & "\" & Mydt5.Rows(j).Item("printername"), Mydt5.Rows(j).Item("printername"))

                    End If
                Next
            End If
        Catch ex As Exception
            oneprints = ""
        End Try
        Return oneprints
    End Function

    ''' <summary>
    ''' Copies settings from tblsetting into ShareValue, chosen by function_name. Rows with other
    ''' names are ignored, and when a name appears twice the later row overwrites the earlier one.
    ''' </summary>
    Public Function define_setting() As Boolean
        Dim SQL As String

        SQL = " select s_value,s_value2 ,function_name from tblsetting "


        Dim dt4 As New DataTable

        dt4 = GetDataTable(SQL, "")
        If dt4.Rows.Count > 0 Then
            For i As Integer = 0 To dt4.Rows.Count - 1
                If dt4.Rows(i).Item("function_name") = "port" Then
                    ' s_value goes through CInt, so a non-numeric value raises; only s_value2 =
                    ' "Y" turns the cash drawer on.
                    ShareValue.comport_data = CInt(dt4.Rows(i).Item("s_value"))
                    If dt4.Rows(i).Item("s_value2") = "Y" Then
                        ShareValue.open_cashdrawer = "Y"
                    Else
                        ShareValue.open_cashdrawer = "N"
                    End If
                ElseIf dt4.Rows(i).Item("function_name") = "kit_refresh" Then
                    ' A zero or negative refresh interval is replaced by 8.
                    If CInt(dt4.Rows(i).Item("s_value")) > 0 Then
                        ShareValue.time_inter = CInt(dt4.Rows(i).Item("s_value"))
                    Else
                        ShareValue.time_inter = 8 'def  value 
                    End If
                ElseIf dt4.Rows(i).Item("function_name") = "foot_bill" Then
                    If dt4.Rows(i).Item("s_value") <> "" Then
                        ShareValue.foot_bill = dt4.Rows(i).Item("s_value")
                    Else

                        ShareValue.foot_bill = "Thank you please come again."
                    End If
                End If
            Next
        End If
    End Function


    ''' <summary>
    ''' Finds the printer for a job and returns "path;printerType;print_version;order_style". The
    ''' path is \\pcname\printername when pcname names another machine, else the bare printername.
    ''' If the chosen printer is not installed here, the 'Bill' printer is tried; if that is not
    ''' installed either, " ;;;" is returned. A non-empty order_style argument replaces the stored
    ''' order_style in every branch.
    ''' </summary>
    Public Function checkPrinter_print(ByVal printerid As Object, Optional ByVal order_style As Object = "") As String


        Dim strHost As String
        strHost = Net.Dns.GetHostName()

        Dim checkprinter As String
        Dim printer_bill As String = ""
        Dim Permit_name As String
        Dim print_version As String
        Dim SQL As String

        Permit_name = ""

        checkprinter = ""
        print_version = ""
        SQL = ""
        Dim orderstyles As String = ""
        ' A DBNull id, or one whose test throws, becomes 0 and is then looked up like any other
        ' id.
        Try
            If IsDBNull(printerid) Then printerid = 0
        Catch
            printerid = 0
        End Try
        ' The id 999999999 selects the row whose printdesc is 'Dressing' instead of looking up a
        ' printer id.
        If printerid <> 999999999 Then
            SQL = "select printername,printerType,pcname,print_version, order_style" & _
                    " from printmast WHERE printerid = " & printerid & ""
        Else
            SQL = "select printername,printerType,pcname,print_version,order_style  from printmast WHERE printdesc = 'Dressing'"
        End If


        Dim myDT As New DataTable
        myDT = GetDataTable(SQL, "printer")
        If myDT.Rows.Count > 0 Then
            printer_bill = IIf(IsDBNull(myDT.Rows(0).Item("printername")), "", myDT.Rows(0).Item("printername"))
            checkprinter = IIf(IsDBNull(myDT.Rows(0).Item("printerType")), "", myDT.Rows(0).Item("printerType"))
            print_version = IIf(IsDBNull(myDT.Rows(0).Item("print_version")), "", myDT.Rows(0).Item("print_version"))
            If order_style <> "" Then
                orderstyles = order_style
            Else
                orderstyles = IIf(IsDBNull(myDT.Rows(0).Item("order_style")), "", myDT.Rows(0).Item("order_style"))
            End If
            ' Permit_name stays empty when pcname is null, blank, or names this host as stored,
            ' upper-cased or lower-cased, so local printers get the bare name. E.g. pcname " pos1
            ' " on host "POS1" matches through Trim and ToUpper.
            If IsDBNull(myDT.Rows(0).Item("pcname")) Then
                Permit_name = ""
            ElseIf Trim(myDT.Rows(0).Item("pcname")) = "" Then
                Permit_name = ""
            ElseIf ((Trim(myDT.Rows(0).Item("pcname")) = strHost Or Trim(myDT.Rows(0).Item("pcname")).ToUpper = strHost) _
                Or Trim(myDT.Rows(0).Item("pcname")).ToLower = strHost) Then
                Permit_name = ""
            Else
                Permit_name = myDT.Rows(0).Item("pcname")
            End If

            ' The path is checked against the installed printers before it is returned, so a
            ' printer that is configured but not installed falls through to the 'Bill' lookup.
            If all_printer(IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill)) Then
                Return IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill) _
                         & ";" & checkprinter & ";" & print_version & ";" & orderstyles
            Else
                SQL = "select printername,printerType,pcname,print_version, order_style from printmast WHERE printdesc = 'Bill' "
                Dim dt2 As New DataTable
                dt2 = GetDataTable(SQL, "printer")
                If dt2.Rows.Count > 0 Then
                    printer_bill = IIf(IsDBNull(dt2.Rows(0).Item("printername")), "", dt2.Rows(0).Item("printername"))
                    checkprinter = IIf(IsDBNull(dt2.Rows(0).Item("printerType")), "", dt2.Rows(0).Item("printerType"))
                    print_version = IIf(IsDBNull(dt2.Rows(0).Item("print_version")), "", dt2.Rows(0).Item("print_version"))
                    If order_style <> "" Then
                        orderstyles = order_style
                    Else
                        orderstyles = IIf(IsDBNull(dt2.Rows(0).Item("order_style")), "", dt2.Rows(0).Item("order_style"))
                    End If

                    If IsDBNull(dt2.Rows(0).Item("pcname")) Then
                        Permit_name = ""
                    ElseIf Trim(dt2.Rows(0).Item("pcname")) = "" Then
                        Permit_name = ""
                    ElseIf ((Trim(dt2.Rows(0).Item("pcname")) = strHost Or Trim(dt2.Rows(0).Item("pcname")).ToUpper = strHost) _
                        Or Trim(dt2.Rows(0).Item("pcname")).ToLower = strHost) Then
                        Permit_name = ""
                    Else
                        Permit_name = dt2.Rows(0).Item("pcname")
                    End If

                    If all_printer(IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill)) Then
                        Return IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill) _
                                  & ";" & checkprinter & ";" & print_version & ";" & orderstyles
                    Else

                        ' The leading space in " ;;;" sets this result apart from the ";;;" given
                        ' when no row is found at all.
                        Return " ;;;"
                    End If

                End If
                ' The first printer is not installed and there is no 'Bill' row.
                Return " ;;;"
            End If
        Else

            ' With no row for the requested id, the 'Bill' printer is used directly, with the same
            ' pc-name and install checks.
            SQL = "select printername,printerType,pcname,print_version, order_style from printmast WHERE printdesc = 'Bill' "
            Dim dt2 As DataTable
            dt2 = GetDataTable(SQL, "printer")
            If dt2.Rows.Count > 0 Then
                printer_bill = IIf(IsDBNull(dt2.Rows(0).Item("printername")), "", dt2.Rows(0).Item("printername"))
                checkprinter = IIf(IsDBNull(dt2.Rows(0).Item("printerType")), "", dt2.Rows(0).Item("printerType"))
                print_version = IIf(IsDBNull(dt2.Rows(0).Item("print_version")), "", dt2.Rows(0).Item("print_version"))
                If order_style <> "" Then
                    orderstyles = order_style
                Else
                    orderstyles = IIf(IsDBNull(dt2.Rows(0).Item("order_style")), "", dt2.Rows(0).Item("order_style"))
                End If

                If IsDBNull(dt2.Rows(0).Item("pcname")) Then
                    Permit_name = ""
                ElseIf Trim(dt2.Rows(0).Item("pcname")) = "" Then
                    Permit_name = ""
                ElseIf (dt2.Rows(0).Item("pcname") = strHost Or Trim(dt2.Rows(0).Item("pcname")).ToUpper = strHost _
                    Or Trim(dt2.Rows(0).Item("pcname")).ToLower = strHost) Then
                    Permit_name = ""
                Else
                    Permit_name = dt2.Rows(0).Item("pcname")
                End If

                If all_printer((IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill))) Then
                    Return IIf(Permit_name <> "", "\\" + Permit_name + "\" + printer_bill, printer_bill) _
                              & ";" & checkprinter & ";" & print_version & ";" & orderstyles
                Else

                    Return " ;;;"
                End If
            End If
        End If
        ' Reached only when neither the printer row nor a 'Bill' row exists, and then gives ";;;".
        Return printer_bill & ";" & checkprinter & ";" & print_version & ";" & orderstyles
    End Function


    ''' <summary>
    ''' Reports whether a printer name, bare or in \\pc\printer form, appears in this machine's
    ''' installed printer list, and returns True at the first match. For a path, the pc part is
    ''' tried as given, upper-cased and lower-cased, while the printer part must match exactly.
    ''' </summary>
    Public Function all_printer(ByVal Printer_name2 As Object) As Boolean

        Dim havejob As String = ""
        Dim printers As String
        Dim printers_com As String
        Dim printers_upper As String = ""
        Dim pc_name As String = ""
        Dim printers_lower As String
        printers = ""
        printers_com = ""
        printers_upper = ""
        printers_lower = ""


        ' Mid counts from 1. For "\\POS2\EPSON" LastIndexOf gives 6, so the printer starts at
        ' character 8 ("EPSON") and the pc name is the 4 characters from character 3 ("POS2").
        If Printer_name2.IndexOf("\") >= 0 Then
            printers = Mid(Printer_name2, Printer_name2.LastIndexOf("\") + 2, Printer_name2.Length)
            pc_name = Mid(Printer_name2, 3, Printer_name2.LastIndexOf("\") - 2)
            ' When the pc part is this host, the original path is compared unchanged instead of in
            ' three casings.
            If pc_name = Net.Dns.GetHostName Then pc_name = ""
        Else
            printers = Printer_name2
            pc_name = ""
        End If
        If pc_name <> "" Then

            printers_com = "\\" + pc_name + "\" + printers
            printers_upper = "\\" + pc_name.ToUpper() + "\" + printers
            printers_lower = "\\" + pc_name.ToLower() + "\" + printers
        Else
            printers_com = Printer_name2
            printers_upper = Printer_name2
            printers_lower = Printer_name2
        End If

        For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If printers_com = strPrinter Or printers_upper = strPrinter _
                Or printers_lower = strPrinter Then

                havejob = "Y"
                Return True
            Else
                havejob = "N"
            End If
        Next

        Return False
    End Function


    ''' <summary>
    ''' True when at least one fodmast row has fodprinter equal to pid, that is, when some row there
    ''' references this printer id.
    ''' </summary>
    Public Function Checkuseprinter(ByVal pid As Integer) As Boolean
        Dim SQL As String
        SQL = "select * from fodmast where fodprinter = " & pid
        Dim chkdt As DataTable
        chkdt = GetDataTable(SQL, "")
        If chkdt.Rows.Count > 0 Then
            Checkuseprinter = True
        Else
            Checkuseprinter = False
        End If

    End Function


    ''' <summary>
    ''' Adds one Accounting row and returns ExecNonquery's result. If varcash is not a number it
    ''' returns False without a database call. Parsing uses the invariant culture with
    ''' NumberStyles.Float, so "12.50" and "-3" pass while "12,50" and "1,250" fail.
    ''' </summary>
    Public Function insert_account(ByVal varcash As String, ByVal reason As String, ByVal Remark As String, ByVal Acctype As String) As Boolean
        Dim SQL As String
        Dim amountValue As Decimal
        If Not Decimal.TryParse(varcash, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, amountValue) Then
            Return False
        End If
        ' Placeholders are filled by string replacement. Text values have single quotes doubled so
        ' they stay inside their SQL literals.
        SQL = "Insert Into Accounting(Acc_type,ItemName,CatID,Quanlity,UnitID,Amount,CreateDate,CreateUser,Status,Remark,pos_date)" & _
                "values('<Acc_type>','<ItemName>',<CatID>,<Quanlity>,<UnitID>,<Amount>,'" & ChgDate(Now, 0) & "','<CreateUser>','<Status>','<Remark>','" & ChgDate(ShareValue.pos_date, 0) & "')"
        SQL = SQL.Replace("<Acc_type>", Replace(Acctype, "'", "''"))
        SQL = SQL.Replace("<ItemName>", Replace(reason, "'", "''"))
        ' CatID comes from the shared MaxCat field set by CheckCat or CheckFoodCat; without one of
        ' those calls it holds whatever id was stored last.
        SQL = SQL.Replace("<CatID>", MaxCat)

        SQL = SQL.Replace("<Quanlity>", 0)
        SQL = SQL.Replace("<UnitID>", 0)

        ' Writing the parsed amount in the invariant culture keeps '.' as the decimal separator in
        ' the SQL, whatever the machine's regional settings.
        SQL = SQL.Replace("<Amount>", amountValue.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SQL = SQL.Replace("<CreateUser>", "System")
        SQL = SQL.Replace("<Remark>", Replace(Remark, "'", "''"))
        SQL = SQL.Replace("<Status>", "")
        Return ExecNonquery(SQL)
    End Function

    ''' <summary>
    ''' Makes sure an AccItemCategory row named reason exists, inserting it when missing, and leaves
    ''' its CatID in MaxCat for insert_account. It returns True even when the insert fails, and then
    ''' MaxCat keeps its previous value.
    ''' </summary>
    Public Function CheckCat(ByVal reason As String) As Boolean
        Dim MyCount As Integer
        Dim SQL As String
        SQL = "select count(*) from AccItemCategory Where CatName = '" & Replace(reason, "'", "''") & "'"
        MyCount = ExecScalar(SQL)
        If MyCount > 0 Then
            CheckMax(reason)
        ElseIf MyCount = 0 Then
            If InCat(reason) Then
                CheckMax(reason)

            End If
        End If
        Return True
    End Function

    Private Sub CheckMax(ByVal reason As String)
        Dim SQL As String
        SQL = "Select CatID From AccItemCategory Where CatName = '" & Replace(reason, "'", "''") & "'"
        MaxCat = ExecScalar(SQL)
    End Sub
    Public Function InCat(ByVal reason As String) As Boolean
        Dim SQL As String
        SQL = "Insert Into AccItemCategory(CatName,CreateDate,CreateUser) values('<CatName>','" & ChgDate(Now, 0) & "','<CreateUser>')"
        SQL = SQL.Replace("<CatName>", Replace(reason, "'", "''"))
        ' The creating user is the entry at index 2 of ShareValue.UserDetail.
        SQL = SQL.Replace("<CreateUser>", ShareValue.UserDetail(2))

        Return ExecNonquery(SQL)
    End Function


    ''' <summary>
    ''' Runs the same find-or-insert step on the foodcat table, matching on catdesc. It writes the
    ''' found catid into the same MaxCat field that CheckCat uses, and it returns True in every
    ''' case.
    ''' </summary>
    Public Function CheckFoodCat(ByVal reason As String) As Boolean
        Dim MyCount As Integer
        Dim SQL As String
        SQL = "select count(*) from foodcat Where catdesc = '" & Replace(reason, "'", "''") & "'"
        MyCount = ExecScalar(SQL)
        If MyCount > 0 Then
            CheckfoodcatMax(reason)
        ElseIf MyCount = 0 Then
            If InfoodCat(reason) Then
                CheckfoodcatMax(reason)

            End If
        End If
        Return True
    End Function

    Private Sub CheckfoodcatMax(ByVal reason As String)
        Dim SQL As String
        SQL = "Select catid From foodcat Where catdesc = '" & Replace(reason, "'", "''") & "'"
        MaxCat = ExecScalar(SQL)
    End Sub
   

End Class
End Namespace
