' Keeps inventory balances in step with restaurant bills, and also holds a food-category insert
' and a folder-copy helper. stock is the entry point: when ShareValue.Show_Stock is "Y" it sends a
' bill to stock_out_new to deduct stock or to stock_In_New to add it back. Each of those queries
' the bill's order lines twice: once for items matched by name with unit type B, and, when
' foodstock is "Y", once for formula ingredients with unit type F. For each row it calls a
' per-item method, which reads the inventory row, writes the new Real_Qty and Amount, and logs the
' movement in AdjustItem with the unit from find_UnitID. Option Strict Off lets the Format strings
' and DataRow values convert implicitly to Decimal and Integer.
Option Strict Off
Namespace Manage
Partial Public Class ManageCon


    ''' <summary>
    ''' Adds one food category named by reason, stamped with the current date through ChgDate and
    ''' with UserDetail(2) as the creating user, and returns whatever ExecNonquery reports.
    ''' </summary>
    Function InfoodCat(ByVal reason As String) As Boolean

        Dim sql As String = "Insert Into foodcat(catdesc,CreateDate,CreateUser) values('<catdesc>','" & ChgDate(Now, 0) & "','<CreateUser>')"
        ' Single quotes are doubled so that a description such as O'Brien stays inside its SQL
        ' string literal.
        sql = sql.Replace("<catdesc>", Replace(reason, "'", "''"))
        sql = sql.Replace("<CreateUser>", Replace(CStr(UserDetail(2)), "'", "''"))
        Return ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Always returns True, whatever the outcome. Any type other than "out" or "in", or Show_Stock
    ''' not equal to "Y", leaves stock untouched. Both branches pass 0 as the unused order id.
    ''' </summary>
    Function stock(ByVal billid As Integer, ByVal type As String) As Boolean
        If type = "out" And ShareValue.Show_Stock = "Y" Then
            stock_out_new(billid, 0)
        ElseIf type = "in" And ShareValue.Show_Stock = "Y" Then
            stock_In_New(billid, 0)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deducts stock for every order line on the bill that carries the bill status literal, so it
    ''' should run once per bill. A second run would deduct again.
    ''' </summary>
    Function stock_out_new(ByVal billid As Integer, ByVal ordid As Integer) As Boolean

        Dim cmd, cmd2 As String
        ' Order lines reach stock items by name (ordfname equals item_name), so only foods whose
        ' name exactly matches an item_detail name are deducted here. Type 'B' limits this pass to
        ' items sold as they are.
        cmd = "SELECT ordfood,ordtrans.ordqty,Inventory.item_id,item_detail.item_name, Inventory.Amount, Inventory.AvgCost, type  " & _
                "FROM (ordtrans INNER JOIN (Inventory INNER JOIN item_detail ON Inventory.item_id = item_detail.item_id) " & _
                "ON ordtrans.ordfname = item_detail.item_name)  LEFT JOIN Unit ON item_detail.Item_UnitID = Unit.UnitID  " & _
                " where ordbill = " & billid & " and ordtrans.ordstat = 'บิล' and  type = 'B'"

        Dim dt As New DataTable
        dt = GetDataTable(cmd, "")
        If dt.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                stock_out(billid, dt.Rows(i).Item("item_id"), dt.Rows(i).Item("ordqty"))
            Next
        End If

        ' The ingredient pass joins through food_formula on the food id. One order line yields one
        ' row per ingredient, each carrying its per-portion amount as for_Qty.
        If foodstock = "Y" Then
            cmd2 = "SELECT ordfood,ordtrans.ordqty, Inventory.item_id, item_detail.item_name, Inventory.Amount, Inventory.AvgCost, " & _
             " Unit.type,food_formula.amount as for_Qty   FROM (ordtrans INNER JOIN ((food_formula INNER JOIN item_detail ON food_formula.item_id = item_detail.item_id) INNER JOIN Inventory ON  " & _
             " item_detail.item_id = Inventory.item_id) ON ordtrans.ordfood = food_formula.fodid) INNER JOIN Unit ON item_detail.Item_UnitID = Unit.UnitID " & _
             " where ordbill = " & billid & " and ordtrans.ordstat = 'บิล' and  type = 'F'"

            Dim dt2 As New DataTable
            dt2 = GetDataTable(cmd2, "")
            If dt2.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt2.Rows.Count - 1
                    stock_out_food(billid, dt2.Rows(i).Item("ordfood"), dt2.Rows(i).Item("item_id"), dt2.Rows(i).Item("ordqty"), dt2.Rows(i).Item("for_Qty"))
                Next
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Deducts ordqty of one item at its current average cost. If the item has no inventory row, or
    ''' its Real_Qty is zero or below, nothing is written and True is still returned.
    ''' </summary>
    Function stock_out(ByVal billid As Integer, ByVal item_id As Integer, ByVal ordqty As Decimal) As Boolean

        Dim sql01 As String
        Dim dt1 As New DataTable
        sql01 = "select Real_Qty ,Amount,AvgCost from inventory where item_id = " & item_id
        dt1 = GetDataTable(sql01, "")
        Dim bal_qty, bal_amt, avgcost As Decimal
        bal_qty = 0 : bal_amt = 0 : avgcost = 0
        If dt1.Rows.Count > 0 Then
            bal_qty = dt1.Rows(0).Item("real_qty")
            bal_amt = dt1.Rows(0).Item("Amount")
            avgcost = dt1.Rows(0).Item("AvgCost")
        End If


        ' Stock never goes negative: a sale larger than the balance only empties the item.
        If bal_qty > 0 Then

            Dim mov_qty, mov_amt, bal_qty_new, bal_avgcost_new, bal_amt_new As Decimal
            Dim strsql, strsqlTrans, msgdesc As String

            ' Full depletion. With 10 on hand at cost 5 and an order of 12, the movement is -10
            ' and -50, and quantity, amount and average cost are all set to 0.
            If ordqty >= bal_qty Then
                mov_qty = Format(Convert.ToDouble(bal_qty) * -1, "00.00")
                mov_amt = Format(Convert.ToDouble(bal_qty * avgcost) * -1, "00.00")
                bal_qty_new = 0
                bal_amt_new = 0
                bal_avgcost_new = 0
                bal_qty = bal_qty + mov_qty
            Else
                ' Partial deduction. With 10 on hand, Amount 50 and AvgCost 5, an order of 3 gives
                ' a movement of -3 and -15, leaving 7 units worth 35 at an unchanged cost of 5.
                ' Format with "00.00" rounds each value to two decimals before it converts back to
                ' Decimal.
                mov_qty = Format(Convert.ToDouble(ordqty) * -1, "00.00")
                mov_amt = Format(Convert.ToDouble(ordqty * avgcost) * -1, "00.00")
                bal_qty_new = Format(Convert.ToDouble(bal_qty + mov_qty), "00.00")
                bal_amt_new = Format(Convert.ToDouble(bal_amt + mov_amt), "00.00")
                bal_avgcost_new = Format(Convert.ToDouble(avgcost), "00.00")
                bal_qty = bal_qty + mov_qty
            End If

            ' Numbers are concatenated straight into the SQL. The database must therefore accept
            ' the current culture's decimal separator in them.
            strsql = "Update Inventory set Real_Qty = " & bal_qty_new & " ,Amount = " & bal_amt_new & " , AvgCost = " & bal_avgcost_new & "  where  item_id = " & item_id
            ExecNonquery(strsql)

            msgdesc = "ตัด stock จากการขาย billid: " & billid
            ' The log row stores the signed movement: negative quantity and amount here, and the
            ' cost used. The remark carries the bill id, and both the current time and pos_date
            ' are recorded.
            strsqlTrans = "Insert into AdjustItem (item_id,Amount,AvgCost,Remark,CreateDate,CreateUser,Real_Qty,UnitID,pos_date) values(" & _
                    item_id & " , " & mov_amt & "," & avgcost & ",'" & msgdesc & "', '" & ChgDate(Now, 0) & _
                    "','" & UserDetail(2) & "', " & mov_qty & "," & find_UnitID(item_id) & ",'" & ChgDate(pos_date, 0) & "')"
            ExecNonquery(strsqlTrans)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the item's unit id, or 0 when item_detail has no row for it. A 0 still gets written
    ''' into AdjustItem.
    ''' </summary>
    Function find_UnitID(ByVal itemid As Integer) As Integer

        Dim sqlUnit As String
        sqlUnit = "select Item_unitID from Item_detail where item_id = " & itemid & ""
        Dim dt2 As New DataTable
        dt2 = GetDataTable(sqlUnit, "")
        If dt2.Rows.Count > 0 Then
            Return dt2.Rows(0).Item("Item_unitID")
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Works like stock_out, except that the quantity consumed is ordqty times the formula amount.
    ''' Two portions at 0.25 each take 0.5 units; at cost 40 that is a movement of -0.5 and -20.
    ''' ordfood is received but not used in the calculation.
    ''' </summary>
    Function stock_out_food(ByVal billid As Integer, ByVal ordfood As String, ByVal item_id As Integer, ByVal ordqty As Decimal, ByVal for_Qty As Decimal) As Boolean
        Dim sql01 As String
        Dim dt1 As New DataTable
        sql01 = "select Real_Qty,Amount,AvgCost from inventory where item_id = " & item_id
        dt1 = GetDataTable(sql01, "")
        Dim bal_qty, bal_amt, avgcost As Decimal
        bal_qty = 0 : bal_amt = 0 : avgcost = 0
        If dt1.Rows.Count > 0 Then
            bal_qty = dt1.Rows(0).Item("real_qty")
            bal_amt = dt1.Rows(0).Item("Amount")
            avgcost = dt1.Rows(0).Item("AvgCost")
        End If


        If bal_qty > 0 Then

            Dim mov_qty, mov_amt, bal_qty_new, bal_avgcost_new, bal_amt_new As Decimal
            Dim strsql, strsqlTrans, msgdesc As String

            If (ordqty * for_Qty) >= bal_qty Then ' แต่ถ้าจำนวนสั่งมากกว่าของ ในสต๊อค เอาจำนวนในสต๊อกตัดออกให้หมด
                mov_qty = Format(Convert.ToDouble(bal_qty) * -1, "00.00")
                mov_amt = Format(Convert.ToDouble(bal_qty * avgcost) * -1, "00.00")
                bal_qty_new = 0
                bal_amt_new = 0
                bal_avgcost_new = 0
                bal_qty = bal_qty + mov_qty
            Else ' จำนวนสั่ง น้อยกว่า จำนวนของในสต๊อค
                mov_qty = Format(Convert.ToDouble(ordqty * for_Qty) * -1, "00.00")
                mov_amt = Format(Convert.ToDouble(ordqty * for_Qty * avgcost) * -1, "00.00")
                bal_qty_new = Format(Convert.ToDouble(bal_qty + mov_qty), "00.00")
                bal_amt_new = Format(Convert.ToDouble(bal_amt + mov_amt), "00.00")
                bal_avgcost_new = Format(Convert.ToDouble(avgcost), "00.00")
                bal_qty = bal_qty + mov_qty
            End If

            strsql = "Update Inventory set Real_Qty = " & bal_qty_new & " ,Amount = " & bal_amt_new & " , AvgCost = " & bal_avgcost_new & "  where  item_id = " & item_id
            ExecNonquery(strsql)

            msgdesc = "ตัด stock จากการขาย billid: " & billid
            strsqlTrans = "Insert into AdjustItem (item_id,Amount,AvgCost,Remark,CreateDate,CreateUser,Real_Qty,UnitID,pos_date) values(" & _
                    item_id & " , " & mov_amt & "," & avgcost & ",'" & msgdesc & "', '" & ChgDate(Now, 0) & _
                    "','" & UserDetail(2) & "', " & mov_qty & "," & find_UnitID(item_id) & ",'" & ChgDate(pos_date, 0) & "')"
            ExecNonquery(strsqlTrans)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Puts stock back for a bill, using the same two-pass layout as stock_out_new. It picks up
    ''' every line whose status is not the cancel literal.
    ''' </summary>
    Function stock_In_New(ByVal billid As Integer, ByVal ordid As Integer) As Boolean

        Dim cmd, cmd2 As String
        ' The Real_qty > 0 filter, together with the check in stock_In, means an item whose stock
        ' was brought to exactly zero gets nothing restored.
        cmd = "SELECT ordfood,ordtrans.ordqty,Inventory.item_id,item_detail.item_name, Inventory.Amount, Inventory.AvgCost,type " & _
                 " FROM (ordtrans INNER JOIN (Inventory INNER JOIN item_detail ON Inventory.item_id = item_detail.item_id) ON ordtrans.ordfname = item_detail.item_name) " & _
                  " LEFT JOIN Unit ON item_detail.Item_UnitID = Unit.UnitID  " & _
                  " where ordbill = " & billid & "  and ordstat <> 'ยกเลิก'  and type in ('B') and Real_qty > 0"

        Dim dt As New DataTable
        dt = GetDataTable(cmd, "")
        If dt.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(0).Item("type") = "B" Then
                    stock_In(billid, dt.Rows(i).Item("item_id"), dt.Rows(i).Item("ordqty"))
                End If
            Next
        End If


        If foodstock = "Y" Then
            cmd2 = "SELECT ordfood,ordtrans.ordqty, Inventory.item_id, item_detail.item_name, Inventory.Amount, Inventory.AvgCost," & _
                  " Unit.type,food_formula.amount as for_Qty   FROM (ordtrans INNER JOIN ((food_formula INNER JOIN item_detail ON food_formula.item_id = item_detail.item_id) INNER JOIN Inventory ON  " & _
                  " item_detail.item_id = Inventory.item_id) ON ordtrans.ordfood = food_formula.fodid) INNER JOIN Unit ON item_detail.Item_UnitID = Unit.UnitID " & _
                  " where ordbill = " & billid & "  and ordstat <> 'ยกเลิก' and  type = 'F' and Real_qty > 0"

            Dim dt2 As New DataTable
            dt2 = GetDataTable(cmd2, "")
            If dt2.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt2.Rows.Count - 1
                    stock_in_food(billid, dt2.Rows(i).Item("ordfood"), dt2.Rows(i).Item("item_id"), dt2.Rows(i).Item("ordqty"), dt2.Rows(i).Item("for_Qty"))
                Next
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds ordqty back at the current average cost. Amount grows by qty × AvgCost, so AvgCost
    ''' keeps its value: 7 units worth 35 at cost 5, plus 3, become 10 units worth 50 at cost 5.
    ''' </summary>
    Function stock_In(ByVal billid As Integer, ByVal item_id As Integer, ByVal ordqty As Decimal) As Boolean
        Dim sql01 As String
        Dim dt1 As New DataTable
        sql01 = "select Real_Qty,Amount,AvgCost from inventory where item_id = " & item_id
        dt1 = GetDataTable(sql01, "")
        Dim bal_qty, bal_amt, avgcost As Decimal
        bal_qty = 0 : bal_amt = 0 : avgcost = 0
        If dt1.Rows.Count > 0 Then
            bal_qty = dt1.Rows(0).Item("real_qty")
            bal_amt = dt1.Rows(0).Item("Amount")
            avgcost = dt1.Rows(0).Item("AvgCost")
        End If


        If bal_qty > 0 Then

            Dim mov_qty, mov_amt, bal_qty_new, bal_avgcost_new, bal_amt_new As Decimal
            Dim strsql, strsqlTrans, msgdesc As String

            mov_qty = Format(Convert.ToDouble(ordqty) * 1, "00.00")
            mov_amt = Format(Convert.ToDouble(ordqty * avgcost) * 1, "00.00")
            bal_qty_new = Format(Convert.ToDouble(bal_qty + mov_qty), "00.00")
            bal_amt_new = Format(Convert.ToDouble(bal_amt + mov_amt), "00.00")
            bal_avgcost_new = Format(Convert.ToDouble(avgcost), "00.00")
            bal_qty = bal_qty + mov_qty

            strsql = "Update Inventory set Real_Qty = " & bal_qty_new & " ,Amount = " & bal_amt_new & " , AvgCost = " & bal_avgcost_new & "  where  item_id = " & item_id
            ExecNonquery(strsql)

            ' The remark text is the same one the deduction methods write; only the positive sign
            ' of Real_Qty and Amount marks this row as a return.
            msgdesc = "ตัด stock จากการขาย billid: " & billid
            strsqlTrans = "Insert into AdjustItem (item_id,Amount,AvgCost,Remark,CreateDate,CreateUser,Real_Qty,UnitID,pos_date) values(" & _
                    item_id & " , " & mov_amt & "," & avgcost & ",'" & msgdesc & "', '" & ChgDate(Now, 0) & _
                    "','" & UserDetail(2) & "', " & mov_qty & "," & find_UnitID(item_id) & ",'" & ChgDate(pos_date, 0) & "')"
            ExecNonquery(strsqlTrans)
        End If
        Return True
    End Function

    ''' <summary>
    ''' The ingredient version of stock_In: it adds ordqty times the formula amount at the current
    ''' average cost. It only acts when the item's current balance is above zero.
    ''' </summary>
    Function stock_in_food(ByVal billid As Integer, ByVal ordfood As String, ByVal item_id As Integer, ByVal ordqty As Decimal, ByVal for_Qty As Decimal) As Boolean
        Dim sql01 As String
        Dim dt1 As New DataTable
        sql01 = "select Real_Qty,Amount,AvgCost from inventory where item_id = " & item_id
        dt1 = GetDataTable(sql01, "")
        Dim bal_qty, bal_amt, avgcost As Decimal
        bal_qty = 0 : bal_amt = 0 : avgcost = 0
        If dt1.Rows.Count > 0 Then
            bal_qty = dt1.Rows(0).Item("real_qty")
            bal_amt = dt1.Rows(0).Item("Amount")
            avgcost = dt1.Rows(0).Item("AvgCost")
        End If


        If bal_qty > 0 Then

            Dim mov_qty, mov_amt, bal_qty_new, bal_avgcost_new, bal_amt_new As Decimal
            Dim strsql, strsqlTrans, msgdesc As String

            mov_qty = Format(Convert.ToDouble(ordqty * for_Qty) * 1, "00.00")
            mov_amt = Format(Convert.ToDouble(ordqty * for_Qty * avgcost) * 1, "00.00")
            bal_qty_new = Format(Convert.ToDouble(bal_qty + mov_qty), "00.00")
            bal_amt_new = Format(Convert.ToDouble(bal_amt + mov_amt), "00.00")
            bal_avgcost_new = Format(Convert.ToDouble(avgcost), "00.00")
            bal_qty = bal_qty + mov_qty

            strsql = "Update Inventory set Real_Qty = " & bal_qty_new & " ,Amount = " & bal_amt_new & " , AvgCost = " & bal_avgcost_new & "  where  item_id = " & item_id
            ExecNonquery(strsql)

            msgdesc = "ตัด stock จากการขาย billid: " & billid
            strsqlTrans = "Insert into AdjustItem (item_id,Amount,AvgCost,Remark,CreateDate,CreateUser,Real_Qty,UnitID,pos_date) values(" & _
                    item_id & " , " & mov_amt & "," & avgcost & ",'" & msgdesc & "', '" & ChgDate(Now, 0) & _
                    "','" & UserDetail(2) & "', " & mov_qty & "," & find_UnitID(item_id) & ",'" & ChgDate(pos_date, 0) & "')"
            ExecNonquery(strsqlTrans)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies the files of each immediate subfolder of sourcePath into a folder of the same name
    ''' under destPath. Files that already exist are skipped, whatever overwrite says.
    ''' </summary>
    Sub CopyDirectory(ByVal sourcePath As String, ByVal destPath As String, ByVal overwrite As Boolean)
        Dim sourceDir As New IO.DirectoryInfo(sourcePath)
        Dim destDir As New IO.DirectoryInfo(destPath)

        Try
            If sourceDir.Exists Then
                If Not destDir.Exists Then
                    destDir.Create()
                End If
                For Each dir As IO.DirectoryInfo In sourceDir.GetDirectories
                    Dim subSrcDir As IO.DirectoryInfo = New IO.DirectoryInfo(dir.FullName)
                    ' destPath is joined to the folder name by plain concatenation, so the caller
                    ' must end destPath with a path separator. Without it, the subfolder is
                    ' created beside destPath instead of inside it.
                    Dim subDstDir As IO.DirectoryInfo = New IO.DirectoryInfo(destPath & dir.Name)
                    If Not subDstDir.Exists Then
                        subDstDir.Create()
                    End If
                    For Each file As IO.FileInfo In subSrcDir.GetFiles
                        If Not IO.File.Exists(IO.Path.Combine(subDstDir.FullName, file.Name)) Then
                            file.CopyTo(IO.Path.Combine(subDstDir.FullName, file.Name), False)
                        End If
                    Next
                Next
            Else
                ' Shown when the source folder is missing. The message says the server's image
                ' location could not be found.
                MsgBox("ไม่พบตำแหน่งรูปภาพของเครื่อง Server ที่คุณระบุ")
            End If
        Catch ex As Exception
        End Try
    End Sub


End Class
End Namespace
