' Switches the settings, administration and cashier screens to English by overwriting the
' captions, grid column headers and drop-down entries of each form with fixed English text. Each
' method touches one screen, except the two that both write to the reprint form, and none of them
' reads data or keeps state. Forms are referenced by name, which in Visual Basic resolves to the
' form's default instance, so the text lands on whichever instance later shows that screen. When
' several methods target the same controls, the last one called decides what is displayed.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class EngClass

#Region "Module   Setting"

    ''' <summary>
    ''' Sets the English labels, toolbar buttons and title of the default-system form; the three
    ''' labels name the order, bill and payment areas that the form configures.
    ''' </summary>
    Sub CheckLang_frmconfig()
        frmconfig.Label1.Text = "Take Order"

        frmconfig.Label2.Text = "Check Bill"

        frmconfig.Label3.Text = "Payment"

        ' Only the group box caption changes here; the controls inside it keep their designer
        ' text.
        frmconfig.GroupBox1.Text = "Set number of Record show in Order list"

        frmconfig.ToolStripButton1.Text = "Save"
        frmconfig.ToolStripButton2.Text = "Exit"
        frmconfig.Text = "Set default system"
    End Sub
    ''' <summary>
    ''' Sets the English captions for the administrator screen's picture-update buttons, exit button
    ''' and title.
    ''' </summary>
    Sub CheckLang_setting_admin()
        setting_admin.Button1.Text = "Update Picture Foodprice"
        setting_admin.Button2.Text = "Update Picture Seat of each table"
        ' The leading spaces are part of the caption and push the visible word to the right inside
        ' the button.
        setting_admin.Button28.Text = "                      &Exit"
        setting_admin.Text = "Administrator"
    End Sub
    ''' <summary>
    ''' Sets the English Save and Cancel buttons, label and title of the form that edits the text
    ''' printed at the end of a bill.
    ''' </summary>
    Sub CheckLang_setting_bill()
        setting_bill.ToolStripButton2.Text = "   Save"
        setting_bill.ToolStripButton1.Text = "  Cancel"
        setting_bill.Label2.Text = "Bill text ends"
        setting_bill.Text = "Set Bill text ends"


    End Sub
    ''' <summary>
    ''' Sets the English captions of the reservation settings form; the three "Minutes" labels are
    ''' unit markers placed beside separate input fields, so each keeps its own control.
    ''' </summary>
    Sub CheckLang_Setting_Booking()
        ' The long run of leading spaces is kept in the string, so the label text sits further
        ' right than its control's left edge.
        Setting_Booking.Label1.Text = "                      Drop table book if the customer can not pick up the table :"
        Setting_Booking.Label2.Text = "Each table prior to booking reservations :"
        Setting_Booking.Label3.Text = "Minutes"
        Setting_Booking.Label4.Text = "         Open to reserve a table again after the previous customer booking :"
        Setting_Booking.Label5.Text = "Minutes "
        Setting_Booking.Label7.Text = "Minutes "
        Setting_Booking.Label8.Text = "Book early :"
        Setting_Booking.Label9.Text = "If the table is of the order will remain alert employees to a reservation in other ways"
        Setting_Booking.ToolStripButton2.Text = "   Save"
        Setting_Booking.ToolStripButton1.Text = "  Cancel"
        Setting_Booking.Label6.Text = "Customers must make reservation in advance :"
        Setting_Booking.Label10.Text = "Minutes "
        Setting_Booking.Text = "Set reservation"

    End Sub
    ''' <summary>
    ''' Sets the English captions for the credit card minimum-payment form, which has two separate
    ''' Save and Cancel pairs, so all four toolbar buttons are set.
    ''' </summary>
    Sub CheckLang_setting_credit()
        setting_credit.ToolStripButton4.Text = "   Save"
        setting_credit.ToolStripButton3.Text = "  Cancel"
        setting_credit.ToolStripButton2.Text = "   Save"
        setting_credit.ToolStripButton1.Text = "  Cancel"
        setting_credit.Label2.Text = "Minimum amount of payment by credit card"
        ' The unit label shows the currency text next to the minimum amount field.
        setting_credit.Label1.Text = "Bath"
        setting_credit.Text = "Set minimum payment amount for credit card"
    End Sub
    ''' <summary>
    ''' Sets the English captions for the form that turns the sauce button on or off; the two radio
    ''' buttons are its only choices.
    ''' </summary>
    Sub CheckLang_setting_dressing()
        setting_dressing.ToolStripButton2.Text = "   Save"
        setting_dressing.ToolStripButton1.Text = "  Cancel"
        setting_dressing.RadioButton1.Text = "Show"
        setting_dressing.RadioButton2.Text = "Not show"
        setting_dressing.Text = "Show Schedule button sauce"
    End Sub
    ''' <summary>
    ''' Sets the English captions for the form that holds the number of days a deposit lasts.
    ''' </summary>
    Sub CheckLang_setting_expiredate()
        setting_expiredate.ToolStripButton2.Text = "   Save"
        setting_expiredate.ToolStripButton1.Text = "  Cancel"
        setting_expiredate.Label2.Text = "Number of days Deposit :"
        setting_expiredate.Label1.Text = "Day"

        setting_expiredate.Text = "Set expiration of alcohol"
    End Sub
    ''' <summary>
    ''' Updates the kitchen refresh-interval form, which is named PrintKit_set1 rather than
    ''' setting_kit; the interval is entered in seconds, as the unit label states.
    ''' </summary>
    Sub CheckLang_setting_kit()
        PrintKit_set1.ToolStripButton2.Text = "   Save"
        PrintKit_set1.ToolStripButton1.Text = " Cancel"
        PrintKit_set1.Label2.Text = "Refesh every"
        PrintKit_set1.Label1.Text = "Second"
        PrintKit_set1.Text = "Set time Refresh Kitchen screen"

    End Sub
    ''' <summary>
    ''' Touches no settings form; instead it renames two items on the MainMenu menu that open the
    ''' member-coding options.
    ''' </summary>
    Sub CheckLang_Setting_Member()
        MainMenu.MemberTool.Text = "System set Coding members"
        MainMenu.MemberTool2.Text = "Custom"
    End Sub
    ''' <summary>
    ''' Only the window title of the password form is set here.
    ''' </summary>
    Sub CheckLang_Setting_password()
        Setting_password.Text = "Please Set Password"
    End Sub
    ''' <summary>
    ''' Sets the English captions for the form that sets how many tables appear on one page.
    ''' </summary>
    Sub CheckLang_setting_table()
        setting_table.ToolStripButton2.Text = "   Save"
        setting_table.ToolStripButton1.Text = "  Cancel"
        setting_table.Label2.Text = "Number of Table/Page"
        setting_table.Text = "Set Number of Table/Page"

    End Sub

    ''' <summary>
    ''' Sets the English captions for the create-table form, including the picture limits shown to
    ''' the user: at most 90x65 pixels, in png, jpg or gif format.
    ''' </summary>
    Sub CheckLang_NewTable()
        NewTable.Label1.Text = "Table/Room"
        NewTable.Label2.Text = "Number of seat"
        NewTable.Label3.Text = "Remark 1"
        NewTable.Label6.Text = "Show / Not Show on Screen"
        NewTable.Button2.Text = "Cancel"
        ' The control named t_flag_n gets "Show" and t_flag_y gets "Not Show", so the caption is
        ' the reverse of what the control names suggest; code that reads these controls goes by
        ' the control, not by the caption.
        NewTable.t_flag_n.Text = "Show"
        NewTable.t_flag_y.Text = "Not Show"
        NewTable.Label4.Text = "Remark 2"
        NewTable.Label5.Text = "Remark 3"
        NewTable.Button1.Text = "Create new table"
        NewTable.CheckBox1.Text = "No Pic"
        NewTable.Label7.Text = "Not Over  90x65 pixel"
        NewTable.Label23.Text = " png , jpg  Or gif"
        NewTable.Label11.Text = "Image size displayed on the button width x length"
        NewTable.Button3.Text = "Select Picture"
        NewTable.Label24.Text = "Picture  :"

        NewTable.Text = "Create "
    End Sub
    ''' <summary>
    ''' Sets the English captions for the table layout screen; the same instruction text is used for
    ''' both the long label and the window title.
    ''' </summary>
    Sub CheckLang_Table_Plan()
        Table_Plan.Label3.Text = "Map management table (Please record the position every time. After the layout of that page already)"
        Table_Plan.Label2.Text = "Number od per page"

        Table_Plan.ToolStripMenuItem1.Text = "Edit Table"

        Table_Plan.Button4.Text = " Save position"
        Table_Plan.Button5.Text = "         Exit"

        ' This button starts a new page of tables, which pairs with the per-page count labelled
        ' just above.
        Table_Plan.Button3.Text = "Create table to new page"
        Table_Plan.Text = "Map management table (Please record the position every time. After the layout of that page already)"

    End Sub

    ''' <summary>
    ''' Sets the English captions for the bill-reason form and fills its group combo box with seven
    ''' fixed entries.
    ''' </summary>
    Sub CheckLang_BillReason()
        BillReason.Label2.Text = "Reason Thai :"
        ' AddRange appends to whatever the combo box already holds, keeping the order given, so
        ' each entry's index is its position here, from 0 to 6, plus any items that were already
        ' in the list.
        BillReason.reason_grp_cmb.Items.AddRange(New Object() {"เพิ่มAmt.อาหาร", "ลดAmt.อาหาร", "ยกเลิกอาหาร", "ยกเลิกบิล", "เปิดลิ้นชัก", "พิมพ์ซ้ำ", "ย้ายTable"})
        BillReason.Label1.Text = "Button Name :"
        BillReason.ToolStripButton1.Text = "Save Change"
        BillReason.ToolStripButton2.Text = "SaveAs New"
        BillReason.ToolStripButton3.Text = "Delete"
        BillReason.ToolStripButton4.Text = "Clear   "
        BillReason.ToolStripButton5.Text = "Exit"
        ' These are column headers of the reasons grid; the column names stay the same, so code
        ' that reads the cells by column is not affected.
        BillReason.specgrp.HeaderText = "Button Name"
        BillReason.msp_name.HeaderText = "Reason Thai"
        BillReason.reasondesc_eng.HeaderText = "Reason English"
        BillReason.Label6.Text = "Reason English :"
        BillReason.Text = "Reason Management"

    End Sub

    ''' <summary>
    ''' Sets the English captions for the cash drawer form and adds its Yes and No choices.
    ''' </summary>
    Sub CheckLang_cashdrawer()
        cashdrawer.Label1.Text = "Open drawer when bill payment"

        ' The two items are appended in this order, so "Yes" comes before "No" unless the list
        ' already held items.
        cashdrawer.ComboBox1.Items.AddRange(New Object() {"Yes", "No"})
        cashdrawer.Label2.Text = "Pin Number"
        cashdrawer.ToolStripButton2.Text = "   Save"
        cashdrawer.ToolStripButton1.Text = "  Cancel"
        cashdrawer.Text = "Drawer Management"

    End Sub
    ''' <summary>
    ''' Sets the English captions for the screen that opens the food and food-group button layout
    ''' editors.
    ''' </summary>
    Sub CheckLang_frm_group_arrange()
        frm_group_arrange.Button2.Text = "Exit  "
        frm_group_arrange.Button26.Text = "Position food on the screen"
        frm_group_arrange.Button25.Text = "Position foodgroup on the screen "
        frm_group_arrange.Text = "Set Button On Screen"
    End Sub
    ''' <summary>
    ''' Despite the trailing x in its name, this method updates the form called frmShop, covering
    ''' its toolbar, grid headers and field labels, with separate Thai and English labels for name,
    ''' address, branch and province.
    ''' </summary>
    Sub CheckLang_frmShopx()
        frmShop.ToolStripButton1.Text = "Save Change"
        frmShop.ToolStripButton2.Text = "SaveAs New"
        frmShop.ToolStripButton3.Text = "Delete"
        frmShop.ToolStripButton4.Text = "Clear   "
        frmShop.ToolStripButton5.Text = "Exit"
        frmShop.GroupBox2.Text = "Data suppliers"

        ' Grid column headers only; the columns keep their names, such as ShopID and Shop_RegID.
        frmShop.ShopID.HeaderText = "Show ID"
        frmShop.ShopName.HeaderText = "ShopName"
        frmShop.ShopBranch.HeaderText = "Branch"
        frmShop.ShopTaxID.HeaderText = "No. Tax"
        frmShop.Shop_RegID.HeaderText = "Registration No."
        frmShop.Shop_Add.HeaderText = "Address"
        frmShop.Province.HeaderText = "Province"
        frmShop.Postcode.HeaderText = "Postcode"
        frmShop.Shop_Tel.HeaderText = "Tel."
        frmShop.Shop_Fax.HeaderText = "Fax."

        frmShop.Label2.Text = "Shop ID :"
        frmShop.Label3.Text = "ShopName Thai :"
        frmShop.Label4.Text = "Address Thai :"
        frmShop.Label5.Text = "Telephone :"
        frmShop.Label6.Text = "Fax :"


        frmShop.Label1.Text = "Branch Thai :"
        frmShop.Label8.Text = "Registration No.:"
        frmShop.Label9.Text = "No. Tax:"
        frmShop.Label11.Text = "Province Thai :"
        frmShop.Label10.Text = "Postcode :"


        ' The checkbox caption tells the user that ticking it marks this shop record as the branch
        ' the system is running for.
        frmShop.cbxCurrent.Text = "Select If this restaurant branch of the system at this time"
        frmShop.Label21.Text = "ShopName English :"
        frmShop.Label20.Text = "Address English :"
        frmShop.Label16.Text = "Branch English:"
        frmShop.Label13.Text = "Province English :"

        frmShop.GroupBox1.Text = "Add/Delete/Edit suppliers"
        frmShop.Text = "Shop Detail"


    End Sub
    ''' <summary>
    ''' Sets the English captions for the supplier form, including the toolbar, grid headers and
    ''' field labels.
    ''' </summary>
    Sub CheckLang_frmSupplier()
        frmSupplier.ToolStripButton1.Text = "Save Change"
        frmSupplier.ToolStripButton2.Text = "SaveAs New"
        frmSupplier.ToolStripButton3.Text = "Delete"
        frmSupplier.ToolStripButton4.Text = "Clear   "
        frmSupplier.ToolStripButton5.Text = "Exit"
        frmSupplier.GroupBox2.Text = "Data suppliers"

        frmSupplier.SupID.HeaderText = "suppliers ID"
        frmSupplier.SupName.HeaderText = "suppliers"
        frmSupplier.SupAdd.HeaderText = "Address"
        frmSupplier.SupTel.HeaderText = "Tel."
        frmSupplier.SupFax.HeaderText = "Fax."

        frmSupplier.GroupBox1.Text = "Add/Delete/Edit suppliers"
        frmSupplier.Label1.Text = "Fax.:"
        frmSupplier.Label8.Text = "Tel. :"
        frmSupplier.Label4.Text = "Address:"
        frmSupplier.Label3.Text = "suppliers :"
        frmSupplier.Label2.Text = "suppliers ID :"
        frmSupplier.Text = "Supplier Management"

    End Sub
    ''' <summary>
    ''' Sets the English captions for the money-of-day form, including the label beside the
    ''' last-update value.
    ''' </summary>
    Sub CheckLang_moneyofday()
        moneyofday.Label1.Text = "Set Money Of Day:"
        moneyofday.Label2.Text = "Last Update :"
        moneyofday.ToolStripButton2.Text = "   Save"
        moneyofday.ToolStripButton1.Text = "  Cancel"
        moneyofday.Text = "Money Of Day"
    End Sub
    ''' <summary>
    ''' Sets the English captions for the reprint-bill form, including the POS date picker label,
    ''' the item grid headers and the totals area.
    ''' </summary>
    Sub CheckLang_reprintbill()
        re_printbill.Label14.Text = "Select Date POS : "
        re_printbill.Label5.Text = "Bill number :"

        re_printbill.index.HeaderText = "Order"

        re_printbill.ordfnamesp.HeaderText = "Item"
        re_printbill.ordqty.HeaderText = "Amount"
        re_printbill.ordprice.HeaderText = "Price"
        ' The four currency labels and two Nett labels are separate controls beside separate
        ' totals, so each one is set on its own.
        re_printbill.Label10.Text = "Bath"
        re_printbill.Label9.Text = "Bath"
        re_printbill.Label12.Text = "Member Disc (%)"
        re_printbill.Label11.Text = "Nett"
        re_printbill.Label8.Text = "Nett"
        re_printbill.Label7.Text = "Bath"
        re_printbill.Label6.Text = "Bath"
        re_printbill.Label4.Text = "Status"
        re_printbill.Label3.Text = "Sub Total"
        re_printbill.Label1.Text = "Cash Disc"
        re_printbill.Label2.Text = "Discount (%)"
        re_printbill.ToolStripButton1.Text = "   Reprint Bill"
        re_printbill.ToolStripButton2.Text = "Go to Bill Status "
        re_printbill.ToolStripButton3.Text = " Exit"
        re_printbill.Text = "Reprint Bill"

    End Sub
    ''' <summary>
    ''' Writes to the same re_printbill form as CheckLang_reprintbill, leaving Label14 untouched and
    ''' giving a title that limits the form to today's bills, so the caption shown depends on which
    ''' of the two ran last.
    ''' </summary>
    Sub CheckLang_rollback_bill()
        re_printbill.Label5.Text = "Bill number :"

        re_printbill.index.HeaderText = "Order"

        re_printbill.ordfnamesp.HeaderText = "Item"
        re_printbill.ordqty.HeaderText = "Amount"
        re_printbill.ordprice.HeaderText = "Price"
        re_printbill.Label10.Text = "Bath"
        re_printbill.Label9.Text = "Bath"
        re_printbill.Label12.Text = "Member Disc(%)"
        re_printbill.Label11.Text = "Nett"
        re_printbill.Label8.Text = "Nett"
        re_printbill.Label7.Text = "Bath"
        re_printbill.Label6.Text = "Bath"
        re_printbill.Label4.Text = "Status"
        re_printbill.Label3.Text = "Sub Total"
        re_printbill.Label1.Text = "ash Disc"
        re_printbill.Label2.Text = "Discount (%)"
        re_printbill.ToolStripButton1.Text = "   Reprint Bill"
        re_printbill.ToolStripButton2.Text = "Go to Bill Status  "
        re_printbill.ToolStripButton3.Text = " Exit"
        re_printbill.Text = "Go to Bill Status (Today Only)"
    End Sub

    ''' <summary>
    ''' Sets the English captions for the Casheir payment form: the bill list header, the
    ''' payment-received labels, the order grid headers, the totals and the payment-method buttons.
    ''' </summary>
    Sub CheckLang_Casheir()


        Casheir.billids.HeaderText = "Bill number"
        Casheir.Label6.Text = "Balance Bill :"
        Casheir.Label1.Text = "Table :"
        Casheir.Label11.Text = "Deposits included :"
        Casheir.Label10.Text = "Credit received :"
        Casheir.Label9.Text = "gift voucher received :"
        Casheir.Label8.Text = "Credit card number :"
        Casheir.Label7.Text = "Cash received :"


        Casheir.g_Index.HeaderText = "Order"
        Casheir.g_list.HeaderText = "Item"
        Casheir.g_qty.HeaderText = "Amount"
        Casheir.g_price.HeaderText = "Price"

        Casheir.Label17.Text = "Nett"
        ' Label5 and Label17 both read "Nett" on this form, while Label16 reads "Change"; Casheir1
        ' uses the reverse mapping, so the two forms' labels cannot be swapped by number.
        Casheir.Label5.Text = "Nett"


        Casheir.Label14.Text = "Vat. :"
        Casheir.Label2.Text = "Sub total :"
        Casheir.Label13.Text = "Member Disc(%) :"
        Casheir.Label3.Text = "Discount (%)  :"
        Casheir.Label12.Text = "Member ID :"
        Casheir.Label4.Text = "Cash Discount :"

        ' The button captions name the card types, and they are set separately from the generic
        ' Credit Card button below.
        Casheir.Button2.Text = "Thai Commercial Card"
        Casheir.Button1.Text = "Credit Card"
        Casheir.B_Cash.Text = "Cash"
        ' On this form Label19 reads "Pledge received"; on Casheir1 the same control name reads
        ' "Debt received".
        Casheir.Label19.Text = "Pledge received:"
        Casheir.Label18.Text = "Debt:"
        Casheir.dep_btn.Text = "Pledge"
        Casheir.debt_btn.Text = "Debt"
        Casheir.B_Credit.Text = "Thai Farmers card"
        Casheir.Label16.Text = "Change"
        Casheir.B_Close.Text = "Cancel"
        Casheir.B_Recieve.Text = "received"

        Casheir.Text = "Payment"

    End Sub

    ''' <summary>
    ''' Only the title of the amount-entry calculator is set.
    ''' </summary>
    Sub CheckLang_casheir_calculator()
        casheir_calculator.Text = "Enter the amount received"

    End Sub
    ''' <summary>
    ''' Sets the English captions for the second payment form, Casheir1, which has the same controls
    ''' as Casheir but a different label mapping, and which sets no caption for Label3.
    ''' </summary>
    Sub CheckLang_Casheir1()


        Casheir1.billids.HeaderText = "Bill number"
        Casheir1.Label6.Text = "Balance Bill :"
        Casheir1.Label1.Text = "Table :"
        Casheir1.Label11.Text = "Deposits included :"
        Casheir1.Label10.Text = "Credit received :"
        Casheir1.Label9.Text = "gift voucher received :"
        Casheir1.Label8.Text = "Credit card number :"
        ' Here Label5 is the "Change" label, and Label16, set further down, reads "Nett".
        Casheir1.Label5.Text = "Change"
        Casheir1.Label7.Text = "Cash received :"

        Casheir1.g_Index.HeaderText = "Order"
        Casheir1.g_list.HeaderText = "Item"
        Casheir1.g_qty.HeaderText = "Amount"
        Casheir1.g_price.HeaderText = "Price"

        Casheir1.Label17.Text = "Nett"
        Casheir1.Label16.Text = "Nett"


        Casheir1.Label14.Text = "Vat :"
        Casheir1.Label13.Text = "Member Disc(%) :"
        Casheir1.Label12.Text = "Member ID :"
        Casheir1.Label4.Text = "Cash Disc :"
        Casheir1.Label2.Text = "Sub Total :"
        Casheir1.dep_btn.Text = "Pledge"
        Casheir1.debt_btn.Text = "Debt"
        Casheir1.B_Cash.Text = "Cash"
        Casheir1.Button2.Text = "Thai Commercial Card"
        Casheir1.Button1.Text = "Credit Card"
        Casheir1.B_Credit.Text = "Thai Farmers card"
        Casheir1.Label19.Text = "Debt received :"
        Casheir1.Label18.Text = "Debt :"
        ' The receive button reads "Receive money" here, where Casheir uses "received".
        Casheir1.B_Recieve.Text = "Receive money"
        Casheir1.B_Close.Text = "Cancel"

        Casheir1.Text = "Payment"

    End Sub
#End Region
End Class
