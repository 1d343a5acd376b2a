' Prints kitchen order tickets from a list of semicolon-separated rows. print_command parses a
' printer spec of the form "name;type;model;style" into instance fields and waits until jobcnt
' reports no jobs for that printer. It then sets a base font and, for the "kit" type, prints the
' requested number of copies through validat_and_printkit. That method chooses by the style field
' between print_1_Ticket, which puts all rows on one ticket, and print_sparate_food, which prints
' one ticket per item group. Both write header and item lines through the shared Win32PrintClass
' instance and end each ticket with cut_paper, which reads count_line and the parsed type and
' model. On failure a timestamped log file is written and opened.
Imports PrinterClassDll

Imports System.Reflection.Assembly
Imports System.IO
Imports System.Threading.Thread
Imports Project1

Namespace Manage_kitchen
Public Class Print_Ticket
    ''' <summary>
    ''' Printer_name through Print_order_style hold the parsed printer spec. They stay on the
    ''' instance, so a call with an empty spec reuses the values from the previous call.
    ''' </summary>
    Public Printer_name As String = ""
    Public Print_obj As String = ""
    Public Print_vertion As String = ""
    Public Print_order_style As String = ""
    ''' <summary>
    ''' Width limit for item lines, compared with CountThai. The String value 25 is converted with
    ''' CInt where it is used.
    ''' </summary>
    Public pCharinLine As String = 25
    Private w32prn As New PrinterClassDll.Win32PrintClass
    Private Printer_type As String = ""
    Private ObjAcc As New Manage.ManageCon
    Private flag_tc As String = ""
    ''' <summary>
    ''' Rows counted on the current ticket. cut_paper reads it to decide the extra "P" for two
    ''' impact models, and every ticket end resets it to 0.
    ''' </summary>
    Private count_line As Integer = 0
    Private ObjGen As General = New General
    Private Contents As String

    Private objReader As StreamWriter
    Dim jobcnt As Project1.Class1 = New Project1.Class1
    Private printer_font As String
    Private ComputerName As String
    Private var_emp As String
    ''' <summary>
    ''' Returns True on every path, including when printing fails and the log file is shown instead.
    ''' </summary>
    Public Function print_command(ByVal order_detail As ArrayList, ByVal print_type As String, ByVal reporttype As String, ByVal print_name As String, ByVal numofcopy As Integer, ByVal Print_objx As String, Optional ByVal POS_language As String = "T", Optional ByVal var_pc_name As String = "", Optional ByVal POS_Vat_Type As String = "I", Optional ByVal printlogo As String = "N", Optional ByVal emp_name As String = "") As Boolean
        Dim printername_array() As String
        ComputerName = var_pc_name
        var_emp = emp_name
        Print_obj = Print_objx
        ' An empty spec skips parsing and keeps the last call's fields. A non-empty spec must have
        ' at least four ';'-separated fields, because indexes 0 to 3 are read.
        If print_name <> "" Then
            printername_array = print_name.Split(";")
            If print_name.IndexOf("\") >= 0 Then
                ' Mid is 1-based, so LastIndexOf plus 2 starts just after the last backslash. For
                ' "\\srv\Kitchen" the last backslash is at index 5, so Mid starts at position 7
                ' and yields "Kitchen".
                Printer_name = Mid(printername_array(0), printername_array(0).LastIndexOf("\") + 2, printername_array(0).Length)
            Else
                Printer_name = printername_array(0)
            End If
            Printer_type = printername_array(1)
            Print_vertion = printername_array(2)
            Print_order_style = printername_array(3)
        End If
        Try
            ' Checks every 2 seconds and blocks the caller for as long as jobcnt returns a count
            ' above zero for this printer name.
            While jobcnt.jobcnt(Printer_name) > 0
                System.Threading.Thread.Sleep(2000)
            End While
            w32prn.SetPrinterName(Printer_name)
            printer_font = "FontA1x1[Ext]"
            w32prn.SetDeviceFont(9, printer_font, False, False)
            ' Only print_type "kit" prints anything; other values go straight to Return True. A
            ' numofcopy of zero or less prints no copies.
            If print_type = "kit" Then
                ' Each copy walks the whole row list again, so each copy gets its own cuts.
                For l As Integer = 0 To numofcopy - 1 Step 1
                    validat_and_printkit(order_detail, POS_language)
                Next
            End If
            Return True
        Catch ex As Exception
            ' Writes a warning that names the printer to a log file under ShareValue.LogfilePath.
            ' Process.Start then opens that .txt path with its associated program.
            Try
                Dim path As String = ""
                ' The name has second resolution. StreamWriter(path) replaces an existing file, so
                ' a second failure within the same second overwrites the first log.
                path = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                objReader = New StreamWriter(path)
                'เขียนฟังก์ชั่นแจ้งเตือน
                objReader.Write("เครื่องพิมพ์ " & Printer_name & " มีปัญหา ไม่สามารถเชื่อมต่อได้ โปรดตรวจสอบ")
                objReader.Close()
                Dim pr As New Process()
                pr.StartInfo.FileName = path
                pr.Start()
                Return True

            Catch exp As Exception
                ' Runs only when writing or opening the log itself throws; it ends the print
                ' document.
                w32prn.EndDoc()
            End Try
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Counts the characters of strThai that appear in strAllow, and this count is used as the
    ''' printed width of an item name. Every character is written to the console whether it is
    ''' counted or not.
    ''' </summary>
    Private Function CountThai(ByVal strThai As String) As Integer
        Dim chars As Char() = strThai.ToCharArray()
        Dim count As Integer = 0
        ' The set holds most Thai consonants, leading and spacing vowels, all Latin letters,
        ' digits, space and ": / . -". Marks written above or below a consonant are absent, so
        ' "กิ" counts 1 while its Length is 2.
        Dim strAllow As String = "กขขคคฆงจฉชซฌญฎฏฐฑฒณดตถทธนบปผฝพฟภมยรลวศษสหฬอฮำเแโใไะาำabcdefghijklmnopqrstuwvxyz1234567890:/.ABCDEFGHIJKLMNOPQRSTUVWXYZ- "
        For Each c As Char In chars
            If strAllow.Contains(c.ToString) = True Then
                Console.WriteLine(c.ToString)
                count += 1
            Else
                Console.WriteLine(c.ToString)
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' An exact match of the fourth spec field with this style label gives one ticket for all rows.
    ''' Any other value, empty included, gives one ticket per item group.
    ''' </summary>
    Private Function validat_and_printkit(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean

        If Print_order_style = "1 ตั๋ว/1 ชุดรายการอาหาร" Then
            print_1_Ticket(kitdetail, Ticket_language)
        Else
            print_sparate_food(kitdetail, Ticket_language)
        End If
    End Function
    ''' <summary>
    ''' The first field of a row selects its kind. "0" starts an item group and its field 1 goes to
    ''' stritemno. "1" is a header with table, ticket number and order time in fields 1 to 3. "2" is
    ''' an item line with its text in field 1. Rows of any other kind only add to count_line.
    ''' </summary>
    Public Function print_sparate_food(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean
        Dim strkitbuffer As String = ""
        Dim strHeader As String
        Dim strskit() As String
        Dim stritemno As String
        Dim FlagFoodItem As String = "Y"
        Dim flagEndpage As Integer = 0
        Dim para1 As String = ""
        Try


            ' Each item is taken as a String. A row with fewer fields than its kind reads throws
            ' on the index and ends in the catch below.
            For l = 0 To kitdetail.Count - 1 Step 1
                strkitbuffer = kitdetail.Item(l)
                strskit = strkitbuffer.Split(";")
                If strskit(0) = "0" Then
                    flagEndpage += 1
                    ' FlagFoodItem stays "Y" until the first "0" row, so nothing is cut before the
                    ' first group. Each later "0" row ends the previous group's ticket. Rows
                    ' 0,1,2,0,1,2 give two tickets: one cut at the second "0" and one after the
                    ' loop.
                    If FlagFoodItem <> "Y" Then
                        If flagEndpage = 2 Then
                            para1 = "Y"
                        Else
                            para1 = ""
                        End If
                        cut_paper(para1)
                        ' จำนวนบรรทัดมี 1 รายการอาหารให้เอาไว้ เป็น 1 
                        count_line = 0
                        para1 = ""
                    End If
                    stritemno = strskit(1)
                    FlagFoodItem = "N"
                End If
                ' A header prints wherever a "1" row appears, so each group can carry its own
                ' table and ticket heading.
                If strskit(0) = "1" Then
                    Dim strtableno As String = strskit(1)
                    Dim str_Ticketno As String = strskit(2)
                    Dim strOrderTime As String = strskit(3)
                    'print header เรื่องของเรื่อง
                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False, False)
                    If Ticket_language = "T" Then
                        w32prn.PrintText("โต๊ะ : " & strtableno)
                    Else
                        w32prn.PrintText("Table No  : " & strtableno)
                    End If
                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    If Ticket_language = "T" Then
                        ' An order time longer than 16 characters keeps only its first 16; shorter
                        ' values print whole.
                        w32prn.PrintText("เลขตั๋ว : " & str_Ticketno & "       " & If(strOrderTime.Length > 16, strOrderTime.Substring(0, 16), strOrderTime))
                        w32prn.SetDeviceFont(7, printer_font, False, False)
                        w32prn.PrintText("POS Name : " & ComputerName)
                    Else
                        w32prn.PrintText("Order No : " & str_Ticketno & "       " & If(strOrderTime.Length > 16, strOrderTime.Substring(0, 16), strOrderTime))
                        w32prn.SetDeviceFont(7, printer_font, False, False)
                        w32prn.PrintText("POS Name : " & ComputerName)
                    End If

                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    w32prn.PrintText("===================================================")
                End If
                If strskit(0) = "2" Then
                    Dim str_item_str As String = strskit(1)
                    Dim str_ticketnote As String
                    str_ticketnote = ""
                    Dim item_first_Str As String

                    ' The whole name prints when its counted width fits pCharinLine. Otherwise the
                    ' first 25 characters of the raw string print, and that slice also counts the
                    ' marks CountThai skips.
                    If CountThai(str_item_str) <= CInt(pCharinLine) Then
                        item_first_Str = str_item_str
                    Else
                        item_first_Str = str_item_str.Substring(0, 25)

                    End If

                    w32prn.SetDeviceFont(15, printer_font, False, False)
                    w32prn.PrintText(item_first_Str)

                End If
                ' Every row is counted, "0" and header rows included. At a cut this increment has
                ' not yet run for the new "0" row, so count_line equals the previous group's rows:
                ' 0,1,2,2,2,2 gives 6.
                count_line += 1

            Next
            ' The footer with the employee name from print_command goes only on the last ticket,
            ' after every group.
            w32prn.SetDeviceFont(9, printer_font, False, False)
            If Ticket_language = "T" Then
                If var_emp <> "" Then
                    w32prn.PrintText("------------------------------------------------------")
                    w32prn.PrintText("พนักงานรับรายการ : " & var_emp)
                End If
            Else
                If var_emp <> "" Then
                    w32prn.PrintText("------------------------------------------------------")
                    w32prn.PrintText("Server : " & var_emp)
                End If
            End If


            If flagEndpage = 1 Then
                para1 = "Y"
            Else
                para1 = ""
            End If
            ' Ends the last ticket; count_line is then reset so the next call starts from zero.
            cut_paper(para1)
            ' จำนวนบรรทัดมี 1 รายการอาหารให้เอาไว้ เป็น 1 
            count_line = 0
            para1 = ""
        Catch ex As Exception
            ' Same failure handling as print_command; the method returns True either way.
            Try
                Dim path As String = ""
                path = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                objReader = New StreamWriter(path)
                'เขียนฟังก์ชั่นแจ้งเตือน
                objReader.Write("เครื่องพิมพ์ " & Printer_name & " มีปัญหา ไม่สามารถเชื่อมต่อได้ โปรดตรวจสอบ")
                objReader.Close()
                Dim pr As New Process()
                pr.StartInfo.FileName = path
                pr.Start()
                Return True

            Catch exp As Exception
                w32prn.EndDoc()
            End Try
            Return True
        End Try
        Return True
    End Function
    ''' <summary>
    ''' All rows go on one ticket. "0" rows only reset count_line, and a single cut runs after the
    ''' footer.
    ''' </summary>
    Public Function print_1_Ticket(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean
        Dim strkitbuffer As String = ""
        Dim strHeader As String
        Dim strskit() As String
        Dim stritemno As String
        Dim FlagFoodItem As String = "Y"
        Try


            For l = 0 To kitdetail.Count - 1 Step 1
                strkitbuffer = kitdetail.Item(l)
                strskit = strkitbuffer.Split(";")
                If strskit(0) = "0" Then
                    If FlagFoodItem <> "Y" Then
                        ' จำนวนบรรทัดมี 1 รายการอาหารให้เอาไว้ เป็น 1 
                        count_line = 0
                    End If
                    stritemno = strskit(1)
                    FlagFoodItem = "N"
                End If
                ' The header prints only when the "1" row is the second row (index 1); header rows
                ' anywhere else are skipped. This layout shows the order time instead of a ticket
                ' number.
                If strskit(0) = "1" And l = 1 Then
                    Dim strtableno As String = strskit(1)
                    Dim str_Ticketno As String = strskit(2)
                    Dim strOrderTime As String = strskit(3)
                    'print header เรื่องของเรื่อง
                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False, False)
                    If Ticket_language = "T" Then
                        w32prn.PrintText("โต๊ะ : " & strtableno)
                    Else
                        w32prn.PrintText("Table No    : " & strtableno)
                    End If

                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    If Ticket_language = "T" Then
                        w32prn.PrintText("เวลาที่เริ่มสั่งอาหาร : " & If(strOrderTime.Length > 16, strOrderTime.Substring(0, 16), strOrderTime))
                        w32prn.SetDeviceFont(7, printer_font, False, False)
                        w32prn.PrintText("POS Name : " & ComputerName)
                    Else
                        w32prn.PrintText("Order Time : " & If(strOrderTime.Length > 16, strOrderTime.Substring(0, 16), strOrderTime))
                        w32prn.SetDeviceFont(7, printer_font, False, False)
                        w32prn.PrintText("POS Name : " & ComputerName)
                    End If


                    w32prn.SetDeviceFont(9, printer_font, False, False)
                    w32prn.PrintText("===================================================")
                End If
                If strskit(0) = "2" Then
                    Dim str_item_str As String = strskit(1)
                    Dim str_ticketnote As String
                    str_ticketnote = ""
                    Dim item_first_Str As String

                    If CountThai(str_item_str) <= CInt(pCharinLine) Then
                        item_first_Str = str_item_str
                    Else
                        item_first_Str = str_item_str.Substring(0, 25)

                    End If
                    w32prn.SetDeviceFont(15, printer_font, False, False)
                    w32prn.PrintText(item_first_Str)

                End If
                ' The same per-row count as the separate layout, read by cut_paper at the end.
                count_line += 1

            Next
            ' This footer uses size 9.5 with no rule line above it; the separate layout uses size
            ' 9 with a dashed line.
            w32prn.SetDeviceFont(9.5, printer_font, False, False)
            If var_emp <> "" Then
                If Ticket_language = "T" Then
                    w32prn.PrintText("พนักงานรับรายการ : " & var_emp)
                Else
                    w32prn.PrintText("Server : " & var_emp)
                End If
            End If
            cut_paper("")
            ' จำนวนบรรทัดมี 1 รายการอาหารให้เอาไว้ เป็น 1 
            count_line = 0
        Catch ex As Exception
            Try
                Dim path As String = ""
                path = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                objReader = New StreamWriter(path)
                'เขียนฟังก์ชั่นแจ้งเตือน
                objReader.Write("เครื่องพิมพ์ " & Printer_name & " มีปัญหา ไม่สามารถเชื่อมต่อได้ โปรดตรวจสอบ")
                objReader.Close()
                Dim pr As New Process()
                pr.StartInfo.FileName = path
                pr.Start()
                Return True

            Catch exp As Exception
                w32prn.EndDoc()
            End Try
            Return True
        End Try
        Return True
    End Function
    Private Sub cut_paper(ByVal firstcut As String)

        ' For impact printers, the two plain model strings print "P" in the control font only when
        ' count_line is above 5: six rows get it, five do not. The three force-cut model strings
        ' always print it, and other models just end the document. A Printer_type other than
        ' "Impact" or "Thermal" ends no document and does not pause.
        If Printer_type = "Impact" Then
            If Print_vertion = "SRP-270" OrElse Print_vertion = "SRP-275" Then
                If count_line > 5 Then
                    w32prn.SetDeviceFont(9, "FontControl", False, False)
                    w32prn.PrintText("P")
                    w32prn.EndDoc()
                Else
                    w32prn.SetDeviceFont(9, "FontControl", False, False)
                    w32prn.EndDoc()
                End If
            ElseIf Print_vertion = "SRP-275_force_Cut" OrElse Print_vertion = "SRP-270_force_Cut" OrElse Print_vertion = "TM-U220B_force_Cut" Then
                w32prn.SetDeviceFont(9, "FontControl", False, False)
                w32prn.PrintText("P")
                w32prn.EndDoc()
            Else
                w32prn.SetDeviceFont(9, "FontControl", False, False)
                w32prn.EndDoc()
            End If

            ' Sleep takes this String setting as milliseconds after conversion to Integer, so a
            ' non-numeric value throws here.
            System.Threading.Thread.Sleep(ShareValue.time_interval_printer_Impact)
        ElseIf Printer_type = "Thermal" Then
            ' Thermal printers print "P" only when Print_obj is "Bill" and the model is one of
            ' those listed. The separate model uses the "control" font at size 10; every other
            ' case just ends the document.
            w32prn.SetDeviceFont(9, "FontControl", False, False)
            If Print_obj = "Bill" And (Print_vertion = "SRP-350" OrElse Print_vertion = "SRP-370") Then

                w32prn.PrintText("P")

            ElseIf Print_obj = "Bill" And (Print_vertion = "TM-T88IV") Then

                w32prn.SetDeviceFont(10, "control", False, False)
                w32prn.PrintText("P")

            End If

            w32prn.EndDoc()
            ' Pauses by time_interval_printer after every thermal ticket.
            System.Threading.Thread.Sleep(ShareValue.time_interval_printer)
        End If
    End Sub


End Class
End Namespace
