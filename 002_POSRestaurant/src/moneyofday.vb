' Lets the user view and record the day's starting cash amount. On load, showdata fills the amount
' and date from the newest money_of_day row. Button1 takes a new amount through the Calculator
' dialog and stamps the current time. ToolStripButton2 saves the amount as a new row dated by
' pos_date, then closes the form and shows MainMenu; ToolStripButton1 does the same return without
' saving.
Imports POS_Restaurant.Manage
Public Class moneyofday
    Dim EngClass As New EngClass

    Dim objAcc As New ManageCon
    Dim objgen As New General


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.type = "money"
        Calculator.Text = "โปรดระบุยอดเงินตั้งต้นของวัน"
        Calculator.ShowDialog()
        ' An entry of 0 leaves the shown amount and time unchanged.
        If Not Calculator.TextBox1.Text = 0 Then
            t_money.Text = Calculator.TextBox1.Text
            t_update_time.Text = vbCrLf & Format(Now(), "dd/MM/yyyy HH:mm:ss")
            ' Tag keeps the timestamp without the leading line break that Text carries.
            t_update_time.Tag = Format(Now(), "dd/MM/yyyy HH:mm:ss")
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()

    End Sub

    Private Sub moneyofday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_moneyofday()
        End If
        Dim objFaderx As FormFader = New FormFader
        objFaderx.SetscreenCenter(Me)
        showdata()
    End Sub

    Sub showdata()
        Dim dt As New DataTable
        ' Each save inserts a new row, so several saves on one date all match here; the newest
        ' (highest ID) comes first and is shown.
        Dim strSQL As String = "select u_money,u_date from money_of_day  where  u_date = (select max(u_date)  from money_of_day) order by ID desc"
        dt = objAcc.GetDataTable(strSQL, "")
        If dt.Rows.Count > 0 Then
            t_money.Text = objgen.CheckNull(dt.Rows(0)("u_money"), "")
            t_update_time.Text = vbCrLf & objgen.ChgDate(dt.Rows(0)("u_date").ToString, 1)
            t_update_time.Tag = objgen.ChgDate(dt.Rows(0)("u_date").ToString, 1)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim strSQL As String
        Dim money As Double
        ' Text that does not parse as a number exits without saving or closing the form.
        If Not Double.TryParse(t_money.Text, money) Then Exit Sub
        strSQL = "insert into " & "money_of_day" & " (" & "u_money" & "," & "u_date" & ") " & _
        "values(" & money.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & "'" & objgen.ChgDate(pos_date, 0).Substring(0, 10) & "'" & ")"
        ' The form stays open if the insert reports failure.
        If objAcc.ExecNonquery(strSQL) Then
            Me.Close()
            shadow_frm.Close()
            MainMenu.Show()
        End If
    End Sub


End Class
