''' <summary>
''' Runs the cashier screen that settles one table's open bill: it loads the table and lot's unpaid
''' bill, pages through its billed order lines, collects cash, card, voucher, debt and deposit
''' amounts, and on confirmation records the payment. Load calls BindBill, which calls SetValue to
''' set billid, and then BindOrder("Load") reads the orders for that billid, so the bill must be
''' bound before the orders. The tender handlers each refresh the received total and the balance
''' through SumMoney. B_Recieve_Click checks those totals, writes the payment and order status,
''' closes or keeps the table's split-lot, merge-link and customer-count records depending on what
''' stays unpaid, queues a receipt and returns to the table screen.
''' </summary>
Public Class Casheir1

#Region "Variable"
  Private m_MessageMonitorThread3 As MessageMonitorThread3
  Private m_MessageMonitorThread As MessageMonitorThread2
  Private Prapare_data As New Prepare_data.Prepare_datatoprint
  Private ObjAcc As New Manage.ManageCon
  Public tb_name As String
  Public lot As Integer
  ''' <summary>
  ''' Id of the bill being settled, set only by SetValue; LoadData and every payment query filter on
  ''' it, and zero blocks payment.
  ''' </summary>
  Private billid As Integer
  Public FlagClose As Boolean = False
  Public empid As Integer
  ''' <summary>
  ''' All billed order lines of the current bill; tb_bill_tmp holds only the slice for the visible
  ''' page and shares its column layout.
  ''' </summary>
  Private tb_bill As DataTable
  Private tb_bill_tmp As DataTable
  ''' <summary>
  ''' Page counter shown on Button18. min_ord and max_ord are the inclusive row range of tb_bill on
  ''' that page.
  ''' </summary>
  Public page_ord As Integer
  Public min_ord As Integer
  Public max_ord As Integer
  ''' <summary>
  ''' Card label stored with a card payment; it is empty when no card amount is entered.
  ''' </summary>
  Private credit_name As String
  Dim EngClass As New EngClass
#End Region

  Private Sub Cashsheir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If ShareValue.POS_language = "English" Then
      EngClass.CheckLang_Casheir1()
    End If

    ' When invoices are off, the VAT box is disabled and its text is forced to "0" after BindBill,
    ' because SetValue would otherwise fill it from the bill row.
    If ShareValue.show_invoice = "N" Then
      t_vat.ReadOnly = False
      t_vat.Enabled = False
      Label14.Enabled = False
    Else
      t_vat.Enabled = True
      Label14.Enabled = True
    End If

    t_disp_amt.Text = "0"
    t_dispm_amt.Text = "0"
    dep_tbx1.Text = "0"
    dep_tbx1.Text = "0"
    credit_name = ""
    FlagClose = False
    Call BindBill()
    Call BindOrder(Type:="Load")
    If ShareValue.show_invoice = "N" Then
      t_vat.Text = "0"
    End If

  End Sub


#Region "โหลด Bill ใบกำกับการในการชำระของ โต๊ะ"

  Public Sub BindBill()

    Dim tb As DataTable

    Dim strSql As String
    ' Picks only bills with an empty or null status for this table and lot; tb_name is quoted
    ' through SqlText, and lot is an integer so it needs no quoting.
    strSql = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc,memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount from billctrl where (bilstatus = '' or bilstatus is null) and biltblnm = '" & SqlText(tb_name) & "' and billtbllot = " & lot

    tb = ObjAcc.GetDataTable(strSql, "bill")

    If tb.Rows.Count > 0 Then
      DataGrid_Bill.DataSource = tb

      ' The first bill row fills the summary boxes and sets billid; with no open bill the form
      ' closes instead.
      Call SetValue(0)
    Else
      Me.Close()

    End If


  End Sub

#End Region

#Region "โหลด ข้อมูล ออเดอร์ "

  Public Sub LoadData()
    Dim tb As DataTable

    ' The inner join to fodmast drops order lines whose food id has no master row, and the order
    ' by ordid keeps paging stable.
    Dim strSql As String = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales from ordtrans a inner join fodmast b on a.ordfood = b.fodid  where ordbill = " & billid & " and a.ordstat = 'บิล' order by a.ordid "
    tb_bill = ObjAcc.GetDataTable(strSql, "")
    Call CreateTableTempOrder()
  End Sub
  Public Sub CreateTableTempOrder()
    'createtable
    tb_bill_tmp = New DataTable
    Dim iC As Integer
    Dim Dc As DataColumn
    For iC = 0 To tb_bill.Columns.Count - 1
      Dc = tb_bill.Columns(iC)
      Dim col As New DataColumn
      col.ColumnName = Dc.ColumnName
      col.DataType = Dc.DataType
      tb_bill_tmp.Columns.Add(col)
    Next
  End Sub
  Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)

    ' Clamps the requested range to the table: a negative start resets the range to the first
    ' page, and an end past the last row is cut back; with 25 rows and a range of 20 to 29, rows
    ' 20 to 24 are copied.
    tb_bill_tmp.Rows.Clear()

    If min < 0 Then
      min = 0
      min_ord = 0
      max_ord = ShareValue.CasheirPerPage - 1
    End If
    If max > (tb_bill.Rows.Count - 1) Then
      max = tb_bill.Rows.Count - 1
    End If


    Dim iR As Integer
    Dim Dr As DataRow
    For iR = min To max
      Dr = tb_bill.Rows(iR)
      Dim Dr_tmp As DataRow = tb_bill_tmp.NewRow()
      Dim iC As Integer
      For iC = 0 To tb_bill.Columns.Count - 1
        Dr_tmp(iC) = Dr(iC)
      Next
      tb_bill_tmp.Rows.Add(Dr_tmp)

    Next
  End Sub
  Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    Call BindOrder(Type:="Back")
  End Sub

  Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
    Call BindOrder(Type:="Next")
  End Sub
  ''' <summary>
  ''' Paging: with CasheirPerPage 10 and 25 rows, Load shows rows 0 to 9 as page 1, Next shows 10 to
  ''' 19 as page 2 and then 20 to 24 as page 3, and a further Next wraps to rows 0 to 9 with the
  ''' counter reset to 1.
  ''' </summary>
  Public Sub BindOrder(ByVal Type As String)


    If Type = "Load" Then
      page_ord = 0
      Call LoadData()
      min_ord = 0
      max_ord = ShareValue.CasheirPerPage - 1
      Call GetDataOrder(min_ord, max_ord)
    ElseIf Type = "Next" And max_ord < (tb_bill.Rows.Count - 1) Then

      min_ord = max_ord + 1
      max_ord = min_ord + ShareValue.CasheirPerPage - 1

      Call GetDataOrder(min_ord, max_ord)
    ElseIf Type = "Back" And min_ord > 0 Then
      min_ord = min_ord - ShareValue.CasheirPerPage
      max_ord = min_ord + ShareValue.CasheirPerPage - 1
      Call GetDataOrder(min_ord, max_ord)
    ElseIf Type = "Next" And max_ord >= (tb_bill.Rows.Count - 1) Then
      min_ord = 0
      max_ord = ShareValue.CasheirPerPage - 1

      Call GetDataOrder(min_ord, max_ord)
      page_ord = 0

    Else
      tb_bill_tmp.Rows.Clear()
    End If


    ' The counter changes only when the new page has rows; with an empty bill the grid is cleared
    ' and the page label blanked.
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
  Public Sub bindbilldata(ByVal tb_o As DataTable)
    ' Numbering starts at min_ord + 1 so the row numbers carry on across pages; on the second page
    ' of 10 they run from 11.
    Dim i As Integer = min_ord + 1
    Try
      DataGridView1.Rows.Clear()
      If tb_o.Rows.Count > 0 Then

        For j As Integer = 0 To tb_o.Rows.Count - 1

          DataGridView1.Rows.Add()

          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = i
          i = i + 1

          ' A line that came from another table or lot is shown as "item < table". "_lot" is
          ' appended when ordlot is not 0.
          If tb_o.Rows(j)("ordtableno") <> tb_name OrElse tb_o.Rows(j)("ordlot") <> lot Then

            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(j)("ordfnamesp") & " < " & tb_o.Rows(j)("ordtableno") & IIf(tb_o.Rows(j)("ordlot") = 0, "", "_" & tb_o.Rows(j)("ordlot"))
          ElseIf tb_o.Rows(j)("ordtableno") = tb_name AndAlso tb_o.Rows(j)("ordlot") = lot Then

            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(j)("ordfnamesp")

          ElseIf tb_o.Rows(j)("ordtableno") = tb_o.Rows(j)("ordbillto") AndAlso tb_o.Rows(j)("ordlot") = tb_o.Rows(j)("ordbillto_lotid") Then

            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(j)("ordfnamesp")
          Else
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(j)("ordfnamesp") & " < " & tb_o.Rows(j)("ordtableno") & IIf(tb_o.Rows(j)("ordlot") = 0, "", "_" & tb_o.Rows(j)("ordlot"))

          End If

          ' The tags carry hidden values with each grid row: a marker on the item cell, the food
          ' id on the price cell and the fodsusales value on the status cell.
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(j)("ordqty")
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(j)("ordprice")
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(j)("ordfood")
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(j)("ordid")
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(j)("ordstat")
          DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(j)("fodsusales")

        Next
        ' Moves the current cell to the last added row, which also scrolls the grid to it.
        DataGridView1.CurrentCell = DataGridView1.Item(1, DataGridView1.Rows.Count - 1)
      End If
    Catch ex As System.Exception
      MsgBox(ex.Message)
    End Try
  End Sub
#End Region

#Region "Sub"

  ''' <summary>
  ''' Doubles each single quote so a value can sit inside a quoted SQL literal; a'b becomes a''b.
  ''' </summary>
  Private Function SqlText(ByVal value As String) As String
    Return Replace(value, "'", "''")
  End Function

  ''' <summary>
  ''' Debt, deposit, the debtor name and the card name are reset with the tenders.
  ''' </summary>
  Public Sub ClearRecieve()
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

  Public Sub SetValue(ByVal idx As Integer)

    Call ClearRecieve()
    ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
    ' row that fails to convert does not leave the previous bill's values in them.
    t_dispm.Text = "0"
    T_memid.Text = "00000"
    t_vat.Text = "0"
    t_sv.Text = "0"


    ' The grid's column names differ from the SQL field names, so the cells are read by grid
    ' column name.
    billid = DataGrid_Bill.Rows(idx).Cells("billids").Value()
    ' The lot is appended only when it is nonzero; table A1 with lot 2 shows as A1_2.
    t_table.Text = DataGrid_Bill.Rows(idx).Cells("biltblnm").Value() & IIf(DataGrid_Bill.Rows(idx).Cells("billtbllot").Value() <> 0, "_" & DataGrid_Bill.Rows(idx).Cells("billtbllot").Value(), "")
    ' The "0,0.00" format groups thousands and keeps two integer digits, so 1234.5 shows as
    ' 1,234.50 and zero as 00.00.
    t_total.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("biltotal").Value()), "0,0.00")
    t_bilbeforetotal.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("bilbeforetotal").Value()), "0,0.00")
    t_disc.Text = Format(CDec(DataGrid_Bill.Rows(idx).Cells("bildiscountc").Value()), "0,0.00")
    t_disp.Text = CDec(DataGrid_Bill.Rows(idx).Cells("bildiscountp").Value())
    T_memid.Text = DataGrid_Bill.Rows(idx).Cells("memid").Value()
    t_dispm.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountpm").Value()
    t_vat.Text = DataGrid_Bill.Rows(idx).Cells("Column1").Value()
    t_sv.Text = DataGrid_Bill.Rows(idx).Cells("Column2").Value()
    t_disp_amt.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountp_amount").Value()
    t_dispm_amt.Text = DataGrid_Bill.Rows(idx).Cells("bildiscountpm_amount").Value()
  End Sub

  Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
    Call ClearRecieve()
  End Sub

  Public Function SumMoney() As Boolean

    ' Adds the five tenders; the balance is received minus bill total and is left unformatted, so
    ' 500 received on a 420.00 bill gives 80 as change.
    t_rtotal.Text = Format(CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text), "0,0.00")
    t_rnet.Text = CDec(t_rtotal.Text) - CDec(t_total.Text)
  End Function

#End Region

#Region "Round"
  Private Sub B_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    casheir_calculator.Text = "ระบุจำนวนเงิน"
    casheir_calculator.type = "Cash"
    casheir_calculator.ShowDialog()

    If casheir_calculator.TextBox1.Text <> "" Then
      t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
    Else
      t_rcash.Text = "0"
    End If

    Call SumMoney()
  End Sub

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
      credit_name = "KBANK"
    Else
      t_rcreditno.Text = ""
      t_rcreditcash.Text = "0"
      credit_name = ""
    End If

    Calculator.type = ""

    Call SumMoney()
  End Sub

  Private Sub B_Gif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Gif.Click
    casheir_calculator.Text = "ระบุจำนวนเงินของ Gift Voucher"
    casheir_calculator.type = "Gift"
    casheir_calculator.ShowDialog()

    If casheir_calculator.TextBox1.Text <> "" Then
      t_rgif.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
    Else
      t_rgif.Text = "0"
    End If

    Call SumMoney()
  End Sub

  Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click

    If billid <> 0 Then
      ' "0" is what ClearRecieve leaves in the received total, and "00.00" is how the formatted
      ' bill total shows zero, so a zero bill can be paid with nothing entered.
      If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
        MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
      ElseIf CDec(t_rnet.Text) < 0 Then
        MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
      ElseIf CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_total.Text) Then
        MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Else

        If billid <> 0 Then
          ' The stock movement and the payment record are written first; then every non-cancelled
          ' order line of the bill gets the paid status.
          Call ObjAcc.stock(billid, "out")
          ' CInt rounds the debt and deposit to whole numbers with halves going to even, so 420.50
          ' is passed as 420.
          Call ObjAcc.Bil_Buy(billid, CDec(t_rcash.Text), CDec(t_rcreditcash.Text), CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, empid, CInt(debt_tbx1.Text), CInt(dep_tbx1.Text), TextBox1.Text, credit_name)
          Call ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
        Else
          MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
          Exit Sub
        End If
        FlagClose = True

        Dim strSql As String
        ' Lists unpaid orders still billed to this table and lot, either directly or through an
        ' active merge link whose child orders carry the link id; when none are left the table's
        ' active split lot is marked closed.
        strSql = "select * from  (select * from tblmast )  A left join  ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน'  " & _
        "  union  SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat  FROM IncludeBill INNER JOIN" & _
                  " ordtrans  ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid)  AND (IncludeBill.ID = ordtrans.packbill_id)" & _
                  " AND (IncludeBill.tableno_child = ordtrans.ordbillto)  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" & _
                  " on A.tblname = B.ordbillto  where ordbillto = '" & SqlText(tb_name) & "'  and ordbillto_lotid = " & lot & ""
        Dim tb_check As New DataTable
        tb_check = ObjAcc.GetDataTable(strSql, "")

        If tb_check.Rows.Count = 0 Then
          Call ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tb_name) & "'  and Lotnum = " & lot & " and Lot_status = 'A'")
        End If


        ' Finds active merge links where this table and lot is the parent of some other table or
        ' lot.
        strSql = "select * from IncludeBill  where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H') and (tableno_child <> '" & SqlText(tb_name) & "' or tablelot_child <> " & lot & ")"
        Dim tb_chk As New DataTable
        Dim strSql2 As String = ""
        tb_chk = ObjAcc.GetDataTable(strSql, "")
        If tb_chk.Rows.Count > 0 Then

          For j As Integer = 0 To tb_chk.Rows.Count - 1
            If j = 0 Then
              ' Each key joins the link id, the child table and the child lot when nonzero, so
              ' link 7 with child B2 lot 1 gives '7B2_1'; the count query builds the same string
              ' from ordtrans.
              strSql2 = "'" & tb_chk.Rows(j)("ID") & tb_chk.Rows(j)("tableno_child") & IIf(tb_chk.Rows(j)("tablelot_child") = 0, "", "_" & tb_chk.Rows(j)("tablelot_child")) & "'"
            Else
              strSql2 = strSql2 & ",'" & tb_chk.Rows(j)("ID") & tb_chk.Rows(j)("tableno_child") & IIf(tb_chk.Rows(j)("tablelot_child") = 0, "", "_" & tb_chk.Rows(j)("tablelot_child")) & "'"
            End If
          Next

        End If


        If strSql2 <> "" Then
          Dim sql_tdc As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & strSql2 & " ) and ordstat not in ('จ่าย','ยกเลิก')"
          Dim cnttmp As Integer = 0
          cnttmp = CInt(ObjAcc.ExecScalar(sql_tdc))
          ' While any child order in these links is unpaid the links stay active; otherwise links
          ' where this table is child or parent are closed.
          If cnttmp > 0 Then
          Else

            Dim strSqlI As String = ""
            strSqlI = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tb_name) & "' and tablelot_child = " & lot & " and status in ('A','H')"
            Call ObjAcc.ExecNonquery(strSqlI)

            Dim strSqlI2 As String = ""
            strSqlI2 = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
            Call ObjAcc.ExecNonquery(strSqlI2)

          End If

        Else

          ' With no child links, only the links where this table and lot is the parent are closed.
          Dim strSqla As String = ""
          strSqla = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
          Call ObjAcc.ExecNonquery(strSqla)

        End If

        If ShareValue.open_cashdrawer = "Y" Then
          ObjAcc.open_cashdrawer()

        End If

        ' Runs after the orders are marked paid, so the count it reads reflects this payment.
        Call checkcustnum()

        Call ObjAcc.CheckCat("ยอดขาย")
        ' Ensures the sales category exists, then books the bill total, rounded by CInt, as an
        ' income entry that names the bill id.
        Call ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")

        If CInt(t_total.Text) > 0 Then
          ' The full receipt has priority; the simple receipt is queued only when the full receipt
          ' is off. The service charge is passed only when SV_Charge is "Y", otherwise 0.
          If ShareValue.Receipt_Print = "Y" Then
            If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
              ' Receipt jobs are queued on the shared instance returned by GetInstance rather than
              ' printed from this handler.
              m_MessageMonitorThread3 = MessageMonitorThread3.GetInstance
              m_MessageMonitorThread3.Enqueue(New ThreadParms_Receipt("ใบเสร็จ", tb_name, billid, lot, CInt(t_bilbeforetotal.Text), CInt(t_disp.Text), CInt(t_dispm.Text), CInt(t_disc.Text), CInt(t_total.Text), CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), T_memid.Text, CInt(t_rnet.Text), CInt(IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), ShareValue.Receipt_language, ShareValue.Vat_Type, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, CInt(ShareValue.Receipt_copy), CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text)))
            End If

          ElseIf ShareValue.Easy_Receipt_Print = "Y" Then
            If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
              m_MessageMonitorThread = MessageMonitorThread2.GetInstance
              m_MessageMonitorThread.Enqueue(New ThreadParms_Bill("ใบเสร็จอย่างง่าย", "จ่าย", billid, CInt(t_disp.Text), CInt(t_disc.Text), 0, tb_name, lot, T_memid.Text, CInt(t_dispm.Text), CInt(IIf(ShareValue.SV_Charge = "Y", t_sv.Text, 0)), CInt(t_vat.Text), CInt(ShareValue.Easy_Receipt_copy), ShareValue.Easy_Receipt_language, ShareValue.Vat_Type, tb_name, CInt(t_bilbeforetotal.Text), CInt(t_total.Text), CInt(t_rcash.Text), CInt(t_rcreditcash.Text), CInt(t_rgif.Text), CInt(t_rnet.Text), ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.PrintLogo_recep, CInt(t_disp_amt.Text), CInt(t_dispm_amt.Text), CInt(debt_tbx1.Text), CInt(dep_tbx1.Text), ""))

            End If
          End If
        End If


        ' The table is closed under the same name-and-lot key used elsewhere, such as A1_2, before
        ' the table screen is shown.
        ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name & "_" & lot))
        Table_frm.Show()
        Me.Close()
      End If
    Else
      MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End If

  End Sub
  Private Sub checkcustnum()

    Dim sqla As String
    Dim tbc As String
    ' Counts lines still unpaid and not cancelled that were ordered at this table and lot, matched
    ' by order table rather than by bill-to table.
    sqla = "select count(*) from ordtrans where ordtableno = '" & SqlText(tb_name) & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
    tbc = ""

    tbc = ObjAcc.ExecScalar(sqla)


    ' While such lines remain, the table's customer-count record stays open; otherwise the open
    ' record is closed.
    If tbc > 0 Then
      Exit Sub
    End If


    Dim sqlC As String

    sqlC = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & SqlText(tb_name) & "' and Status =  'Open' "

    Call ObjAcc.ExecNonquery(sqlC)

  End Sub
  Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click

    ' Returns to ordering for the same table, passing the name with the lot appended when the lot
    ' is nonzero.
    Order_frm.tb_name = IIf(lot <> 0, tb_name & "_" & lot, tb_name)
    Order_frm.Show()
    Me.Close()

  End Sub
#End Region

  Private Sub DataGrid_Bill_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_Bill.CellClick
    ' Header clicks give row index -1 and are ignored. SetValue must run first because it sets the
    ' billid that the reload uses.
    If e.RowIndex <> -1 Then
      SetValue(e.RowIndex)
      Call BindOrder(Type:="Load")
    End If
  End Sub

  Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debt_btn.Click

    ' A debt amount is asked for only after a debtor name is given; the name is kept in TextBox1
    ' and passed with the payment.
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
      ' Without a name the debtor box is cleared and a message shown; any debt amount already
      ' entered stays in the debt total.
      TextBox1.Text = ""
      MessageBox.Show("ไม่สามารถค้างชำระได้ เนื่องจากคุณไม่ได้ระบุชื่อผู้รับผิดชอบภาระหนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)

    End If


    Call SumMoney()

  End Sub

  ''' <summary>
  ''' The deposit amount is entered with the same cash-type calculator and counts toward the
  ''' received total like any other tender.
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
    Call SumMoney()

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

    Call SumMoney()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    ' Same card flow as the other card buttons except for the label stored in credit_name.
    Calculator.type = "CreditNo"
    Calculator.Text = "ระบุหมายเลขบัตรเครดิต 16 หลัก"
    Calculator.ShowDialog()
    t_rcreditno.Text = ""

    ' The number dialog returns "0" when nothing is typed, which is stored as an empty card
    ' number.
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
      credit_name = "SCB"
    Else
      t_rcreditno.Text = ""
      t_rcreditcash.Text = "0"
      credit_name = ""
    End If

    ' The calculator's type is cleared after use; the next card button sets it again.
    Calculator.type = ""

    Call SumMoney()
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Same card flow again, storing its own label in credit_name when an amount is entered.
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
    Call SumMoney()
  End Sub
End Class
