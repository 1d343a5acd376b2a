''' <summary>
''' Shows the special options for one food item as a grid of buttons, and collects the options the
''' user picks. On load it lays out the form for the screen size, resets the selection text and
''' price, snapshots l_arrSP into before_arrsp, and calls BindFood to fetch the first page from
''' special_spec_order, filtered by foodid and the group id held in GroupBox1.Tag. BindFood keeps
''' the lowest and highest spid of the page in min_fg and max_fg so the next and back pages can be
''' fetched by key. CreateSP turns each row into a button wired to one of three click handlers. Each
''' handler appends the option id to l_arrSP, adds its text to TextBox1 and TextBox1_eng separated
''' by semicolons, adds its price to TextBox2, and then closes the form.
''' </summary>
Public Class Order_special

    Dim button_fg As New Button
    ''' <summary>
    ''' Copy of l_arrSP taken on load; Button3 restores it to undo picks made since the form opened.
    ''' </summary>
    Dim before_arrsp As New ArrayList
    Dim tb_fg As DataTable
    ''' <summary>
    ''' min_fg and max_fg hold the smallest and largest spid on the current page and bound the next
    ''' and back queries.
    ''' </summary>
    Dim min_fg As String
    Dim max_fg As String
    Public page_fg As Integer
    ''' <summary>
    ''' Row count for this food and group, used only to show the page total.
    ''' </summary>
    Public total_fg As Integer
    Private ObjAcc As New POS_Restaurant.Manage.ManageCon
    Private ObjGen As New General
    Private food_g As String
    Public foodid As Integer


    ''' <summary>
    ''' Ids of the picked options, taken from the button names; CheckListDup searches it.
    ''' </summary>
    Public l_arrSP As New ArrayList
    Dim EngClass As New EngClass
    Private Sub Order_special_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_special()
        End If
        ' set form position 
        If ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight = 1024 Then
            Me.Location = New System.Drawing.Point(555, 227)

        ElseIf ShareValue.screenWidth = 1600 AndAlso ShareValue.screenHeight >= 900 Then
            Me.Location = New System.Drawing.Point(555, 100)

        ElseIf ShareValue.screenWidth > 1600 AndAlso ShareValue.screenHeight >= 900 Then
            Me.Location = New System.Drawing.Point(555, 180)

        ElseIf ShareValue.screenWidth > 1280 And ShareValue.screenWidth < 1600 AndAlso ShareValue.screenHeight >= 900 Then
            Me.Location = New System.Drawing.Point(555, 200)

        ElseIf (ShareValue.screenWidth = 1366 OrElse ShareValue.screenWidth = 1360) AndAlso ShareValue.screenHeight = 768 Then
            Me.Location = New System.Drawing.Point(600, 0)

        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight <= 800 Then
            Me.Location = New System.Drawing.Point(555, 210)
            Me.Height = 578

            b_Gback.Width = 66
            b_Gback.Height = 54

            b_Gnext.Width = 66
            b_Gnext.Height = 54

            'Load picture
            b_Gback.Image = My.Resources._3
            b_Gnext.Image = My.Resources._41

            Button2.Image = My.Resources.exet38
            Button1.Image = My.Resources.mark38

            Button2.Width = 105
            Button2.Height = 65

            Button1.Width = 105
            Button1.Height = 65

            Button3.Width = 100
            Button3.Height = 65

            l_Gfood.Location = New Point(325, 25)
            b_Gback.Location = New Point(250, 13)
            b_Gnext.Location = New Point(378, 13)

            p_Gfood_bt.Height = 80
        Else

            Me.Width = 573
            Me.Height = 578
            p_Gfood_bt.Height = 80

            b_Gback.Width = 66
            b_Gback.Height = 54

            b_Gnext.Width = 66
            b_Gnext.Height = 54


            b_Gback.Location = New Point(180, 12)
            b_Gnext.Location = New Point(300, 12)

            Button2.Image = My.Resources.exet38
            Button1.Image = My.Resources.mark38

            'Load picture
            b_Gback.Image = My.Resources._3
            b_Gnext.Image = My.Resources._41

            Button1.Width = 90
            Button1.Height = 56

            Button2.Width = 90
            Button2.Height = 56


            Button3.Width = 90
            Button3.Height = 56

            Button1.Location = New Point(380, 12)
            Button2.Location = New Point(475, 12)
            l_Gfood.Location = New Point(249, 27)

            Label1.Font = New Font("Tahoma", 10, FontStyle.Bold)
            Label2.Font = New Font("Tahoma", 10, FontStyle.Bold)
            TextBox1.Font = New Font("Tahoma", 12, FontStyle.Bold)
            TextBox1.Location = New Point(100, 17)
            TextBox1.Width = 280
            Label1.Location = New Point(5, 20)
            Label2.Location = New Point(385, 20)
            TextBox2.Width = 100
            TextBox2.Location = New Point(450, 17)
            Me.Location = New Point(448, 190)

        End If
        ' page_fg starts at 0 because BindFood("Load") increments it, which gives page 1.
        page_fg = 0
        l_Gfood.Text = "1/1"
        max_fg = 0
        min_fg = 0
        ClearSP()
        TextBox1.Text = ""
        TextBox1_eng.Text = ""
        TextBox2.Text = "0"
        before_arrsp = New ArrayList(l_arrSP)
        BindFood("Load")
    End Sub
    Private Sub b_Gnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gnext.Click
        BindFood("Next")
    End Sub

    Private Sub b_Gback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Gback.Click
        BindFood("Back")
    End Sub
    ''' <summary>
    ''' Load takes the lowest spids, and Next takes spids above max_fg in ascending order. Any other
    ''' type (Back) takes spids below min_fg in descending order, so back rows arrive highest first.
    ''' Each page holds at most ShareValue.MaxSP rows.
    ''' </summary>
    Sub BindFood(ByVal Type As String)
        Try
            If Type = "Load" Then
                food_g = "select  top " & ShareValue.MaxSP & "  * from special_spec_order where spfodid = " & foodid & " and specgrpid = " & GroupBox1.Tag & " order by spid  "
            ElseIf Type = "Next" Then
                food_g = "select  top " & ShareValue.MaxSP & " * from special_spec_order where spfodid = " & foodid & " and specgrpid = " & GroupBox1.Tag & " and spid > " & max_fg & "  order by spid "
            Else
                food_g = "select top " & ShareValue.MaxSP & " * from special_spec_order where spfodid = " & foodid & " and specgrpid = " & GroupBox1.Tag & " and spid < " & min_fg & "  order by spid desc "
            End If

            tb_fg = ObjAcc.GetDataTable(food_g, "special_spec_order")
            ' If a next or back query returns no rows, nothing changes: the buttons, the page
            ' number and the bounds stay as they are at either end.
            If tb_fg.Rows.Count > 0 Then
                total_fg = ObjAcc.ExecScalar("select count(*) from special_spec_order where spfodid = " & foodid & " and specgrpid = " & GroupBox1.Tag)
                If tb_fg.Rows.Count > 0 Then

                    If Type = "Load" OrElse Type = "Next" Then
                        page_fg += 1
                        min_fg = tb_fg.Rows(0)("spid")
                        max_fg = tb_fg.Rows(tb_fg.Rows.Count - 1)("spid")
                        CreateSP()
                    Else
                        ' The back query is sorted descending, so the bounds are swapped relative
                        ' to the forward case. Example: page 2 shows spids 11 to 20; Back fetches
                        ' 10 down to 1, giving max 10, min 1 and page 1.
                        page_fg -= 1
                        max_fg = tb_fg.Rows(0)("spid")
                        min_fg = tb_fg.Rows(tb_fg.Rows.Count - 1)("spid")
                        CreateSP()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' The DataView re-sorts rows ascending by spid and drops spid 0, so back pages display in the
    ''' same order as forward ones.
    ''' </summary>
    Sub CreateSP()
        Dim X As Integer = 17 'left start
        Dim Y As Integer = 17 'top start
        ClearSP()
        ' The page count rounds up: 25 options with MaxSP 10 gives 3 pages.
        l_Gfood.Text = page_fg & "/" & CInt(Math.Ceiling(total_fg / ShareValue.MaxSP))

        Dim dv As New DataView(tb_fg, "spid <> 0", "spid", DataViewRowState.CurrentRows)
        For i As Integer = 0 To dv.Count - 1
            Dim b As New Button
            ' The name is "bg" plus the spid; the handlers recover the id with Substring(2), and
            ' ClearSP relies on the prefix.
            b.Name = "bg" & dv(i)("spid")
            ' The tag packs "price;english text"; the handlers split it on the semicolon, with
            ' index 0 the price and index 1 the English text.
            b.Tag = dv(i)("specprice") & ";" & dv(i)("specialdesc_eng")
            b.TextAlign = ContentAlignment.MiddleLeft
            b.Text = ObjGen.CheckNull(dv(i)("specialdesc"), "")


            b.Font = New Font("Tahoma", 10, FontStyle.Bold)
            ' With a background image, the caption moves to the bottom so the picture stays
            ' visible. The image loads only if the file exists under ShareValue.SavePath.
            If ObjGen.CheckNull(dv(i)("sp_background"), "") <> "" Then
                Dim imagefile As New IO.FileInfo(ShareValue.SavePath & ObjGen.CheckNull(dv(i)("sp_background"), ""))
                If imagefile.Exists Then
                    b.BackgroundImage = Bitmap.FromFile(ShareValue.SavePath & dv(i)("sp_background"))
                End If
                b.TextAlign = ContentAlignment.BottomCenter
            Else
                b.TextAlign = ContentAlignment.MiddleCenter
            End If

            ' Buttons flow left to right with an 11-pixel gap, and every PerPageSP-th button ends
            ' a row. Example with PerPageSP 3: buttons 1 and 2 advance X; button 3 moves Y down
            ' and resets X to 17.
            If (i + 1) Mod ShareValue.PerPageSP = 0 Then
                b.SetBounds(X, Y, ShareValue.W_SP, ShareValue.H_SP)
                Y = Y + ShareValue.H_SP + 11
                X = 17
            Else
                b.SetBounds(X, Y, ShareValue.W_SP, ShareValue.H_SP)
                X = X + ShareValue.W_SP + 11
            End If

            SetProperties(b)
            GroupBox1.Controls.Add(b)

            ' Two fixed captions get handlers that open a follow-up dialog; every other caption
            ' uses Button_SP_Click.
            If b.Text = "กำหนดเวลา" Then
                AddHandler b.Click, AddressOf Button_Click_Time
            ElseIf b.Text = "กำหนดข้อความ" Then
                AddHandler b.Click, AddressOf Button_Click_msg
            Else
                AddHandler b.Click, AddressOf Button_SP_Click
            End If

        Next

    End Sub
    ''' <summary>
    ''' Hides this form, opens frm_add_msg modally, and appends its text to both description boxes
    ''' when that text is not blank; the same entered text goes into the English box. The id is
    ''' added without a duplicate check.
    ''' </summary>
    Sub Button_Click_msg(ByVal sender As Object, ByVal e As System.EventArgs)
        button_fg = sender
        Dim arr_fg As Array
        arr_fg = button_fg.Tag.ToString.Split(CChar(";"))
        l_arrSP.Add(button_fg.Name.Substring(2))
        If TextBox1.Text = "" Then
            Me.Hide()
            frm_add_msg.ShowDialog()
            If Trim(frm_add_msg.TextBox1.Text) <> "" Then
                TextBox1.Text = frm_add_msg.TextBox1.Text
                TextBox1_eng.Text = frm_add_msg.TextBox1.Text
            Else
                TextBox1.Text = ""
                TextBox1_eng.Text = ""
            End If
        Else
            Me.Hide()
            frm_add_msg.ShowDialog()
            If Trim(frm_add_msg.TextBox1.Text) <> "" Then
                TextBox1.Text = TextBox1.Text & ";" & frm_add_msg.TextBox1.Text
                TextBox1_eng.Text = TextBox1_eng.Text & ";" & frm_add_msg.TextBox1.Text
            Else
                TextBox1.Text = TextBox1.Text
                TextBox1_eng.Text = TextBox1_eng.Text
            End If

        End If
        ' When sel_food_type is "Y" the price is added once; otherwise the running total plus this
        ' price is multiplied by sel_food_qty. Example: total 0, price 20 and quantity 2 give 40.
        If Order_frm.sel_food_type = "Y" Then
            TextBox2.Text = CInt(TextBox2.Text) + CInt(arr_fg(0))
        Else
            TextBox2.Text = (CInt(TextBox2.Text) + CInt(arr_fg(0))) * Order_frm.sel_food_qty
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads a time from frmsp_time instead of a message. A masked text of only ":" means nothing
    ''' was entered; the boxes then keep their earlier text, or stay empty if they were empty.
    ''' </summary>
    Sub Button_Click_Time(ByVal sender As Object, ByVal e As System.EventArgs)
        button_fg = sender
        Dim arr_fg As Array
        arr_fg = button_fg.Tag.ToString.Split(CChar(";"))
        l_arrSP.Add(button_fg.Name.Substring(2))
        If TextBox1.Text = "" Then

            Me.Hide()
            frmsp_time.ShowDialog()
            If Trim(frmsp_time.MaskedTextBox1.Text) <> ":" Then
                ' The same fixed prefix goes before the time in both the Thai and the English box.
                TextBox1.Text = "ปรุงเวลา " & frmsp_time.MaskedTextBox1.Text

                TextBox1_eng.Text = "ปรุงเวลา " & frmsp_time.MaskedTextBox1.Text
            Else
                TextBox1.Text = ""
                TextBox1_eng.Text = ""
            End If
        Else

            Me.Hide()
            frmsp_time.ShowDialog()
            If Trim(frmsp_time.MaskedTextBox1.Text) <> ":" Then
                TextBox1.Text = TextBox1.Text & ";" & "ปรุงเวลา " & frmsp_time.MaskedTextBox1.Text
                TextBox1_eng.Text = TextBox1_eng.Text & ";" & "ปรุงเวลา " & frmsp_time.MaskedTextBox1.Text
            Else
                TextBox1.Text = TextBox1.Text
                TextBox1_eng.Text = TextBox1_eng.Text

            End If
        End If
        If Order_frm.sel_food_type = "Y" Then
            TextBox2.Text = CInt(TextBox2.Text) + CInt(arr_fg(0))
        Else
            TextBox2.Text = (CInt(TextBox2.Text) + CInt(arr_fg(0))) * Order_frm.sel_food_qty
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes option buttons from last to first, then clears the collection so no control remains
    ''' in the group.
    ''' </summary>
    Private Sub ClearSP()
        For i As Integer = GroupBox1.Controls.Count - 1 To 0 Step -1
            Dim c As Control = GroupBox1.Controls(i)
            If TypeOf c Is Button AndAlso c.Name.StartsWith("bg") Then
                General.DisposeControl(c)
            End If
        Next
        GroupBox1.Controls.Clear()
    End Sub

    Sub SetProperties(ByVal b As Button)
        b.BackColor = Color.FromArgb(230, 255, 220)
        b.ForeColor = Color.Black
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
    End Sub

    ''' <summary>
    ''' Adds a plain option only if its spid is not already in l_arrSP; a repeated click does
    ''' nothing and leaves the form open.
    ''' </summary>
    Sub Button_SP_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        button_fg = sender
        Dim arr_fg As Array
        arr_fg = button_fg.Tag.ToString.Split(CChar(";"))

        If CheckListDup(button_fg.Name.Substring(2)) = True Then
            l_arrSP.Add(button_fg.Name.Substring(2))

            If TextBox1.Text = "" Then
                TextBox1.Text = button_fg.Text
                ' The English text comes from the second part of the tag, and the Thai text from
                ' the caption.
                TextBox1_eng.Text = arr_fg(1)
            Else
                TextBox1.Text = TextBox1.Text & ";" & button_fg.Text
                TextBox1_eng.Text = TextBox1_eng.Text & ";" & arr_fg(1)
            End If

            If Order_frm.sel_food_type = "Y" Then
                TextBox2.Text = CInt(TextBox2.Text) + CInt(arr_fg(0))
            Else
                TextBox2.Text = (CInt(TextBox2.Text) + CInt(arr_fg(0))) * Order_frm.sel_food_qty
            End If

            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when spid is absent, meaning the option may be added. The list holds strings
    ''' from Substring, so each entry is compared with the Integer by late-bound equality.
    ''' </summary>
    Function CheckListDup(ByVal spid As Integer) As Boolean
        For i As Integer = 0 To l_arrSP.Count - 1

            If l_arrSP(i) = spid Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Discards all selections, including those made before this visit, and closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        page_fg = 0
        ClearSP()
        TextBox1.Text = ""
        TextBox1_eng.Text = ""
        TextBox2.Text = "0"
        l_arrSP.Clear()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes and keeps the current selections.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the text and price and restores l_arrSP to the snapshot taken at load, leaving the
    ''' form open.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = ""
        TextBox1_eng.Text = ""
        TextBox2.Text = "0"
        l_arrSP = New ArrayList(before_arrsp)
    End Sub
End Class
