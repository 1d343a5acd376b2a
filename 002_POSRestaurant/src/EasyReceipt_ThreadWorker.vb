''' <summary>
''' Builds the lines of a short customer receipt for one bill and sends them to the printer
''' registered as 'Bill'. Work_Process reads amounts and settings from WorkItem, looks up the
''' printer and the current shop, and appends semicolon-separated records to the receipt_arraylist
''' field. It adds one header record starting with "1", then "3" records laid out as
''' label;amount;unit in a fixed order. Optional rows are skipped when their value is zero or their
''' setting is off, but the food total and amount-due rows are always added. The list then goes to
''' Print_Ticket.print_command with the copy count, language, VAT type and logo flag.
''' </summary>
Public Class EasyReceipt_ThreadWorker
    Inherits ThreadWorker(Of ThreadParms_EasyReceipt)

    Dim DataModel As ThreadParms_EasyReceipt
    Dim objacc As New Manage.ManageCon
    Dim ObjGen As New General
    Dim receipt_arraylist As New ArrayList
    Dim objprint As New Manage_kitchen.Print_Ticket
    Public Sub New(ByVal WorkItem As ThreadParms_EasyReceipt, Optional ByRef ResetEvent As System.Threading.ManualResetEvent = Nothing)
        MyBase.New(WorkItem, ResetEvent)
    End Sub


    Protected Overrides Sub Work_Process()
        Dim tb_name As String = WorkItem.tb_name

        Dim Billid As Integer = WorkItem.Billid
        Dim lot As Integer = WorkItem.lot
        Dim memid As String = WorkItem.T_memid
        Dim numof_copy As Integer = WorkItem.numof_copy
        Dim check_lang As String
        Dim t_bilbeforetotal As Integer = WorkItem.t_bilbeforetotal
        Dim t_disc As Integer = WorkItem.t_disc
        Dim t_dispm As Integer = WorkItem.t_dispm
        Dim t_disp As Integer = WorkItem.t_disp
        Dim t_total As Integer = WorkItem.t_total
        Dim t_rcash As Integer = WorkItem.t_rcash
        Dim t_rcreditcash As Integer = WorkItem.t_rcreditcash
        Dim t_rgif As Integer = WorkItem.t_rgif
        Dim t_rnet As Integer = WorkItem.t_rnet
        Dim sv_percent As Integer = WorkItem.sv_percent
        Dim vat_percent As Integer = WorkItem.vat_percent
        ' A receipt_Lang of "T" selects the Thai shop fields and labels; any other value gives the
        ' English ones.
        Dim receipt_Lang As String = WorkItem.Receipt_lang
        Dim Vat_Type As String = WorkItem.Vat_Type
        Dim Vat_cal As String = WorkItem.Vat_cal
        Dim SV_cal As String = WorkItem.SV_cal
        Dim SV_Charge As String = WorkItem.SV_Charge
        Dim reprint As String
        Dim Print_logo As String = WorkItem.Print_logo

        Dim strdata As String
        Dim strFooter As String
        Dim printerid As Integer
        Dim printer_cmd As String
        Dim sql As String
        Dim tb_shop_detail As New DataTable

        ' The list is a field, so lines left over from an earlier run whose print was not
        ' confirmed are removed before building.
        receipt_arraylist.Clear()

        strdata = ""
        printer_cmd = ""
        ' The id of the printmast row described as 'Bill' is passed later to checkPrinter_print.
        printerid = CInt(objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'"))
        printerid = IIf(IsDBNull(printerid), 0, printerid)
        '***** Get Shop Detail*****
        sql = "select * from Shop_detail where current_shop = 'Y'"
        tb_shop_detail = objacc.GetDataTable(sql, "")
        ' The header record holds "1", then name, address, province, postcode, phone, fax and tax
        ' id when a current shop row exists, then bill id and table name. Without a shop row, the
        ' bill id follows "1;" directly.
        strdata &= "1" & ";"
        If Not tb_shop_detail Is Nothing Then

            If tb_shop_detail.Rows.Count > 0 Then
                ' Only the first row marked current_shop = 'Y' is used.
                If receipt_Lang = "T" Then
                    strdata &= tb_shop_detail.Rows(0).Item("shopName") & ";"
                    strdata &= tb_shop_detail.Rows(0).Item("Shop_Add") & ";"
                    strdata &= tb_shop_detail.Rows(0).Item("Province") & ";"
                Else
                    strdata &= tb_shop_detail.Rows(0).Item("ShopName_eng") & ";"
                    strdata &= tb_shop_detail.Rows(0).Item("Shop_Add_eng") & ";"
                    strdata &= tb_shop_detail.Rows(0).Item("Province_eng") & ";"
                End If

                strdata &= tb_shop_detail.Rows(0).Item("Postcode") & ";"
                strdata &= tb_shop_detail.Rows(0).Item("Shop_tel") & ";"
                strdata &= tb_shop_detail.Rows(0).Item("Shop_fax") & ";"
                strdata &= tb_shop_detail.Rows(0).Item("ShopTaxID") & ";"
            End If
        End If
        strdata = strdata & Billid & ";"
        ' A nonzero lot is appended to the table name; for example, table "A1" with lot 2 gives
        ' "A1_2;", and lot 0 gives "A1;".
        strdata = strdata & tb_name & IIf(lot <> 0, "_" & lot, "") & ";"
        receipt_arraylist.Add(strdata)

        '***************
        strdata = ""
        '*****************************
        strdata &= "3" & ";"
        ' The food total row is always added, formatted with grouping and two decimals; for
        ' example, 1235 becomes "1,235.00".
        strdata &= IIf(receipt_Lang = "T", "ค่าอาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
        strdata = strdata & Format(t_bilbeforetotal, "#,##0.00") & ";"
        strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
        receipt_arraylist.Add(strdata)
        '*****************************

        '*****************************
        strdata = ""
        ' Each optional row resets strdata after adding itself, so the next record starts empty.
        If t_disc <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "ส่วนลดเงินสด", "Cash Disc.") & ";"
            strdata = strdata & Format((t_disc), "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If t_dispm <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "ส่วนลดสมาชิก", "Member Disc.") & ";"
            ' Member and other discounts are written as raw percentages with the unit "%"; for
            ' example, a t_dispm of 10 in English gives "3;Member Disc.;10;%;".
            strdata = strdata & t_dispm & ";"
            strdata &= "%" & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If t_disp <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "ส่วนลดอื่นๆ", "Other Disc.") & ";"
            strdata = strdata & t_disp & ";"
            strdata &= "%" & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If Vat_Type = "E" AndAlso vat_percent <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "ภาษีมูลค่าเพิ่ม", "Vat Exc.") & ";"
            ' The base is t_total when Vat_cal is "D", else t_bilbeforetotal, and the tax is
            ' floored to a whole number. For example, 1235 × 7 / 100 = 86.45 prints as "86.00".
            strdata = strdata & Format(Math.Floor(((IIf(Vat_cal = "D", t_total, t_bilbeforetotal) * (vat_percent)) / 100)), "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If SV_Charge = "Y" AndAlso sv_percent <> 0 Then
            strdata &= "3" & ";"
            strdata &= "Service Charge" & ";"
            ' The service charge follows the same rule, with SV_cal choosing the base, and appears
            ' only when SV_Charge is "Y". For example, 10% of 1,200 gives "120.00".
            strdata = strdata & Format(Math.Floor(((IIf(SV_cal = "D", t_total, t_bilbeforetotal) * (sv_percent)) / 100)), "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        strdata &= "3" & ";"
        strdata &= IIf(receipt_Lang = "T", "ยอดที่ต้องชำระ", "Total Amount") & ";"
        ' The amount due is always printed from t_total as passed in; the rows above are not
        ' summed here.
        strdata = strdata & Format(t_total, "#,##0.00") & ";"
        strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
        receipt_arraylist.Add(strdata)
        '*****************************

        '*****************************
        strdata = ""
        ' The cash, credit card, gift voucher and change rows each appear only when their amount
        ' is nonzero.
        If t_rcash <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "เงินสดรับมา", "Cash     ") & ";"
            strdata = strdata & Format(t_rcash, "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If t_rcreditcash <> 0 Then
            strdata &= "3" & ";"
            strdata &= "Credit card" & ";"
            strdata = strdata & Format(t_rcreditcash, "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If t_rgif <> 0 Then
            strdata &= "3" & ";"
            strdata &= "gift voucher" & ";"
            strdata = strdata & Format(t_rgif, "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        '*****************************
        If t_rnet <> 0 Then
            strdata &= "3" & ";"
            strdata &= IIf(receipt_Lang = "T", "เงินทอน       ", "Change ") & ";"
            strdata = strdata & Format(t_rnet, "#,##0.00") & ";"
            strdata &= IIf(receipt_Lang = "T", "บาท", "฿") & ";"
            receipt_arraylist.Add(strdata)
            strdata = ""
        End If
        '*****************************

        printer_cmd = objacc.checkPrinter_print(printerid, "")


        ' A trimmed printer command of ";;;" skips printing and discards the lines. Otherwise the
        ' list is cleared only when print_command returns True; if it does not, the list waits for
        ' the clearing at the start of the next run.
        If Trim(printer_cmd) <> ";;;" Then
            If objprint.print_command(receipt_arraylist, "Easy_Receipt", "", printer_cmd, numof_copy, receipt_Lang, Vat_Type, Print_logo) = True Then
                receipt_arraylist.Clear()
            End If
        Else
            receipt_arraylist.Clear()
        End If
        '******************************************
    End Sub

End Class
