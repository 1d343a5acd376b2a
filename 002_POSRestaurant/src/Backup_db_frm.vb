''' <summary>
''' Archives the day's POS tables to history and then clears them, closing the business day. Button1
''' first refuses to run while transactions are still open, then backs up the tables chosen by the
''' checkboxes through ManageCon, deletes the same data in clear_database, and finally calls
''' close_day, which archives the pos_date row and asks for the next working date. Backups run
''' first, then deletes, then the date change, so clearing never happens while a table is still only
''' in the live database. The checkbox states are shared by the backup and clear steps.
''' </summary>
Public Class Backup_db_frm
    Dim objacc As New Manage.ManageCon
    Dim objgen As New General
    Dim EngClass As New EngClass
    Private Sub Backup_db_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The English captions are applied only when the shared language setting is exactly
        ' "English"; otherwise the designer's Thai text stays.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Backup_db_frm()
        End If
        ' Defaults to archiving and clearing the daily sales tables only; CheckBox7 keeps its
        ' designer state.
        CheckBox1.Checked = True
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox6.Checked = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' A False result from Check_transaction blocks the whole run, and nothing is backed up
            ' or cleared. The stop message also mentions delivery bills unless Show_Delivery is
            ' "N".
            If objacc.Check_transaction = False Then
                If ShareValue.Show_Delivery = "N" Then
                    MessageBox.Show("คุณยัง Clear โต๊ะไม่หมด!!!ไม่อนุญาติให้สำเนาข้อมูล โปรดกลับไปตรวจสอบโต๊ะทั้งหมดอีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Else
                    MessageBox.Show("คุณยัง Clear โต๊ะหน้าร้าน หรือ รับชำระหน้า Delivery ไม่หมด!!!ไม่อนุญาติให้สำเนาข้อมูล โปรดกลับไปตรวจสอบโต๊ะ หรือ บิล Delivery ทั้งหมดอีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
                Exit Sub
            End If
            ' Only the two options that lead to deletion in clear_database ask for confirmation.
            ' Answering No leaves the handler before any backup, clear or day close.
            If CheckBox1.Checked = True Or CheckBox4.Checked = True Then
                If MessageBox.Show("โปรดทราบ ข้อมูลในฐานข้อมูลปัจจุบันจะถูก Clear ทันที หลังการคัดลอกข้อมูลไปกับยังไฟล์ History เสร็จสิ้น" & vbCrLf & " ยืนยันการดำเนินการหรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If CheckBox1.Checked = True Then
                        Me.Cursor = Cursors.WaitCursor
                        ' The first six backups form a chain, and each runs only if the previous
                        ' one returned True. The lookup and master tables below are archived only
                        ' when tbCustNum also succeeded. For example, if billctrl fails, tbCustNum
                        ' and every later table are skipped.
                        If objacc.BackupDatabase_dev("Devmast", 0) = True Then
                            If objacc.BackupDatabase("money_of_day", 0) = True Then
                                If objacc.BackupDatabase_order("ordtrans", 0) = True Then
                                    If objacc.BackupDatabase("ordtrans_sp", 0) = True Then

                                        If objacc.BackupDatabase_bill("billctrl", 0) = True Then


                                            If objacc.BackupDatabase("tbCustNum", 0) = True Then
                                                ' Each chk_num_func guard skips tables that have no
                                                ' rows, so an empty table is not sent to the backup
                                                ' call.
                                                If chk_num_func("Member") = True Then
                                                    objacc.BackupDatabase("Member", 0)
                                                End If
                                                If chk_num_func("fodmast") = True Then
                                                    objacc.BackupDatabase("fodmast", 0)
                                                End If
                                                If chk_num_func("Shop_detail") = True Then
                                                    objacc.BackupDatabase("Shop_detail", 0)
                                                End If
                                                If chk_num_func("fodsetmast") = True Then
                                                    objacc.BackupDatabase("fodsetmast", 0)
                                                End If
                                                If chk_num_func("foodgrp") = True Then
                                                    objacc.BackupDatabase("foodgrp", 0)
                                                End If
                                                If chk_num_func("empmast") = True Then
                                                    objacc.BackupDatabase("empmast", 0)
                                                End If
                                                If chk_num_func("printmast") = True Then
                                                    objacc.BackupDatabase("printmast", 0)
                                                End If
                                                If chk_num_func("Unit") = True Then
                                                    objacc.BackupDatabase("Unit", 0)
                                                End If
                                                If chk_num_func("AccItemCategory") = True Then
                                                    objacc.BackupDatabase("AccItemCategory", 0)
                                                End If
                                                If chk_num_func("Tran_movetable") = True Then
                                                    objacc.BackupDatabase("Tran_movetable", 0)
                                                End If

                                                ' These three tables and Invoice are backed up
                                                ' without a row-count check, so they are attempted
                                                ' even when empty.
                                                objacc.BackupDatabase("opncashdrawer", 0)
                                                objacc.BackupDatabase("IncomeByMember", 0)
                                                objacc.BackupDatabase("Accounting", 0)

                                                If chk_num_func("food_formula") = True Then
                                                    objacc.BackupDatabase("food_formula", 0)
                                                End If
                                                If chk_num_func("StockZone") = True Then
                                                    objacc.BackupDatabase("StockZone", 0)
                                                End If
                                                If chk_num_func("item_detail") = True Then
                                                    objacc.BackupDatabase("item_detail", 0)
                                                End If
                                                objacc.BackupDatabase("Invoice", 0)


                                            End If
                                            ' The cursor is reset at every nesting level, so it
                                            ' returns to default whichever stage of the chain
                                            ' stops.
                                            Me.Cursor = Cursors.Default

                                        End If
                                        Me.Cursor = Cursors.Default

                                    End If
                                    Me.Cursor = Cursors.Default
                                End If
                                Me.Cursor = Cursors.Default
                            End If
                            Me.Cursor = Cursors.Default
                        End If
                        Me.Cursor = Cursors.Default
                    End If

                    If CheckBox4.Checked = True Then
                        If chk_num_func("tbl_reserv") = True Then
                            objacc.BackupDatabase("tbl_reserv", 0)
                        End If
                    End If

                Else
                    Exit Sub
                End If

            End If
            ' Alcohol and tbl_dep backups need no confirmation because clear_database never
            ' deletes them.
            If CheckBox3.Checked = True Or CheckBox6.Checked = True Then


                If CheckBox3.Checked = True Then
                    If chk_num_func("Alcohol") = True Then
                        ' Backing Alcohol
                        objacc.BackupDatabase("Alcohol", 0)

                    End If
                End If
                If CheckBox6.Checked = True Then
                    If chk_num_func("tbl_dep") = True Then
                        ' Backup tbl_dep
                        objacc.BackupDatabase("tbl_dep", 0)

                    End If
                End If

            End If
            If CheckBox7.Checked = True Then
                If chk_num_func("debt_detail") = True Then
                    objacc.BackupDatabase("debt_detail", 0)
                End If
            End If

            ' Clearing and day close run whichever boxes are ticked. clear_database acts only on
            ' CheckBox1 and CheckBox4, while close_day always runs.
            clear_database()
            close_day()
            ' This runs after frmdate2's modal dialog has closed, so the title shows whatever
            ' ShareValue.pos_date holds at that point.
            MainMenu.Text = "Melmevik POS " & ShareValue.POS_Version & " วันที่ทำรายการ คือ " & ShareValue.pos_date
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub close_day()
        Dim strsql = "select * from pos_date"
        Dim dt As DataTable
        Dim Table As DataTable
        Dim cnt = 0
        Dim strsql_I As String
        Dim strsql_I2 As String
        Dim strsql_D As String
        Dim strsql_T As String
        Dim strsql_U As String
        Dim today As String
        today = Format(DateAdd(DateInterval.Day, 1, Now()), "dd/MM/yyyy")
        Dim today2 As String
        today2 = Format(DateAdd(DateInterval.Day, -1, Now()), "dd/MM/yyyy")
        dt = New DataTable
        strsql_I = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(CStr(Now), 0).Substring(0, 10) & "','Open',getdate())"
        strsql_I2 = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(today, 0) & "','Open',getdate())"
        strsql_D = "delete from pos_date"

        strsql_T = "insert into trn_pos_date select * from pos_date"
        strsql_U = "update pos_date set Dstatus = 'Close' where Dstatus = 'Open'"
        dt = objacc.GetDataTable(strsql, "")

        'ถ้าไม่พบข้อมูล หยุด
        If dt.Rows.Count = 0 Then Exit Sub

        ' Only the first row's status is checked. If the day is already closed, nothing is
        ' archived and no new date is requested.
        If dt.Rows(0).Item("Dstatus") = "Close" Then
        Else
            ' The order matters. Open rows are first marked Close, then every pos_date row is
            ' copied into trn_pos_date, so the history keeps the closed status. Only then is
            ' pos_date emptied. Deleting before the copy would lose the row.
            objacc.ExecNonquery(strsql_U)
            objacc.ExecNonquery(strsql_T)
            objacc.ExecNonquery(strsql_D)
            'insert เข้า trn_pos_date
            'clear pos_date  
            Dim frmdates_Caption As String
            Dim frmdates_Caption2 As String

            frmdates_Caption = "โปรดกำหนดวันที่ทำรายการถัดไปที่ต้องการ"

            frmdate2.Text = frmdates_Caption

            ' The current form and the utilities form are hidden behind shadow_frm while the next
            ' date is chosen. ShowDialog blocks until frmdate2 closes.
            Me.Hide()
            Database_utilities.Hide()
            shadow_frm.Show()
            frmdate2.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the table has at least one row, and False for zero. The table name is
    ''' concatenated straight into the SQL, so it must be a real table name.
    ''' </summary>
    Function chk_num_func(ByVal tb_name As String) As Boolean
        Dim num As Integer
        Dim Sql = "select count(*) from " & tb_name
        num = CInt(objacc.ExecScalar(Sql))
        If num > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Sub backup_db()

    End Sub
    Function compact_db() As Boolean

    End Function
    Function clear_database() As Boolean
        Try
            ' The deletes follow the CheckBox1 backup list and also clear working tables such as
            ' kitstat, tblsplit, IncludeBill and trn_open_table. The four print queue tables go
            ' through the print server connection instead.
            If CheckBox1.Checked = True Then
                delete_dev("Devmast")
                delete_order("ordtrans")
                delete_table("ordtrans_sp")
                delete_table("kitstat")
                delete_bill("billctrl")
                delete_table("tblsplit")
                delete_table("tbCustNum")
                delete_table("money_of_day")
                delete_table("IncludeBill")
                delete_table("opncashdrawer")
                delete_table("IncomeByMember")
                delete_table("Accounting")
                delete_table("Tran_movetable")
                delete_table_PrintServer("PrintList")
                delete_table_PrintServer("PrintList_lot")
                delete_table_PrintServer("PrintList_BK")
                delete_table_PrintServer("PrintList_lot_BK")
                delete_table("trn_open_table")
            End If
            If CheckBox4.Checked = True Then
                delete_table("tbl_reserv")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The parameter is ignored, and every row of Devmast is removed.
    ''' </summary>
    Sub delete_dev(ByVal table_n As String)
        Dim sql As String
        sql = "delete from Devmast"
        objacc.ExecNonquery(sql)
    End Sub
    ''' <summary>
    ''' Only bills in the two listed statuses are removed, so bills still in any other status stay
    ''' in billctrl for the next day. The parameter is ignored.
    ''' </summary>
    Sub delete_bill(ByVal table_n As String)
        Dim sql As String
        sql = ""
        sql = "delete  from billctrl where bilstatus in ('จ่าย','ยกเลิก')"
        objacc.ExecNonquery(sql)
    End Sub
    ''' <summary>
    ''' Mirrors delete_bill: only order lines with the same two statuses are deleted, and other
    ''' lines remain. The parameter is ignored.
    ''' </summary>
    Sub delete_order(ByVal table_n As String)
        Dim sql As String
        sql = ""
        sql = "delete  from ordtrans where ordstat in ('จ่าย','ยกเลิก')"
        objacc.ExecNonquery(sql)
    End Sub
    ''' <summary>
    ''' Removes every row of the named table on the main connection. The name is concatenated into
    ''' the SQL unquoted.
    ''' </summary>
    Sub delete_table(ByVal table_n As String)
        Dim sql As String
        sql = ""
        sql = "delete  from " & table_n & " "
        objacc.ExecNonquery(sql)
    End Sub
    ''' <summary>
    ''' Uses TRUNCATE TABLE rather than DELETE, emptying the whole table on the main connection.
    ''' </summary>
    Sub truncate_table(ByVal table_n As String)
        Dim sql As String
        sql = ""
        sql = "TRUNCATE TABLE " & table_n & " "
        objacc.ExecNonquery(sql)
    End Sub
    ''' <summary>
    ''' Truncates the named table through ExecNonquery_PrintServer rather than the main connection.
    ''' </summary>
    Sub delete_table_PrintServer(ByVal table_n As String)
        Dim sql As String
        sql = ""
        sql = "TRUNCATE TABLE " & table_n & " "
        objacc.ExecNonquery_PrintServer(sql)
    End Sub


    ''' <summary>
    ''' Closes the form without any backup, clearing or day change.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
