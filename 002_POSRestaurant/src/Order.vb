Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Threading
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.IO
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form
    Dim page_ord As Integer
    Public lotid As Integer
    Public t_name As String


    ''' <summary>
    ''' Asks for a customer count through the shared Calculator dialog and stores it on the open
    ''' tbCustNum row of this table; a value of 0 leaves the row unchanged.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        Dim UpdateqTotal As String = ""
        Calculator.type = "123"
        Calculator.ShowDialog()
        ' The dialog's text is converted and compared numerically, so both the test and the CInt
        ' below need the dialog to leave a number in TextBox1.
        If Calculator.TextBox1.Text <> 0 Then
            Dim custCount As Integer = CInt(Calculator.TextBox1.Text)
            ' The WHERE clause rebuilds the table key the same way the rest of the form does:
            ' tablename "A5" with tablelot 2 becomes "A5_2", and with tablelot 0 it stays "A5", so
            ' it must equal tb_name exactly. Only rows with Status 'Open' are updated.
            UpdateqTotal = "update tbCustNum set NumberofCust= " & custCount.ToString(Globalization.CultureInfo.InvariantCulture) & " where CASE WHEN tablelot <> 0 THEN  cast(tablename as varchar)+'_'+ cast(tablelot as varchar) ELSE tablename END = '" & Replace(tb_name, "'", "''") & "' and Status =  'Open'"
            If ObjAcc.ExecNonquery(UpdateqTotal) = True Then
                MessageBox.Show("บักทึกข้อมูลเรียบร้อย!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        ' Calculator is a shared form, so its type is cleared here to stop the "123" mode carrying
        ' over to the next caller.
        Calculator.type = ""

    End Sub

    ''' <summary>
    ''' Asks for a quantity of the fixed sauce item and queues one kitchen ticket for it through
    ''' preparedata_dressing, using this form's t_name and lotid.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Calculator.type = "123"
        Calculator.ShowDialog()
        If Calculator.TextBox1.Text <> 0 Then
            ' The Text value is converted implicitly to the Integer qty parameter.
            preparedata_dressing(t_name, lotid, Calculator.TextBox1.Text)
            Calculator.Close()
            MessageBox.Show("สั่งพิมพ์เข้าครัวเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Calculator.type = ""


    End Sub


    ''' <summary>
    ''' Takes a snapshot of the arguments and of ShareValue's ticket copy count and language in a
    ''' ThreadParams_dressing, then does the database work on a new thread. IsBackground = False
    ''' makes it a foreground thread, so the process stays alive until the print rows are written.
    ''' </summary>
    Private Sub preparedata_dressing(ByVal C_t_name As String, ByVal c_lot As Integer, ByVal c_qty As Integer)

        Dim oThread As System.Threading.Thread
        Dim P As New ThreadParams_dressing(C_t_name, c_lot, c_qty, ShareValue.Ticket_copy, ShareValue.Ticket_language)
        oThread = New Thread(New ParameterizedThreadStart(AddressOf preparedata_dressing_thraed))
        oThread.Name = "This Thread's print dressing"
        oThread.IsBackground = False
        oThread.Start(P)

    End Sub

    ''' <summary>
    ''' Writes one PrintList_lot header and one PrintList row for the sauce ticket into the print
    ''' server database. The header's lot_set is then read back and stored on the detail row to link
    ''' the two.
    ''' </summary>
    Private Sub preparedata_dressing_thraed(ByVal Param As Object)

        Dim tmpArr() As String
        Dim invstr_lar As String = ";;;"
        Dim m_real_printer As String
        Dim pc_name As String = ""
        Dim pr_k As Integer
        Dim lotseq_print As Integer
        Dim localTime As String
        Dim pr_to_use2 As String = ""
        Dim SqlUpdate As String = ""
        Dim m_print_printer As String = ""
        Dim m_real_fodgrp As String = ""
        Dim m_real_BEP As String = ""
        Dim m_real_Print_Name As String = ""
        Dim m_real_ordgroup As String = ""
        Dim m_real_ordreason As String = ""

        Dim pc_local As String = ""
        Dim Insert_service_report As String = ""

        Dim SqlInsert As String = ""

        Dim Param1 = DirectCast(Param, ThreadParams_dressing)
        pc_name = Net.Dns.GetHostName
        m_real_BEP = "Y"
        lotseq_print = 0
        localTime = Format(Now(), "dd/MM/yyyy")
        pr_to_use2 = ""
        m_real_printer = ""
        lotseq_print = 1
        ' checkPrinter_print returns the fields "printer;fodgrp;BEP;reason", and ";;;" means all
        ' of them are empty.
        invstr_lar = ObjAcc.checkPrinter_print(999999999, "1 ตั๋ว/1 รายการอาหาร")
        If invstr_lar <> "" AndAlso Trim(invstr_lar) <> ";;;" Then
            ' The indexes below assume the string splits into at least four parts.
            tmpArr = invstr_lar.Split(New Char() {";"c})
            m_print_printer = tmpArr(0)
            m_real_fodgrp = tmpArr(1)
            m_real_BEP = tmpArr(2)
            m_real_ordreason = tmpArr(3)
            ' For a UNC name such as "\\PC1\P1", LastIndexOf gives 5 (zero-based). Mid is
            ' one-based, so starting at 5+2=7 gives "P1", and Mid(s, 3, 5-2) gives host "PC1". A
            ' name without a backslash is treated as a printer on this machine.
            If m_print_printer.IndexOf("\") >= 0 Then  ' Case Network printer
                m_real_Print_Name = Mid(m_print_printer, (m_print_printer.LastIndexOf("\") + 2), m_print_printer.Length)
                pc_local = Mid(m_print_printer, 3, (m_print_printer.LastIndexOf("\") - 2))
            Else  'Case Printer Local
                m_real_Print_Name = m_print_printer
                pc_local = pc_name
            End If

            Dim sqlcheck As String
            ' When the printer is registered in printmast with printdesc 'Bill', the detail row's
            ' Print_obj is set to "Bill".
            sqlcheck = "select printdesc from printmast WHERE  printername = '" & Replace(m_real_Print_Name, "'", "''") & "'and printdesc = 'Bill'"
            Dim dtrCheck As DataTable = ObjAcc.GetDataTable(sqlcheck, "printer")

            If dtrCheck.Rows.Count > 0 Then
                m_real_ordgroup = "Bill"
            Else
                m_real_ordgroup = ""
            End If

        Else
            ' With no printer configured, the row is still written, with empty printer fields and
            ' this host as pc_local.
            m_print_printer = ""
            m_real_fodgrp = ""
            m_real_BEP = ""
            m_real_ordreason = "1 ตั๋ว/1 รายการอาหาร"
            m_real_ordgroup = ""
            m_real_Print_Name = ""
            pc_local = pc_name
        End If

        ' The timestamp has seven fractional-second digits. It works as a per-insert token: the
        ' SELECT below filters on it in date_check to find the header row just inserted.
        pr_to_use2 = Format(Now(), "dd/MM/yyyy H:mm:ss:fffffff")
        ' The header is written with lot 0 and number_of_doc 1. lot_set is not in the column list,
        ' so the database supplies its value.
        Insert_service_report = "insert into PrintList_lot(tablename,lot,pc_name,number_of_doc,order_date,date_check) values('" & Replace(Param1.tb_name, "'", "''") & "',0,'" & Replace(pc_local, "'", "''") & "'," & lotseq_print & ",'" & _
            ObjGen.ChgDate(localTime, 0) & "','" & pr_to_use2 & "')"
        ObjAcc.ExecScalar_PrintServer(Insert_service_report)
        Dim max_lot As String
        max_lot = "select max(lot_set) from PrintList_lot where pc_name = '" & Replace(pc_local, "'", "''") & "' and order_date = '" & ObjGen.ChgDate(localTime, 0) & "' and date_check = '" & pr_to_use2 & "'"
        ' isnull makes pr_k 0 when no matching header is found, and the detail row is then linked
        ' to lot_set 0.
        pr_k = ObjAcc.ExecScalar_PrintServer("select isnull(max(lot_set),0) from PrintList_lot where pc_name = '" & Replace(pc_local, "'", "''") & "' and order_date = '" & ObjGen.ChgDate(localTime, 0) & "' and date_check = '" & pr_to_use2 & "'")

        ' The item name, food group, status 'ปกติ' and ordtype 'D' are fixed. qty goes into both
        ' ordqty and qty. Real_Printer stores the raw printer string from checkPrinter_print.
        ' pc_name receives the printer's host, and POS_name receives this machine's name.
        SqlInsert = "insert into PrintList (ordid,ordfname,ordfnamesp,ordqty, ordtableno, ordlot, ordbillto, ordbillto_lotid," _
            & "ordcdate,fodgrp,printername,printerid " _
            & ",ordstat,ordfood,ordtype,numofcopy,kit_lang,reason_var,old_oid,qty,lot_set,Real_Printer,Print_obj,pc_name,date_check,POS_name) " _
            & " values(0,'น้ำจิ้ม','น้ำจิ้ม'," & Param1.qty & ",'" & Replace(Param1.tb_name, "'", "''") & "' " _
            & " ," & Param1.lot & ",'" & Replace(Param1.tb_name, "'", "''") & "'," & Param1.lot & ",'" & ObjGen.ChgDate(Now, 0) & "','น้ำจิ้ม' " _
            & " ,'',0,'ปกติ',0,'D'" _
            & " ," & Param1.numof_copy & ",'" & Replace(Param1.kit_lang, "'", "''") & "','',0," & Param1.qty & "," & pr_k & ",'" & Replace(IIf(invstr_lar.IndexOf("\") <> -1, invstr_lar, invstr_lar), "'", "''") & "','" & m_real_ordgroup & "','" & Replace(pc_local, "'", "''") & "','" & pr_to_use2 & "','" & Replace(pc_name, "'", "''") & "')"

        ObjAcc.ExecNonquery_PrintServer(SqlInsert)


    End Sub

    ''' <summary>
    ''' Opens PackBill when the user holds the "billpack" role. Otherwise it offers a LogInauthen
    ''' prompt, and the only check made here is that the password box is not empty after the dialog
    ''' closes.
    ''' </summary>
    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        If ShareValue.CheckRole("billpack", False) = True Then
            If check_transaction_available() = True Then
                PackBill.ShowDialog()
            End If
        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์รวมบิลกรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "billpack"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ใช้งานฟังก์ชั่นรวมบิล"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    If check_transaction_available() = True Then
                        PackBill.ShowDialog()
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True unconditionally, so every caller goes on to open PackBill.
    ''' </summary>
    Public Function check_transaction_available() As Boolean

        Return True
    End Function
    ''' <summary>
    ''' When waiter entry is forced and no order employee is set yet, only the employee picker is
    ''' shown. The user has to click again to reach SearchFood.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        If ShareValue.Force_entry_waiter = "Y" And order_empid = 0 Then
            MsgBox("โปรดเลือกพนักงานรับ order ก่อน")
            EmpList.StartPosition = FormStartPosition.CenterScreen
            EmpList.ShowDialog()
            Me.Text = "Order ของโต๊ะ :" & tb_name
        Else
            SearchFood.ShowDialog()
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' RowIndex -1 is the column header row, which has no order line to select.
        If e.RowIndex <> -1 Then
            SelGrid(e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Sends every 'ปกติ' line of this bill to the kitchen, marks those lines 'ครัว' so the count
    ''' query no longer finds them, and then returns to Table_frm. That status change is why a
    ''' second press reports that there is nothing to print.
    ''' </summary>
    Private Sub btn_PrintKit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrintKit.Click
        Dim ct As Integer
        Try
            ObjAcc.close_table(tb_name)
            ' The count is taken only over lines still in 'ปกติ' status for this t_name and lotid
            ' pair.
            ct = ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & Replace(t_name, "'", "''") & "'  and ordbillto_lotid = " & lotid & " and ordstat = 'ปกติ'  ")
            If ct > 0 Then
                If ShareValue.CheckRole("print ticket", False) = True Then
                    If ShareValue.ActivePrintserver = "Y" Then
                        ' gendata gets the bill key "t_name_lotid", for example "A5_3", or the
                        ' plain t_name when lotid is 0. Tickets are generated only when the print
                        ' server is active, but the status update below runs either way.
                        Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, t_name & "_" & lotid, t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                    End If
                    ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")
                    ObjAcc.close_table(tb_name)
                    Table_frm.Show()
                    Me.Close()
                Else

                    If MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            If ShareValue.ActivePrintserver = "Y" Then
                                Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, t_name & "_" & lotid, t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                            End If
                            ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")
                            ObjAcc.close_table(tb_name)
                            Table_frm.Show()
                            Me.Close()
                        End If
                    End If

                End If
            Else
                MessageBox.Show("ไม่มีข้อมูลสำหรับพิมพ์ออกครัว หรือ ไม่สามารถพิมพ์รายการซ้ำได้จากปุ่มนี้!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            ' Any step already finished, such as ticket generation, stays done when a later step
            ' throws. Only the message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same kitchen send as btn_PrintKit_Click but keeps the form open: it reloads the
    ''' grid at page_ord and clears the entry fields instead of closing the table.
    ''' </summary>
    Private Sub Btn_HoldPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_HoldPage.Click
        Dim ct As Integer
        Try


            ct = ObjAcc.ExecScalar("select count(*) as cnt from ordtrans WHERE ordbillto = '" & Replace(t_name, "'", "''") & "'  and ordbillto_lotid = " & lotid & " and ordstat = 'ปกติ'  ")
            If ct > 0 Then

                If ShareValue.CheckRole("print ticket", False) = True Then
                    If ShareValue.ActivePrintserver = "Y" Then

                        Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, t_name & "_" & lotid, t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                    End If
                    ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")

                    ' The reload has to come after the status update so the grid shows the lines
                    ' as 'ครัว'.
                    BindOrder("Load", page_ord)
                    ClearOrder()
                Else
                    If MsgBox("พนักงานไม่มีสิทธิ์์พิมครัว กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์ครัว"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            If ShareValue.ActivePrintserver = "Y" Then
                                Prapare_data.gendata(0, "", "ปกติ", 0, IIf(lotid <> 0, t_name & "_" & lotid, t_name), "", ShareValue.Ticket_copy, ShareValue.Ticket_language, 0)
                            End If
                            ObjAcc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & Replace(t_name, "'", "''") & "' and  ordbillto_lotid= " & lotid & " ")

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


''' <summary>
''' Shared helpers that rewrite appSettings values directly in XML config files. Each entry is
''' expected to keep its key in the first attribute and its value in the second, the order used by
''' add key/value.
''' </summary>
Public Class AppConfigFileSettings
    ' config file path: MachineName\AppName.exe.config
    Public Shared Sub UpdateAppSettings(ByVal KeyName As String, ByVal KeyValue As String)
        Dim configDoc As New Xml.XmlDocument
        ' With the resolver set to Nothing, external DTDs and entities are not fetched while
        ' loading.
        configDoc.XmlResolver = Nothing
        configDoc.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        ' Every appSettings entry whose key matches is overwritten. A missing key is not added,
        ' and the file is saved even when nothing changed.
        For Each xmlElement As Xml.XmlNode In configDoc.DocumentElement
            If xmlElement.Name = "appSettings" Then
                For Each xmlConfigElement As Xml.XmlNode In xmlElement.ChildNodes
                    ' The NodeType check skips comments and other non-element children before
                    ' Attributes is indexed.
                    If xmlConfigElement.NodeType = Xml.XmlNodeType.Element AndAlso xmlConfigElement.Attributes(0).Value = KeyName Then
                        xmlConfigElement.Attributes(1).Value = KeyValue
                    End If
                Next
            End If
        Next
        configDoc.Save(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub
    ' config file path: MachineName\AppName.exe.config
    Public Shared Sub UpdateAppSettings_CopyfromServer(ByVal KeyName As String)
        Dim configDoc_s As New Xml.XmlDocument
        configDoc_s.XmlResolver = Nothing
        configDoc_s.Load(ShareValue.ServerName)

        Dim configDoc_clt As New Xml.XmlDocument
        configDoc_clt.XmlResolver = Nothing
        configDoc_clt.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        For Each xmlElement_server As Xml.XmlElement In configDoc_s.DocumentElement
            If xmlElement_server.Name = "appSettings" Then
                For Each xmlConfigElement_server As Xml.XmlNode In xmlElement_server.ChildNodes
                    If xmlConfigElement_server.Attributes(0).Value = KeyName Then

                        ' The client document is scanned again for each matching server entry, so
                        ' the last server entry with that key decides the final value.
                        For Each xmlElement1 As Xml.XmlElement In configDoc_clt.DocumentElement
                            If xmlElement1.Name = "appSettings" Then
                                For Each xmlConfigElement As Xml.XmlNode In xmlElement1.ChildNodes
                                    If xmlConfigElement.Attributes(0).Value = KeyName Then
                                        xmlConfigElement.Attributes(1).Value = xmlConfigElement_server.Attributes(1).Value
                                        ShareValue.SetParameter(KeyName, xmlConfigElement_server.Attributes(1).Value)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next
        configDoc_clt.Save(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub
    ''' <summary>
    ''' Same as UpdateAppSettings, but it edits the print server's config at a fixed path rather
    ''' than this application's own config.
    ''' </summary>
    Public Shared Sub UpdateAppSettings_PrintServer(ByVal KeyName As String, ByVal KeyValue As String)
        Dim configDoc As New Xml.XmlDocument
        configDoc.XmlResolver = Nothing
        configDoc.Load("D:\PPOS\Config\Print_Server\ManagePrint.exe.config")
        For Each xmlElement As Xml.XmlNode In configDoc.DocumentElement
            If xmlElement.Name = "appSettings" Then
                For Each xmlConfigElement As Xml.XmlNode In xmlElement.ChildNodes
                    If xmlConfigElement.NodeType = Xml.XmlNodeType.Element AndAlso xmlConfigElement.Attributes(0).Value = KeyName Then
                        xmlConfigElement.Attributes(1).Value = KeyValue
                    End If
                Next
            End If
        Next
        configDoc.Save("D:\PPOS\Config\Print_Server\ManagePrint.exe.config")
    End Sub
End Class
