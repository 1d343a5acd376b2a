Imports System.IO
Imports PrinterClassDll
Imports Project1
Imports POS_Restaurant.Manage
Namespace Manage_kitchen
''' <summary>
''' Keeps the chosen printer's settings in fields between calls and turns lists of ";"-separated
''' records into printed kitchen tickets, bills, receipts, delivery slips and reports. print_command
''' is the entry point. It fills the printer fields, then calls a layout method once per copy. Each
''' layout walks the records in list order, writes each line through w32prn and finishes with
''' cut_paper, which ends the document. Fonts, the printer name and count_line are fields, so each
''' call sees what the previous call on the same instance left behind.
''' </summary>
Public Class Print_Ticket
    ''' <summary>
    ''' Set from field 0 of print_name. It is the queue that jobcnt polls, the printer handed to
    ''' SetPrinterName, the name looked up in printmast and the name written into the failure log.
    ''' Because it is Public and survives between calls, a value set from outside is used as is when
    ''' print_command receives an empty print_name.
    ''' </summary>
    Public Printer_name As String = ""
    ''' <summary>
    ''' Reassigned by every print_command call from the printmast lookup, so a value set from
    ''' outside does not survive into printing. It holds either "Bill" or an empty string, and only
    ''' cut_paper reads it, on the thermal branch.
    ''' </summary>
    Public Print_obj As String = ""
    ''' <summary>
    ''' Model text from field 2 of print_name. cut_paper matches it exactly against the model
    ''' strings it knows. Any other text, including a known model with different case or spacing,
    ''' falls to that branch's default handling.
    ''' </summary>
    Public Print_vertion As String = ""
    ''' <summary>
    ''' Field 3 of print_name. Only the kitchen path reads it, to choose between one ticket for the
    ''' whole order and one ticket per group of records.
    ''' </summary>
    Public Print_order_style As String = ""
    ''' <summary>
    ''' Holds "20" as text and is read through CInt as the counted width of the name column.
    ''' </summary>
    Public pCharinLine As String = 20
    ''' <summary>
    ''' One print object for the life of this instance. Every layout writes its lines to it, and
    ''' cut_paper or a layout's Catch ends the document on it. Layouts and cut_paper therefore all
    ''' act on the printer that print_command last selected.
    ''' </summary>
    Private w32prn As New Win32PrintClass
    ''' <summary>
    ''' Field 1 of print_name. cut_paper handles only "Impact" and "Thermal", and several layouts
    ''' indent their footer only for "Thermal". Both comparisons are exact and case-sensitive, so
    ''' "thermal" matches neither.
    ''' </summary>
    Private Printer_type As String = ""
    ''' <summary>
    ''' Database access, used only by gettype_printobj for the printmast query.
    ''' </summary>
    Private ObjAcc As New ManageCon
    Private flag_tc As String = ""
    ''' <summary>
    ''' Counts records printed since the last cut.
    ''' </summary>
    Private count_line As Integer = 0
    Dim ObjGen As New General
    Private Contents As String
    Private objReader As System.IO.StreamWriter
    ''' <summary>
    ''' Used only to ask how many jobs are queued on Printer_name before a new job starts.
    ''' </summary>
    Dim jobcnt As New Project1.Class1
    ''' <summary>
    ''' Font name set once per print_command call and passed to every SetDeviceFont in the layouts.
    ''' print_sparate_food and print_1_Ticket are Public and read this field and w32prn directly, so
    ''' calling them without a prior print_command on this instance leaves the font and the printer
    ''' unset.
    ''' </summary>
    Dim printer_font As String
    ''' <summary>
    ''' Entry point for all printing. order_detail is a list of strings. The chosen layout splits
    ''' each one on ";" and reads field 0 as the record kind. In order, it reads the printer spec,
    ''' waits for the queue to empty, selects the printer and base font, checks whether the printer
    ''' is registered as a bill printer, then dispatches on print_type. An unrecognised print_type
    ''' prints nothing and still returns True.
    ''' </summary>
    Public Function print_command(ByVal order_detail As ArrayList, ByVal print_type As String, ByVal reporttype As String, ByVal print_name As String, ByVal numofcopy As Integer, Optional ByVal POS_language As String = "T", Optional ByVal POS_Vat_Type As String = "I", Optional ByVal printlogo As String = "N") As Boolean
        ' With an empty print_name the four settings keep the values from the previous call on
        ' this instance, so the job goes to the printer used last.
        If print_name <> "" Then
            ' print_name must hold at least four ";" fields: printer name, printer type ("Impact"
            ' or "Thermal"), model string and order style. This split runs before the Try, so a
            ' shorter value throws to the caller instead of reaching the log path below.
            Dim Print_detail() = Trim(print_name).Split(";")
            ' For example "Kitchen;Thermal;SRP-350;x" gives Printer_name "Kitchen", Printer_type
            ' "Thermal", Print_vertion "SRP-350" and Print_order_style "x". Fields after the
            ' fourth are ignored. Trim strips only the ends of the whole string, so a space inside
            ' a field stays and then fails the exact comparisons in cut_paper and
            ' validat_and_printkit.
            Printer_name = Print_detail(0)
            Printer_type = Print_detail(1)
            Print_vertion = Print_detail(2)
            Print_order_style = Print_detail(3)
        End If

        Try
            ' Blocks the calling thread, polling every 3 seconds, for as long as jobcnt reports
            ' jobs queued on this printer. Nothing bounds the wait, so a job that never leaves the
            ' queue keeps this call here.
            While (jobcnt.jobcnt(Printer_name) > 0)
                ' Each pause is 3000 milliseconds. jobcnt is asked again after every pause, so
                ' printing starts on the first poll that finds the queue at zero.
                System.Threading.Thread.Sleep(3000)
            End While
            ' The printer is selected on w32prn before any layout runs. Every PrintText,
            ' SetDeviceFont and EndDoc that follows goes through this same object.
            w32prn.SetPrinterName(Printer_name)
            ' Every layout changes sizes but keeps this font name, so it must be set before any of
            ' them runs.
            printer_font = "FontA1x1[Ext]"
            w32prn.SetDeviceFont(9, printer_font, False)
            ' Returns "Bill" only when printmast has a row for this printer with printdesc "Bill".
            ' cut_paper reads this value for thermal models.
            Print_obj = gettype_printobj(Printer_name)
            ' print_type values are matched exactly and case-sensitively: "kit" and "bill" are
            ' lower case, while "Delivery", "Receipt", "Easy_Receipt" and "Full_Receipt" start
            ' with a capital. Any other spelling reaches no branch.
            If print_type = "kit" Then
                ' A numofcopy of 0 or less prints nothing. Each copy is a separate document with
                ' its own cut.
                For i = 0 To numofcopy - 1
                    ' The Boolean returned by each layout is thrown away, so print_command cannot
                    ' learn whether a layout stopped early inside its own Catch.
                    validat_and_printkit(order_detail, POS_language)
                Next
            ElseIf print_type = "bill" Then
                For i = 0 To numofcopy - 1
                    ' Only "T" gives the Thai bill; any other language value prints the English
                    ' one.
                    If POS_language = "T" Then
                        validat_and_printbill(order_detail, POS_Vat_Type)
                    Else
                        validat_and_printbill_eng(order_detail, POS_Vat_Type)
                    End If

                Next
            ElseIf print_type = "Delivery" Then
                For i = 0 To numofcopy - 1
                    validat_and_printdev(order_detail, POS_language, POS_Vat_Type)
                Next
            ElseIf print_type = "report" Then
                ' Reports ignore numofcopy, POS_language and POS_Vat_Type. reporttype only selects
                ' the title and the column heading.
                validat_and_printreport(order_detail, reporttype)
            ElseIf print_type = "Receipt" Then
                For i = 0 To numofcopy - 1
                    ' print_type is passed through so the receipt layout can decide on its VAT
                    ' banner, and printlogo is passed alongside it.
                    validat_and_printreceipt(order_detail, POS_language, POS_Vat_Type, print_type, printlogo)
                Next
            ElseIf print_type = "Easy_Receipt" Then
                For i = 0 To numofcopy - 1
                    ' The easy receipt also receives print_type and printlogo. It reads printlogo
                    ' to choose between the text header and the FontControl sequence, and it never
                    ' reads print_type.
                    validat_and_printreceipt_easy(order_detail, POS_language, POS_Vat_Type, print_type, printlogo)
                Next
            ElseIf print_type = "Full_Receipt" Then
                For i = 0 To numofcopy - 1
                    ' The full invoice takes no printlogo, so its shop header, when present, is
                    ' always printed as text.
                    validat_and_Full_printreceipt(order_detail, POS_language, POS_Vat_Type)
                Next
            End If

            ' Reached after the dispatch whether or not a layout ended early inside its own Catch.
            print_command = True

        Catch ex As Exception

            ' Every layout method catches its own exceptions and ends the document itself, so this
            ' handler only sees failures outside them: the queue poll, SetPrinterName, the first
            ' SetDeviceFont or the printmast lookup.
            Try
                ' The time part uses underscores because a colon is not allowed in a Windows file
                ' name. A failure at 14:05:09 gives a name ending in "14_05_09.txt".
                Dim fileName As String = "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                Dim Path As String = ""
                Path = ShareValue.LogfilePath & fileName
                ' LogfilePath is joined without a separator, so it must end with one. The name has
                ' one-second resolution, so two failures in the same second share a file and the
                ' second overwrites the first.
                objReader = New StreamWriter(Path)
                ' The message is fixed Thai text with Printer_name inserted, so the operator can
                ' tell which printer failed.
                objReader.Write("เครื่องพิมพ์ " & Printer_name & " มีปัญหา ไม่สามารถเชื่อมต่อได้ โปรดตรวจสอบ")
                ' Closing the writer before the viewer starts flushes the text and releases the
                ' file, so the viewer can open it.
                objReader.Close()
                ' Opens the log with the program associated with .txt so the operator sees the
                ' message.
                Dim pStart As Process = New Process()
                pStart.StartInfo.FileName = Path
                pStart.Start()
                print_command = True
            Catch ex2 As Exception
                ' If the log cannot be written, the only action left is ending the print document.
                w32prn.EndDoc()
            End Try
            ' Every path through this function returns True, including the one that only wrote the
            ' error log. Callers cannot tell from the result whether anything was printed.
            print_command = True
        End Try

    End Function
    ''' <summary>
    ''' Looks up the printer by its bare name. For a shared printer such as "\\POS1\Kitchen",
    ''' LastIndexOf gives 6 and Mid starts at 1-based position 8, which yields "Kitchen".
    ''' </summary>
    Private Function gettype_printobj(ByVal pname As String) As String
        Dim fname As String = ""
        If pname.IndexOf("\") >= 0 Then
            ' Mid is 1-based and returns only what remains when the requested length runs past the
            ' end, so passing the full length takes everything after the last backslash. A name
            ' ending in "\" gives an empty fname, which matches no printmast row.
            fname = Mid(pname, pname.LastIndexOf("\") + 2, pname.Length)
        Else
            fname = pname
        End If
        ' Doubling single quotes keeps a name that contains ' inside the SQL literal.
        Dim strsql As String = "select printdesc from printmast WHERE  printername = '" & fname.Replace("'", "''") & "'and printdesc = 'Bill'"
        Dim dttb As DataTable
        ' The second argument only names the returned table. The match is on printername exactly
        ' as the database compares it, after the quote doubling above.
        dttb = ObjAcc.GetDataTable(strsql, "printer")
        ' One matching row or several give the same "Bill". No row gives an empty string, which
        ' cut_paper treats as not a bill printer.
        If dttb.Rows.Count > 0 Then
            Return "Bill"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns the system default printer name, or "" if reading it throws.
    ''' </summary>
    Public Shared Function GetDefaultPrinter() As String
        ' A newly created PrinterSettings starts out on the system default printer, so its
        ' PrinterName is that printer's name.
        Dim settings As New System.Drawing.Printing.PrinterSettings

        Try
            Return settings.PrinterName
        Catch ex As Exception
            Return ""
        Finally
            ' The return value is already taken before Finally runs, so clearing the local has no
            ' effect on what the caller receives.
            settings = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns how many characters of strThai appear in strTable. Characters outside the table add
    ''' nothing, so the result can be smaller than Length. Every layout uses this count, not Length,
    ''' as the printed width of a text. Each character is also written to the console, counted or
    ''' not.
    ''' </summary>
    Private Function CountThai(ByVal strThai As String) As Integer
        ' Thai marks that stack above or below a letter, such as tone marks and upper or lower
        ' vowels, are not in the table, so they take no column. For example "ข้าว" has 4
        ' characters but counts 3, because the tone mark is skipped. Punctuation other than
        ' ":/.-+*", such as commas, parentheses or "&", also counts as zero.
        Dim strTable = "กขขคคฆงจฉชซฌญฎฏฐฑฒณดตถทธนบปผฝพฟภมยรลวศษสหฬอฮำเแโใไะาำabcdefghijklmnopqrstuwvxyz1234567890:/.ABCDEFGHIJKLMNOPQRSTUVWXYZ-+* "
        Dim d As Char
        Dim c() As Char
        ' An empty string gives an empty array and a count of 0. A Nothing argument throws on
        ' ToCharArray.
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            ' Contains is given a one-character string, so each character of strThai adds at most
            ' one, even where the table lists that character twice.
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' Counts Latin letters, digits, space and ":/.+-*"; other characters add nothing.
    ''' </summary>
    Private Function CountEng(ByVal strThai As String) As Integer
        ' Same loop as CountThai without the Thai letters, so Thai text counts 0. For example "Pad
        ' Thai 2" counts 10, because every letter, both spaces and the digit are in the table.
        Dim strTable = "abcdefghijklmnopqrstuwvxyz1234567890:/.ABCDEFGHIJKLMNOPQRSTUVWXYZ+-* "
        Dim d As Char
        Dim c() As Char
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' Counts A to Z only.
    ''' </summary>
    Private Function CountThai_upper(ByVal strThai As String) As Integer
        ' Lower-case letters, digits, spaces and Thai add nothing: "BBQ Pork" counts 4, for B, B,
        ' Q and P.
        Dim strTable = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim d As Char
        Dim c() As Char
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' Counts occurrences of the characters in strTable; the item-line layout uses the count to
    ''' pick tabs.
    ''' </summary>
    Private Function CountThai_S(ByVal strThai As String) As Integer
        ' For example "fillet" counts 5: f, i, l, l and t count, while e is not in the table.
        Dim strTable = "ilfเt.I"
        Dim d As Char
        Dim c() As Char
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' Counts occurrences of the characters in strTable; the item-line layout uses the count to
    ''' pick tabs.
    ''' </summary>
    Private Function CountThai_O(ByVal strThai As String) As Integer
        ' Only upper-case G, C, O and W count, so "COW" counts 3 and "Cow" counts 1.
        Dim strTable = "GCOW"
        Dim d As Char
        Dim c() As Char
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' Counts spaces.
    ''' </summary>
    Private Function Count_B(ByVal strThai As String) As Integer
        ' Only the ordinary space counts; tabs and other blank characters do not. "Pad See Ew"
        ' counts 2.
        Dim strTable = " "
        Dim d As Char
        Dim c() As Char
        c = strThai.ToCharArray() ' ใส่ค่าของตัวอักษรลงใน Array

        Dim count As Integer = 0
        For Each d In c ' วนลูปแสงอักษรแต่ละตัว
            If strTable.Contains(d.ToString()) Then
                Console.WriteLine(d.ToString())
                count += 1 ' บวกค่าตัวแปร count เพิ่มอีกหนึ่งตัว
            Else
                Console.WriteLine(d.ToString())
            End If
        Next
        Return count
    End Function
    ''' <summary>
    ''' The order style must equal this Thai text exactly to print everything on one ticket; any
    ''' other value prints a ticket per group. The result is left at False, which print_command does
    ''' not read.
    ''' </summary>
    Private Function validat_and_printkit(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean
        ' The comparison is exact, so a style with extra spaces or other wording goes to
        ' print_sparate_food.
        If Print_order_style = "1 ตั๋ว/1 ชุดรายการอาหาร" Then
            ' Both kitchen layouts return True, and their results are not passed on.
            print_1_Ticket(kitdetail, Ticket_language)
        Else
            print_sparate_food(kitdetail, Ticket_language)
        End If

    End Function
    ''' <summary>
    ''' One ticket per group. A "0" record starts a group, "1" is the header (table;order
    ''' number;time) and "2" is a food line. Each "0" after the first cuts the previous ticket
    ''' before the new one starts.
    ''' </summary>
    Public Function print_sparate_food(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean
        Try
            Dim b, strRet As String
            Dim kitdet As String = ""
            Dim first_line As String = "Y"
            Dim cutpaper As String = ""
            ' Counts the "0" records seen so far; its value decides which cut receives "Y".
            Dim fline As Integer = 0

            ' An empty list prints nothing, but fline stays 0, so after the loop the final cut
            ' passes "" and cut_paper still ends a document.
            For index = 0 To kitdetail.Count - 1
                ' ArrayList items are Objects. Assigning one to a String converts it implicitly,
                ' so each item must be a string or convertible to one.
                kitdet = kitdetail.Item(index)

                ' A record with too few ";" fields makes the next index read throw. The Catch
                ' below then ends the document, keeping whatever lines were already sent.
                Dim kit_detail() = kitdet.Split(";")
                If kit_detail(0) = "0" Then
                    fline += 1
                    If Not first_line = "Y" Then

                        ' Only the cut at the second "0" passes "Y". With three groups the cuts
                        ' pass "Y", "" and "", and on thermal printers "Y" skips the wait before
                        ' the cut.
                        If fline = 2 Then
                            cutpaper = "Y"
                        Else
                            cutpaper = ""
                        End If
                        ' The previous group's ticket is ended before the new group's header is
                        ' printed, so each group becomes its own document.
                        cut_paper(cutpaper)
                        Me.count_line = 0
                        cutpaper = ""
                    End If

                    strRet = kit_detail(1)
                    first_line = "N"
                End If
                If kit_detail(0) = "1" Then

                    ' A "1" record needs at least four fields: kind, table, order number and time.
                    Dim table_no As String = kit_detail(1)
                    Dim print_Idorder As String = kit_detail(2)
                    Dim order_time As String = kit_detail(3)
                    ' The rule prints at size 9, the table line at 18 and the order line at 9
                    ' again. Each size change applies to the lines after it.
                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False)
                    ' The table label follows ShareValue.Ticket_language, while the order line
                    ' below follows the Ticket_language argument.
                    If ShareValue.Ticket_language = "T" Then
                        w32prn.PrintText("โต๊ะ : " & table_no)
                    Else
                        w32prn.PrintText("Table No  : " & table_no)

                    End If
                    w32prn.SetDeviceFont(9, printer_font, False)

                    If Ticket_language = "T" Then
                        ' The gap between the order number and the time is a fixed run of spaces,
                        ' so a longer order number pushes the time further right.
                        w32prn.PrintText("เลขตั๋ว    :   " & print_Idorder & "           " & order_time)
                    Else
                        w32prn.PrintText("Order No  :   " & print_Idorder & "           " & order_time)
                    End If
                    w32prn.PrintText("===================================================")
                End If
                If kit_detail(0) = "2" Then

                    ' Only field 1 of a "2" record is printed; any further fields are ignored
                    ' here.
                    Dim fooddetail As String = kit_detail(1)
                    Dim stringprint As String

                    b = ""
                    ' Names within pCharinLine counted characters print whole. Longer ones print
                    ' at most their first 25 characters, counted by Length.
                    If CountThai(fooddetail) <= CInt(pCharinLine) Then
                        stringprint = fooddetail
                    Else
                        ' Math.Min keeps Substring in range. A name counting over pCharinLine has
                        ' at least 21 characters but may have fewer than 25. With pCharinLine 20,
                        ' a 22-character name counting 21 prints all 22 characters.
                        stringprint = fooddetail.Substring(0, Math.Min(25, fooddetail.Length))
                    End If
                    ' Food lines print at size 16, larger than the size 9 of the order line.
                    w32prn.SetDeviceFont(16, printer_font, False)
                    w32prn.PrintText(stringprint)
                End If
                ' Every record, including "0" and "1", adds to count_line, which cut_paper reads
                ' on SRP-270/275.
                count_line = count_line + 1
            Next


            ' A single group gets its one cut with "Y"; with more groups the final cut passes "".
            If fline = 1 Then

                cutpaper = "Y"
            Else
                cutpaper = ""
            End If
            ' Ends the last group's ticket. This cut runs after the loop whatever kind the last
            ' record had.
            cut_paper(cutpaper)
            Me.count_line = 0
            cutpaper = ""

        Catch ex As Exception
            ' On this path count_line is not reset, so the next call on this instance starts from
            ' the leftover count.
            w32prn.EndDoc()
        End Try
        ' The normal path and the Catch path both return True.
        print_sparate_food = True
    End Function
    ''' <summary>
    ''' All groups on one ticket with a single cut at the end. "0" records only reset count_line,
    ''' and the header prints only when the record at index 1 is of kind "1".
    ''' </summary>
    Public Function print_1_Ticket(ByVal kitdetail As ArrayList, ByVal Ticket_language As String) As Boolean
        Try
            Dim b, strRet, kitdet As String
            kitdet = ""

            Dim first_line As String = "Y"

            ' All records go into one document in list order; no cut happens until the loop ends.
            For index = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(index)

                Dim kit_detail() = kitdet.Split(";")
                If kit_detail(0) = "0" Then
                    If Not first_line = "Y" Then
                        Me.count_line = 0
                    End If

                    strRet = kit_detail(1)
                    first_line = "N"
                End If
                ' For a list "0;A", "1;5;102;12:30", "2;Rice", the header sits at index 1 and
                ' prints. If the "1" record came first at index 0, or a second group's "1" record
                ' appeared later, no header would print for it.
                If kit_detail(0) = "1" And index = 1 Then

                    Dim table_no As String = kit_detail(1)
                    Dim print_Idorder As String = kit_detail(2)
                    Dim order_time As String = kit_detail(3)
                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False)
                    ' Unlike print_sparate_food, the table label here follows the Ticket_language
                    ' argument.
                    If Ticket_language = "T" Then
                        w32prn.PrintText("โต๊ะ : " & table_no)
                    Else
                        w32prn.PrintText("Table No    : " & table_no)

                    End If
                    w32prn.SetDeviceFont(9, printer_font, False)

                    ' The time label follows ShareValue.Ticket_language, not the Ticket_language
                    ' argument.
                    If ShareValue.Ticket_language = "T" Then
                        w32prn.PrintText("เวลาที่เริ่มสั่งอาหาร    : " & order_time)
                    Else
                        w32prn.PrintText("Order Time  : " & order_time)
                    End If
                    w32prn.PrintText("===================================================")

                End If
                If kit_detail(0) = "2" Then

                    Dim fooddetail As String = kit_detail(1)
                    Dim stringprint As String

                    b = ""
                    ' Names counting over pCharinLine get the same 25-character cut as in
                    ' print_sparate_food.
                    If CountThai(fooddetail) <= CInt(pCharinLine) Then
                        stringprint = fooddetail
                    Else
                        stringprint = fooddetail.Substring(0, Math.Min(25, fooddetail.Length))
                    End If
                    w32prn.SetDeviceFont(16, printer_font, False)
                    w32prn.PrintText(stringprint)
                End If
                ' count_line grows by one for every record. cut_paper reads it on SRP-270/275 to
                ' decide whether to send the extra "P".
                count_line = count_line + 1

            Next
            ' A single cut with "", so on a thermal printer both waits in cut_paper apply.
            cut_paper("")
            Me.count_line = 0
        Catch ex As Exception
            w32prn.EndDoc()
        End Try
        print_1_Ticket = True
    End Function

    ''' <summary>
    ''' Thai table bill. Records are ";"-separated and field 0 gives the kind. "1" is the header:
    ''' fields 1 to 8 are shop lines, 9 is the bill number, 10 the table and 11 the time, so it
    ''' needs at least 12 fields. "2" is item;qty;price. "3" holds the totals in the order read
    ''' below, and "4" is the item discount. The totals are printed after the loop, so a "3" record
    ''' may appear anywhere in the list.
    ''' </summary>
    Private Function validat_and_printbill(ByVal kitdetail As ArrayList, ByVal Vat_Type As String) As Boolean
        Try
            Dim b As String
            ' Every value stays a string. The layout only compares, pads and prints them and does
            ' no arithmetic on the totals.
            Dim fill_str, kitdet, tablnum, billnum, billtime, Idorder, itemname, Qty, price, allsumtotal, sumnet, sumcash As String
            Dim sumitemdis, sumbillotherdis, sumbillservicecharge, sumvat, totalpriceincludevat As String
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage, sixlanguage, sevenlanguage, eightlanguage As String
            Dim kitdetailarr() As String
            Dim stringlist As Integer
            ' Starting the totals at "" matters when no "3" record arrives. Then allsumtotal
            ' equals totalpriceincludevat and the itemised branch runs. The cash, member and other
            ' discount lines and the service charge then print with empty values, because ""
            ' differs from each zero string, and so does the VAT line under "E".
            tablnum = ""
            Firstlanguage = ""
            Secondlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            fivelanguage = ""
            sixlanguage = ""
            sevenlanguage = ""
            eightlanguage = ""
            fill_str = ""
            allsumtotal = ""
            sumnet = ""
            sumbillotherdis = ""
            sumcash = ""
            totalpriceincludevat = ""
            sumitemdis = ""
            sumbillservicecharge = ""
            sumvat = ""
            For index = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(index)
                kitdetailarr = kitdet.Split(";")

                ' Every "1" record prints a full header, so a list with two "1" records prints two
                ' headers.
                If kitdetailarr(0) = "1" Then
                    If kitdetailarr.Length > 4 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        fivelanguage = kitdetailarr(5)
                        sixlanguage = kitdetailarr(6)
                        sevenlanguage = kitdetailarr(7)
                        eightlanguage = kitdetailarr(8)
                        billnum = kitdetailarr(9)
                        Idorder = kitdetailarr(10)
                        billtime = kitdetailarr(11)
                    Else
                        Firstlanguage = ""
                        Secondlanguage = ""
                        thirdlanguage = ""
                        fourlanguage = ""
                        fivelanguage = "0"
                        sixlanguage = "0"
                        sevenlanguage = "0"
                        eightlanguage = "0"
                        billnum = kitdetailarr(1)
                        Idorder = kitdetailarr(2)
                        billtime = kitdetailarr(11)
                    End If

                    ' ShareValue.PrintLogo "T" prints the shop header as text and "N" prints no
                    ' header. Any other value sends x, G and w in FontControl instead.
                    If ShareValue.PrintLogo = "T" Then
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        If Not Firstlanguage = "" Then
                            ' Centres a line by padding with 20 minus half its counted width. CInt
                            ' rounds halves to even, so a count of 3 gives 18.5 and then 18
                            ' spaces, and a count of 15 gives 12.5 and then 12. A count over 40
                            ' makes the width negative: PadLeft throws, the Catch ends the
                            ' document, and the rest of the bill is not printed.
                            w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                            If Not Secondlanguage = "" Then
                                w32prn.SetDeviceFont(9.5, printer_font, True)
                                ' The second shop line is printed only when the first one is
                                ' present, even if the second has text of its own.
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Secondlanguage) / 2))) & Secondlanguage)

                            End If
                        End If

                        w32prn.SetDeviceFont(9, printer_font, False)
                        If Not thirdlanguage = "" Then
                            ' The address is cut to its first 33 characters and centred on 28. The
                            ' shorter text is computed twice, once for the width and once for
                            ' printing.
                            w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage)) / 2))) & IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage))
                        End If
                        If Not fourlanguage = "" Then
                            ' Fields 4 and 5 share one line, centred on 30 by their combined
                            ' count. A combined count of 21 gives 19.5, which CInt rounds to the
                            ' even 20, so 20 spaces lead the line.
                            w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(fourlanguage & " " & fivelanguage) / 2))) & fourlanguage & " " & fivelanguage)
                        End If
                        ' "0" means no phone number. Each length has its own pattern, and a
                        ' literal "0" is put in front because CDec drops leading zeros.
                        ' "812345678" (9) prints as "081-234-5678". "0812345678" (10) also prints
                        ' as "081-234-5678". "21234567" (8) prints as "021-234-567". A non-numeric
                        ' value makes CDec throw.
                        If Not sixlanguage = "0" Then
                            If sixlanguage.Length = 9 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "0-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "0-000-0000"))
                            ElseIf sixlanguage.Length = 10 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-0000"))
                            Else
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-000"))
                            End If
                        End If

                    ElseIf ShareValue.PrintLogo = "N" Then

                    Else
                        ' Sends three single characters in the FontControl font, selecting that
                        ' font again before the last one. What the printer makes of them depends
                        ' on that font, not on this code.
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("x")
                        w32prn.PrintText("G")
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("w")


                    End If

                    ' Back to the normal font before the rule, whichever header branch ran.
                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False)
                    ' The value printed after the table label is field 10 of the header record.
                    w32prn.PrintText("โต๊ะ : " & Idorder)
                    w32prn.SetDeviceFont(9, printer_font, False)
                    ' billnum is field 9 and billtime field 11 of the header record.
                    w32prn.PrintText("หมายเลขบิล  : " & billnum)
                    w32prn.PrintText("วัน/เวลา : " & billtime)
                    w32prn.PrintText("รายการ                             จำนวน         ราคา ")
                    ' The rule under the column heading prints at size 3; each item line then sets
                    ' size 8 for itself.
                    w32prn.SetDeviceFont(3, printer_font, False)
                    w32prn.PrintText("_____________________________________________________________________________________________________________________________")

                End If
                ' A "2" record needs four fields: kind, name, quantity and price.
                If kitdetailarr(0) = "2" Then
                    itemname = kitdetailarr(1)
                    Qty = kitdetailarr(2)
                    price = kitdetailarr(3)
                    ' Item lines print at size 8, smaller than the header's 9.
                    w32prn.SetDeviceFont(8, printer_font, False)
                    ' fill_str is set back to "" before each PadRight, so the padding is spaces
                    ' only.
                    fill_str = ""
                    ' Item lines are built from the counted width of the name. stringlist is the
                    ' gap up to pCharinLine and is filled with spaces before Qty and price are
                    ' tabbed out. For example, with pCharinLine 20, a name counting 8 leaves 12.
                    ' That is more than 9, so the name gets 14 spaces and two tabs, or three tabs
                    ' if the gap is 17 or more and the name holds any CountThai_S character.
                    If CountThai(itemname) < CInt(pCharinLine) Then
                        ' Inside this branch stringlist runs from 1 up to pCharinLine, reaching
                        ' pCharinLine for a name that counts 0, such as an empty one.
                        stringlist = CInt(pCharinLine) - CountThai(itemname)

                        If (stringlist > 9) Then

                            If stringlist >= 17 And CountThai_S(itemname) > 0 Then
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If
                        Else
                            ' For narrow gaps of 1 to 9, the name gets one tab instead of two when
                            ' any of these fixed count patterns match. The counts are absolute, so
                            ' a different pCharinLine or font changes which names take which
                            ' branch.
                            If (CountThai_S(itemname) <= 2 And CountEng(itemname) > 16 And Count_B(itemname) <= 2) OrElse _
                                (stringlist >= 3 And CountEng(itemname) = 16 And CountThai_S(itemname) = 0) _
                                 OrElse ((stringlist = 1 Or stringlist = 2) And Count_B(itemname) <= 2 _
                                  And CountEng(itemname) < 19 And CountThai_S(itemname) < 3) OrElse _
                                (stringlist >= 1 And stringlist <= 4 And CountThai_O(itemname) >= 4 _
                                 And CountThai_S(itemname) < 4) Then
                                ' One tab after the padding, so the quantity starts one tab stop
                                ' earlier than in the two-tab case below.
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If
                        End If
                    Else
                        ' Names whose counted width reaches pCharinLine are cut to their first 20
                        ' characters, a fixed number rather than pCharinLine. The tab count comes
                        ' from the uppercase, CountThai_S and CountThai_O counts.
                        If (CountThai_upper(itemname) >= 4) Then
                            If (CountThai_S(itemname) >= 3 And CountThai_O(itemname) < 4) Then
                                ' Substring(0, 20) stays in range here: a name counting at least
                                ' pCharinLine (20) has at least 20 characters, since every counted
                                ' character is one character. A smaller pCharinLine would let
                                ' shorter names reach this point and make Substring throw.
                                kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname.Substring(0, 20) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If

                        Else
                            kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                        End If
                    End If
                    ' The built line goes out in the size 8 font set at the start of this record.
                    w32prn.PrintText(kitdet)
                End If
                ' A "3" record needs eight fields. If several arrive, the last one wins, because
                ' they are only stored here and printed after the loop.
                If kitdetailarr(0) = "3" Then
                    allsumtotal = kitdetailarr(1)
                    sumnet = kitdetailarr(2)
                    sumcash = kitdetailarr(3)
                    sumbillotherdis = kitdetailarr(4)
                    sumbillservicecharge = kitdetailarr(5)
                    sumvat = kitdetailarr(6)
                    totalpriceincludevat = kitdetailarr(7)
                End If

                If kitdetailarr(0) = "4" Then
                    sumitemdis = kitdetailarr(1)

                End If


            Next
            ' This rule follows the last record and comes before any totals row.
            w32prn.PrintText("__________________________________________________")

            If 10 - allsumtotal.Length <> 0 Then


            End If


            fill_str = ""
            ' The short form prints a single net total line only when Vat_Type is "N", all three
            ' discounts equal their zero strings and the sum differs from the grand total. Every
            ' other case takes the itemised form below. These are plain string comparisons: the
            ' cash discount must be exactly "0.00" and the others exactly "0", so "0.0" or "0.00"
            ' there counts as non-zero.
            If Not (allsumtotal = totalpriceincludevat OrElse sumnet <> "0.00" OrElse sumcash <> "0" OrElse sumbillotherdis <> "0" OrElse Vat_Type <> "N") Then
                w32prn.SetDeviceFont(9, printer_font, True)
                If totalpriceincludevat.Length <= 5 Then
                    ' Amount column: values of up to 5 characters get two extra spaces, and a
                    ' 1-character value gets one more, before PadRight(15 minus length). For
                    ' example, "1" gives "1 " plus 14 spaces plus 2, while "1250.00" gives 8
                    ' spaces and no extras. A value longer than 15 characters makes PadRight
                    ' throw.
                    w32prn.PrintText("ยอดรวมสุทธิ" & vbTab & ":   " & IIf(totalpriceincludevat.Length = 1, totalpriceincludevat & " ", totalpriceincludevat) & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & "  " & vbTab & "บาท")
                Else
                    w32prn.PrintText("ยอดรวมสุทธิ" & vbTab & ":   " & totalpriceincludevat & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & vbTab & "บาท")
                End If


            Else
                ' Each adjustment line is printed only when its value differs from its zero
                ' string. The subtotal is skipped when it already equals the grand total.
                If Not allsumtotal = totalpriceincludevat Then
                    If allsumtotal.Length <= 5 Then
                        w32prn.PrintText("ยอดรวม" & vbTab & vbTab & ":   " & IIf(allsumtotal.Length = 1, allsumtotal & " ", allsumtotal) & fill_str.PadRight(15 - (allsumtotal.Length)) & "  " & vbTab & "บาท")
                    Else
                        w32prn.PrintText("ยอดรวม" & vbTab & vbTab & ":   " & allsumtotal & fill_str.PadRight(15 - (allsumtotal.Length)) & vbTab & "บาท")
                    End If


                End If
                If Not sumnet = "0.00" Then
                    If sumnet.Length <= 5 Then
                        w32prn.PrintText("ส่วนลดเงินสด" & vbTab & ":   " & IIf(sumnet.Length = 1, sumnet & " ", sumnet) & fill_str.PadRight(15 - (sumnet.Length)) & "  " & vbTab & "บาท")
                    Else
                        w32prn.PrintText("ส่วนลดเงินสด" & vbTab & ":   " & sumnet & fill_str.PadRight(15 - (sumnet.Length)) & vbTab & "บาท")
                    End If

                End If
                If Not sumcash = "0" Then
                    If sumcash.Length <= 5 Then
                        ' This row and the other discount, VAT and service charge rows end in "%",
                        ' while the subtotal, cash discount and net total end in "บาท".
                        w32prn.PrintText("ส่วนลดสมาชิก" & vbTab & ":   " & IIf(sumcash.Length = 1, sumcash & " ", sumcash) & fill_str.PadRight(15 - (sumcash.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("ส่วนลดสมาชิก" & vbTab & ":   " & sumcash & fill_str.PadRight(15 - (sumcash.Length)) & vbTab & "%")
                    End If
                End If
                If Not sumbillotherdis = "0" Then
                    If sumbillotherdis.Length <= 5 Then

                        w32prn.PrintText("ส่วนลดอื่นๆ" & vbTab & ":   " & IIf(sumbillotherdis.Length = 1, sumbillotherdis & " ", sumbillotherdis) & fill_str.PadRight(15 - (sumbillotherdis.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("ส่วนลดอื่นๆ" & vbTab & ":   " & sumbillotherdis & fill_str.PadRight(15 - (sumbillotherdis.Length)) & vbTab & "%")
                    End If
                End If
                ' The VAT line appears only for exclusive VAT ("E"). With "I" or "N" the grand
                ' total is printed without it.
                If Vat_Type = "E" Then
                    If Not sumvat = "0" Then
                        If sumvat.Length <= 5 Then
                            w32prn.PrintText("ภาษีมูลค่าเพิ่ม" & vbTab & ":   " & IIf(sumvat.Length = 1, sumvat & " ", sumvat) & fill_str.PadRight(15 - (sumvat.Length)) & "  " & vbTab & "%")
                        Else
                            w32prn.PrintText("ภาษีมูลค่าเพิ่ม" & vbTab & ":   " & sumvat & fill_str.PadRight(15 - (sumvat.Length)) & vbTab & "%")
                        End If
                    End If

                End If

                ' The service charge row does not depend on Vat_Type; it prints whenever its value
                ' is not exactly "0".
                If Not sumbillservicecharge = "0" Then
                    If sumbillservicecharge.Length <= 5 Then
                        w32prn.PrintText("Service Charge" & vbTab & ":   " & IIf(sumbillservicecharge.Length = 1, sumbillservicecharge & " ", sumbillservicecharge) & fill_str.PadRight(15 - (sumbillservicecharge.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("Service Charge" & vbTab & ":   " & sumbillservicecharge & fill_str.PadRight(15 - (sumbillservicecharge.Length)) & vbTab & "%")
                    End If
                End If


                ' The net total prints bold in both branches. The itemised rows above it print in
                ' whatever font the last item or header left set.
                w32prn.SetDeviceFont(9, printer_font, True)
                If totalpriceincludevat.Length <= 5 Then
                    w32prn.PrintText("ยอดรวมสุทธิ" & vbTab & ":   " & IIf(totalpriceincludevat.Length = 1, totalpriceincludevat & " ", totalpriceincludevat) & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & "  " & vbTab & "บาท")
                Else
                    w32prn.PrintText("ยอดรวมสุทธิ" & vbTab & ":   " & totalpriceincludevat & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & vbTab & "บาท")
                End If
            End If
            w32prn.SetDeviceFont(9, printer_font, False)
            w32prn.PrintText("==============================================")
            w32prn.SetDeviceFont(9, printer_font, False)
            ' Thermal printers get leading spaces before this line; impact printers get a single
            ' space.
            If Printer_type = "Thermal" Then
                w32prn.PrintText("         กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
            Else
                w32prn.PrintText(" กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
            End If

            b = ""
            ' The footer text is centred on 30 using its counted width. Text counting over 60
            ' makes PadLeft throw.
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)
            ' Ends this bill's document. Each copy requested by print_command comes through here
            ' separately and gets its own cut.
            cut_paper("")


        Catch ex As Exception

            ' Any exception while laying out ends the document here. Lines already sent stay
            ' printed, and the function still returns True.
            w32prn.EndDoc()
        End Try
        ' Returned on both the normal and the Catch path.
        validat_and_printbill = True
    End Function


    ''' <summary>
    ''' English table bill. It uses the same record layout as validat_and_printbill, and field 6 of
    ''' the "3" record is printed as "Vat Exc.". The short-form total uses "บาท" as its unit, while
    ''' the itemised lines use "฿".
    ''' </summary>
    Private Function validat_and_printbill_eng(ByVal kitdetail As ArrayList, ByVal Vat_Type As String) As Boolean
        Try
            Dim b As String
            ' The names differ from the Thai bill: sumtotal is the subtotal (field 1),
            ' billdiscount the other discount (field 4) and sumchadthong the VAT value (field 6).
            Dim fill_str, kitdet, tablnum, billnum, billtime, Idorder, itemname, Qty, price, sumtotal As String
            Dim sumtotal2, sumcash, billdiscount, sumchadthong, totalpriceincludevat, sumnet, sumitemdis, sumbillservicecharge As String
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage, sixlanguage, sevenlanguage, eightlanguage As String
            Dim kitdetailarr() As String
            Dim stringlist As Integer

            tablnum = ""
            Firstlanguage = ""
            Secondlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            fivelanguage = ""
            sixlanguage = ""
            sevenlanguage = ""
            eightlanguage = ""
            fill_str = ""
            sumtotal2 = ""
            sumtotal = ""
            sumnet = ""
            billdiscount = ""
            sumcash = ""
            totalpriceincludevat = ""
            sumitemdis = ""
            sumbillservicecharge = ""
            sumchadthong = ""
            For index = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(index)
                kitdetailarr = kitdet.Split(";")

                If kitdetailarr(0) = "1" Then
                    If kitdetailarr.Length > 4 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        fivelanguage = kitdetailarr(5)
                        sixlanguage = kitdetailarr(6)
                        sevenlanguage = kitdetailarr(7)
                        eightlanguage = kitdetailarr(8)
                        billnum = kitdetailarr(9)
                        Idorder = kitdetailarr(10)
                        billtime = kitdetailarr(11)
                    Else
                        Firstlanguage = ""
                        Secondlanguage = ""
                        thirdlanguage = ""
                        fourlanguage = ""
                        fivelanguage = "0"
                        sixlanguage = "0"
                        sevenlanguage = "0"
                        eightlanguage = "0"
                        billnum = kitdetailarr(1)
                        Idorder = kitdetailarr(2)
                        billtime = kitdetailarr(11)
                    End If

                    If ShareValue.PrintLogo = "T" Then
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        If Not Firstlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                            If Not Secondlanguage = "" Then
                                w32prn.SetDeviceFont(9.5, printer_font, True)
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Secondlanguage) / 2))) & Secondlanguage)
                            End If
                        End If


                        w32prn.SetDeviceFont(9, printer_font, False)
                        If Not thirdlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage)) / 2))) & IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage))
                        End If
                        If Not fourlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(fourlanguage & " " & fivelanguage) / 2))) & fourlanguage & " " & fivelanguage)
                        End If


                        If Not sixlanguage = "0" Then
                            If sixlanguage.Length = 9 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "0-000-0000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "0-000-0000"))
                            ElseIf sixlanguage.Length = 10 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "00-000-0000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "00-000-0000"))
                            Else
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "00-000-000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "00-000-000"))
                            End If
                        End If

                    ElseIf ShareValue.PrintLogo = "N" Then

                    Else
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("x")
                        w32prn.PrintText("G")
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("w")

                    End If


                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(18, printer_font, False)
                    ' As on the Thai bill, the table label shows field 10 of the header record.
                    w32prn.PrintText("Table No : " & Idorder)
                    w32prn.SetDeviceFont(9, printer_font, False)
                    ' billnum is field 9 and billtime field 11, as on the Thai bill.
                    w32prn.PrintText("Bill No.  : " & billnum)
                    w32prn.PrintText("Date/Time : " & billtime)
                    w32prn.PrintText("Item                             QTY.           Price ")
                    w32prn.SetDeviceFont(3, printer_font, False)
                    w32prn.PrintText("_____________________________________________________________________________________________________________________________")

                End If
                If kitdetailarr(0) = "2" Then
                    itemname = kitdetailarr(1)
                    Qty = kitdetailarr(2)
                    price = kitdetailarr(3)
                    w32prn.SetDeviceFont(8, printer_font, False)
                    fill_str = ""


                    If CountThai(itemname) < CInt(pCharinLine) Then
                        stringlist = CInt(pCharinLine) - CountThai(itemname)

                        If (stringlist > 9) Then

                            If stringlist >= 17 And CountThai_S(itemname) > 0 Then
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If
                        Else
                            If (CountThai_S(itemname) <= 2 And CountEng(itemname) > 16 And Count_B(itemname) <= 2) OrElse _
                                (stringlist >= 3 And CountEng(itemname) = 16 And CountThai_S(itemname) = 0) _
                                 OrElse ((stringlist = 1 Or stringlist = 2) And Count_B(itemname) <= 2 _
                                  And CountEng(itemname) < 19 And CountThai_S(itemname) < 3) OrElse _
                                (stringlist >= 1 And stringlist <= 4 And CountThai_O(itemname) >= 4 _
                                 And CountThai_S(itemname) < 4) Then
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If


                        End If
                    Else
                        If (CountThai_upper(itemname) >= 4) Then
                            If (CountThai_S(itemname) >= 3 And CountThai_O(itemname) < 4) Then
                                kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname.Substring(0, 20) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If

                        Else
                            kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                        End If
                    End If
                    w32prn.PrintText(kitdet)
                End If
                If kitdetailarr(0) = "3" Then
                    ' Stored only; a later "3" record overwrites an earlier one, and the rows
                    ' print after the loop.
                    sumtotal = kitdetailarr(1)
                    sumnet = kitdetailarr(2)
                    sumcash = kitdetailarr(3)
                    billdiscount = kitdetailarr(4)
                    sumbillservicecharge = kitdetailarr(5)
                    sumchadthong = kitdetailarr(6)
                    totalpriceincludevat = kitdetailarr(7)
                End If

                If kitdetailarr(0) = "4" Then
                    sumitemdis = kitdetailarr(1)

                End If
            Next

            w32prn.PrintText("__________________________________________________")

            If 10 - sumtotal.Length <> 0 Then


            End If


            fill_str = ""

            ' Same rule as the Thai bill: the short form prints only when Vat_Type is "N", there
            ' are no discounts and the sum differs from the grand total.
            If Not (sumtotal = totalpriceincludevat OrElse sumnet <> "0.00" OrElse sumcash <> "0" OrElse billdiscount <> "0" OrElse Vat_Type <> "N") Then
                w32prn.SetDeviceFont(9, printer_font, True)
                If totalpriceincludevat.Length <= 5 Then
                    w32prn.PrintText("Net Total Amt" & vbTab & ":   " & IIf(totalpriceincludevat.Length = 1, totalpriceincludevat & " ", totalpriceincludevat) & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & "  " & vbTab & "บาท")
                Else
                    w32prn.PrintText("Net Total Amt" & vbTab & ":   " & totalpriceincludevat & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & vbTab & "บาท")
                End If

            Else
                ' Total Amt. and Cash Disc. end in "฿", while the member discount, other discount,
                ' VAT and service charge rows end in "%".
                If Not sumtotal = totalpriceincludevat Then
                    If sumtotal.Length <= 5 Then
                        w32prn.PrintText("Total Amt." & vbTab & ":   " & IIf(sumtotal.Length = 1, sumtotal & " ", sumtotal) & fill_str.PadRight(15 - (sumtotal.Length)) & "  " & vbTab & "฿")
                    Else
                        w32prn.PrintText("Total Amt." & vbTab & ":   " & sumtotal & fill_str.PadRight(15 - (sumtotal.Length)) & vbTab & "฿")
                    End If

                End If
                If Not sumnet = "0.00" Then
                    If sumnet.Length <= 5 Then
                        w32prn.PrintText("Cash Disc." & vbTab & ":   " & IIf(sumnet.Length = 1, sumnet & " ", sumnet) & fill_str.PadRight(15 - (sumnet.Length)) & "  " & vbTab & "฿")
                    Else
                        w32prn.PrintText("Cash Disc." & vbTab & ":   " & sumnet & fill_str.PadRight(15 - (sumnet.Length)) & vbTab & "฿")
                    End If

                End If
                If Not sumcash = "0" Then
                    If sumcash.Length <= 5 Then
                        w32prn.PrintText("Member Disc." & vbTab & ":   " & IIf(sumcash.Length = 1, sumcash & " ", sumcash) & fill_str.PadRight(15 - (sumcash.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("Member Disc." & vbTab & ":   " & sumcash & fill_str.PadRight(15 - (sumcash.Length)) & vbTab & "%")

                    End If

                End If
                If Not billdiscount = "0" Then
                    If billdiscount.Length <= 5 Then
                        w32prn.PrintText("Other Disc." & vbTab & ":   " & IIf(billdiscount.Length = 1, billdiscount & " ", billdiscount) & fill_str.PadRight(15 - (billdiscount.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("Other Disc." & vbTab & ":   " & billdiscount & fill_str.PadRight(15 - (billdiscount.Length)) & vbTab & "%")

                    End If
                End If
                ' As on the Thai bill, the VAT row appears only for "E". With "I" or "N" it is
                ' left out even when the value is non-zero.
                If Vat_Type = "E" Then
                    If Not sumchadthong = "0" Then
                        If sumchadthong.Length <= 5 Then
                            w32prn.PrintText("Vat Exc." & vbTab & ":   " & IIf(sumchadthong.Length = 1, sumchadthong & " ", sumchadthong) & fill_str.PadRight(15 - (sumchadthong.Length)) & "  " & vbTab & "%")
                        Else
                            w32prn.PrintText("Vat Exc." & vbTab & ":   " & sumchadthong & fill_str.PadRight(15 - (sumchadthong.Length)) & vbTab & "%")
                        End If

                    End If
                End If

                If Not sumbillservicecharge = "0" Then
                    If sumbillservicecharge.Length <= 5 Then
                        w32prn.PrintText("Service Charge" & vbTab & ":   " & IIf(sumbillservicecharge.Length = 1, sumbillservicecharge & " ", sumbillservicecharge) & fill_str.PadRight(15 - (sumbillservicecharge.Length)) & "  " & vbTab & "%")
                    Else
                        w32prn.PrintText("Service Charge" & vbTab & ":   " & sumbillservicecharge & fill_str.PadRight(15 - (sumbillservicecharge.Length)) & vbTab & "%")
                    End If
                End If
                ' This branch sets no font, so every row including the net total prints in the
                ' size 8 left by the last item line, in size 3 if the header came last, or in 9 if
                ' neither printed. The Thai bill switches to bold 9 for its net total.
                If totalpriceincludevat.Length <= 5 Then
                    w32prn.PrintText("Net Total Amt" & vbTab & ":   " & IIf(totalpriceincludevat.Length = 1, totalpriceincludevat & " ", totalpriceincludevat) & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & "  " & vbTab & "฿")
                Else
                    w32prn.PrintText("Net Total Amt" & vbTab & ":   " & totalpriceincludevat & fill_str.PadRight(15 - (totalpriceincludevat.Length)) & vbTab & "฿")

                End If
            End If
            w32prn.PrintText("==============================================")
            ' The footer here is bold, unlike the Thai bill, whose footer is not.
            w32prn.SetDeviceFont(9, printer_font, True)
            If Printer_type = "Thermal" Then
                w32prn.PrintText("         please recheck before making payment")
            Else
                w32prn.PrintText("please recheck before making payment")
            End If

            b = ""
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)
            ' One cut per copy, after the footer.
            cut_paper("")


        Catch ex As Exception

            w32prn.EndDoc()
        End Try
        validat_and_printbill_eng = True
    End Function

    ''' <summary>
    ''' Delivery slip. "1" is the same header as the bill, except that field 10 is the delivery
    ''' number. "2" is an item line. "3" prints one totals row as label;value;unit. "5" carries
    ''' customer and address fields 1 to 16, so it needs at least 17 fields.
    ''' </summary>
    Private Function validat_and_printdev(ByVal kitdetail As ArrayList, ByVal bill_language As String, ByVal Vat_Type As String) As Boolean
        Try
            Dim b As String
            Dim fill_str, kitdet, billnum, billtime, deliveryno, itemname, Qty, price As String
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage, sixlanguage, sevenlanguage, eightlanguage As String
            Dim custname, custtitle, deliveryplace, custphone, direction As String
            Dim houseno, moo, soi, building, floorno, room, road, subdistrict, district, province, postcode As String
            Dim tablnum, sumtotal, sumnet, sumcash, billdiscount, sumvat, sumchadthong, totalpriceincludevat As String
            Dim i As Integer
            Dim openbill, otherr As String
            Dim kitdetailarr() As String
            Dim stringlist As Integer
            tablnum = ""
            Firstlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            fivelanguage = ""
            sixlanguage = ""
            sevenlanguage = ""
            eightlanguage = ""
            Secondlanguage = ""
            custname = ""
            deliveryplace = ""
            houseno = ""
            moo = ""
            soi = ""
            building = ""
            floorno = ""
            room = ""
            road = ""
            subdistrict = ""
            district = ""
            province = ""
            postcode = ""
            custphone = ""
            custtitle = ""
            direction = ""
            fill_str = ""
            otherr = ""
            sumtotal = ""
            sumnet = ""
            sumcash = ""
            billdiscount = ""
            sumvat = ""
            sumchadthong = ""
            totalpriceincludevat = ""
            openbill = "Y"

            ' Records print in list order, so the header, items, totals and customer block appear
            ' in whatever order the list gives them.
            For i = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(i)
                kitdetailarr = kitdet.Split(";")

                If kitdetailarr(0) = "1" Then
                    If kitdetailarr.Length > 4 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        fivelanguage = kitdetailarr(5)
                        sixlanguage = kitdetailarr(6)
                        sevenlanguage = kitdetailarr(7)
                        eightlanguage = kitdetailarr(8)
                        billnum = kitdetailarr(9)
                        deliveryno = kitdetailarr(10)
                        billtime = kitdetailarr(11)
                    Else
                        Firstlanguage = ""
                        Secondlanguage = ""
                        thirdlanguage = ""
                        fourlanguage = ""
                        fivelanguage = "0"
                        sixlanguage = "0"
                        sevenlanguage = "0"
                        eightlanguage = "0"
                        billnum = kitdetailarr(1)
                        deliveryno = kitdetailarr(2)
                        billtime = kitdetailarr(11)
                    End If
                    If ShareValue.PrintLogo = "T" Then
                        w32prn.SetDeviceFont(10.5, printer_font, True)

                        If Not Firstlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)

                            If Not Secondlanguage = "" Then
                                w32prn.SetDeviceFont(9.5, printer_font, True)
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Secondlanguage) / 2))) & Secondlanguage)

                            End If

                        End If


                        w32prn.SetDeviceFont(9, printer_font, False)
                        If Not thirdlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage)) / 2))) & IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage))
                        End If
                        If Not fourlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(fourlanguage & " " & fivelanguage) / 2))) & fourlanguage & " " & fivelanguage)
                        End If
                        If Not sixlanguage = "0" Then
                            ' Unlike the bills, the phone label follows bill_language: the Thai
                            ' label for "T" and "TEL" for anything else.
                            If bill_language = "T" Then
                                If sixlanguage.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "0-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "0-000-0000"))
                                ElseIf sixlanguage.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sixlanguage), "00-000-000"))
                                End If
                            Else
                                If sixlanguage.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "0-000-0000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "0-000-0000"))
                                ElseIf sixlanguage.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "00-000-0000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sixlanguage), "00-000-000")) / 2))) & "TEL :0" & Format(CDec(sixlanguage), "00-000-000"))
                                End If
                            End If
                        End If


                    ElseIf ShareValue.PrintLogo = "N" Then

                    Else
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("x")
                        w32prn.PrintText("G")
                        w32prn.SetDeviceFont(9.5, "FontControl", False)
                        w32prn.PrintText("w")

                    End If


                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    ' The delivery header has no table line. Its three lines print at size 10,
                    ' against the bill's 18 for the table.
                    w32prn.SetDeviceFont(10, printer_font, False)
                    If bill_language = "T" Then
                        w32prn.PrintText("หมายเลขจัดส่ง : " & deliveryno)
                        w32prn.PrintText("หมายเลขบิล    : " & billnum)
                        w32prn.PrintText("วัน/เวลา: " & billtime)
                        ' The font goes back to 9 for the column heading in both languages.
                        w32prn.SetDeviceFont(9, printer_font, False)
                        w32prn.PrintText("รายการ                             จำนวน         ราคา ")
                    Else
                        w32prn.PrintText("Delivery No : " & deliveryno)
                        w32prn.PrintText("Bill No.    : " & billnum)
                        w32prn.PrintText("Date/Time: " & billtime)
                        w32prn.SetDeviceFont(9, printer_font, False)
                        w32prn.PrintText("Item                             QTY.           Price ")

                    End If

                    w32prn.SetDeviceFont(3, printer_font, False)
                    w32prn.PrintText("_____________________________________________________________________________________________________________________________")
                End If
                ' Item lines use the same width and tab rules as the table bill.
                If kitdetailarr(0) = "2" Then
                    itemname = kitdetailarr(1)
                    Qty = kitdetailarr(2)
                    price = kitdetailarr(3)
                    w32prn.SetDeviceFont(8, printer_font, False)
                    fill_str = ""

                    If CountThai(itemname) < CInt(pCharinLine) Then
                        stringlist = CInt(pCharinLine) - CountThai(itemname)
                        If (stringlist > 9) Then

                            If stringlist >= 17 And CountThai_S(itemname) > 0 Then
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If
                        Else
                            If (CountThai_S(itemname) <= 2 And CountEng(itemname) > 16 And Count_B(itemname) <= 2) OrElse _
                                (stringlist >= 3 And CountEng(itemname) = 16 And CountThai_S(itemname) = 0) _
                                 OrElse ((stringlist = 1 Or stringlist = 2) And Count_B(itemname) <= 2 _
                                  And CountEng(itemname) < 19 And CountThai_S(itemname) < 3) OrElse _
                                (stringlist >= 1 And stringlist <= 4 And CountThai_O(itemname) >= 4 _
                                 And CountThai_S(itemname) < 4) Then
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                            Else
                                kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If


                        End If
                    Else
                        If (CountThai_upper(itemname) >= 4) Then
                            If (CountThai_S(itemname) >= 3 And CountThai_O(itemname) < 4) Then
                                kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            Else
                                kitdet = itemname.Substring(0, 20) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                            End If

                        Else
                            kitdet = itemname.Substring(0, 20) & vbTab & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                        End If
                    End If
                    w32prn.PrintText(kitdet)
                End If
                ' Unlike the table bills, every "3" record prints at once as its own row, in list
                ' order, so several totals rows come out one after another.
                If kitdetailarr(0) = "3" Then
                    w32prn.SetDeviceFont(9, printer_font, False)
                    fill_str = ""

                    ' openbill makes only the first totals row get a rule line above it.
                    If openbill = "Y" Then
                        w32prn.PrintText("__________________________________________________")
                        openbill = "N"
                    End If
                    ' The thresholds here differ from the bill: values of up to 4 characters get
                    ' two extra spaces, and values of up to 2 characters get a trailing space.
                    If kitdetailarr(2).Length <= 4 Then
                        ' For a value "50", the IIf adds a space, PadRight gives 13 spaces, then
                        ' two more spaces, a tab and the unit. For "1250" there is no trailing
                        ' space, 11 spaces and the two extra. "12500" takes the Else with 10
                        ' spaces and no extra two.
                        w32prn.PrintText(CStr(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length <= 2, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3)))
                    Else
                        w32prn.PrintText(CStr(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length <= 2, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3)))
                    End If
                End If
                If kitdetailarr(0) = "5" Then
                    custname = kitdetailarr(1)
                    deliveryplace = kitdetailarr(2)
                    ' In Thai each non-empty address part gets its label prefixed. In English the
                    ' raw values are used without labels.
                    If bill_language = "T" Then
                        ' For example field 3 "12" becomes the house-number label followed by
                        ' "12". An empty field stays empty, so no label prints for it.
                        houseno = IIf(Not kitdetailarr(3) = "", "เลขที่ " & kitdetailarr(3), "")
                        moo = IIf(Not kitdetailarr(4) = "", "หมู่ " & kitdetailarr(4), "")
                        soi = IIf(Not kitdetailarr(5) = "", "ซอย " & kitdetailarr(5), "")
                        building = IIf(Not kitdetailarr(6) = "", "อาคาร " & kitdetailarr(6), "")
                        floorno = IIf(Not kitdetailarr(7) = "", "ชั้น " & kitdetailarr(7), "")
                        room = IIf(Not kitdetailarr(8) = "", "ห้อง " & kitdetailarr(8), "")
                        road = IIf(Not kitdetailarr(9) = "", "ถนน " & kitdetailarr(9), "")
                        subdistrict = IIf(Not kitdetailarr(10) = "", "แขวง " & kitdetailarr(10), "")
                        district = IIf(Not kitdetailarr(11) = "", "เขต " & kitdetailarr(11), "")
                    Else
                        houseno = kitdetailarr(3)
                        moo = kitdetailarr(4)
                        soi = kitdetailarr(5)
                        building = kitdetailarr(6)
                        floorno = kitdetailarr(7)
                        room = kitdetailarr(8)
                        road = kitdetailarr(9)
                        subdistrict = kitdetailarr(10)
                        district = kitdetailarr(11)

                    End If


                    province = IIf(Not kitdetailarr(12) = "", kitdetailarr(12), "")
                    postcode = IIf(Not kitdetailarr(13) = "", kitdetailarr(13), "")
                    custphone = kitdetailarr(14)
                    custtitle = kitdetailarr(15)
                    direction = kitdetailarr(16)


                    w32prn.PrintText("==============================================")
                    w32prn.SetDeviceFont(9, printer_font, True)
                    If bill_language = "T" Then
                        w32prn.PrintText("ข้อมูลลูกค้า")
                        ' The title comes before the name with one space between, so an empty
                        ' title leaves a leading space.
                        w32prn.PrintText("ชื่อลูกค้า : " & custtitle & " " & custname)
                        w32prn.PrintText("สถานที่จัดส่ง")
                    Else
                        w32prn.PrintText("Customer Information")
                        w32prn.PrintText("Customer : " & custtitle & " " & custname)
                        w32prn.PrintText("Delivery destination")
                    End If

                    w32prn.SetDeviceFont(9, printer_font, False)
                    ' deliveryplace prints as is, before the address lines.
                    w32prn.PrintText(deliveryplace)
                    If Not Trim(houseno & moo & soi) = "" Then
                        ' Parts are joined with a comma only after a non-empty part. For example,
                        ' houseno "12", moo "" and soi "5" give "12,5", while "", "3" and "5" give
                        ' "3,5".
                        w32prn.PrintText((houseno & IIf(Not houseno = "", "," & moo, moo) & IIf(Not moo = "", "," & soi, soi)))
                    End If
                    If Not Trim(building & floorno & room) = "" Then
                        ' Building, floor and room follow the same comma rule as house number, moo
                        ' and soi.
                        w32prn.PrintText((building & IIf(Not building = "", "," & floorno, floorno) & IIf(Not floorno = "", "," & room, room)))
                    End If
                    If Not Trim(road & subdistrict & district) = "" Then
                        w32prn.PrintText((road & IIf(Not road = "", "," & subdistrict, subdistrict) & IIf(Not subdistrict = "", "," & district, district)))
                    End If
                    If Not Trim(province & postcode) = "" Then
                        ' Province "A" and postcode "10110" give "A,10110". An empty province
                        ' gives just the postcode.
                        w32prn.PrintText((province & IIf(Not province = "", "," & postcode, postcode)))
                    End If

                    If Not custphone = "" Then
                        If bill_language = "T" Then
                            ' The customer phone always uses the 10-digit pattern with a literal
                            ' "0" in front. A non-numeric value makes CDec throw, and the rest of
                            ' the slip is lost.
                            w32prn.PrintText("โทรศัพท์ :0" & Format(CDec(custphone), "00-000-0000"))
                        Else
                            ' English slips use "Tel#:0" with the same 10-digit pattern.
                            w32prn.PrintText("Tel#:0" & Format(CDec(custphone), "00-000-0000"))
                        End If


                    End If
                    If Not direction = "" Then
                        w32prn.SetDeviceFont(9, printer_font, True)
                        ' The directions heading is Thai in both languages.
                        w32prn.PrintText("คำแนะนำในการเดินทาง")
                        w32prn.SetDeviceFont(9, printer_font, False)
                        ' Directions wrap into 28-character slices, up to five lines, with the
                        ' last slice taking whatever remains. For a length of 100 the lines are 1
                        ' to 28, 29 to 56, 57 to 84 and 85 to 100. A length of 57 still takes two
                        ' lines, the second 29 characters long.
                        If direction.Length > 112 Then
                            ' For a length of 120, the five lines take characters 1 to 28, 29 to
                            ' 56, 57 to 84, 85 to 112 and 113 to 120.
                            w32prn.PrintText(Mid(direction, 1, 28))
                            w32prn.PrintText(Mid(direction, 29, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28 + 28, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28 + 28 + 28, direction.Length - 112))
                        ElseIf direction.Length > 84 And direction.Length <= 112 Then
                            w32prn.PrintText(Mid(direction, 1, 28))
                            w32prn.PrintText(Mid(direction, 29, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28 + 28, direction.Length - 84))
                        ElseIf direction.Length > 57 And direction.Length <= 84 Then
                            w32prn.PrintText(Mid(direction, 1, 28))
                            w32prn.PrintText(Mid(direction, 29, 28))
                            w32prn.PrintText(Mid(direction, 29 + 28, direction.Length - 56))
                        ElseIf direction.Length > 28 And direction.Length <= 57 Then
                            w32prn.PrintText(Mid(direction, 1, 28))
                            w32prn.PrintText(Mid(direction, 29, direction.Length - 28))

                        Else
                            w32prn.PrintText(direction)
                        End If

                    End If
                End If

            Next
            ' A signature line is added only when ShareValue.Customer_signature is "Y".
            If ShareValue.Customer_signature = "Y" Then
                w32prn.PrintText(" ")
                ' The signature label is Thai in both languages.
                w32prn.PrintText("ลายเซ็นต์ผู้รับ _________________________________")
            End If
            w32prn.PrintText("__________________________________________________")
            If 10 - otherr.Length <> 0 Then

            End If

            fill_str = ""
            w32prn.SetDeviceFont(9, printer_font, False)
            ' The footer indent follows Printer_type, as on the bills, and its language follows
            ' bill_language.
            If Printer_type = "Thermal" Then
                If bill_language = "T" Then
                    w32prn.PrintText("         กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
                Else
                    w32prn.PrintText("         please recheck before making payment")
                End If
            Else
                If bill_language = "T" Then
                    w32prn.PrintText(" กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
                Else
                    w32prn.PrintText("please recheck before making payment")
                End If
            End If

            b = ""
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)
            ' A single cut after the footer; the signature line and footer always come after every
            ' record.
            cut_paper("")
        Catch ex As Exception

            w32prn.EndDoc()
        End Try
        validat_and_printdev = True
    End Function

    ''' <summary>
    ''' Short tax receipt. "1" is the header: 1 is the shop name, 2 the address, 3 and 4 are joined
    ''' on one line, 5 is the phone, 7 the tax id, 8 the receipt number and 9 the table. "2" prints
    ''' label:value. "3" prints label;value;unit.
    ''' </summary>
    Private Function validat_and_printreceipt(ByVal kitdetail As ArrayList, ByVal Receipt_language As String, ByVal Vat_Type As String, ByVal print_type As String, ByVal printlogo As String) As Boolean
        Try
            Dim b, kitdet As String
            Dim fill_str As String
            Dim kitdetailarr() As String
            Dim i As Integer
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage As String
            Dim sumtotal, sumnet, sumcash, billnumber, Idorder As String
            Firstlanguage = ""
            fivelanguage = ""
            Secondlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            sumtotal = ""
            sumnet = ""
            sumcash = ""
            fill_str = ""
            Idorder = ""
            For i = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(i)

                kitdetailarr = kitdet.Split(";")
                If kitdetailarr(0) = "1" Then
                    If kitdetailarr.Length > 4 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        sumtotal = kitdetailarr(5)
                        sumnet = kitdetailarr(6)
                        sumcash = kitdetailarr(7)
                        billnumber = kitdetailarr(8)
                        Idorder = kitdetailarr(9)

                    Else
                        ' For a header "1;R001;5", billnumber is "R001" and Idorder "5". The phone
                        ' is set to "0" and skipped, the address lines are skipped because
                        ' thirdlanguage is empty, and the tax id line still prints with "0".
                        Firstlanguage = ""
                        Secondlanguage = ""
                        thirdlanguage = ""
                        fourlanguage = "0"
                        sumtotal = "0"
                        sumnet = "0"
                        sumcash = "0"
                        billnumber = kitdetailarr(1)
                        Idorder = kitdetailarr(2)
                    End If

                    ' The text header prints in both languages; this layout has no FontControl
                    ' logo branch.
                    If Receipt_language = "T" Then
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        If Not Firstlanguage = "" Then
                            ' Only the shop name is bold at 10.5; the address, phone and tax id
                            ' lines below print at 9.
                            w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                        End If
                        w32prn.SetDeviceFont(9, printer_font, False)
                        If Not Secondlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage)) / 2))) & IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage))
                        End If
                        If Not thirdlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(thirdlanguage & " " & fourlanguage) / 2))) & thirdlanguage & " " & fourlanguage)
                        End If
                        ' The phone uses the same three length patterns as the bills. When it is
                        ' not "0" it must be digits, or CDec throws and the receipt is cut short.
                        If Not sumtotal = "0" Then


                            If sumtotal.Length = 9 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "0-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "0-000-0000"))
                            ElseIf sumtotal.Length = 10 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-0000"))
                            Else
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-000"))

                            End If
                        End If
                        ' The tax id line is printed even when the value is empty.
                        w32prn.PrintText(fill_str.PadLeft(CInt(26 - (CountThai("เลขประจำตัวผู้เสียภาษี :" & sumcash) / 2))) & "เลขประจำตัวผู้เสียภาษี :" & sumcash)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        ' The receipt title prints bold at 10.5 in both languages.
                        w32prn.PrintText("ใบเสร็จรับเงิน/ใบกำกับภาษีอย่างย่อ ")
                        w32prn.SetDeviceFont(9, printer_font, False)
                        ' A one-character table number gets three tabs instead of two before the
                        ' receipt number.
                        w32prn.PrintText("โต๊ะ : " & Idorder & IIf(Idorder.Length > 1, vbTab & vbTab, vbTab & vbTab & vbTab) & "ใบเสร็จเลขที่: " & billnumber)

                        ' The date and time come from the clock at print time, not from the data,
                        ' so each copy carries its own time.
                        w32prn.PrintText("                                  " & Now)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.PrintText("_____________________________________________________________________________________________________________________________")
                    Else

                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        If Not Firstlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                        End If
                        w32prn.SetDeviceFont(9, printer_font, False)
                        If Not Secondlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage)) / 2))) & IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage))
                        End If
                        If Not thirdlanguage = "" Then
                            w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(thirdlanguage & " " & fourlanguage) / 2))) & thirdlanguage & " " & fourlanguage)
                        End If
                        If Not sumtotal = "0" Then
                            If sumtotal.Length = 9 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "0-000-0000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "0-000-0000"))
                            ElseIf sumtotal.Length = 10 Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "00-000-0000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "00-000-0000"))
                            Else
                                w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "00-000-000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "00-000-000"))

                            End If
                        End If
                        w32prn.PrintText(fill_str.PadLeft(CInt(26 - (CountThai("TAX ID :" & sumcash) / 2))) & "TAX ID :" & sumcash)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        w32prn.PrintText("Receipt/Tax Invoice ")
                        w32prn.SetDeviceFont(9, printer_font, False)
                        ' The English table line always has two tabs, unlike the Thai line above,
                        ' which adds a third for a one-character table number.
                        w32prn.PrintText("Table#: " & Idorder & vbTab & vbTab & "Receipt No: " & billnumber)
                        w32prn.PrintText("                                  " & Now)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.PrintText("_____________________________________________________________________________________________________________________________")

                    End If

                End If

                If kitdetailarr(0) = "2" Then
                    w32prn.SetDeviceFont(9, printer_font, False)
                    ' A "2" record prints "label:value" with no padding or alignment.
                    w32prn.PrintText(kitdetailarr(1) & ":" & kitdetailarr(2))
                End If
                If kitdetailarr(0) = "3" Then

                    w32prn.SetDeviceFont(9, printer_font, False)
                    fill_str = ""

                    ' Values of up to 5 characters get two extra spaces before the tab; longer
                    ' values get none.
                    If kitdetailarr(2).Length <= 5 Then
                        ' Only this label is printed without a tab before the colon; every other
                        ' label gets one.
                        If kitdetailarr(1) = "ค่าอาหาร-เครื่องดื่ม" Then
                            w32prn.PrintText(kitdetailarr(1) & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3))
                        Else
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3))

                        End If
                    Else
                        If kitdetailarr(1) = "ค่าอาหาร-เครื่องดื่ม" Then
                            w32prn.PrintText(kitdetailarr(1) & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3))
                        Else
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3))

                        End If

                    End If

                End If

            Next
            ' Closing rule after the last record, before the VAT banner and footer.
            w32prn.PrintText("__________________________________________________")
            fill_str = ""
            w32prn.SetDeviceFont(9, printer_font, True)
            ' print_command always passes "Receipt" here, so in practice the banner depends on
            ' Vat_Type "I" alone.
            If print_type = "Receipt" Then

                If Vat_Type = "I" Then
                    w32prn.PrintText("        ******** VAT INCLUDED *******")
                End If

            End If
            w32prn.SetDeviceFont(9, printer_font, False)
            ' Unlike the bills, this receipt's footer is indented whatever Printer_type is.
            If Receipt_language = "T" Then
                w32prn.PrintText("         กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
            Else
                w32prn.PrintText("         please recheck before making payment")
            End If

            b = ""
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)
            ' One cut per copy, after the footer.
            cut_paper("")
        Catch ex As Exception

            w32prn.EndDoc()
        End Try
        validat_and_printreceipt = True
    End Function

    ''' <summary>
    ''' Simple receipt. The header indices are shifted by one from validat_and_printreceipt: 5 is
    ''' the second address part, 6 the phone, 9 the receipt number and 10 the table. There is no VAT
    ''' banner.
    ''' </summary>
    Private Function validat_and_printreceipt_easy(ByVal kitdetail As ArrayList, ByVal Receipt_language As String, ByVal Vat_Type As String, ByVal print_type As String, ByVal printlogo As String) As Boolean
        Try
            Dim b, kitdet As String
            Dim fill_str As String
            Dim kitdetailarr() As String
            Dim i As Integer
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage As String
            Dim sumtotal, sumnet, sumcash, billnumber, Idorder As String
            Firstlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            fivelanguage = ""
            sumtotal = ""
            sumnet = ""
            sumcash = ""
            fill_str = ""
            Idorder = ""
            Secondlanguage = ""
            For i = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(i)

                kitdetailarr = kitdet.Split(";")
                If kitdetailarr(0) = "1" Then

                    ' Header fields run one later than in validat_and_printreceipt. Field 5 is
                    ' fivelanguage, printed after fourlanguage on one line, which pushes the phone
                    ' to field 6.
                    If kitdetailarr.Length > 4 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        fivelanguage = kitdetailarr(5)
                        sumtotal = kitdetailarr(6)
                        sumnet = kitdetailarr(7)
                        sumcash = kitdetailarr(8)
                        billnumber = kitdetailarr(9)
                        Idorder = kitdetailarr(10)

                    Else
                        ' For a header "1;R001;5", billnumber is "R001" and Idorder "5". The phone
                        ' is "0" and skipped, and the address lines are skipped because
                        ' thirdlanguage and fourlanguage are empty.
                        Firstlanguage = ""
                        Secondlanguage = ""
                        thirdlanguage = ""
                        fourlanguage = ""
                        fivelanguage = "0"
                        sumtotal = "0"
                        sumnet = "0"
                        sumcash = "0"
                        billnumber = kitdetailarr(1)
                        Idorder = kitdetailarr(2)
                    End If

                    If Receipt_language = "T" Then
                        ' Here printlogo "N" prints the text header and any other value sends the
                        ' FontControl sequence. This is the reverse of how ShareValue.PrintLogo
                        ' "N" behaves in the bill layouts.
                        If printlogo = "N" Then
                            w32prn.SetDeviceFont(10.5, printer_font, True)
                            If Not Firstlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                                If Not Secondlanguage = "" Then
                                    w32prn.SetDeviceFont(9.5, printer_font, True)
                                    w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Secondlanguage) / 2))) & Secondlanguage)

                                End If
                            End If

                            w32prn.SetDeviceFont(9, printer_font, False)
                            If Not thirdlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage)) / 2))) & IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage))
                            End If
                            If Not fourlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(fourlanguage & " " & fivelanguage) / 2))) & fourlanguage & " " & fivelanguage)
                            End If
                            If Not sumtotal = "0" Then


                                If sumtotal.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "0-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "0-000-0000"))
                                ElseIf sumtotal.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(sumtotal), "00-000-000"))

                                End If
                            End If
                        Else
                            w32prn.SetDeviceFont(9.5, "FontControl", False)
                            w32prn.PrintText("x")
                            w32prn.PrintText("G")
                            w32prn.SetDeviceFont(9.5, "FontControl", False)
                            w32prn.PrintText("w")
                        End If
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        ' The title prints bold at 10.5, followed by the table and receipt numbers
                        ' at 9.
                        w32prn.PrintText("ใบเสร็จรับเงิน")
                        w32prn.SetDeviceFont(9, printer_font, False)
                        w32prn.PrintText("โต๊ะ : " & Idorder & IIf(Idorder.Length > 1, vbTab & vbTab, vbTab & vbTab & vbTab) & "ใบเสร็จเลขที่: " & billnumber)

                        ' Now is converted with the current culture's default date and time
                        ' format, so the printed form follows the machine's regional settings.
                        w32prn.PrintText("วัน/เวลา : " & Now)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.PrintText("_________________________________________________________________________________________________________________________")
                    Else
                        If printlogo = "N" Then
                            w32prn.SetDeviceFont(10.5, printer_font, True)
                            If Not Firstlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                            End If
                            w32prn.SetDeviceFont(9, printer_font, False)
                            ' The English header skips Secondlanguage even when it is set.
                            If Not thirdlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage)) / 2))) & IIf(thirdlanguage.Length > 33, Mid(thirdlanguage, 1, 33), thirdlanguage))
                            End If
                            If Not fourlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(fourlanguage & " " & fivelanguage) / 2))) & fourlanguage & " " & fivelanguage)
                            End If
                            If Not sumtotal = "0" Then
                                If sumtotal.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "0-000-0000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "0-000-0000"))
                                ElseIf sumtotal.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "00-000-0000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(sumtotal), "00-000-000")) / 2))) & "TEL :0" & Format(CDec(sumtotal), "00-000-000"))

                                End If
                            End If
                        Else
                            w32prn.SetDeviceFont(9.5, "FontControl", False)
                            w32prn.PrintText("x")
                            w32prn.PrintText("G")
                            w32prn.SetDeviceFont(9.5, "FontControl", False)
                            w32prn.PrintText("w")

                        End If
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        w32prn.PrintText("Receipt")
                        w32prn.SetDeviceFont(9, printer_font, False)
                        ' The English table line also gets three tabs for a one-character table
                        ' number, unlike the English line of the short receipt.
                        w32prn.PrintText("Table# : " & Idorder & IIf(Idorder.Length > 1, vbTab & vbTab, vbTab & vbTab & vbTab) & "Receipt No: " & billnumber)

                        w32prn.PrintText("Date/Time : " & Now)
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText(" ")
                        w32prn.PrintText("____________________________________________________________________________________________________________________")

                    End If

                End If

                If kitdetailarr(0) = "2" Then
                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText(kitdetailarr(1) & ":" & kitdetailarr(2))
                End If
                If kitdetailarr(0) = "3" Then

                    w32prn.SetDeviceFont(9, printer_font, False)
                    fill_str = ""

                    If kitdetailarr(2).Length <= 4 Then
                        ' Labels are trimmed before comparing. The change row gets two tabs before
                        ' its unit when its value has up to 4 characters.
                        If Trim(kitdetailarr(1)) = "เงินทอน" OrElse Trim(kitdetailarr(1)) = "Change" Then
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & vbTab & kitdetailarr(3))
                        Else
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3))
                        End If

                    Else
                        ' Values over 4 characters get a single tab, and the change row gets no
                        ' special case.
                        w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3))



                    End If

                End If

            Next
            w32prn.PrintText("__________________________________________________")
            fill_str = ""
            w32prn.SetDeviceFont(9, printer_font, False)
            ' The footer indent follows Printer_type here, as on the bills.
            If Printer_type = "Thermal" Then
                If Receipt_language = "T" Then
                    w32prn.PrintText("         กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
                Else
                    w32prn.PrintText("         please recheck before making payment")
                End If

            Else
                If Receipt_language = "T" Then
                    w32prn.PrintText(" กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
                Else
                    w32prn.PrintText("please recheck before making payment")

                End If

            End If

            b = ""
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)
            ' One cut per copy, after the footer.
            cut_paper("")
        Catch ex As Exception

            w32prn.EndDoc()
        End Try
        validat_and_printreceipt_easy = True
    End Function

    ''' <summary>
    ''' Full tax invoice. "0" is the shop header and is used only when it has exactly 11 fields: 5
    ''' is the phone, 7 the tax id, 8 the receipt number and 9 the table. "5" is the customer block,
    ''' used only with exactly 8 fields. "2" is an item line and "3" a totals row.
    ''' </summary>
    Private Function validat_and_Full_printreceipt(ByVal kitdetail As ArrayList, ByVal Full_Receipt_language As String, ByVal Vat_Type As String) As Boolean
        Try
            Dim b, kitdet As String
            Dim fill_str As String
            Dim kitdetailarr() As String
            Dim i, stringlist As Integer
            Dim Firstlanguage, Secondlanguage, thirdlanguage, fourlanguage, fivelanguage, sixlanguage, sevenlanguage, eightlanguage As String
            Dim tablnum, itemname, Qty, price, sumtotal, billdiscount, sumchadong, sumnet1 As String
            Dim custname, custaddress1, custaddress2, custaddress3, custphone, custtitle As String
            Dim openbill As String
            sumtotal = ""
            openbill = "Y"
            tablnum = ""
            billdiscount = ""
            eightlanguage = ""
            sumchadong = ""
            price = ""
            itemname = ""
            Qty = ""
            Firstlanguage = ""
            Secondlanguage = ""
            thirdlanguage = ""
            fourlanguage = ""
            fivelanguage = ""
            sixlanguage = ""
            sevenlanguage = ""
            fill_str = ""
            sumnet1 = ""
            custname = ""
            custaddress1 = ""
            custaddress2 = ""
            custaddress3 = ""
            custphone = ""
            custtitle = ""
            For i = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(i)


                kitdetailarr = kitdet.Split(";")
                If kitdetailarr(0) = "0" Then
                    ' Any other field count skips the whole header silently. That also leaves
                    ' eightlanguage and sumnet1 empty for the "5" block below.
                    If kitdetailarr.Length = 11 Then
                        Firstlanguage = kitdetailarr(1)
                        Secondlanguage = kitdetailarr(2)
                        thirdlanguage = kitdetailarr(3)
                        fourlanguage = kitdetailarr(4)
                        fivelanguage = kitdetailarr(5)
                        sixlanguage = kitdetailarr(6)
                        sevenlanguage = kitdetailarr(7)
                        eightlanguage = kitdetailarr(8)
                        ' Field 9 is the table number and field 8 the receipt number. Only the "5"
                        ' block prints them, so the "0" record must come before the "5" record in
                        ' the list.
                        sumnet1 = kitdetailarr(9)


                        If Full_Receipt_language = "T" Then
                            ' FontControl is selected and then at once replaced by the normal font
                            ' at 10.5, with nothing printed in between.
                            w32prn.SetDeviceFont(9, "FontControl", False)
                            w32prn.SetDeviceFont(10.5, printer_font, True)
                            If Not Firstlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                            End If
                            w32prn.SetDeviceFont(9, printer_font, False)
                            If Not Secondlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage)) / 2))) & IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage))
                            End If
                            If Not thirdlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(thirdlanguage & " " & fourlanguage) / 2))) & thirdlanguage & " " & fourlanguage)
                            End If
                            ' Only "0" means no phone here. Any other value must be digits: an
                            ' empty field reaches CDec, which throws on "", and the invoice is cut
                            ' short by the Catch.
                            If Not fivelanguage = "0" Then


                                If fivelanguage.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(fivelanguage), "0-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(fivelanguage), "0-000-0000"))
                                ElseIf fivelanguage.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(fivelanguage), "00-000-0000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(fivelanguage), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("โทรศัพท์ :0" & Format(CDec(fivelanguage), "00-000-000")) / 2))) & "โทรศัพท์ :0" & Format(CDec(fivelanguage), "00-000-000"))

                                End If
                            End If
                            ' The tax id line prints even when field 7 is empty.
                            w32prn.PrintText(fill_str.PadLeft(CInt(26 - (CountThai("เลขประจำตัวผู้เสียภาษี :" & sevenlanguage) / 2))) & "เลขประจำตัวผู้เสียภาษี :" & sevenlanguage)
                            w32prn.SetDeviceFont(3, printer_font, False)
                            w32prn.PrintText(" ")
                            w32prn.SetDeviceFont(10.5, printer_font, True)
                            w32prn.PrintText("ใบเสร็จรับเงิน/ใบกำกับภาษี ")

                        Else

                            w32prn.SetDeviceFont(9, "FontControl", False)
                            w32prn.SetDeviceFont(10.5, printer_font, True)
                            If Not Firstlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(20 - (CountThai(Firstlanguage) / 2))) & Firstlanguage)
                            End If
                            w32prn.SetDeviceFont(9, printer_font, False)
                            If Not Secondlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(28 - (CountThai(IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage)) / 2))) & IIf(Secondlanguage.Length > 33, Mid(Secondlanguage, 1, 33), Secondlanguage))
                            End If
                            If Not thirdlanguage = "" Then
                                w32prn.PrintText(fill_str.PadLeft(CInt(30 - (CountThai(thirdlanguage & " " & fourlanguage) / 2))) & thirdlanguage & " " & fourlanguage)
                            End If
                            If Not fivelanguage = "0" Then


                                If fivelanguage.Length = 9 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(fivelanguage), "0-000-0000")) / 2))) & "TEL :0" & Format(CDec(fivelanguage), "0-000-0000"))
                                ElseIf fivelanguage.Length = 10 Then
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(fivelanguage), "00-000-0000")) / 2))) & "TEL :0" & Format(CDec(fivelanguage), "00-000-0000"))
                                Else
                                    w32prn.PrintText(fill_str.PadLeft(CInt(27 - (CountThai("TEL :0" & Format(CDec(fivelanguage), "00-000-000")) / 2))) & "TEL :0" & Format(CDec(fivelanguage), "00-000-000"))

                                End If
                            End If
                            w32prn.PrintText(fill_str.PadLeft(CInt(26 - (CountThai("TAX ID :" & sevenlanguage) / 2))) & "TAX ID :" & sevenlanguage)
                            w32prn.SetDeviceFont(3, printer_font, False)
                            w32prn.PrintText(" ")
                            w32prn.SetDeviceFont(10.5, printer_font, True)

                            w32prn.PrintText("Receipt/Tax Invoice ")
                        End If
                    End If

                End If
                ' The table number, receipt number and item column heading are printed only inside
                ' this block. An invoice without an 8-field "5" record has no heading above its
                ' items.
                If kitdetailarr(0) = "5" Then
                    ' Exactly 8 fields are required; a record with 7 or 9 fields prints nothing
                    ' from this block.
                    If kitdetailarr.Length = 8 Then


                        custname = kitdetailarr(1)
                        custaddress1 = kitdetailarr(2)
                        custaddress2 = kitdetailarr(3)
                        custaddress3 = kitdetailarr(4)
                        custphone = kitdetailarr(5)
                        custtitle = kitdetailarr(6)


                        w32prn.SetDeviceFont(9, printer_font, True)
                        If Full_Receipt_language = "T" Then
                            w32prn.PrintText("ข้อมูลลูกค้า")
                        Else
                            w32prn.PrintText("Customer Information")
                        End If
                        w32prn.SetDeviceFont(9, printer_font, False)
                        w32prn.PrintText(custtitle & " " & custname)
                        ' Only the first address part is limited to 33 characters. Parts 2 and 3
                        ' share the next line without a cut.
                        w32prn.PrintText(IIf(custaddress1.Length > 33, Mid(custaddress1, 1, 33), custaddress1))
                        w32prn.PrintText(custaddress2 & " " & custaddress3)
                        If Full_Receipt_language = "T" Then
                            ' The customer phone uses the "00-000-000" pattern here, unlike the
                            ' delivery slip.
                            If Not custphone = "" Then
                                w32prn.PrintText("โทรศัพท์ :0" & Format(CDec(custphone), "00-000-000"))
                            End If
                            w32prn.PrintText("  ")
                            ' A one-character table number gets three tabs instead of two in Thai;
                            ' the English line below always uses two.
                            w32prn.PrintText("โต๊ะ : " & sumnet1 & IIf(sumnet1.Length > 1, vbTab & vbTab, vbTab & vbTab & vbTab) & "ใบเสร็จเลขที่: " & eightlanguage)
                            w32prn.PrintText("                                  " & Now)
                            w32prn.PrintText("รายการ                        จำนวน         ราคา ")
                            w32prn.SetDeviceFont(3, printer_font, False)
                            w32prn.PrintText("_________________________________________________________________________________________________________________________")

                        Else
                            If Not custphone = "" Then
                                w32prn.PrintText("Tel#:0" & Format(CDec(custphone), "00-000-000"))
                            End If
                            w32prn.PrintText("  ")
                            w32prn.PrintText("Table#: " & sumnet1 & vbTab & vbTab & "Receipt No: " & eightlanguage)
                            w32prn.PrintText("                                  " & Now)
                            w32prn.PrintText("Item                           QTY.           Price ")
                            w32prn.SetDeviceFont(3, printer_font, False)
                            w32prn.PrintText("_________________________________________________________________________________________________________________________")

                        End If


                    End If
                End If
                If kitdetailarr(0) = "1" Then
                    tablnum = kitdetailarr(1)

                End If
                If kitdetailarr(0) = "2" Then

                    itemname = kitdetailarr(1)
                    Qty = kitdetailarr(2)
                    price = kitdetailarr(3)
                    ' Items print at size 9 here, not 8 as on the bills.
                    w32prn.SetDeviceFont(9, printer_font, False)
                    fill_str = ""

                    ' A name counted exactly at pCharinLine still goes on one line. Longer names
                    ' are cut to 19 characters, and a single tab is always used.
                    If CountThai(itemname) <= CInt(pCharinLine) Then
                        stringlist = CInt(pCharinLine) - CountThai(itemname)


                        ' With pCharinLine 20, a name counting 3 leaves 17, which is over 16, so
                        ' it gets 19 spaces. A name counting 4 leaves 16 and gets 16.
                        If stringlist > 16 Then

                            kitdet = itemname & fill_str.PadRight(stringlist + 2) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                        Else
                            kitdet = itemname & fill_str.PadRight(stringlist) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price
                        End If
                    Else
                        ' Substring(0, 19) stays in range, because a name counting over
                        ' pCharinLine (20) has at least 21 characters.
                        kitdet = itemname.Substring(0, 19) & vbTab & Qty & vbTab & fill_str.PadRight(6) & price

                    End If
                    w32prn.PrintText(kitdet)

                End If
                If kitdetailarr(0) = "3" Then

                    w32prn.SetDeviceFont(9, printer_font, False)
                    fill_str = ""

                    ' The first totals row is preceded by a rule printed at size 3.
                    If openbill = "Y" Then
                        w32prn.SetDeviceFont(3, printer_font, False)
                        w32prn.PrintText("____________________________________________________________________________________________________________________")
                        openbill = "N"
                    End If
                    w32prn.SetDeviceFont(9, printer_font, False)
                    ' The same value-length rules and the same special label as the short receipt.
                    If kitdetailarr(2).Length <= 5 Then
                        If kitdetailarr(1) = "ค่าอาหาร-เครื่องดื่ม" Then
                            w32prn.PrintText(kitdetailarr(1) & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3))
                        Else
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & "  " & vbTab & kitdetailarr(3))
                        End If
                    Else
                        If kitdetailarr(1) = "ค่าอาหาร-เครื่องดื่ม" Then
                            w32prn.PrintText(kitdetailarr(1) & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3))
                        Else
                            w32prn.PrintText(kitdetailarr(1) & vbTab & ":" & "   " & IIf(kitdetailarr(2).Length = 1, kitdetailarr(2) & " ", kitdetailarr(2)) & fill_str.PadRight(15 - (kitdetailarr(2).Length)) & vbTab & kitdetailarr(3))
                        End If
                    End If

                End If

            Next
            w32prn.PrintText("==============================================")
            fill_str = ""
            w32prn.SetDeviceFont(9, printer_font, True)
            ' Unlike the short receipt, this banner depends only on Vat_Type, not on print_type.
            If Vat_Type = "I" Then
                w32prn.PrintText("        ******** VAT INCLUDED *******")
            End If
            w32prn.SetDeviceFont(9, printer_font, False)
            If Full_Receipt_language = "T" Then
                w32prn.PrintText("         กรุณาตรวจสอบรายการอาหารก่อนชำระเงิน")
            Else
                w32prn.PrintText("         please recheck before making payment")
            End If
            b = ""
            b = fill_str.PadLeft(CInt(30 - (CountThai(ShareValue.foot_bill) / 2))) & ShareValue.foot_bill
            w32prn.PrintText(b)

            ' One cut per copy, after the footer.
            cut_paper("")
            ' Only this path returns True. After an exception the Catch ends the document and the
            ' function returns False, which print_command does not check.
            Return True
        Catch ex As Exception

            w32prn.EndDoc()
        End Try
    End Function
    ''' <summary>
    ''' Sales report, always printed once whatever numofcopy says. "0" carries the date range, "1" a
    ''' summary row, "4" a group heading, "2" an item row and "3" a raw line.
    ''' </summary>
    Private Function validat_and_printreport(ByVal kitdetail As ArrayList, ByVal reporttype As String) As Boolean
        Try
            Dim fill_str As String
            Dim Print_head, kitdet, fooddetail, fooddecript, sumqty, sumsales, groupname As String
            Dim kitdetailarr() As String
            Dim stringlist As Integer
            Dim reportuse, datefrom, dateto, fooddescriptprintstring, foodqty As String
            Dim sumqty2, sumsales2, Printidgroup, currentgroup As String

            Print_head = ""
            ' Set to "Y" after the first item row, so the column heading prints once per report.
            reportuse = "N"

            currentgroup = " "

            ' An unlisted reporttype leaves the title empty, and the report still prints.
            Select Case reporttype
                ' Some types share a title: monthly and monthly_detail, monthly_time and
                ' monthly_detail_time, and year_sum and year_sum_bymonth.
                Case "daily"
                    Print_head = "รายงานขายประจำวัน"
                Case "daily_time"
                    Print_head = "รายงานขาย(ตามวัน)"
                Case "monthly"
                    Print_head = "สรุปยอดขายประจำเดือน"
                Case "monthly_time"
                    Print_head = "สรุปยอดขาย(ตามวัน)"
                Case "monthly_detail"
                    Print_head = "สรุปยอดขายประจำเดือน"
                Case "monthly_detail_time"
                    Print_head = "สรุปยอดขาย(ตามวัน)"
                Case "monthly_D"
                    Print_head = "รายงานขายประเดือน"
                Case "sumbyfood"
                    Print_head = "ยอดขายอาหารบางรายการ"
                Case "year_detail"
                    Print_head = "รายงานขายประจำปี"
                Case "year_sum"
                    Print_head = "สรุปยอดขายประจำปี"
                Case "year_sum_bymonth"
                    Print_head = "สรุปยอดขายประจำปี"
                Case "bill_detail"
                    Print_head = "รายงานสรุปยอดบิล"
            End Select
            w32prn.SetDeviceFont(9, printer_font, False)
            For index = 0 To kitdetail.Count - 1
                kitdet = kitdetail.Item(index)
                kitdetailarr = kitdet.Split(";")


                ' Each "0" record prints the title block, so several "0" records repeat it. It
                ' needs three fields: kind, start date and end date.
                If kitdetailarr(0) = "0" Then

                    datefrom = kitdetailarr(1)
                    dateto = kitdetailarr(2)

                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("__________________________________________________")
                    w32prn.SetDeviceFont(16, printer_font, False)
                    w32prn.PrintText(Print_head)
                    w32prn.SetDeviceFont(9, printer_font, False)
                    w32prn.PrintText("วันที่  " & vbTab & datefrom)
                    w32prn.PrintText("ถึงวันที่" & vbTab & dateto)

                    w32prn.PrintText("===================================================")


                End If

                If kitdetailarr(0) = "1" Then
                    ' In a "1" record, field 1 is a label printed first, field 2 a value and field
                    ' 3 trailing text, so it needs four fields.
                    sumsales = kitdetailarr(1)
                    sumqty = kitdetailarr(2)
                    groupname = kitdetailarr(3)

                    ' These four labels print bold at 10.5. A label equal to the dash string
                    ' prints as an "=" rule instead of its values.
                    If sumsales = "ยอดรับสุทธิ" OrElse sumsales = "ยอดสุทธิบิลเงินสด" OrElse sumsales = "รวมจำนวนทั้งหมด" OrElse sumsales = "คิดเป็นเงิน" Then

                        w32prn.SetDeviceFont(10.5, printer_font, True)
                        w32prn.PrintText(sumsales & vbTab & sumqty & " " & groupname)
                    ElseIf sumsales = "--------------------------------------------------------" Then
                        w32prn.SetDeviceFont(8.5, printer_font, False)
                        w32prn.PrintText("===================================================")

                    Else
                        w32prn.SetDeviceFont(9, printer_font, False)
                        fill_str = ""
                        ' sumqty is padded to 15 characters and followed by a tab and groupname. A
                        ' sumqty over 15 characters makes PadRight throw, and the Catch ends the
                        ' report.
                        If sumqty.Length < 5 Then
                            sumqty2 = sumqty & fill_str.PadRight(15 - (sumqty.Length)) & vbTab & groupname
                        Else
                            sumqty2 = sumqty & fill_str.PadRight(15 - (sumqty.Length)) & vbTab & groupname
                        End If


                        ' Same width rule as the full invoice: a label counted within pCharinLine
                        ' keeps its full text, and a gap over 16 adds two spaces.
                        If CountThai(sumsales) <= CInt(pCharinLine) Then
                            stringlist = CInt(pCharinLine) - CountThai(sumsales)

                            If stringlist > 16 Then
                                sumsales2 = sumsales & fill_str.PadRight(stringlist + 2) & vbTab

                            Else
                                sumsales2 = sumsales & fill_str.PadRight(stringlist) & vbTab

                            End If
                        Else
                            ' A label counting over pCharinLine (20) has at least 21 characters,
                            ' so the 19-character cut stays in range.
                            sumsales2 = sumsales.Substring(0, 19) & vbTab
                        End If

                        w32prn.PrintText(sumsales2 & sumqty2)
                    End If

                End If


                ' The font goes back to 9 after every record, so a bold summary row does not carry
                ' into the next record.
                w32prn.SetDeviceFont(9, printer_font, False)

                If kitdetailarr(0) = "4" Then

                    ' A "4" record needs three fields: kind, group id and description.
                    Printidgroup = kitdetailarr(1)
                    ' A group heading prints only when the group id changes. currentgroup starts
                    ' as " ", so a group whose id is " " never prints a heading, and rows
                    ' repeating the current group print only their description.
                    If Not currentgroup = Printidgroup And Not Printidgroup = " " Then
                        fooddescriptprintstring = kitdetailarr(2)
                        currentgroup = Printidgroup
                        w32prn.PrintText(Printidgroup)
                        If Not fooddescriptprintstring = "" Then
                            w32prn.PrintText(fooddescriptprintstring)
                        End If
                    Else
                        fooddescriptprintstring = kitdetailarr(2)

                        w32prn.PrintText(fooddescriptprintstring)
                    End If

                End If

                w32prn.SetDeviceFont(9, printer_font, False)
                ' A "2" record needs four fields: kind, name and the two values printed in the
                ' quantity and amount columns. The tab rules match the bill's item lines.
                If kitdetailarr(0) = "2" Then

                    fooddetail = kitdetailarr(1)
                    fooddecript = kitdetailarr(2)
                    foodqty = kitdetailarr(3)
                    w32prn.SetDeviceFont(8, printer_font, False)
                    fill_str = ""
                    If CountThai(fooddetail) < CInt(pCharinLine) Then
                        stringlist = CInt(pCharinLine) - CountThai(fooddetail)


                        If (stringlist > 9) Then

                            If stringlist >= 17 And CountThai_S(fooddetail) > 0 Then
                                kitdet = fooddetail & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty
                            Else
                                kitdet = fooddetail & fill_str.PadRight(stringlist + 2) & vbTab & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty
                            End If
                        Else
                            If (CountThai_S(fooddetail) <= 2 And CountEng(fooddetail) > 16 And Count_B(fooddetail) <= 2) OrElse _
                                (stringlist >= 3 And CountEng(fooddetail) = 16 And CountThai_S(fooddetail) = 0) _
                                 OrElse ((stringlist = 1 Or stringlist = 2) And Count_B(fooddetail) <= 2 _
                                  And CountEng(fooddetail) < 19 And CountThai_S(fooddetail) < 3) OrElse _
                                (stringlist >= 1 And stringlist <= 4 And CountThai_O(fooddetail) >= 4 _
                                 And CountThai_S(fooddetail) < 4) Then
                                kitdet = fooddetail & fill_str.PadRight(stringlist) & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty

                            Else
                                kitdet = fooddetail & fill_str.PadRight(stringlist) & vbTab & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty
                            End If


                        End If

                    Else
                        If CountThai_upper(fooddetail) >= 4 Then
                            If (CountThai_S(fooddetail) >= 3 And CountThai_O(fooddetail) < 4) Then
                                ' Substring(0, 20) stays in range for the same reason as on the
                                ' bills: a name counting at least 20 has at least 20 characters.
                                kitdet = fooddetail.Substring(0, 20) & vbTab & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty
                            Else
                                kitdet = fooddetail.Substring(0, 20) & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty
                            End If
                        Else
                            kitdet = fooddetail.Substring(0, 20) & vbTab & vbTab & fooddecript & vbTab & fill_str.PadRight(6) & foodqty

                        End If

                    End If
                    ' The column heading is printed once, just before the first item row.
                    ' "sumbyfood" uses its own heading and "bill_detail" gets none.
                    If reportuse = "N" Then
                        If reporttype = "sumbyfood" Then
                            ' The sumbyfood heading has no rule under it, unlike the general
                            ' heading below.
                            w32prn.PrintText("                            จำนวน            ยอดขาย ")

                        ElseIf reporttype = "bill_detail" Then

                        Else

                            w32prn.PrintText("")
                            w32prn.PrintText("รายการ                             จำนวน         ราคา ")
                            w32prn.SetDeviceFont(3, printer_font, False)
                            w32prn.PrintText("_____________________________________________________________________________________________________________________________________")

                        End If

                        reportuse = "Y"
                    End If

                    ' The grand-total row prints bold at size 10; all other item rows print at 8.
                    If fooddetail = "ยอดรวมทั้งหมด" Then
                        w32prn.SetDeviceFont(10, printer_font, True)
                        w32prn.PrintText(kitdet)
                    Else
                        w32prn.SetDeviceFont(8, printer_font, False)
                        w32prn.PrintText(kitdet)

                    End If
                End If
                If kitdetailarr(0) = "3" Then
                    ' A "3" record prints field 1 as is, at the size 9 set just above.
                    w32prn.PrintText(kitdetailarr(1))

                End If
            Next
            w32prn.PrintText("__________________________________________________")

            ' The report ends with one cut, after the closing rule.
            cut_paper("")
        Catch ex As Exception
            w32prn.EndDoc()
        End Try
        validat_and_printreport = True
    End Function
    ''' <summary>
    ''' Ends the current document and paces the printer. Printer_type picks the branch.
    ''' Print_vertion and Print_obj must match the literal strings exactly, because the comparisons
    ''' are case-sensitive. With any other Printer_type nothing here ends the document.
    ''' </summary>
    Private Sub cut_paper(ByVal firstcut As String)
        ' Impact and Thermal differ in what they send before EndDoc and in when they wait.
        If Printer_type = "Impact" Then
            ' Exact model strings, so "srp-270" or "SRP270" fall through to the final Else of this
            ' branch.
            If Print_vertion = "SRP-270" OrElse Print_vertion = "SRP-275" Then
                ' count_line is only advanced by the two kitchen layouts. Callers reset it to 0
                ' after each cut, so other layouts reach here with 0 and take the branch without
                ' "P".
                If count_line > 5 Then
                    ' More than 5 means six or more records since the last cut; only then is "P"
                    ' sent before ending.
                    w32prn.SetDeviceFont(9, "FontControl", False)
                    w32prn.PrintText("P")
                    w32prn.EndDoc()
                Else
                    w32prn.SetDeviceFont(9, "FontControl", False)

                    w32prn.EndDoc()
                End If
            ElseIf Print_vertion = "TM-U220B_Cut_byprogram" Then
                w32prn.SetDeviceFont(9, "FontControl", False)
                w32prn.PrintText("P")
                w32prn.EndDoc()

            Else

                ' Other impact models switch to FontControl and end the document without sending
                ' "P".
                w32prn.SetDeviceFont(9, "FontControl", False)

                w32prn.EndDoc()
            End If
            ' Impact printers always wait after EndDoc and ignore firstcut.
            Threading.Thread.Sleep(ShareValue.time_interval_printer_Impact)

        ElseIf Printer_type = "Thermal" Then
            ' Thermal printers wait both before and after EndDoc, except that firstcut "Y" skips
            ' the first wait. A normal call therefore costs two time_interval_printer pauses.
            If Not firstcut = "Y" Then
                Threading.Thread.Sleep(ShareValue.time_interval_printer)

            End If

            ' FontControl is selected on every thermal cut, whether or not a "P" follows.
            w32prn.SetDeviceFont(9, "FontControl", False)
            ' "P" is sent only when the printer is registered as "Bill" in printmast and its model
            ' is one of these. TM-T88IV sends it in the "control" font at size 10 rather than
            ' FontControl.
            If Print_obj = "Bill" And (Print_vertion = "SRP-350" OrElse Print_vertion = "SRP-370") Then
                w32prn.PrintText("P")
            ElseIf Print_obj = "Bill" And Print_vertion = "TM-T88IV" Then
                w32prn.SetDeviceFont(10, "control", False)
                w32prn.PrintText("P")
            End If
            ' EndDoc runs for every thermal printer, whether or not it is registered as a bill
            ' printer.
            w32prn.EndDoc()
            Threading.Thread.Sleep(ShareValue.time_interval_printer)

        End If
    End Sub


End Class
End Namespace
