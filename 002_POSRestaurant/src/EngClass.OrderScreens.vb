' Switches a set of point-of-sale screens to English by writing fixed English captions into their
' labels, buttons, group boxes, grid column headers, menu items and window titles. Each public
' method handles one form, reads no data and returns nothing. Apart from one item-list addition in
' the food-search method, each method only assigns strings, so calling it again rewrites the same
' text. The methods share no state; each reaches its form through the form's name, so that form's
' controls must already exist when the method runs. Several pairs of methods write identical
' captions to parallel forms, so any wording change has to be repeated in each copy.
Partial Public Class EngClass

    ''' <summary>
    ''' Labels the payment screen of the bill form: the deposit, debt, card, cash and discount
    ''' buttons, the received-amount labels, and the two item grids. Every caption here is also
    ''' written, word for word, by the next method for the 800 variant, so the two must be edited
    ''' together.
    ''' </summary>
    Public Sub CheckLang_Order_Order_Bill_dev1600()

        Order_Bill_dev1600.Label14.Text = "Pledge received :"
        Order_Bill_dev1600.Label22.Text = "Debt :"
        Order_Bill_dev1600.Label2.Text = "Balance bill :"
        Order_Bill_dev1600.dep_btn.Text = "Pledge"
        Order_Bill_dev1600.debt_btn.Text = "Debt"
        ' Three separate buttons get the same "Credit Card" caption, so the user cannot tell them
        ' apart by text alone; their handlers, not these captions, decide what each one does.
        Order_Bill_dev1600.Button5.Text = "Credit Card"
        Order_Bill_dev1600.Button7.Text = "Credit Card"
        Order_Bill_dev1600.Button8.Text = "Credit Card"
        Order_Bill_dev1600.Label8.Text = "Member :"
        Order_Bill_dev1600.Button2.Text = "Cash Disc"
        Order_Bill_dev1600.Button1.Text = "Discount %"
        Order_Bill_dev1600.Label7.Text = "Net Total :"
        Order_Bill_dev1600.Label4.Text = "Cash Disc :"
        Order_Bill_dev1600.bt_Bill.Text = "Payment"
        Order_Bill_dev1600.B_Close.Text = "Cancel"
        Order_Bill_dev1600.B_Cash.Text = "Cash"
        Order_Bill_dev1600.Button3.Text = "Discount Member abstaining"

        Order_Bill_dev1600.Label15.Text = "Table :"
        Order_Bill_dev1600.Label6.Text = "Discount(%) :"
        ' Label17 and Label20 both read "Cash received :", so two different fields share one
        ' caption on this screen.
        Order_Bill_dev1600.Label17.Text = "Cash received :"
        Order_Bill_dev1600.Label18.Text = "Credit Card number :"
        Order_Bill_dev1600.Label19.Text = "Credit received :"
        Order_Bill_dev1600.Label20.Text = "Cash received :"
        Order_Bill_dev1600.Label21.Text = "gift voucher received :"
        Order_Bill_dev1600.Label16.Text = "Change"

        ' Setting HeaderText changes only the header a user sees; the column's name and any data
        ' binding stay as they were, so other code that finds columns by name keeps working.
        Order_Bill_dev1600.Index_l.HeaderText = "Order"
        Order_Bill_dev1600.ordfnamesp_l.HeaderText = "Item"
        Order_Bill_dev1600.ordqty_l.HeaderText = "Amount"
        Order_Bill_dev1600.ordprice_l.HeaderText = "Price"
        Order_Bill_dev1600.ordstat_l.HeaderText = "Status"
        Order_Bill_dev1600.fodprom_l.HeaderText = "Max Discount(%)"
        Order_Bill_dev1600.Label10.Text = "Section think money"

        ' The right-hand grid gets the same headers as the left one, but it has no max-discount
        ' column to label, unlike the left grid's fodprom_l.
        Order_Bill_dev1600.Index_r.HeaderText = "Order"
        Order_Bill_dev1600.ordfnamesp_r.HeaderText = "Item"
        Order_Bill_dev1600.ordqty_r.HeaderText = "Amount"
        Order_Bill_dev1600.ordprice_r.HeaderText = "Price"
        Order_Bill_dev1600.ordstat_r.HeaderText = "Status"
        Order_Bill_dev1600.Label9.Text = "Section not think money"
        Order_Bill_dev1600.Button4.Text = "Bill Free"

        Order_Bill_dev1600.Label12.Text = "Member ID"
        Order_Bill_dev1600.Label3.Text = "Bath"
        Order_Bill_dev1600.Label1.Text = "Sub Total"
        ' Setting the form's own Text changes its title-bar caption, not any control on it.
        Order_Bill_dev1600.Text = "Print Bill"


    End Sub

    ''' <summary>
    ''' Mirrors the 1600 method line for line on the Order_Bill_dev800 form; a caption added or
    ''' changed in one method is not picked up by the other.
    ''' </summary>
    Public Sub CheckLang_Order_Bill_dev800()

        Order_Bill_dev800.Label14.Text = "Pledge received :"
        Order_Bill_dev800.Label22.Text = "Debt :"
        Order_Bill_dev800.Label2.Text = "Balance bill :"
        Order_Bill_dev800.dep_btn.Text = "Pledge"
        Order_Bill_dev800.debt_btn.Text = "Debt"
        Order_Bill_dev800.Button5.Text = "Credit Card"
        Order_Bill_dev800.Button7.Text = "Credit Card"
        Order_Bill_dev800.Button8.Text = "Credit Card"
        Order_Bill_dev800.Label8.Text = "Member :"
        Order_Bill_dev800.Button2.Text = "Cash Disc"
        Order_Bill_dev800.Button1.Text = "Discount %"
        Order_Bill_dev800.Label7.Text = "Net Total :"
        Order_Bill_dev800.Label4.Text = "Cash Disc :"
        Order_Bill_dev800.bt_Bill.Text = "Payment"
        Order_Bill_dev800.B_Close.Text = "Cancel"
        Order_Bill_dev800.B_Cash.Text = "Cash"
        Order_Bill_dev800.Button3.Text = "Discount Member abstaining"

        Order_Bill_dev800.Label15.Text = "Table :"
        Order_Bill_dev800.Label6.Text = "Discount(%) :"
        Order_Bill_dev800.Label17.Text = "Cash received :"
        Order_Bill_dev800.Label18.Text = "Credit Card number :"
        Order_Bill_dev800.Label19.Text = "Credit received :"
        Order_Bill_dev800.Label20.Text = "Cash received :"
        Order_Bill_dev800.Label21.Text = "gift voucher received :"
        Order_Bill_dev800.Label16.Text = "Change"

        Order_Bill_dev800.Index_l.HeaderText = "Order"
        Order_Bill_dev800.ordfnamesp_l.HeaderText = "Item"
        Order_Bill_dev800.ordqty_l.HeaderText = "Amount"
        Order_Bill_dev800.ordprice_l.HeaderText = "Price"
        Order_Bill_dev800.ordstat_l.HeaderText = "Status"
        Order_Bill_dev800.fodprom_l.HeaderText = "Max Discount(%)"
        Order_Bill_dev800.Label10.Text = "Section think money"

        Order_Bill_dev800.Index_r.HeaderText = "Order"
        Order_Bill_dev800.ordfnamesp_r.HeaderText = "Item"
        Order_Bill_dev800.ordqty_r.HeaderText = "Amount"
        Order_Bill_dev800.ordprice_r.HeaderText = "Price"
        Order_Bill_dev800.ordstat_r.HeaderText = "Status"
        Order_Bill_dev800.Label9.Text = "Section not think money"
        Order_Bill_dev800.Button4.Text = "Bill Free"

        Order_Bill_dev800.Label12.Text = "Member ID"
        Order_Bill_dev800.Label3.Text = "Bath"
        Order_Bill_dev800.Label1.Text = "Sub Total"
        Order_Bill_dev800.Text = "Print Bill"

    End Sub

    ''' <summary>
    ''' Labels the main order-taking screen: the current-order grid, the command buttons and the
    ''' group boxes for food types and items.
    ''' </summary>
    Public Sub CheckLang_Order_dev()
        Order_dev.GroupBox2.Text = "Current Order"
        Order_dev.GroupBox5.Text = "All food Item"
        Order_dev.g_Index.HeaderText = "Order"
        Order_dev.g_ordfname.HeaderText = "Item"
        ' g_ordfname and g_ordfnamesp are both headed "Item", so if both columns are visible, two
        ' columns show the same header.
        Order_dev.g_ordfnamesp.HeaderText = "Item"
        Order_dev.g_qty.HeaderText = "Amount"
        Order_dev.g_price.HeaderText = "Price"

        Order_dev.Label2.Text = "Sub Total"
        Order_dev.Label4.Text = "Not Specify"
        Order_dev.Label1.Text = "Server Name"
        Order_dev.Label3.Text = "Table :"
        Order_dev.Button16.Text = "Search"
        Order_dev.Button19.Text = "Combine Bill"
        Order_dev.Button14.Text = "Move Table"
        Order_dev.Button13.Text = "Reprint"
        Order_dev.Button4.Text = "Cancel"
        Order_dev.Button3.Text = "Reduce"
        Order_dev.Button2.Text = "Add"

        Order_dev.GroupBox3.Text = "Item"
        Order_dev.Button10.Text = "Clear Item"
        Order_dev.GroupBox4.Text = "List command"
        Order_dev.Button12.Text = "Customer count"
        Order_dev.Button11.Text = "Server Name"
        Order_dev.Button9.Text = "Cancel Bill"
        Order_dev.Button8.Text = "Payment"
        Order_dev.Button7.Text = "Check Bill"
        ' Btn_HoldPage and btn_PrintKit get the related captions "Fast Send" and "Send"; the
        ' controls behind them keep their own names, so searches in code must use those names.
        Order_dev.Btn_HoldPage.Text = "Fast Send"
        Order_dev.btn_PrintKit.Text = "Send"
        Order_dev.GroupBox1.Text = "Food Type"
        Order_dev.Text = "Take Order"

    End Sub

    ''' <summary>
    ''' Labels the order-search form, including its two background menu items, which are reached
    ''' through their non-English control names exactly as declared.
    ''' </summary>
    Public Sub CheckLang_search_order()
        search_order.GroupBox5.Text = "All Food Item"
        search_order.g_Index.HeaderText = "Order"
        search_order.g_list.HeaderText = "Item"
        search_order.g_qty.HeaderText = "Amt."
        search_order.g_price.HeaderText = "Price"
        search_order.g_date.HeaderText = "Date/Time Order Food"
        search_order.g_emp.HeaderText = "Server Name"
        search_order.Label2.Text = "Sub total"
        search_order.Label1.Text = "Bath"
        search_order.เปลยนรปพนหลงToolStripMenuItem.Text = "Change Background"
        search_order.ไมใชรปพนหลงToolStripMenuItem.Text = "Not use background"
    End Sub

    ''' <summary>
    ''' Only the window title of the number-entry form is set; nothing on the form itself is
    ''' relabelled.
    ''' </summary>
    Public Sub CheckLang_Calculator()
        Calculator.Text = "Please specify the required number"
    End Sub

    Public Sub CheckLang_EmpList2()
        EmpList.GroupBox1.Text = "ServerName"
        EmpList.Button2.Text = "Cancel"
        ' The leading spaces are part of the caption and push the visible text to the right inside
        ' the label.
        EmpList.Label1.Text = "                    Specify the name or partial name to search :"
    End Sub

    ''' <summary>
    ''' Sets the pop-up message text and its window title; the message itself is fixed here rather
    ''' than passed in.
    ''' </summary>
    Public Sub CheckLang_Msgbox_frm1()
        Msgbox_frm1.Label1.Text = "Sold Out!!"
        Msgbox_frm1.Text = "Results"
    End Sub

    ''' <summary>
    ''' Labels the plain bill form: two item grids, the member and discount fields and the print
    ''' button. The next method writes the same captions to Order_Bill1, so the two stay in step
    ''' only if both are edited.
    ''' </summary>
    Public Sub CheckLang_Order_Bill()
        Order_Bill.Index_l.HeaderText = "Order"
        Order_Bill.ordfnamesp_l.HeaderText = "Item"
        Order_Bill.ordqty_l.HeaderText = "Amt."
        Order_Bill.ordprice_l.HeaderText = "Price"
        Order_Bill.ordstat_l.HeaderText = "Status"
        ' This form's max-discount header omits the parentheses used on the dev1600 and dev800
        ' forms, so the grids are labelled slightly differently.
        Order_Bill.fodprom_l.HeaderText = "Max Discount%"
        '------------------right--------------
        Order_Bill.Label10.Text = "Section think money"

        Order_Bill.Index_r.HeaderText = "Order"
        Order_Bill.ordfnamesp_r.HeaderText = "Item"
        Order_Bill.ordqty_r.HeaderText = "Amt."
        Order_Bill.ordprice_r.HeaderText = "Price"
        Order_Bill.ordstat_r.HeaderText = "Status"
        Order_Bill.Label9.Text = "Section not think money"
        Order_Bill.Button4.Text = "Cill Free"

        Order_Bill.Label14.Text = "Percent"
        Order_Bill.Label12.Text = "Member ID"
        Order_Bill.Label11.Text = "Member Disc"
        Order_Bill.Button3.Text = "Member"
        Order_Bill.Label2.Text = "Balance Able to get discount"
        Order_Bill.bt_Bill.Text = "PrintBill"
        Order_Bill.Label8.Text = "Bath"
        Order_Bill.Label7.Text = "Net balance"
        Order_Bill.Label4.Text = "Cash Disc"
        Order_Bill.Label3.Text = "Bath"
        Order_Bill.Label1.Text = "Sub Total"
        Order_Bill.Label6.Text = "Discount(%)"
        Order_Bill.Text = "Print Bill"
    End Sub
    ''' <summary>
    ''' Identical in content to the Order_Bill method, applied to the Order_Bill1 form instead.
    ''' </summary>
    Public Sub CheckLang_Order_Bill1()

        Order_Bill1.Index_l.HeaderText = "Order"
        Order_Bill1.ordfnamesp_l.HeaderText = "Item"
        Order_Bill1.ordqty_l.HeaderText = "Amt."
        Order_Bill1.ordprice_l.HeaderText = "Price"
        Order_Bill1.ordstat_l.HeaderText = "Status"
        Order_Bill1.fodprom_l.HeaderText = "Max Discount%"
        '------------------right--------------
        Order_Bill1.Label10.Text = "Section think money"

        Order_Bill1.Index_r.HeaderText = "Order"
        Order_Bill1.ordfnamesp_r.HeaderText = "Item"
        Order_Bill1.ordqty_r.HeaderText = "Amt."
        Order_Bill1.ordprice_r.HeaderText = "Price"
        Order_Bill1.ordstat_r.HeaderText = "Status"
        Order_Bill1.Label9.Text = "Section not think money"
        Order_Bill1.Button4.Text = "Cill Free"

        Order_Bill1.Label14.Text = "Percent"
        Order_Bill1.Label12.Text = "Member ID"
        Order_Bill1.Label11.Text = "Member Disc"
        Order_Bill1.Button3.Text = "Member"
        Order_Bill1.Label2.Text = "Balance Able to get discount"
        Order_Bill1.bt_Bill.Text = "PrintBill"
        Order_Bill1.Label8.Text = "Bath"
        Order_Bill1.Label7.Text = "Net balance"
        Order_Bill1.Label4.Text = "Cash Disc"
        Order_Bill1.Label3.Text = "Bath"
        Order_Bill1.Label1.Text = "Sub Total"
        Order_Bill1.Label6.Text = "Discount(%)"
        Order_Bill1.Text = "Print Bill"

    End Sub

    ''' <summary>
    ''' Labels the bill-cancel form; its grid gains a bill-number column ahead of the order, item,
    ''' quantity and price headers used elsewhere.
    ''' </summary>
    Public Sub CheckLang_Order_Bill_Cancel()
        Order_Bill_Cancel.Label2.Text = "Discount (%)"
        Order_Bill_Cancel.b_submit.Text = "Cancel Bill"
        Order_Bill_Cancel.Label3.Text = "Sub Total"
        Order_Bill_Cancel.Label1.Text = "Discount(Bath)"

        Order_Bill_Cancel.billid.HeaderText = "Bill Number"
        Order_Bill_Cancel.index.HeaderText = "Order"
        Order_Bill_Cancel.ordfnamesp.HeaderText = "Item"
        Order_Bill_Cancel.ordqty.HeaderText = "Amt."
        Order_Bill_Cancel.ordprice.HeaderText = "Price"
        Order_Bill_Cancel.Text = "Cancel Bill"

    End Sub

    ''' <summary>
    ''' Sets just the cancel button and the window title of the price-choice form; other controls
    ''' keep their designer text.
    ''' </summary>
    Public Sub CheckLang_Order_FoodByPrice()
        Order_FoodByPrice.Button1.Text = "Cancel"
        Order_FoodByPrice.Text = "Please select Price"
    End Sub

    ''' <summary>
    ''' Only the title bar carries the prompt, so the quantity-to-move question appears there rather
    ''' than in a label.
    ''' </summary>
    Public Sub CheckLang_Order_QTY()
        Order_QTY.Text = "Specify number you want to move"
    End Sub

    ''' <summary>
    ''' The extra spaces inside the button captions are kept as written and affect where the text
    ''' sits on each button.
    ''' </summary>
    Public Sub CheckLang_Order_special()
        Order_special.GroupBox1.Text = "Food Type"
        Order_special.Button3.Text = "  Clear Data"
        Order_special.Button1.Text = "   OK "
        Order_special.Button2.Text = "Cancle"
        Order_special.Label2.Text = "Sub Total"
        Order_special.Label1.Text = "Special Item"
        Order_special.Text = "Special Item"
    End Sub

    ''' <summary>
    ''' Sets the cancel button and the title of the combine-bill form; nothing else on that form is
    ''' changed.
    ''' </summary>
    Public Sub CheckLang_PackBill()
        PackBill.Button1.Text = "Cancel"
        PackBill.Text = "About Combine Bill"
    End Sub

    ''' <summary>
    ''' Unlike the other methods, this one changes list contents as well as captions, so it is not
    ''' idempotent.
    ''' </summary>
    Public Sub CheckLang_SearchFood()

        ' AddRange appends to whatever the combo list already holds, so each call adds three more
        ' entries; calling this method twice on one form leaves duplicate "Not Specify", "Or" and
        ' "And" choices. Code that reads the selection by index would see index 0, 1 and 2 for
        ' these three only if the list was empty before the first call.
        SearchFood.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        SearchFood.Label2.Text = "FoodGroup"

        ' Renames the headers of every result column listed below; the column names used for
        ' binding or lookup are untouched.
        SearchFood.fodid.HeaderText = "Food ID"
        SearchFood.old_fodid.HeaderText = "Old Food ID"
        SearchFood.fodcdate.HeaderText = "Date"
        SearchFood.fodname.HeaderText = "FoodName"
        SearchFood.fodgrp.HeaderText = "FoodGroup"
        SearchFood.fodcat.HeaderText = "Subs"
        SearchFood.fodprice.HeaderText = "Price"
        SearchFood.fodset.HeaderText = "set menu or not"
        SearchFood.fdiscount.HeaderText = "set discount or not"
        SearchFood.fodprom.HeaderText = "Max discount"
        SearchFood.fodsusales.HeaderText = "set sale of the units or not."
        SearchFood.outofstock.HeaderText = "Out of stock"
        SearchFood.printername.HeaderText = "Printer"
        SearchFood.diagram.HeaderText = "Position button on screen"
        SearchFood.flag_hide.HeaderText = "Hide/Show Button"
        SearchFood.fodname_eng.HeaderText = "Foodname English"

        ' Both instruction labels only describe the search; the matching rules themselves live in
        ' the form's own code, not here.
        SearchFood.Label3.Text = "** Type the name of food or only part of a food or leave blank to see all"
        SearchFood.Label4.Text = "And/Or"
        SearchFood.GroupBox1.Text = "Search"
        SearchFood.Label1.Text = "Thai or English foodname. Food code or old foodname"
        SearchFood.GroupBox2.Text = "Result"
        SearchFood.Text = "Search Food"

    End Sub

    ''' <summary>
    ''' Labels the non-food item entry form, its two-column grid and its OK and cancel buttons.
    ''' </summary>
    Public Sub CheckLang_SpecialMenu()
        SpecialMenu.Label1.Text = "Specify Foodname"
        SpecialMenu.Label2.Text = "Price/Unit"
        SpecialMenu.Label3.Text = "Amt."

        ' The 19-character limit appears only as header text; this method sets no maximum length
        ' on any input, so any limit must be enforced elsewhere.
        SpecialMenu.Column1.HeaderText = "Special Item(not over 19 digit)"
        SpecialMenu.price.HeaderText = "Price"

        SpecialMenu.Button4.Text = "  Cancel"
        SpecialMenu.Button2.Text = "  OK"

        ' This label states a 25-character limit while the grid header states 19; both are plain
        ' captions, and neither number is enforced here.
        SpecialMenu.Label4.Text = "(not over 25 digit)"
        SpecialMenu.Text = "Non-food menu"
    End Sub

    ''' <summary>
    ''' Labels the beverage-stock menu form and its exit button.
    ''' </summary>
    Public Sub CheckLang_frm_Bevstock()
        ' As with the food-stock form, the long run of leading spaces is part of the caption and
        ' shifts the text right on the button.
        frm_Bevstock.Button7.Text = "                Keep beverage to Stock"
        frm_Bevstock.Button8.Text = "             Management Food/beverage"
        frm_Bevstock.Button1.Text = "Exit"
        frm_Bevstock.Text = "Beverage Stock"
    End Sub

    ''' <summary>
    ''' Labels the food-stock menu form; it has a recipe button that the beverage form lacks, so the
    ''' two methods are not exact copies.
    ''' </summary>
    Public Sub CheckLang_frm_Foodtock()
        frm_Foodtock.Button7.Text = "                Keep product to Stock"
        frm_Foodtock.Button2.Text = "Set Recipes"
        frm_Foodtock.Button8.Text = "             Management Food"
        frm_Foodtock.Button1.Text = "Exit"
        frm_Foodtock.Text = "Food Stock"
    End Sub

    ''' <summary>
    ''' Labels the recipe editor: its toolbar, the food search group, the raw-material grid and the
    ''' add and delete list buttons.
    ''' </summary>
    Public Sub CheckLang_frmFoodformula()
        frmFoodformula.ToolStripButton2.Text = "Save"
        frmFoodformula.ToolStripButton6.Text = "Search"
        frmFoodformula.ToolStripButton3.Text = "Delete"
        ' The trailing spaces belong to the caption and widen this toolbar button's text.
        frmFoodformula.ToolStripButton4.Text = "Clear   "
        frmFoodformula.ToolStripButton5.Text = "Exit"

        frmFoodformula.GroupBox1.Text = "Food Name"
        frmFoodformula.Button2.Text = "Search"
        frmFoodformula.Label16.Text = "Food Name :"
        frmFoodformula.GroupBox2.Text = "Recipes"
        frmFoodformula.Button3.Text = "Select"
        ' These three headers name the recipe grid's columns, which list the raw-material id, its
        ' name and the amount used; renaming them leaves the columns' data untouched.
        frmFoodformula.item_id.HeaderText = "Raw material ID"
        frmFoodformula.item_name.HeaderText = "Raw material Name"
        frmFoodformula.amount.HeaderText = "amount of Raw material used"
        frmFoodformula.Button1.Text = "Search"
        frmFoodformula.Label2.Text = "Copy Recipes From :"
        frmFoodformula.btDel.Text = "Delete"
        frmFoodformula.btAdd.Text = "Add List"
        frmFoodformula.Label1.Text = "quantity :"
        frmFoodformula.Label4.Text = "Raw material : "
        ' Sets the recipe editor's window title last, after all of its controls are labelled.
        frmFoodformula.Text = "Recipes"
    End Sub

End Class
