' Runs the cashier screen that takes payment for the open bill of one table and lot. On load it
' reads the unsettled billctrl rows for tb_name and lot into DataGrid_Bill, copies the first row
' into the total and discount boxes through SetValue, then loads that bill's order lines and shows
' them a page at a time through BindOrder, GetDataOrder and bindbilldata. Each payment button
' fills one amount box from a dialog form and calls SumMoney to recompute the amount received and
' the change. B_Recieve_Click checks the amounts, records the payment through ManageCon, marks the
' orders paid, updates tblsplit, IncludeBill and tbCustNum when nothing stays open, queues the
' receipt and returns to the table form. The caller must set tb_name, lot and empid before the
' form loads, because the queries and the payment record use them.
Option Explicit On
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Public Class Casheir1600
    ''' <summary>
    ''' Print queue taken from MessageMonitorThread3.GetInstance when a full receipt is printed
    ''' after payment.
    ''' </summary>
    Private m_MessageMonitorThread3 As MessageMonitorThread3
    Private m_MessageMonitorThread As MessageMonitorThread2
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Table name set by the caller. Every query filters on it, always passed through SqlText.
    ''' </summary>
    Public tb_name As String
    ''' <summary>
    ''' Lot of the table. Zero means no lot, so no "_lot" suffix is added to displayed or stored
    ''' table keys.
    ''' </summary>
    Public lot As Integer
    ''' <summary>
    ''' Bill being paid, set by SetValue from the selected bill row and read by LoadData. Payment is
    ''' refused while it is zero.
    ''' </summary>
    Dim billid As Integer
    ''' <summary>
    ''' Set to True once B_Recieve_Click has recorded the payment.
    ''' </summary>
    Public FlagClose As Boolean = False
    Public empid As Integer
    ''' <summary>
    ''' Every billed order line of the current bill, in ordid order. Paging reads rows from it by
    ''' position.
    ''' </summary>
    Dim tb_bill As DataTable
    ''' <summary>
    ''' Holds the current page only. It has the same columns as tb_bill so rows can be copied across
    ''' by ordinal.
    ''' </summary>
    Dim tb_bill_tmp As DataTable
    ''' <summary>
    ''' One-based page number shown on Button18.
    ''' </summary>
    Public page_ord As Integer
    ''' <summary>
    ''' Zero-based, inclusive row range of tb_bill on the current page. max_ord may point past the
    ''' last row, because GetDataOrder clamps only its own copy.
    ''' </summary>
    Public min_ord As Integer
    Public max_ord As Integer
    ''' <summary>
    ''' Card label passed to Bil_Buy. It is blank when no card amount is set.
    ''' </summary>
    Dim credit_name As String

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: A'1 becomes
    ''' A''1. Integer values such as lot and billid are joined to the SQL directly.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Dim EngClass As New EngClass
    ''' <summary>
    ''' BindBill must run before BindOrder, because BindBill sets billid through SetValue and
    ''' BindOrder loads the lines of that bill.
    ''' </summary>
    Private Sub Cashsheir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Casheir1600()
        End If
        If ShareValue.show_invoice = "N" Then
            t_vat.ReadOnly = False
            t_vat.Enabled = False
            Label14.Enabled = False
        Else
            t_vat.Enabled = True
            Label14.Enabled = True
        End If

        ' Relabels the three card buttons. Their click handlers set credit_name from the same
        ' Prirolia_Shop setting.
        If ShareValue.Prirolia_Shop = "N" Then
            Button2.Text = "American Express"
            B_Credit.Text = "VISA Card"
            Button1.Text = "Master Card"

            Button2.Image = My.Resources.american_express
            Button2.ImageAlign = ContentAlignment.BottomCenter

            B_Credit.Image = My.Resources.visa
            B_Credit.ImageAlign = ContentAlignment.BottomCenter
        End If

        ' Amount boxes start at "0" because SumMoney and the payment checks run CDec on them.
        t_disp_amt.Text = "0"
        t_dispm_amt.Text = "0"
        dep_tbx1.Text = "0"

        dep_tbx1.Text = "0"
        credit_name = ""
        FlagClose = False

        Call BindBill()
        Call BindOrder("Load")
        If ShareValue.show_invoice = "N" Then t_vat.Text = "0"
    End Sub

    ''' <summary>
    ''' Loads unsettled bills, meaning bilstatus is empty or null, for this table and lot. If any
    ''' exist it shows them and selects the first; if none exist it closes the form.
    ''' </summary>
    Public Sub BindBill()
        Dim sql As String = "select billid,biltblnm,billtbllot,bilbeforetotal,biltotal,bildiscountp,bildiscountc," & _
        "memid,bildiscountpm,Vateexc,ServiceCharge,bildiscountp_amount,bildiscountpm_amount from billctrl " & _
        "where (bilstatus = '' or bilstatus is null) and biltblnm = '" & SqlText(Me.tb_name) & "' and billtbllot = " & lot
        Dim tb_billctrl As DataTable = ObjAcc.GetDataTable(sql, "bill")

        If tb_billctrl.Rows.Count > 0 Then
            DataGrid_Bill.DataSource = tb_billctrl
            Call SetValue(0)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the lines of billid whose status is 'บิล', joined to fodmast for fodsusales. The ordid
    ''' order keeps page slices stable between calls.
    ''' </summary>
    Public Sub LoadData()
        Dim sql3 As String = "select a.ordid,a.ordfood,a.ordfnamesp,a.ordqty,a.ordprice,a.ordstat,a.ordtableno,a.ordlot,a.ordbillto,a.ordbillto_lotid,b.fodsusales" & _
         " from ordtrans a inner join fodmast b on a.ordfood = b.fodid " & _
         " where ordbill = " & billid & " and a.ordstat = 'บิล' order by a.ordid "
        tb_bill = ObjAcc.GetDataTable(sql3, "")
        ' Must follow every load, because the page table copies tb_bill's columns.
        Call CreateTableTempOrder()


    End Sub
    ''' <summary>
    ''' Copies only column names and types, with no rows or constraints, so GetDataOrder can copy
    ''' values by column index.
    ''' </summary>
    Public Sub CreateTableTempOrder()
        Dim tb_tmp As New DataTable


        For i As Integer = 0 To tb_bill.Columns.Count - 1
            Dim Column As DataColumn = tb_bill.Columns(i)
            Dim newColumn As New DataColumn()
            newColumn.ColumnName = Column.ColumnName
            newColumn.DataType = Column.DataType
            tb_tmp.Columns.Add(newColumn)
        Next
        tb_bill_tmp = tb_tmp
    End Sub
    ''' <summary>
    ''' Refills tb_bill_tmp with tb_bill rows min through max, inclusive.
    ''' </summary>
    Public Sub GetDataOrder(ByVal min As Integer, ByVal max As Integer)

        tb_bill_tmp.Rows.Clear()

        ' A negative start resets to the first page and moves min_ord and max_ord back to it as
        ' well.
        If min < 0 Then
            min = 0
            min_ord = 0
            max_ord = ShareValue.CasheirPerPage - 1
        End If
        ' Clamps the end to the last row, so the last page can be short. With 12 rows and 5 per
        ' page, the third page asks for 10..14 and copies 10..11. With no rows, max becomes -1 and
        ' nothing is copied.
        If max > tb_bill.Rows.Count - 1 Then
            max = tb_bill.Rows.Count - 1
        End If

        For i As Integer = min To max

            Dim OldRow As DataRow = tb_bill.Rows(i)
            Dim newRow As DataRow = tb_bill_tmp.NewRow
            ' Copy data from old row to new row
            For ii As Integer = 0 To tb_bill.Columns.Count - 1
                ' Copies by ordinal, which relies on CreateTableTempOrder keeping tb_bill's column
                ' order.
                newRow(ii) = OldRow(ii)
            Next

            ' เพิ่ม row ใหม่เข้าไปสู่ตาราง
            tb_bill_tmp.Rows.Add(newRow)
        Next i
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BindOrder("Back")
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        BindOrder("Next")
    End Sub
    ''' <summary>
    ''' Type is "Load", "Next" or "Back". With 12 rows and 5 per page: Load shows 0..4 as page 1,
    ''' Next shows 5..9 as page 2, and Next again shows 10..14, clamped, as page 3. A further Next
    ''' wraps to 0..4 as page 1. Back on the first page falls to the Else branch: the page table is
    ''' emptied but the grid is not rebound, so the grid keeps its rows and the page number does not
    ''' change.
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
            min_ord = min_ord - _
            ShareValue.CasheirPerPage
            max_ord = min_ord + ShareValue.CasheirPerPage - 1
            Call GetDataOrder(min_ord, max_ord)
        ElseIf Type = "Next" And max_ord >= tb_bill.Rows.Count - 1 Then
            min_ord = 0
            max_ord = _
             ShareValue.CasheirPerPage - _
             1
            Call GetDataOrder(min_ord, max_ord)
            ' Reset to zero so that the increment below makes the wrapped page number 1.
            page_ord = 0
        Else
            tb_bill_tmp.Rows.Clear()
        End If


        ' Load and Next count the page up and Back counts it down, but only when the new page has
        ' rows.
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
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from one page of order lines. Numbering continues from min_ord, so
    ''' page 2 at 5 per page starts at 6. The food id goes into g_price.Tag and fodsusales into
    ''' g_stat.Tag.
    ''' </summary>
    Public Sub bindbilldata(ByVal tb_o As DataTable)

        Dim index As Integer = min_ord + 1

        Try
            DataGridView1.Rows.Clear()

            If tb_o.Rows.Count > 0 Then
                For i As Integer = 0 To tb_o.Rows.Count - 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_Index").Value = index
                    index = index + 1
                    ' Orders from another table or lot get " < table" added. The lot suffix
                    ' appears only when ordlot is not zero.
                    If tb_o.Rows(i)("ordtableno") <> tb_name OrElse (tb_o.Rows(i)("ordlot") <> lot) Then
                        ' For example, an order from table A3, lot 2, shows as "name < A3_2", and
                        ' the same table with lot 0 shows as "name < A3".
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    ElseIf (tb_o.Rows(i)("ordtableno") = tb_name AndAlso (tb_o.Rows(i)("ordlot") = lot)) Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                    ElseIf tb_o.Rows(i)("ordtableno") = tb_o.Rows(i)("ordbillto") AndAlso tb_o.Rows(i)("ordlot") = tb_o.Rows(i)("ordbillto_lotid") Then
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp")
                    Else
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Value = tb_o.Rows(i)("ordfnamesp") & " < " & tb_o.Rows(i)("ordtableno") & IIf(tb_o.Rows(i)("ordlot") = 0, "", "_" & tb_o.Rows(i)("ordlot"))
                    End If

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_list").Tag = "Y"

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_qty").Value = tb_o.Rows(i)("ordqty")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Value = tb_o.Rows(i)("ordprice")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_price").Tag = tb_o.Rows(i)("ordfood")

                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_ordid").Value = tb_o.Rows(i)("ordid")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Value = tb_o.Rows(i)("ordstat")
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("g_stat").Tag = tb_o.Rows(i)("fodsusales")

                Next


                ' Selects column 1 of the last row added.
                DataGridView1.CurrentCell = DataGridView1(1, DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
            ' Errors while filling the grid are shown in a message box instead of being raised to
            ' the caller.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Also resets debt_tbx1, dep_tbx1, TextBox1 and credit_name, so Clear removes debt, deposit
    ''' and the debtor name too.
    ''' </summary>
    Public Sub ClearRecieve()

        ' Zeros are written as "0" instead of blank text, so that SumMoney's CDec calls can parse
        ' every box.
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
    ''' Loads bill row idx from DataGrid_Bill into the display boxes and sets billid. Callers run
    ''' BindOrder("Load") afterwards to show that bill's lines. Cells are read by grid column name,
    ''' so renaming a grid column breaks this method.
    ''' </summary>
    Public Sub SetValue(ByVal idx As Integer)
        Call ClearRecieve()
        ' ClearRecieve leaves these four alone. They are reset here before the row is read, so a
        ' row that fails to convert does not leave the previous bill's values in them.
        t_dispm.Text = "0"
        T_memid.Text = "00000"
        t_vat.Text = "0"
        t_sv.Text = "0"

        billid = DataGrid_Bill.Rows(idx).Cells("billids").Value
        ' Builds the table label: A3 with lot 2 gives "A3_2", and lot 0 gives just "A3".
        t_table.Text = DataGrid_Bill.Rows(idx).Cells("biltblnm").Value & IIf(DataGrid_Bill.Rows(idx).Cells("billtbllot").Value <> 0, "_" & DataGrid_Bill.Rows(idx).Cells("billtbllot").Value, "")
        ' Format "0,0.00" adds group separators and two decimals: 1234.5 becomes "1,234.50".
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
    ''' Received total is cash + card + voucher + debt + deposit, and t_rnet is that total minus the
    ''' bill. Example: a bill of 850.00 paid with 1,000 cash gives t_rtotal "1,000.00" and t_rnet
    ''' 150. A negative t_rnet means the payment is short.
    ''' </summary>
    Public Function SumMoney() As Boolean
        t_rtotal.Text = Format(CDec(t_rcash.Text) + CDec(t_rcreditcash.Text) + _
                               CDec(t_rgif.Text) + CDec(debt_tbx1.Text) + CDec(dep_tbx1.Text), "0,0.00")
        t_rnet.Text = CDec(t_rtotal.Text) - CDec(t_total.Text)
    End Function

    Private Sub B_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        casheir_calculator.Text = "ระบุจำนวนเงิน"
        casheir_calculator.type = "Cash"
        casheir_calculator.ShowDialog()
        ' An empty dialog result sets the cash to zero instead of keeping the earlier amount.
        If casheir_calculator.TextBox1.Text <> "" Then
            t_rcash.Text = Format(CDec(casheir_calculator.TextBox1.Text), "0,0.00")
        Else
            t_rcash.Text = "0"
        End If

        SumMoney()

    End Sub

    ''' <summary>
    ''' Asks first for the card number, then for the card amount. A number of "0" is stored as no
    ''' number.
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
            ' credit_name matches the label that Load gave this button for the same Prirolia_Shop
            ' setting.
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
        ' Resets the dialog's mode so later users of Calculator do not start in card-number mode.
        Calculator.type = ""
        SumMoney()
    End Sub

    ''' <summary>
    ''' Voucher amount works like cash: an empty result sets it to zero, and SumMoney is run
    ''' afterwards.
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
    ''' Records payment for billid in three checks, then writes. It refuses when nothing is
    ''' received, when the received total is short, and when card, voucher, deposit and debt
    ''' together exceed the bill.
    ''' </summary>
    Private Sub B_Recieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Recieve.Click

        If billid <> 0 Then

            If t_rtotal.Text = "0" AndAlso t_total.Text <> "00.00" Then
                MessageBox.Show("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CDec(t_rnet.Text) < 0 Then
                MessageBox.Show("ยอดเงินรับมา ไม่พอชำระค่าอาหาร!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only cash can give change. With a bill of 500 and a card amount of 600, the payment
            ' is refused even though t_rnet is 100. A card amount of 300 plus 500 cash is
            ' accepted, with 300 change.
            If CDec(t_rcreditcash.Text) + CDec(t_rgif.Text) + CDec(dep_tbx1.Text) + CDec(debt_tbx1.Text) > CDec(t_total.Text) Then
                MessageBox.Show("กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต คูปอง หนี้ และ มัดจำ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If billid <> 0 Then
                ' Runs the stock update, then the payment record, then marks every non-cancelled
                ' line of the bill 'จ่าย', including lines billed here from other tables.
                ObjAcc.stock(billid, "out")
                ObjAcc.Bil_Buy(billid, CDec(t_rcash.Text), CDec(t_rcreditcash.Text), CDec(t_rgif.Text), CDec(t_rnet.Text), t_rcreditno.Text, Me.empid, debt_tbx1.Text, dep_tbx1.Text, TextBox1.Text, credit_name)

                ObjAcc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
            Else
                MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            FlagClose = True
            ' Looks for lines still open (neither 'ยกเลิก' nor 'จ่าย') that are billed to this
            ' table and lot. It checks lines billed here directly and lines from a merged child
            ' bill in IncludeBill with status A or H whose parent is this table and lot.
            Dim sql As String = "select * from  (select * from tblmast )  A left join " & _
                          " ( SELECT  ordtrans.ordbillto, ordtrans.ordbillto_lotid ,ordstat" & _
                          "   FROM ordtrans where ordstat  Not In ('ยกเลิก','จ่าย')  and isnull(memo2,'') <> 'รวมบิลกลับก่อน' " & _
                          "   union " & _
                          " SELECT   IncludeBill.tableno_parent, IncludeBill.tablelot_parent ,ordstat " & _
                          " FROM IncludeBill INNER JOIN ordtrans " & _
                          " ON (IncludeBill.tablelot_child = ordtrans.ordbillto_lotid) " & _
                          " AND (IncludeBill.ID = ordtrans.packbill_id) AND (IncludeBill.tableno_child = ordtrans.ordbillto)" & _
                          "  where  IncludeBill.status in ('A','H') and ordstat  Not In ('ยกเลิก','จ่าย')) B" & _
                          " on A.tblname = B.ordbillto  where ordbillto = '" & SqlText(tb_name) & "'" & _
                          "  and ordbillto_lotid = " & lot & ""
            Dim tb_tmp As New DataTable
            tb_tmp = ObjAcc.GetDataTable(sql, "")

            ' When nothing stays open, the tblsplit row for this lot moves from status 'A' to 'D'.
            If tb_tmp.Rows.Count = 0 Then
                ObjAcc.ExecNonquery("UPDATE tblsplit SET Lot_status = 'D' where Lot_tblname = '" & SqlText(tb_name) & "'  and Lotnum = " & lot & " and Lot_status = 'A'")


            End If
            ' Finds the other tables merged into this one as children, excluding this table and
            ' lot itself.
            Dim sql2 As String = "select * from IncludeBill " & _
                                  " where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')" & _
                                  " and (tableno_child <> '" & SqlText(tb_name) & "' or tablelot_child <> " & lot & ")"


            Dim tb_tmp2 As New DataTable
            Dim str_incid As String = ""
            tb_tmp2 = ObjAcc.GetDataTable(sql2, "")

            If tb_tmp2.Rows.Count > 0 Then

                For i As Integer = 0 To tb_tmp2.Rows.Count - 1
                    If i = 0 Then
                        str_incid = "'" & SqlText(tb_tmp2.Rows(i)("ID") & tb_tmp2.Rows(i)("tableno_child") & IIf(tb_tmp2.Rows(i)("tablelot_child") = 0, "", "_" & tb_tmp2.Rows(i)("tablelot_child"))) & "'"
                    Else
                        str_incid = str_incid & ",'" & SqlText(tb_tmp2.Rows(i)("ID") & tb_tmp2.Rows(i)("tableno_child") & IIf(tb_tmp2.Rows(i)("tablelot_child") = 0, "", "_" & tb_tmp2.Rows(i)("tablelot_child"))) & "'"
                    End If
                Next
            End If
            If str_incid <> "" Then
                Dim sql_inccnt As String = "select count(*) from ordtrans where CASE WHEN packbill_id <> 0 THEN  cast(packbill_id as varchar) else cast('' as varchar) end + CASE WHEN ordbillto_lotid = 0 THEN ordbillto ELSE  ordbillto+'_'+cast(ordbillto_lotid as varchar) END in ( " & str_incid & " ) and ordstat not in ('จ่าย','ยกเลิก')"
                Dim inccnt As Integer = 0
                inccnt = ObjAcc.ExecScalar(sql_inccnt)
                ' If any merged child still has open lines, IncludeBill is left as it is.
                ' Otherwise the links where this table is the child and where it is the parent are
                ' both set to 'C'.
                If inccnt > 0 Then
                    '' จ่ายแล้วยังมีให้จ่าย
                Else
                    Dim sql3 As String = ""
                    sql3 = "Update IncludeBill set status = 'C' where  tableno_child='" & SqlText(tb_name) & "' and tablelot_child = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(sql3)
                    Dim sql31 As String = ""
                    sql31 = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                    ObjAcc.ExecNonquery(sql31)


                End If

            Else
                ' With no other children, only the links where this table is the parent are set to
                ' 'C'.
                Dim sql32 As String = ""
                sql32 = "Update IncludeBill set status = 'C' where  tableno_parent='" & SqlText(tb_name) & "' and tablelot_parent = " & lot & " and status in ('A','H')"
                ObjAcc.ExecNonquery(sql32)
            End If

            If ShareValue.open_cashdrawer = "Y" Then
                ObjAcc.open_cashdrawer()

            End If
            checkcustnum()

            ObjAcc.CheckCat("ยอดขาย")
            ObjAcc.insert_account(CInt(t_total.Text), "ยอดขาย", "หมายเลขบิล :" & billid, "I")

            ' Prints only for a bill above zero. The full receipt takes priority over the simple
            ' one. The service charge is passed as 0 unless SV_Charge is "Y". Each job is placed
            ' on a queue from GetInstance, and the form goes on to close right after that.
            If CInt(t_total.Text) > 0 Then
                If ShareValue.Receipt_Print = "Y" Then
                    If t_total.Text <> "0" AndAlso t_rtotal.Text <> "0" Then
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

            ' Closes the table under the same key format, such as "A3_2", or just "A3" for lot 0.
            ' The form then returns to the table screen.
            ObjAcc.close_table(IIf(lot = 0, tb_name, tb_name & "_" & lot))
            Table_frm.Show()
            Me.Close()

        Else
            MessageBox.Show("Bill ID มีค่าเป็น 0 โปรดติดต่อเจ้าหน้าที่ระบบ", "Melmevik POS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Counts open lines by ordtableno, the table where each order was placed. Only when the count
    ''' is zero does it set this table and lot's 'Open' tbCustNum row to 'Close'.
    ''' </summary>
    Private Sub checkcustnum()
        Dim sql As String
        Dim numord As String = ""
        sql = "select count(*) from ordtrans where ordtableno = '" & SqlText(tb_name) & "' and ordlot = " & lot & " and ordstat not in ('จ่าย','ยกเลิก') "
        numord = ObjAcc.ExecScalar(sql)
        If numord > 0 Then Exit Sub

        Dim sqlstr As String = "Update tbCustNum set  status = 'Close' where tablelot = " & lot & " and tablename   = '" & SqlText(tb_name) & "' and Status =  'Open' "
        ObjAcc.ExecNonquery(sqlstr)
    End Sub

    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Order_frm.tb_name = IIf(lot <> 0, Me.tb_name & "_" & Me.lot, Me.tb_name)
        Order_frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Header clicks have RowIndex -1 and are ignored. SetValue runs first so that BindOrder loads
    ''' the newly selected bill.
    ''' </summary>
    Private Sub DataGrid_Bill_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_Bill.CellClick
        If e.RowIndex <> -1 Then

            Call SetValue(e.RowIndex)
            Call BindOrder("Load")

        End If
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' Asks for the debtor's name first. An amount is taken only when a name is given, and the name
    ''' goes into TextBox1, which is passed to Bil_Buy.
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
    ''' Deposit amount, handled the same way as cash. It counts toward the received total but gives
    ''' no change.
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
    ''' Cash amount from the dialog. An empty result sets it to zero before the totals are
    ''' recomputed.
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
    ''' Same two-step flow as B_Credit_Click, setting credit_name from Prirolia_Shop to match this
    ''' button's label.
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
    ''' Same two-step card flow as B_Credit_Click.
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

            ' This button sets the same credit_name whatever the Prirolia_Shop setting.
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
    ''' Only shows a message; it takes no action.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("ไม่เปิดให้ใช้งานฟังก์ชั่นนี้", "ผลการตรวจสอบ", MessageBoxButtons.OK)
    End Sub
End Class
