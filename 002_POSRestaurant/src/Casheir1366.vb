''' <summary>
''' Runs the cashier screen for one table and lot. It loads that table's unsettled bills into
''' DataGrid_Bill, copies the chosen bill into the bill fields, and shows the bill's order lines in
''' DataGridView1 one page at a time. The tender buttons collect cash, card, gift, debt and deposit
''' amounts through dialog forms, and each one ends by calling SumMoney so the received total and
''' the net stay up to date. B_Recieve_Click checks those amounts and settles the bill through
''' ManageCon. It then closes the lot and any linked IncludeBill rows once nothing is left open,
''' queues a receipt job and returns to Table_frm. tb_name and lot must be set before the form
''' loads, because every query filters on them.
''' </summary>
Public Class Casheir1366
    ''' <summary>
    ''' Full-receipt queue, fetched with GetInstance only just before a receipt job is queued.
    ''' </summary>
    Dim m_MessageMonitorThread3 As MessageMonitorThread3
    ''' <summary>
    ''' Simple-receipt queue, used only when the full receipt is switched off and Easy_Receipt_Print
    ''' is "Y".
    ''' </summary>
    Dim m_MessageMonitorThread As MessageMonitorThread2
    Dim Prapare_data As New POS_Restaurant.Prepare_data.Prepare_datatoprint()
    ''' <summary>
    ''' Data-access object for every query and update, and for the stock, settlement, cash-drawer
    ''' and account calls.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Table name set by the caller before Load. Displayed names add "_" and the lot only when lot
    ''' is not 0, so table A3 with lot 2 shows as "A3_2".
    ''' </summary>
    Public tb_name As String
    Public lot As Integer
    ''' <summary>
    ''' Id of the bill shown in the bill fields. SetValue sets it, and LoadData and settlement use
    ''' it. B_Recieve_Click refuses to settle while it is 0.
    ''' </summary>
    Private billid As Integer
    ''' <summary>
    ''' Cleared on Load and set to True once payment has been written, before the table and link
    ''' updates run.
    ''' </summary>
    Public FlagClose As Boolean = False
    Public empid As Integer
    ''' <summary>
    ''' All order lines of the current bill, loaded by LoadData. BindBill declares a local with the
    ''' same name, so the bill list is never stored in this field.
    ''' </summary>
    Dim tb_bill As DataTable
    ''' <summary>
    ''' The current page of tb_bill, with the same columns in the same order. GetDataOrder rebuilds
    ''' it.
    ''' </summary>
    Dim tb_bill_tmp As DataTable
    ''' <summary>
    ''' Current page number, shown on Button18. min_ord and max_ord hold the inclusive tb_bill row
    ''' range of that page.
    ''' </summary>
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer

    ''' <summary>
    ''' Card label passed to Bil_Buy. The card buttons set it, and it is cleared when no card amount
    ''' is entered or when the tenders are cleared.
    ''' </summary>
    Private credit_name As String
    ''' <summary>
    ''' Sets the VAT field and the card buttons from the ShareValue flags, zeroes the discount
    ''' amounts, then loads the bills and the first page of orders. BindBill must run before
    ''' BindOrder, because SetValue inside BindBill sets the billid that LoadData's query uses.
    ''' </summary>
    Private Sub Cashsheir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.show_invoice = "N" Then
            t_vat.ReadOnly = False
            t_vat.Enabled = False
            Label14.Enabled = False
        Else
            t_vat.Enabled = True
            Label14.Enabled = True
        End If
        If ShareValue.Prirolia_Shop = "N" Then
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
        BindBill()
        BindOrder("Load")
        ' VAT is forced to zero after BindBill because SetValue has already copied the bill's VAT
        ' into t_vat.
        If ShareValue.show_invoice = "N" Then
            t_vat.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Fetches bills for this table and lot whose bilstatus is empty or null. If at least one row
    ''' comes back, the grid is bound and the first bill is shown; if none, the form closes.
    ''' </summary>
    Sub BindBill()
        Dim sql As String = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc" + _
                            ",memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount " + _
                            "from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" + SqlText(tb_name) + "' and billtbllot = " + lot.ToString
        Dim tb_bill As DataTable = ObjAcc.GetDataTable(sql, "bill")
        If tb_bill.Rows.Count > 0 Then
            DataGrid_Bill.DataSource = tb_bill
            SetValue(0)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the current bill's order lines that carry the status literal in the query, joined with
    ''' fodmast for fodsusales. Ordering by ordid keeps the page ranges stable between calls. It
    ''' then builds the empty page table.
    ''' </summary>
    Sub LoadData()
        Dim sql As String
        sql = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales from ordtrans a" & _
        " inner join fodmast b on a.ordfood = b.fodid " & _
        " where ordbill = " + billid.ToString + " and a.ordstat = 'บิล'" + _
        " order by a.ordid "
        tb_bill = ObjAcc.GetDataTable(sql, "")
        CreateTableTempOrder()
    End Sub
    ''' <summary>
    ''' Copies only column names and types, so rows can later be copied into tb_bill_tmp by column
    ''' position.
    ''' </summary>
    Sub CreateTableTempOrder()
        tb_bill_tmp = New DataTable
        For i As Integer = 0 To tb_bill.Columns.Count - 1
            Dim c As DataColumn = tb_bill.Columns(i)
            Dim dc As New DataColumn
            dc.ColumnName = c.ColumnName
            dc.DataType = c.DataType
            tb_bill_tmp.Columns.Add(dc)
        Next

    End Sub
    ''' <summary>
    ''' Fills tb_bill_tmp with rows min to max, inclusive, after clamping the range. Example with 12
    ''' rows: min 10 and max 14 clamp to max 11, so 2 rows are copied. When tb_bill is empty, max
    ''' becomes -1 and nothing is copied.
    ''' </summary>
    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        Dim dr1 As DataRow
        Dim dr As DataRow
        tb_bill_tmp.Rows.Clear()
        ' A negative start resets both the local range and the page fields to the first page.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
        End If
        If max > tb_bill.Rows.Count - 1 Then
            max = tb_bill.Rows.Count - 1
        End If
        ' Values are copied by column index, which lines up only because CreateTableTempOrder
        ' added the columns in the same order.
        For i As Integer = min To max
            dr = tb_bill.Rows(i)
            dr1 = tb_bill_tmp.NewRow
            For x As Integer = 0 To tb_bill.Columns.Count - 1
                dr1(x) = dr(x)
            Next
            tb_bill_tmp.Rows.Add(dr1)
        Next

    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back")
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next")
    End Sub
    ''' <summary>
    ''' "Load" reloads the lines and shows page 1. "Next" moves forward, or wraps to the first page
    ''' after the last one. "Back" steps back unless already on the first page. Example with 12 rows
    ''' and CasheirPerPage 5: Load gives rows 0-4 as page 1, Next gives 5-9 as page 2, and Next
    ''' gives 10-14 (clamped to 11) as page 3. Another Next sees max_ord 14 &gt;= 11, wraps to 0-4,
    ''' and resets page_ord to 0, which the increment below turns into 1.
    ''' </summary>
    Sub BindOrder(ByVal Type As String)
        ''**โหลดข้อมูลการทำงาน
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
        ' The page number follows the direction of the move. Load and the wrap set it to 0 first,
        ' so they end on 1.
        If tb_bill_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_ord = page_ord + 1
                bindbilldata(tb_bill_tmp)
            Else
                page_ord = page_ord - 1
                bindbilldata(tb_bill_tmp)
            End If
            Button18.Text = page_ord
        ElseIf tb_bill.Rows.Count <= 0 Then
            bindbilldata(tb_bill_tmp)
            Button18.Text = ""
        Else
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from the page rows. g_Index carries on across pages from min_ord + 1,
    ''' so the second page of 5 starts at 6. Cell tags hold extra values: "Y" on g_list, the food id
    ''' on g_price, and fodsusales on g_stat. Any exception is shown in a message box, and rows
    ''' added before it stay in the grid.
    ''' </summary>
    Sub bindbilldata(ByVal tb_o As DataTable)
        Dim Idx As Integer = min_ord + 1

        Try
            DataGridView1.Rows.Clear()
            If tb_o.Rows.Count > 0 Then
                For i As Integer = 0 To tb_o.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = Idx
                    Idx = Idx + 1
                    ' Lines ordered at another table or lot are marked with " < " and their table.
                    ' The lot suffix is added only when ordlot is not 0.
                    If tb_o.Rows(i)("ordtableno") <> tb_name OrElse tb_o.Rows(i)("ordlot") <> lot Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & _
                        IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    Else
                        If tb_o.Rows(i)("ordtableno") = tb_name AndAlso tb_o.Rows(i)("ordlot") = lot Then
                            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                        Else
                            If tb_o.Rows(i)("ordtableno") = tb_o.Rows(i)("ordbillto") AndAlso tb_o.Rows(i)("ordlot") = tb_o.Rows(i)("ordbillto_lotid") Then
                                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                            Else
                                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & _
                                IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                            End If
                        End If
                    End If
                    ' Every line on this screen gets the same "Y" tag on its list cell.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i)("ordqty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i)("ordprice")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(i)("ordfood")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i)("ordid")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i)("ordstat")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i)("fodsusales")
                Next
                ' Selecting column 1 of the last added row scrolls the grid to the end of the
                ' page.
                DataGridView1.CurrentCell = DataGridView1.Item(1, DataGridView1.Rows.Count - 1)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The debt and deposit amounts, the debtor name and credit_name are reset with the tenders.
    ''' The bill fields (member, VAT, service, member discount) are left as they are.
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
    ''' Copies row idx of DataGrid_Bill into the bill fields by grid column name. VAT and service
    ''' charge come from columns named Column1 and Column2, not from the SQL column names. Money
    ''' fields use the "0,0.00" format, so 1234.5 shows as "1,234.50".
    ''' </summary>
    Sub SetValue(ByVal idx As Integer)
        ClearRecieve()
        ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
        ' row that fails to convert does not leave the previous bill's values in them.
        t_dispm.Text = "0"
        T_memid.Text = "00000"
        t_vat.Text = "0"
        t_sv.Text = "0"
        ' Changing billid here does not reload the order lines; the callers follow it with
        ' BindOrder("Load").
        billid = DataGrid_Bill.Rows(idx).Cells("billids").Value
        ' The lot is added only when it is not 0, so table A3 with lot 2 shows as "A3_2" and with
        ' lot 0 as "A3".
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
    ''' Adds the five tender fields into t_rtotal and stores received minus bill total in t_rnet, so
    ''' a negative net means the amount received is short. Example: total 450.00 and cash 500 give a
    ''' received total of 500.00 and a net of 50. Each field must hold text that CDec can parse.
    ''' </summary>
    Function SumMoney() As Boolean
        t_rtotal.Text = Format((CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text)), "0,0.00")
        t_rnet.Text = CDec(t_rtotal.Text) - CDec(t_total.Text)

    End Function

    ''' <summary>
    ''' Asks for a cash amount through casheir_calculator. Empty input counts as zero, and the
    ''' totals are then recalculated. No Handles clause is attached.
    ''' </summary>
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
    ''' Uses two dialogs. Calculator asks for the card number, where "0" means no number.
    ''' casheir_calculator then asks for the card amount. An empty amount cancels the whole card
    ''' tender, number and label included. The label depends on Prirolia_Shop, and Calculator.type
    ''' is reset to empty afterwards.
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
            If ShareValue.Prirolia_Shop = "Y" Then
                credit_name = "KBANK"
            Else
                credit_name = "VISA"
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
    ''' Asks for a gift-voucher amount. Empty input counts as zero, and the totals are then
    ''' recalculated.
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
    ''' Checks run in order: an open bill, some amount received, no shortfall, and no overpaying
    ''' with non-cash tenders. Only then are stock, payment and status written. Format(0, "0,0.00")
    ''' gives "00.00", so a bill with a zero total can be settled with nothing received.
    ''' </summary>
    Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click

        If billid <> 0 Then
            If t_rtotal.Text = "0" AndAlso Not t_total.Text = "00.00" Then
                MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' t_rnet comes from SumMoney, so a negative value means the amount received does
                ' not cover the bill.
                If CDec(t_rnet.Text) < 0 Then
                    MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Change is only given in cash, so card, gift, debt and deposit together must
                    ' not exceed the total. Example: a 450.00 bill with 500 on card is refused
                    ' even though the net is 50.
                    If CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_total.Text) Then
                        MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        If billid <> 0 Then
                            ' Stock goes out first, then Bil_Buy records the tenders, then the
                            ' bill's lines change status. Lines with the excluded status literal
                            ' are left as they are.
                            ObjAcc.stock(billid, "out")
                            ObjAcc.Bil_Buy(billid, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, t_rcreditno.Text, empid, _
                                           debt_tbx1.Text, dep_tbx1.Text, TextBox1.Text, credit_name)
                            ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " + billid.ToString)
                        Else
                            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        FlagClose = True
                        ' Finds order lines billed to this table and lot that are still open,
                        ' either directly or through IncludeBill links with status 'A' or 'H'.
                        ' Lines with the memo2 literal are skipped. Only when no such line remains
                        ' is the open tblsplit lot marked 'D'.
                        Dim sql As String = "select * from  (select * from tblmast )  A left join  ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'    union " & _
                        " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " & _
                        " AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" & _
                        " on A.tblname = B.ordbillto  where ordbillto = '" + SqlText(tb_name) + "'  and ordbillto_lotid = " + lot.ToString + ""
                        Dim tb_check As New DataTable
                        tb_check = ObjAcc.GetDataTable(sql, "")
                        If tb_check.Rows.Count = 0 Then
                            ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tb_name) & "'  and Lotnum = " & lot.ToString & " and Lot_status = 'A'")
                        End If
                        ' Finds child tables linked to this table and lot as parent, leaving out a
                        ' link to itself. Each key is the link ID, the child table and an optional
                        ' "_lot", to match the CASE expression in check_child. Example: ID 7,
                        ' child "B2", lot 1 gives '7B2_1'.
                        Dim sql_child As String = "select * from IncludeBill  where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot.ToString & " and status in ('A','H') and (tableno_child <> '" & SqlText(tb_name) & "' or tablelot_child <> " & lot.ToString & ")"
                        Dim tb As New DataTable
                        Dim txt_in As String = ""
                        tb = ObjAcc.GetDataTable(sql_child, "")
                        If tb.Rows.Count > 0 Then
                            For i As Integer = 0 To tb.Rows.Count - 1
                                If i = 0 Then
                                    txt_in = "'" & tb.Rows(i)("ID") & tb.Rows(i)("tableno_child") & IIf(tb.Rows(i)("tablelot_child") = 0, "", "_" & tb.Rows(i)("tablelot_child")) & "'"
                                Else
                                    txt_in = txt_in + ",'" & tb.Rows(i)("ID") & tb.Rows(i)("tableno_child") & IIf(tb.Rows(i)("tablelot_child") = 0, "", "_" & tb.Rows(i)("tablelot_child")) & "'"
                                End If
                            Next
                        End If
                        If txt_in <> "" Then
                            Dim check_child As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " + txt_in + " ) and ordstat not in ('จ่าย','ยกเลิก')"
                            Dim check_i As Integer = 0
                            check_i = ObjAcc.ExecScalar(check_child)
                            ' If any child line is still open, the links stay as they are.
                            ' Otherwise this table's links as child and as parent are both set to
                            ' 'C'.
                            If check_i > 0 Then
                            Else
                                Dim cmd_sql As String = ""
                                cmd_sql = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tb_name) & "' and tablelot_child = " & lot.ToString & " and status in ('A','H')"
                                ObjAcc.ExecNonquery(cmd_sql)
                                Dim cmd_parent As String = ""
                                cmd_parent = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot.ToString & " and status in ('A','H')"
                                ObjAcc.ExecNonquery(cmd_parent)
                            End If

                        Else
                            ' With no child links, only the links where this table is the parent
                            ' are closed.
                            Dim cmd_parent As String = ""
                            cmd_parent = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot.ToString & " and status in ('A','H')"
                            ObjAcc.ExecNonquery(cmd_parent)
                        End If
                        If ShareValue.open_cashdrawer = "Y" Then
                            ObjAcc.open_cashdrawer()
                        End If
                        ' Once the links are updated, the customer-count record is closed, the
                        ' sales category is checked and an account entry is posted. CType and CInt
                        ' turn the formatted totals into whole numbers, rounding halves to even,
                        ' so 12.50 becomes 12.
                        checkcustnum()
                        ObjAcc.CheckCat("ยอดขาย")
                        ObjAcc.insert_account(CType(t_total.Text, Integer), "ยอดขาย", "หมายเลขบิล :" + billid.ToString, "I")

                        ' A receipt is queued only for a positive total. The full receipt takes
                        ' precedence over the simple one, and neither is queued when the received
                        ' total reads "0". Service charge is sent as 0 unless SV_Charge is "Y".
                        If CInt(t_total.Text) > 0 Then
                            If ShareValue.Receipt_Print = "Y" Then
                                If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
                                    m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance()

                                    m_MessageMonitorThread3.Enqueue(New ThreadParms_Receipt("ใบเสร็จ", tb_name, billid, lot, _
                                                                                            CInt(t_bilbeforetotal.Text), CInt(t_disp.Text), CInt(t_dispm.Text), CInt(t_disc.Text), CInt(t_total.Text), _
                                                                                        CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), T_memid.Text, CInt(t_rnet.Text), CInt(IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), ShareValue.Receipt_language, _
                                                                                        ShareValue.Vat_Type, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, CInt(ShareValue.Receipt_copy), _
                                                                                         CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text)))
                                End If
                            ElseIf ShareValue.Easy_Receipt_Print = "Y" Then
                                If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
                                    m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                                    m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("ใบเสร็จอย่างง่าย", "จ่าย", billid, CInt(t_disp.Text), CInt(t_disc.Text), 0, tb_name, lot, T_memid.Text, _
                                                                                              CInt(t_dispm.Text), CInt(IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), CInt(ShareValue.Easy_Receipt_copy), _
                                                                                              ShareValue.Easy_Receipt_language, ShareValue.Vat_Type, tb_name, CInt(t_bilbeforetotal.Text), CInt(t_total.Text), _
                                                                                           CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), CInt(t_rnet.Text), ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo_recep, _
                                                                                            CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text), CInt(debt_tbx1.Text), CInt(dep_tbx1.Text), ""))
                                End If
                            End If
                        End If
                        ' The table is closed under its displayed name, with "_lot" added only
                        ' when lot is not 0.
                        ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name + "_" + lot.ToString))

                        ' The table screen is shown before this form closes, so the cashier goes
                        ' straight back to the table list.
                        Table_frm.Show()

                        Me.Close()
                    End If
                End If


            End If
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Counts lines ordered at this table and lot, by ordtableno and ordlot rather than the
    ''' billed-to fields, that are not in the two excluded statuses. When none remain, the Open
    ''' tbCustNum record for the table and lot is set to Close.
    ''' </summary>
    Private Sub checkcustnum()

        Dim sql As String = "select count(*) from ordtrans where ordtableno = '" + SqlText(tb_name) + "' and ordlot = " + lot.ToString + " and ordstat not in ('จ่าย','ยกเลิก') "
        Dim txt As String = ""
        Dim i As String = ""
        i = ObjAcc.ExecScalar(sql)
        If CDbl(i) > 0 Then
        Else
            txt = "Update tbCustNum set  status = 'Close' where tablelot = " & lot.ToString & " and tablename   = '" & SqlText(tb_name) & "' and Status =  'Open' "

            ObjAcc.ExecNonquery(txt)
        End If

    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value stays inside its SQL literal; for example A'1 becomes A''1.
    ''' Every query in this form passes tb_name through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Goes back to the order form for this table, passing the name with the lot suffix when lot is
    ''' not 0.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_frm.tb_name = IIf(lot <> 0, tb_name & "_" + lot.ToString, tb_name)
        Order_frm.Show()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clicking a bill row shows that bill and reloads its lines from page 1. The header row has
    ''' index -1 and is ignored.
    ''' </summary>
    Private Sub DataGrid_Bill_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_Bill.CellClick
        If e.RowIndex <> -1 Then
            SetValue(e.RowIndex)
            BindOrder("Load")
        End If
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' A debt needs a debtor name from dept_name. The name goes into TextBox1, which Bil_Buy
    ''' receives. Without a name, TextBox1 is cleared, a message is shown and no amount is asked
    ''' for.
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
            MessageBox.Show("ไม่สามารถค้างชำระได้ เนื่องจากคุณไม่ได้ระบุชื่อผู้รับผิดชอบภาระหนี้", _
                                        "ผลการตรวจสอบ", MessageBoxButtons.OK)

        End If
        SumMoney()

    End Sub

    ''' <summary>
    ''' Asks for a deposit amount. Empty input counts as zero, and the totals are then recalculated.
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
    ''' Same two-dialog card flow as B_Credit_Click, but with its own pair of labels chosen by
    ''' Prirolia_Shop.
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
            If ShareValue.Prirolia_Shop = "Y" Then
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
    ''' Same card flow, except the label is fixed and does not depend on Prirolia_Shop.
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
    ''' Only shows a message; it records no tender and leaves the totals unchanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("ไม่เปิดให้ใช้งานฟังก์ชั่นนี้", _
                            "ผลการตรวจสอบ", MessageBoxButtons.OK)
    End Sub
End Class
