' Moves ordered items between the bill grid DataGrid_bill, backed by table tb_l, and the grid
' DataGrid_none, backed by tb_r, either as a whole row or one unit at a time. MovetoNone and
' MovetoBill choose the case, edit the visible grid rows and compute new quantity and price
' totals. They then call RemoveFrom_L or RemoveFrom_R with a Type string, so the DataTable rows
' with the same ordid get the same change. When CheckIndex finds a row with the same ordid on the
' destination side, moved units merge into it; otherwise AddNewNone or AddNewBill builds a new
' grid row from the source row, so they must run before that source row is removed.
Partial Public Class Order_Bill_dev800
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors a move out of tb_l for the first tb_l row whose ordid matches, and does nothing if
    ''' none matches. Type selects the action: "Remove" moves the whole row to tb_r, and "Spilt"
    ''' copies it and sets both quantities and prices. "Add" only updates both existing rows, and
    ''' any other string (callers pass "AddRemove") updates the tb_r row and deletes the tb_l row.
    ''' Arguments a branch does not use may be Nothing, which becomes 0 for these value types.
    ''' </summary>
    Public Sub RemoveFrom_L(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        For i = 0 To tb_l.Rows.Count - 1
            If tb_l.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then 'ถ้าลบทั้งรายการ
                    Dim r As DataRow = tb_l.Rows(i)
                    Dim c As DataRow = tb_r.NewRow
                    ' The copy goes by column position, so tb_r must have at least as many columns
                    ' as tb_l, in the same order, or values land in the wrong columns or the index
                    ' throws.
                    For j = 0 To tb_l.Columns.Count - 1
                        c(j) = r(j)
                    Next
                    tb_r.Rows.Add(c)
                    ' Removal comes after the copy because r is this same row.
                    tb_l.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then 'ถ้าแยก
                    Dim r As DataRow = tb_l.Rows(i)
                    Dim c As DataRow = tb_r.NewRow
                    For j = 0 To tb_l.Columns.Count - 1
                        c(j) = r(j)
                    Next
                    tb_r.Rows.Add(c)
                    ' The copy still holds the full tb_l quantity and price, so the new last row
                    ' of tb_r is overwritten with the moved share while the tb_l row keeps the
                    ' rest.
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordqty") = r_QTY
                    tb_r.Rows(tb_r.Rows.Count - 1).Item("ordprice") = r_Price

                    tb_l.Rows(i).Item("ordqty") = l_QTY
                    tb_l.Rows(i).Item("ordprice") = l_Price
                ElseIf Type = "Add" Then 'ถ้าเพิ่ม
                    ' Every tb_r row with this ordid gets the same totals, and the tb_l row gets
                    ' the remaining totals.
                    For j = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price

                            tb_l.Rows(i).Item("ordqty") = l_QTY
                            tb_l.Rows(i).Item("ordprice") = l_Price
                        End If
                    Next
                Else 'ถ้าแยกแล้วเพิ่ม
                    ' Reached for "AddRemove": the whole remaining quantity has already been
                    ' merged into the tb_r row with this ordid, so that row takes the new totals
                    ' and the tb_l row goes.
                    For j = 0 To tb_r.Rows.Count - 1
                        If tb_r.Rows(j).Item("ordid") = ordid Then
                            tb_r.Rows(j).Item("ordqty") = r_QTY
                            tb_r.Rows(j).Item("ordprice") = r_Price

                            tb_l.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                ' Only the first matching tb_l row is handled, and returning keeps the loop, whose
                ' upper bound was fixed at the start, from indexing past a row that RemoveAt took
                ' away.
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same operation as RemoveFrom_L in the other direction, with the same Type strings. Here
    ''' the l_ arguments describe the destination row in tb_l, and the r_ arguments describe what
    ''' stays in tb_r.
    ''' </summary>
    Public Sub RemoveFrom_R(ByVal ordid As Integer, ByVal Type As String, ByVal r_QTY As Integer, ByVal r_Price As Decimal, ByVal l_QTY As Integer, ByVal l_Price As Decimal)
        For i = 0 To tb_r.Rows.Count - 1
            If tb_r.Rows(i).Item("ordid") = ordid Then
                If Type = "Remove" Then 'ถ้าลบทั้งรายการ
                    Dim r As DataRow = tb_r.Rows(i)
                    Dim c As DataRow = tb_l.NewRow
                    ' This copy also goes by column position, so tb_l must share tb_r's column
                    ' order.
                    For j = 0 To tb_r.Columns.Count - 1
                        c(j) = r(j)
                    Next
                    tb_l.Rows.Add(c)
                    tb_r.Rows.RemoveAt(i)
                ElseIf Type = "Spilt" Then 'ถ้าแยก
                    Dim r As DataRow = tb_r.Rows(i)
                    Dim c As DataRow = tb_l.NewRow
                    For j = 0 To tb_r.Columns.Count - 1
                        c(j) = r(j)
                    Next
                    tb_l.Rows.Add(c)
                    ' The copied row is the new last row of tb_l and takes the moved share, while
                    ' the tb_r row keeps the rest.
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordqty") = l_QTY
                    tb_l.Rows(tb_l.Rows.Count - 1).Item("ordprice") = l_Price

                    tb_r.Rows(i).Item("ordqty") = r_QTY
                    tb_r.Rows(i).Item("ordprice") = r_Price
                ElseIf Type = "Add" Then 'ถ้าเพิ่ม
                    For j = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then
                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price

                            tb_r.Rows(i).Item("ordqty") = r_QTY
                            tb_r.Rows(i).Item("ordprice") = r_Price
                        End If
                    Next
                Else 'ถ้าแยกแล้วเพิ่ม
                    ' For "AddRemove", the tb_l row with this ordid receives the merged totals and
                    ' the tb_r row is deleted.
                    For j = 0 To tb_l.Rows.Count - 1
                        If tb_l.Rows(j).Item("ordid") = ordid Then
                            tb_l.Rows(j).Item("ordqty") = l_QTY
                            tb_l.Rows(j).Item("ordprice") = l_Price

                            tb_r.Rows.RemoveAt(i)
                        End If
                    Next
                End If
                Return
            End If
        Next
    End Sub

#Region "Add Item From Left to Right"
    ''' <summary>
    ''' Appends a DataGrid_none row that copies the descriptive cells of DataGrid_bill row idx and
    ''' takes qty and price from the arguments. Index_r becomes the new row count, which is the
    ''' 1-based position of this row.
    ''' </summary>
    Public Sub AddNewNone(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_none.Rows.Add()
        ' Taking Count - 1 as the new row relies on the grid having no user new-row placeholder at
        ' the bottom; with one, this would address the placeholder.
        Dim newrow As Integer = DataGrid_none.Rows.Count - 1
        With DataGrid_none
            .Rows(newrow).Cells("Index_r").Value = DataGrid_none.Rows.Count
            .Rows(newrow).Cells("ordid_r").Value = (DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
            .Rows(newrow).Cells("ordfnamesp_r").Value = (DataGrid_bill.Rows(idx).Cells("ordfnamesp_l").Value)
            .Rows(newrow).Cells("ordqty_r").Value = (qty)
            .Rows(newrow).Cells("ordprice_r").Value = price
            .Rows(newrow).Cells("ordstat_r").Value = (DataGrid_bill.Rows(idx).Cells("ordstat_l").Value)
            .Rows(newrow).Cells("fodsusales_r").Value = (DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value)
            .Rows(newrow).Cells("fdiscount_r").Value = (DataGrid_bill.Rows(idx).Cells("fdiscount_l").Value)
            .Rows(newrow).Cells("ordfood_r").Value = (DataGrid_bill.Rows(idx).Cells("ordfood_l").Value)
            .Rows(newrow).Cells("fodprom_r").Value = (DataGrid_bill.Rows(idx).Cells("fodprom_l").Value)
        End With
    End Sub

    ''' <summary>
    ''' Moves DataGrid_bill row idx to DataGrid_none as a whole row when all is True, when
    ''' fodsusales_l is "Y", or when the quantity is 1 and no row with the same ordid exists yet.
    ''' Otherwise it moves one unit. Prices are line totals, so one unit is priced as ordprice_l /
    ''' ordqty_l.
    ''' </summary>
    Public Sub MovetoNone(ByVal idx As Integer, ByVal all As Boolean)
        ' chkIndex is the DataGrid_none row holding the same ordid, and -1 is treated as no such
        ' row.
        Dim chkIndex As Integer = CheckIndex(DataGrid_none, "ordid_r", DataGrid_bill.Rows(idx).Cells("ordid_l").Value)
        ' Or and And do not short-circuit, so every cell here is read even when all is True.
        If all Or DataGrid_bill.Rows(idx).Cells("fodsusales_l").Value = "Y" Or (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = 1 And chkIndex = -1) Then 'ถ้ากดย้ายทั้งหมด
            If chkIndex <> -1 Then
                ' Whole-row merge: a bill row of 2 @ 80 moved into an existing 1 @ 40 gives 3 @
                ' 120 in DataGrid_none.
                Dim New_r_price As Decimal = DataGrid_none.Rows(chkIndex).Cells("ordprice_r").Value + DataGrid_bill.Rows(idx).Cells("ordprice_l").Value
                Dim New_r_QTY As Integer = DataGrid_none.Rows(chkIndex).Cells("ordqty_r").Value + DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
                DataGrid_none.Rows(chkIndex).Cells("ordprice_r").Value = New_r_price
                DataGrid_none.Rows(chkIndex).Cells("ordqty_r").Value = New_r_QTY
                ' "AddRemove" reaches the last branch of RemoveFrom_L, where the l_ arguments are
                ' unused.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", New_r_QTY, New_r_price, Nothing, Nothing)
            Else
                AddNewNone(idx, DataGrid_bill.Rows(idx).Cells("ordqty_l").Value, DataGrid_bill.Rows(idx).Cells("ordprice_l").Value)
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Remove", Nothing, Nothing, Nothing, Nothing)
            End If
            ' The grid row is removed last because the calls above still read its cells.
            DataGrid_bill.Rows.RemoveAt(idx) 'ลบรายการฝั่งถูกย้าย
        ElseIf chkIndex <> -1 Then
            ' One unit merges into the existing row: a bill row of 3 @ 150 gives a unit price of
            ' 50, so an existing 2 @ 100 becomes 3 @ 150.
            Dim New_r_price As Decimal = DataGrid_none.Rows(chkIndex).Cells("ordprice_r").Value + (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value)
            Dim New_r_QTY As Integer = DataGrid_none.Rows(chkIndex).Cells("ordqty_r").Value + 1
            DataGrid_none.Rows(chkIndex).Cells("ordprice_r").Value = New_r_price
            DataGrid_none.Rows(chkIndex).Cells("ordqty_r").Value = New_r_QTY

            If DataGrid_bill.Rows(idx).Cells("ordqty_l").Value > 1 Then
                ' The bill keeps the rest at the same unit price, so 3 @ 150 becomes 2 @ 100.
                Dim New_l_price As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
                Dim New_l_QTY As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
                DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = New_l_price
                DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = New_l_QTY
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Add", New_r_QTY, New_r_price, New_l_QTY, New_l_price)
            Else
                ' With quantity 1 the single unit is the whole row, so it is merged and the bill
                ' row is deleted.
                RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "AddRemove", New_r_QTY, New_r_price, Nothing, Nothing)
                DataGrid_bill.Rows.RemoveAt(idx) 'ลบรายการฝั่งถูกย้าย
            End If
        Else
            ' With no matching row and a quantity other than 1, one unit splits off: 4 @ 200 gives
            ' a new DataGrid_none row of 1 @ 50 and leaves 3 @ 150 on the bill.
            Dim New_r_price As Decimal = DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value
            Dim New_r_QTY As Integer = 1
            ' The bill cells are still unchanged here, but AddNewNone copies only descriptive
            ' cells from them and takes the quantity and price from its arguments.
            AddNewNone(idx, New_r_QTY, New_r_price)

            Dim New_l_price As Decimal = (DataGrid_bill.Rows(idx).Cells("ordprice_l").Value / DataGrid_bill.Rows(idx).Cells("ordqty_l").Value) * (DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1)
            Dim New_l_QTY As Integer = DataGrid_bill.Rows(idx).Cells("ordqty_l").Value - 1
            DataGrid_bill.Rows(idx).Cells("ordprice_l").Value = New_l_price
            DataGrid_bill.Rows(idx).Cells("ordqty_l").Value = New_l_QTY
            ' "Spilt" copies the tb_l row into tb_r with quantity 1 and writes the remaining
            ' totals back to tb_l.
            RemoveFrom_L(DataGrid_bill.Rows(idx).Cells("ordid_l").Value, "Spilt", New_r_QTY, New_r_price, New_l_QTY, New_l_price)
        End If
    End Sub

    Private Sub bt_add_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_none.Click
    End Sub

    Private Sub bt_addall_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_none.Click
    End Sub
#End Region

#Region "Add Item From Right to Left"
    ''' <summary>
    ''' The same as AddNewNone in the other direction: it appends a DataGrid_bill row built from
    ''' DataGrid_none row idx and sets Index_l to the new row count. It relies in the same way on
    ''' Count - 1 being the new row.
    ''' </summary>
    Public Sub AddNewBill(ByVal idx As Integer, ByVal qty As Decimal, ByVal price As Decimal)
        DataGrid_bill.Rows.Add()
        Dim newrow As Integer = DataGrid_bill.Rows.Count - 1
        With DataGrid_bill
            .Rows(newrow).Cells("Index_l").Value = DataGrid_bill.Rows.Count
            .Rows(newrow).Cells("ordid_l").Value = (DataGrid_none.Rows(idx).Cells("ordid_r").Value)
            .Rows(newrow).Cells("ordfnamesp_l").Value = (DataGrid_none.Rows(idx).Cells("ordfnamesp_r").Value)
            .Rows(newrow).Cells("ordqty_l").Value = (qty)
            .Rows(newrow).Cells("ordprice_l").Value = price
            .Rows(newrow).Cells("ordstat_l").Value = (DataGrid_none.Rows(idx).Cells("ordstat_r").Value)
            .Rows(newrow).Cells("fodsusales_l").Value = (DataGrid_none.Rows(idx).Cells("fodsusales_r").Value)
            .Rows(newrow).Cells("fdiscount_l").Value = (DataGrid_none.Rows(idx).Cells("fdiscount_r").Value)
            .Rows(newrow).Cells("ordfood_l").Value = (DataGrid_none.Rows(idx).Cells("ordfood_r").Value)
            .Rows(newrow).Cells("fodprom_l").Value = (DataGrid_none.Rows(idx).Cells("fodprom_r").Value)
        End With
    End Sub

    ''' <summary>
    ''' The reverse of MovetoNone: it moves DataGrid_none row idx onto the bill under the same
    ''' whole-row and one-unit rules and mirrors the change through RemoveFrom_R.
    ''' </summary>
    Public Sub MovetoBill(ByVal idx As Integer, ByVal all As Boolean)
        Dim chkIndex As Integer = CheckIndex(DataGrid_bill, "ordid_l", DataGrid_none.Rows(idx).Cells("ordid_r").Value)
        If all Or DataGrid_none.Rows(idx).Cells("fodsusales_r").Value = "Y" Or (DataGrid_none.Rows(idx).Cells("ordqty_r").Value = 1 And chkIndex = -1) Then 'ถ้ากดย้ายทั้งหมด
            If chkIndex <> -1 Then
                Dim New_l_price As Decimal = DataGrid_bill.Rows(chkIndex).Cells("ordprice_l").Value + DataGrid_none.Rows(idx).Cells("ordprice_r").Value
                Dim New_l_QTY As Integer = DataGrid_bill.Rows(chkIndex).Cells("ordqty_l").Value + DataGrid_none.Rows(idx).Cells("ordqty_r").Value
                DataGrid_bill.Rows(chkIndex).Cells("ordprice_l").Value = New_l_price
                DataGrid_bill.Rows(chkIndex).Cells("ordqty_l").Value = New_l_QTY
                ' Here the r_ arguments are Nothing, and the merged bill totals travel in the l_
                ' arguments, which the last branch of RemoveFrom_R writes to tb_l.
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", Nothing, Nothing, New_l_QTY, New_l_price)
            Else
                AddNewBill(idx, DataGrid_none.Rows(idx).Cells("ordqty_r").Value, DataGrid_none.Rows(idx).Cells("ordprice_r").Value)
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Remove", Nothing, Nothing, Nothing, Nothing)
            End If
            ' The DataGrid_none row is removed after the calls above have read its ordid.
            DataGrid_none.Rows.RemoveAt(idx) 'ลบรายการฝั่งถูกย้าย
        ElseIf chkIndex <> -1 Then
            ' A DataGrid_none row of 2 @ 60 gives a unit price of 30, so an existing bill row of 1
            ' @ 30 becomes 2 @ 60.
            Dim New_l_price As Decimal = DataGrid_bill.Rows(chkIndex).Cells("ordprice_l").Value + (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value)
            Dim New_l_QTY As Integer = DataGrid_bill.Rows(chkIndex).Cells("ordqty_l").Value + 1
            DataGrid_bill.Rows(chkIndex).Cells("ordprice_l").Value = New_l_price
            DataGrid_bill.Rows(chkIndex).Cells("ordqty_l").Value = New_l_QTY

            If DataGrid_none.Rows(idx).Cells("ordqty_r").Value > 1 Then
                ' The DataGrid_none row keeps the rest at the unit price, so 2 @ 60 becomes 1 @
                ' 30.
                Dim New_r_price As Decimal = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
                Dim New_r_QTY As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
                DataGrid_none.Rows(idx).Cells("ordprice_r").Value = New_r_price
                DataGrid_none.Rows(idx).Cells("ordqty_r").Value = New_r_QTY
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Add", New_r_QTY, New_r_price, New_l_QTY, New_l_price)
            Else
                RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "AddRemove", Nothing, Nothing, New_l_QTY, New_l_price)
                DataGrid_none.Rows.RemoveAt(idx) 'ลบรายการฝั่งถูกย้าย
            End If
        Else
            ' One unit splits onto a new bill row: 3 @ 90 gives 1 @ 30 on the bill and leaves 2 @
            ' 60 in DataGrid_none.
            Dim New_l_price As Decimal = DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value
            Dim New_l_QTY As Integer = 1
            AddNewBill(idx, New_l_QTY, New_l_price)

            Dim New_r_price As Decimal = (DataGrid_none.Rows(idx).Cells("ordprice_r").Value / DataGrid_none.Rows(idx).Cells("ordqty_r").Value) * (DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1)
            Dim New_r_QTY As Integer = DataGrid_none.Rows(idx).Cells("ordqty_r").Value - 1
            DataGrid_none.Rows(idx).Cells("ordprice_r").Value = New_r_price
            DataGrid_none.Rows(idx).Cells("ordqty_r").Value = New_r_QTY
            ' "Spilt" copies the tb_r row into tb_l with quantity 1 and leaves the remaining
            ' totals on tb_r.
            RemoveFrom_R(DataGrid_none.Rows(idx).Cells("ordid_r").Value, "Spilt", New_r_QTY, New_r_price, New_l_QTY, New_l_price)
        End If
    End Sub

    Private Sub bt_add_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_money.Click
    End Sub

    Private Sub bt_addall_money_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addall_money.Click
    End Sub
#End Region

    Private Sub bt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The name gets an underscore and lot suffix only when lot is nonzero: tbname "T5" with
        ' lot 2 gives "T5_2", and with lot 0 it stays "T5".
        Order_dev.tb_name = IIf(lot <> 0, tbname & "_" & lot, tbname)
        Order_dev.Show()
        Me.Close()
    End Sub

End Class
