' Shows the fodmast rows for one food name within one food group as a paged grid of price buttons,
' and adds the chosen one to the order on Order_frm. On load the form queries the rows into tb and
' copies tb's columns into tb_tmp. BindPrice then copies one page of up to ShareValue.MaxFoodlist
' rows into tb_tmp, and CreateListFood turns that page into buttons. Each button carries its row's
' fields in its Tag, which Button_fl_Click splits to price the line and either add to the last
' order row or save a new one. The caller must set button_fg and food_name before the form loads,
' because the query reads both.
Imports System.Data.SqlClient
Public Class Order_FoodByPrice
    ''' <summary>
    ''' Holds the last clicked price button, which is handed to Order_frm.button_fl before the form
    ''' closes.
    ''' </summary>
    Public button_fl As New Button   'ที่ใช้รับค่าจากฟอร์มออเดอร์
    ''' <summary>
    ''' Its Tag supplies the grpid used in the query, and its BackColor colours every price button.
    ''' </summary>
    Public button_fg As New Button
    Public food_name As String
    Dim str As String
    ''' <summary>
    ''' tb holds the full query result; tb_tmp holds only the current page, with the same columns in
    ''' the same order.
    ''' </summary>
    Dim tb As DataTable
    Dim tb_tmp As DataTable
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Zero-based first and last row indexes in tb of the page now shown.
    ''' </summary>
    Dim min_fl, max_fl As String
    ''' <summary>
    ''' Page number shown in l_Lfood; it becomes 1 after the first page is drawn.
    ''' </summary>
    Dim page_fl As Integer
    Dim total_fl As Integer

    Dim ObjGen As New General
    Dim EngClass As New EngClass
    Private Sub Order_FoodByPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Order_FoodByPrice()
        End If
        ' Picks one of three layouts by screen size; the largest keeps the designer sizes and only
        ' moves the form.
        If screenWidth >= 1280 And screenHeight >= 1024 Then
            Me.Location = New Point(555, 227)

        ElseIf screenWidth = 1280 And screenHeight <= 800 Then
            Me.Location = New Point(555, 210)
            Me.Height = 578
            b_Lback.Width = 66
            b_Lback.Height = 54
            b_Lnext.Width = 66
            b_Lnext.Height = 54
            b_Lback.Image = My.Resources._3
            b_Lnext.Image = My.Resources._41
            Button1.Image = My.Resources.exet38
            Button1.Width = 100
            Button1.Height = 65
            l_Lfood.Location = New Point(341, 20)
            b_Lback.Location = New Point(261, 8)
            b_Lnext.Location = New Point(395, 8)
            Panel1.Height = 75
            Panel2.Height = 75

        Else
            Me.Width = 573
            Me.Height = 578
            Panel2.Height = 75
            b_Lback.Width = 66
            b_Lback.Height = 54
            b_Lnext.Width = 66
            b_Lnext.Height = 54
            b_Lback.Location = New Point(189, 8)
            b_Lnext.Location = New Point(335, 8)
            Button1.Image = My.Resources.exet38
            b_Lback.Image = My.Resources._3
            b_Lnext.Image = My.Resources._41
            Button1.Width = 90
            Button1.Height = 54
            Button1.Location = New Point(465, 9)
            l_Lfood.Location = New Point(275, 27)
            Me.Location = New Point(448, 190)

        End If
        ' If the query returns no rows, no page is drawn, so the label stays 0/0 and the arrows
        ' stay visible.
        l_Lfood.Text = "0/0"
        min_fl = 0
        max_fl = 0
        page_fl = 0
        ' Apostrophes in the name are doubled so they stay inside the SQL literal; the cheapest
        ' price comes first.
        str = "select fodid,fodname,fodprice,fodsusales,fodunit,fodprinter,fod_image,fodprice_iamge,flag_hide,outofstock,fodname_eng " & _
        "  from fodmast where grpid = " & button_fg.Tag & " and fodname = '" & Replace(food_name, "'", "''") & "' order by fodprice"
        tb = ObjAcc.GetDataTable(str, "")
        ' Must run before BindPrice, since GetData fills tb_tmp rows by column index.
        Call CreateTableTemp()
        Call BindPrice("Load")

    End Sub

    ''' <summary>
    ''' Copies only column names and types, with no rows, so values copied by position line up with
    ''' tb.
    ''' </summary>
    Sub CreateTableTemp()
        tb_tmp = New DataTable

        For i As Integer = 0 To tb.Columns.Count - 1
            Dim col As DataColumn = tb.Columns(i)
            Dim newCol As New DataColumn
            newCol.ColumnName = col.ColumnName
            newCol.DataType = col.DataType
            tb_tmp.Columns.Add(newCol)

        Next
    End Sub

    Sub GetData(ByVal min As Integer, ByVal max As Integer)
        tb_tmp.Rows.Clear()
        Dim i As Integer
        ' A negative start snaps back to the first page and rewrites the stored bounds to match.
        If min < 0 Then
            min = 0
            min_fl = 0
            max_fl = ShareValue.MaxFoodlist - 1
        End If
        ' Clamps the end to the last row, e.g. with 23 rows the page 20–29 copies rows 20–22.
        If max > tb.Rows.Count - 1 Then max = tb.Rows.Count - 1
        For r As Integer = min To max
            Dim rowdata As DataRow = tb.Rows(r)
            Dim rowNew As DataRow = tb_tmp.NewRow
            For i = 0 To tb.Columns.Count - 1
                rowNew.Item(i) = rowdata.Item(i)
            Next
            tb_tmp.Rows.Add(rowNew)
        Next
    End Sub

    ''' <summary>
    ''' With 23 rows and MaxFoodlist 10: Load shows 0–9 (page 1), Next shows 10–19 (page 2), then
    ''' 20–22 (page 3), and Back from there shows 10–19 (page 2).
    ''' </summary>
    Sub BindPrice(ByVal Type As String)
        Try
            If Type = "Load" Then
                min_fl = 0
                max_fl = ShareValue.MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            ElseIf Type = "Next" And max_fl < tb.Rows.Count - 1 Then
                min_fl = max_fl + 1
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            ElseIf Type = "Back" And min_fl > 0 Then
                min_fl = min_fl - ShareValue.MaxFoodlist
                max_fl = min_fl + ShareValue.MaxFoodlist - 1
                Call GetData(min_fl, max_fl)
            Else
                ' Next on the last page or Back on the first lands here; tb_tmp is emptied, so the
                ' page number and the buttons already shown stay unchanged.
                tb_tmp.Rows.Clear()

            End If
            total_fl = tb.Rows.Count
            If tb_tmp.Rows.Count > 0 Then
                If Type = "Load" Or Type = "Next" Then
                    page_fl += 1
                    Call CreateListFood()
                    
                Else
                    page_fl -= 1
                    Call CreateListFood()
                    
                End If
            End If

            ' Only a single page hides the arrows and the counter.
            If l_Lfood.Text = "1/1" Then
                b_Lnext.Visible = False
                b_Lback.Visible = False
                l_Lfood.Visible = False
            Else
                b_Lnext.Visible = True
                b_Lback.Visible = True
                l_Lfood.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Sub CreateListFood()
        Dim i As Integer
        Dim LeftX As Integer = 4
        Dim TopY As Integer = 16
        General.ClearControls(Panel1)
        ' The page count rounds up, e.g. 23 rows at 10 per page gives 1/3.
        l_Lfood.Text = page_fl & "/" & CInt(Math.Ceiling(total_fl / ShareValue.MaxFoodlist))

        For i = 0 To tb_tmp.Rows.Count - 1
            Dim bl As New Button
            ' The prefix "bl" is two characters, so Substring(2) in the click handler recovers
            ' fodid.
            bl.Name = "bl" & tb_tmp.Rows(i).Item("fodid")
            ' Tag fields by index: 0 name, 1 price, 2 fodsusales, 3 unit, 4 printer, 5 outofstock,
            ' 6 English name.
            bl.Tag = tb_tmp.Rows(i).Item("fodname") & ";" & ObjGen.CheckNull(tb_tmp.Rows(i).Item("fodprice"), "") & ";" & ObjGen.CheckNull(tb_tmp.Rows(i).Item("fodsusales"), "") & ";" & ObjGen.CheckNull(tb_tmp.Rows(i).Item("fodunit"), "") & ";" & tb_tmp.Rows(i).Item("fodprinter") & ";" & tb_tmp.Rows(i).Item("outofstock") & ";" & tb_tmp.Rows(i).Item("fodname_eng")

            Dim LenText As Integer = ((ShareValue.W_foodlist / 10) - Len(tb_tmp.Rows(i).Item("fodid")) + Len(tb_tmp.Rows(i).Item("fodprice")))
            Dim FontSize As Integer = 10
            Dim Font As New Font("Tahoma", FontSize)
            bl.Text = ObjGen.CheckNull(tb_tmp.Rows(i).Item("fodprice"), "")
            bl.Font = Font

            ' After every PerPageFoodlist-th button the next one starts a new row, H_foodlist + 2
            ' lower.
            If (i + 1) Mod ShareValue.PerPageFoodlist = 0 Then
                bl.SetBounds(LeftX, TopY, ShareValue.W_foodlist, ShareValue.H_foodlist)
                TopY = TopY + ShareValue.H_foodlist + 2
                LeftX = 3
            Else
                bl.SetBounds(LeftX, TopY, ShareValue.W_foodlist, ShareValue.H_foodlist)
                LeftX = LeftX + ShareValue.W_foodlist + 2
            End If

            SetPropertiesFL(bl)
            bl.BackColor = button_fg.BackColor

            ' Hidden rows still use a grid slot, so they leave a gap.
            If ObjGen.CheckNull(tb_tmp.Rows(i).Item("flag_hide"), "") = "Y" Then
                bl.Visible = False
            End If
            Panel1.Controls.Add(bl)
            AddHandler bl.Click, AddressOf Button_fl_Click
        Next
    End Sub

    Sub SetPropertiesFL(ByVal b As Button)

        b.ImageAlign = ContentAlignment.BottomRight
        b.BackgroundImageLayout = ImageLayout.Center


    End Sub

    ''' <summary>
    ''' Prices the clicked row and writes it to Order_frm, merging with the last order row when it
    ''' is the same food.
    ''' </summary>
    Sub Button_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ArrDetail As Array
        button_fl = sender
        Dim detail As String = button_fl.Tag.ToString
        ArrDetail = detail.Split(";")
        Dim Price As Decimal = 0
        Dim QTY As Decimal = 0

        ' The second-to-last Tag field is outofstock; when it is Y, only a message is shown and
        ' this form stays open.
        If ArrDetail(ArrDetail.Length - 2) = "Y" Then
            Msgbox_frm1.ShowDialog()
        Else
            ' When fodsusales is Y, the quantity comes from the Calculator dialog; otherwise it is
            ' fixed at 1.
            If ArrDetail(2) = "Y" Then 'Check จำนวนเลขทศนิยม
                Calculator.ShowDialog()
            Else
                Calculator.TextBox1.Text = 1
            End If
            ' A zero quantity saves nothing, but the form still closes.
            If Not Calculator.TextBox1.Text = 0 Then
                QTY = Calculator.TextBox1.Text
                If ArrDetail(2) = "Y" Then
                    ' Price per unit, e.g. quantity 500 at price 120 for unit 1000 gives 60.
                    Price = CDec((CDbl(Calculator.TextBox1.Text) * CDec(ArrDetail(1))) / CDec(ArrDetail(3)))
                Else
                    Price = CDec(CDbl(Calculator.TextBox1.Text) * CDec(ArrDetail(1)))
                End If

                If Order_frm.DataGridView1.Rows.Count <> 0 Then 'Add จำนวน
                    ' Only the last grid row is checked, and it must be the same fodid with the
                    ' normal status, so the same food earlier in the grid gets a new row.
                    If (Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = button_fl.Name.Substring(2) And Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_stat").Value = "ปกติ") Then
                        Order_frm.sel_ordid = Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordid").Value
                        Order_frm.UpdateOrderQTY(QTY)
                        Order_frm.BindOrder("Load", 0)
                        Order_frm.button_fl = button_fl
                        Me.Close()
                        Exit Sub
                    End If
                End If
                'Save New Order
                Order_frm.ClearOrder()
                ' New order line; the name fields and the English name fields each get the same
                ' value twice.
                Order_frm.sel_food_id = button_fl.Name.Substring(2)
                Order_frm.sel_food_name_sp = ArrDetail(0)
                Order_frm.sel_food_name = ArrDetail(0)
                Order_frm.sel_food_qty = QTY
                Order_frm.sel_food_type = ArrDetail(2)
                ' Formats with group separators and two decimals, e.g. 1234.5 becomes 1,234.50.
                Order_frm.sel_food_price = Format((Price), "0,0.00")
                Order_frm.sel_food_printer = ArrDetail(4)
                Order_frm.sel_food_name_eng = ArrDetail(6)
                Order_frm.sel_food_name_eng_sp = ArrDetail(6)
                Order_frm.SaveOrder()
                Order_frm.BindOrder("Load", 0)

            End If
            ' Also reached after a zero quantity, so Order_frm always receives the last clicked
            ' button.
            Order_frm.button_fl = button_fl
            Me.Close()

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

  
    ''' <summary>
    ''' Pages forward; on the last page this does nothing visible.
    ''' </summary>
    Private Sub b_Lnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lnext.Click
        Call BindPrice("Next")
    End Sub

    Private Sub b_Lback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Lback.Click
        Call BindPrice("Back")
    End Sub

End Class
