' Moves order lines between two grids, DataGrid_bill and DataGrid_none, either whole or one unit
' at a time. It keeps the data tables tb_l and tb_r in step, with tb_l tracking the bill grid and
' tb_r the none grid. MovetoNone and MovetoBill first change the grid rows, appending copies
' through AddNewNone or AddNewBill, then pass the resulting quantities and prices to RemoveFrom_L
' or RemoveFrom_R so the matching table row is copied, split, updated or dropped. Rows on the two
' sides are matched by ordid, and the move methods add a row only when the target grid lacks that
' ordid; otherwise they merge into the existing row. Prices are line totals, so one unit is valued
' at price divided by quantity.
Partial Public Class Order_Bill_dev1024
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the first tb_l row with this ordid and applies the move by Type. Wherever they are
    ''' used, r_QTY and r_Price go to the tb_r row and l_QTY and l_Price to the tb_l row. Any Type
    ''' other than Remove, Spilt or Add, such as the AddRemove passed by MovetoNone, takes the Case
    ''' Else path.
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, _
                      ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        Dim i As Integer
        For i = 0 To tb_l.Rows.Count - 1
            If tb_l.Rows(i)("ordid") = ordid Then
                Select Case Type
                    Case "Remove"
                        Dim dr2 As DataRow = tb_l.Rows(i)
                        Dim dr_S As DataRow = tb_r.NewRow()
                        Dim j As Integer
                        ' Copies by column position, so tb_r must have at least tb_l's columns in
                        ' the same order; the copy keeps the original qty and price.
                        For j = 0 To tb_l.Columns.Count - 1
                            dr_S(j) = dr2(j)
                        Next
                        tb_r.Rows.Add(dr_S)
                        tb_l.Rows.RemoveAt(i)
                    Case "Spilt"
                        Dim dr1 As DataRow = tb_l.Rows(i)
                        Dim dr_S1 As DataRow = tb_r.NewRow()
                        Dim k As Integer
                        For k = 0 To tb_l.Columns.Count - 1
                            dr_S1(k) = dr1(k)
                        Next
                        tb_r.Rows.Add(dr_S1)
                        ' The copied row is the last one in tb_r, so it gets the moved part, e.g.
                        ' 1 at 12 when 4 at 48 is split, while the tb_l row keeps 3 at 36.
                        tb_r.Rows(tb_r.Rows.Count - 1)("ordqty") = r_QTY
                        tb_r.Rows(tb_r.Rows.Count - 1)("ordprice") = r_Price
                        tb_l.Rows(i)("ordqty") = l_QTY
                        tb_l.Rows(i)("ordprice") = l_Price
                    Case "Add"
                        Dim j As Integer
                        ' Both tables already hold this ordid, so only quantities and prices
                        ' change and no row is added or removed.
                        For j = 0 To tb_r.Rows.Count - 1
                            If tb_r.Rows(j)("ordid") = ordid Then
                                tb_r.Rows(j)("ordqty") = r_QTY
                                tb_r.Rows(j)("ordprice") = r_Price
                                tb_l.Rows(i)("ordqty") = l_QTY
                                tb_l.Rows(i)("ordprice") = l_Price
                            End If
                        Next
                    Case Else
                        ' Merge case: the tb_r row takes the combined totals and the tb_l row is
                        ' dropped, since the whole ordid now sits on the right.
                        Dim j As Integer
                        For j = 0 To tb_r.Rows.Count - 1
                            If tb_r.Rows(j)("ordid") = ordid Then
                                tb_r.Rows(j)("ordqty") = r_QTY
                                tb_r.Rows(j)("ordprice") = r_Price
                                tb_l.Rows.RemoveAt(i)
                            End If
                        Next
                End Select
                ' Stops at the first match; the For bound was fixed on entry, so going on after a
                ' RemoveAt would index past the shrunken table.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors RemoveFrom_L for moves from the none side, looking the ordid up in tb_r and copying
    ''' or merging into tb_l. The r_ values still go to tb_r and the l_ values to tb_l, so
    ''' MovetoBill passes the remaining amount first and the moved amount second.
    ''' </summary>
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, _
                      ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        Dim i As Integer
        For i = 0 To tb_r.Rows.Count - 1
            If tb_r.Rows(i)("ordid") = ordid Then
                Select Case Type
                    Case "Remove"
                        Dim dr2 As DataRow = tb_r.Rows(i)
                        Dim dr_S As DataRow = tb_l.NewRow()
                        Dim j As Integer
                        For j = 0 To tb_r.Columns.Count - 1
                            dr_S(j) = dr2(j)
                        Next
                        tb_l.Rows.Add(dr_S)
                        tb_r.Rows.RemoveAt(i)
                    Case "Spilt"
                        Dim dr1 As DataRow = tb_r.Rows(i)
                        Dim dr_S1 As DataRow = tb_l.NewRow()
                        Dim k As Integer
                        For k = 0 To tb_r.Columns.Count - 1
                            dr_S1(k) = dr1(k)
                        Next
                        tb_l.Rows.Add(dr_S1)
                        ' The new tb_l row gets the moved part and the tb_r row keeps the rest.
                        tb_l.Rows(tb_l.Rows.Count - 1)("ordqty") = l_QTY
                        tb_l.Rows(tb_l.Rows.Count - 1)("ordprice") = l_Price
                        tb_r.Rows(i)("ordqty") = r_QTY
                        tb_r.Rows(i)("ordprice") = r_Price
                    Case "Add"
                        Dim j As Integer
                        For j = 0 To tb_l.Rows.Count - 1
                            If tb_l.Rows(j)("ordid") = ordid Then
                                tb_l.Rows(j)("ordqty") = l_QTY
                                tb_l.Rows(j)("ordprice") = l_Price
                                tb_r.Rows(i)("ordqty") = r_QTY
                                tb_r.Rows(i)("ordprice") = r_Price
                            End If
                        Next
                    Case Else
                        Dim j As Integer
                        For j = 0 To tb_l.Rows.Count - 1
                            If tb_l.Rows(j)("ordid") = ordid Then
                                tb_l.Rows(j)("ordqty") = l_QTY
                                tb_l.Rows(j)("ordprice") = l_Price
                                tb_r.Rows.RemoveAt(i)
                            End If
                        Next
                End Select
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies identity and flag cells from bill row idx into a new DataGrid_none row, using the
    ''' caller's qty and price instead of the row's own, so it must run before row idx is removed.
    ''' Index_r becomes the new row count, a 1-based position.
    ''' </summary>
    Public Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_none.Rows.Add()
        Dim curRow As Integer = DataGrid_none.Rows.Count - 1
        DataGrid_none.Rows(curRow).Cells("Index_r").Value = DataGrid_none.Rows.Count
        DataGrid_none.Rows(curRow).Cells("ordid_r").Value = DataGrid_bill.Rows(idx).Cells("ordid_l").Value
        DataGrid_none.Rows(curRow).Cells("ordfnamesp_r").Value = DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value
        DataGrid_none.Rows(curRow).Cells("ordqty_r").Value = qty
        DataGrid_none.Rows(curRow).Cells("ordprice_r").Value = price
        DataGrid_none.Rows(curRow).Cells("ordstat_r").Value = DataGrid_bill.Rows(idx).Cells("ordstat_l").Value
        DataGrid_none.Rows(curRow).Cells("fodsusales_r").Value = DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value
        DataGrid_none.Rows(curRow).Cells("fdiscount_r").Value = DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value
        DataGrid_none.Rows(curRow).Cells("ordfood_r").Value = DataGrid_bill.Rows(idx).Cells("ordfood_l").Value
        DataGrid_none.Rows(curRow).Cells("fodprom_r").Value = DataGrid_bill.Rows(idx).Cells("fodprom_l").Value
    End Sub

    Public Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)
        ' tickind is the DataGrid_none row already holding this ordid, or -1 when there is none;
        ' it decides between a new row and a merge.
        Dim tickind As Integer = CheckIndex(DataGrid_none, "ordid_r", DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
        ' The whole line moves when all is set, when fodsusales_l is "Y", or when a single unit
        ' goes to a side lacking the ordid; otherwise exactly one unit moves.
        If all = True Or DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y" Or (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1 And tickind = -1) Then
            If Not tickind = -1 Then
                ' The other side already holds part of this line, so the whole line is merged into it.
                Dim pricem As Decimal = DataGrid_none.Rows(tickind).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                Dim qtym As Integer = DataGrid_none.Rows(tickind).Cells("ordqty_r").Value + DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(tickind).Cells("ordprice_r").Value = pricem
                DataGrid_none.Rows(tickind).Cells("ordqty_r").Value = qtym
                ' AddRemove reaches RemoveFrom_L's Case Else, which gives tb_r the merged totals
                ' and removes the tb_l row; e.g. 2 at 20 plus 3 at 30 gives 5 at 50.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", qtym, pricem, 0, 0)
                ' Removed last because RemoveFrom_L still reads ordid from this grid row.
                DataGrid_bill.Rows.RemoveAt(idx)
                Exit Sub
            End If
            AddNewNone(idx, DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
            RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", 0, 0, 0, 0)
            DataGrid_bill.Rows.RemoveAt(idx)

        ElseIf Not tickind = -1 Then
            ' Division binds tighter than +, so one unit price is added to the existing total: a
            ' bill line of 3 at 30 (unit 10) onto a none row of 1 at 10 gives 2 at 20. ordqty_l
            ' must be non-zero here.
            Dim pricebil As Decimal = DataGrid_none.Rows(tickind).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
            Dim qtybil As Integer = DataGrid_none.Rows(tickind).Cells("ordqty_r").Value + 1
            DataGrid_none.Rows(tickind).Cells("ordprice_r").Value = pricebil
            DataGrid_none.Rows(tickind).Cells("ordqty_r").Value = qtybil

            If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then
                ' The remaining total is unit price times the reduced quantity, e.g. 30 / 3 * 2 =
                ' 20 for a new qty of 2.
                Dim price As Decimal = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                Dim qty As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = price
                DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = qty
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", qtybil, pricebil, qty, price)
            Else
                ' When the moved unit was all that was left, nothing stays on the bill side, so
                ' the tables merge and the bill row goes.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", qtybil, pricebil, 0, 0)
                DataGrid_bill.Rows.RemoveAt(idx)
            End If
        Else
            ' No none row exists for this ordid and the quantity is not 1, so one unit splits off
            ' at the unit price: 4 at 48 becomes 1 at 12 on the none grid and 3 at 36 on the bill
            ' grid.
            Dim pricebil As Decimal = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
            Dim qtybil As Integer = 1
            AddNewNone(idx, qtybil, pricebil)
            Dim price As Decimal = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
            Dim qty As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
            DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = price
            DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = qty
            ' Spilt copies the tb_l row into tb_r with the single unit and rewrites tb_l with the
            ' remainder, matching the two grid rows.
            RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", qtybil, pricebil, qty, price)
        End If
    End Sub

    Private Sub bt_add_none_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_add_none.Click

    End Sub

    Private Sub bt_addall_none_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click

    End Sub

    ''' <summary>
    ''' Mirror of AddNewNone: copies none row idx into a new bill row with the given qty and price,
    ''' so it must run before that row is removed.
    ''' </summary>
    Public Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_bill.Rows.Add()
        Dim curRow As Integer = DataGrid_bill.Rows.Count - 1
        DataGrid_bill.Rows(curRow).Cells("Index_l").Value = DataGrid_bill.Rows.Count
        DataGrid_bill.Rows(curRow).Cells("ordid_l").Value = DataGrid_none.Rows(idx).Cells("ordid_r").Value
        DataGrid_bill.Rows(curRow).Cells("ordfnamesp_l").Value = DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value
        DataGrid_bill.Rows(curRow).Cells("ordqty_l").Value = qty
        DataGrid_bill.Rows(curRow).Cells("ordprice_l").Value = price
        DataGrid_bill.Rows(curRow).Cells("ordstat_l").Value = DataGrid_none.Rows(idx).Cells("ordstat_r").Value
        DataGrid_bill.Rows(curRow).Cells("fodsusales_l").Value = DataGrid_none.Rows(idx).Cells("fodsusales_r").Value
        DataGrid_bill.Rows(curRow).Cells("fdiscount_l").Value = DataGrid_none.Rows(idx).Cells("fdiscount_r").Value
        DataGrid_bill.Rows(curRow).Cells("ordfood_l").Value = DataGrid_none.Rows(idx).Cells("ordfood_r").Value
        DataGrid_bill.Rows(curRow).Cells("fodprom_l").Value = DataGrid_none.Rows(idx).Cells("fodprom_r").Value
    End Sub

    ''' <summary>
    ''' Mirror of MovetoNone from DataGrid_none to DataGrid_bill, with the same three cases and
    ''' arithmetic. It calls RemoveFrom_R with none-side values in the r_ slots and bill-side values
    ''' in the l_ slots.
    ''' </summary>
    Public Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim tickind As Integer = CheckIndex(DataGrid_bill, "ordid_l", DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If all = True Or DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y" Or (DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1 And tickind = -1) Then
            If Not tickind = -1 Then
                ' The bill side already holds part of this line, so the whole line is merged into it.
                Dim pricem As Decimal = DataGrid_bill.Rows(tickind).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                Dim qtym As Integer = DataGrid_bill.Rows(tickind).Cells("ordqty_l").Value + DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(tickind).Cells("ordprice_l").Value = pricem
                DataGrid_bill.Rows(tickind).Cells("ordqty_l").Value = qtym
                ' RemoveFrom_R's Case Else gives tb_l the merged totals and removes the tb_r row.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, qtym, pricem)
                DataGrid_none.Rows.RemoveAt(idx)
                Exit Sub
            End If
            AddNewBill(idx, DataGrid_none.Rows(idx).Cells("ordqty_r").Value, DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
            RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", 0, 0, 0, 0)
            DataGrid_none.Rows.RemoveAt(idx)
        ElseIf Not tickind = -1 Then
            ' Adds one unit price of the none line to the existing bill row, with the same
            ' precedence as in MovetoNone.
            Dim pricebil As Decimal = DataGrid_bill.Rows(tickind).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value
            Dim qtybil As Integer = DataGrid_bill.Rows(tickind).Cells("ordqty_l").Value + 1
            DataGrid_bill.Rows(tickind).Cells("ordprice_l").Value = pricebil
            DataGrid_bill.Rows(tickind).Cells("ordqty_l").Value = qtybil

            If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then
                Dim price As Decimal = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                Dim qty As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                DataGrid_none.Rows(idx).Cells("ordprice_r").Value = price
                DataGrid_none.Rows(idx).Cells("ordqty_r").Value = qty
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", qty, price, qtybil, pricebil)
            Else
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", 0, 0, qtybil, pricebil)
                DataGrid_none.Rows.RemoveAt(idx)
            End If
        Else
            Dim pricebil As Decimal = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value
            Dim qtybil As Integer = 1
            AddNewBill(idx, qtybil, pricebil)
            Dim price As Decimal = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
            Dim qty As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
            DataGrid_none.Rows(idx).Cells("ordprice_r").Value = price
            DataGrid_none.Rows(idx).Cells("ordqty_r").Value = qty
            ' The remainder goes in the r_ slots for tb_r, and the split-off unit in the l_ slots
            ' for the new tb_l row.
            RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", qty, price, qtybil, pricebil)
        End If
    End Sub

    Private Sub bt_add_money_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_add_money.Click

    End Sub

    Private Sub bt_addall_money_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click

    End Sub

    Private Sub bt_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passes the table name back to Order_dev, suffixed with lot when lot is non-zero: tbname
        ' T5 with lot 2 gives T5_2, and lot 0 leaves T5.
        Order_dev.tb_name = IIf(Not lot = 0, tbname & "_" & lot, tbname)
        Order_dev.Show()
        Me.Close()
    End Sub
End Class
