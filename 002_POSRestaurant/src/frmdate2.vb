' Changes the business date through the same end-of-day steps as frmdate, but proposes a different
' starting date and does no English relabelling. Load picks a default from the shared pos_date.
' Confirm runs the same Check_transaction gate and the same four cases over the pos_date table. It
' copies rows to trn_pos_date before deleting them and inserting the new Open row, then returns to
' MainMenu.
Imports POS_Restaurant.Manage
Public Class frmdate2
    Dim objacc As New ManageCon
    Dim objgen As New General()
    Private Sub frmdate2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both neighbouring days are formatted dd/MM/yyyy so they can be compared as strings with
        ' pos_date.
        Dim ds As String = Format(DateAdd(DateInterval.Day, 1, Now()), "dd/MM/yyyy")
        Dim ys As String = Format(DateAdd(DateInterval.Day, -1, Now()), "dd/MM/yyyy")
        ' If the stored day is yesterday, the picker offers today; if it is today or anything
        ' else, including a string in another format, it offers tomorrow.
        If pos_date = ys Then
            DateTimePicker1.Text = Format(Now(), "dd/MM/yyyy")
        Else
            DateTimePicker1.Text = ds
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves the table and pos_date untouched.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' False means tables are not yet cleared, so the form stays open and nothing changes.
        If objacc.Check_transaction() = False Then
            MessageBox.Show("คุณยัง Clear โต๊ะไม่หมด!!!ไม่อนุญาติให้แก้ไขวันที่ระบบ โปรดกลับไปตรวจสอบโต๊ะทั้งหมดอีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            Dim sql, sqlins, sqldel, sqlarchive, sqlupdate As String
            Dim pay As Integer
            sql = "select * from pos_date"
            pay = 0
            Dim DT As New DataTable
            DT = New DataTable
            ' The new row gets the first 10 characters of ChgDate's mode-0 result, status Open,
            ' and a timestamp from the server's getdate().
            sqlins = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(DateTimePicker1.Text, 0).Substring(0, 10) & "','Open',getdate())"
            sqldel = "delete from pos_date"
            sqlarchive = "insert into trn_pos_date select * from pos_date"
            sqlupdate = "update pos_date set Dstatus = 'Close' where Dstatus = 'Open'"
            DT = objacc.GetDataTable(sql, "")
            ' An empty table means no date has been set yet, so a plain insert is enough.
            If DT.Rows.Count = 0 Then
                objacc.ExecNonquery(sqlins)
                pos_date = DateTimePicker1.Text
                MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & DateTimePicker1.Text, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' A closed day is replaced without asking: copy it to history, empty the table,
                ' then insert.
                If DT.Rows(0).Item("Dstatus") = "Close" Then
                    objacc.ExecNonquery(sqlarchive)
                    objacc.ExecNonquery(sqldel)
                    objacc.ExecNonquery(sqlins)
                    pos_date = DateTimePicker1.Text
                    MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & DateTimePicker1.Text, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf objgen.ChgDate(DT.Rows(0).Item("pos_date"), 2) <> objgen.ChgDate(DateTimePicker1.Text, 2) Then
                    If MessageBox.Show("มีข้อมูลของวันที่" & DT.Rows(0).Item("pos_date").ToString.Substring(0, 10) & " คุณต้องดำเนินการปิดสิ้นวัน ก่อนแก้ไขวันที่ทำรายการ ยืนยันการปิดสิ้นวันหรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                        ' Close, archive, delete and insert must run in this order so history
                        ' receives the closed row and pos_date ends with only the new one.
                        objacc.ExecNonquery(sqlupdate)
                        objacc.ExecNonquery(sqlarchive)
                        objacc.ExecNonquery(sqldel)
                        objacc.ExecNonquery(sqlins)
                        pos_date = DateTimePicker1.Text
                        MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & pos_date, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' When the user declines, the stored day stays current.
                        pos_date = DT.Rows(0).Item("pos_date").ToString.Substring(0, 10)
                        MessageBox.Show("ไม่มีการแก้ไขวันที่ทำรายการ เนื่องจากคุณยังไม่ได้ทำการปิดสิ้นวัน", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ' Same day and still Open: no SQL runs, and pos_date is reloaded from the
                    ' table.
                    pos_date = DT.Rows(0).Item("pos_date").ToString.Substring(0, 10)
                End If
            End If
            ' The title update and navigation run after every branch.
            MainMenu.Text = "Melmevik POS " & POS_Version & " วันที่ทำรายการ คือ " & pos_date
            Me.Close()
            shadow_frm.Close()
            MainMenu.Show()
        End If


    End Sub
End Class
