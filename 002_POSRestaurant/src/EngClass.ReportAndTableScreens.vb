' Sets English captions on the report and table screens. Each method takes one form through its
' Visual Basic default instance and writes fixed strings to its control Text properties, its grid
' column HeaderText properties and, in most methods, its window title. The methods keep no state
' of their own and return nothing, so their only effect is on the form they name. Referring to a
' default instance creates it if it does not exist yet, so calling a method can build its form.
' The captions land only on that default instance, not on copies made with New. Running a method
' again rewrites the same strings, except where combo box items are appended.
Partial Public Class EngClass
    ''' <summary>
    ''' Covers the toolbar, the date picker group and six column headers. The window title is not
    ''' touched, so it keeps whatever the designer or other code gave it.
    ''' </summary>
    Public Sub CheckLang_rptBuyAccount()
        rptBuyAccount.TbReport.Text = "Show Report"
        rptBuyAccount.tbExport.Text = "Export data"
        rptBuyAccount.TbClose.Text = "Exit"
        rptBuyAccount.GroupBox3.Text = "Please Select Date"
        rptBuyAccount.CreateDate.HeaderText = "Date/Time"
        rptBuyAccount.ItemName.HeaderText = "Item"
        rptBuyAccount.Quanlity.HeaderText = "Amt."
        rptBuyAccount.UnitName.HeaderText = "Unit"
        ' The Quanlity column on the line above and this Amount column get the same caption, so
        ' the two headers read alike on screen.
        rptBuyAccount.Amount.HeaderText = "Amt."
        rptBuyAccount.CreateUser.HeaderText = "Account Name"
        rptBuyAccount.Label3.Text = "Start Date"
        rptBuyAccount.Label4.Text = "End Date"
        rptBuyAccount.LinkLabel1.Text = "See full screen report"
    End Sub

    ''' <summary>
    ''' Besides the toolbar, labels and bill columns, this fills the And/Or combo box, so it changes
    ''' the form's data as well as its wording.
    ''' </summary>
    Public Sub CheckLang_rptCredit2()
        rptCredit2.TbReport.Text = "Show Report"
        rptCredit2.tbExport.Text = "Export data"
        rptCredit2.TbClose.Text = "Exit"
        rptCredit2.Label4.Text = "And/Or"
        ' AddRange appends rather than replaces, so each call adds three entries, at positions 0,
        ' 1 and 2 on the first call. A second call on the same instance leaves six entries, with
        ' the three texts repeated.
        rptCredit2.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        rptCredit2.Label3.Text = "Type of card"
        rptCredit2.Label2.Text = "Validity"
        rptCredit2.Label1.Text = "To date"
        rptCredit2.bilcdate.HeaderText = "Date/Time"
        rptCredit2.biltblnm.HeaderText = "Table"
        rptCredit2.Emp_Name.HeaderText = "Issuing bills"
        rptCredit2.bildiscountc.HeaderText = "Cash Disc"
        rptCredit2.bildiscountp_amount.HeaderText = "Percent Disc"
        rptCredit2.bildiscountpm_amount.HeaderText = "Member Disc"
        rptCredit2.biltotal.HeaderText = "Total Net"
        rptCredit2.Text = "Report information for credit card payments"
    End Sub

    ''' <summary>
    ''' Only toolbar, date group and title captions change; this form has no grid headers set here.
    ''' </summary>
    Public Sub CheckLang_rptCustomer()
        rptCustomer.ToolStripButton1.Text = "Show Report"
        rptCustomer.tbExport.Text = "Export data"
        rptCustomer.TbClose.Text = "Exit"
        rptCustomer.GroupBox1.Text = "Please Select Date"
        rptCustomer.Label1.Text = "Date: "
        rptCustomer.Label3.Text = "to"
        rptCustomer.Text = "Report shows the number of customers"
    End Sub

    ''' <summary>
    ''' The three radio buttons choose between a year, a month or a period. No window title is set.
    ''' </summary>
    Public Sub CheckLang_rptdebt_detail()
        rptdebt_detail.tbExport.Text = "Export data"
        rptdebt_detail.TbClose.Text = "Exit"
        rptdebt_detail.GroupBox1.Text = "Please select"
        rptdebt_detail.Label3.Text = "to"
        rptdebt_detail.rbYear.Text = "Selt Year"
        rptdebt_detail.rbMonth.Text = "Select Month"
        rptdebt_detail.rbDay.Text = "Period"
    End Sub

    ''' <summary>
    ''' Captions follow the control, not its name: ToolStripButton2 becomes the report button and
    ''' ToolStripButton1 the graph button.
    ''' </summary>
    Public Sub CheckLang_rptHour()
        rptHour.ToolStripButton2.Text = "Show Report"
        rptHour.ToolStripButton1.Text = "Show Graph"
        rptHour.TbExport.Text = "Export data"
        rptHour.TbClose.Text = "Exit"
        rptHour.GroupBox3.Text = "Show data"
        rptHour.H.HeaderText = "Hours at"
        rptHour.SumOfbilbeforetotal.HeaderText = "Sales"
        rptHour.Label1.Text = "Please Select Date :"
        rptHour.LinkLabel1.Text = "See full screen report"
        rptHour.Text = "Sales reports each hour"
    End Sub

    ''' <summary>
    ''' Sets only the Exit button and the title, which tells the user that the figures come from the
    ''' current database alone.
    ''' </summary>
    Public Sub CheckLang_rptInventory_Report()
        rptInventory_Report.TbClose.Text = "Exit"
        rptInventory_Report.Text = "Raw material inventory report (current database only)"
    End Sub

    ''' <summary>
    ''' Sets two date-range labels and a separate date prompt, Label1, alongside the toolbar and the
    ''' title.
    ''' </summary>
    Public Sub CheckLang_rptPayment()
        rptPayment.TbReport.Text = "Show Report"
        rptPayment.tbExport.Text = "Export data"
        rptPayment.TbClose.Text = "Exit"
        rptPayment.GroupBox1.Text = "Please Select Date"
        rptPayment.Label4.Text = "Start Date"
        rptPayment.Label5.Text = "End Date"
        rptPayment.Label1.Text = "Please Select Date : "
        rptPayment.Text = "Report sales(payment)"
    End Sub

    Public Sub CheckLang_rptRe_Name()
        rptRe_Name.TbReport.Text = "Show Report"
        rptRe_Name.tbExport.Text = "Export data"
        ' The third toolbar button gets a caption for printing to the POS printer, next to the
        ' usual report, export and exit buttons.
        rptRe_Name.ToolStripButton1.Text = "Print to POS Printer"
        rptRe_Name.TbClose.Text = "Exit"
        rptRe_Name.GroupBox1.Text = "Please select"
        rptRe_Name.Label3.Text = "If you choose not to specify all of the data"
        rptRe_Name.Label4.Text = "Start Date"
        rptRe_Name.Label5.Text = "End Date"
        rptRe_Name.ordfname.HeaderText = "Item "
        rptRe_Name.sumPrice.HeaderText = "Sales"
        rptRe_Name.Label2.Text = "Please enter food name : "
        rptRe_Name.Label1.Text = "Please Select Date : "
        rptRe_Name.Text = "Sales report by foodname"
    End Sub

    ''' <summary>
    ''' Labels all the period radio buttons, from today through year-to-date and a chosen period,
    ''' together with the grid headers.
    ''' </summary>
    Public Sub CheckLang_rptSaleCat()
        ' As on rptHour, ToolStripButton1 gets "Show Report" and TbReport gets "Show Graph", so
        ' the caption does not follow the control name.
        rptSaleCat.ToolStripButton1.Text = "Show Report"
        rptSaleCat.TbReport.Text = "Show Graph"
        rptSaleCat.tbExport.Text = "Export data"
        rptSaleCat.TbClose.Text = "Exit"
        rptSaleCat.GroupBox1.Text = "Please select Type of report"
        rptSaleCat.RbYtd.Text = "Report yesterday"
        rptSaleCat.order.HeaderText = "Order No."
        rptSaleCat.grpdesc.HeaderText = "Food group"
        rptSaleCat.price.HeaderText = "Sales"
        ' Label1 and Label2 both read "Time :", so each time field next to them carries the same
        ' prompt.
        rptSaleCat.Label1.Text = "Time :"
        rptSaleCat.Label2.Text = "Time :"
        rptSaleCat.Label3.Text = "Start Date"
        rptSaleCat.Label4.Text = "End Date"
        rptSaleCat.RbYear.Text = "Report current year"
        rptSaleCat.RbMonth.Text = "Report Current Month"
        rptSaleCat.Rb30.Text = "Report the last 30 days"
        rptSaleCat.Rb7.Text = "Report the last 7 days"
        rptSaleCat.RbToday.Text = "Report daily"
        rptSaleCat.RbDuration.Text = "report Select period"
        rptSaleCat.LinkLabel1.Text = "See full screen report"
        rptSaleCat.Text = "Sales reports for each group"
    End Sub

    ''' <summary>
    ''' The grid headers match those in CheckLang_rptSales_currenttimex word for word, but this form
    ''' also has a period selector with year, month and period options.
    ''' </summary>
    Public Sub CheckLang_rptSales_currenttime()
        rptSales_currenttime.tbExport.Text = "Export data"
        rptSales_currenttime.TbClose.Text = "Exit"
        rptSales_currenttime.SumOfbilbeforetotal.HeaderText = "Net sales"
        rptSales_currenttime.cash_get.HeaderText = "Cash received"
        rptSales_currenttime.credit_get.HeaderText = "Credit received"
        rptSales_currenttime.voucher.HeaderText = "Gift voucher received"
        rptSales_currenttime.discount_cash.HeaderText = "Cash Disc"
        rptSales_currenttime.discount_percent.HeaderText = "Discount %"
        rptSales_currenttime.discount_member.HeaderText = "Member Disc"
        rptSales_currenttime.get_get.HeaderText = "Net revenue"
        rptSales_currenttime.GroupBox1.Text = "Please select"
        rptSales_currenttime.Label3.Text = "to"
        rptSales_currenttime.rbYear.Text = "Select Year"
        rptSales_currenttime.rbMonth.Text = "Select Monyh"
        rptSales_currenttime.rbDay.Text = "Period"
    End Sub

    ''' <summary>
    ''' Sets the same nine headers and toolbar captions as the method above, but no period selector,
    ''' and adds a window title.
    ''' </summary>
    Public Sub CheckLang_rptSales_currenttimex()
        rptSales_currenttimex.tbExport.Text = "Export data"
        rptSales_currenttimex.TbClose.Text = "Exit"
        rptSales_currenttimex.SumOfbilbeforetotal.HeaderText = "Net sales"
        rptSales_currenttimex.cash_get.HeaderText = "Cash received"
        rptSales_currenttimex.credit_get.HeaderText = "Credit received"
        rptSales_currenttimex.voucher.HeaderText = "Gift voucher received"
        rptSales_currenttimex.discount_cash.HeaderText = "Cash Disc"
        rptSales_currenttimex.discount_percent.HeaderText = "Discount %"
        rptSales_currenttimex.discount_member.HeaderText = "Member Disc"
        rptSales_currenttimex.get_get.HeaderText = "Net revenue"
        rptSales_currenttimex.Text = "Current time sales "
    End Sub

    ''' <summary>
    ''' Gives six stock grid headers, including the minimum purchase column, with no window title.
    ''' </summary>
    Public Sub CheckLang_rptStock()
        rptStock.tbExport.Text = "Export data"
        rptStock.TbClose.Text = "Exit"
        rptStock.CatName.HeaderText = "Type material"
        rptStock.item_name.HeaderText = "raw material name"
        rptStock.Real_Qty.HeaderText = "raw material inventory"
        rptStock.smallunit.HeaderText = "Unit"
        rptStock.Amount.HeaderText = "Nett"
        rptStock.Pointlow.HeaderText = "Minimum purchase required"
    End Sub

    ''' <summary>
    ''' Fills the And/Or combo box in the same way as CheckLang_rptCredit2, so the note on appending
    ''' applies here too.
    ''' </summary>
    Public Sub CheckLang_rptSum_Sale()
        rptSum_Sale.ToolStripButton1.Text = "Show Report"
        rptSum_Sale.tbExport.Text = "Export data"
        rptSum_Sale.TbClose.Text = "Exit"
        rptSum_Sale.GroupBox1.Text = "Please select"
        rptSum_Sale.Label2.Text = "Category : "
        rptSum_Sale.Label4.Text = "And/Or"
        ' Each call appends three more entries to op_tbx; nothing here clears the list first.
        rptSum_Sale.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        rptSum_Sale.Label3.Text = "to"
        rptSum_Sale.Label1.Text = "Slect Date POS : "
        rptSum_Sale.Text = "Report sales"
    End Sub

    ''' <summary>
    ''' Sets a status legend, two counter labels, paging and the table move and split buttons on the
    ''' table map.
    ''' </summary>
    Public Sub CheckLang_Table_frm()
        ' The legend explains the table colours in words only. This method does not tie any colour
        ' to a table state.
        Table_frm.Label6.Text = " Status Table -> gray = empty unpaid Item / yellow = ordered food and / red = Revenge and unpaid / orange = table book"
        Table_frm.Label4.Text = "Waiting payment:"
        Table_frm.Label3.Text = "Order Food :"
        Table_frm.Label2.Text = "Show per page"
        Table_frm.Button6.Text = "Cancel"
        Table_frm.Button3.Text = "Cancelก"
        Table_frm.Button5.Text = "   Separate Table"
        Table_frm.Button4.Text = "Move Table"
        Table_frm.Label7.Text = "Date "
        ' The window title repeats a shorter form of the colour legend.
        Table_frm.Text = "Map View Table food Gray = empty or does not owe Item / yellow = ordered food and / Red = check and unpaid bills "
    End Sub

    ''' <summary>
    ''' Shares the counter labels, paging label and title text with CheckLang_Table_frm, and adds
    ''' captions for two background menu items.
    ''' </summary>
    Public Sub CheckLang_Table_frm2()
        ' The menu item member names are used exactly as declared on the form, so any rename there
        ' must be matched here.
        Table_frm2.เปลยนพนหลงToolStripMenuItem.Text = "Change Background"
        Table_frm2.ไมใชรปพนหลงToolStripMenuItem.Text = "No Background"
        Table_frm2.Label4.Text = "Waiting payment :"
        Table_frm2.Label3.Text = "Order Food :"
        Table_frm2.Label2.Text = "Show per page"
        Table_frm2.Text = "Map View Table food Gray = empty or does not owe Item / yellow = ordered food and / Red = check and unpaid bills "
    End Sub

    ''' <summary>
    ''' Only the cancel button and the title are set. The leading spaces in the caption are part of
    ''' the text.
    ''' </summary>
    Public Sub CheckLang_Table_List()
        Table_List.Button2.Text = "  Cancel"
        Table_List.Text = "table that can move the item"
    End Sub
    ''' <summary>
    ''' Sets the cancel button and the title of the table split screen.
    ''' </summary>
    Public Sub CheckLang_Table_split_frm()
        Table_split_frm.b_cancel.Text = "Cancel"
        Table_split_frm.Text = "Sub-table data"
    End Sub

End Class
