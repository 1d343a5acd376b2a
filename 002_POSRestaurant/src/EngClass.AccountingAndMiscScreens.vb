Imports Excel = Microsoft.Office.Interop.Excel 'excel 14.0
Imports System.IO.Ports
Imports System.IO
Imports System.IO.StringReader
Partial Public Class EngClass
    ''' <summary>
    ''' Each method writes English text onto one form through the name used here. Only the instance
    ''' reached through that name changes; a form opened some other way keeps its designer text.
    ''' </summary>
    Sub CheckLang_frmAccounting()
        ' The number in a ToolStripButton field name does not follow the order of the captions.
        ' Button5 takes Save and Button4 takes SaveAs New, so match a caption to its control by
        ' field name when editing.
        frmAccounting.ToolStripButton5.Text = "Save"
        frmAccounting.ToolStripButton4.Text = "SaveAs New"
        frmAccounting.ToolStripButton1.Text = "Delete"
        ' The trailing spaces belong to the caption and are shown as written. ToolStripButton4 on
        ' frmAlcohol_Deposits gets the same padded "Clear   ", so keep the two alike if one
        ' changes.
        frmAccounting.ToolStripButton2.Text = "Clear   "
        frmAccounting.ToolStripButton3.Text = "Exit"
        frmAccounting.GroupBox2.Text = "revenue - expenditure"
        ' HeaderText is only the column caption. The trailing space in "ID " is part of what the
        ' header shows, and it has no effect on which data the column holds.
        frmAccounting.AccID.HeaderText = "ID "
        frmAccounting.Acc_type.HeaderText = "Type of account"
        frmAccounting.ItemName.HeaderText = "Item"
        ' CatID and CatName are two separate columns whose captions differ only by the "1". Give
        ' them distinct wording if users must tell them apart.
        frmAccounting.CatID.HeaderText = "Item Type 1"
        frmAccounting.CatName.HeaderText = "Item Type"
        frmAccounting.Quanlity.HeaderText = "Amt."
        frmAccounting.UnitID.HeaderText = "Unit ID"
        frmAccounting.UnitName.HeaderText = "Unit"
        ' The same currency word appears in Label5 below and in sum_amount on
        ' frmAnalysisofmaterials. Change all three together to keep the screens consistent.
        frmAccounting.Amount.HeaderText = "Sub total(Bath)"
        ' This is the field the column binds to, not a caption. It must match the column name in
        ' the bound data or the column shows no values, so it stays as written in every language.
        frmAccounting.AvgCost.DataPropertyName = "AvgCost"
        frmAccounting.AvgCost.HeaderText = "average price per unit"
        frmAccounting.CreateDate.HeaderText = "Date/Time"
        frmAccounting.SupID.HeaderText = "Supplier ID"
        frmAccounting.SupName.HeaderText = "Supplier"
        frmAccounting.CreateUser.HeaderText = "Name of Account"
        frmAccounting.status.HeaderText = "Status"
        frmAccounting.New_AccID.HeaderText = "New ID"
        frmAccounting.Remark.HeaderText = "Remark"
        frmAccounting.Label3.Text = "Amy. : "
        frmAccounting.Label4.Text = "Item : "
        frmAccounting.Label2.Text = "All price : "
        frmAccounting.lblUnitName.Text = "Unit"
        frmAccounting.Label5.Text = "Bath"
        frmAccounting.Label1.Text = "Supplier : "
        frmAccounting.Label6.Text = "Remark: "
        frmAccounting.Label7.Text = "Type of account : "
        ' Only the caption changes here; whether the box is checked is left as it was.
        frmAccounting.CbRe.Text = "revenue"
        frmAccounting.CbEx.Text = "expenditure"
        frmAccounting.Label8.Text = "Item Type : "
        frmAccounting.Label9.Text = "Unit: "
        frmAccounting.GroupBox1.Text = "Add Item"
        ' Label10, Label11 and Label12 are three separate controls given identical text, so a
        ' change of wording has to be made on all three lines.
        frmAccounting.Label12.Text = "If not, type in the List can be added "
        frmAccounting.Label11.Text = "If not, type in the List can be added "
        frmAccounting.Label10.Text = "If not, type in the List can be added "
        ' The form's own Text is its window caption. This method, like the others in this class
        ' except CheckLang_frmIntro, sets it as its last step.
        frmAccounting.Text = "Account of revenue - expenditure"
    End Sub

    Sub CheckLang_frmAlcohol_Deposits()
        ' "(F2)" is only caption text. Nothing in this class binds the key, so changing the
        ' shortcut elsewhere means changing this caption to match.
        frmAlcohol_Deposits.ToolStripButton6.Text = "Search (F2)"
        frmAlcohol_Deposits.ToolStripButton1.Text = "Add Item"
        frmAlcohol_Deposits.ToolStripButton2.Text = "Save"
        frmAlcohol_Deposits.ToolStripButton3.Text = "Delete Item"
        frmAlcohol_Deposits.ToolStripButton4.Text = "Clear   "
        frmAlcohol_Deposits.ToolStripButton5.Text = "Exit"
        frmAlcohol_Deposits.GroupBox1.Text = "alcohol data"
        frmAlcohol_Deposits.Label10.Text = "Date of Receive alcohol :"
        frmAlcohol_Deposits.Label9.Text = "Name of Deposit :"
        ' BtnRe is a button and Label8 is its nearby label. Both use the word "Receive", so keep
        ' their wording in step.
        frmAlcohol_Deposits.BtnRe.Text = "Receive alcohol"
        frmAlcohol_Deposits.Label8.Text = "Receive :"
        frmAlcohol_Deposits.Label4.Text = "alcohol status :"
        frmAlcohol_Deposits.Label7.Text = "Expiration date :"
        frmAlcohol_Deposits.Label6.Text = "Deposit Date :"
        frmAlcohol_Deposits.Label5.Text = "alcohol balance :"
        frmAlcohol_Deposits.Label3.Text = "alcohol Brand :"
        frmAlcohol_Deposits.Label2.Text = "alcohol ID :"
        frmAlcohol_Deposits.Text = "Receive alcohol data"
    End Sub

    Sub CheckLang_frmaleartProduct()

        ' Only one toolbar button on this form gets a caption here.
        frmaleartProduct.ToolStripButton1.Text = "Exit"
        frmaleartProduct.item_id.HeaderText = "Raw material ID"
        frmaleartProduct.item_name.HeaderText = "Raw material Name"
        frmaleartProduct.Real_Qty.HeaderText = "Balance"
        ' Pointlow is the column caption for the stock level shown per item. Only the header text
        ' is set; its values come from whatever fills the grid.
        frmaleartProduct.Pointlow.HeaderText = "Point of purchase materials"
        frmaleartProduct.GroupBox2.Text = "Search"
        frmaleartProduct.Label4.Text = "And/Or"
        ' Items.AddRange appends to whatever the list already holds, so running this method twice
        ' shows each choice twice. The choices keep this order: index 0 is "Not Specify", 1 is
        ' food, 2 is beverage.
        frmaleartProduct.cbxCat.Items.AddRange(New Object() {"Not Specify", "Food Stock", "Beverage Stock"})
        frmaleartProduct.Label1.Text = "Type material"
        ' Same append rule as the list above; index 0 is "Not Specify", 1 is "Or", 2 is "And".
        frmaleartProduct.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        frmaleartProduct.Button2.Text = "Search"
        frmaleartProduct.Label2.Text = "Raw material Name"
        frmaleartProduct.GroupBox1.Text = "Raw material Item"
        ' The window caption limits the report to the current database, and frmAnalysisofmaterials
        ' uses the same wording in its title. Keep the two in step if that scope changes.
        frmaleartProduct.Text = "Materials with low to order (Current database Only)"

    End Sub

    ''' <summary>
    ''' rbAll, rbName and rbID receive only captions. Which radio button is checked is left
    ''' unchanged.
    ''' </summary>
    Sub CheckLang_frmAllist()
        frmAllist.Label2.Text = "Specify data used to search"
        frmAllist.Button1.Text = "Delete"
        frmAllist.rbAll.Text = "Show All"
        frmAllist.rbName.Text = "Name of Deposit"
        frmAllist.rbID.Text = "alcohol ID"
        frmAllist.AlcoholID.HeaderText = "alcohol ID"
        frmAllist.AlcoholBrand.HeaderText = "alcohol Brand"
        ' The "(%)" exists only in the caption. Nothing here converts or formats the values in the
        ' Quantity column.
        frmAllist.Quantity.HeaderText = "alcohol balance(%)"
        frmAllist.DepositsName.HeaderText = "Name of Deposit"
        frmAllist.DepositsDate.HeaderText = "Deposit Date"
        frmAllist.ExpirationDate.HeaderText = "Expiration date"
        frmAllist.ReceiveDate.HeaderText = "Receive Date"
        frmAllist.Re_Status.HeaderText = "Receive Status"
        frmAllist.Text = "Deposit alcohol data"
    End Sub

    Sub CheckLang_frmAnalysisofmaterials()
        frmAnalysisofmaterials.ToolStripButton1.Text = "Export to Excel File"
        frmAnalysisofmaterials.ToolStripButton5.Text = "Exit"
        frmAnalysisofmaterials.GroupBox1.Text = "Choose time period"
        ' The leading spaces are part of the caption string. Removing them shifts where the text
        ' sits on the button.
        frmAnalysisofmaterials.Button1.Text = "          Analysis Data"
        frmAnalysisofmaterials.Label1.Text = "End Date :"
        frmAnalysisofmaterials.Label4.Text = "Start Date :"
        frmAnalysisofmaterials.GroupBox2.Text = " Analysis Result"
        frmAnalysisofmaterials.TabPage1.Text = "Data"
        frmAnalysisofmaterials.Order.HeaderText = "Order No."
        frmAnalysisofmaterials.item_id.HeaderText = "Raw material ID"
        frmAnalysisofmaterials.item_name.HeaderText = "Raw material Name"
        ' These captions are long, and the grid's column widths are not adjusted here. A header
        ' may therefore be cut off if the column is narrow.
        frmAnalysisofmaterials.sum_qty.HeaderText = "Quantities are used to actually (G/ml)."
        frmAnalysisofmaterials.sum_qty_percent.HeaderText = "Amount used to think that as a% of raw materials"
        frmAnalysisofmaterials.sum_amount.HeaderText = "total cost(Bath)"
        frmAnalysisofmaterials.TabPage2.Text = "Graph"
        frmAnalysisofmaterials.Text = "Reported level of raw material(Current Database Only)"
    End Sub

    Sub CheckLang_frmBillDetail()
        frmBillDetail.TbReport.Text = "Show Report"
        frmBillDetail.tbExport.Text = "Export Data"
        frmBillDetail.ToolStripButton1.Text = "Print to POS Printer"
        frmBillDetail.TbClose.Text = "Exit"
        ' billid, bilcdate, biltotal and Emp_Name also exist on frmCash_drawer_open, but each form
        ' owns its own column objects. A caption set here does not change the other form.
        frmBillDetail.billid.HeaderText = "Bill number"
        frmBillDetail.bilcdate.HeaderText = "Date/Time"

        frmBillDetail.biltblnm.HeaderText = "Table"
        frmBillDetail.Emp_Name.HeaderText = "Issuing bills"
        ' The three discount columns each get their own caption. Keep bildiscountc, bildiscountp
        ' and bildiscountpm matched to Cash, Percent and Member respectively.
        frmBillDetail.bildiscountc.HeaderText = "Cash Disc"
        frmBillDetail.bildiscountp.HeaderText = "Percent Disc"
        frmBillDetail.bildiscountpm.HeaderText = "Member Disc"
        frmBillDetail.biltotal.HeaderText = "Total net"
        frmBillDetail.Label1.Text = "Start Date"
        frmBillDetail.Label2.Text = "End Date"
        frmBillDetail.Text = "Bill Detail Report"
    End Sub

    Sub CheckLang_frmCash_drawer_open()
        ' TbReport, tbExport and TbClose take the same three captions as on frmBillDetail, apart
        ' from the width of the Exit wording. Change both methods together for a uniform look.
        frmCash_drawer_open.TbReport.Text = "Show Report"
        frmCash_drawer_open.tbExport.Text = "Export Data"
        frmCash_drawer_open.TbClose.Text = "Exit"
        frmCash_drawer_open.GroupBox1.Text = "Please Select Date"
        frmCash_drawer_open.bilcdate.HeaderText = "Date/Time"
        ' This form shows biltotal as "Balance", while frmBillDetail shows a column of the same
        ' field name as "Total net". The captions are set independently.
        frmCash_drawer_open.biltotal.HeaderText = "Balance"
        frmCash_drawer_open.Emp_Name.HeaderText = "record person"
        frmCash_drawer_open.billid.HeaderText = "Bill number"
        frmCash_drawer_open.A.HeaderText = "Remark"
        frmCash_drawer_open.Label1.Text = "Start Date"
        frmCash_drawer_open.Label2.Text = "End Date"
        frmCash_drawer_open.GroupBox2.Text = "Show Report"
        frmCash_drawer_open.Text = "Open drawer Report"
    End Sub

    Sub CheckLang_frmcheckserial()
        ' Label1 and the window caption carry nearly the same sentence, differing only in case.
        ' Edit both when the wording changes.
        frmcheckserial.Label1.Text = "Please Specify Serial number "
        frmcheckserial.Button1.Text = "Register"
        frmcheckserial.Button3.Text = "Exit"
        frmcheckserial.Text = "Please Specify Serial Number"
    End Sub

    Sub CheckLang_frmCom_Detail()
        ' On this form the report button is ToolStripButton1, not a TbReport field as on
        ' frmBillDetail and frmCash_drawer_open, so the caption is set through that name.
        frmCom_Detail.ToolStripButton1.Text = "Show Report"
        frmCom_Detail.tbExport.Text = "Export data"
        frmCom_Detail.TbClose.Text = "Exit"
        frmCom_Detail.GroupBox1.Text = "Please Select"
        frmCom_Detail.Label2.Text = "Server Name : "
        frmCom_Detail.Label4.Text = "And/Or"
        ' Same three choices in the same order as op_tbx on frmaleartProduct. It also appends
        ' rather than replaces, so a second call doubles the list.
        frmCom_Detail.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        frmCom_Detail.Label3.Text = "To"
        frmCom_Detail.Label1.Text = "Select Date POS: "
        frmCom_Detail.Text = "Commission Detail Report "
    End Sub

    Sub CheckLang_frmdate()
        frmdate.Button1.Text = "Save"
        frmdate.Button2.Text = "Cancel"
        frmdate.Label1.Text = "Transaction Current Date"
        ' Only captions are set. The date value shown in this form's controls is left as it is.
        frmdate.Text = "Set Transaction Date"
    End Sub

    Sub CheckLang_frmEdit_member_date()
        frmEdit_member_date.Button1.Text = "OK"
        frmEdit_member_date.Button2.Text = "Cancel"
        ' "Day/Month/Year" is only label text. The format the date controls actually use is not
        ' set here, so change that separately if the order of fields changes.
        frmEdit_member_date.Label1.Text = "Day/Month/Year Register"
        frmEdit_member_date.Label2.Text = "Day/Month/Year Expire"
        frmEdit_member_date.Text = "Edit Date"
    End Sub

    ''' <summary>
    ''' Only four menu items are changed here. Unlike every other method in this class, no window
    ''' caption or label is set for this form.
    ''' </summary>
    Sub CheckLang_frmIntro()
        ' These menu items are reached by their designer field names. Renaming one in the designer
        ' needs the same change here or the class will not compile.
        frmIntro.เปลยนรปLOGOรานToolStripMenuItem.Text = "Change LOGO"
        frmIntro.ไมใสLOGOToolStripMenuItem.Text = "No LOGO"
        frmIntro.เปลยนLogoPOSToolStripMenuItem.Text = "Change Background"
        frmIntro.ไมใชToolStripMenuItem.Text = "No Background"
    End Sub

    Sub CheckLang_frmInvoice()
        frmInvoice.Label1.Text = "Name-Surname Customer"
        frmInvoice.Label2.Text = "Address"
        frmInvoice.Label3.Text = "Province"
        frmInvoice.Label4.Text = "Postcode"
        frmInvoice.Label5.Text = "Tel."
        frmInvoice.Label6.Text = "Title"
        frmInvoice.Label7.Text = "Tax invoice"
        frmInvoice.Button1.Text = "Get Data"
        frmInvoice.Label8.Text = "Put Member ID"
        frmInvoice.GroupBox1.Text = "If a member Specify Member ID to retrieve "
        frmInvoice.GroupBox3.Text = "Retrieve Item of food - beverages"
        frmInvoice.Label9.Text = "Enter the bill number, bill"
        ' The leading spaces in this caption and the two following ones are part of the strings.
        ' They are shown as written and differ in count from button to button.
        frmInvoice.ToolStripButton3.Text = "   Search Customer(F2)"
        frmInvoice.ToolStripButton1.Text = "   Print invoices"
        frmInvoice.ToolStripButton2.Text = "  Close"
        frmInvoice.index.HeaderText = "Order"
        frmInvoice.ordfnamesp.HeaderText = "Item"
        frmInvoice.ordqty.HeaderText = "Amt."
        frmInvoice.ordprice.HeaderText = "Price"
        ' The shop labels come in English and Thai pairs: Label13/Label11 for province,
        ' Label20/Label18 for address, and Label21/Label19 for shop name. Keep each pair worded
        ' alike.
        frmInvoice.Label13.Text = "Province English :"
        frmInvoice.Label20.Text = "Address English :"
        frmInvoice.Label21.Text = "Shopname English :"
        frmInvoice.Label10.Text = "Postcode :"
        frmInvoice.Label11.Text = "Province Thai :"
        frmInvoice.Label12.Text = "No. Tax :"
        frmInvoice.Label17.Text = "Tel. :"
        frmInvoice.Label18.Text = "Address Thai :"
        frmInvoice.Label19.Text = "Shopname Thai :"
        frmInvoice.Label22.Text = "Shop ID:"
        frmInvoice.GroupBox2.Text = "Shop data"
        ' Assigning Text replaces what the box holds, so calling this after shop data is loaded
        ' puts all ten shop fields back to the placeholder. Run it before the shop data is filled
        ' in.
        frmInvoice.tbx_tel.Text = "<-NO ->"
        frmInvoice.tbx_post.Text = "<-NO ->"
        frmInvoice.tbx_pro_eng.Text = "<-NO ->"
        frmInvoice.tbx_pro.Text = "<-NO ->"
        frmInvoice.tbx_add.Text = "<-NO ->"
        frmInvoice.tbx_add_eng.Text = "<-NO ->"
        frmInvoice.tbx_taxid.Text = "<-NO ->"
        frmInvoice.tbx_shpname_eng.Text = "<-NO ->"
        frmInvoice.tbx_shopName.Text = "<-NO ->"
        frmInvoice.tbx_shopid.Text = "<-NO ->"
        ' GroupBox4 holds the customer fields and GroupBox2 holds the shop fields. Their captions
        ' are what tell the two blocks apart on screen.
        frmInvoice.GroupBox4.Text = "Customer data"
        ' The window caption repeats Label7's text exactly, so a change to one should normally be
        ' made to both.
        frmInvoice.Text = "Tax invoice"
    End Sub

End Class
