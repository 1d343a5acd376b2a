' Moves order lines between two grids, DataGrid_bill (columns ending in _l) and DataGrid_none
' (columns ending in _r), and keeps the tables tb_l and tb_r in step with them. MovetoNone and
' MovetoBill mirror each other: each uses CheckIndex to find a line with the same ordid on the
' target grid. Each then moves the whole line or peels off one unit at the average unit price,
' merging into the matching line when there is one. AddNewNone and AddNewBill append a fresh grid
' row copied from the source row, and RemoveFrom_L and RemoveFrom_R replay the same change on tb_l
' and tb_r. The table sync reads its ordid from the source grid row, so each grid row is removed
' only after that call.
Partial Public Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies a move already made on the grids to tb_l and tb_r, acting on the first tb_l row
    ''' whose ordid matches; if no row matches, nothing changes. Remove carries the row over whole,
    ''' and Spilt copies it and sets quantity and price on both sides. Add rewrites both existing
    ''' rows. Any other Type (the callers pass AddRemove) rewrites the tb_r row and drops the tb_l
    ''' row.
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)

        Dim i As Integer = 0
        For i = 0 To tb_l.Rows.Count - 1
            If tb_l.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim row_l = tb_l.Rows(i)
                    Dim row_r As DataRow = tb_r.NewRow()
                    ' Copies by column position using tb_l's column count, so tb_r needs at least
                    ' as many columns, in the same order.
                    For j = 0 To tb_l.Columns.Count - 1
                        row_r(j) = row_l(j)
                    Next
                    tb_r.Rows.Add(row_r)
                    ' The row is removed only after its values were copied; the Exit For below
                    ' then stops the loop before i runs past the shortened table.
                    tb_l.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim row_l = tb_l.Rows(i)
                    Dim row_r As DataRow = tb_r.NewRow()
                    For j = 0 To tb_l.Columns.Count - 1
                        row_r(j) = row_l(j)
                    Next
                    tb_r.Rows.Add(row_r)
                    ' The row just added is the last one in tb_r, so Count minus one addresses it;
                    ' it takes r_QTY units while the tb_l row keeps the remaining l_QTY.
                    tb_r.Rows.Item(tb_r.Rows.Count() - 1).Item("ordqty") = r_QTY
                    tb_r.Rows.Item(tb_r.Rows.Count() - 1).Item("ordprice") = r_Price
                    tb_l.Rows.Item(i).Item("ordqty") = l_QTY
                    tb_l.Rows.Item(i).Item("ordprice") = l_Price
                ElseIf Type = "Add" Then
                    For j = 0 To tb_r.Rows.Count - 1
                        ' Add expects the target row to exist in tb_r already; with no match, the
                        ' tb_l row is left untouched as well.
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price
                            tb_l.Rows(i).Item("ordqty") = l_QTY
                            tb_l.Rows(i).Item("ordprice") = l_Price
                        End If

                    Next
                Else
                    For j = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price
                            ' The tb_l row is dropped only inside the match, so tb_l keeps it when
                            ' no tb_r row carries this ordid.
                            tb_l.Rows.RemoveAt(i)
                        End If
                    Next

                End If
                ' Only the first matching tb_l row is handled.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirror of RemoveFrom_L with tb_r as the source and tb_l as the target. The r_ arguments
    ''' still describe tb_r and the l_ arguments tb_l, so callers use the same argument order in
    ''' both directions.
    ''' </summary>
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)

        Dim i As Integer = 0
        For i = 0 To tb_r.Rows.Count - 1
            If tb_r.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then
                    Dim row_l = tb_r.Rows(i)
                    Dim row_r As DataRow = tb_l.NewRow()
                    For j = 0 To tb_r.Columns.Count - 1
                        row_r(j) = row_l(j)
                    Next
                    tb_l.Rows.Add(row_r)
                    tb_r.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then
                    Dim row_l = tb_r.Rows(i)
                    Dim row_r As DataRow = tb_l.NewRow()
                    For j = 0 To tb_r.Columns.Count - 1
                        row_r(j) = row_l(j)
                    Next
                    tb_l.Rows.Add(row_r)
                    ' The new tb_l row takes l_QTY and l_Price, while the source tb_r row keeps
                    ' r_QTY and r_Price.
                    tb_l.Rows.Item(tb_l.Rows.Count() - 1).Item("ordqty") = l_QTY
                    tb_l.Rows.Item(tb_l.Rows.Count() - 1).Item("ordprice") = l_Price
                    tb_r.Rows.Item(i).Item("ordqty") = r_QTY
                    tb_r.Rows.Item(i).Item("ordprice") = r_Price
                ElseIf Type = "Add" Then
                    For j = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then
                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price
                            tb_r.Rows(i).Item("ordqty") = r_QTY
                            tb_r.Rows(i).Item("ordprice") = r_Price
                        End If

                    Next
                Else
                    For j = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then
                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price
                            tb_r.Rows.RemoveAt(i)
                        End If
                    Next

                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends a row to DataGrid_none, copying the descriptive cells of DataGrid_bill row idx.
    ''' Quantity and price come from the arguments so callers can move part of a line. Index_r is
    ''' set to the new row count, a one-based position; the third row gets 3.
    ''' </summary>
    Public Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_none.Rows.Add()
        Dim index = DataGrid_none.Rows.Count - 1
        DataGrid_none.Rows(index).Cells("Index_r").Value = DataGrid_none.Rows.Count()
        DataGrid_none.Rows(index).Cells("ordid_r").Value = DataGrid_bill.Rows(idx).Cells("ordid_l").Value
        DataGrid_none.Rows(index).Cells("ordfnamesp_r").Value = DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value
        DataGrid_none.Rows(index).Cells("ordqty_r").Value = qty
        DataGrid_none.Rows(index).Cells("ordprice_r").Value = price
        DataGrid_none.Rows(index).Cells("ordstat_r").Value = DataGrid_bill.Rows(idx).Cells("ordstat_l").Value
        DataGrid_none.Rows(index).Cells("fodsusales_r").Value = DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value
        DataGrid_none.Rows(index).Cells("fdiscount_r").Value = DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value
        DataGrid_none.Rows(index).Cells("ordfood_r").Value = DataGrid_bill.Rows(idx).Cells("ordfood_l").Value
        DataGrid_none.Rows(index).Cells("fodprom_r").Value = DataGrid_bill.Rows(idx).Cells("fodprom_l").Value
    End Sub

    ''' <summary>
    ''' Moves the whole line or one unit from DataGrid_bill row idx to DataGrid_none, and keeps tb_l
    ''' and tb_r in step through RemoveFrom_L. idx2 is the DataGrid_none row with the same ordid, or
    ''' -1 when there is none.
    ''' </summary>
    Public Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)

        Dim idx2 = CheckIndex(Me.DataGrid_none, "ordid_r", Me.DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
        ' The whole line moves when all is set, when fodsusales_l is Y, or when the line holds a
        ' single unit and has no match. A single unit with a match takes the one-unit path below,
        ' which then removes the emptied line.
        If all Or DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y" Or ((DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1) And (idx2 = -1)) Then

            If (idx2 <> -1) Then
                ' The whole line joins the matching line on the other side.
                Dim r_price As Decimal = DataGrid_none.Rows(idx2).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                Dim r_qty As Integer = DataGrid_none.Rows(idx2).Cells("ordqty_r").Value + DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(idx2).Cells("ordprice_r").Value = r_price
                DataGrid_none.Rows(idx2).Cells("ordqty_r").Value = r_qty
                ' AddRemove makes the tb_r row match the merged totals and drops the tb_l row.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", r_qty, r_price, 0, 0)
            Else
                AddNewNone(idx, DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
                ' Remove carries the tb_l row over unchanged, matching the full quantity and price
                ' just given to AddNewNone.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", 0, 0, 0, 0)
            End If
            ' The grid row is removed last because the calls above still read cells from row idx.
            DataGrid_bill.Rows.RemoveAt(idx)

        Else
            If (idx2 <> -1) Then
                ' Adds one unit at the average unit price: a bill line of 3 for 30 adds 10 to the
                ' matching line's price. It reads the bill row before that row is reduced below.
                Dim r_price As Decimal = DataGrid_none.Rows(idx2).Cells("ordprice_r").Value + (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
                Dim r_qty As Integer = DataGrid_none.Rows(idx2).Cells("ordqty_r").Value + 1
                DataGrid_none.Rows(idx2).Cells("ordprice_r").Value = r_price
                DataGrid_none.Rows(idx2).Cells("ordqty_r").Value = r_qty

                If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then

                    ' The remaining price is the unit price times one unit less, so 3 for 30
                    ' becomes 2 for 20. Both values are computed before the quantity cell is
                    ' overwritten, so each uses the old quantity.
                    Dim l_price As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                    Dim l_qty As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                    DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = l_price
                    DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = l_qty

                    RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", r_qty, r_price, l_qty, l_price)
                Else
                    ' A line of one unit is used up, so both its table row and its grid row go.
                    RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", r_qty, r_price, 0, 0)
                    DataGrid_bill.Rows.RemoveAt(idx)
                End If

            Else

                ' With no matching line, a new DataGrid_none row starts with one unit at the unit
                ' price. For example, 4 for 20 gives 1 for 5 here and leaves 3 for 15 on the bill.
                Dim r_price As Decimal = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value

                Dim r_qty As Integer = 1
                AddNewNone(idx, r_qty, r_price)

                Dim l_price As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                Dim l_qty As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = l_price
                DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = l_qty
                ' Spilt mirrors the split in the tables, creating the matching tb_r row.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", r_qty, r_price, l_qty, l_price)

            End If

        End If

    End Sub

    Private Sub bt_add_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_none.Click
    End Sub

    Private Sub bt_addall_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click
    End Sub

    ''' <summary>
    ''' Mirror of AddNewNone: appends a DataGrid_bill row copied from DataGrid_none row idx with the
    ''' given quantity and price, and Index_l holds its one-based position.
    ''' </summary>
    Public Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_bill.Rows.Add()
        Dim index = DataGrid_bill.Rows.Count - 1
        DataGrid_bill.Rows(index).Cells("Index_l").Value = DataGrid_bill.Rows.Count()
        DataGrid_bill.Rows(index).Cells("ordid_l").Value = DataGrid_none.Rows(idx).Cells("ordid_r").Value
        DataGrid_bill.Rows(index).Cells("ordfnamesp_l").Value = DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value
        DataGrid_bill.Rows(index).Cells("ordqty_l").Value = qty
        DataGrid_bill.Rows(index).Cells("ordprice_l").Value = price
        DataGrid_bill.Rows(index).Cells("ordstat_l").Value = DataGrid_none.Rows(idx).Cells("ordstat_r").Value
        DataGrid_bill.Rows(index).Cells("fodsusales_l").Value = DataGrid_none.Rows(idx).Cells("fodsusales_r").Value
        DataGrid_bill.Rows(index).Cells("fdiscount_l").Value = DataGrid_none.Rows(idx).Cells("fdiscount_r").Value
        DataGrid_bill.Rows(index).Cells("ordfood_l").Value = DataGrid_none.Rows(idx).Cells("ordfood_r").Value
        DataGrid_bill.Rows(index).Cells("fodprom_l").Value = DataGrid_none.Rows(idx).Cells("fodprom_r").Value
    End Sub

    ''' <summary>
    ''' Mirror of MovetoNone from DataGrid_none row idx to DataGrid_bill, with the same rules for
    ''' moving the whole line or one unit. The table changes go through RemoveFrom_R.
    ''' </summary>
    Public Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim idx2 = CheckIndex(Me.DataGrid_bill, "ordid_l", Me.DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If all Or DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y" Or ((DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1) And (idx2 = -1)) Then

            If (idx2 <> -1) Then
                ' The whole line joins the matching line on the bill side.
                Dim l_price As Decimal = DataGrid_bill.Rows(idx2).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                Dim l_qty As Integer = DataGrid_bill.Rows(idx2).Cells("ordqty_l").Value + DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(idx2).Cells("ordprice_l").Value = l_price
                DataGrid_bill.Rows(idx2).Cells("ordqty_l").Value = l_qty
                ' Only the l_ totals matter here, since RemoveFrom_R drops the tb_r row.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, l_qty, l_price)
            Else
                AddNewBill(idx, DataGrid_none.Rows(idx).Cells("ordqty_r").Value, DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", 0, 0, 0, 0)
            End If
            DataGrid_none.Rows.RemoveAt(idx)

        Else
            If (idx2 <> -1) Then
                ' One unit at the average unit price joins the matching bill line. It is read
                ' before the DataGrid_none row is reduced below.
                Dim l_price As Decimal = DataGrid_bill.Rows(idx2).Cells("ordprice_l").Value + (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
                Dim l_qty As Integer = DataGrid_bill.Rows(idx2).Cells("ordqty_l").Value + 1

                DataGrid_bill.Rows(idx2).Cells("ordprice_l").Value = l_price
                DataGrid_bill.Rows(idx2).Cells("ordqty_l").Value = l_qty

                ' At one unit the none line is used up and removed; above one unit, it keeps the
                ' rest at the same unit price.
                If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then

                    Dim r_price As Decimal = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                    Dim r_qty As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                    DataGrid_none.Rows(idx).Cells("ordprice_r").Value = r_price
                    DataGrid_none.Rows(idx).Cells("ordqty_r").Value = r_qty

                    RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", r_qty, r_price, l_qty, l_price)
                Else
                    RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, l_qty, l_price)
                    DataGrid_none.Rows.RemoveAt(idx)
                End If

            Else

                ' With no matching bill line, the new line starts with one unit. For example, 2
                ' for 12 gives 1 for 6 on the bill and leaves 1 for 6 here.
                Dim l_price As Decimal = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value

                Dim l_qty As Integer = 1
                AddNewBill(idx, l_qty, l_price)

                Dim r_price As Decimal = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                Dim r_qty As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                DataGrid_none.Rows(idx).Cells("ordprice_r").Value = r_price
                DataGrid_none.Rows(idx).Cells("ordqty_r").Value = r_qty

                ' Spilt creates the tb_l row for the new bill line and sets the tb_r row to what
                ' remains.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", r_qty, r_price, l_qty, l_price)

            End If

        End If

    End Sub

    Private Sub bt_add_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_money.Click
    End Sub

    Private Sub bt_addall_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click
    End Sub

    Private Sub bt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The table name gets an underscore and lot appended when lot is nonzero, and stays tbname
        ' alone when lot is 0.
        Order_dev.tb_name = IIf(Not lot = 0, tbname & "_" & lot, tbname)
        Order_dev.Show()
        Me.Close()
    End Sub

End Class
