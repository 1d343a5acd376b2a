' Builds the customer receipt for one bill as a list of semicolon-delimited records and sends it
' to the printer registered for bills. Work_Process copies the bill totals from the work item and
' reads the current shop's details and the bill's stored service and VAT amounts. It then adds a
' header record starting with "1", followed by one record starting with "3" for each amount line
' that applies. Receipt_lang "T" selects the Thai labels and shop columns; any other value selects
' English. The record list is an instance field that is cleared at the start of each run and again
' once the receipt is printed or skipped.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports POS_Restaurant.Manage

''' <summary>
''' Runs as a ThreadWorker over a ThreadParms_Receipt. The work item and optional reset event given
''' to the constructor go straight to the base class, and Work_Process reads the work item through
''' WorkItem.
''' </summary>
Public Class Receipt_ThreadWorker
    Inherits ThreadWorker(Of ThreadParms_Receipt)

    Private DataModel As ThreadParms_Receipt
    Private objacc As New Manage.ManageCon
    Private ObjGen As New General
    ''' <summary>
    ''' Holds one string per receipt line in print order, with the header first. Because it is a
    ''' field, Work_Process clears it before building a new receipt.
    ''' </summary>
    Private receipt_arraylist As New ArrayList
    Private objprint As New Manage_kitchen.Print_Ticket
    Public Sub New(ByVal WorkItem As ThreadParms_Receipt, Optional ByRef ResetEvent As ManualResetEvent = Nothing)
        MyBase.New(WorkItem, ResetEvent)
    End Sub

    Protected Overrides Sub Work_Process()
        Dim tb_name As String
        Dim billid, lot, i, printer As Integer
        Dim printdata, sql, Storeinfo As String
        ' The amounts are held as Integer, so formatting them with "#,##0.00" always shows .00.
        ' Only the stored Vat_Value and SV_value read later can carry fractions onto the paper.
        Dim t_bilbeforetotal, t_disc, t_dispm, t_disp, t_total, t_rcash, t_rcreditcash, t_rgif, t_rnet, vat_per, numof_copy, service_per As Integer
        Dim T_memid, vat_type, vat_cal, sv_cal, sv_charge As String
        Dim v_shopname As String

        tb_name = WorkItem.tb_name
        billid = WorkItem.Billid
        lot = WorkItem.lot
        t_bilbeforetotal = WorkItem.t_bilbeforetotal
        t_disp = WorkItem.t_disp
        t_dispm = WorkItem.t_dispm
        t_disc = WorkItem.t_disc
        t_total = WorkItem.t_total
        t_rcash = WorkItem.t_rcash
        t_rcreditcash = WorkItem.t_rcreditcash
        t_rgif = WorkItem.t_rgif
        T_memid = WorkItem.T_memid
        t_rnet = WorkItem.t_rnet
        service_per = WorkItem.sv_percent
        vat_per = WorkItem.vat_percent
        v_shopname = WorkItem.Receipt_lang
        vat_type = WorkItem.Vat_Type
        vat_cal = WorkItem.Vat_cal
        sv_cal = WorkItem.SV_cal
        sv_charge = WorkItem.SV_Charge

        numof_copy = WorkItem.numof_copy
        receipt_arraylist.Clear()

        printdata = ""
        Storeinfo = ""
        printer = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")
        ' Uses printer id 0 when the lookup yields DBNull.
        printer = IIf(IsDBNull(printer), 0, printer)
        sql = "select * from Shop_detail where current_shop = 'Y'"
        Dim DTStoreP As New DataTable
        DTStoreP = objacc.GetDataTable(sql, "")
        Dim bill_amounts As New DataTable
        ' Reads the service charge and VAT that were stored for this bill. The exclusive-VAT and
        ' service-charge lines read Rows(0), so a billctrl row for billid must exist whenever
        ' either of those lines is printed.
        Dim cmd As New SqlCommand("select SV_value, Vat_Value from billctrl where billid = @p0", New SqlConnection(ShareValue.strConn))
        cmd.Parameters.AddWithValue("@p0", billid)
        ' SqlDataAdapter.Fill opens the closed connection for the query and closes it again
        ' afterwards.
        Call New SqlDataAdapter(cmd).Fill(bill_amounts)

        ' Record type "1" marks the header: shop details, then bill id, then table.
        printdata = printdata & "1" & ";"

        '1
        If Not DTStoreP Is Nothing Then
            If DTStoreP.Rows.Count > 0 Then
                ' "T" takes the Thai name, address and province columns; any other value takes the
                ' _eng columns.
                If v_shopname = "T" Then
                    printdata = printdata & DTStoreP.Rows(0).Item("shopName") & ";"
                    printdata = printdata & DTStoreP.Rows(0).Item("Shop_Add") & ";"
                    printdata = printdata & DTStoreP.Rows(0).Item("Province") & ";"
                Else
                    printdata = printdata & DTStoreP.Rows(0).Item("ShopName_eng") & ";"
                    printdata = printdata & DTStoreP.Rows(0).Item("Shop_Add_eng") & ";"
                    printdata = printdata & DTStoreP.Rows(0).Item("Province_eng") & ";"
                End If

                ' Postcode, phone, fax and tax id are printed in both languages. If no current
                ' shop row is found, the header holds only the type, bill id and table.
                printdata = printdata & DTStoreP.Rows(0).Item("Postcode") & ";"
                printdata = printdata & DTStoreP.Rows(0).Item("Shop_tel") & ";"
                printdata = printdata & DTStoreP.Rows(0).Item("Shop_fax") & ";"
                printdata = printdata & DTStoreP.Rows(0).Item("ShopTaxID") & ";"

            End If
        End If


        printdata = printdata & billid & ";"
        ' A nonzero lot is appended to the table name. For example, table "A5" with lot 2 gives
        ' "A5_2;", and with lot 0 it gives "A5;".
        printdata = printdata & tb_name & IIf(lot <> 0, "_" & lot, "") & ";"

        receipt_arraylist.Add(printdata)
        printdata = ""

        '2
        If vat_type = "I" And vat_per <> 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ค่าอาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
            ' With VAT included, the VAT share is taken as a whole-baht floor of
            ' vat_per/(100+vat_per) of the bill, and the food line is the remainder. Example: 1070
            ' at 7% gives floor(70) = 70 VAT and 1000 food.
            printdata = printdata & Format((t_bilbeforetotal - Math.Floor((t_bilbeforetotal * vat_per) / (100 + vat_per))), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""

            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ภาษีมูลค่าเพิ่ม", "Vat Included") & ";"
            printdata = printdata & Format((Math.Floor((t_bilbeforetotal * vat_per) / (100 + vat_per))), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        Else

            ' Here the food line shows the whole pre-total amount. Any exclusive VAT is added as
            ' its own line further down.
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ค่าอาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
            printdata = printdata & Format((t_bilbeforetotal), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""

        End If
        '3
        If Not t_disc = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ส่วนลดเงินสด", "Cash Disc.") & ";"
            ' The cash discount is printed as a money amount. The member and other discounts below
            ' are printed as bare percentages with "%" as the unit.
            printdata = printdata & Format((t_disc), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        If Not t_dispm = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ส่วนลดสมาชิก", "Member Disc.") & ";"
            printdata = printdata & CStr(t_dispm) & ";"
            printdata = printdata & "%" & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        If Not t_disp = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ส่วนลดอื่นๆ", "Other Disc.") & ";"
            printdata = printdata & CStr(t_disp) & ";"
            printdata = printdata & "%" & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If
        '4
        If vat_type = "E" And vat_per <> 0 Then
            ' Exclusive VAT gets its own line only at a nonzero rate. The VAT-included line above
            ' covers the inclusive case, so a bill never shows both.
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "ภาษีมูลค่าเพิ่ม", "Vat Exc.") & ";"
            ' The VAT the bill worked out and stored (Vat_Value), so the receipt agrees with the bill.
            printdata = printdata & Format(bill_amounts.Rows(0)("Vat_Value"), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        ' The service line needs both the "Y" flag and a nonzero percent. Its label is English in
        ' both languages.
        If sv_charge = "Y" And service_per <> 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & "Service Charge" & ";"
            ' Likewise the service charge the bill stored (SV_value).
            printdata = printdata & Format(bill_amounts.Rows(0)("SV_value"), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        '5
        printdata = printdata & "3" & ";"
        printdata = printdata & IIf(v_shopname = "T", "ยอดที่ต้องชำระ", "Total Amount") & ";"
        printdata = printdata & Format((t_total), "#,##0.00") & ";"
        printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

        receipt_arraylist.Add(printdata)
        printdata = ""

        ' Each payment line and the change line is added only when its amount is nonzero, so a
        ' cash-only bill shows just cash and change.
        If Not t_rcash = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "เงินสดรับมา", "Cash     ") & ";"
            printdata = printdata & Format((t_rcash), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        If Not t_rcreditcash = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & "Credit card" & ";"
            printdata = printdata & Format((t_rcreditcash), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        If Not t_rgif = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & "gift voucher" & ";"
            printdata = printdata & Format((t_rgif), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        If Not t_rnet = 0 Then
            printdata = printdata & "3" & ";"
            printdata = printdata & IIf(v_shopname = "T", "เงินทอน       ", "Change ") & ";"
            printdata = printdata & Format((t_rnet), "#,##0.00") & ";"
            printdata = printdata & IIf(v_shopname = "T", "บาท", "฿") & ";"

            receipt_arraylist.Add(printdata)
            printdata = ""
        End If

        'Check Printer IP
        Storeinfo = objacc.checkPrinter_print(printer, "")
        If Not Trim(Storeinfo) = ";;;" Then
            ' Sends every record with the copy count, language flag and VAT type. The list is
            ' cleared only when print_command returns True; on False it keeps its records until
            ' the next run clears them at the start.
            If objprint.print_command(receipt_arraylist, "Receipt", "", Storeinfo, numof_copy, v_shopname, vat_type, "N") Then
                receipt_arraylist.Clear()
            End If
        Else
            receipt_arraylist.Clear()
        End If
    End Sub
End Class
