Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the bill form for this table and the tables merged under it, but only when at least
    ''' one countable item has reached the kitchen.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' print all bill
        Dim bill As String = ""
        Dim billstatementt As String
        billstatementt = ""
        Dim dt As New DataTable
        Dim otid As Integer
        Dim i As Integer
        ' Collects the active IncludeBill rows where this table is the parent, leaving out its
        ' self-link; the name is inserted without quote doubling.
        bill = "select tableno_child,tablelot_child,id from IncludeBill where  tableno_parent='" & t_name & "' and tablelot_parent = " & lotid & " and status in ('A','H') and " & _
        "(tableno_child <> '" & t_name & "' or tablelot_child <> " & lotid & ")"
        dt = ObjAcc.GetDataTable(bill, "")

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If i = 0 Then
                    ' Each child key is prefixed by its IncludeBill id to match the query below,
                    ' which puts packbill_id in front of the billed table. Example: t_name "5",
                    ' lot 0, child id 12, table "7", lot 2 give '5','127_2'. A row with
                    ' packbill_id 12, ordbillto 7 and lot 2 builds 127_2 and matches, and the
                    ' parent's own rows need packbill_id 0 to build plain 5.
                    billstatementt = ("'" & IIf(lotid = 0, t_name, t_name & "_" & lotid) & "','" & dt.Rows(i)("id") & IIf(dt.Rows(i)("tablelot_child") = 0, dt.Rows(i)("tableno_child"), dt.Rows(i)("tableno_child") & "_" & dt.Rows(i)("tablelot_child")) & "'")
                Else
                    billstatementt = billstatementt & ",'" & dt.Rows(i)("id") & IIf(dt.Rows(i)("tablelot_child") = 0, dt.Rows(i)("tableno_child"), dt.Rows(i)("tableno_child") & "_" & dt.Rows(i)("tablelot_child")) & "'"
                End If
            Next
        Else
            ' Without merged tables, only this table's key is used.
            billstatementt = ("'" & IIf(lotid = 0, t_name, t_name & "_" & lotid) & "'")
        End If
        bill = ""
        ' Counts lines in kitchen or sent status, joined to the food and group tables so that
        ' lines in the dipping-sauce group ('น้ำจิ้ม') are left out.
        bill = "select count(*) as cnt FROM ordtrans INNER JOIN (fodmast INNER JOIN foodgrp ON fodmast.grpid = foodgrp.grpid) ON ordtrans.ordfood = fodmast.fodid  WHERE CASE when packbill_id <> 0  THEN cast(packbill_id as varchar)  ELSE cast('' as varchar) END+CASE WHEN ordbillto_lotid = 0 THEN cast(ordbillto as varchar) ELSE cast(ordbillto as varchar)+'_'+cast(ordbillto_lotid as varchar) END   in (" & billstatementt & ") and ordstat in ('ครัว','ส่ง') " & _
        " and grpdesc <> 'น้ำจิ้ม' "
        ' A bill is offered only when this count is above zero.
        otid = ObjAcc.ExecScalar(bill)

        If otid > 0 Then
            ' Needs the print bill role or an override login.
            If CheckRole("print bill", False) = True Then
                ' The form follows the screen size: 1280 wide and under 1024 high uses Order_Bill,
                ' and narrower and under 1024 high uses Order_Bill1 (e.g. 1024x768). Everything
                ' else uses Order_Bill.
                If ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight < 1024 Then
                    Order_Bill.tbname = t_name
                    Order_Bill.lot = lotid
                    Order_Bill.Show()
                ElseIf ShareValue.screenWidth < 1280 AndAlso ShareValue.screenHeight < 1024 Then
                    Order_Bill1.tbname = t_name
                    Order_Bill1.lot = lotid
                    Order_Bill1.Show()
                Else
                    Order_Bill.tbname = t_name
                    Order_Bill.lot = lotid
                    Order_Bill.Show()
                End If
                ' The order form closes once the bill form is open.
                Me.Close()
            Else
                '------------------------------------------------------------------------ Authentication
                If MsgBox("พนักงานไม่มีสิทธิ์์เช็คบิลกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    LogInauthen.type = "print bill"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์เช็คบิล"
                    LogInauthen.ShowDialog()
                    If LogInauthen.PasswordTextBox.Text <> "" Then
                        If ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight < 1024 Then
                            Order_Bill.tbname = t_name
                            Order_Bill.lot = lotid
                            Order_Bill.Show()
                        ElseIf ShareValue.screenWidth < 1280 AndAlso ShareValue.screenHeight < 1024 Then
                            Order_Bill1.tbname = t_name
                            Order_Bill1.lot = lotid
                            Order_Bill1.Show()
                        Else
                            Order_Bill.tbname = t_name
                            Order_Bill.lot = lotid
                            Order_Bill.Show()
                        End If
                        Me.Close()
                    End If
                End If
                '------------------------------------------------------------------------ Authentication
            End If
        Else
            MsgBox("ไม่มีข้อมูลสำหรับออกบิล")
        End If
    End Sub

    ''' <summary>
    ''' Opens bill cancellation when this table and lot have an unfinished bill, meaning bilstatus
    ''' is null or empty.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' check table status if table is bill cancel
        Dim Bilsql As String
        ' Bills are read in billid order, oldest first.
        Bilsql = "select * from billctrl where (bilstatus is null or bilstatus = '') and biltblnm = '" & t_name & "' and billtbllot = " & lotid & " order by billid"
        Dim bildata As DataTable
        bildata = ObjAcc.GetDataTable(Bilsql, "")
        If bildata.Rows.Count > 0 Then
            If CheckRole("cancel bill", False) = True Then
                ' The cancel form records the current user as the employee; after an override it
                ' records the authorising employee from UserAuthen.
                Order_Bill_Cancel.tbname = t_name
                Order_Bill_Cancel.lot = lotid
                Order_Bill_Cancel.empid = ShareValue.UserDetail(0)
                ' Show does not wait, so FlagClose is read as it stands right after the cancel
                ' form opens. When it is set, the table is closed and the table layout is shown.
                Order_Bill_Cancel.Show()
                Me.Close()
                If Order_Bill_Cancel.FlagClose = True Then
                    ObjAcc.close_table(tb_name)
                    Table_frm.Show()
                End If
            Else
                '------------------------------------------------------------------------ Authentication
                If MsgBox("พนักงานไม่มีสิทธิ์์ยกเลิกบิลกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    LogInauthen.type = "cancel bill"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ยกเลิกบิล"
                    LogInauthen.ShowDialog()

                    If LogInauthen.PasswordTextBox.Text <> "" Then
                        Order_Bill_Cancel.tbname = t_name
                        Order_Bill_Cancel.lot = lotid
                        Order_Bill_Cancel.empid = LogInauthen.UserAuthen(0)
                        Order_Bill_Cancel.Show()
                        Me.Close()
                        If Order_Bill_Cancel.FlagClose = True Then
                            ObjAcc.close_table(tb_name)
                            Table_frm.Show()
                        End If
                    End If
                End If
                '------------------------------------------------------------------------ Authentication
            End If
        Else
            MsgBox("ไม่พบรายการทีจะยกเลิกบิลได้")
        End If
    End Sub

    ''' <summary>
    ''' Opens the cashier screen for an unpaid bill of this table, choosing a layout by screen size.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim sql As String
        ' Unpaid means bilstatus is empty or null, the same test the cancel button uses.
        sql = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" & t_name & "' and billtbllot = " & lotid
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(sql, "bill")
        If dt.Rows.Count > 0 Then
            If CheckRole("get money", False) = True Then
                ' The branches are tried in order. 1600x900 and 1440x900 have their own forms. Any
                ' other width of 1280 or more with height above 800 uses Casheir, so 1366x900
                ' lands there. Next, 1366 or 1360 wide with height 768 or more uses Casheir1366,
                ' e.g. 1366x768. 1280x800 uses Casheir800. Width under 1024 or height up to 800
                ' uses Casheir1, e.g. 1024x768, and the rest use Casheir.
                If ShareValue.screenWidth = 1600 AndAlso ShareValue.screenHeight = 900 Then
                    Casheir1600.tb_name = t_name
                    Casheir1600.lot = lotid
                    Casheir1600.empid = ShareValue.UserDetail(0)
                    Casheir1600.Show()
                    Me.Close()
                    ' Each branch closes this form and, if FlagClose is already set on the cashier
                    ' form, releases the table and returns to the layout.
                    If Casheir1600.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                ElseIf ShareValue.screenWidth = 1440 AndAlso ShareValue.screenHeight = 900 Then
                    Casheir1440.tb_name = t_name
                    Casheir1440.lot = lotid
                    Casheir1440.empid = ShareValue.UserDetail(0)
                    Casheir1440.Show()
                    Me.Close()
                    If Casheir1440.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                ElseIf ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight > 800 Then
                    Casheir.tb_name = t_name
                    Casheir.lot = lotid
                    Casheir.empid = ShareValue.UserDetail(0)
                    Casheir.Show()
                    Me.Close()
                    If Casheir.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                ElseIf (ShareValue.screenWidth = 1366 OrElse ShareValue.screenWidth = 1360) AndAlso ShareValue.screenHeight >= 768 Then
                    Casheir1366.tb_name = t_name
                    Casheir1366.lot = lotid
                    Casheir1366.empid = ShareValue.UserDetail(0)
                    Casheir1366.Show()
                    Me.Close()
                    If Casheir1366.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight = 800 Then
                    Casheir800.tb_name = t_name
                    Casheir800.lot = lotid
                    Casheir800.empid = ShareValue.UserDetail(0)
                    Casheir800.Show()
                    Me.Close()
                    If Casheir800.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                ElseIf ShareValue.screenWidth < 1024 OrElse ShareValue.screenHeight <= 800 Then
                    Casheir1.tb_name = t_name
                    Casheir1.lot = lotid
                    Casheir1.empid = ShareValue.UserDetail(0)
                    Casheir1.Show()
                    Me.Close()
                    If Casheir1.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                Else
                    Casheir.tb_name = t_name
                    Casheir.lot = lotid
                    Casheir.empid = ShareValue.UserDetail(0)
                    Casheir.Show()
                    Me.Close()
                    If Casheir.FlagClose = True Then
                        ObjAcc.close_table(tb_name)
                        Table_frm.Show()
                    End If
                End If
            Else
                '------------------------------------------------------------------------ Authentication
                If MsgBox("พนักงานไม่มีสิทธิ์์รับชำระกรุณาให้ผู้ที่มีสิทธิ์์ ใส่ รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' Needs the get money role, or an employee who holds it logs in here.
                    LogInauthen.type = "get money"
                    LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์รับชำระ"
                    LogInauthen.ShowDialog()
                    If LogInauthen.PasswordTextBox.Text <> "" Then
                        ' After an override the choice is shorter: 1600x900 goes to Casheir,
                        ' 1366x768 goes to Casheir1, and the employee id comes from the
                        ' authorising login.
                        If ShareValue.screenWidth >= 1280 AndAlso ShareValue.screenHeight > 800 Then
                            Casheir.tb_name = t_name
                            Casheir.lot = lotid
                            Casheir.empid = LogInauthen.UserAuthen(0)
                            Casheir.Show()
                            Me.Close()
                            If Casheir.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                Table_frm.Show()
                            End If
                        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight = 800 Then
                            Casheir800.tb_name = t_name
                            Casheir800.lot = lotid
                            Casheir800.empid = LogInauthen.UserAuthen(0)
                            Casheir800.Show()
                            Me.Close()
                            If Casheir800.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                Table_frm.Show()
                            End If
                        ElseIf ShareValue.screenWidth < 1024 OrElse ShareValue.screenHeight <= 800 Then
                            Casheir1.tb_name = t_name
                            Casheir1.lot = lotid
                            Casheir1.empid = LogInauthen.UserAuthen(0)
                            Casheir1.Show()
                            Me.Close()
                            If Casheir1.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                Table_frm.Show()
                            End If
                        Else
                            Casheir.tb_name = t_name
                            Casheir.lot = lotid
                            Casheir.empid = LogInauthen.UserAuthen(0)
                            Casheir.Show()
                            Me.Close()
                            If Casheir.FlagClose = True Then
                                ObjAcc.close_table(tb_name)
                                Table_frm.Show()
                            End If
                        End If
                    End If
                End If
                '------------------------------------------------------------------------ Authentication
            End If

        Else
            MsgBox("ไม่พบรายการรอเก็บเงิน")
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected line to the kitchen again after a reason is given and recorded.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Print kitchen again  only one menu bt order print 
        If DataGridView1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Dim ordstat As String
        Dim orid As Integer
        Dim sql As String
        Dim sql1 As String

        Try
            ordstat = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_stat").Value
            orid = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells("g_ordid").Value
            ' A 'ปกติ' (normal) line has not been printed to the kitchen yet, so the message
            ' points to the regular kitchen print button.
            If ordstat = "ปกติ" Then
                MsgBox("กรุณาใช้ปุ่มพิมพ์ครัวแทน เนื่องจากเป็นการสั่งพิมพ์ครัวครั้งที่ 1", MsgBoxStyle.OkOnly)
            ElseIf ordstat = "ครัว" Or ordstat = "ส่ง" Then
                ' Needs the re-print ticket role or an override login through LogInauthen.
                If CheckRole("re-print ticket", False) = True Then
                    Reason.group = "พิมพ์ซ้ำ"
                    Reason.ShowDialog()
                    If Reason.TextBox1.Text <> "" Then
                        ' The reason is saved on the order line, with quotes doubled, before the
                        ' ticket is generated.
                        sql = "update ordtrans set ordreprintreason = '" & Replace(Reason.TextBox1.Text, "'", "''") & "' where ordid = " & orid & " "
                        ObjAcc.ExecNonquery(sql)
                        MsgBox("พิมพ์รายการเข้าครัวเรียบร้อย")
                        ' The status argument carries both the kitchen and sent statuses, joined
                        ' by a quote-comma-quote; the trailing comment lists gendata's parameter
                        ' order.
                        Prapare_data.gendata(orid, IIf(ShareValue.Ticket_language = "T", "ย้ำรายการ ", "Re-Print "), "ครัว','ส่ง", 0, "", "", 1, ShareValue.Ticket_language, orid) 'gendata(ordid, header, status, kitchen, subhead, printerport, count, language, kitorstat)
                    End If
                    Reason.TextBox1.Text = ""
                Else
                    '------------------------------------------------------------------------ Authentication
                    If MsgBox("พนักงานไม่มีสิทธิ์์สั่งพิมพ์ครัวซ้ำ" & vbNewLine & "กรุณาให้ผู้ที่มีสิทธิ์์ ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        LogInauthen.type = "re-print ticket"
                        LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์สั่งพิมพ์ครัวซ้ำ"
                        LogInauthen.ShowDialog()
                        If LogInauthen.PasswordTextBox.Text <> "" Then
                            Reason.group = "พิมพ์ซ้ำ"
                            Reason.ShowDialog()
                            If Reason.TextBox1.Text <> "" Then
                                sql1 = "update ordtrans set ordreprintreason = '" & Replace(Reason.TextBox1.Text, "'", "''") & "' where ordid = " & orid & " "
                                ObjAcc.ExecNonquery(sql1)
                                MsgBox("พิมพ์รายการเข้าครัวเรียบร้อย")
                                Prapare_data.gendata(orid, IIf(ShareValue.Ticket_language = "T", "ย้ำรายการ ", "Re-Print "), "ครัว','ส่ง", 0, "", "", 1, ShareValue.Ticket_language, orid) 'gendata(ordid, header, status, kitchen, subhead, printerport, count, language, kitorstat)
                            End If
                            Reason.TextBox1.Text = ""
                        End If
                    End If
                    '------------------------------------------------------------------------ Authentication
                End If
            ElseIf ordstat = "บิล" OrElse ordstat = "ยกเลิก" Then
                ' Billed or cancelled lines cannot be reprinted.
                MsgBox("อาหารไม่อยู่ในสถานะที่สามารถสั่งพิมพ์ครัวซ้ำได้")
                Exit Sub
            End If

        Catch ex As Exception
            ' Same out-of-range message test as the move button, treated as the grid having no
            ' order lines yet.
            If ex.Message.IndexOf("Must be non-negative and less than the size of the collection") >= 0 Then
                MessageBox.Show("ยังไม่มีข้อมูลการรับออเดอร์!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MsgBox(ex.Message)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' After the employee list dialog closes, the title is reset to the order caption followed by
    ''' tb_name.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        'add men     
        EmpList.StartPosition = FormStartPosition.CenterScreen
        EmpList.ShowDialog()
        Text = "Order ของโต๊ะ :" & tb_name
    End Sub
End Class
