' Settles the open bill of one table and lot. BindBill loads the unsettled billctrl rows into
' DataGrid_Bill, SetValue copies the chosen row into the summary boxes and sets billid, and
' BindOrder pages that bill's ordtrans items into DataGridView1. Each tender button opens a
' calculator dialog, writes one tender box and calls SumMoney to refresh the amount received and
' the change. B_Recieve_Click checks the tenders and records the payment through ManageCon. It
' then closes the split lot, IncludeBill links and customer-count rows once nothing is left open,
' queues a receipt and returns to Table_frm. tb_name and lot must be set before the form loads.
Imports System.Timers
Partial Public Class Casheir
    Dim EngClass As New EngClass
    Dim m_MessageMonitorThread3 As MessageMonitorThread3
    Dim m_MessageMonitorThread As MessageMonitorThread2
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Table name of the bill being settled. Every query puts it inside a quoted SQL literal with
    ''' single quotes doubled.
    ''' </summary>
    Public tb_name As String
    ''' <summary>
    ''' Lot number of the table. 0 means no lot, and it is then left out of every "name_lot" label
    ''' and key the form builds.
    ''' </summary>
    Public lot As Integer
    ''' <summary>
    ''' Set only by SetValue from the selected DataGrid_Bill row. LoadData queries items by it, and
    ''' B_Recieve_Click refuses to record anything while it is 0.
    ''' </summary>
    Private billid As Integer
    ''' <summary>
    ''' Becomes True only after B_Recieve_Click has recorded the payment. Cashsheir_Load resets it.
    ''' </summary>
    Public FlagClose As Boolean = False
    Public empid As Integer
    ''' <summary>
    ''' tb_bill holds every item row of the current bill. tb_bill_tmp holds a copy of the rows on
    ''' the current page, with the same columns.
    ''' </summary>
    Private tb_bill As DataTable
    Private tb_bill_tmp As DataTable
    ''' <summary>
    ''' page_ord is the page number shown on Button18. min_ord and max_ord are the zero-based,
    ''' inclusive indexes into tb_bill of the page being shown.
    ''' </summary>
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer
    ''' <summary>
    ''' Card name passed to Bil_Buy. It is set by the card handlers and cleared by ClearRecieve or
    ''' by a cancelled card amount.
    ''' </summary>
    Private credit_name As String

    ''' <summary>
    ''' BindBill has to run before BindOrder("Load"), because SetValue sets billid and LoadData
    ''' queries by it.
    ''' </summary>
    Private Sub Cashsheir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Casheir()
        End If
        ' When show_invoice is "N" the VAT box is disabled here, and at the end of this method it
        ' is forced to "0", after SetValue has filled it from the bill row.
        If ShareValue.show_invoice = "N" Then
            Me.t_vat.ReadOnly = False
            Me.t_vat.Enabled = False
            Me.Label14.Enabled = False
        Else
            Me.t_vat.Enabled = True
            Me.Label14.Enabled = True
        End If

        ' The card handlers choose credit_name from the same Prirolia_Shop setting. Button labels
        ' and the recorded card names must be changed together.
        If ShareValue.Prirolia_Shop = "N" Then
            Me.Button2.Text = "American Express"
            Me.B_Credit.Text = "VISA Card"
            Me.Button1.Text = "Master Card"
            Me.Button2.Image = My.Resources.american_express
            Me.Button2.ImageAlign = ContentAlignment.BottomCenter
            Me.B_Credit.Image = My.Resources.visa
            Me.B_Credit.ImageAlign = ContentAlignment.BottomCenter
        End If
        ' The discount amount boxes start at "0". SetValue replaces them as soon as a bill row is
        ' loaded.
        Me.t_disp_amt.Text = "0"
        Me.t_dispm_amt.Text = "0"
        Me.dep_tbx1.Text = "0"
        Me.dep_tbx1.Text = "0"

        credit_name = ""
        FlagClose = False

        ' If BindBill finds no unsettled bill it calls Close. This method still goes on to
        ' BindOrder.
        BindBill()
        BindOrder("Load")
        ' This check comes after BindBill because SetValue writes t_vat from the bill row, and
        ' that value must be overwritten when invoices are off.
        If ShareValue.show_invoice = "N" Then
            Me.t_vat.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Binds the unsettled billctrl rows of this table and lot (bilstatus empty or null) and loads
    ''' the first row through SetValue(0). With no such row the form closes.
    ''' </summary>
    Sub BindBill()
        Dim str As String
        Dim tb As DataTable
        str = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc,memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount " & _
                 "from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" & Replace(tb_name, "'", "''") & "' and billtbllot = " & lot
        tb = ObjAcc.GetDataTable(str, "bill")
        If tb.Rows.Count > 0 Then
            Me.DataGrid_Bill.DataSource = tb
            SetValue(0)
        Else
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Loads the current bill's items that carry the bill status value, joined to fodmast for
    ''' fodsusales. Ordering by ordid keeps page boundaries stable between calls. It also rebuilds
    ''' the empty page table.
    ''' </summary>
    Sub LoadData()
        Dim str As String
        str = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales from ordtrans a inner join fodmast b " & _
                  "on a.ordfood = b.fodid  where ordbill = " & billid & " and a.ordstat = 'บิล' order by a.ordid "
        tb_bill = ObjAcc.GetDataTable(str, "")
        CreateTableTempOrder()
    End Sub
    ''' <summary>
    ''' Copies only column names and types, with no rows, so GetDataOrder can copy values by column
    ''' index j into matching columns.
    ''' </summary>
    Sub CreateTableTempOrder()
        tb_bill_tmp = New DataTable
        Dim i As Integer
        For i = 0 To tb_bill.Columns.Count - 1
            Dim col As DataColumn = tb_bill.Columns(i)
            Dim col_tmp As New DataColumn
            col_tmp.ColumnName = col.ColumnName
            col_tmp.DataType = col.DataType
            tb_bill_tmp.Columns.Add(col_tmp)
        Next
    End Sub
    ''' <summary>
    ''' Copies rows min through max of tb_bill into tb_bill_tmp. For example, with 12 rows,
    ''' GetDataOrder(10, 14) clamps max to 11 and copies 2 rows. An empty tb_bill clamps max to -1
    ''' and copies nothing.
    ''' </summary>
    Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)
        tb_bill_tmp.Rows.Clear()
        ' A negative min is raised to 0, and the page fields are reset to the first page. The
        ' local max is kept as passed, apart from the clamp below.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
        End If
        If max > tb_bill.Rows.Count - 1 Then
            max = tb_bill.Rows.Count - 1
        End If
        For i As Integer = min To max
            Dim row As DataRow = tb_bill.Rows(i)
            Dim nr As DataRow = tb_bill_tmp.NewRow
            For j As Integer = 0 To tb_bill.Columns.Count - 1
                nr(j) = row(j)
            Next
            tb_bill_tmp.Rows.Add(nr)
        Next
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back")
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next")
    End Sub
    ''' <summary>
    ''' Example with CasheirPerPage 5 and 12 rows. Load shows rows 0-4 as page 1. Next shows rows
    ''' 5-9 as page 2, and another Next shows rows 10-11 as page 3 (max_ord 14). A further Next
    ''' wraps to rows 0-4: page_ord is set to 0 and then counted up to 1.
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

        ' Load and Next count the page number up and Back counts it down. Load starts from 0, so
        ' the first page reads 1.
        If tb_bill_tmp.Rows.Count > 0 Then
            If Type = "Load" Or Type = "Next" Then
                page_ord = page_ord + 1
                bindbilldata(tb_bill_tmp)
            Else
                page_ord = page_ord - 1
                bindbilldata(tb_bill_tmp)
            End If
            Me.Button18.Text = page_ord
        ElseIf tb_bill.Rows.Count <= 0 Then
            bindbilldata(tb_bill_tmp)
            Me.Button18.Text = ""
        Else
        End If


    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 by hand from the page rows. g_Index counts on from min_ord + 1, so
    ''' numbers match positions in the whole bill (min_ord 5 gives 6, 7, ...). Hidden tags keep
    ''' ordfood on g_price, fodsusales on g_stat and "Y" on g_list.
    ''' </summary>
    Sub bindbilldata(ByVal tb_o As DataTable)
        Dim i As Integer = 0
        Dim rc As Integer = min_ord + 1
        Try
            DataGridView1.Rows.Clear()

            If tb_o.Rows.Count > 0 Then
                For i = 0 To tb_o.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = rc
                    rc = rc + 1
                    ' Items from another table or lot are labelled "item < table", with "_lot"
                    ' added unless ordlot is 0.
                    If tb_o.Rows(i)("ordtableno") <> tb_name OrElse tb_o.Rows(i)("ordlot") <> lot Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = _
                                    tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    ElseIf tb_o.Rows(i)("ordtableno") = tb_name AndAlso tb_o.Rows(i)("ordlot") = lot Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = _
                                    tb_o.Rows(i)("ordfnamesp")
                    Else
                        If tb_o.Rows(i)("ordtableno") = tb_o.Rows(i)("ordbillto") AndAlso tb_o.Rows(i)("ordlot") = tb_o.Rows(i)("ordbillto_lotid") Then
                            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = _
                                                 tb_o.Rows(i)("ordfnamesp")
                        Else
                            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = _
                                             tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                        End If

                    End If

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i)("ordqty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i)("ordprice")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(i)("ordfood")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i)("ordid")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i)("ordstat")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i)("fodsusales")
                Next
                ' The last added row, column index 1, becomes the current cell, which scrolls it
                ' into view.
                DataGridView1.CurrentCell = DataGridView1(1, DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the tenders, with debt, deposit, debtor name and card name. The member id, member
    ''' discount, VAT and service charge boxes are left as they are.
    ''' </summary>
    Sub ClearRecieve()
        Me.t_rcash.Text = "0"
        Me.t_rcreditcash.Text = "0"
        Me.t_rcreditno.Text = ""
        Me.t_rgif.Text = "0"
        Me.t_rnet.Text = "0"
        Me.t_rtotal.Text = "0"
        Me.debt_tbx1.Text = "0"
        Me.dep_tbx1.Text = "0"
        Me.TextBox1.Text = ""
        credit_name = ""
    End Sub
    ''' <summary>
    ''' Loads one bill row into the summary boxes by grid column name and clears all tenders. The
    ''' table label is "A5" for lot 0 and "A5_2" for lot 2.
    ''' </summary>
    Sub SetValue(ByVal idx As Integer)
        Call ClearRecieve()
        ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
        ' row that fails to convert does not leave the previous bill's values in them.
        Me.t_dispm.Text = "0"
        Me.T_memid.Text = "00000"
        Me.t_vat.Text = "0"
        Me.t_sv.Text = "0"
        ' billid has to be set here before BindOrder("Load") runs, since the item query uses it.
        billid = Me.DataGrid_Bill.Rows(idx).Cells("billids").Value
        Me.t_table.Text = Me.DataGrid_Bill.Rows(idx).Cells("biltblnm").Value & _
        IIf(Me.DataGrid_Bill.Rows(idx).Cells("billtbllot").Value <> 0, "_" & Me.DataGrid_Bill.Rows(idx).Cells("billtbllot").Value, "")

        ' "0,0.00" adds group separators and two decimals. For example, 1234.5 becomes "1,234.50",
        ' and 0 becomes "00.00" because of the two integer placeholders. t_disp is stored
        ' unformatted.
        Me.t_total.Text = Format(CDec(Me.DataGrid_Bill.Rows(idx).Cells("biltotal").Value), "0,0.00")
        Me.t_bilbeforetotal.Text = Format(CDec(Me.DataGrid_Bill.Rows(idx).Cells("bilbeforetotal").Value), "0,0.00")
        Me.t_disc.Text = Format(CDec(Me.DataGrid_Bill.Rows(idx).Cells("bildiscountc").Value), "0,0.00")
        Me.t_disp.Text = CDec(Me.DataGrid_Bill.Rows(idx).Cells("bildiscountp").Value)
        Me.T_memid.Text = Me.DataGrid_Bill.Rows(idx).Cells("memid").Value
        Me.t_dispm.Text = Me.DataGrid_Bill.Rows(idx).Cells("bildiscountpm").Value
        Me.t_vat.Text = Me.DataGrid_Bill.Rows(idx).Cells("Column1").Value
        Me.t_sv.Text = Me.DataGrid_Bill.Rows(idx).Cells("Column2").Value

        Me.t_disp_amt.Text = Me.DataGrid_Bill.Rows(idx).Cells("bildiscountp_amount").Value
        Me.t_dispm_amt.Text = Me.DataGrid_Bill.Rows(idx).Cells("bildiscountpm_amount").Value
    End Sub
    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        Call ClearRecieve()
    End Sub
    ''' <summary>
    ''' Adds the cash, card, gift, debt and deposit boxes into t_rtotal and sets t_rnet to received
    ''' minus total, left unformatted. For example, total 1,250.00 with cash 1,000 and card 300
    ''' gives "1,300.00" received and 50 change. Callers ignore the return value.
    ''' </summary>
    Function SumMoney() As Boolean
        Me.t_rtotal.Text = Format((CDec(Me.t_rcash.Text) + CDec(Me.t_rcreditcash.Text) + CDec(Me.t_rgif.Text) + CDec(Me.debt_tbx1.Text) + CDec(Me.dep_tbx1.Text)), "0,0.00")
        Me.t_rnet.Text = CDec(Me.t_rtotal.Text) - CDec(Me.t_total.Text)
    End Function
    ''' <summary>
    ''' An empty calculator result sets the cash tender to "0". Any other text is formatted with
    ''' "0,0.00", and SumMoney then updates the totals.
    ''' </summary>
    Private Sub B_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            Me.t_rcash.Text = "0"
        End If
        SumMoney()
    End Sub
    ''' <summary>
    ''' Two dialogs run in turn: first the card number, where a result of "0" means no number, then
    ''' the amount. An empty amount also clears the card number and credit_name, so no card details
    ''' are recorded without an amount.
    ''' </summary>
    Private Sub B_Credit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Credit.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        Me.t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            Me.t_rcreditno.Text = ""
        Else
            Me.t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            ' The recorded name depends on the same Prirolia_Shop setting that chose this button's
            ' label in Cashsheir_Load.
            If ShareValue.Prirolia_Shop = "Y" Then
                credit_name = "KBANK"
            Else
                credit_name = "VISA"
            End If
        Else
            Me.t_rcreditno.Text = ""
            Me.t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        ' Calculator.type is cleared once both dialogs are done. casheir_calculator.type is left
        ' as set.
        Calculator.type = ""
        SumMoney()
    End Sub
    Private Sub B_Gif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Gif.Click
        casheir_calculator.Text = "ระบุจำนวนเงินของ Gift Voucher"
        casheir_calculator.type = "Gift"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rgif.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            Me.t_rgif.Text = "0"
        End If
        SumMoney()
    End Sub
    ''' <summary>
    ''' The checks run in order: no tender entered, too little received, then non-cash tenders above
    ''' the total. After that the payment is recorded and the items are marked paid. Next come the
    ''' table, link and customer-count rows, then the receipt, and finally the return to Table_frm.
    ''' </summary>
    Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click
        If billid <> 0 Then
            ' t_rtotal is "0" only as ClearRecieve leaves it, before any tender dialog has run
            ' SumMoney. A zero bill formats as "00.00", so it passes this check without any
            ' tender.
            If Me.t_rtotal.Text = "0" And Me.t_total.Text <> "00.00" Then
                MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' t_rnet comes from SumMoney. A negative value means the tenders do not cover t_total.
            If CDec(Me.t_rnet.Text) < 0 Then
                MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only cash can give change. For example, a total of 500 paid with 600 on card is
            ' refused, even though t_rnet is positive.
            If CDec(Me.t_rcreditcash.Text) + CDec(Me.t_rgif.Text) + CDec(Me.dep_tbx1.Text) + CDec(Me.debt_tbx1.Text) > CDec(Me.t_total.Text) Then
                MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If billid <> 0 Then
                ' The stock update runs first, then the payment record, then the item status
                ' change. Debt and deposit go through CInt, so 12.50 is passed as 12 (banker's
                ' rounding).
                ObjAcc.stock(billid, "out")
                ObjAcc.Bil_Buy(billid, CDec(Me.t_rcash.Text), CDec(Me.t_rcreditcash.Text), CDec(Me.t_rgif.Text), CDec(Me.t_rnet.Text), Me.t_rcreditno.Text, empid, CInt(Me.debt_tbx1.Text), CInt(Me.dep_tbx1.Text), Me.TextBox1.Text, credit_name)
                ' Every item of this bill gets the payment status, except rows with the excluded
                ' status. This includes items moved onto this bill from other tables.
                ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
            Else
                MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            FlagClose = True


            '***************   Closed join bill of received tbname and lot  *********

            Dim tb As DataTable
            Dim stb As String
            ' Lists open destinations for this table and lot. These are ordtrans rows not paid or
            ' cancelled and without the memo2 marker, plus parent table/lot pairs of active ('A',
            ' 'H') IncludeBill links whose child items are still open. No row means nothing open
            ' is billed here, so the split lot moves from 'A' to 'D'.
            stb = "select * from  " + _
                        "(select * from tblmast )  A left join " + _
                        " ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat " + _
                        " Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'   " + _
                        " union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM" + _
                        " IncludeBill INNER JOIN ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND" + _
                        " (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where" + _
                        "  IncludeBill.status in ('A','H') and ordstat " + _
                        " Not In ('ยกเลิก','จ่าย')) B" + _
                        " on A.tblname = B.ordbillto  where ordbillto = '" & Replace(tb_name, "'", "''") & "' " + _
                        " and ordbillto_lotid = " & lot & ""

            tb = New DataTable()
            tb = ObjAcc.GetDataTable(stb, "")
            If tb.Rows.Count = 0 Then
                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & Replace(tb_name, "'", "''") & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
            End If

            Dim stbParentInclude, strParent, strTbParent As String
            ' Active links in which this table and lot is the parent of a different table or lot.
            stbParentInclude = "select * from IncludeBill  where  tableno_parent='" & Replace(tb_name, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & Replace(tb_name, "'", "''") & "' or tablelot_child <> " & lot & ")"
            Dim tbParent As DataTable
            tbParent = New DataTable
            strTbParent = ""
            tbParent = ObjAcc.GetDataTable(stbParentInclude, "")
            If tbParent.Rows.Count > 0 Then
                For i As Integer = 0 To tbParent.Rows.Count - 1
                    If i = 0 Then
                        ' Each key is ID, child table and child lot as "_lot", with the lot omitted
                        ' when it is 0. For example, ID 7, table "A5", lot 0 gives '7A5'. This key has to
                        ' match the expression built in strParent.
                        strTbParent = "'" & tbParent.Rows(i)("ID") & tbParent.Rows(i)("tableno_child") & IIf((tbParent.Rows(i)("tablelot_child")) = 0, "", "_" & tbParent.Rows(i)("tablelot_child")) & "'"
                    Else
                        strTbParent = strTbParent & ",'" & tbParent.Rows(i)("ID") & tbParent.Rows(i)("tableno_child") & IIf((tbParent.Rows(i)("tablelot_child")) = 0, "", "_" & tbParent.Rows(i)("tablelot_child")) & "'"
                    End If
                Next
            End If
            If strTbParent <> "" Then
                ' For each open item, SQL builds a key from packbill_id (left out when 0) and
                ' ordbillto, with "_lotid" added unless the lot is 0. For example, 7, "A5" and lot
                ' 2 give '7A5_2'. These keys are matched against the IN list built from
                ' IncludeBill.
                strParent = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & strTbParent & " ) and ordstat not in ('จ่าย','ยกเลิก')"
                Dim intParent As Integer = 0
                intParent = ObjAcc.ExecScalar(strParent)
                ' Open child items remain, so the links are kept. Otherwise every active link
                ' where this table and lot is the child or the parent is set to 'C'.
                If intParent > 0 Then
                Else
                    Dim strUpdateInclude_child, strUpdateInclude_parent As String
                    strUpdateInclude_child = ""
                    strUpdateInclude_child = "Update IncludeBill set status = 'C' where  tableno_child='" & Replace(tb_name, "'", "''") & "' and tablelot_child = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strUpdateInclude_child)
                    strUpdateInclude_parent = ""
                    strUpdateInclude_parent = "Update IncludeBill set status = 'C' where  tableno_parent='" & Replace(tb_name, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(strUpdateInclude_parent)
                End If
            Else
                ' No other child is linked, so only the links where this table and lot is the
                ' parent are closed.
                Dim strUpdateInclude_parent As String
                strUpdateInclude_parent = ""
                strUpdateInclude_parent = "Update IncludeBill set status = 'C' where  tableno_parent='" & Replace(tb_name, "'", "''") & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(strUpdateInclude_parent)

            End If


            If ShareValue.open_cashdrawer = "Y" Then
                ObjAcc.open_cashdrawer()
            End If
            ' checkcustnum and the account entry run after the links are updated. The sales amount
            ' is t_total passed through CInt.
            checkcustnum()
            ObjAcc.CheckCat("ยอดขาย")
            ObjAcc.insert_account(CStr(CInt(Me.t_total.Text)), "ยอดขาย", "หมายเลขบิล :" + CStr(billid), "I")
            ' A receipt is queued only for a positive total. Receipt_Print takes precedence over
            ' Easy_Receipt_Print. Either way, the parameters are put on the queue of the instance
            ' returned by GetInstance rather than printed here.
            If CInt(Me.t_total.Text) > 0 Then
                If ShareValue.Receipt_Print = "Y" Then
                    If Me.t_total.Text <> "0" And Me.t_rtotal.Text <> "0" Then
                        m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance()
                        ' Every amount is passed through CInt. The service charge is sent as 0
                        ' unless SV_Charge is "Y".
                        m_MessageMonitorThread3.Enqueue(New ThreadParms_Receipt("ใบเสร็จ", _
                                                                            tb_name, _
                                                                            billid, _
                                                                            lot, _
                                                                            CInt(Me.t_bilbeforetotal.Text), _
                                                                            CInt(Me.t_disp.Text), CInt(Me.t_dispm.Text), CInt(Me.t_disc.Text), CInt(Me.t_total.Text), CInt(Me.t_rcash.Text), CInt(Me.t_rcreditcash.Text), CInt(Me.t_rgif.Text), Me.T_memid.Text, CInt(Me.t_rnet.Text), _
                                                                            CInt(IIf(ShareValue.SV_Charge = "Y", Me.t_sv.Text, 0)), _
                                                                            CInt(Me.t_vat.Text), ShareValue.Receipt_language, _
                                                                            ShareValue.Vat_Type, _
                                                                            ShareValue.Vat_cal, _
                                                                            ShareValue.SV_cal, _
                                                                            ShareValue.SV_Charge, CInt(ShareValue.Receipt_copy), CInt(Me.t_disp_amt.Text), CInt(Me.t_dispm_amt.Text)))
                    End If
                ElseIf ShareValue.Easy_Receipt_Print = "Y" Then
                    If Me.t_total.Text <> "0" And Me.t_rtotal.Text <> "0" Then
                        m_MessageMonitorThread = MessageMonitorThread2.GetInstance()
                        m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("ใบเสร็จอย่างง่าย",
                                        "จ่าย", billid, CInt(Me.t_disp.Text), _
                                        CInt(Me.t_disc.Text), 0, tb_name, lot, Me.T_memid.Text, CInt(Me.t_dispm.Text), _
                                        CInt(IIf(ShareValue.SV_Charge = "Y", Me.t_sv.Text, 0)),
                                        CInt(Me.t_vat.Text), CInt(ShareValue.Easy_Receipt_copy), ShareValue.Easy_Receipt_language, ShareValue.Vat_Type, tb_name, CInt(Me.t_bilbeforetotal.Text), CInt(Me.t_total.Text), CInt(Me.t_rcash.Text), CInt(Me.t_rcreditcash.Text), CInt(Me.t_rgif.Text), CInt(Me.t_rnet.Text), ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo_recep, CInt(Me.t_disp_amt.Text), CInt(Me.t_dispm_amt.Text), CInt(Me.debt_tbx1.Text), CInt(Me.dep_tbx1.Text), ""))

                    End If
                End If
            End If


            ' The table key uses the same "name_lot" form as the label, with the lot left out when
            ' it is 0. Table_frm is shown before this form closes.
            ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name & "_" & lot))
            Table_frm.Show()
            Me.Close()
        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Counts items still ordered at this table and lot that are neither paid nor cancelled. When
    ''' none remain, the open tbCustNum row for the pair is set to 'Close'.
    ''' </summary>
    Private Sub checkcustnum()
        Dim str As String
        str = "select count(*) from ordtrans where ordtableno = '" & Replace(tb_name, "'", "''") & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        Dim intRtn As String
        intRtn = ""
        intRtn = ObjAcc.ExecScalar(str)
        ' ExecScalar's result is held as a String and converted with CDbl before the comparison.
        If CDbl(intRtn) > 0 Then
        Else
            Dim strCustNum As String
            strCustNum = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & Replace(tb_name, "'", "''") & "' and Status =  'Open' "
            ObjAcc.ExecNonquery(strCustNum)
        End If


    End Sub

    ''' <summary>
    ''' Goes back to Order_frm without recording anything, passing the table as "name_lot" when lot
    ''' is not 0.
    ''' </summary>
    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_frm.tb_name = IIf(lot <> 0, tb_name & "_" & lot, tb_name)
        Order_frm.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' A click on a bill row loads that bill and restarts item paging at page 1. The header row,
    ''' index -1, is ignored.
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
    ''' A debtor name from dept_name is required first. Without one, the name box is cleared and the
    ''' debt box keeps its earlier value. SumMoney runs in both cases.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debt_btn.Click

        dept_name.ShowDialog()
        If dept_name.TextBox1.Text <> "" Then
            Me.TextBox1.Text = dept_name.TextBox1.Text
            casheir_calculator.Text = "ระบุจำนวนเงิน"
            casheir_calculator.type = "Cash"
            casheir_calculator.ShowDialog()
            If casheir_calculator.TextBox1.Text <> "" Then
                Me.debt_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            Else
                Me.debt_tbx1.Text = "0"
            End If
        Else
            Me.TextBox1.Text = ""
            MessageBox.Show("ไม่สามารถค้างชำระได้ เนื่องจากคุณไม่ได้ระบุชื่อผู้รับผิดชอบภาระหนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
        End If
        SumMoney()
    End Sub
    ''' <summary>
    ''' Deposit tender. It is handled like cash, and ClearRecieve clears it as well.
    ''' </summary>
    Private Sub dep_tbx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dep_btn.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.dep_tbx1.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            Me.dep_tbx1.Text = "0"
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' Handler wired to B_Cash. It sets the cash tender the same way as B_Cash_Click.
    ''' </summary>
    Private Sub B_Cash_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cash.Click
        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            Me.t_rcash.Text = "0"
        End If
        SumMoney()
    End Sub

    ''' <summary>
    ''' The card name recorded here follows the Prirolia_Shop setting, matching the label this
    ''' button was given in Cashsheir_Load.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        Me.t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            Me.t_rcreditno.Text = ""
        Else
            Me.t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            If ShareValue.Prirolia_Shop = "Y" Then
                credit_name = "SCB"
            Else
                credit_name = "American Express"
            End If
        Else
            Me.t_rcreditno.Text = ""
            Me.t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' The same card name is recorded whichever Prirolia_Shop setting is active.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculator.type = "CreditNo"
        Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
        Calculator.ShowDialog()
        Me.t_rcreditno.Text = ""
        If Calculator.TextBox1.Text = "0" Then
            Me.t_rcreditno.Text = ""
        Else
            Me.t_rcreditno.Text = Calculator.TextBox1.Text
        End If

        casheir_calculator.type = "CreditCash"
        casheir_calculator.Text = "ระบุจำนวนเงินที่จะจ่ายด้วยบัตรเครดิต"
        casheir_calculator.ShowDialog()
        If casheir_calculator.TextBox1.Text <> "" Then
            Me.t_rcreditcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
            If ShareValue.Prirolia_Shop = "Y" Then
                credit_name = "Master Card"
            Else
                credit_name = "Master Card"
            End If
        Else
            Me.t_rcreditno.Text = ""
            Me.t_rcreditcash.Text = "0"
            credit_name = ""
        End If
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Shows a message and records nothing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("ไม่เปิดให้ใช้งานฟังก์ชั่นนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
    End Sub
End Class
