' Moves order lines between the bill grid DataGrid_bill and the held grid DataGrid_none, and works
' out the bill's percentage discounts. The move buttons call MovetoNone or MovetoBill, which move
' a whole line, merge it into the matching line on the other grid, or split off a single unit,
' always keeping price in proportion to quantity. The resulting held-side and bill-side quantities
' and prices are then passed to RemoveFrom_L or RemoveFrom_R. After every move the handlers call
' SumAmount, BindBill and RerunIndexNone, in that order. CalDiscount walks tb_l and splits each
' discountable item's percentage between t_disper and Label5, capped at the item's fodprom, then
' writes the net amount and the two share totals.
Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one held row that copies every descriptive cell from bill row idx, but takes
    ''' quantity and price from the caller so that a split can carry a single unit. Index_r gets the
    ''' new row count, its 1-based position: a grid of 4 rows gives the new row Index_r 5.
    ''' </summary>
    Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        Me.DataGrid_none.Rows.Add()
        Dim ridx As Integer
        ridx = DataGrid_none.Rows.Count - 1
        Me.DataGrid_none.Rows(ridx).Cells("Index_r").Value = Me.DataGrid_none.Rows.Count
        Me.DataGrid_none.Rows(ridx).Cells("ordid_r").Value = Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("ordfnamesp_r").Value = Me.DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("ordqty_r").Value = qty
        Me.DataGrid_none.Rows(ridx).Cells("ordprice_r").Value = price
        Me.DataGrid_none.Rows(ridx).Cells("ordstat_r").Value = Me.DataGrid_bill.Rows(idx).Cells("ordstat_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("fodsusales_r").Value = Me.DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("fdiscount_r").Value = Me.DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("ordfood_r").Value = Me.DataGrid_bill.Rows(idx).Cells("ordfood_l").Value
        Me.DataGrid_none.Rows(ridx).Cells("fodprom_r").Value = Me.DataGrid_bill.Rows(idx).Cells("fodprom_l").Value
    End Sub
    ''' <summary>
    ''' Chooses one of three moves for bill row idx: the whole line, one unit merged into a matching
    ''' held line, or one unit split into a new held row. To RemoveFrom_L it passes the held-side
    ''' quantity and price first and the bill-side pair second.
    ''' </summary>
    Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)
        Dim _price_new, _price_old As Decimal
        Dim _qty_new, _qty_old As Integer
        Dim idxnone As Integer
        ' A result of -1 is treated as no held line with this ordid; any other value is used as
        ' that held row's index.
        idxnone = CheckIndex(DataGrid_none, "ordid_r", Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
        ' The whole line moves when all is set, when fodsusales_l is "Y" (such lines are never
        ' split), or when a single-unit line has no held match; VB Or evaluates all three tests.
        If all Or (DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y") Or (Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1 And idxnone = -1) Then
            If Not (idxnone = -1) Then
                ' The held side already has part of this line, so the whole line joins it.
                _price_new = DataGrid_none.Rows(idxnone).Cells("ordprice_r").Value + Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                _qty_new = DataGrid_none.Rows(idxnone).Cells("ordqty_r").Value + Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(idxnone).Cells("ordprice_r").Value = _price_new
                DataGrid_none.Rows(idxnone).Cells("ordqty_r").Value = _qty_new
                ' The bill-side pair is zero because the bill row is removed just below.
                Me.RemoveFrom_L(Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", _qty_new, _price_new, 0, 0)
            Else
                AddNewNone(idx, Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
                Me.RemoveFrom_L(Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", 0, 0, 0, 0)
            End If
            ' Removal has to come after the RemoveFrom_L call, which still reads ordid from row
            ' idx; afterwards the rows below idx shift up by one.
            Me.DataGrid_bill.Rows.RemoveAt(idx)
        ElseIf Not (idxnone = -1) Then
            ' One unit moves into the existing held line at the unit price price/qty. For example,
            ' a held line of qty 1 and price 50 plus a bill line of qty 3 and price 150 gives a
            ' unit of 50, so the held line becomes qty 2 and price 100.
            _price_new = DataGrid_none.Rows(idxnone).Cells("ordprice_r").Value + (Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
            _qty_new = DataGrid_none.Rows(idxnone).Cells("ordqty_r").Value + 1
            DataGrid_none.Rows(idxnone).Cells("ordprice_r").Value = _price_new
            DataGrid_none.Rows(idxnone).Cells("ordqty_r").Value = _qty_new
            If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then
                ' The bill price is rebuilt as unit price times remaining quantity rather than by
                ' subtraction, so it continues the example as 150/3*2 = 100 with qty 2.
                _price_old = (Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                _qty_old = Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = _price_old
                Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = _qty_old
                Me.RemoveFrom_L(Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", _qty_new, _price_new, _qty_old, _price_old)
            Else
                ' Reached when the bill quantity is 1 or less, so the merged unit was the whole
                ' line and the row goes once its ordid has been read.
                Me.RemoveFrom_L(Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", _qty_new, _price_new, 0, 0)
                Me.DataGrid_bill.Rows.RemoveAt(idx)
            End If
        Else
            ' With no held match and a quantity other than 1, one unit splits into a new held row.
            ' For example, qty 4 and price 200 gives a held row of qty 1 and price 50, and the
            ' bill row keeps qty 3 and price 150.
            _price_new = Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
            _qty_new = 1
            AddNewNone(idx, _qty_new, _price_new)
            _price_old = (Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
            _qty_old = Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
            Me.DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = _price_old
            Me.DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = _qty_old
            Me.RemoveFrom_L(Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", _qty_new, _price_new, _qty_old, _price_old)
        End If
    End Sub
    ''' <summary>
    ''' Works only on the first selected bill row. BindBill gets page_ord here, while the handlers
    ''' for the opposite direction pass 0.
    ''' </summary>
    Private Sub bt_add_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_none.Click
        Me.Cursor = Cursors.WaitCursor
        If DataGrid_bill.SelectedRows.Count > 0 Then
            MovetoNone(DataGrid_bill.SelectedRows(0).Index(), False)
            SumAmount()
            Me.BindBill("Load", page_ord)
            RerunIndexNone()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Moves every bill line to the held grid, merging any ordid already held; nothing happens
    ''' unless some bill row is selected.
    ''' </summary>
    Private Sub bt_addall_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click
        Me.Cursor = Cursors.WaitCursor
        If DataGrid_bill.SelectedRows.Count > 0 Then
            Dim i As Integer
            ' The upper bound is evaluated once, so the loop runs once for each row present at the
            ' start. With all=True, each MovetoNone call removes row 0, so the next line shifts
            ' into position 0.
            For i = 0 To (DataGrid_bill.Rows.Count - 1)
                MovetoNone(0, True)
                ' Lets the form repaint and handle queued messages between moves.
                Application.DoEvents()
            Next
            ' Clears whatever is still in the grid after the loop.
            DataGrid_bill.Rows.Clear()
            SumAmount()
            Me.BindBill("Load", page_ord)
            RerunIndexNone()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    '------------Move to Bill-------------'
    Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        ' Mirror of AddNewNone: it appends a bill row copied from held row idx, with the caller's
        ' quantity and price, and sets Index_l to the new row count.
        Me.DataGrid_bill.Rows.Add()
        Dim ridx As Integer
        ridx = DataGrid_bill.Rows.Count - 1
        Me.DataGrid_bill.Rows(ridx).Cells("Index_l").Value = Me.DataGrid_bill.Rows.Count
        Me.DataGrid_bill.Rows(ridx).Cells("ordid_l").Value = Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("ordfnamesp_l").Value = Me.DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("ordqty_l").Value = qty
        Me.DataGrid_bill.Rows(ridx).Cells("ordprice_l").Value = price
        Me.DataGrid_bill.Rows(ridx).Cells("ordstat_l").Value = Me.DataGrid_none.Rows(idx).Cells("ordstat_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("fodsusales_l").Value = Me.DataGrid_none.Rows(idx).Cells("fodsusales_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("fdiscount_l").Value = Me.DataGrid_none.Rows(idx).Cells("fdiscount_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("ordfood_l").Value = Me.DataGrid_none.Rows(idx).Cells("ordfood_r").Value
        Me.DataGrid_bill.Rows(ridx).Cells("fodprom_l").Value = Me.DataGrid_none.Rows(idx).Cells("fodprom_r").Value
    End Sub
    ''' <summary>
    ''' Mirror of MovetoNone from the held grid to the bill grid, where idxnone indexes
    ''' DataGrid_bill. RemoveFrom_R still gets the held-side pair first, which here is the _old
    ''' locals, and the bill-side pair second, the _new locals.
    ''' </summary>
    Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim _price_new, _price_old As Decimal
        Dim _qty_new, _qty_old As Integer
        Dim idxnone As Integer
        idxnone = CheckIndex(DataGrid_bill, "ordid_l", Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If all Or (DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y") Or (Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1 And idxnone = -1) Then
            If Not (idxnone = -1) Then
                ' The bill side already has part of this line, so the whole line joins it.
                _price_new = DataGrid_bill.Rows(idxnone).Cells("ordprice_l").Value + Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                _qty_new = DataGrid_bill.Rows(idxnone).Cells("ordqty_l").Value + Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(idxnone).Cells("ordprice_l").Value = _price_new
                DataGrid_bill.Rows(idxnone).Cells("ordqty_l").Value = _qty_new
                ' The held-side pair is zero because the held row is removed after this call.
                Me.RemoveFrom_R(Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, _qty_new, _price_new)
            Else
                AddNewBill(idx, Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value, Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
                Me.RemoveFrom_R(Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", 0, 0, 0, 0)
            End If
            Me.DataGrid_none.Rows.RemoveAt(idx)
        ElseIf Not (idxnone = -1) Then
            ' Example: a bill line of qty 2 and price 80 plus a held line of qty 3 and price 60
            ' gives a unit of 20, so the bill line becomes qty 3 and price 100.
            _price_new = DataGrid_bill.Rows(idxnone).Cells("ordprice_l").Value + (Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value / Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
            _qty_new = DataGrid_bill.Rows(idxnone).Cells("ordqty_l").Value + 1
            DataGrid_bill.Rows(idxnone).Cells("ordprice_l").Value = _price_new
            DataGrid_bill.Rows(idxnone).Cells("ordqty_l").Value = _qty_new
            If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then
                _price_old = (Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value / Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                _qty_old = Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value = _price_old
                Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value = _qty_old
                Me.RemoveFrom_R(Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", _qty_old, _price_old, _qty_new, _price_new)
            Else
                ' _qty_old and _price_old are never assigned on this path, so they pass their
                ' default of zero for the held row about to be removed.
                Me.RemoveFrom_R(Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", _qty_old, _price_old, _qty_new, _price_new)
                Me.DataGrid_none.Rows.RemoveAt(idx)
            End If
        Else
            ' Splits one unit onto a new bill row. For example, a held line of qty 5 and price 100
            ' gives a bill row of qty 1 and price 20, and the held line keeps qty 4 and price 80.
            _price_new = Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value / Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value
            _qty_new = 1
            AddNewBill(idx, _qty_new, _price_new)
            _price_old = (Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value / Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
            _qty_old = Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
            Me.DataGrid_none.Rows(idx).Cells("ordprice_r").Value = _price_old
            Me.DataGrid_none.Rows(idx).Cells("ordqty_r").Value = _qty_old
            Me.RemoveFrom_R(Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", _qty_old, _price_old, _qty_new, _price_new)
        End If
    End Sub
    ''' <summary>
    ''' Moves from the first selected held row, then refreshes with BindBill page 0.
    ''' </summary>
    Private Sub bt_add_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_money.Click
        Me.Cursor = Cursors.WaitCursor
        If DataGrid_none.SelectedRows.Count > 0 Then
            MovetoBill(DataGrid_none.SelectedRows(0).Index, False)
            SumAmount()
            Me.BindBill("Load", 0)
            RerunIndexNone()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub bt_addall_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click
        Me.Cursor = Cursors.WaitCursor
        If DataGrid_none.SelectedRows.Count > 0 Then
            Dim i As Integer
            ' Same single-evaluation bound as the bill loop: each MovetoBill(0, True) removes held
            ' row 0.
            For i = 0 To (DataGrid_none.Rows.Count - 1)
                Me.MovetoBill(0, True)
                Application.DoEvents()
            Next
            DataGrid_none.Rows.Clear()
            SumAmount()
            Me.BindBill("Load", 0)
            RerunIndexNone()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub bt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Exit.Click
        ' A nonzero lot is appended to the table name; for example, tbname "T5" and lot 2 give
        ' "T5_2".
        Order_frm.tb_name = IIf(lot <> 0, tbname & "_" & lot, tbname)
        ' The order form is shown before this form closes.
        Order_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds three totals over tb_l: _discash, the capped discount for each item; _disper, the
    ''' part from t_disper; and _disper1, the part from Label5.
    ''' </summary>
    Sub CalDiscount()
        Dim i As Integer
        Dim _disper, _disper1 As Double
        Dim _discash As Decimal
        ' On a free bill with a positive net, the cash discount box takes the whole total, and the
        ' net is forced to "0" further down.
        If flag_free = "Y" Then
            If CInt(Me.t_net.Text) > 0 Then
                Me.t_discash.Text = Me.t_total.Text
            End If
        End If
        _disper = 0
        _disper1 = 0
        _discash = 0
        ' Without a positive t_disper or a nonzero Label5 the loop is skipped, so only t_discash
        ' counts.
        If CDec(Me.t_disper.Text) > 0 OrElse CInt(Me.Label5.Text) <> 0 Then
            For i = 0 To (tb_l.Rows.Count - 1)
                If tb_l.Rows(i).Item("fdiscount") = "Y" Then
                    ' When the combined percentage reaches the item cap fodprom, the discount is
                    ' exactly the cap and is split between the two sources. For example, with
                    ' fodprom 20, t_disper 15, Label5 10 and price 200: 40 goes to _discash,
                    ' Label5 takes 10% (20), and t_disper takes the remaining 10% (20).
                    If (CDec(Me.t_disper.Text) + CInt(Me.Label5.Text)) >= tb_l.Rows(i).Item("fodprom") Then
                        _discash = _discash + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                        If CInt(Me.Label5.Text) > 0 And CDec(Me.t_disper.Text) > 0 Then
                            ' If Label5 alone reaches the cap, it takes the whole cap and t_disper
                            ' gets nothing for this item.
                            If CInt(Me.Label5.Text) >= tb_l.Rows(i).Item("fodprom") Then
                                _disper1 = _disper1 + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                                _disper = _disper + 0
                            ElseIf CInt(Me.Label5.Text) < tb_l.Rows(i).Item("fodprom") Then
                                ' This item's Label5 share is added to the running Label5 total.
                                _disper1 = _disper1 + ((CDec(Me.Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                                ' t_disper gets the smaller of its own percentage and the cap left
                                ' over after Label5.
                                If CDec(Me.t_disper.Text) >= (tb_l.Rows(i).Item("fodprom") - CInt(Me.Label5.Text)) Then
                                    _disper = _disper + (((tb_l.Rows(i).Item("fodprom") - CInt(Me.Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice"))
                                ElseIf CDec(Me.t_disper.Text) < (tb_l.Rows(i).Item("fodprom") - CInt(Me.Label5.Text)) Then
                                    _disper = _disper + ((CDec(Me.t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                                End If
                            End If
                        ElseIf CInt(Me.Label5.Text) > 0 And CDec(Me.t_disper.Text) = 0 Then
                            _disper1 = _disper1 + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                            _disper = _disper + 0
                        ElseIf CInt(Me.Label5.Text) = 0 And CDec(Me.t_disper.Text) > 0 Then
                            _disper1 = _disper1 + 0
                            _disper = _disper + ((tb_l.Rows(i).Item("fodprom") / 100) * tb_l.Rows(i).Item("ordprice"))
                        End If
                    Else
                        ' Below the cap, both percentages apply in full. For example, fodprom 30,
                        ' t_disper 10, Label5 5 and price 100 add 15 to _discash, 10 to _disper
                        ' and 5 to _disper1.
                        _discash = _discash + ((CDec(Me.t_disper.Text) + CInt(Me.Label5.Text)) / 100) * tb_l.Rows(i).Item("ordprice")
                        _disper = _disper + ((CDec(Me.t_disper.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                        _disper1 = _disper1 + ((CDec(Me.Label5.Text) / 100) * tb_l.Rows(i).Item("ordprice"))
                    End If
                End If
            Next
        End If
        ' The summed percentage discount is rounded up and the cash discount box added: 40.2 and a
        ' cash discount of 10 give 51.
        _discash = Math.Ceiling(_discash) + CDec(Me.t_discash.Text)
        ' When the discount exceeds the total on a bill that is not free, net goes back to the
        ' total and both discount boxes are cleared, and so are TextBox1 and TextBox2.
        If _discash > CDec(Me.t_total.Text) AndAlso flag_free <> "Y" Then
            MsgBox("ส่วนลดเงินสด+ส่วนลดเปอร์เซ็นต์ ที่ท่านระบุเกินราคาอาหารจริง")
            Me.t_net.Text = Me.t_total.Text
            Me.t_discash.Text = 0
            Me.t_disper.Text = 0
            Me.TextBox1.Text = 0
            Me.TextBox2.Text = 0
        Else
            If flag_free = "Y" Then
                Me.t_net.Text = "0"
            Else
                ' The net is total minus the discount, formatted with thousands separators and two
                ' decimals.
                Me.t_net.Text = Format((CDec(Me.t_total.Text) - _discash), "0,0.00")
            End If
            If Not Me.t_disper.Text = 0 Then
                ' The test compares text, so it holds only when t_total's text matches the
                ' formatted net exactly, which means nothing was discounted.
                If Me.t_total.Text = Me.t_net.Text Then
                    MsgBox("ไม่มีรายการอาหารใด สามารถลดโดยใช้ส่วนลดเปอร์เซ็นต์ได้")
                    Me.t_disper.Text = 0
                End If
            End If
            ' Each share is rounded up on its own: shares of 20.5 and 20.5 show as 21 and 21,
            ' while their sum of 41 stays 41 in _discash.
            Me.TextBox1.Text = Math.Ceiling(_disper)
            Me.TextBox2.Text = Math.Ceiling(_disper1)
        End If
    End Sub
End Class
