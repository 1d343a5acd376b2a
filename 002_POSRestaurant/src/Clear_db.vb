''' <summary>
''' Deletes the chosen data from the current database. The table groups are those Backup_db_frm
''' copies to the history database; here nothing is copied first.
''' </summary>
Public Class Clear_db
    Dim objacc As New Manage.ManageCon

    Dim EngClass As New EngClass
    Private Sub Clear_db_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Clear_db()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not (CheckBox1.Checked Or CheckBox2.Checked Or CheckBox3.Checked Or CheckBox4.Checked Or CheckBox5.Checked Or CheckBox6.Checked Or CheckBox7.Checked Or CheckBox8.Checked Or CheckBox9.Checked) Then Exit Sub
        If MessageBox.Show("ข้อมูลที่เลือกจะถูกลบออกจากฐานข้อมูลปัจจุบันทันที โดยไม่มีการสำเนา" & vbCrLf & " ยืนยันการดำเนินการหรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If CheckBox1.Checked Then
            delete_tables("Devmast", "ordtrans", "ordtrans_sp", "kitstat", "billctrl", "tblsplit", "tbCustNum", "money_of_day", "IncludeBill", "opncashdrawer", "IncomeByMember", "Tran_movetable", "trn_open_table")
            For Each t As String In New String() {"PrintList", "PrintList_lot", "PrintList_BK", "PrintList_lot_BK"}
                objacc.ExecNonquery_PrintServer("TRUNCATE TABLE " & t & " ")
            Next
        End If
        If CheckBox2.Checked Then delete_tables("Inventory", "AdjustItem")
        If CheckBox3.Checked Then delete_tables("Member")
        If CheckBox4.Checked Then delete_tables("Alcohol")
        If CheckBox5.Checked Then delete_tables("Invoice")
        If CheckBox6.Checked Then delete_tables("tbl_reserv")
        If CheckBox7.Checked Then delete_tables("Accounting")
        ' Only deposits already taken back by the customer (Re_Status Y); open deposits stay.
        If CheckBox8.Checked Then objacc.ExecNonquery("delete from Alcohol where Re_Status = 'Y'")
        If CheckBox9.Checked Then delete_tables("tbl_dep")
        Me.Cursor = Cursors.Default
        MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties each named table; the names are the fixed ones above, never user text.
    ''' </summary>
    Private Sub delete_tables(ByVal ParamArray tables() As String)
        For Each t As String In tables
            objacc.ExecNonquery("delete from " & t)
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
