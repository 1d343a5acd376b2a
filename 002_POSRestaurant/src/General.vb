' Shared helpers for the point-of-sale forms: they turn database and date text into the strings
' the SQL and screens use, fill and search data-bound combo boxes and grids, and release Excel,
' report and control resources. They also read app settings and check a printer's queue. ChgDate
' is the main path for dates: it splits a day/month/year string with an optional 12-hour time,
' converts the year with YearToEng and reassembles it in one of three layouts. GenData and
' FindIndexCombobox go together, because the index search casts each item to DataRowView, which
' holds once the box is bound to a DataTable. GetGlobal reads its settings as each instance is
' made, and GetPrinterAllJob reports through WMI whether a printer still has jobs.
Option Strict Off
Imports System.Configuration
''' <summary>
''' Instance members need a General object, while the four Shared cleanup methods at the end can be
''' called on the class itself.
''' </summary>
Public Class General

    ''' <summary>
    ''' Created with each General instance; GenData is the only member here that uses it.
    ''' </summary>
    Private ObjAcc As New Manage.ManageCon

    ''' <summary>
    ''' Turns a database value into display text. Nothing, DBNull and the exact text "0/0/0000
    ''' 0:00:00" all yield DefaultValue. Any other value gives its ToString, so zero-date text shows
    ''' as DefaultValue, blank by default.
    ''' </summary>
    Public Function CheckNull(ByVal value As Object, Optional ByVal DefaultValue As String = "") As String
        'return -> Default Value if true

        If value Is Nothing Then
            Return DefaultValue
        End If

        If value.ToString="0/0/0000 0:00:00" Then 
            Return DefaultValue
        End If

        Return IIf(IsDBNull(value), DefaultValue, value.ToString)
    End Function

    ''' <summary>
    ''' Binds the box to the rows of qry, which must return columns named Label and ID: Label is
    ''' what the list shows and ID becomes SelectedValue. When GetDataTable gives Nothing, the box
    ''' keeps whatever it held before.
    ''' </summary>
    Public Sub GenData(ByRef obj As ComboBox, ByVal qry As String, ByVal StartSel As Integer)
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(qry, "1")
        If Not dt Is Nothing Then
            obj.DataSource = dt
            obj.DisplayMember = "Label"
            obj.ValueMember = "ID"
            If StartSel <> 0 Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Subtracts 543 from a year above 2500, e.g. 2567 becomes 2024; 2500 and below pass through
    ''' unchanged, so 2024 stays 2024.
    ''' </summary>
    Public Function YearToEng(ByVal Value As Integer) As Integer
        If Value > 2500 Then
            Return Value - 543
        Else
            Return Value
        End If
    End Function

    ''' <summary>
    ''' Rewrites a day/month/year string, optionally followed by a space and a time, as yyyy-mm-dd
    ''' for formatx 0, dd/mm/yyyy for 1 and yyyymmdd for 2; any other formatx gives an empty string.
    ''' Day and month are padded to two digits, so "5/3/2567 3:05 PM" with formatx 0 gives
    ''' "2024-03-05 15:05:00". Empty input returns an all-zero placeholder in the chosen layout.
    ''' </summary>
    Public Function ChgDate(ByVal Values As String, Optional ByVal formatx As Integer = 0) As String
        Dim parts() As String
        Dim klock As String = ""
        Dim hh, mm, ss As String
        
        If Values <> "" Then
            klock = ""

            ' Everything after the first space is the time. The date itself is cut at the same
            ' space further down, once the time has been normalized.
            If Values.IndexOf(" ") <> -1 Then
                klock = Values.Substring(Values.IndexOf(" ") + 1)
                
                ' A PM time becomes 24-hour: hour 12 stays 12 and any other hour gains 12, so 3
                ' becomes 15.
                If klock.IndexOf("PM") <> -1 Then
                    'ตัดเวลา PM ออก
                    Dim partsx As Array = klock.Split(":")
                    If CInt(partsx(0)) = 12 Then
                        hh = "12"
                    Else
                        ' partsx is an Array, so partsx(0) is late-bound; with Option Strict Off
                        ' the text hour and 12 are added as numbers rather than joined as text.
                        hh = CInt(partsx(0) + 12)
                    End If
                    ' Here hh, mm and ss hold hour, minute and second. A three-part time keeps its
                    ' seconds; a two-part time such as "3:05 PM" gets "00" seconds and gives
                    ' "15:05:00".
                    If partsx.Length = 3 Then
                        mm = partsx(1)
                        ss = partsx(2).ToString.Replace(" PM", "")
                    Else
                        ss = "00"
                        mm = partsx(1).ToString.Replace(" PM", "")
                    End If
                    klock = hh & ":" & mm & ":" & ss
                End If

                 ' The AM branch maps 12 to 00 and keeps other hours as written, so "12:30:15 AM"
                 ' becomes "00:30:15" and "9:05 AM" becomes "9:05:00" with an unpadded hour. A
                 ' time with neither AM nor PM is kept unchanged.
                 If klock.IndexOf("AM") <> -1 Then
                    'ตัดเวลา AM ออก
                    Dim partsx As Array = klock.Split(":")
                    If CInt(partsx(0)) = 12 Then
                        hh = "00"
                    Else
                        hh = partsx(0)
                    End If
                    If partsx.Length = 3 Then
                        mm = partsx(1)
                        ss = partsx(2).ToString.Replace(" AM", "")
                    Else
                        ss = "00"
                        mm = partsx(1).ToString.Replace(" AM", "")
                    End If
                    klock = hh & ":" & mm & ":" & ss
                End If

                ' Keeps only the date before the first space, e.g. "5/3/2567".
                Values = Values.Substring(0, Values.IndexOf(" "))
            End If
            
            ' Text without a slash can't be split into day, month and year, so the user is told
            ' and nothing is returned. The code below reads parts(0) to parts(2), so a date with a
            ' slash still needs all three parts.
            If Values.IndexOf("/") = -1 Then
                MsgBox("วันที่ไม่ถูกต้อง : " & Values)
                Return ""
            End If
            parts = Values.Split("/")
            ' parts(0) is the day, parts(1) the month and parts(2) the year. Formats 0 and 2 pass
            ' the year through YearToEng, while format 1 copies it as given, so 2567 stays 2567
            ' there.
            If formatx = 0 Then
                'yyyy-mm-dd
                If klock<> "" Then
                    Return CStr(YearToEng(parts(2))) & "-" & Format(CInt(parts(1)), "00") & "-" & Format(CInt( parts(0)), "00") & " " & klock                   
                Else
                    Return CStr(YearToEng(parts(2))) & "-" & Format(CInt(parts(1)), "00") & "-" & Format(CInt(parts(0)), "00")
                End If
            ElseIf formatx = 1 Then
                'dd/mm/yyyy
                If klock = "" Then
                    Return Format(CInt(parts(0)), "00") & "/" & Format(CInt(parts(1)), "00") & "/" & parts(2)
                Else
                    Return Format(CInt(parts(0)), "00") & "/" & Format(CInt(parts(1)), "00") & "/" & parts(2) & " " & klock
                End If
            ElseIf formatx = 2 Then
                'yyyymmdd
                If klock<> "" Then
                    ' Format 2 gives digits only, e.g. 20240305, whether or not the input carried
                    ' a time.
                    Return CStr(YearToEng(parts(2))) & "" & Format(CInt(parts(1)), "00") & "" & Format(CInt(parts(0)), "00") 
                Else
                    Return CStr(YearToEng(parts(2))) & "" & Format(CInt(parts(1)), "00") & "" & Format(CInt(parts(0)), "00")
                End If
            Else
                Return ""
            End If
        Else
            ' For empty input the placeholder keeps a time part in every layout, format 2
            ' included.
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
    ''' Returns the index of the first item whose first column contains value as a substring, so "1"
    ''' also matches "10" or "21". Items must be DataRowView, as they are after GenData binds a
    ''' DataTable. The result is 0 both when item 0 matches and when nothing matches or the box is
    ''' empty.
    ''' </summary>
    Public Function FindIndexCombobox(ByVal value As String, ByVal obj As Windows.Forms.ComboBox) As Integer
        Dim i As Integer = 0
        Dim drv As DataRowView
        Dim dr As DataRow
        If obj.Items.Count > 0 Then
            For i = 0 To obj.Items.Count - 1
                drv = CType(obj.Items(i), DataRowView)
                dr = drv.Row
                If dr(0).ToString.IndexOf(value) >= 0 Then
                    Return i
                End If
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Meant for a KeyPress handler: digits, Backspace and the decimal point pass unchanged, and
    ''' any other key has its KeyChar overwritten rather than e.Handled set. A second decimal point
    ''' is not blocked.
    ''' </summary>
    Public Function chkNumericKeyPress(ByRef e As KeyPressEventArgs) As Boolean
        If (e.KeyChar >= "0" And e.KeyChar <= "9") _
                Or (e.KeyChar = Chr(Keys.Back)) Or (e.KeyChar = ".") Then
            Return False
        Else
            e.KeyChar = ""
            Return False
        End If
    End Function

    ''' <summary>
    ''' Walks the grid's rows from the top and stops at the first cell in column ColName equal to
    ''' Value. ColName must name an existing column of grid.
    ''' </summary>
    Public Function CheckDupRecord(ByVal Value As String, ByVal grid As DataGridView, ByVal ColName As String) As Boolean
        Dim i As Integer
        For i = 0 To grid.Rows.Count - 1
            If Value = grid.Rows(i).Cells(ColName).Value Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds the string by appending one blank per pass, so 3 gives three spaces and 0 or a
    ''' negative count gives an empty string.
    ''' </summary>
    Public Function GetSpace(ByVal space As Integer) As String
        Dim Spacename As String = ""
        Dim i As Integer
        For i = 1 To space
            Spacename &= " "
        Next
        Return Spacename

    End Function

    ''' <summary>
    ''' After a failed export: quits the Excel it started, without saving, unless an earlier export
    ''' already showed it to the user, and clears the reference.
    ''' </summary>
    Public Shared Sub QuitExcel(ByRef app As Excel.Application)
        ' A visible instance is left running for the user. DisplayAlerts is switched off first so
        ' Quit does not stop at a save prompt, and the ByRef argument lets the caller's variable
        ' become Nothing.
        If app IsNot Nothing AndAlso Not app.Visible Then
            app.DisplayAlerts = False
            app.Quit()
            app = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes and disposes the report a viewer showed, once a new one replaces it or the screen goes.
    ''' </summary>
    Public Shared Sub CloseReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' Nothing is ignored, so callers need no check of their own before a first report exists.
        If report IsNot Nothing Then
            report.Close()
            report.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Empties box of the controls the code put there, disposing each as DisposeControl does with
    ''' box's own font left alone.
    ''' </summary>
    Public Shared Sub ClearControls(ByVal box As Control)
        ' Runs from the last child back to the first, because disposing a control also removes it
        ' from its parent's Controls and shifts the later indices. Passing box.Font stops children
        ' that report the container's font as their own from disposing it.
        For i As Integer = box.Controls.Count - 1 To 0 Step -1
            DisposeControl(box.Controls(i), box.Font)
        Next
        box.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Disposes c with the image, background image and font the code gave it; a font that is
    ''' shared_font stays.
    ''' </summary>
    Public Shared Sub DisposeControl(ByVal c As Control, Optional ByVal shared_font As Font = Nothing)
        ' Font, image and background image are read before Dispose so they can still be released
        ' once the control is gone. A control with no font of its own reports its parent's font,
        ' which is why the shared font is compared by reference and spared.
        Dim fnt As Font = c.Font
        Dim img As Image = If(TypeOf c Is ButtonBase, DirectCast(c, ButtonBase).Image, Nothing)
        Dim back As Image = c.BackgroundImage
        c.Dispose()
        If img IsNot Nothing Then img.Dispose()
        If back IsNot Nothing Then back.Dispose()
        If fnt IsNot shared_font Then fnt.Dispose()
    End Sub
End Class

''' <summary>
''' Every field is filled from the appSettings section as each instance is created, and a missing
''' key leaves its field Nothing. All values stay strings, so callers convert numbers and flags
''' themselves. A few fields read a key of another name, such as foodstock from Show_foodstock,
''' Logoff from Show_Logoff, Upload_logo from Show_Upload_logo, and Sqlconn and SqlconnH from conSQL
''' and conSQLH.
''' </summary>
Public Class GetGlobal
    Public POS_images As String = ConfigurationSettings.AppSettings("POS_images")
    Public MinimumCredit As String = ConfigurationSettings.AppSettings("MinimumCredit")
    Public Database_BackupPath As String = ConfigurationSettings.AppSettings("Database_BackupPath")
    Public SavePath As String = ConfigurationSettings.AppSettings("SavePath")
    Public POS_Version As String = ConfigurationSettings.AppSettings("POS_Version")
    Public time_interval_printer As String = ConfigurationSettings.AppSettings("time_interval_printer")
    Public time_interval_printer_Impact As String = ConfigurationSettings.AppSettings("time_interval_printer_Impact")
    Public bg_display_table As String = ConfigurationSettings.AppSettings("bg_display_table")
    Public bg_display_order As String = ConfigurationSettings.AppSettings("bg_display_order")
    Public Showdressing As String = ConfigurationSettings.AppSettings("Showdressing")
    Public ShowMemberFunction As String = ConfigurationSettings.AppSettings("ShowMemberFunction")
    Public Ticket_language As String = ConfigurationSettings.AppSettings("Ticket_language")
    Public Bill_language As String = ConfigurationSettings.AppSettings("Bill_language")
    Public Ticket_copy As String = ConfigurationSettings.AppSettings("Ticket_copy")
    Public Bill_copy As String = ConfigurationSettings.AppSettings("Bill_copy")
    Public Bill_Print As String = ConfigurationSettings.AppSettings("Bill_Print")
    Public Receipt_Print As String = ConfigurationSettings.AppSettings("Receipt_Print")
    Public Full_Receipt_Print As String = ConfigurationSettings.AppSettings("Full_Receipt_Print")
    Public Vat_Type As String = ConfigurationSettings.AppSettings("Vat_Type")
    Public Vat_Percent As String = ConfigurationSettings.AppSettings("Vat_Percent")
    Public SV_Percent As String = ConfigurationSettings.AppSettings("SV_Percent")
    Public SV_Charge As String = ConfigurationSettings.AppSettings("SV_Charge")
    Public Receipt_language As String = ConfigurationSettings.AppSettings("Receipt_language")
    Public Easy_Receipt_Print As String = ConfigurationSettings.AppSettings("Easy_Receipt_Print")
    Public Easy_Receipt_language As String = ConfigurationSettings.AppSettings("Easy_Receipt_language")
    Public Full_Receipt_language As String = ConfigurationSettings.AppSettings("Full_Receipt_language")
    Public Receipt_copy As String = ConfigurationSettings.AppSettings("Receipt_copy")
    Public Easy_Receipt_copy As String = ConfigurationSettings.AppSettings("Easy_Receipt_copy")
    Public Full_Receipt_copy As String = ConfigurationSettings.AppSettings("Full_Receipt_copy")
    Public Vat_cal As String = ConfigurationSettings.AppSettings("Vat_cal")
    Public SV_cal As String = ConfigurationSettings.AppSettings("SV_cal")
    Public PrintLogo As String = ConfigurationSettings.AppSettings("PrintLogo")
    Public PrintLogo_recep As String = ConfigurationSettings.AppSettings("PrintLogo_recep")
    Public Time_deposits As String = ConfigurationSettings.AppSettings("Time_deposits")
    Public show_invoice As String = ConfigurationSettings.AppSettings("show_invoice")
    Public Show_alcohol As String = ConfigurationSettings.AppSettings("Show_alcohol")
    Public Show_reserve As String = ConfigurationSettings.AppSettings("Show_reserve")
    Public before_reserve_Time As String = ConfigurationSettings.AppSettings("before_reserve_Time")
    Public foodstock As String = ConfigurationSettings.AppSettings("Show_foodstock")
    Public Pre_Time As String = ConfigurationSettings.AppSettings("Pre_Time")
    Public Define_Time As String = ConfigurationSettings.AppSettings("Define_Time")
    Public Pre_Book_Time As String = ConfigurationSettings.AppSettings("Pre_Book_Time")
    Public bg_display_reserve As String = ConfigurationSettings.AppSettings("bg_display_reserve")
    Public Pretime2 As String = ConfigurationSettings.AppSettings("Pretime2")
    Public Show_Kitchen As String = ConfigurationSettings.AppSettings("Show_Kitchen")
    Public Logoff As String = ConfigurationSettings.AppSettings("Show_Logoff")
    Public Refresh_Tableplan As String = ConfigurationSettings.AppSettings("Refresh_Tableplan")
    Public Show_monitor_display As String = ConfigurationSettings.AppSettings("Show_monitor_display")
    Public update_program As String = ConfigurationSettings.AppSettings("update_program")
    Public programSavePath As String = ConfigurationSettings.AppSettings("programSavePath")
    Public ServerName As String = ConfigurationSettings.AppSettings("ServerName")
    Public IsClient_version As String = ConfigurationSettings.AppSettings("IsClient_version")
    Public Refresh_tableplan_time As String = ConfigurationSettings.AppSettings("Refresh_tableplan_time")
    Public loop_count As String = ConfigurationSettings.AppSettings("loop_count")
    Public Intro_logo As String = ConfigurationSettings.AppSettings("Intro_logo")
    Public bg_logoff As String = ConfigurationSettings.AppSettings("bg_logoff")
    Public LogfilePath As String = ConfigurationSettings.AppSettings("LogfilePath")
    Public Enable_2_language As String = ConfigurationSettings.AppSettings("Enable_2_language")
    Public ActivePrintserver As String = ConfigurationSettings.AppSettings("ActivePrintserver")
    Public Sqlconn As String = ConfigurationSettings.AppSettings("conSQL")
    Public SqlconnH As String = ConfigurationSettings.AppSettings("conSQLH")
    Public PrintServer As String = ConfigurationSettings.AppSettings("PrintServer")
    Public Kit_Max_Button_row As String = ConfigurationSettings.AppSettings("Kit_Max_Button_row")
    Public Kit_Max_Button_page As String = ConfigurationSettings.AppSettings("Kit_Max_Button_page")
    Public Food_Max_Button_row As String = ConfigurationSettings.AppSettings("Food_Max_Button_row")
    Public Food_Max_Button_page As String = ConfigurationSettings.AppSettings("Food_Max_Button_page")
    Public Food_Btn_wide As String = ConfigurationSettings.AppSettings("Food_Btn_wide")
    Public Food_Btn_Height As String = ConfigurationSettings.AppSettings("Food_Btn_Height")
    Public SPFood_Max_Button_row As String = ConfigurationSettings.AppSettings("SPFood_Max_Button_row")
    Public SPFood_Max_Button_page As String = ConfigurationSettings.AppSettings("SPFood_Max_Button_page")
    Public GFood_Max_Button_row As String = ConfigurationSettings.AppSettings("GFood_Max_Button_row")
    Public GFood_Max_Button_page As String = ConfigurationSettings.AppSettings("GFood_Max_Button_page")
    Public Reason_Max_Button_row As String = ConfigurationSettings.AppSettings("Reason_Max_Button_row")
    Public Reason_Max_Button_page As String = ConfigurationSettings.AppSettings("Reason_Max_Button_page")
    Public Emp_Max_Button_row As String = ConfigurationSettings.AppSettings("Emp_Max_Button_row")
    Public Emp_Max_Button_page As String = ConfigurationSettings.AppSettings("Emp_Max_Button_page")
    Public Upload_logo As String = ConfigurationSettings.AppSettings("Show_Upload_logo")
    Public Show_Backend As String = ConfigurationSettings.AppSettings("Show_Backend")
    Public Auto_gen_memid As String = ConfigurationSettings.AppSettings("Auto_gen_memid")
    Public OrderPerPage As String = ConfigurationSettings.AppSettings("OrderPerPage")
    Public BillPerPage As String = ConfigurationSettings.AppSettings("BillPerPage")
    Public CasheirPerPage As String = ConfigurationSettings.AppSettings("CasheirPerPage")
    Public Time_NotPrintKit As String = ConfigurationSettings.AppSettings("Time_NotPrintKit")
    Public Check_Kit_Delay As String = ConfigurationSettings.AppSettings("Check_Kit_Delay")
    Public Insert_DataToKit As String = ConfigurationSettings.AppSettings("Insert_DataToKit")
    Public Show_Employee As String = ConfigurationSettings.AppSettings("Show_Employee")
    Public Show_Stock As String = ConfigurationSettings.AppSettings("Show_Stock")
    Public Serial_Version As String = ConfigurationSettings.AppSettings("Serial_Version")
    Public Strict_login As String = ConfigurationSettings.AppSettings("Strict_login")
    Public show_cashchecker_on_report As String = ConfigurationSettings.AppSettings("show_cashchecker_on_report")
    Public show_Commission As String = ConfigurationSettings.AppSettings("show_Commission")
    Public Com_after_discount As String = ConfigurationSettings.AppSettings("Com_after_discount")
    Public Force_entry_waiter As String = ConfigurationSettings.AppSettings("Force_entry_waiter")
    Public Show_Delivery As String = ConfigurationSettings.AppSettings("Show_Delivery")
    Public Customer_signature As String = ConfigurationSettings.AppSettings("Customer_signature")
    Public Prirolia_Shop As String = ConfigurationSettings.AppSettings("Prirolia_Shop")
    Public Network_version As String = ConfigurationSettings.AppSettings("Network_version")
    Public Admin_password As String = ConfigurationSettings.AppSettings("Admin_password")
    Public Setting_admin_password As String = ConfigurationSettings.AppSettings("Setting_admin_password")
End Class

Public Class GetPrinterAllJob
    ''' <summary>
    ''' Asks WMI for every print job on the machine and returns False as soon as one belongs to
    ''' printerName, compared without regard to case. True means no such job was found. It is also
    ''' the result when the query throws, since the Catch is empty and execution falls through to
    ''' the final Return.
    ''' </summary>
    Public Function GetPrintJobsCollection(ByVal printerName As String) As Boolean
        Dim printJobsList As New ArrayList
        Dim m_mopath1 As Management.ManagementObjectCollection.ManagementObjectEnumerator
        Dim managementERPS As Management.ManagementObjectSearcher = Nothing
        Dim managementMOC As Management.ManagementObjectCollection = Nothing
        Try
            Dim queryString As String = "SELECT * FROM Win32_PrintJob"
            managementERPS = New Management.ManagementObjectSearcher(queryString)
            managementMOC = managementERPS.Get
            m_mopath1 = managementMOC.GetEnumerator()
            Do While m_mopath1.MoveNext()
                ' Each job object is disposed at the end of its own pass, also when the loop
                ' returns from inside the Using.
                Using currentObject As Management.ManagementObject = m_mopath1.Current
                Dim str_name As String = currentObject.Properties("Name").Value.ToString()
                ' A job's Name reads as the printer name, a comma and the job number, so the
                ' trimmed text before the first comma is the printer, e.g. "Kitchen, 12" gives
                ' "Kitchen".
                Dim parts() As String = str_name.Split(",")
                Dim name As String = Trim(parts(0))
                Dim jid As String = currentObject.Properties("Document").Value.ToString()
                If String.Compare(name, printerName, True) = 0 Then
                    printJobsList.Add(jid)
                    Return False
                End If
                End Using
            Loop
        Catch ex As Exception

        Finally
            ' Each object is checked for Nothing because the query can throw before it is created;
            ' the Finally block releases the enumerator, collection and searcher on every exit,
            ' returns included.
            If m_mopath1 IsNot Nothing Then
                m_mopath1.Dispose()
            End If
            If managementMOC IsNot Nothing Then
                managementMOC.Dispose()
            End If
            If managementERPS IsNot Nothing Then
                managementERPS.Dispose()
            End If
        End Try
        Return True

    End Function

End Class
