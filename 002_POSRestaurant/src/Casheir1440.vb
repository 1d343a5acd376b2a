' Settles one open bill for a table and lot, from showing its order lines to recording payment and
' releasing the table. On load, BindBill reads the open bill rows for tb_name and lot into
' DataGrid_Bill, and SetValue copies the chosen row's totals into the text boxes. BindOrder then
' pages that bill's order lines into DataGridView1 through LoadData, GetDataOrder and
' bindbilldata. Each payment button opens a calculator dialog, stores the amount in its receive
' box and calls SumMoney to refresh the received total and change. B_Recieve_Click checks those
' amounts, records the payment, closes the table's split lot, bill links and customer count, may
' queue a receipt, and returns to the table form. tb_name, lot and empid must be set before the
' form loads, and billid stays 0 until SetValue runs.
Imports System.Drawing.Printing
Imports POS_Restaurant.Manage

Public Class Casheir1440
    ''' <summary>
    ''' Print monitors are fetched with GetInstance only when a receipt is about to be queued, so
    ''' these are unset until then.
    ''' </summary>
    Dim m_MessageMonitorThread3 As MessageMonitorThread3
    Dim m_MessageMonitorThread As MessageMonitorThread2
    Dim Prapare_data As Prepare_data.Prepare_datatoprint = New Prepare_data.Prepare_datatoprint
    Dim ObjAcc As ManageCon = New ManageCon
    ''' <summary>
    ''' Table name and lot used in every query. Lot 0 means the table is shown with no "_lot"
    ''' suffix.
    ''' </summary>
    Public tb_name As String
    Public lot As Integer
    ''' <summary>
    ''' Comes from the selected bill row in SetValue. A value of 0 blocks payment in
    ''' B_Recieve_Click.
    ''' </summary>
    Dim billid As Integer
    ''' <summary>
    ''' Set to True only after a payment has been recorded.
    ''' </summary>
    Public FlagClose As Boolean = False
    Public empid As Integer
    ''' <summary>
    ''' tb_bill holds every billed order line of the current bill. tb_bill_tmp has the same columns
    ''' and holds just the page on screen.
    ''' </summary>
    Dim tb_bill As DataTable
    Dim tb_bill_tmp As DataTable
    ''' <summary>
    ''' page_ord is the page number shown on Button18. min_ord and max_ord are the zero-based,
    ''' inclusive row indices of that page within tb_bill.
    ''' </summary>
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer
    ''' <summary>
    ''' Card issuer name passed to Bil_Buy. The card buttons set it, and ClearRecieve or a cancelled
    ''' card amount empties it.
    ''' </summary>
    Dim credit_name As String

    Private Sub Cashsheir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When show_invoice is "N" the VAT box is disabled, and its value is zeroed again after
        ' loading.
        If show_invoice = "N" Then
            t_vat.ReadOnly = False
            t_vat.Enabled = False
            Label14.Enabled = False
        Else
            t_vat.Enabled = True
            Label14.Enabled = True
        End If

        ' Outside Prirolia shops, the three card buttons are relabelled. The credit_name each button
        ' stores follows the same flag.
        If Prirolia_Shop = "N" Then
            Button2.Text = "American Express"
            B_Credit.Text = "VISA Card"
            Button1.Text = "Master Card"
            Button2.Image = My.Resources.american_express
            Button2.ImageAlign = ContentAlignment.BottomCenter
            B_Credit.Image = My.Resources.visa
            B_Credit.ImageAlign = ContentAlignment.BottomCenter
        End If
        t_disp_amt.Text = "0"
        t_dispm_amt.Text = "0"
        dep_tbx1.Text = "0"
        dep_tbx1.Text = "0"
        credit_name = ""
        FlagClose = False
        ' BindBill must run first, because SetValue sets billid and LoadData (called from
        ' BindOrder) queries order lines by billid.
        BindBill()
        BindOrder("Load")
        ' SetValue has just filled t_vat from the bill row, so it is overwritten here afterwards.
        If show_invoice = "N" Then
            t_vat.Text = "0"
        End If

    End Sub
    ''' <summary>
    ''' Reads bills for this table and lot whose status is empty or null, doubling any quotes in
    ''' tb_name. With none, the form closes. With one or more, the first is loaded and others can be
    ''' picked by clicking DataGrid_Bill.
    ''' </summary>
    Sub BindBill()
        Dim sqltext As String
        sqltext = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc,memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" + Replace(tb_name, "'", "''") + "' and billtbllot = " & lot
        Dim tb As DataTable = ObjAcc.GetDataTable(sqltext, "bill")
        If tb.Rows.Count > 0 Then
            DataGrid_Bill.DataSource = tb
            SetValue(0)
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads the bill's order lines with status 'บิล', ordered by ordid, joined to fodmast to get
    ''' fodsusales for each food. It then rebuilds the empty page table to match.
    ''' </summary>
    Sub LoadData()
        Dim sqltmp As String
        sqltmp = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales from ordtrans a inner join fodmast b on a.ordfood = b.fodid  where ordbill = " & billid & " and a.ordstat = 'บิล' order by a.ordid "
        tb_bill = ObjAcc.GetDataTable(sqltmp, "")
        CreateTableTempOrder()
    End Sub
    ''' <summary>
    ''' Copies only column names and types, with no rows, so GetDataOrder can copy values across by
    ''' column index.
    ''' </summary>
    Sub CreateTableTempOrder()
        tb_bill_tmp = New DataTable
        Dim column, column2 As DataColumn
        Dim i As Integer
        For i = 0 To tb_bill.Columns.Count - 1
            column = tb_bill.Columns(i)
            column2 = New DataColumn
            column2.ColumnName = column.ColumnName
            column2.DataType = column.DataType
            tb_bill_tmp.Columns.Add(column2)
        Next i

    End Sub
    ''' <summary>
    ''' Refills tb_bill_tmp with rows min..max inclusive. A negative min resets to the first page,
    ''' and max is clamped to the last row. Example: with 23 rows, min 20 and max 29 copies rows 20
    ''' to 22. With no rows, max becomes -1 and nothing is copied.
    ''' </summary>
    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_bill_tmp.Rows.Clear()
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
        End If
        If max > tb_bill.Rows.Count - 1 Then
            max = tb_bill.Rows.Count - 1
        End If
        Dim row_order As DataRow
        Dim row_order2 As DataRow
        Dim i, n As Integer
        For n = min To max
            row_order = tb_bill.Rows(n)
            row_order2 = tb_bill_tmp.NewRow
            For i = 0 To tb_bill.Columns.Count - 1
                row_order2.Item(i) = row_order.Item(i)
            Next
            tb_bill_tmp.Rows.Add(row_order2)
        Next n

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back")
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next")
    End Sub


    ''' <summary>
    ''' Moves the page window by ShareValue.CasheirPerPage and redraws. Example with a page size of
    ''' 10 and 25 rows: Load shows rows 0-9 as page 1, Next shows 10-19 as page 2, then 20-24 as
    ''' page 3, and one more Next wraps to 0-9.
    ''' </summary>
    Sub BindOrder(ByVal Type As String)
        If Type = "Load" Then
            page_ord = 0
            LoadData()
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Next" And max_ord < tb_bill.Rows.Count - 1 Then
            min_ord = max_ord + 1
            max_ord = min_ord + ShareValue.CasheirPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Back" And min_ord > 0 Then
            min_ord = min_ord - ShareValue.CasheirPerPage
            max_ord = min_ord + ShareValue.CasheirPerPage - 1
            GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Next" And max_ord >= tb_bill.Rows.Count - 1 Then
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
            GetDataOrder(min_ord, max_ord)
            page_ord = 0
        Else
            tb_bill_tmp.Rows.Clear()
        End If
        If tb_bill_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_ord = page_ord + 1
                bindbilldata(tb_bill_tmp)
            Else
                page_ord = page_ord - 1
                bindbilldata(tb_bill_tmp)
            End If
            Button18.Text = page_ord
        ElseIf (tb_bill.Rows.Count <= 0) Then
            bindbilldata(tb_bill_tmp)
            Button18.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 from one page. Hidden values go into cell tags: "Y" on g_list, the food
    ''' id on g_price, and fodsusales on g_stat.
    ''' </summary>
    Sub bindbilldata(ByVal tb_o As DataTable)
        ' Numbering continues across pages, so a page starting at min_ord 10 numbers its rows from
        ' 11.
        Dim rowcount As Integer = min_ord + 1
        Try
            DataGridView1.Rows.Clear()
            Dim i As Integer
            If tb_o.Rows.Count > 0 Then
                For i = 0 To tb_o.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = rowcount
                    rowcount = rowcount + 1
                    ' Items ordered at another table or lot get " < " and that table name
                    ' appended. "_" and the lot are added when ordlot is non-zero.
                    If tb_o.Rows(i).Item("ordtableno") <> tb_name OrElse tb_o.Rows(i).Item("ordlot") <> lot Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i).Item("ordfnamesp") & " < " & tb_o.Rows(i).Item("ordtableno") & IIf(tb_o.Rows(i).Item("ordlot") = 0, "", "_" & tb_o.Rows(i).Item("ordlot"))
                    ElseIf tb_o.Rows(i).Item("ordtableno") = tb_name AndAlso tb_o.Rows(i).Item("ordlot") = lot Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i).Item("ordfnamesp")
                    ElseIf tb_o.Rows(i).Item("ordtableno") = tb_o.Rows(i).Item("ordbillto") AndAlso tb_o.Rows(i).Item("ordlot") = tb_o.Rows(i).Item("ordbillto_lotid") Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i).Item("ordfnamesp")
                    Else
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i).Item("ordfnamesp") & " < " & tb_o.Rows(i).Item("ordtableno") & IIf(tb_o.Rows(i).Item("ordlot") = 0, "", "_" & tb_o.Rows(i).Item("ordlot"))
                    End If
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i).Item("ordqty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i).Item("ordprice")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(i).Item("ordfood")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i).Item("ordid")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i).Item("ordstat")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i).Item("fodsusales")
                Next i
                ' Selecting column 1 of the last added row scrolls the grid to the bottom of the
                ' page.
                DataGridView1.CurrentCell = DataGridView1(1, DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
            ' A failure partway through leaves the rows added so far on screen.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every tender amount to "0" and the card number and debtor name to blank. t_rtotal is
    ''' set to the literal "0", which B_Recieve_Click treats as "nothing entered yet".
    ''' </summary>
    Sub ClearRecieve()
        t_rcash.Text = "0"
        t_rcreditcash.Text = "0"
        t_rcreditno.Text = ""
        t_rgif.Text = "0"
        t_rnet.Text = "0"
        t_rtotal.Text = "0"
        debt_tbx1.Text = "0"
        dep_tbx1.Text = "0"
        TextBox1.Text = ""
        credit_name = ""


    End Sub
    ''' <summary>
    ''' Loads one bill row into the display boxes. Amounts use the format "0,0.00", so 1234.5 shows
    ''' as "1,234.50" and 5 as "05.00". t_table shows the table name plus "_" and the lot when the
    ''' lot is non-zero, such as "A1_2".
    ''' </summary>
    Sub SetValue(ByVal idx As Integer)
        ClearRecieve()
        ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
        ' row that fails to convert does not leave the previous bill's values in them.
        t_dispm.Text = "0"
        T_memid.Text = "00000"
        t_vat.Text = "0"
        t_sv.Text = "0"
        ' Grid column names such as billids, Column1 and Column2 are the DataGrid_Bill column
        ' names, not the SQL field names.
        billid = DataGrid_Bill.Rows(idx).Cells("billids").Value
        t_table.Text = DataGrid_Bill.Rows(idx).Cells("biltblnm").Value & IIf(DataGrid_Bill.Rows(idx).Cells("billtbllot").Value <> 0, "_" & DataGrid_Bill.Rows(idx).Cells("billtbllot").Value, "")
        t_total.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("biltotal").Value), "0,0.00")
        t_bilbeforetotal.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("bilbeforetotal").Value), "0,0.00")
        t_disc.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("bildiscountc").Value), "0,0.00")
        t_disp.Text = CDec(DataGrid_Bill.Rows(idx).Cells("bildiscountp").Value)
        T_memid.Text = DataGrid_Bill.Rows(idx).Cells("memid").Value
        t_dispm.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountpm").Value
        t_vat.Text = DataGrid_Bill.Rows(idx).Cells("Column1").Value
        t_sv.Text = DataGrid_Bill.Rows(idx).Cells("Column2").Value
        t_disp_amt.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountp_amount").Value
        t_dispm_amt.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountpm_amount").Value
    End Sub

    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        ClearRecieve()
    End Sub
    
    ''' <summary>
    ''' Sums cash, card, gift, debt and deposit into t_rtotal, then puts received minus bill total
    ''' in t_rnet as an unformatted number. Example: a total of 1,250.00 with 1,000 cash and 500
    ''' card gives "1,500.00" and 250. A negative t_rnet means the customer is short. It returns
    ''' Nothing, and callers ignore the result.
    ''' </summary>
    Function SumMoney() As Boolean
        t_rtotal.Text = Format((CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text)), "0,0.00")
        t_rnet.Text = CDec(t_rtotal.Text) - CDec(t_total.Text)

        Return Nothing
    End Function

    Private Sub B_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rcash.Text = "0"
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Asks for the card number and then the amount. A number of "0" is stored as blank. An empty
    ''' amount cancels the card payment and clears the number and name. All three card buttons share
    ''' t_rcreditcash and t_rcreditno, so the last card entered replaces any earlier one.
    ''' </summary>
    Private Sub B_Credit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Credit.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If
        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()

        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            ' The stored issuer follows the shop flag: "KBANK" in Prirolia shops, otherwise
            ' "VISA".
            If Prirolia_Shop = "Y" Then
                credit_name = "KBANK"
            Else
                credit_name = "VISA"
            End If
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        ' Calculator.type is cleared so a later use of the shared dialog does not stay in
        ' card-number mode.
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Gift voucher amount. An empty entry resets it to 0.
    ''' </summary>
    Private Sub B_Gif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Gif.Click
        casheir_calculator.Text = "ระบุจำนวนเงินของ Gift Voucher"
        casheir_calculator.type = "Gift"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rgif.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rgif.Text = "0"
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Runs only for a loaded bill. Checks the tenders, records the payment, releases the table and
    ''' its links, may print a receipt, and then hands control back to Table_frm.
    ''' </summary>
    Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click
        If billid <> 0 Then
            ' A cleared t_rtotal is exactly "0", while SumMoney formats zero as "00.00". This
            ' check therefore only stops bills where nothing was ever entered. A zero total also
            ' formats as "00.00", so zero bills pass.
            If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
                MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If CDec(t_rnet.Text) < 0 Then
                MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Change is only given from cash, so card, gift, debt and deposit together may not
            ' exceed the bill total. Example: a total of 1,000.00 paid with a 1,200.00 card
            ' payment is rejected.
            If (CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text)) > CDec(t_total.Text) Then
                MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If billid <> 0 Then
                ' Stock is moved out, then Bil_Buy records the tenders. After that, every line on
                ' the bill that is not 'ยกเลิก' is marked 'จ่าย'.
                ObjAcc.stock(billid, "out")
                ObjAcc.Bil_Buy(billid, CDec(t_rcash.Text), CDec(t_rcreditcash.Text), CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, empid, debt_tbx1.Text, dep_tbx1.Text, TextBox1.Text, credit_name)
                ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
            Else
                MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            FlagClose = True

            ' Finds lines still open ('ยกเลิก' and 'จ่าย' excluded) that are billed to this table
            ' and lot. They are counted either directly or through IncludeBill links with status
            ' 'A' or 'H' where this table is the parent. Direct lines with memo2 'รวมบิลกลับก่อน'
            ' are not counted.
            Dim sqlclrible As String = "select * from  (select * from tblmast )  A left join  ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM " + _
                                      "ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'    union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " + _
                                      " FROM IncludeBill INNER JOIN ordtrans " + _
                                       " ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " + _
                                       " AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B on A.tblname = B.ordbillto  where ordbillto = '" _
                                      + Replace(tb_name, "'", "''") + "'  and ordbillto_lotid = " & lot & ""
            Dim tb_t_clrtable As New DataTable
            tb_t_clrtable = ObjAcc.GetDataTable(sqlclrible, "")
            ' With nothing left open, this table's active split lot (Lot_status 'A') is marked
            ' 'D'.
            If tb_t_clrtable.Rows.Count = 0 Then
                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" + Replace(tb_name, "'", "''") + "'  and Lotnum = " & lot & " and Lot_status = 'A'")
            End If

            ' Reads the bills linked under this table and lot as parent, leaving out the link
            ' pointing back to itself.
            Dim sqlincbill As String = "select * from IncludeBill  where  tableno_parent='" + Replace(tb_name, "'", "''") + "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" + Replace(tb_name, "'", "''") + "' or tablelot_child <> " & lot & ")"
            Dim tb_partent As New DataTable
            Dim lotpartent As String = ""
            tb_partent = ObjAcc.GetDataTable(sqlincbill, "")
            ' Builds a quoted, comma-separated list for the SQL IN clause, with one entry per
            ' child. Each entry is the IncludeBill ID, the child table name, then "_" and the
            ' child lot when it is not 0.
            If tb_partent.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To tb_partent.Rows.Count - 1
                    If i = 0 Then
                        lotpartent = "'" & tb_partent.Rows(i).Item("ID") & tb_partent.Rows(i).Item("tableno_child") & IIf(tb_partent.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_partent.Rows(i).Item("tablelot_child")) & "'"
                    Else
                        lotpartent = lotpartent + ",'" & tb_partent.Rows(i).Item("ID") & tb_partent.Rows(i).Item("tableno_child") & IIf(tb_partent.Rows(i).Item("tablelot_child") = 0, "", "_" & tb_partent.Rows(i).Item("tablelot_child")) & "'"
                    End If
                Next
            End If

            If lotpartent <> "" Then
                ' The SQL rebuilds the same key from packbill_id (when non-zero), ordbillto and
                ' ordbillto_lotid. For example, ID 12, child table "B3" and lot 1 both give
                ' '12B3_1', so only lines of the listed child bills are counted.
                Dim sqlchknull As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " + (lotpartent) + " ) and ordstat not in ('จ่าย','ยกเลิก')"
                Dim qty As Integer = 0
                qty = ObjAcc.ExecScalar(sqlchknull)
                ' While any linked child still has unpaid lines, the links stay open. Otherwise
                ' links where this table and lot is either the child or the parent are set to 'C'.
                If qty > 0 Then
                Else
                    Dim rtnstr As String = ""
                    rtnstr = "Update IncludeBill set status = 'C' where  tableno_child='" + Replace(tb_name, "'", "''") + "' and tablelot_child = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(rtnstr)
                    Dim rtnstr2 As String = ""
                    rtnstr2 = "Update IncludeBill set status = 'C' where  tableno_parent='" + Replace(tb_name, "'", "''") + "' and tablelot_parent = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(rtnstr2)
                End If
            Else
                ' With no linked children, only the links where this table is the parent are
                ' closed.
                Dim rtnstr As String = ""
                rtnstr = "Update IncludeBill set status = 'C' where  tableno_parent='" + Replace(tb_name, "'", "''") + "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(rtnstr)
            End If

            ' The cash drawer opens only when the open_cashdrawer setting is "Y".
            If open_cashdrawer = "Y" Then
                ObjAcc.open_cashdrawer()
            End If

            checkcustnum()
            ObjAcc.CheckCat("ยอดขาย")
            ' Amounts are passed as whole numbers through CInt on the formatted text. For example,
            ' "1,250.50" becomes 1250, because CInt rounds to even.
            ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")

            ' Receipts only go out for a positive total. The full receipt takes priority when
            ' Receipt_Print is "Y", and the simple receipt is used only when Receipt_Print is not
            ' "Y" and Easy_Receipt_Print is "Y".
            If CInt(t_total.Text) > 0 Then
                If Receipt_Print = "Y" Then
                    If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then

                        m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance
                        ' The job carries the bill figures, tenders and settings. Service charge
                        ' is sent only when SV_Charge is "Y", otherwise 0.
                        m_MessageMonitorThread3.Enqueue(New ThreadParms_Receipt("ใบเสร็จ", tb_name, billid, lot, CInt(t_bilbeforetotal.Text), CInt(t_disp.Text), CInt(t_dispm.Text), CInt(t_disc.Text),
                                                                                CInt(t_total.Text), CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text),
                                                                                T_memid.Text, CInt(t_rnet.Text), CInt(IIf(SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), Receipt_language, Vat_Type, Vat_cal, SV_cal, SV_Charge, CInt(Receipt_copy), CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text)))


                    End If

                ElseIf Easy_Receipt_Print = "Y" Then
                    If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
                        m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                        m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("ใบเสร็จอย่างง่าย", "จ่าย", billid, CInt(t_disp.Text), CInt(t_disc.Text), 0, tb_name, lot, T_memid.Text, CInt(t_dispm.Text), CInt(IIf(SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), CInt(Easy_Receipt_copy), Easy_Receipt_language, Vat_Type, tb_name, CInt(t_bilbeforetotal.Text), CInt(t_total.Text), CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), CInt(t_rnet.Text), Vat_cal, SV_cal, SV_Charge, PrintLogo_recep, CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text), CInt(debt_tbx1.Text), CInt(dep_tbx1.Text), ""))
                    End If
                End If
            End If

            ' The table is released under the same key the other forms use: the plain name for lot
            ' 0, otherwise name_lot.
            ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name + "_" & lot))
            Table_frm.Show()
            Me.Close()
            Return
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


        Return
    End Sub
    ''' <summary>
    ''' Counts lines still unpaid and not cancelled that were ordered at this table and lot. Only
    ''' when none remain are this table's Open tbCustNum rows set to Close.
    ''' </summary>
    Private Sub checkcustnum()
        Dim sqlchk As String = "select count(*) from ordtrans where ordtableno = '" + Replace(tb_name, "'", "''") + "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        Dim result As String
        result = ""
        result = ObjAcc.ExecScalar(sqlchk)
        If result > 0 Then
            Return
        End If
        Dim sqlupd As String = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" + Replace(tb_name, "'", "''") + "' and Status =  'Open' "
        ObjAcc.ExecNonquery(sqlupd)

    End Sub

    ''' <summary>
    ''' Leaves without paying and returns to the order form for the same table key, name or
    ''' name_lot.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_frm.tb_name = IIf(lot <> 0, tb_name + "_" & lot, tb_name)
        Order_frm.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clicking a bill row reloads its totals and restarts order paging at page 1. Header clicks
    ''' (row -1) are ignored.
    ''' </summary>
    Private Sub DataGrid_Bill_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_Bill.CellClick
        If e.RowIndex <> -1 Then
            SetValue(e.RowIndex)
            BindOrder("Load")
        End If
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' Debt needs a responsible person's name from dept_name. The name goes in TextBox1 and is
    ''' passed to Bil_Buy. Without a name the name box is cleared, but any earlier debt amount in
    ''' debt_tbx1 is kept.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debt_btn.Click
        dept_name.ShowDialog()
        If dept_name.TextBox1.Text <> "" Then
            TextBox1.Text = dept_name.TextBox1.Text
            casheir_calculator.Text = "ระบุจำนวนเงิน"
            casheir_calculator.type = "Cash"
            casheir_calculator.ShowDialog()
            If casheir_calculator.TextBox1.Text <> "" Then
                debt_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            Else
                debt_tbx1.Text = "0"
            End If
        Else
            TextBox1.Text = ""
            MessageBox.Show("ไม่สามารถค้างชำระได้ เนื่องจากคุณไม่ได้ระบุชื่อผู้รับผิดชอบภาระหนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Deposit amount, entered through the cash calculator. An empty entry resets it to 0.
    ''' </summary>
    Private Sub dep_tbx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dep_btn.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            dep_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            dep_tbx1.Text = "0"
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Cash tendered. An empty entry resets it to 0 before the totals are recomputed.
    ''' </summary>
    Private Sub B_Cash_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cash.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rcash.Text = "0"
        End If
        SumMoney()
    End Sub


    ''' <summary>
    ''' Same flow as B_Credit_Click, but the issuer is "SCB" in Prirolia shops and "American
    ''' Express" elsewhere, matching the label set on load.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If
        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            If Prirolia_Shop = "Y" Then
                credit_name = "SCB"
            Else
                credit_name = "American Express"
            End If
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()

    End Sub

    ''' <summary>
    ''' Same card flow again, but the issuer is "Master Card" whatever the shop flag.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            t_rcreditno.Text = ""
        Else
            t_rcreditno.Text = Calculator.TextBox1.Text
        End If
        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()

        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            credit_name = "Master Card"
        Else
            t_rcreditno.Text = ""
            t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Only shows a message saying this function is not available.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("ไม่เปิดให้ใช้งานฟังก์ชั่นนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
    End Sub

   
End Class
