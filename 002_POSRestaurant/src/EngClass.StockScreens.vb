' Assigns fixed English captions to the controls of the stock, inventory, raw-material, unit,
' zone, food-search, deposit, table-move and monthly-report forms. Each Sub targets one form
' through its Visual Basic default instance. It writes Text on labels, buttons, tool-strip
' buttons, group boxes and tab pages, writes HeaderText on grid columns, and appends choices to
' some combo boxes. The Subs share no state and do not call one another, so they can run in any
' order. Touching a default instance creates the form if it does not exist yet, and a closed
' default form is rebuilt on next access with its designer captions, so the Sub for that form must
' run again.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient
Partial Public Class EngClass
    ''' <summary>
    ''' Captions the food list form. The captions reach only the default instance of frmfoodlist and
    ''' not any copy created with New.
    ''' </summary>
    Sub CheckLang_frmfoodlist()

        frmfoodlist.Label2.Text = "Foodname"
        frmfoodlist.GroupBox1.Text = "Search"
        frmfoodlist.Label4.Text = "And/Or"
        frmfoodlist.Label1.Text = "Food Group"
        ' AddRange appends to whatever op_tbx already holds. On an empty list this gives index 0
        ' "Not Specify", 1 "Or" and 2 "And". A second call before the list is cleared adds three
        ' more entries and shifts nothing, so the list grows to six.
        frmfoodlist.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        frmfoodlist.GroupBox2.Text = "Item"
        frmfoodlist.fodid.HeaderText = "Food ID"
        frmfoodlist.fodname.HeaderText = "Foodname"
        frmfoodlist.fodprice.HeaderText = "Price"
        frmfoodlist.fodgrp.HeaderText = "Food Group"
        frmfoodlist.formula.HeaderText = "Recipes"
        frmfoodlist.Text = "Food Item"

    End Sub

    ''' <summary>
    ''' Captions the food stock form. It has two grid column sets: one for the net stock list and
    ''' one for stock history, whose columns carry a 2 suffix or are named
    ''' DataGridViewTextBoxColumn1.
    ''' </summary>
    Sub CheckLang_frmInventory()

        ' Tool-strip button captions are set by control number, so a button's number, not its
        ' position in the strip, decides which caption it gets.
        frmInventory.ToolStripButton4.Text = "Save Change"
        frmInventory.ToolStripButton1.Text = "Add to Stock"
        frmInventory.ToolStripButton5.Text = "Delete"
        frmInventory.ToolStripButton6.Text = "Search for Add yo Stock"
        frmInventory.ToolStripButton2.Text = "Clear  "
        frmInventory.ToolStripButton3.Text = "Exit"

        ' Columns of the net stock grid. AvgCost and Amount are headed as a per-unit price and a
        ' subtotal in Bath.
        frmInventory.item_id.HeaderText = "Raw material ID"
        frmInventory.item_name.HeaderText = "Raw material Name"
        frmInventory.CatName.HeaderText = "Raw material Type"
        frmInventory.Real_Qty.HeaderText = "Raw material quantity"
        frmInventory.smallunit.HeaderText = "Unit"
        frmInventory.Amount.HeaderText = "Sub Total(Bath)"
        frmInventory.AvgCost.HeaderText = "average price per unit"
        frmInventory.Pointlow.HeaderText = "Minimum level required to order"
        frmInventory.ZoneName.HeaderText = "Storage Raw material"


        frmInventory.GroupBox2.Text = "All Raw material in stock"
        frmInventory.TabPage1.Text = "Net Stock"
        frmInventory.TabPage2.Text = "History inbound and outbound Stock"

        ' Labels of the add-to-stock entry area. Label5 shows the currency beside the total price
        ' field.
        frmInventory.Label3.Text = "quantity : "
        frmInventory.Label4.Text = "Raw material Name : "
        frmInventory.Label2.Text = "Total Price : "
        frmInventory.lblUnitName.Text = "Units purchase :"
        frmInventory.Label5.Text = "Bath"

        frmInventory.GroupBox1.Text = "Add data to Stock"
        frmInventory.CheckBox1.Text = "Set Adjust Item"
        frmInventory.Button1.Text = "Search"

        ' The history column set repeats the stock columns, drops Pointlow and ZoneName, and adds
        ' CreateDate2, Remark2 and CreateUser so each inbound or outbound movement shows when it
        ' happened and who entered it.
        frmInventory.DataGridViewTextBoxColumn1.HeaderText = "Raw material ID"
        frmInventory.item_name2.HeaderText = "Raw material Name"
        frmInventory.CatName2.HeaderText = "Raw material Type"
        frmInventory.Real_Qty2.HeaderText = "Raw material quantity"
        frmInventory.Amount2.HeaderText = "Sub total(Batrh)"
        frmInventory.smallunit1.HeaderText = "Unit"
        frmInventory.AvgCost2.HeaderText = "average price per unit"
        frmInventory.CreateDate2.HeaderText = "Date/Time"
        frmInventory.Remark2.HeaderText = "Remark"
        frmInventory.CreateUser.HeaderText = "Author data"

        ' The window title keeps its trailing space as part of the caption string.
        frmInventory.Text = "Food Stock "
    End Sub
    ''' <summary>
    ''' Captions the beverage stock form. The control names match frmInventory, but every string is
    ''' set separately here, so changing a caption in CheckLang_frmInventory has no effect on this
    ''' form. The two Subs already differ in the ZoneName header and the window title.
    ''' </summary>
    Sub CheckLang_frmInventory1()

        frmInventory1.ToolStripButton4.Text = "Save Change"
        frmInventory1.ToolStripButton1.Text = "Add to Stock"
        frmInventory1.ToolStripButton5.Text = "Delete"
        frmInventory1.ToolStripButton6.Text = "Search for Add yo Stock"
        frmInventory1.ToolStripButton2.Text = "Clear   "
        frmInventory1.ToolStripButton3.Text = "Exit"

        frmInventory1.item_id.HeaderText = "Raw material ID"
        frmInventory1.item_name.HeaderText = "Raw material Name"
        frmInventory1.CatName.HeaderText = "Raw material Type"
        frmInventory1.Real_Qty.HeaderText = "Raw material quantity"
        frmInventory1.smallunit.HeaderText = "Unit"
        frmInventory1.Amount.HeaderText = "Sub Total(Bath)"
        frmInventory1.AvgCost.HeaderText = "average price per unit"
        frmInventory1.Pointlow.HeaderText = "Minimum level required to order"
        frmInventory1.ZoneName.HeaderText = "Zone Raw material"

        frmInventory1.GroupBox2.Text = "All Raw material in stock"
        frmInventory1.TabPage1.Text = "Net Stock"
        frmInventory1.TabPage2.Text = "History inbound and outbound Stock"

        ' History grid of the beverage form, set before the entry labels here; the order of
        ' assignments has no effect because each line sets an independent property.
        frmInventory1.DataGridViewTextBoxColumn1.HeaderText = "Raw material ID"
        frmInventory1.item_name2.HeaderText = "Raw material Name"
        frmInventory1.CatName2.HeaderText = "Raw material Type"
        frmInventory1.Real_Qty2.HeaderText = "v quantity"
        frmInventory1.smallunit1.HeaderText = "Unit"
        frmInventory1.Amount2.HeaderText = "Sub Total(Bath)"
        frmInventory1.AvgCost2.HeaderText = "average price per unit"
        frmInventory1.CreateDate2.HeaderText = "Date/Time"
        frmInventory1.Remark2.HeaderText = "Remark"
        frmInventory1.CreateUser.HeaderText = "Author data"

        frmInventory1.Label3.Text = "quantity : "
        frmInventory1.Label4.Text = "Raw material Name : "
        frmInventory1.Label2.Text = "Total Price : "
        frmInventory1.lblUnitName.Text = "Units purchase :"
        frmInventory1.Label5.Text = "Bath"

        frmInventory1.GroupBox1.Text = "Add data to Stock"
        frmInventory1.CheckBox1.Text = "Set Adjust Item"
        frmInventory1.Button1.Text = "Search"

        frmInventory1.Text = "Beverage Stock"

    End Sub
    ''' <summary>
    ''' Captions the raw-material management form: entry fields, a cost-history grid with Cost and
    ''' CreateDate, and the material list grid.
    ''' </summary>
    Sub CheckLang_frmItem()
        frmItem.ToolStripButton1.Text = "Save Change"
        frmItem.ToolStripButton2.Text = "SaveAs New"
        frmItem.ToolStripButton3.Text = "Delete"
        frmItem.ToolStripButton4.Text = "Clear  "
        frmItem.ToolStripButton5.Text = "Exit"
        frmItem.GroupBox1.Text = "Add/Delete/Edit Material"
        frmItem.Label6.Text = "Zone : "
        frmItem.Label3.Text = "Minimum level required to order : "
        frmItem.Label2.Text = "Raw material Name :"
        frmItem.GroupBox3.Text = "Historical cost of Material"
        frmItem.Cost.HeaderText = "Price"
        frmItem.CreateDate.HeaderText = "Date Receive"
        frmItem.Label5.Text = "Raw material Type : "
        frmItem.Label1.Text = "Raw material ID : "
        frmItem.GroupBox2.Text = "Raw material data"

        frmItem.item_id.HeaderText = "Raw material ID"
        frmItem.item_name.HeaderText = "Raw material Name"
        ' The Pointlow header states the reorder level in grams or milliliters. The surrounding
        ' parentheses only group the string and do not change it.
        frmItem.Pointlow.HeaderText = ("Minimum level required to order(Gram/Milliliter)")
        frmItem.UnitName.HeaderText = ("Unit")
        frmItem.ZoneID.HeaderText = ("Zone ID")
        frmItem.ZoneName.HeaderText = ("Zone")
        frmItem.Text = "Raw material Management"
    End Sub
    ''' <summary>
    ''' Captions the beverage management form. It mirrors CheckLang_frmItem but adds Button1, labels
    ''' the name field and column as Beverage/Cigarette, and sets no UnitName header.
    ''' </summary>
    Sub CheckLang_frmItem1()
        frmItem1.ToolStripButton1.Text = "Save Change"
        frmItem1.ToolStripButton2.Text = "SaveAs New"
        frmItem1.ToolStripButton3.Text = "Delete"
        frmItem1.ToolStripButton4.Text = "Clear    "
        frmItem1.ToolStripButton5.Text = "Exit"
        frmItem1.GroupBox1.Text = "Add/Delete/Edit Raw material"
        frmItem1.Button1.Text = "Search"
        frmItem1.Label6.Text = "Zone : "
        frmItem1.Label3.Text = "Minimum level required to order : "
        frmItem1.Label2.Text = "Beverage/Cigarette : "
        frmItem1.GroupBox3.Text = "Historical cost of Raw material"
        frmItem1.Cost.HeaderText = "Price"
        frmItem1.CreateDate.HeaderText = "Date Receive"
        frmItem1.Label5.Text = "Raw material Type : "
        frmItem1.Label1.Text = "Raw material ID : "
        frmItem1.GroupBox2.Text = "Raw material data"
        frmItem1.item_id.HeaderText = "Raw material ID"
        frmItem1.item_name.HeaderText = "Beverage/Cigarette"
        ' Here the reorder level is described in the smallest unit of each item, not in grams or
        ' milliliters as on frmItem.
        frmItem1.Pointlow.HeaderText = "Minimum level required to order(Scale as the smallest unit)"
        frmItem1.ZoneID.HeaderText = "Zone ID"
        frmItem1.ZoneName.HeaderText = "Zone"
        frmItem1.Text = "Beverage Management"
    End Sub
    ''' <summary>
    ''' Captions the raw-material lookup form: one search label and three list columns.
    ''' </summary>
    Sub CheckLang_frmItemList()
        frmItemList.Label2.Text = "Raw material Name"
        frmItemList.item_id.HeaderText = "Raw material ID"
        frmItemList.item_name.HeaderText = "Raw material Name"
        frmItemList.Pointlow.HeaderText = "Minimum level required to order"
        frmItemList.Text = "Search for Raw material"
    End Sub

    ''' <summary>
    ''' Captions the unit management form, where each unit is defined as a multiple of a smallest
    ''' unit.
    ''' </summary>
    Sub CheckLang_frmManageUnit()
        frmManageUnit.ToolStripButton1.Text = "Save Change"
        frmManageUnit.ToolStripButton2.Text = "SaveAs New"
        frmManageUnit.ToolStripButton3.Text = "Delete"
        frmManageUnit.ToolStripButton4.Text = "Clear   "
        frmManageUnit.ToolStripButton5.Text = "Exit"
        frmManageUnit.GroupBox1.Text = "Add/Delete/Edit Unit"
        ' Label3, the numeric field, Label6 and Label4 read together as one phrase. A unit of
        ' ratio 12 reads as 12 times based on the smallest unit.
        frmManageUnit.Label6.Text = "times"
        frmManageUnit.Label5.Text = "Unit Type "
        ' On an empty cbxCat list, unit types get index 0 Food Stock, 1 Beverage Stock and 2
        ' Expenditure Accounts Division. Repeated calls append duplicates after these entries.
        frmManageUnit.cbxCat.Items.AddRange(New Object() {"Food Stock", "Beverage Stock", "Expenditure Accounts Division"})
        frmManageUnit.Label4.Text = "based on the smallest unit"
        frmManageUnit.Label3.Text = "Ratio compared to the smallest unit"
        frmManageUnit.Label2.Text = "Unit Name "
        frmManageUnit.Label1.Text = "Unit ID : "
        frmManageUnit.UnitID.HeaderText = "Unit ID "
        frmManageUnit.UnitName.HeaderText = "Unit Name"
        frmManageUnit.QuantityperUnit.HeaderText = "Ratio compared to the smallest unit"
        frmManageUnit.smallunit.HeaderText = "based on the smallest unit "
        frmManageUnit.CatName.HeaderText = "Unit Type "
        frmManageUnit.Text = "Unit Management"
    End Sub
    ''' <summary>
    ''' Captions the raw-material search form and fills its three combo boxes; each AddRange
    ''' appends, so the index of each entry holds only if the box was empty.
    ''' </summary>
    Sub CheckLang_frmSearchItem()
        frmSearchItem.GroupBox1.Text = "Search"
        ' cbxResult picks which stock to search: index 0 Food Stock, 1 Beverage Stock.
        frmSearchItem.cbxResult.Items.AddRange(New Object() {"Food Stock", "Beverage Stock"})
        ' Index 0 of cbxCon is a prompt, not a condition. Indexes 1 to 3 name the fields that a
        ' second search condition can test.
        frmSearchItem.cbxCon.Items.AddRange(New Object() {"second condition in the search", "Raw material Type", "raw material balance in stock", "Zone"})
        ' Index 0 "Not Specify" stands for no comparison; indexes 1 to 6 are the comparison
        ' operators =, <, >, >=, <= and <> in that order.
        frmSearchItem.cbxOp.Items.AddRange(New Object() {"Not Specify", "=", "<", ">", ">=", "<=", "<>"})
        frmSearchItem.Label4.Text = "And/Or"
        frmSearchItem.Label2.Text = "Raw material Name/Or part of the name : "
        frmSearchItem.GroupBox2.Text = "Result"
        frmSearchItem.item_id.HeaderText = "Raw material ID"
        frmSearchItem.item_name.HeaderText = "Raw material Name"
        frmSearchItem.CatName.HeaderText = "Raw material Type"
        frmSearchItem.Real_Qty.HeaderText = "raw material in stock"
        frmSearchItem.smallunit.HeaderText = "Unit"
        frmSearchItem.Amount.HeaderText = "Sub Total(Bath)"
        frmSearchItem.AvgCost.HeaderText = "average price per unit"
        frmSearchItem.Pointlow.HeaderText = "Minimum level required to order"
        frmSearchItem.ZoneName.HeaderText = "Zone"
        frmSearchItem.Text = "Search for Raw material"
    End Sub

    ''' <summary>
    ''' Captions the zone management form: the tool strip, two entry labels and the two columns of
    ''' its zone grid.
    ''' </summary>
    Sub CheckLang_frmZone()
        frmZone.ToolStripButton1.Text = "Save Change"
        frmZone.ToolStripButton2.Text = "SaveAs New"
        frmZone.ToolStripButton3.Text = "Delete"
        frmZone.ToolStripButton4.Text = "Clear    "
        frmZone.ToolStripButton5.Text = "Exit"
        frmZone.GroupBox1.Text = "Add/Delete/Edit Zone"
        frmZone.Label2.Text = "Zone Name :"
        frmZone.Label1.Text = "Zone ID : "

        frmZone.ZoneID.HeaderText = "Zone ID"
        frmZone.ZoneName.HeaderText = "Zone Name"
        frmZone.Text = "Zone Management"
    End Sub

    ''' <summary>
    ''' Captions the food search form. Its op_tbx gets the same three entries in the same order as
    ''' frmfoodlist, so index 1 means Or and index 2 means And on both forms.
    ''' </summary>
    Sub CheckLang_SearchBev()
        SearchBev.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        SearchBev.Label1.Text = "Thai or English food"
        SearchBev.Label2.Text = "FoodGroup"
        SearchBev.Label3.Text = "** Type the name of food or only part of a food or leave blank to see all"
        SearchBev.Label4.Text = "And/Or"
        SearchBev.GroupBox1.Text = "Search"
        SearchBev.GroupBox2.Text = "Result"
        SearchBev.fodid.HeaderText = "Food ID"
        SearchBev.fodcdate.HeaderText = "Date"
        SearchBev.fodname.HeaderText = "Foodname"
        SearchBev.fodgrp.HeaderText = "Foodgroup"
        SearchBev.fodcat.HeaderText = "Subs"
        SearchBev.fodprice.HeaderText = "Price"
        ' The columns from fodset to fodsusales hold yes-or-no settings, so their headers are
        ' phrased as set or not.
        SearchBev.fodset.HeaderText = "set menu or not"
        SearchBev.fdiscount.HeaderText = "set discount or not"
        SearchBev.fodprom.HeaderText = "Max Discount"
        SearchBev.fodsusales.HeaderText = "set sale of the units or not"
        SearchBev.outofstock.HeaderText = "Out of stock"
        SearchBev.printername.HeaderText = "Printer"
        SearchBev.diagram.HeaderText = ("Position Button on Screen")
        SearchBev.flag_hide.HeaderText = ("Hide/Show Button")
        SearchBev.fodname_eng.HeaderText = "Foodname English"
        SearchBev.Text = "Search food"
    End Sub

    ''' <summary>
    ''' Captions the stock menu form. The leading spaces in several button captions are kept as part
    ''' of each string.
    ''' </summary>
    Sub CheckLang_stock()
        stock.Button14.Text = "Beverage Management"
        stock.Button10.Text = " Food  Management"
        stock.Button4.Text = "Search stock of raw materials"
        stock.Button11.Text = "          Manage Unit"
        stock.Button12.Text = "                    Raw materials Management"
        stock.Button9.Text = "         Zone Management"
        stock.Button2.Text = "          Unit Management"
        stock.Text = "raw materials stock"
    End Sub
    ''' <summary>
    ''' Captions the deposit form: the grid headers first, then the tool strip, then the entry
    ''' labels. Label8 shows the currency beside the pledge amount.
    ''' </summary>
    Sub CheckLang_deposit_frm()
        deposit_frm.dep_name.HeaderText = "Name"
        deposit_frm.dep_surname.HeaderText = "Surname"
        deposit_frm.dep_amount.HeaderText = "pledge"
        deposit_frm.dep_tel.HeaderText = "Tel."
        deposit_frm.dep_fax.HeaderText = "Fax."
        deposit_frm.remark.HeaderText = "Remark"
        deposit_frm.dep_date.HeaderText = "pledge for the date"
        deposit_frm.CreateDate.HeaderText = "On record"
        deposit_frm.ToolStripButton2.Text = "Save change"
        deposit_frm.ToolStripButton1.Text = "SaveAs New"
        deposit_frm.ToolStripButton3.Text = "Delete"
        deposit_frm.ToolStripButton4.Text = "Exit"
        deposit_frm.Label8.Text = "Bath"
        deposit_frm.Label7.Text = "pledge for the date :"
        deposit_frm.Label6.Text = "Fax. :"
        deposit_frm.Label5.Text = "Tel. :"
        deposit_frm.Label4.Text = "Remark:"
        deposit_frm.Label3.Text = "pledge :"
        deposit_frm.Label2.Text = "Surname :"
        deposit_frm.Label1.Text = "Name :"
        deposit_frm.Text = "Deposit"
    End Sub

    ''' <summary>
    ''' Captions the table-move history form. The Date and To labels frame a date range, and the
    ''' grid shows order number, source table, target table, time and user for each move.
    ''' </summary>
    Sub CheckLang_frm_movetable()
        frm_movetable.tbExport.Text = "Export Data"
        frm_movetable.TbClose.Text = "Exit"
        frm_movetable.Label3.Text = "To"
        frm_movetable.Label1.Text = "Date"
        frm_movetable.order.HeaderText = "Order No."
        frm_movetable.ftable.HeaderText = "Table"
        frm_movetable.ttable.HeaderText = "Move To"
        frm_movetable.move_date.HeaderText = "Move Time"
        frm_movetable.UserCreate.HeaderText = "Move Name"
        frm_movetable.Text = "Move Table Detail"
    End Sub

    ''' <summary>
    ''' Despite its name, this Sub sets captions on rptAccount_Daily, titling it as the monthly
    ''' revenue and expenditure report with a month picker.
    ''' </summary>
    Sub CheckLang_frmAccMonth()
        rptAccount_Daily.ToolStripButton1.Text = "Show Report"
        rptAccount_Daily.ToolStripButton5.Text = "Exit"
        rptAccount_Daily.GroupBox1.Text = "Select Month"
        rptAccount_Daily.Label2.Text = "Month :"
        rptAccount_Daily.Text = "Revenues - Expenditures Monthly Report"
    End Sub


End Class
