Imports System.Data.SqlClient
Imports System.Data
Public Class re_printbill

    ''' <summary>
    ''' Holds the shared instance from MessageMonitorThread2.GetInstance; reprintbill queues the
    ''' bill job on it instead of printing on this form's thread.
    ''' </summary>
    Dim m_MessageMonitorThread As MessageMonitorThread2
    Dim ObjAcc As New Manage.ManageCon
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint
    ''' <summary>
    ''' Header row of the selected bill, loaded by bindsum. billrollback reads its biltblnm and
    ''' billtbllot, so it only refers to the right bill after a selection has run bindsum.
    ''' reprintbill declares a local of the same name, which hides this field there.
    ''' </summary>
    Dim tb_S As New DataTable
    Dim ObjGen As New General
    ''' <summary>
    ''' Set from biltotal in bindsum and sent as the bill total in the reprint job, while t_total
    ''' shows bilbeforetotal; it keeps the value of the last bill summarised.
    ''' </summary>
    Dim tmp_total As Decimal


    ''' <summary>
    ''' Titles the form by database source, zeroes the discount and total boxes and sets fdate to
    ''' the POS date. Assigning fdate.Text raises fdate_TextChanged when the text changes, which
    ''' also calls bindbilid.
    ''' </summary>
    Private Sub re_printbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์บิลซ้ำ"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์บิลซ้ำ"
        End If
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        t_total.Text = "0.00"
        t_disp.Text = "0"
        t_disc.Text = "0.00"
        TextBox3.Text = "0"
        fdate.Text = ShareValue.pos_date
        bindbilid()
        Me.DataGrid_list.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid with the paid order lines of the selected bill. The placeholder check
    ''' keeps CInt away from that text; any other non-numeric text would make CInt throw.
    ''' </summary>
    Sub BindOrder()
        Me.DataGrid_list.Rows.Clear()

        If bilid_tbx.Text <> "โปรดเลือก Bill id" Then
            ' Filters by bill number only, not by fdate, and reads from the history or current
            ' database to match bindbilid.
            Dim strSql As String = "select ordid,ordfnamesp,ordprice,ordqty from ordtrans where ordbill = " & CInt(bilid_tbx.Text) & " and ordstat = 'จ่าย'"
            Dim tb As New DataTable
            If ShareValue.select_database_history = "Y" Then
                tb = ObjAcc.GetDataTableHis(strSql, "")
            Else
                tb = ObjAcc.GetDataTable(strSql, "")
            End If
            If tb.Rows.Count > 0 Then
                For r As Integer = 0 To tb.Rows.Count - 1
                    DataGrid_list.Rows.Add()
                    ' The row count taken right after Add numbers rows from 1, so the third order
                    ' line gets index 3.
                    Me.DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("index").Value = DataGrid_list.Rows.Count
                    Me.DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordid").Value = tb.Rows(r).Item("ordid")
                    Me.DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = tb.Rows(r).Item("ordfnamesp")
                    Me.DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordprice").Value = tb.Rows(r).Item("ordprice")
                    Me.DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordqty").Value = tb.Rows(r).Item("ordqty")
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Lists the distinct paid bill ids for fdate after a placeholder entry. SQL Server style 112
    ''' renders pos_date as yyyymmdd, so ObjGen.ChgDate(fdate.Text, 2) has to yield that same form
    ''' for any rows to match. On error the message and stack trace are shown, and the list keeps
    ''' whatever was added before the failure.
    ''' </summary>
    Sub bindbilid()
        Me.bilid_tbx.Items.Clear()
        Me.bilid_tbx.Items.Add("โปรดเลือก Bill id")
        Dim strSqlbilid As String = "select distinct billid from billctrl where bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) = '" + ObjGen.ChgDate(fdate.Text, 2) + "' "
        Dim tb As New DataTable
        Try

            If ShareValue.select_database_history = "Y" Then
                tb = ObjAcc.GetDataTableHis(strSqlbilid, "")
            Else
                tb = ObjAcc.GetDataTable(strSqlbilid, "")
            End If
            For i As Integer = 0 To tb.Rows.Count - 1
                Me.bilid_tbx.Items.Add(tb.Rows(i).Item("billid"))
            Next
            ' Selecting the placeholder raises SelectedIndexChanged, but the handler skips it, so
            ' the grid and totals are not cleared here.
            Me.bilid_tbx.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error")
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Loads the header of the selected bill for fdate into the discount, total and status boxes.
    ''' When no row matches, every box keeps the value from the previous bill.
    ''' </summary>
    Sub bindsum()
        Dim strBill As String
        If (bilid_tbx.Text <> "โปรดเลือก Bill id") Then

            strBill = "select billid,bilbeforetotal,biltotal,bildiscountp,bildiscountc,bilstatus,billtbllot,biltblnm,bildiscountpm,biltblnm,bildiscountp_amount,bildiscountpm_amount " + _
                        "from billctrl where (bilstatus = 'จ่าย') and billid = " & CInt(bilid_tbx.Text) & " and convert(varchar(30),billctrl.pos_date,112) = '" + ObjGen.ChgDate(fdate.Text, 2) + "' "


            If ShareValue.select_database_history = "Y" Then
                tb_S = ObjAcc.GetDataTableHis(strBill, "")
            Else
                tb_S = ObjAcc.GetDataTable(strBill, "")
            End If

            If tb_S.Rows.Count > 0 Then
                t_disp.Text = tb_S.Rows(0).Item("bildiscountp")
                t_disc.Text = tb_S.Rows(0).Item("bildiscountc")
                t_total.Text = tb_S.Rows(0).Item("bilbeforetotal")
                t_status.Text = tb_S.Rows(0).Item("bilstatus")

                tmp_total = tb_S.Rows(0).Item("biltotal")
                ' CheckNull puts 0 in the box when the column is null.
                TextBox1.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountp_amount"), 0)
                TextBox2.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm_amount"), 0)
                TextBox3.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm"), 0)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Shares its logic with SelectionChangeCommitted, so one pick by the user can load the grid
    ''' and totals twice. And does not short-circuit, so all three tests run; CheckNull keeps a null
    ''' text from failing.
    ''' </summary>
    Private Sub bilid_tbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bilid_tbx.SelectedIndexChanged
        If bilid_tbx.SelectedIndex > -1 And ObjGen.CheckNull(bilid_tbx.Text, "") <> "" And ObjGen.CheckNull(bilid_tbx.Text, "") <> "โปรดเลือก Bill id" Then
            BindOrder()
            bindsum()
        End If
    End Sub

    ''' <summary>
    ''' Reprints at once for a user with the role. Otherwise, after OK, LogInauthen is shown for an
    ''' authorised user, and the reprint goes ahead if its password box holds any text once the
    ''' dialog returns.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Cursor = Cursors.WaitCursor
        If CheckRole("re-print bill", False) = True Then
            reprintbill()

        Else
            If MsgBox("พนักงานไม่มีสิทธิ์์พิมพ์บิลซ้ำได้ กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                LogInauthen.type = "re-print bill"
                LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์พิมพ์บิลซ้ำได้"
                LogInauthen.ShowDialog()
                If LogInauthen.PasswordTextBox.Text <> "" Then
                    reprintbill()
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the bill header again for fdate, finds the bill printer, and queues a reprint job only
    ''' when that printer is installed on this machine.
    ''' </summary>
    Sub reprintbill()
        If bilid_tbx.Text <> "โปรดเลือก Bill id" Then

            Dim strtb As String

            strtb = "select biltblnm,billtbllot,bildiscountpm,memid,bildiscountp_amount,bildiscountpm_amount from billctrl " + _
                    "where bilstatus = 'จ่าย' and convert(varchar(30),billctrl.pos_date,112) = '" + ObjGen.ChgDate(fdate.Text, 2) + "' " + _
                    "  and billid = " & CInt(bilid_tbx.Text)

            ' Local table; the field that billrollback reads is not changed here.
            Dim tb_S As New DataTable
            Dim bilcusid As String = ""
            Dim bilcuslot As Integer = 0
            ' Takes memid, not a discount, and is passed in that position of the job.
            Dim billttdis_m As String = CStr(0)
            Dim bilttdisperM As Integer = 0
            Dim bilttdis_m_amount As Integer = 0
            Dim bilttdisp_amount As Integer = 0
            If ShareValue.select_database_history = "Y" Then
                tb_S = ObjAcc.GetDataTableHis(strtb, "")
            Else
                tb_S = ObjAcc.GetDataTable(strtb, "")
            End If
            If tb_S.Rows.Count > 0 Then
                bilcusid = ObjGen.CheckNull(tb_S.Rows(0).Item("biltblnm"), bilcusid)
                bilcuslot = ObjGen.CheckNull(tb_S.Rows(0).Item("billtbllot"), bilcuslot)
                billttdis_m = ObjGen.CheckNull(tb_S.Rows(0).Item("memid"), billttdis_m)
                bilttdisperM = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm"), bilttdisperM)
                bilttdisp_amount = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountp_amount"), bilttdisp_amount)
                bilttdis_m_amount = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm_amount"), bilttdis_m_amount)

            End If

            ' Always read from the current database, even when bills come from history.
            Dim strsql3 As String = "select Printername,pcname from printmast where printdesc ='Bill'"
            Dim tb3 As New DataTable
            tb3 = ObjAcc.GetDataTable(strsql3, "")
            Dim tmp_pcn As String = ""
            Dim tmp_pname As String = ""
            Dim enableprint As String = "N"
            tmp_pcn = System.Net.Dns.GetHostName()
            Dim cp1 As String = ""
            Dim cp2 As String = ""
            Dim cp3 As String = ""

            ' With no printmast row, cp1 to cp3 stay empty, so normally no printer matches and the
            ' not-installed message appears.
            If tb3.Rows.Count > 0 Then

                tmp_pcn = tb3.Rows(0).Item("pcname")
                ' A printer on this PC is matched by its bare name; otherwise by UNC path in three
                ' casings. Example: pcname "Pc01" and printer "P1" give "\\Pc01\P1", "\\PC01\P1"
                ' and "\\pc01\P1".
                If tmp_pcn = System.Net.Dns.GetHostName() Then

                    tmp_pcn = ""
                    cp1 = tb3.Rows(0).Item("Printername")
                    cp2 = tb3.Rows(0).Item("Printername")
                    cp3 = tb3.Rows(0).Item("Printername")
                Else
                    cp1 = "\\" + tmp_pcn + "\" & tb3.Rows(0).Item("Printername")
                    cp2 = "\\" + tmp_pcn.ToUpper + "\" & tb3.Rows(0).Item("Printername")
                    cp3 = "\\" + tmp_pcn.ToLower + "\" & tb3.Rows(0).Item("Printername")
                End If

            End If

            ' Stops at the first installed printer equal to any of the three names; enableprint
            ' then only records whether a match was found.
            For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                ' เลือก Printer เอง
                tmp_pname = strPrinter

                If cp1 = tmp_pname OrElse cp2 = tmp_pname Then
                    enableprint = "Y"
                    Exit For
                ElseIf cp3 = tmp_pname Then
                    enableprint = "Y"
                    Exit For
                Else
                    enableprint = "N"
                End If
            Next

            If enableprint = "Y" Then
                m_MessageMonitorThread = MessageMonitorThread2.GetInstance
                ' t_disp, t_disc and tmp_total come from bindsum, not from the query above. The
                ' service charge percent is sent only when SV_Charge is "Y", else 0, and CInt
                ' rounds Vat_Percent to a whole number.
                m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("บิลซ้ำ", "จ่าย", bilid_tbx.Text, t_disp.Text, t_disc.Text, tmp_total, bilcusid, bilcuslot, billttdis_m, bilttdisperM, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), CInt(ShareValue.Vat_Percent), ShareValue.Bill_copy, ShareValue.Bill_language, ShareValue.Vat_Type, "", 0, 0, 0, 0, 0, 0, "", "", "", "", bilttdisp_amount, bilttdis_m_amount, 0, 0, fdate.Text))
                ' Confirms only that the job was queued, not that it printed.
                MsgBox("สั่งพิมพ์เรียบร้อย")
            Else
                MsgBox("เครื่องพิมพ์สำหรับพิมพ์รายงานไม่ได้ถูกติดตั้ง")
            End If

        Else
            ' The caller also restores the cursor after this returns.
            Me.Cursor = Cursors.Default
            MsgBox("โปรดเลือก Bill id ก่อน")


        End If
    End Sub
    ''' <summary>
    ''' Runs billrollback only when MainMenu.AllowRole grants the rollback role.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If MainMenu.AllowRole("rollback bill status", "ถอยสถานะบิลกลับเป็นสถานะก่อนเช็คบิล") Then
            billrollback()
        End If
    End Sub
    ''' <summary>
    ''' Takes a paid bill of today's POS date back to the status before check bill: its stock comes
    ''' back, the bill is voided the way a cancelled bill is, its lines return to the table
    ''' (kitchen or served, as Order_Bill_Cancel does), its lot reopens and its sale entry in
    ''' Accounting is voided (status D).
    ''' </summary>
    Sub billrollback()
        If bilid_tbx.Text = "โปรดเลือก Bill id" Then
            MsgBox("โปรดเลือก Bill id ก่อน")
        ElseIf ShareValue.select_database_history = "Y" OrElse ObjGen.ChgDate(fdate.Text, 2) <> ObjGen.ChgDate(ShareValue.pos_date, 2) Then
            MsgBox("ถอยสถานะบิลกลับได้เฉพาะบิลของวันนี้ในฐานข้อมูลปัจจุบัน")
        Else
            Dim billid As Integer = CInt(bilid_tbx.Text)
            ' Returns the bill's stock before any status changes.
            ObjAcc.stock(billid, "in")
            ' The bilstatus test limits the update to a bill still paid; parameters fill @p0 to
            ' @p2 in order.
            ObjAcc.ExecNonquery("update billctrl set bilstatus = 'ยกเลิก', bilcclrs = 'ถอยสถานะบิลกลับ', bilccldt = @p0, bilcclnm = @p1 where billid = @p2 and bilstatus = 'จ่าย'", ObjGen.ChgDate(CStr(Now), 0), CStr(ShareValue.UserDetail(0)), billid)
            ' Lines marked as billed before serving go back to the kitchen status.
            ObjAcc.ExecNonquery("update ordtrans set ordstat = 'ครัว' where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordstat = 'จ่าย' and ordbill = @p0", billid)
            ' All other paid lines go to the served status; the null test is needed because <>
            ' never matches a null memo1 in SQL.
            ObjAcc.ExecNonquery("update ordtrans set ordstat = 'ส่ง' where (memo1 <> 'สั่งเช็คบิลก่อนออกของ' or memo1 is null) and ordstat = 'จ่าย' and ordbill = @p0", billid)
            ' Table name and lot come from the tb_S field, that is, the bill last loaded by
            ' bindsum; the lot is reopened only if it is in status D.
            ObjAcc.ExecNonquery("update tblsplit set Lot_status = 'A' where Lot_tblname = @p0 and Lotnum = @p1 and Lot_status = 'D'", tb_S.Rows(0).Item("biltblnm"), tb_S.Rows(0).Item("billtbllot"))
            ' The sale entry is found by exact Remark text, the prefix joined with the bill id.
            ObjAcc.ExecNonquery("update Accounting set Status = 'D' where ItemName = 'ยอดขาย' and Remark = @p0", "หมายเลขบิล :" & billid)
            MsgBox("ถอยสถานะบิลกลับเรียบร้อย")
            ' The rolled-back bill is no longer paid, so it drops out of the list; the totals
            ' boxes keep their old values.
            bindbilid()
            Me.DataGrid_list.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Closes this form and shadow_frm, then shows MainMenu again.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub


    ''' <summary>
    ''' Each change of date rebuilds the bill list for the new day.
    ''' </summary>
    Private Sub fdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fdate.TextChanged
        bindbilid()
    End Sub

    ''' <summary>
    ''' Same check and loading as SelectedIndexChanged.
    ''' </summary>
    Private Sub bilid_tbx_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles bilid_tbx.SelectionChangeCommitted
        If bilid_tbx.SelectedIndex > -1 And ObjGen.CheckNull(bilid_tbx.Text, "") <> "" And ObjGen.CheckNull(bilid_tbx.Text, "") <> "โปรดเลือก Bill id" Then
            BindOrder()
            bindsum()
        End If
    End Sub


End Class
