' Adds an off-menu dish to the current order on Order_frm. The name is typed, the quantity and
' unit price come from calculator dialogs, and optional extras with prices are entered in
' DataGridView1. On confirm, the dish is looked up in fodmast by name and price and inserted if it
' is absent. Then either the matching last order line's quantity is raised, or a new line is built
' from this form's fields and saved through Order_frm.SaveOrder. The Load handler resets all
' shared fields and reads the printer id used by both the insert and the order line, so it must
' run before Button2_Click.
Imports POS_Restaurant.Manage

Public Class SpecialMenu

    Public foodname_sp As String = ""
    ''' <summary>
    ''' Holds the price as formatted text such as "1,250.00"; CDec parses it back wherever SQL or
    ''' totals are built.
    ''' </summary>
    Public foodprice_sp As String
    Public foodqty_sp As Integer = 0
    Private Objacc As New ManageCon
    Private lotid As Integer = 0
    Private t_name As String = ""
    Private printsp_id As Integer = 0
    Dim objgen As New General
    ''' <summary>
    ''' Running total of the extras' prices, added to by find_special_item and reset to 0 only in
    ''' SpecialMenu_Load.
    ''' </summary>
    Public sp_price As Integer = 0
    Dim flag_numeric As Boolean = True

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If validate_field() = True Then


            Dim fodid As Integer
            foodname_sp = Trim(fodsp_name.Text)
            Dim strsql As String = ""
            ' Name and price together form the lookup key, so the same name at a different price
            ' becomes a separate fodmast row; for price "50.00" the query ends "fodprice = 50".
            strsql = "select count(*) from fodmast where fodname = '" & foodname_sp.Replace("'", "''") & "' and fodprice = " & CDec(foodprice_sp) & " "

            If Objacc.ExecScalar(strsql) = 0 Then
                Dim check As Boolean = insert_new_rec()
                If check = True Then

                End If
            End If

            ' Looked up after the possible insert, so a newly created dish is found here too.
            fodid = find_fod_id()
            If Order_frm.DataGridView1.Rows.Count <> 0 Then
                ' The quantity is only raised when the last order line is the same food with
                ' status "ปกติ" and no extras are listed; in any other case a new line is saved.
                If Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordfood").Value = fodid.ToString And Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_stat").Value = "ปกติ" And DataGridView1.Rows.Count <= 1 Then
                    ' The last line's order id is stored on Order_frm before UpdateOrderQTY is
                    ' called with the entered quantity.
                    Order_frm.sel_ordid = Order_frm.DataGridView1.Rows(Order_frm.DataGridView1.Rows.Count - 1).Cells("g_ordid").Value
                    Order_frm.UpdateOrderQTY(foodqty_sp)
                    Order_frm.BindOrder("Load", 0)
                    Me.Close()
                    Exit Sub
                End If
            End If
            Order_frm.sel_food_name = foodname_sp
            Order_frm.sel_food_id = fodid.ToString
            Order_frm.sel_food_name_sp = foodname_sp
            Order_frm.sel_food_qty = foodqty_sp
            Order_frm.sel_food_type = "N"
            Order_frm.sel_food_printer = printsp_id
            Order_frm.sel_food_name_eng = foodname_sp
            Order_frm.sel_food_name_eng_sp = foodname_sp
            ' Must run after sel_food_name and sel_food_name_eng are set, because it appends the
            ' extras to them, and before the price line below, because it adds the extras into
            ' sp_price.
            Order_frm.l_arrSP = find_special_item()
            Order_frm.special_type = "OutofMenu"

            ' Unit price and extras are both multiplied by quantity: price 50.00, quantity 2,
            ' extras 10 gives 50*2 + 10*2 = 120, stored as "120.00".
            Order_frm.sel_food_price = Format((CDec(foodprice_sp) * foodqty_sp) + (sp_price * foodqty_sp), "0,0.00")

            Order_frm.SaveOrder()
            Order_frm.BindOrder("Load", 0)
            Me.Close()
        Else
            Exit Sub
        End If

    End Sub

    Function find_fod_id() As Integer
        Dim fod_id As Integer
        ' Uses the same name-and-price key as the count query in Button2_Click.
        fod_id = Objacc.ExecScalar("select  isnull(fodid,0)  from fodmast where fodname = '" & foodname_sp.Replace("'", "''") & "' and fodprice = " & CDec(foodprice_sp) & "")
        Return fod_id
    End Function

    Function validate_field() As Boolean
        If fodsp_name.Text = "" Then
            MessageBox.Show("กรุณาระบุชื่ออาหาร", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fodsp_name.Focus()
            Return False
        ElseIf foodqty_sp = 0 Then
            MessageBox.Show("กรุณาระบุจำนวนอาหาร", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return False
        ElseIf casheir_calculator.TextBox1.Text = "0" Or casheir_calculator.TextBox1.Text = "" Then
            If MessageBox.Show("คุณไม่ได้ระบุราคาอาหาร ยืนยันให้ราคาเป็น 0 ใช่หรือไม่", "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        End If

        Return True

    End Function
    ''' <summary>
    ''' Builds the list of extra names from column 0 and adds their column 1 prices to sp_price.
    ''' With extras "egg" at 10 and "cheese" with a blank price, the list is [egg, cheese], the
    ''' suffix is ";egg;cheese" and sp_price grows by 10.
    ''' </summary>
    Function find_special_item() As ArrayList
        Dim l_arrSP As New ArrayList
        Dim strname As String = ""
        Dim totalprice As Integer = 0
        l_arrSP.Clear()
        Dim sp As String = ""
        Dim i As Integer
        ' Stops at Count - 2 so the grid's last row, the empty new-entry row, is skipped.
        For i = 0 To DataGridView1.Rows.Count - 2

            If objgen.CheckNull(DataGridView1.Rows(i).Cells(0).Value, "") <> "" Then
                l_arrSP.Add(DataGridView1.Rows(i).Cells(0).Value.ToString)
                sp = sp & ";" & DataGridView1.Rows(i).Cells(0).Value.ToString
                Try
                    If objgen.CheckNull(DataGridView1.Rows(i).Cells(1).Value, "") = "" Then
                        totalprice = 0
                    Else
                        ' Text that cannot convert to Integer, such as "1.2.3" typed with two
                        ' dots, throws and is caught below, counting as 0.
                        totalprice = DataGridView1.Rows(i).Cells(1).Value.ToString
                    End If
                Catch ex As Exception
                    totalprice = 0
                End Try

                sp_price = sp_price + totalprice

            End If
        Next

        Order_frm.sel_food_name_sp = Order_frm.sel_food_name & sp
        Order_frm.sel_food_name_eng_sp = Order_frm.sel_food_name_eng & sp
        Return l_arrSP
    End Function

    Function insert_new_rec() As Boolean

        ' The new order_id is one past the current maximum: an empty table gives 1, and a maximum
        ' of 41 gives 42.
        Dim maxid As Integer = Objacc.ExecScalar("select  isnull(max(order_id),0)  from fodmast")
        If maxid = 0 Then
            maxid = 1
        Else
            maxid = maxid + 1
        End If

        ' The dish is filed under the food group whose description is 'นอกเมนู', the same text
        ' written into fodgrp below.
        Dim grpid As Integer = Objacc.ExecScalar("select  isnull(grpid,0)  from foodgrp where grpdesc ='นอกเมนู'")
        Dim sql As String
        sql = ""
        sql = "Insert  INTO fodmast (fodcnam, fodname, fodbom,fodprice,fodunit,fodtax,fodgrp,fodcat,fodprom,fodprinter,fodmemo1,fodmemo2,fodmemo3,fodset,fodsusales,fdiscount,diagram,sub_food,outofstock,fod_image,flag_hide,grpid,order_id,fodname_eng) " & _
                    " VALUES ('','" & foodname_sp.Replace("'", "''") & "',0," & CDec(foodprice_sp) & ",'1','N','นอกเมนู','',100," & printsp_id & ",'','','','N','N','Y','','','N','','N','" & grpid & "'," & maxid & ",'" & foodname_sp.Replace("'", "''") & "') "
        Return Objacc.ExecNonquery(sql)

    End Function

    Dim EngClass As New EngClass
    Private Sub SpecialMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_SpecialMenu()
        End If

        ' Screens at least 1280x1024 take the first branch, so a 1920x1080 screen also gets (600,
        ' 300), while 1920x800 falls through to the last position.
        If (ShareValue.screenWidth >= 1280) AndAlso (ShareValue.screenHeight >= 1024) Then
            Me.Location = New Point(600, 300)
        ElseIf (ShareValue.screenWidth = 1280) AndAlso (ShareValue.screenHeight <= 800) Then
            Me.Location = New Point(600, 210)
        Else
            Me.Location = New Point(448, 204)
        End If

        Label5.Text = "0"
        Label6.Text = "0"

        foodname_sp = ""
        foodprice_sp = "0"
        foodqty_sp = 0
        fodsp_name.Text = ""
        sp_price = 0

        Try
            Dim i As Integer
            ' Count is read once, so row 0 is removed that many times; any exception simply ends
            ' the clearing.
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        Catch ex As Exception
        End Try

        lotid = Objacc.CheckTable_Spilt(Order_frm.tb_name)
        ' For a split table, the "_" plus lot number suffix is stripped: "T5_2" with lotid 2 gives
        ' "T5".
        t_name = IIf(lotid = 0, Order_frm.tb_name, Order_frm.tb_name.Replace("_" & lotid, ""))

        Dim sql As String
        ' Yields 0 when no printer is described as 'Outofmenu'; the value goes both into the new
        ' fodmast row and into Order_frm.sel_food_printer.
        sql = "select isnull(max(printerid),0) from printmast WHERE printdesc = 'Outofmenu'"
        printsp_id = Objacc.ExecScalar(sql)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Calculator.type = "123"
        Calculator.TextBox1.Text = 0
        Calculator.ShowDialog()
        ' Zero keeps foodqty_sp at 0, which validate_field then rejects.
        If Calculator.TextBox1.Text <> 0 Then
            foodqty_sp = Calculator.TextBox1.Text
            Label5.Text = Calculator.TextBox1.Text
        Else
            foodqty_sp = 0
            Label5.Text = 0
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.TextBox1.Text = "0"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            ' An empty result resets the price to "0"; otherwise the amount is stored with two
            ' decimals and thousand separators.
            foodprice_sp = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            Label6.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            foodprice_sp = "0"
            Label6.Text = "0"
        End If

    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' For text controls set the KeyPress event by adding the "TextKeyPress" method to the event.
        ' An extra check with the EditingControlShowing event is needed as you do not want 
        '  textboxes in other columns to use the numeric only check
        If (DataGridView1.CurrentCell.ColumnIndex = 1) Then
            flag_numeric = True
            Dim tb As TextBox = CType(e.Control, TextBox)
            ' The editing TextBox is reused between cells, so the handler is removed before being
            ' added to keep it attached only once.
            RemoveHandler tb.KeyPress, AddressOf Me.TextKeyPress
            AddHandler tb.KeyPress, AddressOf Me.TextKeyPress
        Else
            'set the flag to false to allow the grid handle the keyboard
            flag_numeric = False
        End If

    End Sub

    Public Sub TextKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If (flag_numeric = True) Then
            chkNumericKeyPress(e)
        End If
    End Sub

    Public Function chkNumericKeyPress(ByRef e As KeyPressEventArgs) As Boolean
        ' Digits, backspace and "." pass; any other key is cleared. More than one "." is still
        ' allowed.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = ".") Then
            Return (False)
        Else
            e.KeyChar = ""
            Return (False)
        End If
    End Function

    Private Sub fodsp_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fodsp_name.TextChanged
        If fodsp_name.Text <> "" Then
            ' Shows how many of 25 characters remain: "Pad Thai" (8 characters) leaves 17.
            TextBox2.Text = 25 - fodsp_name.Text.Length
        Else
            TextBox2.Text = 25
        End If
    End Sub

End Class
