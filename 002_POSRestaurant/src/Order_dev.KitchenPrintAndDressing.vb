' Handles the order screen's buttons for one table: printing a dressing ticket, packing bills,
' adding food and sending pending items to the kitchen. A kitchen send counts the ordtrans rows
' for the current table and lot that are still in 'ปกติ' status. It then checks the "print ticket"
' role or asks for an authorized login. When a print server is active it passes the table key to
' Prapare_data.gendata, and finally moves those rows to 'ครัว' status. A dressing ticket skips
' ordtrans: a worker thread writes a lot header and one line straight into the print server's
' tables. SQL is built by string concatenation, with SqlText escaping the quoted values.
Imports System.IO.Directory
Imports System.Threading
Imports System.Net
Imports System.Runtime.InteropServices


Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' The "123" type is set only while this dialog is open and is cleared afterwards, so the
        ' calculator's other callers never see it.
        Calculator.type = "123"
        Calculator.ShowDialog()
        ' A quantity of 0 prints nothing and skips the confirmation message.
        If Not Calculator.TextBox1.Text = 0 Then
            preparedata_dressing(t_name, lotid, Calculator.TextBox1.Text)
            Calculator.Close()
            MessageBox.Show("สั่งพิมพ์เข้าครัวเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Calculator.type = ""
    End Sub

    ''' <summary>
    ''' Packs the table, lot, quantity and the shared ticket copy and language settings into one
    ''' object, because a thread start takes a single parameter. The database work then runs on its
    ''' own thread and does not hold up the form.
    ''' </summary>
    Private Sub preparedata_dressing(ByVal C_t_name As String, ByVal c_lot As Integer, ByVal c_qty As Integer)
        Dim print_thread As System.Threading.Thread
        Dim print_parameter As New ThreadParams_dressing(C_t_name, c_lot, c_qty, ShareValue.Ticket_copy, ShareValue.Ticket_language)
        print_thread = New System.Threading.Thread(AddressOf preparedata_dressing_thraed)
        print_thread.Name = "This Thread's print dressing"
        ' A foreground thread keeps the process alive until the print rows are written, even if
        ' the application is closing.
        print_thread.IsBackground = False
        print_thread.Start(print_parameter)
    End Sub
    Private Sub preparedata_dressing_thraed(ByVal Param As Object)
        Dim pass_data As ThreadParams_dressing = Param
        Dim strInsert As String
        Dim strSelect As String
        Dim num_of_doc_need_to_print As Integer
        Dim sqlexc As String = ""
        Dim max_lot_set As String = ""
        Dim cmd As String = ""
        Dim result_check_string_printer() As String
        Dim printerId As String = ""
        Dim PrinterName As String = ""
        Dim M_printerName As String = ""
        Dim PrintObj As String = ""
        Dim printerDesc As String = ""
        Dim pc_name As String = ""
        Dim computerName As String = Dns.GetHostName()
        Dim real_print As String = "Y"
        Dim count_num_of_lot As Integer = 0
        Dim order_date As String = Format(Now, "dd/MM/yyyy")
        Dim v_date_check As String = ""
        Dim retrieved_lot_set As Integer
        Dim date_check As String
        ' A dressing ticket is always queued as a single document.
        num_of_doc_need_to_print = 1

        '///////////////////////////////////
        Dim check_string_printer As String = ObjAcc.checkPrinter_print(999999999, "1 ตั๋ว/1 รายการอาหาร")
        ' The printer setting comes back as four ';'-separated fields: id, print object,
        ' description and printer name. An empty value, or only separators, means no printer is
        ' configured.
        If check_string_printer <> "" And Trim(check_string_printer) <> ";;;" Then
            result_check_string_printer = check_string_printer.Split(";")
            printerId = result_check_string_printer(0) 'รหัสปริ้นเตอร์ เอาข้างหลัง \ เข้าไปอ้างอิง เพื่อหาชื่อเต็ม
            PrintObj = result_check_string_printer(1) 'order / bill
            printerDesc = result_check_string_printer(2) 'รายละเอียดปริ้น
            PrinterName = result_check_string_printer(3) 'ระบุ printer  ตามที่เครื่องคอม มีการติดตั้ง
            ' A UNC id such as "\\PC1\Kitchen" has its last backslash at index 5. Mid is 1-based,
            ' so start 7 gives "Kitchen" and Mid(id, 3, 3) gives "PC1". An id with no backslash is
            ' a local printer on this host.
            If printerId.IndexOf("\") >= 0 Then
                M_printerName = Mid(printerId, (printerId.LastIndexOf("\") + 2), printerId.Length)
                pc_name = Mid(printerId, 3, (printerId.LastIndexOf("\") - 2))
            Else
                M_printerName = printerId
                pc_name = computerName
            End If

            ' The print object from the setting string is replaced here: it becomes "Bill" only if
            ' printmast lists this printer with printdesc 'Bill', and is empty otherwise.
            Dim sql_billprinter As String = "select printdesc from printmast WHERE  printername = '" & SqlText(M_printerName) & "'and printdesc = 'Bill'"

            Dim dtt As DataTable = ObjAcc.GetDataTable(sql_billprinter, "printer")
            If dtt.Rows.Count > 0 Then
                PrintObj = "Bill"
            Else
                PrintObj = ""
            End If
        Else
            printerId = ""
            PrintObj = ""
            printerDesc = ""
            ' With no configured printer, the label passed to checkPrinter_print is kept as the
            ' printer name and the ticket is tagged with this computer's name.
            PrinterName = "1 ตั๋ว/1 รายการอาหาร"
            PrintObj = ""
            M_printerName = ""
            pc_name = computerName
        End If
        '///////////////////////////////////
        date_check = Format(Now, "dd/MM/yyyy H:mm:ss:fffffff")

        ' The header row is inserted with lot 0. Its lot_set is read back afterwards and not
        ' supplied here.
        strInsert = "insert into PrintList_lot(tablename,lot,pc_name,number_of_doc,order_date,date_check) " & "values('" & SqlText(pass_data.tb_name) & "'," & "0" & ",'" & SqlText(pc_name) & "'," & num_of_doc_need_to_print & ",'" & ObjGen.ChgDate(order_date, 0) & "','" & date_check & "')"
        ObjAcc.ExecScalar_PrintServer(strInsert)
        strSelect = "select max(lot_set) from PrintList_lot where pc_name = '" & SqlText(pc_name) & "' and order_date = '" & ObjGen.ChgDate(order_date, 0) & "' and date_check = '" & date_check & "'"
        max_lot_set = strSelect
        ' Finds the lot_set of the row just inserted by matching pc_name, date and the timestamp
        ' tag. isnull makes the result 0 if no row matches.
        retrieved_lot_set = ObjAcc.ExecScalar_PrintServer("select isnull(max(lot_set),0) from PrintList_lot where pc_name = '" & SqlText(pc_name) & "' and order_date = '" & ObjGen.ChgDate(order_date, 0) & "' and date_check = '" & date_check & "'")
        ' One PrintList line for the dressing item with ordid 0 and type 'D', carrying the
        ' quantity in both ordqty and qty and the lot_set read above. Real_Printer gets the whole
        ' raw printer setting string, because both IIf branches are the same.
        sqlexc = "insert into PrintList (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid,ordcdate,fodgrp,printername,printerid" & _
                 " ,ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name) " & _
                 " values(0,'น้ำจิ้ม','น้ำจิ้ม'," & pass_data.qty & ",'" & SqlText(pass_data.tb_name) & "' " & _
                  " ," & pass_data.lot & ",'" & SqlText(pass_data.tb_name) & "'," & pass_data.lot & ",'" & ObjGen.ChgDate(Now, 0) & "','น้ำจิ้ม' " & _
                 " ,'',0,'ปกติ',0,'D'" & _
                 " ," & pass_data.numof_copy & ",'" & SqlText(pass_data.kit_lang) & "','',0," & pass_data.qty & "," & retrieved_lot_set & ",'" & SqlText(IIf(check_string_printer.IndexOf("\") <> -1, check_string_printer, check_string_printer)) & "','" & SqlText(PrintObj) & "','" & SqlText(pc_name) & "','" & date_check & "','" & SqlText(computerName) & "')"

        ObjAcc.ExecNonquery_PrintServer(sqlexc)

    End Sub


    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Staff without the "billpack" role can still continue once an authorized employee logs
        ' in.
        If ShareValue.CheckRole("billpack", False) Then
            Dim available_for_transaction As Boolean
            available_for_transaction = check_transaction_available()
            If available_for_transaction Then
                PackBill.ShowDialog()
            End If

        Else

            If MsgBox("พนักงานไม่มีสิทธิ์์รวมบิลกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "billpack"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ใช้งานฟังก์ชั่นรวมบิล"
                LogInauthen.ShowDialog()
                ' A non-empty password box after the login dialog closes is taken as a successful
                ' authorization.
                If Not LogInauthen.PasswordTextBox.Text = "" Then
                    Dim available_for_transaction As Boolean
                    available_for_transaction = check_transaction_available()
                    If available_for_transaction Then
                        PackBill.ShowDialog()
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Currently returns True, so the bill-pack dialog opens whenever the role check passes.
    ''' </summary>
    Public Function check_transaction_available() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a SQL string literal, for example
    ''' "O'Neil" becomes "O''Neil".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        'เมื่อบังคับให้เลือกพนักงานเสริฟ     และยังไม่เลือกเลย
        If ShareValue.Force_entry_waiter = "Y" And Me.order_empid = 0 Then
            MsgBox("โปรดเลือกพนักงานรับ order ก่อน")
            EmpList.StartPosition = FormStartPosition.CenterScreen
            EmpList.ShowDialog()
            Me.Text = "Order ของโต๊ะ :" & tb_name
        Else
            SearchFood.ShowDialog()
        End If


    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Row index -1 is the header row, which has no order line to select.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        Call SelGrid(e.RowIndex)

    End Sub


    Private Sub btn_PrintKit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrintKit.Click

        Dim num As Integer

        Try
            ' The table is closed before the count so the check uses this table's current state.
            Me.ObjAcc.close_table(Me.t_name)

            ' Only 'ปกติ' rows are counted. Rows already sent become 'ครัว', so pressing again
            ' reports nothing to print instead of printing twice.
            num = Me.ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & SqlText(t_name) & "'  and ordbillto_lotid = " & Me.lotid & " and ordstat = 'ปกติ'  ")

            If num > 0 Then 'มีรายการที่ต้องสั่งพิมพ์

                If ShareValue.CheckRole("print ticket", False) Then

                    If ShareValue.ActivePrintserver = "Y" Then
                        ' The print key is the table name, or the table name plus "_" and the lot
                        ' when lotid is nonzero (for example "A1" and lot 2 give "A1_2"). It runs
                        ' before the status update, while the rows are still in the 'ปกติ' status
                        ' that is passed to it.
                        Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, Me.t_name + "_" + CStr(Me.lotid), Me.t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                    End If


                    ' Marks the sent rows as 'ครัว' so neither button can send them again.
                    Me.ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & SqlText(Me.t_name) & "' and  ordbillto_lotid= " & Me.lotid & " ")
                    Me.ObjAcc.close_table(Me.tb_name)

                    ' After a successful send the form returns to the table list and closes
                    ' itself.
                    frm_dev_list.Show()
                    Me.Close()

                Else

                    If MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then


                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()

                        If Not LogInauthen.PasswordTextBox.Text = "" Then

                            If ShareValue.ActivePrintserver = "Y" Then
                                Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, Me.t_name + "_" + CStr(Me.lotid), Me.t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                            End If

                            Me.ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & SqlText(Me.t_name) & "' and  ordbillto_lotid= " & Me.lotid & " ")
                            Me.ObjAcc.close_table(Me.tb_name)

                            frm_dev_list.Show()
                            Me.Close()

                        End If

                    End If

                End If

            Else
                ' Also shown when every item was already sent, because those rows no longer match
                ' the count.
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์ออกครัว หรือ ไม่สามารถพิมพ์รายการซ้ำได้จากปุ่มนี้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

        Catch ex As Exception
            ' Any database or dialog error is shown in a message box. If the error happens after
            ' gendata, the status update may not have run.
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Sends the pending items the same way as the kitchen-print button, but stays on this form. It
    ''' does not close the table beforehand.
    ''' </summary>
    Private Sub Btn_HoldPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_HoldPage.Click

        Dim num As Integer
        Try

            num = Me.ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & SqlText(t_name) & "'  and ordbillto_lotid = " & Me.lotid & " and ordstat = 'ปกติ'  ")

            If num > 0 Then

                If ShareValue.CheckRole("print ticket", False) Then

                    If ShareValue.ActivePrintserver = "Y" Then
                        Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, Me.t_name + "_" + CStr(Me.lotid), Me.t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)

                    End If


                    Me.ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & SqlText(Me.t_name) & "' and  ordbillto_lotid= " & Me.lotid & " ")

                    ' Reloads the current order page so the sent items show their new status, then
                    ' clears the entry fields for the next item.
                    BindOrder("Load", page_ord)
                    ClearOrder()

                Else

                    If MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()

                        If Not LogInauthen.PasswordTextBox.Text = "" Then

                            If ShareValue.ActivePrintserver = "Y" Then

                                Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, Me.t_name + "_" + CStr(Me.lotid), Me.t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)

                            End If


                            Me.ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & SqlText(Me.t_name) & "' and  ordbillto_lotid= " & Me.lotid & " ")

                            BindOrder("Load", page_ord)
                            ClearOrder()

                        End If

                    End If

                End If
            Else

                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์ออกครัว หรือ ไม่สามารถพิมพ์รายการซ้ำได้จากปุ่มนี้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

End Class
