' Sets the business date kept in the pos_date table and in the shared pos_date variable. Load
' fills the picker from the shared value. Confirm needs Check_transaction to pass first. It then
' reads the table and inserts an Open row when the table is empty, replaces a Close row, asks
' before closing an Open row for another day, or keeps an Open row for the same day. Each
' replacement copies the rows to trn_pos_date, deletes all of pos_date and then inserts, so the
' table is left holding only the new Open row. Both buttons close this form and shadow_frm and
' show MainMenu.
Imports POS_Restaurant.Manage
Public Class frmdate
    Dim EngClass As New EngClass
    Dim objacc As New ManageCon
    Dim objgen As New General()
    Private Sub frmdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            ' The form is relabelled only for English; otherwise the designer text stays.
            EngClass.CheckLang_frmdate()
        End If
        DateTimePicker1.Text = pos_date

    End Sub

    ''' <summary>
    ''' Cancel leaves both the table and pos_date unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When Check_transaction returns False, nothing is read or written and the form stays
        ' open.
        If objacc.Check_transaction() = False Then
            MessageBox.Show("คุณยัง Clear โต๊ะไม่หมด!!!ไม่อนุญาติให้แก้ไขวันที่ระบบ โปรดกลับไปตรวจสอบโต๊ะทั้งหมดอีกครั้ง", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            Dim sql, sqlins, sqldel, deldata, sqlupdate As String
            Dim pay As Integer
            sql = "select * from pos_date"
            pay = 0
            Dim DT As New DataTable
            DT = New DataTable
            ' Only the first 10 characters of ChgDate's mode-0 result are stored, and CreateDate
            ' comes from the database server's getdate().
            sqlins = "insert into pos_date(pos_date, Dstatus,CreateDate) values ('" & objgen.ChgDate(DateTimePicker1.Text, 0).Substring(0, 10) & "','Open',getdate())"
            sqldel = "delete from pos_date"
            deldata = "insert into trn_pos_date select * from pos_date"
            sqlupdate = "update pos_date set Dstatus = 'Close' where Dstatus = 'Open'"
            DT = objacc.GetDataTable(sql, "")
            If DT.Rows.Count = 0 Then
                objacc.ExecNonquery(sqlins)
                pos_date = DateTimePicker1.Text
                MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & DateTimePicker1.Text, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Only the first row is checked; the archive must run before the delete or the old
                ' row would be lost.
                If DT.Rows(0).Item("Dstatus") = "Close" Then
                    objacc.ExecNonquery(deldata)
                    objacc.ExecNonquery(sqldel)
                    objacc.ExecNonquery(sqlins)
                    pos_date = DateTimePicker1.Text
                    MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & DateTimePicker1.Text, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf objgen.ChgDate(DT.Rows(0).Item("pos_date"), 2) <> objgen.ChgDate(DateTimePicker1.Text, 2) Then
                    If MessageBox.Show("มีข้อมูลของวันที่" & DT.Rows(0).Item("pos_date").ToString.Substring(0, 10) & " คุณต้องดำเนินการปิดสิ้นวัน ก่อนแก้ไขวันที่ทำรายการ ยืนยันการปิดสิ้นวันหรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                        ' Marking the row Close before archiving puts the closed status into
                        ' trn_pos_date.
                        objacc.ExecNonquery(sqlupdate)
                        objacc.ExecNonquery(deldata)
                        objacc.ExecNonquery(sqldel)
                        objacc.ExecNonquery(sqlins)
                        pos_date = DateTimePicker1.Text
                        MessageBox.Show("บันทึกข้อมูลเรียบร้อย วันที่ทำรายการปัจจุบันคือ " & pos_date, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' On No, the shared date falls back to the stored day and the picker value
                        ' is discarded.
                        pos_date = DT.Rows(0).Item("pos_date").ToString.Substring(0, 10)
                        MessageBox.Show("ไม่มีการแก้ไขวันที่ทำรายการ เนื่องจากคุณยังไม่ได้ทำการปิดสิ้นวัน", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ' Same day and still Open: no SQL runs, and the shared date is only reloaded
                    ' from the table.
                    pos_date = DT.Rows(0).Item("pos_date").ToString.Substring(0, 10)
                End If
            End If
            ' Every branch reaches this point, so the title always shows the resulting date.
            MainMenu.Text = "Melmevik POS " & POS_Version & " วันที่ทำรายการ คือ " & pos_date
            Me.Close()
            shadow_frm.Close()
            MainMenu.Show()
        End If
    End Sub
End Class
