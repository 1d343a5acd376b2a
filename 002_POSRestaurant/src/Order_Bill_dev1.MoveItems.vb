' Moves order lines between the bill grid DataGrid_bill (columns ending "_l") and the grid
' DataGrid_none (columns ending "_r"), either as a whole line or one unit at a time, and keeps the
' tables tb_l and tb_r in step with the grids. MovetoNone and MovetoBill do the grid work. They
' look up the same ordid on the other side, then merge into that row or append a new one through
' AddNewNone or AddNewBill. They then call RemoveFrom_L or RemoveFrom_R with a mode string so the
' tables get the same quantities and prices. Rows are matched by ordid rather than by position, so
' each ordid is expected at most once per side. The moved grid row is removed only after the table
' call, because that call reads its ordid from the row.
Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies to tb_l and tb_r a change the caller has already made in the grids, for the first
    ''' tb_l row whose ordid matches. "Remove" moves the row to tb_r, and "Spilt" copies it and
    ''' divides quantity and price between the two tables. "Add" overwrites both existing rows, and
    ''' any other string (callers pass "AddRemove") overwrites the tb_r row and deletes the tb_l
    ''' row. r_* values always go to tb_r and l_* values to tb_l, and nothing changes when no row
    ''' matches.
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        'Remove Row From Left
        For i = 0 To tb_l.Rows.Count - 1
            ' The loop bound is fixed on entry, but the Exit Sub after the first match means a
            ' removal never shifts a row still to be visited.
            If tb_l.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim MoveRow As DataRow
                    MoveRow = tb_l.Rows(i)
                    Dim addrow As DataRow
                    addrow = tb_r.NewRow
                    ' Values are copied by column position, so tb_r needs the same column order as
                    ' tb_l and at least as many columns.
                    For num As Integer = 0 To tb_l.Columns.Count - 1
                        addrow.Item(num) = MoveRow.Item(num)
                    Next
                    tb_r.Rows.Add(addrow)
                    ' Removal comes only after addrow holds copies of every value from MoveRow.
                    tb_l.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim MoveRow As DataRow
                    MoveRow = tb_l.Rows(i)
                    Dim addrow As DataRow
                    addrow = tb_r.NewRow
                    For num As Integer = 0 To tb_l.Columns.Count - 1
                        addrow.Item(num) = MoveRow.Item(num)
                    Next
                    tb_r.Rows.Add(addrow)
                    ' The new row is last in tb_r, so Count - 1 reaches it; it takes the moved
                    ' share while the tb_l row keeps the remainder.
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordqty") = r_QTY
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordprice") = r_Price

                    tb_l.Rows(i).Item("ordqty") = l_QTY
                    tb_l.Rows(i).Item("ordprice") = l_Price
                ElseIf Type = "Add" Then
                    ' "Add" expects tb_r to hold a row with this ordid already; without one,
                    ' neither table changes.
                    For Y As Integer = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(Y).Item("ordid") = ordid Then
                            tb_r.Rows(Y).Item("ordqty") = r_QTY
                            tb_r.Rows(Y).Item("ordprice") = r_Price

                            tb_l.Rows(i).Item("ordqty") = l_QTY
                            tb_l.Rows(i).Item("ordprice") = l_Price
                        End If
                    Next
                Else
                    ' The "AddRemove" path: the tb_r row takes the merged totals and the tb_l row
                    ' is dropped. If tb_r has no match, the tb_l row stays.
                    For Y As Integer = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(Y).Item("ordid") = ordid Then
                            tb_r.Rows(Y).Item("ordqty") = r_QTY
                            tb_r.Rows(Y).Item("ordprice") = r_Price
                            tb_l.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors RemoveFrom_L with the tables swapped: the row is found in tb_r and moved or split
    ''' toward tb_l. r_* still go to tb_r and l_* to tb_l, so callers moving toward the bill pass
    ''' the bill-side totals as l_*.
    ''' </summary>
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        'Remove Row From Right
        For i = 0 To tb_r.Rows.Count - 1
            If tb_r.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim MoveRow As DataRow
                    MoveRow = tb_r.Rows(i)
                    Dim addrow As DataRow
                    addrow = tb_l.NewRow
                    ' Same positional column copy, so tb_l must match tb_r's column order.
                    For num As Integer = 0 To tb_r.Columns.Count - 1
                        addrow.Item(num) = MoveRow.Item(num)
                    Next
                    tb_l.Rows.Add(addrow)
                    tb_r.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim MoveRow As DataRow
                    MoveRow = tb_r.Rows(i)
                    Dim addrow As DataRow
                    addrow = tb_l.NewRow
                    For num As Integer = 0 To tb_r.Columns.Count - 1
                        addrow.Item(num) = MoveRow.Item(num)
                    Next
                    tb_l.Rows.Add(addrow)
                    ' The new tb_l row holds the part moved to the bill, and the tb_r row keeps
                    ' the rest.
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordqty") = l_QTY
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordprice") = l_Price

                    tb_r.Rows(i).Item("ordqty") = r_QTY
                    tb_r.Rows(i).Item("ordprice") = r_Price
                ElseIf Type = "Add" Then
                    For Y As Integer = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(Y).Item("ordid") = ordid Then
                            tb_l.Rows(Y).Item("ordqty") = l_QTY
                            tb_l.Rows(Y).Item("ordprice") = l_Price

                            tb_r.Rows(i).Item("ordqty") = r_QTY
                            tb_r.Rows(i).Item("ordprice") = r_Price
                        End If
                    Next
                Else
                    ' "AddRemove": the tb_l row takes the merged totals and the tb_r row is
                    ' removed.
                    For Y As Integer = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(Y).Item("ordid") = ordid Then
                            tb_l.Rows(Y).Item("ordqty") = l_QTY
                            tb_l.Rows(Y).Item("ordprice") = l_Price
                            tb_r.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends a DataGrid_none row that copies the descriptive cells of bill row idx but uses the
    ''' given quantity and price, so it serves both whole-line and single-unit moves.
    ''' </summary>
    Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        Dim K As Integer
        DataGrid_none.Rows.Add()
        K = DataGrid_none.Rows.Count - 1

        ' After Rows.Add, Count equals the new row's 1-based position.
        DataGrid_none.Rows(K).Cells("Index_r").Value = DataGrid_none.Rows.Count
        DataGrid_none.Rows(K).Cells("ordid_r").Value = DataGrid_bill.Rows(idx).Cells("ordid_l").Value
        DataGrid_none.Rows(K).Cells("ordfnamesp_r").Value = DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value
        DataGrid_none.Rows(K).Cells("ordqty_r").Value = qty
        DataGrid_none.Rows(K).Cells("ordprice_r").Value = price
        DataGrid_none.Rows(K).Cells("ordstat_r").Value = DataGrid_bill.Rows(idx).Cells("ordstat_l").Value
        DataGrid_none.Rows(K).Cells("fodsusales_r").Value = DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value
        DataGrid_none.Rows(K).Cells("fdiscount_r").Value = DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value
        DataGrid_none.Rows(K).Cells("ordfood_r").Value = DataGrid_bill.Rows(idx).Cells("ordfood_l").Value
        DataGrid_none.Rows(K).Cells("fodprom_r").Value = DataGrid_bill.Rows(idx).Cells("fodprom_l").Value
    End Sub
    ''' <summary>
    ''' Moves bill row idx to DataGrid_none, as a whole line or as one unit, then mirrors the change
    ''' in the tables; all = True forces the whole line.
    ''' </summary>
    Public Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)
        Dim per_price_r, price_r As Decimal
        Dim per_qty_r, qty_r As Integer
        ' IDX_R is the DataGrid_none row with the same ordid, or -1 when there is none; it decides
        ' between merging and appending.
        Dim IDX_R As Integer = CheckIndex(DataGrid_none, "ordid_r", DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
        ' The whole line moves when all is set, when fodsusales_l is "Y", or when one unit is left
        ' and nothing waits to merge. A last unit that does have a match takes the partial path
        ' below.
        If all = True Or DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y" Or (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1 And IDX_R = -1) Then
            'MOVE ทั้งหมด
            If IDX_R <> -1 Then
                ' The right side already holds part of this line, so the whole line joins it.
                price_r = DataGrid_none.Rows(IDX_R).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                ' Merge example: right holds 1 at 50 and the bill holds 2 at 100, so the right
                ' becomes 3 at 150.
                qty_r = DataGrid_none.Rows(IDX_R).Cells("ordqty_r").Value + DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(IDX_R).Cells("ordprice_r").Value = price_r
                DataGrid_none.Rows(IDX_R).Cells("ordqty_r").Value = qty_r
                ' tb_r takes the same totals and the tb_l row is deleted; the zero l_* arguments
                ' are not read in this mode.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", qty_r, price_r, 0, 0)
            Else
                ' With no matching right row, the new row carries the full quantity and price, and
                ' "Remove" moves the table row unchanged.
                AddNewNone(idx, DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", 0, 0, 0, 0)
            End If
            ' Done last because the calls above read ordid_l from this row.
            DataGrid_bill.Rows.RemoveAt(idx)
        Else
            ' The partial path moves exactly one unit, valued at the line price divided by its
            ' quantity.
            If IDX_R <> -1 Then
                'มีอยุ่แล้ว
                'Price_R
                price_r = DataGrid_none.Rows(IDX_R).Cells("ordprice_r").Value + (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
                'Qty_R
                qty_r = DataGrid_none.Rows(IDX_R).Cells("ordqty_r").Value + 1
                'Set ให้ท
                DataGrid_none.Rows(IDX_R).Cells("ordprice_r").Value = price_r
                ' Example: bill 3 at 150 gives a unit of 50, so a right row of 1 at 50 becomes 2
                ' at 100.
                DataGrid_none.Rows(IDX_R).Cells("ordqty_r").Value = qty_r

                ' With more than one unit left, the bill row loses one unit, so 3 at 150 becomes 2
                ' at 100.
                If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then
                    'Price_L 
                    Dim price_l As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                    'Qty_L
                    Dim qty_l As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                    'Set ใหม้
                    DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = price_l
                    ' "Add" then copies both new pairs into tb_l and tb_r.
                    DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = qty_l
                    'Redim Right ละ
                    RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", qty_r, price_r, qty_l, price_l)
                Else
                    ' The last unit has joined the right row, so tb_r takes the totals and the
                    ' tb_l row and grid row are removed.
                    RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", qty_r, price_r, 0, 0)
                    DataGrid_bill.Rows.RemoveAt(idx)
                End If
            Else
                'ยังไมมีอยุ่ใน Right
                per_price_r = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
                per_qty_r = 1
                ' With nothing to merge, a new right row gets one unit at unit price; for example,
                ' 4 at 200 sends 1 at 50.
                AddNewNone(idx, per_qty_r, per_price_r)
                'Price_L 
                Dim price_l As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                'Qty_L
                Dim qty_l As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1

                ' The bill row keeps the remainder, 3 at 150 in the example.
                DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = price_l
                DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = qty_l

                ' "Spilt" copies the tb_l row into tb_r and sets each side's quantity and price to
                ' match the grids.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", per_qty_r, per_price_r, qty_l, price_l)
            End If
        End If
    End Sub

    Private Sub bt_add_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_none.Click

    End Sub

    Private Sub bt_addall_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click

    End Sub
    ''' <summary>
    ''' Appends a DataGrid_bill row copied from DataGrid_none row idx with the given quantity and
    ''' price; it mirrors AddNewNone.
    ''' </summary>
    Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        Dim K As Integer
        DataGrid_bill.Rows.Add()
        K = DataGrid_bill.Rows.Count - 1

        DataGrid_bill.Rows(K).Cells("Index_l").Value = DataGrid_bill.Rows.Count
        DataGrid_bill.Rows(K).Cells("ordid_l").Value = DataGrid_none.Rows(idx).Cells("ordid_r").Value
        DataGrid_bill.Rows(K).Cells("ordfnamesp_l").Value = DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value
        DataGrid_bill.Rows(K).Cells("ordqty_l").Value = qty
        DataGrid_bill.Rows(K).Cells("ordprice_l").Value = price
        DataGrid_bill.Rows(K).Cells("ordstat_l").Value = DataGrid_none.Rows(idx).Cells("ordstat_r").Value
        DataGrid_bill.Rows(K).Cells("fodsusales_l").Value = DataGrid_none.Rows(idx).Cells("fodsusales_r").Value
        DataGrid_bill.Rows(K).Cells("fdiscount_l").Value = DataGrid_none.Rows(idx).Cells("fdiscount_r").Value
        DataGrid_bill.Rows(K).Cells("ordfood_l").Value = DataGrid_none.Rows(idx).Cells("ordfood_r").Value
        DataGrid_bill.Rows(K).Cells("fodprom_l").Value = DataGrid_none.Rows(idx).Cells("fodprom_r").Value
    End Sub
    ''' <summary>
    ''' Reverse of MovetoNone with the same rules: one unit or the whole line goes from
    ''' DataGrid_none back to the bill. In the merge branches price_r and qty_r hold the bill-side
    ''' totals, and in the last branch they hold what stays on the none side.
    ''' </summary>
    Public Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim per_price_r, price_r As Decimal
        Dim per_qty_r, qty_r As Integer
        ' IDX_L is the bill row sharing this ordid, or -1 when there is none.
        Dim IDX_L As Integer = CheckIndex(DataGrid_bill, "ordid_l", DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If all = True Or DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y" Or (DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1 And IDX_L = -1) Then
            If IDX_L <> -1 Then
                ' The bill side already holds part of this line, so the whole line joins it.
                price_r = DataGrid_bill.Rows(IDX_L).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                qty_r = DataGrid_bill.Rows(IDX_L).Cells("ordqty_l").Value + DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(IDX_L).Cells("ordprice_l").Value = price_r
                DataGrid_bill.Rows(IDX_L).Cells("ordqty_l").Value = qty_r
                ' The merged bill totals go in as l_*, and the tb_r row is dropped.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, qty_r, price_r)
            Else
                AddNewBill(idx, DataGrid_none.Rows(idx).Cells("ordqty_r").Value, DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", 0, 0, 0, 0)
            End If
            ' Removed after RemoveFrom_R, which reads ordid_r from this row.
            DataGrid_none.Rows.RemoveAt(idx)
        Else
            If IDX_L <> -1 Then
                'Price_r 
                price_r = DataGrid_bill.Rows(IDX_L).Cells("ordprice_l").Value + (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
                'Qty_r
                qty_r = DataGrid_bill.Rows(IDX_L).Cells("ordqty_l").Value + 1
                'Set ให้ท้าย
                DataGrid_bill.Rows(IDX_L).Cells("ordprice_l").Value = price_r
                DataGrid_bill.Rows(IDX_L).Cells("ordqty_l").Value = qty_r
                ' A none row with more than one unit shrinks by one unit at its unit price.
                If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then
                    'PricSelect_L 
                    Dim SelectPrice_L As Decimal = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                    'qtSelect_L
                    Dim SelectQty_L As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                    'Set ให้ซ้าย
                    DataGrid_none.Rows(idx).Cells("ordprice_r").Value = SelectPrice_L
                    DataGrid_none.Rows(idx).Cells("ordqty_r").Value = SelectQty_L
                    'Redim Right ละ
                    RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", SelectQty_L, SelectPrice_L, qty_r, price_r)
                Else
                    RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, qty_r, price_r)
                    DataGrid_none.Rows.RemoveAt(idx)
                End If
            Else
                per_price_r = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
                per_qty_r = 1
                ' The bill gets a new row of one unit at the none row's unit price.
                AddNewBill(idx, per_qty_r, per_price_r)
                'PricSelect_L 
                price_r = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                'qtSelect_L
                qty_r = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1

                DataGrid_none.Rows(idx).Cells("ordprice_r").Value = price_r
                DataGrid_none.Rows(idx).Cells("ordqty_r").Value = qty_r

                ' "Spilt" leaves the remainder in tb_r and puts the single unit into the new tb_l
                ' row.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", qty_r, price_r, per_qty_r, per_price_r)
            End If
        End If
    End Sub
    Private Sub bt_add_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_money.Click

    End Sub

    Private Sub bt_addall_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click

    End Sub

    Private Sub bt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Order_dev's tb_name is tbname, suffixed with "_" and lot when lot is not zero; for
        ' example, "T1" with lot 2 gives "T1_2".
        Order_dev.tb_name = IIf(lot <> 0, tbname & "_" & lot, tbname)
        Order_dev.Show()
        Me.Close()
    End Sub


End Class
