' Lists delivery entries from Devmast with the member's name, phone and an amount, and tags each
' with a status worked out from its non-cancelled order lines. On load, check_stat fills tbOrd
' first, then Showdata builds the grid and calls CheckStatus once per row, so that order must
' hold. Clicking a row locks the entry in trn_open_table under this machine's host name. It then
' opens Order_dev or detail_dev depending on the status. Buttons leave the form, open member
' maintenance, or delete every entry still carrying the default status.
Imports POS_Restaurant.Manage
Public Class frm_dev_list
    Dim str As String
    Dim dt As New DataTable
    Dim ObjAcc As New ManageCon
    Public De_ID As String = ""
    Public mem_id As String = ""
    ''' <summary>
    ''' Cache of order status rows filled by check_stat and read by CheckStatus; it is refreshed
    ''' only on load, not by Showdata.
    ''' </summary>
    Dim tbOrd As New DataTable
    Dim ObjGen As New General
    Public Status As String
    Public create_date As String
    ''' <summary>
    ''' Scratch field reused on every loop pass of CheckStatus.
    ''' </summary>
    Dim Sts As String = ""
    Dim DelBill As String
    Public bill_id As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frm_dev_detail.Show()
        Me.Close()
    End Sub

    Dim EngClass As New EngClass
    ''' <summary>
    ''' Labels are switched before the data loads, and mem_id is cleared so no earlier selection
    ''' carries over.
    ''' </summary>
    Private Sub frm_dev_list_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frm_dev_list()
        End If
        Me.WindowState = FormWindowState.Maximized
        Me.mem_id = ""
        check_stat()
        Showdata()
    End Sub
    ''' <summary>
    ''' Joins each Devmast entry to its order lines that are not 'ยกเลิก', matching Dev_id to
    ''' ordbillto, so one entry can give several rows.
    ''' </summary>
    Sub check_stat()
        Dim str As String
        str = "select * from  Devmast   A inner join ( " & _
        "SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat " & _
        " FROM ordtrans where  ordstat not in ('ยกเลิก')) B on A.Dev_id =  B.ordbillto"
        tbOrd = ObjAcc.GetDataTable(str, "ordtrans")
    End Sub
    ''' <summary>
    ''' Scans every cached row for the entry. A 'ครัว', 'ปกติ' or 'ส่ง' row wins at once and stops
    ''' the scan. Any other status sets 'จัดส่ง' but keeps scanning, so a later kitchen-type row
    ''' still overrides it. For example, rows 'X' then 'ครัว' give 'รับ order/ส่งครัว', while only
    ''' 'X' gives 'จัดส่ง'.
    ''' </summary>
    Public Function CheckStatus(ByVal tName As String) As String
        ' Returned when no row matches; Button4 compares against this exact text, double space
        ' included, so both must stay identical.
        Dim result As String = "ยังไม่รับ  order"
        If tbOrd.Rows.Count > 0 Then
            For i As Integer = 0 To tbOrd.Rows.Count - 1
                Sts = ObjGen.CheckNull(tbOrd.Rows(i).Item("ordstat"), "")
                If ObjGen.CheckNull(tbOrd.Rows(i).Item("Dev_id"), "") = tName Then
                    If Sts = "ครัว" Or Sts = "ปกติ" Or Sts = "ส่ง" Then
                        result = "รับ order/ส่งครัว"
                        Exit For
                    Else
                        result = "จัดส่ง"
                    End If
                End If
            Next
        End If
        Return result
    End Function
    Sub Showdata()
        ' Rebuilds the grid from scratch, so row styles from a previous load are dropped with the
        ' rows.
        Me.dgvDev.Rows.Clear()
        ' Order lines here join on ordtableno, unlike check_stat's ordbillto. 'ordstat is null'
        ' keeps entries with no order lines at all. Sorting is by newest CreateDate, then by the
        ' number after the first character of dev_id, e.g. 'D12' sorts as 12; that cast needs
        ' those characters to be an integer.
        str = "SELECT Devmast.dev_id As A,Devmast.billid, Member.FullName,Member.Mobile,MemberID,sum(ordtrans.ordprice) As sumPrice," & _
             "min(biltotal) as suMtotal,min(Devmast.CreateDate) as CreateDate " & _
             "FROM (Devmast left JOIN ordtrans ON  Devmast.dev_id = ordtrans.ordtableno) inner JOIN Member ON Devmast.Mem_id = Member.MemberID " & _
             " Left join billctrl on Devmast.billid = billctrl.billid and biltblnm = dev_id WHERE  ordstat is null or ( ordstat not in ('ยกเลิก')) " & _
             "GROUP BY Devmast.dev_id ,Devmast.billid,FullName,MemberID,Mobile order by CreateDate  desc,cast(SUBSTRING(Dev_id,2,len(Dev_id)) as int) desc "
        dt = ObjAcc.GetDataTable(str, "")
        If dt Is Nothing Then Exit Sub
        If dt.Rows.Count > 0 Then
            For k As Integer = 0 To dt.Rows.Count - 1
                Me.dgvDev.Rows.Add()
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("A").Value = dt.Rows(k).Item("A")
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("FullName").Value = dt.Rows(k).Item("FullName")
                ' When billctrl has no matching bill total, the summed order prices are shown
                ' instead. Example: no bill and lines of 50 and 70 show 120.
                If IsDBNull(dt.Rows(k).Item("suMtotal")) Then
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Value = dt.Rows(k).Item("sumPrice").ToString
                Else
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Value = dt.Rows(k).Item("suMtotal").ToString
                End If

                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("CreateDate").Value = dt.Rows(k).Item("CreateDate").ToString
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("Mobile").Value = dt.Rows(k).Item("Mobile").ToString
                ' The status text drives the row colouring below and is what the click handler and
                ' Button4 later read back.
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Value = CheckStatus(CStr(dt.Rows(k).Item("A")))
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("MemberID").Value = dt.Rows(k).Item("MemberID").ToString
                Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("billid").Value = dt.Rows(k).Item("billid").ToString
                ' Kitchen-stage rows get a yellow background with red price and status. Delivery
                ' rows are steel blue with white text. Default-status rows keep the grid's own
                ' style.
                If Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Value = "รับ order/ส่งครัว" Then
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("A").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("FullName").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("CreateDate").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("Mobile").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("MemberID").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("billid").Style.BackColor = Color.LightGoldenrodYellow
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Style.ForeColor = Color.Red
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Style.ForeColor = Color.Red
                ElseIf Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Value = "จัดส่ง" Then
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("A").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("FullName").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("CreateDate").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("Mobile").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("MemberID").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("billid").Style.BackColor = Color.SteelBlue
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("A").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("FullName").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("sumPrice").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("CreateDate").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("ordstat").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("Mobile").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("MemberID").Style.ForeColor = Color.White
                    Me.dgvDev.Rows(Me.dgvDev.Rows.Count - 1).Cells("billid").Style.ForeColor = Color.White
                End If

            Next
        End If
    End Sub

    Private Sub dgvDev_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDev.CellClick
        ' RowIndex is -1 for a header click, which is ignored.
        If e.RowIndex <> -1 Then
            De_ID = dgvDev.Rows(e.RowIndex).Cells("A").Value.ToString
            Status = dgvDev.Rows(e.RowIndex).Cells("ordstat").Value.ToString
            Me.mem_id = dgvDev.Rows(e.RowIndex).Cells("MemberID").Value.ToString
            ' De_ID has its quotes doubled before going into the SQL text. One row per entry in
            ' trn_open_table acts as a lock. An 'Open' row blocks the click and names the terminal
            ' holding it. Any other status is reopened for this host, and a missing row is
            ' inserted.
            Dim strOpenTable As String = "select * from trn_open_table where tableno = '" & Replace(De_ID, "'", "''") & "'"
            Dim strInsOpen As String = "insert into trn_open_table(tableno,tstatus,createdate,Terminal) values('" & Replace(De_ID, "'", "''") & "','Open',  '" & ObjAcc.ChgDate(Now, 0) & "','" & Net.Dns.GetHostName & "')"
            Dim strUpdOpen As String = String.Concat("Update trn_open_table set tstatus = 'Open',createdate = '", ObjAcc.ChgDate(Now, 0), "',Terminal = '", Net.Dns.GetHostName, "' where tableno = '", Replace(De_ID, "'", "''"), "'")
            Dim tbOpen As New DataTable
            tbOpen = ObjAcc.GetDataTable(strOpenTable, "")
            If tbOpen.Rows.Count > 0 Then
                If tbOpen.Rows(0).Item("tstatus") = "Open" Then
                    MessageBox.Show("เครื่อง " & tbOpen.Rows(0).Item("Terminal") & " กำลังเปิดใช้งานบิลนี้อยู่ ไม่สามารถทำรายการซ้ำซ้อนกันได้", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                Else
                    ObjAcc.ExecNonquery(strUpdOpen)
                End If
            Else
                ObjAcc.ExecNonquery(strInsOpen)
            End If
            ' Any status other than 'จัดส่ง', including the default, goes to order entry with this
            ' entry's id and member. This form closes while the lock stays open.
            If Status <> "จัดส่ง" Then
                Order_dev.tb_name = De_ID
                Order_dev.memid = Me.mem_id
                Order_dev.Show()
                Me.Close()
            Else
                ' Only a nonzero bill number opens detail_dev. Otherwise, or on any exception in
                ' this branch, the lock is closed again and the screen stays as it is.
                Try
                    create_date = dgvDev.Rows(e.RowIndex).Cells("CreateDate").Value.ToString

                    ' The cell text is passed through CheckNull with "0" as the fallback, then
                    ' converted to Integer for the check below.
                    bill_id = ObjGen.CheckNull(dgvDev.Rows(e.RowIndex).Cells("billid").Value.ToString, CStr(0))
                    If bill_id <> 0 Then
                        detail_dev.Show()
                    Else
                        ObjAcc.close_table(De_ID)
                    End If
                Catch ex As Exception
                    ObjAcc.close_table(De_ID)
                    MessageBox.Show(ex.Message, "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try

            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Deletes only Devmast rows for entries still showing the default status. Order lines and
        ' lock rows are left as they are, and the grid is reloaded afterwards.
        For k As Integer = 0 To dgvDev.Rows.Count - 1
            If Me.dgvDev.Rows(k).Cells("ordstat").Value = "ยังไม่รับ  order" Then
                DelBill = dgvDev.Rows(k).Cells("A").Value
                ObjAcc.ExecNonquery("Delete From Devmast Where dev_id = '" & Replace(DelBill, "'", "''") & "'")
            End If

        Next
        Showdata()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Type_Member is cleared before the member form opens modally. The list is not reloaded
        ' when it returns.
        frmMember.Type_Member = ""
        frmMember.ShowDialog()


    End Sub
End Class
