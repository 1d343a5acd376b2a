' Builds the order screen's paged food buttons and special-group buttons, and turns a food button
' click into an order row. BindFoodList moves a window of ShareValue.MaxFoodlist rows over tb_fl,
' calls GetData with the window bounds, and lets CreateListFood draw tb_fl_tmp into GroupBox3.
' BindSpecial pages specgrp_tbl by id and CreateSpecial draws the result into GroupBox7. In the
' normal mode each food button carries its data in a semicolon-joined Tag, which Button_fl_Click
' splits to either add to the last matching grid row or fill the sel_ fields and call SaveOrder.
' BindSpecial also assigns tb_fl, the same table the food paging reads.
Imports System.IO

Partial Public Class Order_dev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps min_fl/max_fl as an inclusive row window of MaxFoodlist rows. With MaxFoodlist 12 and
    ''' 30 rows, Load gives 0..11 (page 1), Next gives 12..23 and then 24..35 (page 3), and a
    ''' further Next wraps to 0..11 (page 1).
    ''' </summary>
    Sub BindFoodList(ByVal Type As String)
        Try
            If Type = "Load" Then
                min_fl = 0
                max_fl = ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl < tb_fl.Rows.Count - 1 Then
                min_fl = max_fl + 1
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Back" And min_fl > 0 Then
                min_fl = min_fl - ShareValue.MaxFoodlist
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl >= tb_fl.Rows.Count - 1 Then
                min_fl = 0
                max_fl = ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
                page_fl = 0
            Else
                ' Back on the first page, or any other Type, empties tb_fl_tmp so the check below
                ' skips the redraw and the buttons already shown stay.
                tb_fl_tmp.Rows.Clear()
            End If
            ' CreateListFood reads this for the page total in its label.
            total_fl = tb_fl.Rows.Count

            If tb_fl_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fl = page_fl + 1
                    CreateListFood()
                Else
                    ' Keeps the page counter from dropping below 1.
                    If page_fl > 0 Then
                        page_fl = page_fl - 1
                    Else
                        page_fl = 1
                    End If

                    CreateListFood()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every control in GroupBox3 with one button per tb_fl_tmp row, laid out in a grid
    ''' from the ShareValue sizes.
    ''' </summary>
    Sub CreateListFood()
        Dim x As Integer = 4
        Dim y As Integer = 16

        '******************************************************
        General.ClearControls(GroupBox3)
        ' With 30 rows and MaxFoodlist 12 the label reads "1/3", since Ceiling(2.5) is 3.
        l_Lfood.Text = page_fl & "/" & CInt(Math.Ceiling(total_fl / ShareValue.MaxFoodlist))

        For i As Integer = 0 To tb_fl_tmp.Rows.Count - 1
            '***********************************CreateButton******************
            Dim b As New Button

            ' In the ตามราคา mode the button is named from fodids and its Tag holds only the name,
            ' because Button_fl_price_Click uses the button text rather than the Tag.
            If button_fg.Text = "ตามราคา" Then
                b.Name = "bl" & tb_fl_tmp.Rows(i).Item("fodids")
                b.Tag = tb_fl_tmp.Rows(i).Item("fodname")
                Dim charFodId As Integer = (ShareValue.W_foodlist / 10) - Len(tb_fl_tmp.Rows(i).Item("fodids"))

            Else
                b.Name = "bl" & tb_fl_tmp.Rows(i).Item("fodid")
                ' Button_fl_Click reads these seven fields by position (name, price, fodsusales,
                ' unit, printer, outofstock, English name), so their order must stay in step with
                ' it.
                b.Tag = tb_fl_tmp.Rows(i).Item("fodname") & ";" & ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodprice"), "") & ";" & ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodsusales"), "") & ";" & ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodunit"), "") & ";" & tb_fl_tmp.Rows(i).Item("fodprinter") & ";" & tb_fl_tmp.Rows(i).Item("outofstock") & ";" & tb_fl_tmp.Rows(i).Item("fodname_eng")

                Dim charFodId As Integer = (ShareValue.W_foodlist / 10) - (Len(tb_fl_tmp.Rows(i).Item("fodid"))) + (Len(tb_fl_tmp.Rows(i).Item("fodprice")))

            End If
            ' Caps the caption at 30 characters; Button_fl_price_Click passes this shortened text
            ' on as the food name.
            b.Text = IIf(ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodname"), "").Length > 30, Mid(ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodname"), ""), 1, 30), ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodname"), ""))
            ' Buttons with a food image use the second font height and top-aligned text so the
            ' text clears the picture.
            If ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fod_image"), "") <> "" Then
                If button_fg.Text = "ตามราคา" Then
                Else
                    If ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodprice_iamge"), "") <> "" Then
                        Dim f1 As New FileInfo(ShareValue.SavePath & ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodprice_iamge"), ""))
                        If f1.Exists Then
                            b.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb_fl_tmp.Rows(i).Item("fodprice_iamge")))
                        End If
                    End If
                    ' The food picture goes in BackgroundImage while the price picture uses Image,
                    ' so a button can show both.
                    Dim f As New FileInfo(ShareValue.SavePath & tb_fl_tmp.Rows(i).Item("fod_image"))
                    If f.Exists Then
                        b.BackgroundImage = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb_fl_tmp.Rows(i).Item("fod_image")))
                    End If
                End If

                b.Font = New Font("Tahoma", ShareValue.fontHeight_foodlist2, FontStyle.Bold)
                b.TextAlign = ContentAlignment.TopCenter
            Else
                If button_fg.Text = "ตามราคา" Then
                Else
                    If ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodprice_iamge"), "") <> "" Then
                        Dim f As New FileInfo(ShareValue.SavePath & ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("fodprice_iamge"), ""))
                        If f.Exists Then
                            b.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & tb_fl_tmp.Rows(i).Item("fodprice_iamge")))
                        End If
                    End If
                End If

                b.Font = New Font("Tahoma", ShareValue.fontHeight_foodlist, FontStyle.Bold)
                b.TextAlign = ContentAlignment.MiddleCenter
            End If

            ' Every PerPageFoodlist-th button ends a row. With PerPageFoodlist 4 and width 100,
            ' the first row sits at x 4, 106, 208, 310 and the next row starts at x 3, H_foodlist
            ' + 2 lower.
            If (i + 1) Mod ShareValue.PerPageFoodlist = 0 Then
                b.SetBounds(x, y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                y = y + ShareValue.H_foodlist + 2
                x = 3
            Else
                b.SetBounds(x, y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                x = x + ShareValue.W_foodlist + 2
            End If
            SetPropertiesFL(b)
            ' A stored colour requires green and blue as well as red; rows without red take
            ' button_fg's colour.
            If ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("red"), "") <> "" Then
                b.BackColor = Color.FromArgb(tb_fl_tmp.Rows(i).Item("red"), tb_fl_tmp.Rows(i).Item("green"), tb_fl_tmp.Rows(i).Item("blue"))
            Else
                b.BackColor = button_fg.BackColor
            End If

            ' Hidden buttons still take their grid slot, because the position was already
            ' advanced.
            If ObjGen.CheckNull(tb_fl_tmp.Rows(i).Item("flag_hide"), "") = "Y" Then
                b.Visible = False
            End If

            GroupBox3.Controls.Add(b)
            ' The handler follows the same mode test as the Name and Tag, so each handler gets the
            ' Tag layout it expects.
            If button_fg.Text = "ตามราคา" Then
                AddHandler b.Click, AddressOf Button_fl_price_Click
            Else
                AddHandler b.Click, AddressOf Button_fl_Click
            End If

        Next
        '******************************************************
    End Sub

    Sub SetPropertiesFL(ByVal b As Button)
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
        b.ForeColor = Color.Black
    End Sub

    Sub Button_fl_price_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Order_FoodByPrice modally with the button's text and the current category button.
        button_fl = sender
        Order_FoodByPrice.food_name = button_fl.Text
        Order_FoodByPrice.button_fg = button_fg
        Order_FoodByPrice.StartPosition = FormStartPosition.CenterScreen
        Order_FoodByPrice.ShowDialog()
    End Sub

    Sub Button_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearOrder()
        button_fl = sender
        Dim fodname As String = button_fl.Tag.ToString
        Dim ary_str As Array = fodname.Split(";")
        Dim fodprice As Decimal = 0
        Dim fodorg_qty As Decimal = 0

        ' The second-to-last Tag field is outofstock; "Y" shows Msgbox_frm1 and adds nothing.
        If ary_str(ary_str.Length - 2) = "Y" Then
            Msgbox_frm1.ShowDialog()
            Exit Sub
        End If
        Calculator.type = ""

        ' When fodsusales is "Y" the quantity comes from the Calculator dialog; otherwise it is
        ' fixed at 1.
        If ary_str(2) = "Y" Then
            Calculator.type = ""
            Calculator.ShowDialog()
        Else
            Calculator.TextBox1.Text = 1
        End If

        ' A quantity of 0 adds nothing.
        If Calculator.TextBox1.Text <> 0 Then
            If Me.DataGridView1.Rows.Count <> 0 Then
                ' If the last grid row is this same food (button name without its "bl" prefix)
                ' with status ปกติ, the quantity is added to that order row instead of inserting a
                ' new one.
                If Me.DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = Me.button_fl.Name.Substring(2) And Me.DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = "ปกติ" Then
                    sel_ordid = Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells("g_ordid").Value
                    UpdateOrderQTY(Calculator.TextBox1.Text)
                    Me.BindOrder("Load", 0)
                    Exit Sub
                End If
            End If
            fodorg_qty = Calculator.TextBox1.Text
            If ary_str(2) = "Y" Then
                ' The price scales by quantity over the unit field. Quantity 250, price 100 and
                ' unit 1000 give CInt(25000) / 1000 = 25.
                fodprice = CInt(Calculator.TextBox1.Text * CDec(ary_str(1))) / CDec(ary_str(3))
            Else
                fodprice = Calculator.TextBox1.Text * CDec(ary_str(1))
            End If


            sel_food_id = button_fl.Name.Substring(2)
            sel_food_name_sp = ary_str(0)
            sel_food_name = ary_str(0)
            sel_food_qty = fodorg_qty
            sel_food_type = ary_str(2)
            ' Stored as text with grouping and two decimals, for example 1234.5 becomes
            ' "1,234.50".
            sel_food_price = Format(fodprice, "0,0.00")
            sel_food_printer = ary_str(4)
            sel_food_name_eng = ary_str(6)
            sel_food_name_eng_sp = ary_str(6)
            ' SaveOrder reads all the sel_ fields set above, and BindOrder then reloads the grid
            ' so the new row becomes the last one for the merge check.
            SaveOrder()
            BindOrder("Load", 0)
        End If
    End Sub

    ''' <summary>
    ''' Without the "save order" role it shows a message and returns False, the Boolean default.
    ''' </summary>
    Function SaveOrder() As Boolean
        If ShareValue.CheckRole("save order", False) Then
            SaveOrder = ObjAcc.InsertOrder_dev(new_orid, t_name, sel_food_id, sel_food_name, sel_food_name_sp, lotid, order_empid, sel_food_qty, sel_food_price, sel_food_printer, l_arrSP, special_type, sel_food_name_eng, sel_food_name_eng_sp)
        Else
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")
        End If
    End Function

    ''' <summary>
    ''' Records specials for the selected order row, sel_ordid, under the same role check.
    ''' </summary>
    Function UpdateOrderSP() As Boolean
        If ShareValue.CheckRole("save order", False) Then
            Return ObjAcc.InsertSpecial(sel_ordid, l_arrSP, special_type, sel_food_name_sp, sel_food_name_eng_sp, sel_food_price, order_empid)
        Else
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")
        End If
    End Function

    ''' <summary>
    ''' Changes the quantity of the order row in sel_ordid; Button_fl_Click sets sel_ordid before
    ''' calling this.
    ''' </summary>
    Function UpdateOrderQTY(ByVal QTY As Decimal) As Boolean
        If ShareValue.CheckRole("save order", False) Then
            Return ObjAcc.UpdateOrderQTY_One(sel_ordid, order_empid, QTY)
        Else
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")
        End If
    End Function

    'special*********************************************************************************************************************************************************
    Dim min_sp, max_sp As Integer ' the lowest and highest special group id on the page, for Next and Back
    ''' <summary>
    ''' Pages visible special groups nine at a time by id rather than by row offset. With ids 1..20,
    ''' Load shows 1..9, Next shows 10..18, and Back then shows 1..9 again.
    ''' </summary>
    Sub BindSpecial(ByVal Type As String)
        Try
            ' The box is cleared first, so a page with no rows leaves it empty while min_sp and
            ' max_sp keep their old values.
            General.ClearControls(GroupBox7)

            If Type = "Load" Then
                food_l = "select top " & 9 & " * from specgrp_tbl where  flag_hide = 'N' order by specgrpid "
            ElseIf Type = "Next" Then
                food_l = "select top " & 9 & " * from specgrp_tbl where  specgrpid > " & max_sp & " and flag_hide = 'N'  order by specgrpid"
            Else
                ' Descending order picks the nine ids just below min_sp; CreateSpecial sorts them
                ' back into ascending order.
                food_l = "select top " & 9 & " * from specgrp_tbl where  specgrpid < " & min_sp & " and flag_hide = 'N' order by specgrpid desc"
            End If
            tb_fl = ObjAcc.GetDataTable(food_l, "specgrp_tbl")
            If tb_fl.Rows.Count > 0 Then
                ' Both bounds come from the fetched rows, including id 0, which the display hides.
                min_sp = tb_fl.Compute("min(specgrpid)", "")
                max_sp = tb_fl.Compute("max(specgrpid)", "")
                CreateSpecial()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub CreateSpecial()
        Dim x As Integer = 5
        Dim y As Integer = 10
        ' Leaves out the group with id 0 and sorts ascending, so a page can show fewer than nine
        ' buttons.
        Dim dv As New DataView(tb_fl, "specgrpid <> 0", "specgrpid", DataViewRowState.CurrentRows)
        For i As Integer = 0 To dv.Count - 1
            '***********************************CreateButton******************
            Dim b As New Button
            b.Name = "bs" & dv(i)("specgrpid")
            b.Tag = dv(i)("specgrpid")
            b.Text = ObjGen.CheckNull(dv(i)("specgrp"), "")

            Dim SizeChar As Integer = 11
            Dim SizeChar2 As Integer = 10

            ' A group image goes in Image at the right, so the text moves to the bottom left and
            ' uses the smaller font.
            If ObjGen.CheckNull(dv(i)("spec_background"), "") <> "" Then
                Dim f As New FileInfo(ShareValue.SavePath & dv(i)("spec_background"))
                If f.Exists Then
                    b.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & dv(i)("spec_background")))
                End If
                b.TextAlign = ContentAlignment.BottomLeft
                b.Font = New Font("Tahoma", SizeChar2, FontStyle.Bold)
            Else
                b.TextAlign = ContentAlignment.MiddleCenter
                b.Font = New Font("Tahoma", SizeChar, FontStyle.Bold)
            End If
            b.ImageAlign = ContentAlignment.MiddleRight
            b.BackgroundImageLayout = ImageLayout.Center
            b.BackColor = Color.WhiteSmoke

            ' The query returns at most nine rows, so all buttons fit in one row and the wrap
            ' after the ninth only moves y down.
            If (i + 1) Mod 9 = 0 Then
                b.SetBounds(x, y, ShareValue.W_foodSp, ShareValue.H_foodSp)
                y = y + ShareValue.H_foodSp + 2
                x = 5
            Else
                b.SetBounds(x, y, ShareValue.W_foodSp, ShareValue.H_foodSp)
                x = x + ShareValue.W_foodSp + 2
            End If

            GroupBox7.Controls.Add(b)
            AddHandler b.Click, AddressOf Button_sp_Click
        Next
    End Sub

End Class
