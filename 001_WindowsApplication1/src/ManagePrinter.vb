' Polls a database for kitchen-ticket batches addressed to this computer's host name, turns each
' batch into command lines and passes them to a print routine. Timer1 drives the work: each tick
' stops the timer, runs print_data and restarts the timer when it returns True. Shared fields
' carry state between calls: tmp_min holds the lot being handled, time_out ends the wait for late
' rows, and kit_arraylist collects the command lines. When a batch is incomplete, empty or has no
' resolved printer, a text log is written and opened with the shell, and the batch rows are
' deleted so they are not retried.
Imports System.IO
Imports System.Net
Imports System.Threading
Public Class ManagePrinter
    ''' <summary>
    ''' Database access object; every query and delete in this form goes through its GetDataTable
    ''' and ExecNonquery.
    ''' </summary>
    Dim ObjAcc As New WindowsApplication1.Manage.ManageCon
    Dim ObjGen As New WindowsApplication1.General
    ''' <summary>
    ''' Receives the finished command list through print_command in genarraytoprint.
    ''' </summary>
    Dim objprint As New WindowsApplication1.Manage_kitchen.Print_Ticket
    ''' <summary>
    ''' Command lines for one batch; genarraytoprint clears it on entry, after a successful print,
    ''' and on the missing-printer path.
    ''' </summary>
    Dim kit_arraylist As New ArrayList
    Dim requestQueue As New Queue
    Dim ComputerName As String
    ''' <summary>
    ''' One writer reused for every log file; each log is written and closed inside a single block.
    ''' </summary>
    Dim objReader As StreamWriter
    ''' <summary>
    ''' lot_set of the batch being handled, kept as a string; "0" means none. GetData_toPrint resets
    ''' it on each pass, and delete_old_rec and check_doc_again read it.
    ''' </summary>
    Dim tmp_min As String = "0"
    ''' <summary>
    ''' "Y" once check_doc_again finds its deadline passed; the wait loop in GetData_toPrint exits
    ''' on it.
    ''' </summary>
    Dim time_out As String = "N"
    ''' <summary>
    ''' Closing is questioned only while another process runs "POS Restaurant.exe"; otherwise the
    ''' form closes and the application exits.
    ''' </summary>
    Private Sub ManagePrinter_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim tmp_chk As String = "N"
        ' Reading MainModule throws for processes this one may not inspect, so each process check
        ' is wrapped in its own Try and such processes are skipped.
        Dim processlist As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcesses()
        For Each p As System.Diagnostics.Process In processlist
            Try
                If p.MainModule.ModuleName = "POS Restaurant.exe" Then
                    tmp_chk = "Y"
                End If

            Catch ex As Exception
            End Try
        Next
        If tmp_chk = "Y" Then
            Dim message As String = "โปรแกรม POS ยังเปิดใช้งานอยู่ คุณจะไม่สามารถพิมพ์ตั๋วเข้าครัวได้หากปิดโปรแกรมนี้" & vbNewLine &
                "หากยังยืนยันให้ปิดโปรแกรม กด 'YES'"
            Dim caption As String = "ผลการตรวจสอบ"
            Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
            Dim msgIcon As MessageBoxIcon = MessageBoxIcon.Question
            Dim defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
            Dim result As DialogResult = MessageBox.Show(Me, message, caption, buttons, msgIcon, defaultButton)
            ' On Yes, e.Cancel stays False and the close goes ahead.
            If result = Windows.Forms.DialogResult.Yes Then

            Else
                ' On No the close is cancelled and the form is hidden, so polling carries on; nfi
                ' is shown, and double-clicking it brings the form back.
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
                e.Cancel = True
                nfi.Visible = True
            End If

        Else
            ' Nothing else keeps the app running once this form closes when the POS is absent, so
            ' the whole application exits; Mono raises this event again from Application.Exit itself.
            If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Starts minimized, captures the host name used in every query, and runs one poll straight
    ''' away before the timer takes over.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Minimized
        Me.Text = "Melmevik POS พิมพ์ตั๋วครัว " & ShareValue.POS_Version
        ' Queries compare pc_name with this name as is, upper-cased and lower-cased, so rows
        ' written in any of those casings match.
        ComputerName = Dns.GetHostName()
        print_data()
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Clicking the form minimizes it again, and the Move handler below hides a minimized form.
    ''' </summary>
    Private Sub ManagePrinter_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ManagePrinter_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Hides the form whenever it is found minimized, so a minimized window leaves the taskbar.
    ''' </summary>
    Private Sub ManagePrinter_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub
    ''' <summary>
    ''' FileInfo.Exists is False both for a missing path and for a path that names a directory.
    ''' </summary>
    Public Function DetermineIfFileExists(ByVal fileName As String) As Boolean
        'begin the function
        Dim myFile As New IO.FileInfo(fileName)
        If Not myFile.Exists Then
            DetermineIfFileExists = False
            Exit Function
        End If
        DetermineIfFileExists = True
    End Function
    ''' <summary>
    ''' Any exception from the poll is shown in a message box and True is still returned, so the
    ''' timer restarts. GetData_toPrint itself ends with Return True, so every path here gives True.
    ''' </summary>
    Function print_data() As Boolean
        Try
            print_data = GetData_toPrint()
        Catch ex As Exception
            MsgBox(ex.Message)
            print_data = True
        End Try
    End Function
    ''' <summary>
    ''' Deletes both the item rows and the lot header of the current lot for this computer. When
    ''' tmp_min is "0" nothing is deleted, which keeps a blank lot from matching.
    ''' </summary>
    Sub delete_old_rec()
        If tmp_min <> "0" Then
            Dim Q_del As String = "delete from PrintList where (pc_name = '" & ComputerName & "'" & _
                " or pc_name = '" & ComputerName.ToUpper & "' " & _
                " or pc_name = '" & ComputerName.ToLower & "')" & _
                " and lot_set =" & tmp_min
            ObjAcc.ExecNonquery(Q_del)
            Q_del = "delete from PrintList_lot where (pc_name = '" & ComputerName & "'" & _
                " or pc_name = '" & ComputerName.ToUpper & "'" & _
                " or pc_name = '" & ComputerName.ToLower & "') " & _
                " and lot_set =" & tmp_min
            ObjAcc.ExecNonquery(Q_del)
        End If
    End Sub
    ''' <summary>
    ''' Stopping first keeps a long pass (the wait loop sleeps 2 s per poll) from overlapping the
    ''' next tick; the restart depends on print_data.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If print_data() Then
            Timer1.Start()
        End If
    End Sub
    ''' <summary>
    ''' Handles at most one lot per call: the lowest lot_set of today for this computer. It waits
    ''' for that lot's rows, prints them, and removes the lot.
    ''' </summary>
    Function GetData_toPrint() As Boolean
        Dim Q_str As String
        Dim num_of_doc As Integer
        Dim lotstr As String = "" ' lot_set field
        Dim tmp_p_date As String
        Dim tb_print As New DataTable
        Dim tb_print_again As New DataTable
        Dim DtTemp As New DataTable
        tmp_min = "0"
        Dim tmp_tbname As String = ""
        num_of_doc = 0
        ' Assigning Now to a String stores its text form; ObjGen.ChgDate turns it into the value
        ' compared with order_date converted by SQL Server style 112 (yyyymmdd), so only today's
        ' lots are picked up.
        tmp_p_date = Now
        ' The inner query finds the smallest lot_set per pc_name for today; the join then returns
        ' that lot's header row with number_of_doc, tablename and lot. Each casing of the name can
        ' give its own row, and only row 0 is used.
        Q_str = "select min_id,A.pc_name,number_of_doc,tablename,lot from " & _
        "(SELECT Min(lot_set) AS min_id, pc_name from PrintList_lot " & _
        " where   convert(varchar(30),order_date,112)  = '" & ObjGen.ChgDate(tmp_p_date, 2) & "' " & _
        "and (pc_name = '" & ComputerName & "' " & _
        " or pc_name = '" & ComputerName.ToLower & "' " & _
        "or  pc_name = '" & ComputerName.ToUpper & "') " & _
        " group by pc_name) " & _
        " A INNER JOIN PrintList_lot ON (A.pc_name = PrintList_lot.pc_name) AND (A.min_id = PrintList_lot.lot_set) "
        DtTemp = ObjAcc.GetDataTable(Q_str, "")
        If DtTemp.Rows.Count > 0 Then
            tmp_min = DtTemp.Rows(0)("min_id")
            num_of_doc = DtTemp.Rows(0)("number_of_doc")
            ' min_id "0" goes to the last Else, which logs and deletes lot-0 headers instead of
            ' printing.
            If tmp_min <> "0" Then 'เอาข้อมูลจากตาราง printlist มาพิมพ์เลย
                Q_str = "SELECT id,ordid,ordfname,ordfnamesp,ordqty,ordtableno,ordlot,ordbillto,ordbillto_lotid,ordcdate,fodgrp,printername," & _
                "printerid,ordstat,ordfood,ordtype,numofcopy,kit_lang,old_oid,reason_var,qty,lot_set,Real_Printer,Print_obj,PrintList.pc_name,PrintList.POS_name,Emp_ID,Emp_Name " & _
                " FROM PrintList " & _
                " where  lot_set = " & CInt(tmp_min)
                tb_print = ObjAcc.GetDataTable(Q_str, "")
                tb_print_again = ObjAcc.GetDataTable(Q_str, "")
                Dim startTime As DateTime = Now
                ' Deadline for late rows. Example: Waiting_time 10 and number_of_doc 5 with 3 rows
                ' present; the loop re-reads every 2 s until 5 rows exist or the 10 s pass. The
                ' read after the deadline returns without sleeping and sets time_out.
                Dim limit_check As Date = DateAdd(DateInterval.Second, CInt(ShareValue.Waiting_time), Now)
                Dim chk_str As String
                While tb_print.Rows.Count < num_of_doc
                    tb_print = check_doc_again(limit_check, tmp_p_date)
                    If time_out = "Y" Then
                        Exit While
                    End If
                End While
                ' An incomplete batch still prints the rows that arrived, after a log is written;
                ' a batch with no rows at all goes to the Else below.
                If (tb_print.Rows.Count > 0) Then
                    If tb_print.Rows.Count < num_of_doc Then ' สร้างไฟล์ log ของ pc นั้น โดยสร้างขึ้นมาเพื่อบอกว่าเอกสารบางตัวยิงเข้า pistintlist ไม่ครบ ให้ระบบ POS ทำการลบ doc เก่าทิ้ง
                        chk_str = ""
                        ' The name has one-second resolution, and StreamWriter(path) overwrites,
                        ' so two logs written in the same second share one file.
                        chk_str = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                        objReader = New StreamWriter(chk_str)
                        objReader.Write(CStr(Now) & vbNewLine)
                        ' Table label: tablename plus "_" and lot when lot is non-zero. For
                        ' example, tablename "A5" with lot 2 gives "A5_2", and lot 0 gives "A5".
                        objReader.Write("โต๊ะ :" & DtTemp.Rows(0)("tablename") & IIf(DtTemp.Rows(0)("lot") <> 0, "_" & DtTemp.Rows(0)("lot"), "") & " การพิมพ์ตั๋วเข้าครัว มีรายการอาหารตกหล่น" & vbNewLine)
                        objReader.Write("โปรดตรวจ!!" & vbNewLine)
                        objReader.Close()
                        ' Starting the log path as a process relies on the shell opening the text
                        ' file with its associated program; a failure here is ignored.
                        Try
                            Dim oProc As New Process
                            oProc.StartInfo.FileName = chk_str
                            oProc.Start()
                        Catch ex As Exception
                        End Try
                        genarraytoprint(tb_print)
                    Else
                        genarraytoprint(tb_print)
                    End If
                    ' Runs whatever genarraytoprint returned, so a failed print is not retried. On
                    ' the missing-printer path genarraytoprint has already deleted the lot, and
                    ' this delete then finds nothing.
                    delete_old_rec()
                Else ' กรณีไม่มีข้อมูลในโต๊ะ printlist บันทึกเข้า log บอกด้วยว่าเคยพิมพ์โต๊ะนี้ไปเมือไหร่ จะได้ไม่ต้องสั่งพิมพ์ใหม่
                    chk_str = ""
                    chk_str = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                    objReader = New StreamWriter(chk_str)
                    objReader.Write(CStr(Now) & vbNewLine)
                    objReader.Write("โต๊ะ :" & DtTemp.Rows(0)("tablename") & IIf(DtTemp.Rows(0)("lot") <> 0, "_" & DtTemp.Rows(0)("lot"), "") & " การพิมพ์ตั๋วเข้าครัว มีรายการอาหารตกหล่น" & vbNewLine)
                    objReader.Write("โปรดตรวจ!!" & vbNewLine)
                    objReader.Close()
                    Try
                        Dim oProc As New Process
                        oProc.StartInfo.FileName = chk_str
                        oProc.Start()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    Q_str = "delete from PrintList_lot where (pc_name = '" & ComputerName & "'" & _
                        " or pc_name = '" & ComputerName.ToUpper & "' " & _
                        " or pc_name = '" & ComputerName.ToLower & "')" & _
                        " and lot_set =" & CInt(tmp_min)
                    ObjAcc.ExecNonquery(Q_str)
                End If
            Else 'พิมพ์เข้าครัวโดยดูจาก printlist_lot ถ้าไม่มีให้สร้าง log
                Dim chk_str As String = ""
                chk_str = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                objReader = New StreamWriter(chk_str)
                objReader.Write(CStr(Now) & vbNewLine)
                objReader.Write("โต๊ะ :" & DtTemp.Rows(0)("tablename") & IIf(DtTemp.Rows(0)("lot") <> 0, "_" & DtTemp.Rows(0)("lot"), "") & " การพิมพ์ตั๋วเข้าครัว มีรายการอาหารตกหล่น" & vbNewLine)
                objReader.Write("โปรดตรวจ!!" & vbNewLine)
                objReader.Close()
                Try
                    Dim oProc As New Process
                    oProc.StartInfo.FileName = chk_str
                    oProc.Start()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Q_str = "delete from PrintList_lot where (pc_name = '" & ComputerName & "'" & _
                " or pc_name = '" & ComputerName.ToUpper & "' " & _
                " or pc_name = '" & ComputerName.ToLower & "')" & _
                " and lot_set = 0"
                ObjAcc.ExecNonquery(Q_str)
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Re-reads the rows of lot tmp_min. Past limit_check it returns at once with time_out set;
    ''' otherwise it sleeps 2 s first. time_out is cleared on every call.
    ''' </summary>
    Function check_doc_again(ByVal limit_check As Date, ByVal order_date As String) As DataTable
        Dim Q_str As String
        Q_str = "SELECT id,ordid,ordfname,ordfnamesp,ordqty,ordtableno,ordlot,ordbillto,ordbillto_lotid,ordcdate,fodgrp,printername, " & _
                " printerid,ordstat,ordfood,ordtype,numofcopy,kit_lang,old_oid,reason_var,qty,lot_set,Real_Printer,Print_obj,PrintList.pc_name,PrintList.POS_name,Emp_ID,Emp_Name " & _
                " FROM PrintList " & _
                " where  lot_set = " & CInt(tmp_min)
        time_out = "N"
        If DateTime.Compare(Now, limit_check) > 0 Then
            time_out = "Y"
            Return ObjAcc.GetDataTable(Q_str, "")
        End If
        Thread.Sleep(2000)
        Return ObjAcc.GetDataTable(Q_str, "")
    End Function
    ''' <summary>
    ''' Builds the command lines of one batch and prints them. Printer, copy count, language, print
    ''' object, POS name and employee name come from row 0 only. When Real_Printer is ";;;", no
    ''' command lines are built; the dish names are collected into a log message instead. With zero
    ''' rows the function reaches its end and returns the default False.
    ''' </summary>
    Public Function genarraytoprint(ByVal tbkit As System.Data.DataTable) As Boolean
        Dim chk_command As String = "Y"
        Dim numpaper As Integer
        Dim tmp_col As Integer
        Dim fag_sp As Integer
        Dim tmp_str As String = ""
        Dim tmp_newstr As String
        numpaper = 1
        fag_sp = 0
        tmp_newstr = "T"
        Dim Real_Printer_name As String = ""
        Dim Print_obj_name As String = ""
        Dim tmp_chk_command As String = ""
        Dim kit_tableno As String = ""
        Dim tmp_fag As Integer
        Dim kit_posname As String = ""
        Dim Empname As String = ""
        Dim printerid As Integer
        kit_arraylist.Clear()
        If tbkit.Rows.Count > 0 Then
            For tmp_col = 0 To tbkit.Rows.Count - 1
                '==============ส่วนตรวจเช็ค ว่า มีการเคลียร์820ไปแล้วรึยัง ===================
                If tmp_col = 0 Then
                    numpaper = tbkit.Rows(0)("numofcopy")
                    tmp_newstr = ObjGen.CheckNull(tbkit.Rows(0)("kit_lang"), "")
                    Real_Printer_name = ObjGen.CheckNull(tbkit.Rows(0)("Real_Printer"), "")
                    Print_obj_name = ObjGen.CheckNull(tbkit.Rows(0)("Print_obj"), "")
                    kit_posname = ObjGen.CheckNull(tbkit.Rows(0)("POS_name"), "")
                    Empname = ObjGen.CheckNull(tbkit.Rows(0)("Emp_Name"), "")
                End If
                ' ";;;" marks a batch whose printer was not resolved; tmp_str gathers the printer
                ' name, table label and each dish name for the log.
                If Trim(Real_Printer_name) = ";;;" Then

                    If tmp_col = 0 Then
                        tmp_str = "หาเครื่องพิมพ์ " & ObjGen.CheckNull(tbkit.Rows(0)("printername"), "") & " ไม่เจอ" & vbNewLine & "โต๊ะ " & _
                            IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), "") <> 0, ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "") & "_" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), ""), ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "")) & vbNewLine & "==============================" & _
                            vbNewLine & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordfname"), "")
                    Else
                        tmp_str = tmp_str & vbNewLine & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordfname"), "")
                    End If
                Else
                    ' Each row opens with a "0" line whose second field is 1 for reprint or cancel
                    ' reasons, for example "0;1;".
                    tmp_chk_command = tmp_chk_command & "0" & ";"

                    ' The two Thai reasons, "Re-Print" and, in the next test, "Cancel" all set the
                    ' flag to 1.
                    If ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "ย้ำรายการ" OrElse ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "Re-Print" _
                        OrElse ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "ยกเลิก" Then
                        tmp_fag = 1
                    Else
                        tmp_fag = 0
                    End If
                    If (tmp_fag = 1 Or ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "Cancel") Then
                        tmp_chk_command = tmp_chk_command & "1" & ";"
                    Else
                        tmp_chk_command = tmp_chk_command & "0" & ";"
                    End If
                    kit_arraylist.Add(tmp_chk_command)
                    tmp_chk_command = ""
                    'เช็ค หมายเลขโต๊ะ
                    tmp_chk_command = tmp_chk_command & "1" & ";"
                    If ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "") = ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto"), "") _
                AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), "") = ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto_lotid"), "") Then
                        tmp_fag = 0
                    Else
                        tmp_fag = 1
                    End If

                    If tmp_fag <> 0 Then
                        'ordtableno,ordlot,ordbillto,ordbillto_lotid
                        tmp_chk_command = tmp_chk_command _
                        & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), "") <> 0, ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "") & "_" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), ""), ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "")) _
                        & ">" & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto_lotid"), "") <> 0, ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto"), "") & "_" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto_lotid"), ""), ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordbillto"), "")) & ";"
                    Else
                        tmp_chk_command = tmp_chk_command _
                            & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), "") <> 0, ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "") & "_" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordlot"), ""), ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordtableno"), "")) _
                            & ";"

                    End If
                    'check oid

                    If tbkit.Rows(tmp_col)("old_oid") <> 0 Then
                        tmp_chk_command = tmp_chk_command & tbkit.Rows(tmp_col)("old_oid") & ";"

                    Else
                        tmp_chk_command = tmp_chk_command & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordid"), "") & ";"
                    End If
                    'check time to print
                    tmp_chk_command = tmp_chk_command & ObjGen.ChgDate(tbkit.Rows(tmp_col)("ordcdate").ToString, 1) & ";"
                    kit_arraylist.Add(tmp_chk_command)
                    tmp_chk_command = ""
                    ' Dish line "2;name;  ;", where the second field holds two spaces.
                    tmp_chk_command = tmp_chk_command & "2" & ";"
                    'cuslist
                    tmp_chk_command = tmp_chk_command & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordfname"), "") & ";"
                    tmp_chk_command = tmp_chk_command & "  " & ";"
                    'ส่วน รายการอาหาร
                    kit_arraylist.Add(tmp_chk_command)
                    tmp_chk_command = ""
                    ' Sub-items print only for rows outside the set-menu group whose ordfnamesp is
                    ' not empty. Element 0 of the split is skipped. Example: "x;Rice;Egg" gives
                    ' "2;(Rice);" and "2;(Egg);".
                    If ObjGen.CheckNull(tbkit.Rows(tmp_col)("fodgrp"), "") = "อาหารชุด" OrElse ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordfnamesp"), "") = "" Then
                        fag_sp = 0
                    Else
                        fag_sp = 1
                    End If
                    If fag_sp <> 0 Then 'check อาหารชุด 
                        Dim chk_ordfnamesp() As String = ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordfnamesp"), "").ToString.Split(";")
                        If chk_ordfnamesp.Length > 1 Then
                            For tmp_c As Integer = 1 To chk_ordfnamesp.Length - 1
                                tmp_chk_command = tmp_chk_command & "2" & ";"
                                tmp_chk_command = tmp_chk_command & "(" & chk_ordfnamesp(tmp_c) & ")" & ";"
                                kit_arraylist.Add(tmp_chk_command)
                                tmp_chk_command = ""
                            Next
                        End If
                    End If
                    ' ส่วน command จำนวนอาหาร
                    tmp_chk_command = tmp_chk_command & "2" & ";"
                    If (tbkit.Rows(tmp_col)("qty") <> 0 AndAlso tbkit.Rows(tmp_col)("qty") <> ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & tbkit.Rows(tmp_col)("qty") & ";"

                    ElseIf (tbkit.Rows(tmp_col)("qty") <> 0 AndAlso tbkit.Rows(tmp_col)("qty") <> ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & tbkit.Rows(tmp_col)("qty") & "  " & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "", "[" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") & "]", "") & ";"

                    ElseIf (tbkit.Rows(tmp_col)("qty") <> 0 AndAlso tbkit.Rows(tmp_col)("qty") = ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") & ";"

                    ElseIf (tbkit.Rows(tmp_col)("qty") <> 0 AndAlso tbkit.Rows(tmp_col)("qty") = ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") & "  " & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "", "[" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") & "]", "") & ";"

                    ElseIf (tbkit.Rows(tmp_col)("qty") = 0 AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") = "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") & ";"

                    ElseIf (tbkit.Rows(tmp_col)("qty") = 0 AndAlso ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "") Then
                        tmp_chk_command = tmp_chk_command & vbTab & "   " & ObjGen.CheckNull(tbkit.Rows(tmp_col)("ordqty"), "") & "  " & IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") <> "", "[" & ObjGen.CheckNull(tbkit.Rows(tmp_col)("reason_var"), "") & "]", "") & ";"

                    End If
                    kit_arraylist.Add(tmp_chk_command)
                    tmp_chk_command = ""

                    printerid = IIf(ObjGen.CheckNull(tbkit.Rows(tmp_col)("printerid"), "") = "", 0, ObjGen.CheckNull(tbkit.Rows(tmp_col)("printerid"), ""))
                    chk_command = "N"
                End If
            Next
            ' On a failed print the list is kept and False is returned; the next call clears the
            ' list on entry.
            If Trim(Real_Printer_name) <> ";;;" Then
                ' The employee name is passed only when ShareValue.Show_empid is "Y"; otherwise an
                ' empty string is passed.
                If objprint.print_command(kit_arraylist, "kit", "", Real_Printer_name, numpaper, Print_obj_name, tmp_newstr, kit_posname, "I", "N", IIf(ShareValue.Show_empid = "Y", Empname, "")) Then
                    kit_arraylist.Clear()
                    Return True
                Else
                    Return False
                End If
            Else
                ' With no resolved printer, the lot is deleted, the gathered dish list is logged
                ' with a notice to check the network and printer, and the log is opened.
                kit_arraylist.Clear()
                delete_old_rec()
                Dim chk_str As String = ""
                chk_str = ShareValue.LogfilePath & "Log_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                objReader = New StreamWriter(chk_str)
                objReader.Write(CStr(Now) & vbNewLine)
                objReader.Write(tmp_str & vbNewLine)
                objReader.Write("==============================")
                objReader.Write(vbNewLine & vbNewLine)
                objReader.Write("ไม่สามารถพิมพ์ตั๋วเข้าครัวได้  โปรดตรวจสอบ Network และ เครื่องพิมพ์" & vbNewLine & _
                                "วิธีแก้ปัญหาเฉพาะหน้า คือ สั่งพิมพ์ซ้ำรายการอาหารรายการนี้ โดยสั่งจากเครื่อง computer ที่เครื่องพิมพ์ถูกต่ออยู่โดยตรง")
                objReader.Close()
                Try
                    Dim oProc As New Process
                    oProc.StartInfo.FileName = chk_str
                    oProc.Start()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Double-clicking nfi shows the form in its normal size again.
    ''' </summary>
    Private Sub nfi_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nfi.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Polling stays paused until the start menu item is used.
    ''' </summary>
    Private Sub StopTimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopTimerToolStripMenuItem.Click
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Runs one pass at once, then restarts the timer when print_data returns True, the same way a
    ''' tick does.
    ''' </summary>
    Private Sub StartTimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartTimerToolStripMenuItem.Click
        Timer1.Stop()
        If print_data() Then
            Timer1.Start()
        End If
    End Sub
End Class
