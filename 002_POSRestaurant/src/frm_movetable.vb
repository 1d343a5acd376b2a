' Lists the table moves stored in Tran_movetable for a date range, reading from the current or the
' history database depending on a shared flag. Load applies the language and caption, then calls
' loaddata, and the report button reruns loaddata with whatever dates are in the two boxes.
' Closing the form shows the main menu again.
Imports System.Data.OleDb
Public Class frm_movetable
    Dim EngClass As New EngClass
    Dim objgen As New General
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        Me.Close()
        MainMenu.Show()
    End Sub

    Private Sub frm_movetable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frm_movetable()
        End If
        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน "
        End If
        Call loaddata()
    End Sub
    Sub loaddata()
        ' Clearing first keeps repeated report clicks from appending duplicate rows.
        DataGridView1.Rows.Clear()
        ' A table with a nonzero lot shows as table_lot, for example table 5 with lot 2 gives
        ' "5_2", and lot 0 gives just "5". Dates compare as yyyymmdd text (style 112), so both
        ' ends of the range count as whole days.
        Dim strSQl2 As String = "select case when from_lot = 0 then from_table else from_table+'_'+cast(from_lot as varchar) end as ftable " & _
                                " ,case when to_lot = 0 then to_table else to_table+'_'+cast(to_lot as varchar) end as ttable" & _
                                ",move_date,UserCreate  from Tran_movetable " & _
                                "where  convert(varchar(8),move_date,112) >= '" & objgen.ChgDate(fdate.Text, 2) & "'  and   convert(varchar(8),move_date,112)  <= '" & objgen.ChgDate(tdate.Text, 2) & "' "
        Dim Dt2 As New DataTable
        ' Only the value "Y" selects the history database, and anything else reads the current
        ' one.
        If ShareValue.select_database_history <> "Y" Then
            Dt2 = ObjAcc.GetDataTable(strSQl2, "")
        Else
            Dt2 = ObjAcc.GetDataTableHis(strSQl2, "")
        End If
        ' Nothing or zero rows leave the grid empty.
        If Dt2 Is Nothing = False Then
            If Dt2.Rows.Count > 0 Then
                For j As Integer = 0 To Dt2.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    ' The count is read just after Add, so the order column numbers rows from 1.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("order").Value = DataGridView1.Rows.Count
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ftable").Value = Dt2.Rows(j).Item("ftable").ToString
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ttable").Value = Dt2.Rows(j).Item("ttable").ToString
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("move_date").Value = Dt2.Rows(j).Item("move_date").ToString
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("UserCreate").Value = Dt2.Rows(j).Item("UserCreate").ToString
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ftable").Style.ForeColor = Color.Red
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("ttable").Style.ForeColor = Color.Blue
                Next
                ' Selects the first cell of the last added row.
                DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.Rows.Count - 1)
            End If
        End If
    End Sub
    Private Sub TbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbReport.Click
        Call loaddata()
    End Sub

End Class
