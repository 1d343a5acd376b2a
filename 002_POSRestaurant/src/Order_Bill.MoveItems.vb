' Splits an order between a billed grid (DataGrid_bill, "_l" columns) and an unbilled grid
' (DataGrid_none, "_r" columns), moving one unit or a whole line at a time, and works out the
' discount. MovetoNone and MovetoBill mirror each other. Each looks in the target grid for a row
' with the same ordid and either merges into it or creates one through AddNewNone or AddNewBill.
' It then shrinks or deletes the source row and passes the resulting quantities and prices to
' RemoveFrom_L or RemoveFrom_R. Each button handler runs a move and then calls SumAmount, BindBill
' and RerunIndexNone in that order. CalDiscount reads the rows of tb_l and the discount text boxes
' to fill the net total and the percent and cash discount boxes.
Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the descriptive columns of bill row idx into a new unbilled row but takes quantity
    ''' and price from the arguments, so a caller can move part of a line; the source row is not
    ''' changed.
    ''' </summary>
    Public Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_none.Rows.Add()
        Dim rownum_r = DataGrid_none.Rows.Count - 1
        ' Index_r is read after Rows.Add, so it is the new row's 1-based position: the third row
        ' gets 3.
        DataGrid_none.Rows(rownum_r).Cells("Index_r").Value = DataGrid_none.Rows.Count
        DataGrid_none.Rows(rownum_r).Cells("ordid_r").Value = DataGrid_bill.Rows(idx).Cells("ordid_l").Value
        DataGrid_none.Rows(rownum_r).Cells("ordfnamesp_r").Value = DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value
        DataGrid_none.Rows(rownum_r).Cells("ordqty_r").Value = qty
        DataGrid_none.Rows(rownum_r).Cells("ordprice_r").Value = price
        DataGrid_none.Rows(rownum_r).Cells("ordstat_r").Value = DataGrid_bill.Rows(idx).Cells("ordstat_l").Value
        DataGrid_none.Rows(rownum_r).Cells("fodsusales_r").Value = DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value
        DataGrid_none.Rows(rownum_r).Cells("fdiscount_r").Value = DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value
        DataGrid_none.Rows(rownum_r).Cells("ordfood_r").Value = DataGrid_bill.Rows(idx).Cells("ordfood_l").Value
        DataGrid_none.Rows(rownum_r).Cells("fodprom_r").Value = DataGrid_bill.Rows(idx).Cells("fodprom_l").Value
    End Sub

    ''' <summary>
    ''' With all False, moves one unit of bill row idx unless the line must move whole. Prices are
    ''' line totals, so one unit costs ordprice divided by ordqty.
    ''' </summary>
    Public Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)
        Dim cur_qty As Integer
        Dim cur_price As Decimal
        Dim p_price As Decimal
        Dim p_qty As Integer
        Dim idx_n As Integer
        ' idx_n is the unbilled row with the same ordid, or -1; it decides merge versus new row in
        ' both halves below.
        idx_n = CheckIndex(DataGrid_none, "ordid_r", DataGrid_bill.Rows(idx).Cells("ordid_l").Value)

        ' The line moves whole when asked, when fodsusales is "Y", or when a single-unit line has
        ' no unbilled counterpart. A single-unit line that does have one falls through to the
        ' merge branch, which also deletes the bill row.
        If (all = True Or (DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y") Or (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1 And idx_n = -1)) Then
            If idx_n <> -1 Then
                ' The unbilled side already holds part of this line, so the whole line joins it.
                p_price = DataGrid_none.Rows(idx_n).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                p_qty = DataGrid_none.Rows(idx_n).Cells("ordqty_r").Value + DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(idx_n).Cells("ordprice_r").Value = p_price
                DataGrid_none.Rows(idx_n).Cells("ordqty_r").Value = p_qty
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", p_qty, p_price, 0, 0)
            Else
                ' With no counterpart, the full quantity and price are copied across and
                ' RemoveFrom_L gets "Remove" with zero amounts.
                AddNewNone(idx, DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", 0, 0, 0, 0)
            End If
            ' The bill row is deleted only after AddNewNone and RemoveFrom_L have read its cells,
            ' while idx still points at it.
            DataGrid_bill.Rows.RemoveAt(idx)
            Exit Sub
        End If

        If idx_n <> -1 Then
            ' Adds one unit price to the existing unbilled total: bill 3 @ 300 with unbilled 1 @
            ' 100 gives unbilled 2 @ 200.
            p_price = DataGrid_none.Rows(idx_n).Cells("ordprice_r").Value + (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
            p_qty = DataGrid_none.Rows(idx_n).Cells("ordqty_r").Value + 1
            DataGrid_none.Rows(idx_n).Cells("ordprice_r").Value = p_price   'Update Price Every Time of Move For Multi Price
            DataGrid_none.Rows(idx_n).Cells("ordqty_r").Value = p_qty

            ' The remaining bill row keeps the unit price times the remaining count: 3 @ 300
            ' becomes 2 @ 200.
            If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then
                cur_price = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                cur_qty = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = cur_price
                DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = cur_qty
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", p_qty, p_price, cur_qty, cur_price)
            Else
                ' The last unit has left the bill, so RemoveFrom_L gets zeros for the bill side,
                ' and the row is deleted only after that call.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", p_qty, p_price, 0, 0)
                DataGrid_bill.Rows.RemoveAt(idx)
            End If

        Else
            ' With no counterpart, one unit starts a new unbilled row: bill 3 @ 300 puts 1 @ 100
            ' on the unbilled side.
            p_price = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
            p_qty = 1
            AddNewNone(idx, p_qty, p_price)    'Update Price Every Time of Move For Multi Price
            ' This is computed from the bill cells before they are overwritten, so these
            ' assignments must stay in this order.
            cur_price = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
            cur_qty = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
            DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = cur_price
            DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = cur_qty
            ' Every RemoveFrom_L call here passes the unbilled quantity and price first and the
            ' bill quantity and price second.
            RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", p_qty, p_price, cur_qty, cur_price)
        End If

    End Sub

    ''' <summary>
    ''' Acts only on the first selected bill row; page_ord is passed on to BindBill.
    ''' </summary>
    Private Sub bt_add_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_none.Click
        Dim p As Integer
        Cursor = Cursors.WaitCursor
        If DataGrid_bill.SelectedRows.Count > 0 Then
            p = DataGrid_bill.SelectedRows.Item(0).Index
            MovetoNone(p, False)
            SumAmount()
            BindBill("Load", page_ord)
            RerunIndexNone()
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt_addall_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click
        Dim p As Integer
        Cursor = Cursors.WaitCursor
        ' The move-all button still needs a selected row, or it does nothing.
        If DataGrid_bill.SelectedRows.Count > 0 Then
            ' The upper bound is fixed when the loop starts, and each all=True move deletes row 0,
            ' so every pass takes the next row, now at index 0.
            For p = 0 To DataGrid_bill.Rows.Count - 1
                MovetoNone(0, True)
                ' DoEvents lets the form repaint between moves of a long order.
                Application.DoEvents()
            Next
            ' Clear runs after the loop whatever is left in the grid.
            DataGrid_bill.Rows.Clear()
            SumAmount()
            BindBill("Load", page_ord)
            RerunIndexNone()
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Mirror of AddNewNone: copies the descriptive columns of unbilled row idx into a new bill row
    ''' with the given quantity and price.
    ''' </summary>
    Public Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_bill.Rows.Add()
        Dim rownum_l = DataGrid_bill.Rows.Count - 1
        DataGrid_bill.Rows(rownum_l).Cells("Index_l").Value = DataGrid_bill.Rows.Count
        DataGrid_bill.Rows(rownum_l).Cells("ordid_l").Value = DataGrid_none.Rows(idx).Cells("ordid_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("ordfnamesp_l").Value = DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("ordqty_l").Value = qty
        DataGrid_bill.Rows(rownum_l).Cells("ordprice_l").Value = price
        DataGrid_bill.Rows(rownum_l).Cells("ordstat_l").Value = DataGrid_none.Rows(idx).Cells("ordstat_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("fodsusales_l").Value = DataGrid_none.Rows(idx).Cells("fodsusales_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("fdiscount_l").Value = DataGrid_none.Rows(idx).Cells("fdiscount_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("ordfood_l").Value = DataGrid_none.Rows(idx).Cells("ordfood_r").Value
        DataGrid_bill.Rows(rownum_l).Cells("fodprom_l").Value = DataGrid_none.Rows(idx).Cells("fodprom_r").Value

    End Sub

    ''' <summary>
    ''' Mirror of MovetoNone from unbilled to billed; idx_b is the bill row sharing the ordid, or
    ''' -1.
    ''' </summary>
    Public Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim cur_price As Decimal
        Dim p_qty As Integer
        Dim idx_b As Integer
        Dim cur_qty As Integer
        Dim cur_nprice As Decimal
        idx_b = CheckIndex(DataGrid_bill, "ordid_l", DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If (all = True Or (DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y") Or (DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1 And idx_b = -1)) Then
            If idx_b <> -1 Then
                ' The billed side already holds part of this line, so the whole line joins it.
                cur_price = DataGrid_bill.Rows(idx_b).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                cur_qty = DataGrid_bill.Rows(idx_b).Cells("ordqty_l").Value + DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(idx_b).Cells("ordprice_l").Value = cur_price
                DataGrid_bill.Rows(idx_b).Cells("ordqty_l").Value = cur_qty
                ' RemoveFrom_R also takes the unbilled pair first and the bill pair second, so the
                ' unbilled side is zero here and the merged bill totals follow.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, cur_qty, cur_price)
            Else
                AddNewBill(idx, DataGrid_none.Rows(idx).Cells("ordqty_r").Value, DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", 0, 0, 0, 0)
            End If
            DataGrid_none.Rows.RemoveAt(idx)
            Exit Sub
        End If

        If idx_b <> -1 Then
            ' Same unit arithmetic as MovetoNone: unbilled 2 @ 200 onto bill 1 @ 100 gives bill 2
            ' @ 200 and leaves unbilled 1 @ 100.
            cur_price = DataGrid_bill.Rows(idx_b).Cells("ordprice_l").Value + (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
            p_qty = DataGrid_bill.Rows(idx_b).Cells("ordqty_l").Value + 1
            DataGrid_bill.Rows(idx_b).Cells("ordprice_l").Value = cur_price
            DataGrid_bill.Rows(idx_b).Cells("ordqty_l").Value = p_qty
            If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then
                cur_nprice = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                cur_qty = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                DataGrid_none.Rows(idx).Cells("ordprice_r").Value = cur_nprice
                DataGrid_none.Rows(idx).Cells("ordqty_r").Value = cur_qty
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", cur_qty, cur_nprice, p_qty, cur_price)
            Else
                ' cur_qty and cur_nprice are not assigned on this path, so they still hold their
                ' default of zero and the unbilled side is reported as zero before its row is
                ' deleted.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", cur_qty, cur_nprice, p_qty, cur_price)
                DataGrid_none.Rows.RemoveAt(idx)
            End If
        Else
            cur_price = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value
            p_qty = 1
            ' AddNewBill reads the unbilled row before its quantity and price are reduced below.
            AddNewBill(idx, p_qty, cur_price)
            cur_nprice = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
            cur_qty = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
            DataGrid_none.Rows(idx).Cells("ordprice_r").Value = cur_nprice
            DataGrid_none.Rows(idx).Cells("ordqty_r").Value = cur_qty
            RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", cur_qty, cur_nprice, p_qty, cur_price)
        End If

    End Sub

    Private Sub bt_add_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_money.Click
        Dim p As Integer
        Cursor = Cursors.WaitCursor
        If DataGrid_none.SelectedRows.Count > 0 Then
            p = DataGrid_none.SelectedRows.Item(0).Index
            MovetoBill(p, False)
            SumAmount()
            ' Unlike the unbilled direction, BindBill gets 0 here rather than page_ord.
            BindBill("Load", 0)
            RerunIndexNone()
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt_addall_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click
        Dim p As Integer
        Cursor = Cursors.WaitCursor
        If DataGrid_none.SelectedRows.Count > 0 Then
            ' Uses the same shrinking loop as bt_addall_none_Click and always takes row 0.
            For p = 0 To DataGrid_none.Rows.Count - 1
                MovetoBill(0, True)
                Application.DoEvents()
            Next
            DataGrid_none.Rows.Clear()
            SumAmount()
            BindBill("Load", 0)
            RerunIndexNone()
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Exit.Click
        ' Sets Order_frm.tb_name to tbname, with "_" and lot appended when lot is nonzero: tbname
        ' "T5" with lot 2 gives "T5_2".
        Order_frm.tb_name = IIf(lot <> 0, tbname & "_" & lot, tbname)
        Order_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works out the discount on items whose fdiscount is "Y" from the percentages in t_disper and
    ''' Label5, capping each item at its fodprom percent. v_price is the total rate discount,
    ''' v_persent the part from t_disper and v_cash the part from Label5.
    ''' </summary>
    Public Sub CalDiscount()
        Dim i As Integer
        Dim v_persent As Double
        Dim v_cash As Double
        Dim v_price As Decimal
        Dim v_rows As Integer

        ' A free bill sets the cash discount to the whole total when the previous net is positive.
        ' With flag_free "Y", the over-discount check below is skipped and the net becomes 0.
        If flag_free = "Y" Then
            If CInt(t_net.Text) > 0 Then
                t_discash.Text = t_total.Text
            End If
        End If
        v_persent = 0
        v_cash = 0
        v_price = 0

        ' The loop is skipped only when t_disper is at most zero and Label5 is zero; v_price then
        ' stays 0 and only t_discash counts.
        If Not (CDec(t_disper.Text) <= 0 AndAlso CInt(Label5.Text) = 0) Then
            v_rows = tb_l.Rows.Count - 1
            For i = 0 To v_rows
                If (tb_l.Rows(i)("fdiscount") = "Y") Then
                    ' The combined rate reaches the item's cap, so exactly fodprom percent is
                    ' taken. The branches below split it between the two sources depending on
                    ' which of them are nonzero.
                    If ((CDec(t_disper.Text) + CInt(Label5.Text)) >= tb_l.Rows(i)("fodprom")) Then
                        v_price = v_price + (tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice")
                        If (CInt(Label5.Text) > 0 And CDec(t_disper.Text) > 0) Then
                            If (CInt(Label5.Text) >= tb_l.Rows(i)("fodprom")) Then
                                v_cash = v_cash + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                                v_persent = v_persent + 0
                            ElseIf (CInt(Label5.Text) < tb_l.Rows(i)("fodprom")) Then
                                ' Label5 is under the cap, so it is used in full and t_disper
                                ' fills the rest. Price 200, fodprom 10, Label5 8 and t_disper 5
                                ' give 20 in all, 16 to v_cash and 4 to v_persent.
                                v_cash = v_cash + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice")) 'Calcurate Money Discount
                                If (CDec(t_disper.Text) >= tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) Then
                                    v_persent = v_persent + (((tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) / 100) * tb_l.Rows(i)("ordprice"))
                                ElseIf (CDec(t_disper.Text) < tb_l.Rows(i)("fodprom") - CInt(Label5.Text)) Then
                                    v_persent = v_persent + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice"))
                                End If
                            End If
                        ElseIf (CInt(Label5.Text) > 0 And CDec(t_disper.Text) = 0) Then
                            v_cash = v_cash + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                            v_persent = v_persent + 0
                        ElseIf (CInt(Label5.Text) = 0 And CDec(t_disper.Text) > 0) Then
                            v_cash = v_cash + 0
                            v_persent = v_persent + ((tb_l.Rows(i)("fodprom") / 100) * tb_l.Rows(i)("ordprice"))
                        End If
                    Else
                        ' Under the cap both rates apply in full. Price 200, fodprom 20, t_disper
                        ' 5 and Label5 8 add 26 to v_price, 10 to v_persent and 16 to v_cash.
                        v_price = v_price + (((CDec(t_disper.Text) + CInt(Label5.Text)) / 100) * tb_l.Rows(i)("ordprice"))
                        v_persent = v_persent + ((CDec(t_disper.Text) / 100) * tb_l.Rows(i)("ordprice"))
                        v_cash = v_cash + ((CDec(Label5.Text) / 100) * tb_l.Rows(i)("ordprice"))
                    End If
                End If
            Next
        End If
        ' The rate discount is rounded up to a whole amount before the flat t_discash is added, so
        ' 25.2 plus 10 gives 36.
        v_price = System.Math.Ceiling(v_price) + CDec(t_discash.Text)
        ' When the discounts exceed the total on a bill that is not free, a message is shown, the
        ' net goes back to the total and every discount field is set to zero.
        If (v_price > CDec(t_total.Text)) AndAlso flag_free <> "Y" Then
            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาอาหารจริง")
            t_net.Text = t_total.Text
            t_discash.Text = 0
            t_disper.Text = 0
            TextBox1.Text = 0
            TextBox2.Text = 0
        Else
            If flag_free = "Y" Then
                t_net.Text = "0"
            Else
                ' The net is the total minus the combined discount, formatted with thousands
                ' separators and two decimals.
                t_net.Text = Format(CDec(t_total.Text) - v_price, "0,0.00")
            End If
            If t_disper.Text = 0 Then
            Else
                ' A percent was entered but the net text still equals the total, so no item took
                ' it; a message says so and t_disper is reset to zero.
                If t_total.Text = t_net.Text Then
                    MsgBox("ไม่มีรายการอาหารใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้")
                    t_disper.Text = 0
                End If
            End If
            ' Each part is rounded up on its own, so TextBox1 plus TextBox2 can exceed the rounded
            ' v_price: 10.5 and 15.5 become 11 and 16 against a ceiling of 26.
            TextBox1.Text = System.Math.Ceiling(v_persent)
            TextBox2.Text = System.Math.Ceiling(v_cash)
        End If
    End Sub

End Class
