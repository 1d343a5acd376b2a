' Shows the reasonmast rows of the current group as a paged grid of buttons from which the user
' picks a reason. On load the form sizes and places itself for the detected screen resolution,
' resets the paging state and loads the first page. The back and next buttons reload pages by
' reasonid. Clicking a reason button copies its text into TextBox1 and closes the form. Button2
' clears TextBox1 before closing, while Button1 closes and leaves TextBox1 as it is.
Imports POS_Restaurant.Manage

Public Class Reason
    Dim button_re As New Button
    ''' <summary>
    ''' Reason group used as the reasongrp filter in every query; it is read during load, so it must
    ''' be set before the form is shown.
    ''' </summary>
    Public group As String = ""
    Dim str As String
    Dim tb As DataTable
    Dim ObjAcc As New ManageCon
    ''' <summary>
    ''' Highest and lowest reasonid on the page now shown; the Next and Back queries page from these
    ''' keys, and page is the 1-based number shown in l_Lfood.
    ''' </summary>
    Dim max As Integer
    Dim min As Integer
    Dim total As Integer
    Dim page As Integer
    Dim ObjGen As New General
    Dim EngClass As New EngClass

    Private Sub Reason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Reason()
        End If
        ' Exact resolutions are tested before the generic short-screen case, so 1366x768 and
        ' 1280x800 get their own layouts instead of the one for any height up to 800.
        If ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight = 1024 Then
            Me.Location = New Point(555, 227)
        ElseIf ShareValue.screenWidth = 1440 AndAlso ShareValue.screenHeight = 900 Then
            Me.Location = New Point(650, 80)
        ElseIf (ShareValue.screenWidth = 1366 OrElse ShareValue.screenWidth = 1360) AndAlso ShareValue.screenHeight = 768 Then
            Me.Location = New Point(600, 0)
            Me.Height = 760
        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight <= 800 Then
            Me.Location = New Point(555, 210)
            Me.Height = 578

            GroupBox1.Height = 75

            b_Lback.Width = 66
            b_Lback.Height = 54
            b_Lnext.Width = 66
            b_Lnext.Height = 54
            b_Lback.Image = My.Resources._3
            b_Lnext.Image = My.Resources._41
            Button2.Image = My.Resources.exet38
            Button2.Width = 100
            Button2.Height = 65

            l_Lfood.Location = New Point(341, 20)
            b_Lback.Location = New Point(261, 8)
            b_Lnext.Location = New Point(395, 8)

            Panel1.Height = 75

            GroupBox1.Height = 63
        ElseIf ShareValue.screenHeight <= 800 Then
            Me.Width = 573
            Me.Height = 578

            Panel1.Height = 75

            b_Lback.Width = 66
            b_Lback.Height = 54
            b_Lnext.Width = 66
            b_Lnext.Height = 54
            b_Lback.Location = New Point(189, 8)
            b_Lnext.Location = New Point(335, 8)
            b_Lback.Image = My.Resources._3
            b_Lnext.Image = My.Resources._41
            Button2.Image = My.Resources.exet38
            Button1.Width = 90
            Button1.Height = 54
            Button2.Width = 90
            Button2.Height = 54
            Button2.Location = New Point(475, 9)
            l_Lfood.Location = New Point(275, 27)

            Label1.Font = New Font("Tahoma", 12, FontStyle.Bold)
            TextBox1.Font = New Font("Tahoma", 12, FontStyle.Bold)
            TextBox1.Location = New Point(179, 17)
            Label1.Location = New Point(100, 20)
            Me.Location = New Point(448, 190)
        End If

        If Order_Bill_Cancel.flag_billcancel = "Y" Or group = "เปิดลิ้นชัก" Then
            Dim form As New FormFader
            form.SetscreenCenter(Me)
        End If
        ' Paging state is reset before the first bind so that the Load branch turns page into 1.
        l_Lfood.Text = "0/0"
        page = 0
        max = 0
        min = 0
        BindReason("Load")
        TextBox1.Text = ""
    End Sub
    ''' <summary>
    ''' Pages by key rather than by offset. Load takes the first MaxReason rows, Next takes rows
    ''' with reasonid above max, and Back takes rows below min in descending order so the nearest
    ''' ones come first. Any exception is swallowed, and an empty result leaves the page, the bounds
    ''' and the buttons unchanged, so Next on the last page does nothing.
    ''' </summary>
    Sub BindReason(ByVal type)
        Try

            If type = "Load" Then
                ' Single quotes in group are doubled so the value stays inside the SQL string
                ' literal.
                str = "select top " & ShareValue.MaxReason & " * from reasonmast where reasongrp = '" & group.Replace("'", "''") & "' order by reasonid"
            ElseIf type = "Next" Then
                str = "select top " & ShareValue.MaxReason & " * from reasonmast where reasongrp = '" & group.Replace("'", "''") & "' and reasonid > " & max & "  order by reasonid"
            Else
                str = "select top " & ShareValue.MaxReason & " * from reasonmast where reasongrp = '" & group.Replace("'", "''") & "' and reasonid < " & min & "  order by reasonid desc"
            End If
            tb = ObjAcc.GetDataTable(str, "reasonmast")
            total = ObjAcc.ExecScalar("select count(*) from reasonmast where reasongrp = '" & group.Replace("'", "''") & "'")
            If tb.Rows.Count > 0 Then
                If type = "Load" Or type = "Next" Then
                    page += 1
                    min = tb.Rows(0)("reasonid")
                    max = tb.Rows(tb.Rows.Count - 1)("reasonid")
                    CreateListReason()
                Else
                    ' Back rows arrive in descending order, so the first row holds the largest id
                    ' and the last row the smallest.
                    page -= 1
                    max = tb.Rows(0)("reasonid")
                    min = tb.Rows(tb.Rows.Count - 1)("reasonid")
                    CreateListReason()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Sub CreateListReason()
        Dim i As Integer
        Dim x As Integer = 22 'จุดเริ่มของข้างขวา
        Dim y As Integer = 30 'จุดเริ่มของข้างบน
        General.ClearControls(Panel2)
        ' Page count rounds up: with total 25 and MaxReason 12, the label after loading reads 1/3.
        l_Lfood.Text = page & "/" & CInt(Math.Ceiling(total / ShareValue.MaxReason))
        ' The view drops reasonid 0 and re-sorts ascending, which also restores ascending order
        ' for a Back page fetched in descending order.
        Dim dv As DataView = New DataView(tb, "reasonid <> 0", "reasonid", DataViewRowState.CurrentRows)
        For i = 0 To dv.Count - 1
            Dim button As New Button
            button.Name = "bl" & dv(i)("reasonid")
            button.Tag = dv(i)("reasonid")
            button.Text = ObjGen.CheckNull(dv(i)("reasondesc"), "")
            ' PerPageReason is the number of buttons per row. With 3 per row, buttons i = 0, 1, 2
            ' sit at x 22, 22+W+10 and 22+2(W+10). After the third, y moves down by H+10 and x
            ' returns to 22.
            If (i + 1) Mod ShareValue.PerPageReason = 0 Then
                button.SetBounds(x, y, ShareValue.W_Reason, ShareValue.H_Reason)
                y = y + ShareValue.H_Reason + 10
                x = 22
            Else
                button.SetBounds(x, y, ShareValue.W_Reason, ShareValue.H_Reason)
                x = x + ShareValue.W_Reason + 10
            End If
            SetProperties(button)
            Panel2.Controls.Add(button)
            AddHandler button.Click, AddressOf Me.Button_Click
        Next
    End Sub
    Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the clicked button's text is kept; the reasonid stored in its Tag is not passed on.
        button_re = CType(sender, Button)
        TextBox1.Text = button_re.Text
        Me.Close()
    End Sub
    Sub SetProperties(ByVal b As Button)
        Dim font As New Font("Tahoma", ShareValue.fontHeight_reason, FontStyle.Bold)
        b.Font = font
        b.TextAlign = ContentAlignment.MiddleCenter
        b.BackColor = Color.Lavender
    End Sub

    Private Sub b_Lback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lback.Click
        BindReason("Back")
    End Sub

    Private Sub b_Lnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lnext.Click
        BindReason("Next")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
