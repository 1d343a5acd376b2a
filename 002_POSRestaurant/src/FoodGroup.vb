Imports POS_Restaurant.ShareValue
Imports POS_Restaurant.Manage

''' <summary>
''' Arranges the food-group buttons of the order screen, the way FoodDetail_arrange arranges the
''' food buttons: click a source then a destination to swap their order_id, and use the context
''' menu to change a button's colour or to hide or show it. Buttons are laid out and paged as the
''' order screen does (Order_frm.OrderGridAndFoodGroups.vb CreateGroupFood).
''' </summary>
Public Class FoodGroup
    Dim curr_button As New Button
    Private tb As DataTable
    Private ObjAcc As New ManageCon
    Dim ObjGen As New General
    Private min_fg As Integer
    ' grpid and order_id of the first button clicked; 0 while nothing is selected.
    Dim source_id, source_pos As Integer

    Dim EngClass As New EngClass
    Private Sub FoodGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_FoodGroup()
        End If
        If screenWidth <= 1280 And screenHeight < 1024 Then
            ObjAcc.check_environment_food_group()
        End If
        min_fg = 0
        RefreshForm()
    End Sub

    Sub RefreshForm()
        source_id = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        tb = ObjAcc.GetDataTable("select * from foodgrp order by order_id", "")
        GroupBox1.Controls.Clear()
        If tb Is Nothing Then Exit Sub
        Label1.Text = (min_fg \ MaxFoodgroup + 1) & "/" & CInt(Math.Ceiling(tb.Rows.Count / MaxFoodgroup))
        Dim x As Integer = 3, y As Integer = 20
        For i As Integer = min_fg To Math.Min(min_fg + MaxFoodgroup, tb.Rows.Count) - 1
            Dim r As DataRow = tb.Rows(i)
            Dim bt As New Button
            bt.Tag = r("grpid")
            bt.Text = ObjGen.CheckNull(r("grpdesc"), "")
            bt.TextAlign = ContentAlignment.MiddleLeft
            bt.Font = New Font("Tahoma", fontHeight_group, FontStyle.Bold)
            bt.SetBounds(x, y, W_foodgrp, H_foodgrp)
            If (i - min_fg + 1) Mod PerPageFoodgroup = 0 Then
                x = 3
                y += H_foodgrp + 3
            Else
                x += W_foodgrp + 3
            End If
            ' Hidden groups keep their slot on the order screen; here they are drawn grey.
            If ObjGen.CheckNull(r("flag_hide"), "") = "Y" Then
                bt.ForeColor = Color.White
                bt.BackColor = Color.DimGray
            Else
                bt.BackColor = Color.FromArgb(Val(r("Red").ToString), Val(r("Green").ToString), Val(r("Blue").ToString))
            End If
            bt.ContextMenuStrip = ContextMenuStrip1
            AddHandler bt.Click, AddressOf Button_fg_Click
            AddHandler bt.MouseDown, AddressOf Button_MouseDown
            GroupBox1.Controls.Add(bt)
        Next
    End Sub

    Sub Button_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        curr_button = sender
    End Sub

    ''' <summary>
    ''' First click picks the source, second click on another group swaps the two positions.
    ''' </summary>
    Sub Button_fg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim bt As Button = sender
        Dim pos As Integer = CInt(tb.Select("grpid = " & CInt(bt.Tag))(0)("order_id"))
        If source_id = 0 Then
            source_id = bt.Tag
            source_pos = pos
            TextBox1.Text = bt.Text
        ElseIf source_id <> CInt(bt.Tag) Then
            TextBox2.Text = bt.Text
            If ObjAcc.ExecNonquery("update foodgrp set order_id = @p0 where grpid = @p1", source_pos, bt.Tag) Then
                ObjAcc.ExecNonquery("update foodgrp set order_id = @p0 where grpid = @p1", pos, source_id)
            End If
            RefreshForm()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If min_fg + MaxFoodgroup < tb.Rows.Count Then
            min_fg += MaxFoodgroup
            RefreshForm()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If min_fg > 0 Then
            min_fg -= MaxFoodgroup
            RefreshForm()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            ObjAcc.ExecNonquery("update foodgrp set Red = @p0, Green = @p1, Blue = @p2 where grpid = @p3", CInt(ColorDialog1.Color.R), CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B), curr_button.Tag)
            RefreshForm()
        End If
    End Sub

    Private Sub แสดงปมToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles แสดงปมToolStripMenuItem.Click
        ObjAcc.ExecNonquery("update foodgrp set flag_hide = @p0 where grpid = @p1", "N", curr_button.Tag)
        RefreshForm()
    End Sub

    Private Sub ซอนปมToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ซอนปมToolStripMenuItem.Click
        ObjAcc.ExecNonquery("update foodgrp set flag_hide = @p0 where grpid = @p1", "Y", curr_button.Tag)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Renumbers every group 1..N in its current order, which repairs shared or missing order_id.
    ''' </summary>
    Private Sub Move_pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_pos.Click
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To tb.Rows.Count - 1
            ObjAcc.ExecNonquery("update foodgrp set order_id = @p0 where grpid = @p1", i + 1, tb.Rows(i)("grpid"))
        Next
        RefreshForm()
        Me.Cursor = Cursors.Default
        MessageBox.Show("ดำเนินการเรียบร้อย โปรดลองย้ายตำแหน่งใหม่", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
