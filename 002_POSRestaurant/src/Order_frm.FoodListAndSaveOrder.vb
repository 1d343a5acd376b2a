' Builds the food-item button grid for the chosen food group and records the item the user picks
' as an order line. A group click loads that group's rows from fodmast into tb_fl, and
' CreateTableTemp copies their columns into tb_fl_tmp. BindFoodList then moves one page of rows
' (MaxFoodlist rows) into tb_fl_tmp through GetData and has CreateListFood draw a button for each
' row. Clicking an item either opens the by-price dialog or reads the fields packed into the
' button's Tag, gets a quantity and saves or merges the line before the order grid is rebound. The
' form fields min_fl, max_fl, page_fl and total_fl hold the paging state across these calls.
Imports POS_Restaurant.General
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    Public Sub Button_fg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' When a waiter must be chosen and none is set yet, the waiter list is shown first, and
        ' the group only loads if a waiter was picked there. Otherwise the code below repeats the
        ' same loading steps as the Else branch.
        If ShareValue.Force_entry_waiter = "Y" And order_empid = 0 Then
            MsgBox("โปรดเลือกพนักงานรับ order ก่อน")

            EmpList.StartPosition = FormStartPosition.CenterScreen
            EmpList.ShowDialog()
            Me.Text = "Order ของโต๊ะ :" & Me.tb_name

            If order_empid = 0 Then
                Exit Sub
            End If

            Me.button_fg = sender

            ' A new group always starts from page 0, and BindFoodList("Load") raises this to page
            ' 1.
            page_fl = 0
            l_Lfood.Text = "0/0"

            If ShareValue.Demo = "Y" Then
                l_Lfood.Visible = False
                b_Lback.Visible = False
                b_Lnext.Visible = False
            Else
                l_Lfood.Visible = True
                b_Lback.Visible = True
                b_Lnext.Visible = True
            End If


            GroupBox3.Text = "รายการอาหารประเภท " & Me.button_fg.Text
            General.ClearControls(GroupBox3)

            ' For the "ตามราคา" group, the inner query keeps the smallest fodid for each fodname,
            ' so each distinct name shows as one button. Those rows have no price or unit columns.
            If Me.button_fg.Text = "ตามราคา" Then
                Me.food_l = " select  fodid as fodids,fodname,flag_hide,fod_image,red,green,blue,fodname_eng from fodmast " & _
                            "where  fodid in  ( select min(fodid) as fodids    from fodmast  where grpid = " & CInt(button_fg.Tag) & _
                            " group by fodname) order by order_id "
            Else
                Me.food_l = "select fodid,fodname,fodprice,fodsusales,fodunit,fodprinter,fod_image,fodprice_iamge,flag_hide,outofstock,red,green,blue,fodname_eng  from fodmast where grpid = " & _
                CInt(button_fg.Tag) & " order by order_id"
            End If

            ' flag_fodset_on is "Y" only while the "อาหารชุด" group is shown.
            If Me.button_fg.Text = "อาหารชุด" Then
                Me.flag_fodset_on = "Y"
            Else
                Me.flag_fodset_on = ""
            End If


            ' The order matters here: tb_fl must be loaded before CreateTableTemp copies its
            ' columns, and both must be ready before BindFoodList pages through them.
            Me.tb_fl = ObjAcc.GetDataTable(Me.food_l, "fodmast")
            Me.CreateTableTemp()
            Me.BindFoodList("Load")
        Else
            Me.button_fg = sender

            page_fl = 0
            l_Lfood.Text = "0/0"

            If ShareValue.Demo = "Y" Then
                l_Lfood.Visible = False
                b_Lback.Visible = False
                b_Lnext.Visible = False
            Else
                l_Lfood.Visible = True
                b_Lback.Visible = True
                b_Lnext.Visible = True
            End If


            GroupBox3.Text = "รายการอาหารประเภท " & Me.button_fg.Text
            General.ClearControls(GroupBox3)

            If Me.button_fg.Text = "ตามราคา" Then
                Me.food_l = " select  fodid as fodids,fodname,flag_hide,fod_image,red,green,blue,fodname_eng from fodmast " & _
                            "where  fodid in  ( select min(fodid) as fodids    from fodmast  where grpid = " & CInt(button_fg.Tag) & _
                            " group by fodname) order by order_id "
            Else
                Me.food_l = "select fodid,fodname,fodprice,fodsusales,fodunit,fodprinter,fod_image,fodprice_iamge,flag_hide,outofstock,red,green,blue,fodname_eng  from fodmast where grpid = " & _
                CInt(button_fg.Tag) & " order by order_id"
            End If

            If Me.button_fg.Text = "อาหารชุด" Then
                Me.flag_fodset_on = "Y"
            Else
                Me.flag_fodset_on = ""
            End If


            Me.tb_fl = ObjAcc.GetDataTable(Me.food_l, "fodmast")
            Me.CreateTableTemp()
            Me.BindFoodList("Load")

        End If
       
    End Sub

    ''' <summary>
    ''' Rebuilds tb_fl_tmp as an empty table with the same column names and types as tb_fl. This
    ''' lets GetData copy values by column index.
    ''' </summary>
    Public Sub CreateTableTemp()
        Dim i As Integer
        Dim colname As DataColumn
        Dim coladd As DataColumn

        Me.tb_fl_tmp = New DataTable
        For i = 0 To Me.tb_fl.Columns.Count - 1
            colname = Me.tb_fl.Columns(i)
            coladd = New DataColumn
            coladd.ColumnName = colname.ColumnName
            coladd.DataType = colname.DataType
            Me.tb_fl_tmp.Columns.Add(coladd)
        Next

    End Sub

    ''' <summary>
    ''' Resets the selected item fields, the special-request lists and the labels. This keeps a new
    ''' order line from carrying over values from the previous pick.
    ''' </summary>
    Public Sub ClearOrder()
        sel_food_id = 0
        sel_food_price = 0
        sel_food_qty = 0
        sel_food_name = ""
        sel_food_name_sp = ""
        sel_food_name_eng = ""
        sel_food_name_eng_sp = ""
        sel_food_type = ""
        sel_food_printer = ""
        sel_ordid = 0

        l_arrSP.Clear()
        l_arrSP_eng.Clear()
        special_type = ""

        l_oname.Text = ""
        l_oname_eng.Text = ""
        l_oqty.Text = ""
        l_oprice.Text = ""

    End Sub

    ''' <summary>
    ''' Copies rows min..max of tb_fl into the emptied tb_fl_tmp. A negative min is raised to 0,
    ''' which also resets the paging fields to the first page. A max past the last row is cut back
    ''' to it, so the last page can be short. If the table is empty, max becomes -1 and no rows are
    ''' copied.
    ''' </summary>
    Public Sub GetData(ByVal min As Integer, ByVal max As Integer)
        Dim i, j As Integer
        Dim rowc, rown As DataRow

        Me.tb_fl_tmp.Rows.Clear()

        If min < 0 Then
            min = 0
            min_fl = 0
            max_fl = ShareValue.MaxFoodlist - 1
        End If

        If max > Me.tb_fl.Rows.Count - 1 Then
            max = Me.tb_fl.Rows.Count - 1
        End If

        For i = min To max
            rowc = Me.tb_fl.Rows(i)
            rown = Me.tb_fl_tmp.NewRow
            For j = 0 To Me.tb_fl.Columns.Count - 1
                rown(j) = rowc(j)
            Next
            Me.tb_fl_tmp.Rows.Add(rown)
        Next

    End Sub

    ''' <summary>
    ''' Moves the page window and redraws it. For example, with MaxFoodlist = 10 and 25 rows: Load
    ''' shows rows 0–9 (page 1). Next shows 10–19 (page 2). Next shows 20–29, which is clipped to
    ''' 20–24 (page 3). One more Next wraps to rows 0–9, with page_fl reset to 0 and then raised to
    ''' 1.
    ''' </summary>
    Public Sub BindFoodList(ByVal Type As String)
        Try

            If Type = "Load" Then
                min_fl = 0
                max_fl = ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl < Me.tb_fl.Rows.Count - 1 Then
                min_fl = max_fl + 1
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Back" And min_fl > 0 Then
                min_fl = min_fl - ShareValue.MaxFoodlist
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl >= Me.tb_fl.Rows.Count - 1 Then
                min_fl = 0
                max_fl = ShareValue.MaxFoodlist - 1
                GetData(min_fl, max_fl)
                page_fl = 0
            Else
                Me.tb_fl_tmp.Rows.Clear()
            End If

            total_fl = Me.tb_fl.Rows.Count

            ' The page number only changes when rows were loaded. Load and Next count up, and Back
            ' counts down.
            If Me.tb_fl_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fl = page_fl + 1
                    CreateListFood()
                Else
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

    Public Sub CreateListFood()
        Dim i As Integer
        Dim b As Button
        Dim start_x As Integer = 4
        Dim start_y As Integer = 16
        Dim splen As Integer

        General.ClearControls(GroupBox3)

        ' The label shows the current page over the page count rounded up. For example, 25 rows at
        ' 10 per page gives "3/3".
        l_Lfood.Text = page_fl & "/" & CInt(Math.Ceiling(total_fl / ShareValue.MaxFoodlist))

        For i = 0 To Me.tb_fl_tmp.Rows.Count - 1
            b = New Button()

            If Me.button_fg.Text = "ตามราคา" Then
                ' For by-price buttons, the Tag holds just the food name. For other buttons, the
                ' Tag packs name;price;fodsusales;unit;printer;outofstock;name_eng, and
                ' Button_fl_Click splits that string back apart by position. In both cases the
                ' Name is "bl" plus the id, so Substring(2) gives the id back.
                b.Name = "bl" & Me.tb_fl_tmp.Rows(i)("fodids")
                b.Tag = Me.tb_fl_tmp.Rows(i)("fodname")
                splen = ShareValue.W_foodlist / 10 - (Len(Me.tb_fl_tmp.Rows(i)("fodids")))
            Else
                b.Name = "bl" & Me.tb_fl_tmp.Rows(i)("fodid")
                b.Tag = Me.tb_fl_tmp.Rows(i)("fodname") & ";" & ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodprice"), "") & ";" & ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodsusales"), "") & ";" & ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodunit"), "") & ";" & Me.tb_fl_tmp.Rows(i)("fodprinter") & ";" & Me.tb_fl_tmp.Rows(i)("outofstock") & ";" & Me.tb_fl_tmp.Rows(i)("fodname_eng")
                splen = ShareValue.W_foodlist / 10 - Len(Me.tb_fl_tmp.Rows(i)("fodid")) + Len(Me.tb_fl_tmp.Rows(i)("fodprice"))
            End If

            ' The caption is the food name cut to at most 30 characters.
            b.Text = IIf(ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodname"), "").Length > 30, Mid(ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodname"), ""), 1, 30), ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodname"), ""))

            ' A row with fod_image gets a background image, a larger font and top-aligned text. A
            ' row without one gets a middle-aligned caption. A non-by-price row can also get a
            ' corner image from fodprice_iamge. Each image is loaded only when its file exists
            ' under SavePath.
            If ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fod_image"), "") <> "" Then
                If Me.button_fg.Text = "ตามราคา" Then
                Else
                    If ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodprice_iamge"), "") <> "" Then

                        Dim fi_focus As IO.FileInfo = New IO.FileInfo(ShareValue.SavePath & ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodprice_iamge"), ""))
                        If fi_focus.Exists Then
                            b.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & Me.tb_fl_tmp.Rows(i)("fodprice_iamge")))
                        End If

                    End If

                    Dim fi_back As IO.FileInfo = New IO.FileInfo(ShareValue.SavePath & Me.tb_fl_tmp.Rows(i)("fod_image"))

                    If fi_back.Exists Then
                        b.BackgroundImage = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & Me.tb_fl_tmp.Rows(i)("fod_image")))
                    End If
                End If

                b.Font = New Font("Tahoma", ShareValue.fontHeight_foodlist2, FontStyle.Bold)
                b.TextAlign = ContentAlignment.TopCenter

            Else
                If Me.button_fg.Text = "ตามราคา" Then
                Else
                    If ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodprice_iamge"), "") <> "" Then

                        Dim fi_focus As IO.FileInfo = New IO.FileInfo(ShareValue.SavePath & ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("fodprice_iamge"), ""))
                        If fi_focus.Exists Then
                            b.Image = Image.FromStream(IO.File.OpenRead(ShareValue.SavePath & Me.tb_fl_tmp.Rows(i)("fodprice_iamge")))
                        End If

                    End If

                End If

                b.Font = New Font("Tahoma", ShareValue.fontHeight_foodlist, FontStyle.Bold)
                b.TextAlign = ContentAlignment.MiddleCenter
            End If

            ' Buttons are placed left to right with a 2-pixel gap, and every PerPageFoodlist-th
            ' button ends the row. For example, with PerPageFoodlist = 4 and W_foodlist = 100, the
            ' first row sits at x = 4, 106, 208 and 310. The next row then starts at x = 3, one
            ' row height plus 2 lower.
            If (i + 1) Mod ShareValue.PerPageFoodlist = 0 Then
                b.SetBounds(start_x, start_y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                start_y = start_y + ShareValue.H_foodlist + 2
                start_x = 3
            Else
                b.SetBounds(start_x, start_y, ShareValue.W_foodlist, ShareValue.H_foodlist)
                start_x = start_x + ShareValue.W_foodlist + 2
            End If

            SetPropertiesFL(b)

            ' If the row stores a red value, its RGB columns set the colour. Otherwise the button
            ' takes the colour of the selected group button.
            If ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("red"), "") <> "" Then
                b.BackColor = Color.FromArgb(Me.tb_fl_tmp.Rows(i)("red"), Me.tb_fl_tmp.Rows(i)("green"), Me.tb_fl_tmp.Rows(i)("blue"))
            Else
                b.BackColor = Me.button_fg.BackColor
            End If

            ' Items flagged as hidden are still added to the grid but are not shown, so they still
            ' take up their slot.
            If ObjGen.CheckNull(Me.tb_fl_tmp.Rows(i)("flag_hide"), "") = "Y" Then
                b.Visible = False
            End If

            Me.GroupBox3.Controls.Add(b)

            If Me.button_fg.Text = "ตามราคา" Then
                AddHandler b.Click, AddressOf Me.Button_fl_price_Click
            Else
                AddHandler b.Click, AddressOf Me.Button_fl_Click
            End If
        Next

    End Sub

    Public Sub SetPropertiesFL(ByVal b As Button)
        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center
        b.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Opens the by-price dialog for this name and passes the group button along. The name passed
    ''' is the button caption, which is limited to 30 characters.
    ''' </summary>
    Public Sub Button_fl_price_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button_fl = sender
        Order_FoodByPrice.food_name = button_fl.Text
        Order_FoodByPrice.button_fg = button_fg
        Order_FoodByPrice.StartPosition = FormStartPosition.CenterScreen
        Order_FoodByPrice.ShowDialog()

    End Sub

    Public Sub Button_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim arr_str As Array
        Dim price As Decimal
        Dim qty As Decimal

        ClearOrder()

        button_fl = sender
        arr_str = button_fl.Tag.ToString.Split(";")
        price = 0
        qty = 0


        ' With seven Tag fields, Length - 2 is the outofstock value. When it is "Y", a message
        ' form is shown and nothing is ordered.
        If arr_str(arr_str.Length - 2) = "Y" Then
            Msgbox_frm1.ShowDialog()
        Else
            Calculator.type = ""

            ' fodsusales = "Y" asks for the quantity on the calculator. Any other value uses a
            ' quantity of 1.
            If arr_str(2) = "Y" Then
                Calculator.type = ""
                Calculator.ShowDialog()
            Else
                Calculator.TextBox1.Text = 1
            End If

            If Calculator.TextBox1.Text <> 0 Then

                ' If the last grid line is the same food with status "ปกติ", the new quantity is
                ' applied to that line through UpdateOrderQTY instead of adding a new line.
                If DataGridView1.Rows.Count <> 0 Then
                    If DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = button_fl.Name.Substring(2) And DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = "ปกติ" Then

                        Me.sel_ordid = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value
                        UpdateOrderQTY(Calculator.TextBox1.Text)
                        BindOrder("Load", 0)
                        Exit Sub
                    End If
                End If

                qty = Calculator.TextBox1.Text

                If arr_str(2) = "Y" Then
                    ' The sold-by-unit price is rounded to a whole number before it is divided by
                    ' the unit. For example, qty 250 at price 120 with unit 1000 gives CInt(30000)
                    ' / 1000 = 30.
                    price = CDec(CInt(Calculator.TextBox1.Text * CDec(arr_str(1)))) / CDec(arr_str(3))
                Else
                    price = Calculator.TextBox1.Text * CDec(arr_str(1))
                End If

                Me.sel_food_id = button_fl.Name.Substring(2)
                Me.sel_food_name_sp = arr_str(0)
                Me.sel_food_name = arr_str(0)
                Me.sel_food_qty = qty
                Me.sel_food_type = arr_str(2)
                ' The price is stored as text formatted with thousands separators and two
                ' decimals.
                Me.sel_food_price = Format(price, "0,0.00")
                Me.sel_food_printer = arr_str(4)
                Me.sel_food_name_eng = arr_str(6)
                Me.sel_food_name_eng_sp = arr_str(6)
                SaveOrder()
                BindOrder("Load", 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current selection as an order line only when the user has the "save order" role.
    ''' Without that role, a message is shown and the function returns the default False.
    ''' </summary>
    Public Function SaveOrder() As Boolean
        If ShareValue.CheckRole("save order", False) = True Then
            Return ObjAcc.InsertOrder(Me.new_orid, Me.t_name, Me.sel_food_id, Me.sel_food_name, sel_food_name_sp, Me.lotid, Me.order_empid, Me.sel_food_qty, Me.sel_food_price, Me.sel_food_printer, Me.l_arrSP, Me.special_type, Me.sel_food_name_eng, Me.sel_food_name_eng_sp)
        Else
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")
        End If
    End Function

    ''' <summary>
    ''' Saves the special requests in l_arrSP for the line sel_ordid, using the same role check and
    ''' the same False result when the role is missing.
    ''' </summary>
    Public Function UpdateOrderSP() As Boolean
        If ShareValue.CheckRole("save order", False) = True Then
            Return ObjAcc.InsertSpecial(Me.sel_ordid, Me.l_arrSP, Me.special_type, Me.sel_food_name_sp, Me.sel_food_name_eng_sp, Me.sel_food_price, order_empid)
        Else
            MsgBox("คุณไม่มีสิทธิ์์บันทึก Order")
        End If

    End Function


End Class
