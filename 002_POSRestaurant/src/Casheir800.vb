' Runs the payment screen for one table and lot. It loads that table's unpaid bill, shows its
' billed order lines one page at a time, collects cash, card, voucher, debt and deposit amounts
' through dialog forms, and then settles the bill. On load, BindBill fills DataGrid_Bill, and
' SetValue copies the first bill row into the amount boxes and billid. BindOrder then reads that
' bill's lines and shows CasheirPerPage rows per page. Each tender button writes one box and calls
' SumMoney, which keeps the received total and the change current. B_Recieve_Click checks those
' boxes, records the payment through ObjAcc, updates order, split-table and merged-bill statuses,
' queues a receipt print and returns to the table form.
Imports System.Management
Imports System.Data.SqlClient

Imports System.IO.Ports


Public Class Casheir800

    ''' <summary>
    ''' Print queue handle for the full receipt. It is taken from GetInstance only at the moment a
    ''' full receipt is queued.
    ''' </summary>
    Dim m_MessageMonitorThread3 As MessageMonitorThread3
    ''' <summary>
    ''' Print queue handle for the simple receipt. It is filled the same way, only when a simple
    ''' receipt is queued.
    ''' </summary>
    Dim m_MessageMonitorThread As MessageMonitorThread2

    Dim Prapare_data As New Prepare_data.Prepare_datatoprint

    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' tb_name and lot identify the table being paid. The caller must set them before the form
    ''' loads, because BindBill and every later query filter on them. Lot 0 is shown as the bare
    ''' name, and any other lot as name_lot.
    ''' </summary>
    Public tb_name As String
    Public lot As Integer
    ''' <summary>
    ''' Set only by SetValue from the selected bill row. While it is 0, B_Recieve_Click refuses to
    ''' settle.
    ''' </summary>
    Dim billid As Integer
    ''' <summary>
    ''' Reset to False on load and set to True once the payment has been recorded.
    ''' </summary>
    Public FlagClose As Boolean = False

    ''' <summary>
    ''' Passed to Bil_Buy with the payment. The caller sets it.
    ''' </summary>
    Public empid As Integer
    ''' <summary>
    ''' Holds every billed line of billid. tb_bill_tmp has the same columns and holds only the page
    ''' being shown.
    ''' </summary>
    Dim tb_bill As DataTable
    Dim tb_bill_tmp As DataTable
    ''' <summary>
    ''' page_ord is the page number shown on Button18. min_ord and max_ord are the zero-based,
    ''' inclusive row range of that page within tb_bill.
    ''' </summary>
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer
    ''' <summary>
    ''' Set by the card buttons when an amount is entered. It is cleared when card entry is
    ''' cancelled or when ClearRecieve runs, and it is passed to Bil_Buy.
    ''' </summary>
    Private credit_name As String  '' ใช้เก็บชื่อการ์ดที่ใช้จ่าย

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Dim EngClass As New EngClass
    ''' <summary>
    ''' The order here matters. Labels and resets come first, then BindBill sets billid through
    ''' SetValue, and only then can BindOrder query that bill's lines.
    ''' </summary>
    Private Sub Cashsheir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Casheir800()
        End If
        ' When invoices are not shown, the VAT box is disabled along with its label.
        If (ShareValue.show_invoice = "N") Then
            t_vat.ReadOnly = False
            t_vat.Enabled = False
            Label14.Enabled = False
        Else
            t_vat.Enabled = True
            Label14.Enabled = True
        End If
        ' When Prirolia_Shop is "N", the first two card buttons get new text and images. Button1
        ' keeps its designer text.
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
        ' BindBill runs before BindOrder because LoadData's query needs the billid that SetValue
        ' assigns.
        Call BindBill()
        Call BindOrder("Load")
        ' SetValue has just copied the bill's VAT into t_vat. This forces it back to 0 when
        ' invoices are hidden.
        If (ShareValue.show_invoice = "N") Then
            t_vat.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Selects the bills for this table and lot whose status is empty or null, meaning not yet
    ''' settled. The first row is shown through SetValue(0).
    ''' </summary>
    Public Sub BindBill() '' ระบบรับเงิน (จ่าย)
        Dim sql As String
        sql = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc,memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" & SqlText(tb_name) & "' and billtbllot = " & lot
        Dim dt As DataTable
        dt = ObjAcc.GetDataTable(sql, "bill")
        If dt.Rows.Count > 0 Then
            DataGrid_Bill.DataSource = dt
            Call SetValue(0)
        Else
            ' There is no unpaid bill for this table and lot, so the screen closes instead of
            ' showing empty amounts.
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Reads the lines of the current bill that have the billed status, joined to the food master
    ''' for fodsusales. Ordering by ordid keeps the pages stable between calls. The page table's
    ''' schema is then rebuilt to match.
    ''' </summary>
    Public Sub LoadData()
        Dim str As String
        str = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales from ordtrans a inner join fodmast b on a.ordfood = b.fodid  where ordbill = " & billid & " and a.ordstat = 'บิล' order by a.ordid "

        tb_bill = ObjAcc.GetDataTable(str, "")
        Call CreateTableTempOrder()
    End Sub

    ''' <summary>
    ''' Copies only the column names and types of tb_bill, with no rows. Because the order is the
    ''' same, GetDataOrder can copy cells by position.
    ''' </summary>
    Public Sub CreateTableTempOrder()
        tb_bill_tmp = New DataTable
        Dim i As Integer
        For i = 0 To tb_bill.Columns.Count - 1
            Dim col As DataColumn
            col = tb_bill.Columns.Item(i)
            Dim Col_tmp As New DataColumn
            Col_tmp.ColumnName = col.ColumnName
            Col_tmp.DataType = col.DataType
            tb_bill_tmp.Columns.Add(Col_tmp)

        Next

    End Sub
    ''' <summary>
    ''' Clears the page table and copies rows min through max, inclusive. With a page size of 10 and
    ''' 23 rows, the third page asks for 20–29, max is clamped to 22, and 3 rows are copied.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_bill_tmp.Rows.Clear()
        Dim j As Integer

        ' A negative min starts again at row 0 and resets the stored page range to the first page.
        ' The max argument is still used as passed.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
        End If
        ' Clamps max to the last row. On an empty tb_bill, max becomes -1 and the loop copies
        ' nothing.
        If max > tb_bill.Rows.Count - 1 Then
            max = tb_bill.Rows.Count - 1

        End If

        For j = min To max
            Dim rw As DataRow
            rw = tb_bill.Rows.Item(j)
            Dim rw_tmp As DataRow
            rw_tmp = tb_bill_tmp.NewRow
            Dim i As Integer
            ' Copies by column index, which relies on CreateTableTempOrder having built the
            ' columns in the same order.
            For i = 0 To tb_bill.Columns.Count - 1
                rw_tmp.Item(i) = rw.Item(i)
            Next
            tb_bill_tmp.Rows.Add(rw_tmp)
        Next
    End Sub

    ''' <summary>
    ''' Back button: steps one page back through BindOrder.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call BindOrder("Back")
    End Sub

    ''' <summary>
    ''' Next button: steps one page forward, wrapping to the first page after the last.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Call BindOrder("Next")
    End Sub

    ''' <summary>
    ''' Paging state machine. "Load" reloads the lines and shows page 1, "Next" advances, and "Back"
    ''' steps back. With a page size of 10 and 25 rows, pages run 0–9, 10–19 and 20–24. One more
    ''' Next finds max_ord 29 &gt;= 24, wraps to 0–9 and sets page_ord to 0, and the increment below
    ''' then makes it 1.
    ''' </summary>
    Public Sub BindOrder(ByVal Type As String)
        If Type = "Load" Then
            page_ord = 0
            Call LoadData()
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
            Call GetDataOrder(min_ord, max_ord)

        ElseIf Type = "Next" And max_ord < tb_bill.Rows.Count - 1 Then

            min_ord = max_ord + 1
            max_ord = min_ord + ShareValue.CasheirPerPage - 1

            Call GetDataOrder(min_ord, max_ord)


        ElseIf Type = "Back" And min_ord > 0 Then
            min_ord = min_ord - ShareValue.CasheirPerPage
            max_ord = min_ord + ShareValue.CasheirPerPage - 1
            Call GetDataOrder(min_ord, max_ord)

        ElseIf Type = "Next" And max_ord >= tb_bill.Rows.Count - 1 Then
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1

            Call GetDataOrder(min_ord, max_ord)
            page_ord = 0
        Else
            ' Reached by Back on the first page. The page table is left empty, so the block below
            ' skips rebinding when the bill has rows: the grid keeps its rows and the page number
            ' stays the same.
            tb_bill_tmp.Rows.Clear()

        End If



        ' Load and Next count the page number up, and Back counts it down. The grid is rebound
        ' from the page table in either case.
        If tb_bill_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_ord = page_ord + 1
                Call bindbilldata(tb_bill_tmp)
            Else
                page_ord = page_ord - 1
                Call bindbilldata(tb_bill_tmp)
            End If

            Button18.Text = page_ord

        ElseIf tb_bill.Rows.Count <= 0 Then
            Call bindbilldata(tb_bill_tmp)
            Button18.Text = ""


        Else

        End If
    End Sub

    ''' <summary>
    ''' Fills DataGridView1 from one page of lines. Row numbers start at min_ord+1, so they continue
    ''' across pages; page 2 with a page size of 10 starts at 11.
    ''' </summary>
    Public Sub bindbilldata(ByVal tb_o As DataTable)
        Dim i As Integer
        Dim index As Integer = min_ord + 1

        Try
            DataGridView1.Rows.Clear()
            If tb_o.Rows.Count > 0 Then

                For i = 0 To tb_o.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = index
                    index = index + 1

                    ' A line whose table or lot differs from the one being paid gets its source
                    ' appended. A line from table T5 lot 0 shows "Food < T5", and one from lot 2
                    ' shows "Food < T5_2".
                    If tb_o.Rows(i)("ordtableno") <> tb_name OrElse tb_o.Rows(i)("ordlot") <> lot Then
                        DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    ElseIf tb_o.Rows(i)("ordtableno") = tb_name AndAlso tb_o.Rows(i)("ordlot") = lot Then
                        DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                    ElseIf tb_o.Rows(i)("ordtableno") = tb_o.Rows(i)("ordbillto") AndAlso tb_o.Rows(i)("ordlot") = tb_o.Rows(i)("ordbillto_lotid") Then
                        DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                    Else
                        DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    End If
                    ' Hidden per-row data: g_list's tag is "Y", g_price's tag holds the food id,
                    ' and g_stat's tag holds fodsusales.
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i)("ordqty")

                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i)("ordprice")
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(i)("ordfood")
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i)("ordid")

                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i)("ordstat")
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i)("fodsusales")
                Next
                ' Moves the current cell to column 1 of the last row added, which brings the end
                ' of the page into view.
                DataGridView1.CurrentCell = DataGridView1.Item(1, DataGridView1.Rows.Count - 1)
            End If

        Catch ex As Exception
            ' Any error while filling stops the loop, so the grid may be left partly filled when
            ' the message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' ฟังก์ชั่น ClearRecieve 
    ''' </summary>
    ''' <remarks>Amount for ลดค่า display ที่เป็น ค่าพื้นฐานของรับเงิน</remarks>
    Public Sub ClearRecieve() '' เคลียร์ค่าระบบรับเงิน
        ' This also resets debt_tbx1, dep_tbx1, credit_name and the debtor name.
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
    ''' Copies bill row idx into billid and the display boxes. Money values are formatted as
    ''' "0,0.00", so 1234.5 becomes "1,234.50" and 0 becomes "00.00". The "Column1" and "Column2"
    ''' cells go to t_vat and t_sv.
    ''' </summary>
    Public Sub SetValue(ByVal idx As Integer)
        ClearRecieve()
        ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
        ' row that fails to convert does not leave the previous bill's values in them.
        t_dispm.Text = "0"
        T_memid.Text = "00000"
        t_vat.Text = "0"
        t_sv.Text = "0"
        billid = DataGrid_Bill.Rows(idx).Cells("billids").Value
        ' Builds the table label as name_lot, or the bare name when the lot is 0.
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
    ''' <summary>
    ''' Clear button: resets every tender box through ClearRecieve.
    ''' </summary>
    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        Call ClearRecieve()
    End Sub

    ''' <summary>
    ''' Adds the five tender boxes into t_rtotal, then writes received minus bill total into t_rnet,
    ''' unformatted. For a bill of 850.00 with 1,000.00 cash, t_rtotal is "1,000.00" and t_rnet is
    ''' 150. A negative t_rnet means a shortfall.
    ''' </summary>
    Public Function SumMoney() As Boolean
        t_rtotal.Text = Format(CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text), "0,0.00")
        t_rnet.Text = CDec(t_rtotal.Text) - CDec(t_total.Text)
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
    ''' Uses two dialogs: first the card number, where "0" means none, then the amount. Leaving the
    ''' amount empty cancels the whole card entry. Each card button overwrites the single card
    ''' number, amount and name, so only one card payment is held at a time.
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
            ' Which card name is recorded depends on the Prirolia_Shop setting.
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
        ' The shared number dialog's type is reset to empty once both dialogs have closed.
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Gift voucher amount. An empty dialog result sets it to 0, and the totals are then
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
    ''' Settles the bill. It checks the tenders, records the payment and marks the lines paid,
    ''' closes split and merged-table records, logs the sale, queues a receipt and returns to the
    ''' table form.
    ''' </summary>
    Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click
        If billid <> 0 Then
            ' Rejects a payment where nothing was received on a non-zero bill. "00.00" is how
            ' SetValue formats a zero total.
            If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
                MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A negative t_rnet from SumMoney means the money received does not cover the bill.
            If CDec(t_rnet.Text) < 0 Then
                MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Change can come only from cash, so card, voucher, debt and deposit together may not
            ' exceed the total. With a total of 500, a card amount of 600 is rejected, while card
            ' 300 plus cash 500 passes and leaves 300 change.
            If CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_total.Text) Then
                MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If
            If billid <> 0 Then
                ' Records the payment with every tender amount, then marks all non-cancelled lines
                ' of this bill as paid. This must happen before the open-lines query below, so
                ' this bill's lines no longer count as open.
                ObjAcc.stock(billid, "out")
                ObjAcc.Bil_Buy(billid, CDec(t_rcash.Text), CDec(t_rcreditcash.Text), CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, empid, debt_tbx1.Text, dep_tbx1.Text, TextBox1.Text, credit_name)

                ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)


            Else
                MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            FlagClose = True
            ' Finds lines still open that are billed to this table and lot. These are either its
            ' own lines, excluding those with the merge-back memo2 marker, or lines of child
            ' tables in an active or held merge (IncludeBill status A or H) whose parent is this
            ' table.
            Dim sql As String = "select * from  (select * from tblmast )  A left join " + _
                                " (" + _
                                " SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat  " + _
                                " FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " + _
                                "  union " + _
                                " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " + _
                                " FROM IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto) " + _
                                " where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')" + _
                                ") B on A.tblname = B.ordbillto " + _
                                " where ordbillto = '" + SqlText(tb_name) + "'  and ordbillto_lotid = " + lot.ToString + ""
            Dim tb As New DataTable
            tb = ObjAcc.GetDataTable(sql, "")
            ' With nothing left open, the active split-lot record for this table and lot is marked
            ' 'D'.
            If tb.Rows.Count = 0 Then
                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tb_name) & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
            End If

            '''''''''''''' ปิดยอดของโต๊ะ sub table
            sql = "select * from IncludeBill  where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & SqlText(tb_name) & "' or tablelot_child <> " & lot & ")"
            Dim tbIn As New DataTable
            Dim sqlchild As String = ""
            tbIn = ObjAcc.GetDataTable(sql, "")
            If tbIn.Rows.Count > 0 Then
                ' Builds a quoted, comma-separated key list of ID + child table + "_lot", with the
                ' suffix left off for lot 0. ID 7, table T3, lot 0 gives '7T3', and lot 2 gives
                ' '7T3_2'. These keys match the expression in the count query below.
                For i As Integer = 0 To tbIn.Rows.Count - 1
                    If i = 0 Then
                        sqlchild = "'" & tbIn.Rows(i)("ID") & tbIn.Rows(i)("tableno_child") & IIf(tbIn.Rows(i)("tablelot_child") = 0, "", "_" & tbIn.Rows(i)("tablelot_child")) & "'"
                    Else
                        sqlchild = sqlchild & ",'" & tbIn.Rows(i)("ID") & tbIn.Rows(i)("tableno_child") & IIf(tbIn.Rows(i)("tablelot_child") = 0, "", "_" & tbIn.Rows(i)("tablelot_child")) & "'"
                    End If
                Next
            End If

            If sqlchild <> "" Then

                ' Counts child lines still open. Each line's key is built as packbill_id (left out
                ' when 0) + ordbillto + "_lot" (left out when the lot is 0).
                Dim sqlCheckHold As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & sqlchild & " ) and ordstat not in ('จ่าย','ยกเลิก')"

                Dim isHoldNum As Integer = 0
                isHoldNum = ObjAcc.ExecScalar(sqlCheckHold)
                ' While any child line is still open, the merge records stay as they are.
                If isHoldNum > 0 Then
                    '' Hold ลูก
                Else
                    ' All children are settled, so merges are closed where this table and lot is
                    ' the child and where it is the parent.
                    Dim strHold_Lot_child As String = ""
                    strHold_Lot_child = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tb_name) & "' and tablelot_child = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strHold_Lot_child)

                    '' Hold =====  แม่
                    Dim strHold_Lot_Parent As String = ""
                    strHold_Lot_Parent = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strHold_Lot_Parent)

                End If
            Else
                ' With no other child tables, only the merges where this table is the parent are
                ' closed.
                ObjAcc.ExecNonquery("Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')")
            End If


            ' The cash drawer opens only when the open_cashdrawer setting is "Y".
            If ShareValue.open_cashdrawer = "Y" Then
                ObjAcc.open_cashdrawer()
            End If
            Call checkcustnum()
            ' Records the bill total as a sales entry, with the bill number in its description.
            ObjAcc.CheckCat("ยอดขาย")
            ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")


            ' Zero-total bills print nothing. A full receipt is queued when Receipt_Print is "Y",
            ' otherwise a simple receipt when Easy_Receipt_Print is "Y". The service charge is
            ' passed only when SV_Charge is "Y", and 0 otherwise.
            If CInt(t_total.Text) > 0 Then ''' เงิน 0 ไม่ต้อง ปริ้น ใบเสร็จ
                If ShareValue.Receipt_Print = "Y" Then
                    If t_total.Text = "0" Or t_rtotal.Text = "0" Then

                    Else
                        ' The receipt is handed to the shared print queue rather than printed on
                        ' this thread.
                        m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance()
                        m_MessageMonitorThread3.Enqueue(New ThreadParms_Receipt("ใบเสร็จ", tb_name, billid, lot, t_bilbeforetotal.Text, t_disp.Text, t_dispm.Text, t_disc.Text, t_total.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, T_memid.Text, t_rnet.Text, IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0), t_vat.Text, ShareValue.Receipt_language, ShareValue.Vat_Type, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.Receipt_copy, t_disp_amt.Text, t_dispm_amt.Text))
                    End If
                ElseIf ShareValue.Easy_Receipt_Print = "Y" Then  '''' ที่เหลือ ได้ print ใบง่าย เสมอ
                    If t_total.Text = "0" Or t_rtotal.Text = "0" Then

                    Else
                        m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                        m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("ใบเสร็จอย่างง่าย", "จ่าย", billid, t_disp.Text, t_disc.Text, 0, tb_name, lot, T_memid.Text, t_dispm.Text, IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0), t_vat.Text, ShareValue.Easy_Receipt_copy, ShareValue.Easy_Receipt_language, ShareValue.Vat_Type, tb_name, t_bilbeforetotal.Text, t_total.Text, t_rcash.Text, t_rcreditcash.Text, t_rgif.Text, t_rnet.Text, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo_recep, t_disp_amt.Text, t_dispm_amt.Text, debt_tbx1.Text, dep_tbx1.Text, ""))
                    End If
                End If
            End If

            ' Closes the table under the same name_lot key used elsewhere, then goes back to the
            ' table form.
            ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name & "_" & lot))

            Table_frm.Show()
            Me.Close()

        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Closes the open customer-count record for this table and lot, but only once no line there is
    ''' still unpaid and uncancelled.
    ''' </summary>
    Private Sub checkcustnum()
        Dim k As String
        Dim i As String
        Dim k_sql As String
        k_sql = "select count(*) from ordtrans where ordtableno = '" & SqlText(tb_name) & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        k = ""
        k = ObjAcc.ExecScalar(k_sql)
        If k > 0 Then Exit Sub
        i = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & SqlText(tb_name) & "' and Status =  'Open' "
        ObjAcc.ExecNonquery(i)
    End Sub
    ''' <summary>
    ''' Back to the order form for name_lot without recording anything.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_frm.tb_name = IIf(lot <> 0, tb_name & "_" & lot, tb_name)
        Order_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting a bill row resets the tenders (SetValue calls ClearRecieve) and reloads page 1 of
    ''' that bill. Clicks on the header row, index -1, are ignored.
    ''' </summary>
    Private Sub DataGrid_Bill_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_Bill.CellClick
        If e.RowIndex <> -1 Then
            SetValue(e.RowIndex)
            Call BindOrder("Load")
        End If
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' Debt needs a debtor name from the dept_name dialog before an amount is asked for. The name
    ''' goes into TextBox1, which is passed to Bil_Buy. With no name, any debt amount already
    ''' entered is kept.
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
    ''' Deposit amount. An empty dialog result sets it to 0.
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
    ''' Cash amount. An empty dialog result sets it to 0, and SumMoney refreshes the change.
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
    ''' Same two-dialog card flow as B_Credit_Click. Only the recorded card name differs, and it
    ''' also depends on Prirolia_Shop.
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
    ''' Same card flow, but the recorded card name is fixed whatever the shop setting.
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
    ''' Only shows a message that this function is not available.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("ไม่เปิดให้ใช้งานฟังก์ชั่นนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
    End Sub
End Class
