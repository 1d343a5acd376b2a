''' <summary>
''' Builds a full receipt for one bill on a worker thread and sends it to the printer registered as
''' the bill printer. Work_Process reads the bill id, member id, language, VAT and service-charge
''' settings and copy count from WorkItem, then loads the billctrl row. Only when that row exists
''' does it append ";"-separated records to Full_receipt_arraylist, each starting with a code: a
''' shop header (0), member details (5), one line per grouped paid order followed by its printable
''' special options (2), and summary lines for totals, discounts, taxes and payments (3). The list
''' is passed unchanged to objprint.print_command under the "Full_Receipt" form name. Both lists are
''' instance fields that are cleared at the start of each run. Amounts are held as Integer, so
''' fractional database values are rounded when they are assigned.
''' </summary>
Public Class FullReceipt_ThreadWorker : Inherits ThreadWorker(Of ThreadParms_Invoice)

    Dim DataModel As ThreadParms_Invoice
    ''' <summary>
    ''' Hands the invoice parameters and the optional reset event to the base ThreadWorker;
    ''' Work_Process later reads those values through WorkItem.
    ''' </summary>
    Public Sub New(ByVal WorkItem As ThreadParms_Invoice, Optional ByRef ResetEvent As System.Threading.ManualResetEvent = Nothing)
        MyBase.New(WorkItem, ResetEvent)
    End Sub

    Private objacc As New POS_Restaurant.Manage.ManageCon
    Private ObjGen As New General
    ''' <summary>
    ''' Full_receipt_arraylist collects every receipt record in print order. Full_receipt_arraylist2
    ''' holds only the special-option records of the order row being built, so they can be added
    ''' after that row's own line.
    ''' </summary>
    Dim Full_receipt_arraylist As New ArrayList, Full_receipt_arraylist2 As New ArrayList
    Private objprint As New POS_Restaurant.Manage_kitchen.Print_Ticket

    Protected Overrides Sub Work_Process()

        Dim sql, str_devicename, printer_name_slect, before_food As String
        Dim l_before_food As Integer
        Dim i, r1 As Integer
        Dim M_discount, M_total As Integer
        Dim bill_printerid As Integer
        Dim numof_copy As Integer
        Dim Namemember As String
        Dim dt, dt_member, dttemp As System.Data.DataTable
        Dim add_carry_food As String
        Dim total_before_vat, totalmoney As Integer
        Dim cashrecieve, cashcreditrece, vourcherrece, chng As Integer
        Dim discountpre, discounper, discountcash As Integer
        Dim validate As Boolean
        Dim length As Integer
        Dim curr_id As Integer
        Dim vat_percent As Integer
        Dim Receipt_lang As String
        Dim vat_type As String
        Dim SV_percent As Integer
        Dim vat_cal, SV_cal, SV_charge As String
        Dim str_spes As String

        Dim MaxInVoice As Integer = WorkItem.MaxInVoice

        Dim Billid As Integer = WorkItem.Billid

        Dim Memid2 As String = WorkItem.Memid
        SV_percent = WorkItem.sv_percent
        vat_percent = WorkItem.vat_percent
        Receipt_lang = WorkItem.Receipt_lang
        vat_type = WorkItem.Vat_Type
        vat_cal = WorkItem.Vat_cal
        SV_cal = WorkItem.SV_cal
        SV_charge = WorkItem.SV_Charge
        numof_copy = WorkItem.numof_copy


        ' Both lists are fields, so anything left from an earlier run is dropped here before new
        ' records are added. This includes a list kept after a failed print.
        Full_receipt_arraylist.Clear()
        Full_receipt_arraylist2.Clear()
        str_devicename = ""
        printer_name_slect = ""
        length = 0
        M_discount = 0
        add_carry_food = ""
        str_spes = ""
        Namemember = ""
        curr_id = 0
        M_total = 0
        ' Id of the printer whose description is 'Bill'; checkPrinter_print turns it into a
        ' printer string before printing.
        bill_printerid = objacc.ExecScalar("select printerid from printmast WHERE printdesc = 'Bill'")
        bill_printerid = IIf(IsDBNull(bill_printerid) = True, 0, bill_printerid)
        total_before_vat = 0
        discountpre = 0
        discounper = 0
        discountcash = 0
        totalmoney = 0
        cashrecieve = 0
        cashcreditrece = 0
        vourcherrece = 0
        chng = 0
        ' The bill id is concatenated into the SQL as an integer. When no billctrl row matches,
        ' nothing is built or printed.
        sql = "select * from billctrl where billid = " & Billid
        Dim dt_newbill As New DataTable
        dt_newbill = objacc.GetDataTable(sql, "")
        If dt_newbill.Rows.Count > 0 Then
            ' Namemember and curr_id are the bill's own table name and lot. Order rows are
            ' compared against them to spot items billed from another table.
            Namemember = dt_newbill.Rows(0).Item("biltblnm")
            curr_id = dt_newbill.Rows(0).Item("billtbllot")
            total_before_vat = dt_newbill.Rows(0).Item("bilbeforetotal")
            discountpre = dt_newbill.Rows(0).Item("bildiscountp")
            discounper = dt_newbill.Rows(0).Item("bildiscountpm")
            discountcash = dt_newbill.Rows(0).Item("bildiscountc")
            totalmoney = dt_newbill.Rows(0).Item("biltotal")
            cashrecieve = dt_newbill.Rows(0).Item("billcash_receive")
            cashcreditrece = dt_newbill.Rows(0).Item("billcredit_receive")
            vourcherrece = dt_newbill.Rows(0).Item("billvoucher_receive")
            chng = dt_newbill.Rows(0).Item("bilchng")

            sql = "select * from Shop_detail where current_shop = 'Y'"
            Dim dt_nameshop As New DataTable
            dt_nameshop = objacc.GetDataTable(sql, "")
            ' Header record, code 0. Without a current shop row it carries only the code, the bill
            ' id and the table.
            str_devicename &= "0" & ";"
            If dt_nameshop.Rows.Count > 0 Then
                ' Only "T" selects the Thai shop fields, and every other value gets the English
                ' ones. The order query below uses Thai names for every value except "E", so a
                ' value that is neither "T" nor "E" mixes English shop fields with Thai item
                ' names.
                If Receipt_lang = "T" Then
                    str_devicename &= dt_nameshop.Rows(0).Item("shopName") & ";"
                    str_devicename &= dt_nameshop.Rows(0).Item("Shop_Add") & ";"
                    str_devicename &= dt_nameshop.Rows(0).Item("Province") & ";"
                Else
                    str_devicename &= dt_nameshop.Rows(0).Item("ShopName_eng") & ";"
                    str_devicename &= dt_nameshop.Rows(0).Item("Shop_Add_eng") & ";"
                    str_devicename &= dt_nameshop.Rows(0).Item("Province_eng") & ";"
                End If
                str_devicename &= dt_nameshop.Rows(0).Item("Postcode") & ";"
                str_devicename &= dt_nameshop.Rows(0).Item("Shop_tel") & ";"
                str_devicename &= dt_nameshop.Rows(0).Item("Shop_fax") & ";"
                str_devicename &= dt_nameshop.Rows(0).Item("ShopTaxID") & ";"

            End If
            str_devicename = str_devicename & Billid & ";"
            ' Table name, with "_lot" added only when the lot is nonzero: table T5 with lot 2
            ' gives "T5_2", and with lot 0 just "T5".
            str_devicename = str_devicename & Namemember & IIf(curr_id <> 0, "_" & curr_id, "") & ";"
            Full_receipt_arraylist.Add(str_devicename)

            str_devicename = ""
            ' Single quotes in the member id are doubled so the id stays inside the SQL literal.
            Dim sql_member As String = "select Member.*, Initial.InitialName FROM Member left JOIN Initial ON Member.InitialID = Initial.InitialID where MemberID = '" & Replace(Memid2, "'", "''") & "' "
            dt_member = New DataTable
            dt_member = objacc.GetDataTable(sql_member, "")
            ' Member record, code 5. It is added even when no member matches, and then holds only
            ' the code.
            str_devicename &= "5" & ";"
            If dt_member.Rows.Count > 0 Then
                str_devicename &= dt_member.Rows(0).Item("FullName") & ";"
                str_devicename &= dt_member.Rows(0).Item("Address") & ";"
                str_devicename &= dt_member.Rows(0).Item("Province") & ";"
                str_devicename &= dt_member.Rows(0).Item("PostCode") & ";"
                str_devicename &= dt_member.Rows(0).Item("Telephone") & ";"
                str_devicename &= dt_member.Rows(0).Item("InitialName") & ";"
            End If
            Full_receipt_arraylist.Add(str_devicename)
            str_devicename = ""

            add_carry_food = ""
            If Receipt_lang <> "E" Then
                ' Rows are grouped by bill-to table, lot, bill and names, so repeated orders of
                ' the same dish and options collapse into one line with summed price and quantity.
                ' The English query aliases its columns to ordfname and ordfnamesp, so the code
                ' below reads the same names for both languages.
                sql = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2  " &
                    " FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) " &
                    " where ordstat in ('จ่าย') and ordbill = " & Billid & "  " &
                    " group by  ordbillto,ordbillto_lotid,ordbill,ordfname,ordfnamesp"
            Else
                sql = "SELECT ordbillto,ordbillto_lotid,ordbill,ordfname_eng as ordfname,ordfnamesp_eng as ordfnamesp,sum(ordprice) as ordprice2,sum(ordqty) as ordqty2 " &
                "  FROM (ordtrans INNER JOIN fodmast ON ordtrans.ordfood = fodmast.fodid) " &
                " where ordstat in  ('จ่าย') and ordbill = " & Billid & "  " &
                " group by  ordbillto,ordbillto_lotid,ordbill,ordfname_eng,ordfnamesp_eng"
            End If

            dt = objacc.GetDataTable(sql, "tbbill")
            If dt.Rows.Count > 0 Then
                For r1 = 0 To dt.Rows.Count - 1
                    ' Reset for each order row so that each item gets only its own special-option
                    ' lines.
                    Full_receipt_arraylist2.Clear()
                    If ObjGen.CheckNull(dt.Rows(r1).Item("ordfnamesp"), "") <> "" Then
                        before_food = ""
                        Dim oneData_s_special As Array = ObjGen.CheckNull(dt.Rows(r1).Item("ordfnamesp"), "").ToString.Split(";")
                        ' Options are looked up only when the split yields more than one part, so
                        ' a value with no ";" is never looked up. A value such as "Spicy;" splits
                        ' into two parts, the second one empty.
                        If oneData_s_special.Length > 1 Then
                            For i = 0 To oneData_s_special.Length - 1
                                If Receipt_lang <> "E" Then
                                    ' Only options flagged printbill = 'Y' produce a line. The
                                    ' option name is matched in the same language as the item
                                    ' names.
                                    before_food = "select * from master_special where msp_name = '" & Replace(oneData_s_special(i), "'", "''") & "' and printbill ='Y' "
                                Else
                                    before_food = "select * from master_special where msp_name_eng = '" & Replace(oneData_s_special(i), "'", "''") & "' and printbill ='Y' "
                                End If
                                dttemp = New DataTable
                                dttemp = objacc.GetDataTable(before_food, "")
                                If dttemp.Rows.Count > 0 Then
                                    ' Special-option record: code 2, the option name, an empty
                                    ' quantity field and the option price.
                                    str_spes &= "2" & ";"
                                    str_spes &= oneData_s_special(i) & ";"
                                    str_spes &= ";"
                                    str_spes &= dttemp.Rows(0).Item("msp_price") & ";"
                                    Full_receipt_arraylist2.Add(str_spes)
                                    ' M_discount gathers this row's printed option prices so they
                                    ' can be taken off the item's price line.
                                    M_discount = M_discount + dttemp.Rows(0).Item("msp_price")
                                End If
                                str_spes = ""
                            Next
                        End If
                    End If

                    str_devicename &= "2" & ";"
                    ' True only when both the bill-to table and the lot equal the bill's own; such
                    ' items print their name cut to 14 characters. Items carried from another
                    ' table take the Else branch and get "<" plus a marker for that table.
                    If Not (Namemember <> ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto"), "") OrElse curr_id <> ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto_lotid"), "")) Then
                        If ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Length > 14 Then 'แสดง 14 ตัวอักษร
                            str_devicename &= ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Substring(0, 14) & ";"
                        Else
                            str_devicename &= ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "") & ";"
                        End If
                    Else
                        ' The marker is the source table name, with "_lot" appended only when the
                        ' lot is not 0.
                        add_carry_food = ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto"), "") & IIf(ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto_lotid"), "") = 0, "", "_" & ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto_lotid"), ""))
                        If ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Length > 14 Then
                            If Not (Namemember = ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto"), "") AndAlso curr_id = ObjGen.CheckNull(dt.Rows(r1).Item("ordbillto_lotid"), "")) Then
                                ' For a long name, the name is cut so that the name, "<" and the
                                ' marker total 14 characters. With the marker "B3_1" (4
                                ' characters) the name keeps 14 - 4 - 1 = 9 characters. The marker
                                ' must stay under 14 characters for this length to be
                                ' non-negative.
                                l_before_food = 14 - add_carry_food.Length - 1
                                str_devicename = str_devicename & ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Substring(0, l_before_food) & "<" & add_carry_food & ";"

                            Else
                                str_devicename &= ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Substring(0, 14) & ";"
                            End If
                        Else
                            ' For a name of 14 characters or fewer, the name is shortened by the
                            ' overflow when adding "<" and the marker passes 14. "Pad Thai Set"
                            ' (12) with "B3_1" gives 17, so length is 3, and "Pad Thai " plus
                            ' "<B3_1" prints as 14 characters.
                            If (ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "") & "<" & add_carry_food).Length > 14 Then
                                length = (ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "") & "<" & add_carry_food).Length - 14
                                str_devicename = str_devicename & ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Substring(0, ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "").Length - length) & "<" & add_carry_food & ";"
                            Else
                                str_devicename = str_devicename & ObjGen.CheckNull(dt.Rows(r1).Item("ordfname"), "") & "<" & add_carry_food & ";"
                            End If
                        End If
                    End If
                    ' The quantity field comes first, then the summed price less this row's option
                    ' prices, so the item and option lines add up to the grouped total. A price of
                    ' 150 with a 20 option prints 130 here and 20 on the option line. An empty
                    ' price counts as 0.
                    str_devicename = str_devicename & ObjGen.CheckNull(dt.Rows(r1).Item("ordqty2"), "") & ";"
                    str_devicename = str_devicename & (IIf(ObjGen.CheckNull(dt.Rows(r1).Item("ordprice2"), "") = "", 0, ObjGen.CheckNull(dt.Rows(r1).Item("ordprice2"), "")) - M_discount) & ";"
                    ' Reset so that the option prices of one row never reduce the next row.
                    M_discount = 0
                    Full_receipt_arraylist.Add(str_devicename)

                    ' Option lines are placed directly after their item line.
                    For i = 0 To Full_receipt_arraylist2.Count - 1
                        Full_receipt_arraylist.Add(Full_receipt_arraylist2.Item(i))
                    Next
                    str_devicename = ""
                    str_spes = ""

                    M_total += ObjGen.CheckNull(dt.Rows(r1).Item("ordprice2"), "")
                Next
            End If
            ' With VAT included, the VAT line is the floor of vat_percent/(100+vat_percent) of
            ' total_before_vat. The food line is the rest, so the two lines add back to
            ' total_before_vat. For 1070 at 7%, that is 1,000.00 and 70.00.
            If vat_type = "I" AndAlso vat_percent <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ค่าอาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
                str_devicename &= Format(total_before_vat - Math.Floor((total_before_vat * vat_percent) / (100 + vat_percent)), "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""


                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ภาษีมูลค่าเพิ่ม", "Vat Included") & ";"
                str_devicename &= Format(Math.Floor((total_before_vat * vat_percent) / (100 + vat_percent)), "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            Else
                ' With exclusive VAT or zero VAT, the food line shows total_before_vat unchanged,
                ' and any exclusive VAT gets its own line further down.
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ค่าอาหาร-เครื่องดื่ม", "Food-Beverage") & ";"
                str_devicename &= Format(total_before_vat, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            ' Each summary line below has code 3 followed by a label, an amount and a unit. Each
            ' is added only when its value is nonzero, except the total.
            If discountcash <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ส่วนลดเงินสด", "Cash Disc.") & ";"
                str_devicename &= Format(discountcash, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            ' The member and other discounts print the stored figure with a "%" unit and no number
            ' formatting, unlike the cash discount.
            If discounper <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ส่วนลดสมาชิก", "Member Disc.") & ";"
                str_devicename &= discounper & ";"
                str_devicename &= "%" & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If discountpre <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ส่วนลดอื่นๆ", "Other Disc.") & ";"
                str_devicename &= discountpre & ";"
                str_devicename &= "%" & ";"


                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If vat_type = "E" AndAlso vat_percent <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "ภาษีมูลค่าเพิ่ม", "Vat Exc.") & ";"
                ' The VAT the bill worked out and stored, so the invoice agrees with the bill.
                str_devicename &= Format(dt_newbill.Rows(0).Item("Vat_Value"), "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If SV_charge = "Y" AndAlso SV_percent <> 0 Then
                str_devicename &= "3" & ";"
                ' The service-charge label is the same in both languages.
                str_devicename &= "Service Charge" & ";"
                ' Likewise the service charge the bill stored.
                str_devicename &= Format(dt_newbill.Rows(0).Item("SV_value"), "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            ' Total Amount is always printed, even when it is zero.
            str_devicename &= "3" & ";"
            str_devicename &= IIf(Receipt_lang = "T", "ยอดที่ต้องชำระ", "Total Amount") & ";"
            str_devicename &= Format(totalmoney, "#,##0.00") & ";"
            str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
            Full_receipt_arraylist.Add(str_devicename)
            str_devicename = ""
            If cashrecieve <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "เงินสดรับมา", "Cash     ") & ";"
                str_devicename &= Format(cashrecieve, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If cashcreditrece <> 0 Then
                str_devicename &= "3" & ";"
                ' The credit card and gift voucher labels are not translated.
                str_devicename &= "Credit card" & ";"
                str_devicename &= Format(cashcreditrece, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If vourcherrece <> 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= "gift voucher" & ";"
                str_devicename &= Format(vourcherrece, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If
            If Not chng = 0 Then
                str_devicename &= "3" & ";"
                str_devicename &= IIf(Receipt_lang = "T", "เงินทอน       ", "Change ") & ";"
                str_devicename &= Format(chng, "#,##0.00") & ";"
                str_devicename &= IIf(Receipt_lang = "T", "บาท", "฿") & ";"
                Full_receipt_arraylist.Add(str_devicename)
                str_devicename = ""
            End If

            ' A printer string that trims to ";;;" is treated as having no printer, and the
            ' records are then dropped without printing.
            printer_name_slect = objacc.checkPrinter_print(bill_printerid, "")
            If Trim(printer_name_slect) <> ";;;" Then
                ' Prints numof_copy copies. The list is cleared only when print_command returns
                ' True; otherwise it stays until the next run clears it at the start.
                validate = objprint.print_command(Full_receipt_arraylist, "Full_Receipt", "", printer_name_slect, numof_copy, Receipt_lang, vat_type, "N")
                If validate = True Then
                    Full_receipt_arraylist.Clear()
                End If
            Else
                Full_receipt_arraylist.Clear()
            End If
        End If
    End Sub

End Class
