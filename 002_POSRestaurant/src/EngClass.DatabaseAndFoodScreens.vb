Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Partial Public Class EngClass

#Region "Button For Language"

    ''' <summary>
    ''' Each routine below sets only display text on one screen: Text, HeaderText and, on three
    ''' screens, combo box items. Any property not named keeps the value the form gives it. Apart
    ''' from the combo box lists, the order of the assignments makes no difference.
    ''' </summary>
    Sub CheckLang_Clear_db()
        ' Nine check boxes, two buttons and the title get captions here. The boxes are set out of
        ' number order, 6 before 5, with no effect. Each caption only describes what its box would
        ' remove: nothing in this routine reads a box's state or deletes data. Clear_db and the
        ' other screens are reached through their type names, which VB resolves to each form's
        ' default instance. A form created separately with New keeps the captions from its
        ' designer.
        Clear_db.CheckBox1.Text = "Remove all transaction"
        Clear_db.CheckBox2.Text = "Remove all inventory"
        Clear_db.CheckBox3.Text = "Remove all member" 'สมาชิก 
        Clear_db.CheckBox4.Text = "Remove all whisky store-away record" 'รายการเหล้าฝากและข้อมูลในรายการเหล้าฝาก 
        ' Only the words Yes and No are set. This routine gives neither button an action, so
        ' swapping these two captions would not swap what the buttons do.
        Clear_db.Button1.Text = "Yes"
        Clear_db.Button2.Text = "No"  'ไม่เคลียร์ 
        Clear_db.CheckBox6.Text = "Remove reservation record" 'ข้อมูลการจอง
        Clear_db.CheckBox5.Text = "Remove vat receipt database" 'ข้อมูลใบกำกับภาษี
        Clear_db.CheckBox7.Text = "Remove AccountRevenues - Expenditures" '-บัญชีรายรับ-รายจ่าย
        Clear_db.CheckBox8.Text = "Remove all whisky store-away transaction" '-รายการเหล้าฝากในทุกๆบิล
        Clear_db.CheckBox9.Text = "Remove Cash deposit Record"
        Clear_db.Text = "Remove Current Database"
    End Sub

    Sub CheckLang_Database_utilities()
        ' vbCrLf splits the caption over two lines. The leading spaces are part of the text and
        ' move where each line sits on the button, so keep them when editing.
        Database_utilities.Button9.Text = "          Backup To" & vbCrLf & "            History database"
        Database_utilities.Button4.Text = "   Select History Database"
        ' Button4, Button2 and Button1 each start with a different run of spaces. To keep their
        ' look when rewording, count the spaces as well as the words.
        Database_utilities.Button2.Text = "        Backup Database"
        Database_utilities.Button1.Text = "       Delete Current Database"
        ' The & marks B as the button's access key (Alt+B) and is not drawn.
        Database_utilities.Button8.Text = "&Back To Mainmenu"
        '-----------------------------------------------------
        Database_utilities.เปลยนฐานขอมลสำหรบToolStripMenuItem.Text = "Change Database for Print Report"
        ' This item and the next name a choice between the history and current databases for
        ' printed reports. This routine only words that choice; it switches nothing.
        Database_utilities.ใชฐานขอมลHistoryToolStripMenuItem.Text = "Use History Database"
        Database_utilities.ใชฐานขอมลปจจบนToolStripMenuItem.Text = "Use Current Database"
        Database_utilities.Text = "Database Management"
    End Sub

    ''' <summary>
    ''' Three labels name the main, history and PrintServer databases. This routine sets their
    ''' wording only and stores no database names.
    ''' </summary>
    Sub CheckLang_ManagePathDb()
        ManagePathDb.ToolStripButton1.Text = "Save"
        ManagePathDb.ToolStripButton2.Text = "Exit"
        '-----------------------------------------------------------------------
        ManagePathDb.Label6.Text = "(Example 192.168.1.87,1433)"
        ManagePathDb.Label9.Text = "Picture Position"
        ManagePathDb.Label12.Text = "Specify Name History Database"
        ManagePathDb.Label4.Text = "Specify Name Main Database"
        ManagePathDb.Label5.Text = "Specify Name PrintServer Database"
        ManagePathDb.Text = "Set Database Position"
    End Sub

    ''' <summary>
    ''' Shows the same database captions as ManagePathDb, plus two about a server config file, but
    ''' spread over other label numbers. A wording change has to be matched label by label between
    ''' the two routines, not by number. Label9 reads "Position Picture" here and "Picture Position"
    ''' there.
    ''' </summary>
    Sub CheckLang_ManagePathDb2()
        ManagePathDb2.ToolStripButton1.Text = "Save"
        ManagePathDb2.ToolStripButton2.Text = "Exit"
        '----------------------------------------------------------------------------
        ManagePathDb2.Label10.Text = "( FileName: POS Restaurant.exe.config )"
        ManagePathDb2.Label11.Text = "Select File Config Of Server"
        ManagePathDb2.Label9.Text = "Position Picture"
        ManagePathDb2.Label12.Text = "Specify Name PrintServer Database"
        ManagePathDb2.Label4.Text = "Specify Name Main Database"
        ' Label5 and Label6 here hold the texts that ManagePathDb shows on Label6 and Label12.
        ManagePathDb2.Label5.Text = "(Example 192.168.1.87,1433)"
        ManagePathDb2.Label6.Text = "Specify Name History Database"
        ' Both ManagePathDb routines give the window the same title, so the two screens can be
        ' told apart only by their labels.
        ManagePathDb2.Text = "Set Database Position"
    End Sub

    ''' <summary>
    ''' The grid here has fifteen columns. foodset's search grid has sixteen, adding old_fodid, and
    ''' SearchFoodDetail's has seventeen, adding old_fodid and Com. Wording the three share has to
    ''' be edited in each routine separately.
    ''' </summary>
    Sub CheckLang_addfoodset()
        addfoodset.GroupBox2.Text = "Search Result"
        addfoodset.GroupBox1.Text = "Search"
        addfoodset.Label4.Text = "And/Or"
        ' The search rule in this caption is text only; no search runs in this routine.
        addfoodset.Label3.Text = "** Type the name of food or only part of a food or leave blank to see all"
        addfoodset.Label2.Text = "Food Group"
        addfoodset.Label1.Text = "Food Name"
        ' These are the same three entries, in the same order, as on foodset and SearchFoodDetail,
        ' so index 1 is "Or" and index 2 is "And" on all three screens. A repeated call appends
        ' another set.
        addfoodset.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        '-------------------------------------------
        addfoodset.fodid.HeaderText = "Food ID"
        addfoodset.fodcdate.HeaderText = "Date"
        addfoodset.fodname.HeaderText = "Food Name"
        addfoodset.fodgrp.HeaderText = "FoodGroup"
        addfoodset.fodcat.HeaderText = "Subs"
        addfoodset.fodprice.HeaderText = "Price"
        ' The yes/no style headers read word for word the same on all three food grids: set menu,
        ' set discount, set sale of the units and Out of stock.
        addfoodset.fodset.HeaderText = "set menu or not"
        addfoodset.fdiscount.HeaderText = "set discount or not"
        addfoodset.fodprom.HeaderText = "Max Discount"
        addfoodset.fodsusales.HeaderText = "set sale of the units or not"
        addfoodset.outofstock.HeaderText = "Out of stock"
        addfoodset.printername.HeaderText = "Printer"
        ' This header reads "Position button On screen". foodset and SearchFoodDetail give their
        ' diagram column "Position on screen".
        addfoodset.diagram.HeaderText = "Position button On screen"
        addfoodset.flag_hide.HeaderText = "Hide/ShowButton"
        ' HeaderText changes only the column title. The column's place in the grid and the data it
        ' shows stay as the form set them.
        addfoodset.fodname_eng.HeaderText = "Food Name Eng."
        '-------------------------------------------
        addfoodset.Text = "Search for a food and when they click on any food. Food will be added to the food package immediately"
    End Sub

    Sub CheckLang_Adding_Sp()
        Adding_Sp.Button4.Text = "View the group"
        Adding_Sp.Label2.Text = "Specials Thai :"
        Adding_Sp.Label1.Text = "Specials Thai Name :"
        Adding_Sp.ToolStripButton1.Text = "SaveAs"
        Adding_Sp.ToolStripButton2.Text = "SaveAs New"
        Adding_Sp.ToolStripButton3.Text = "Delete Item"
        ' Trailing spaces in captions such as "Clear " are part of the text. When a tool strip
        ' button sizes itself to its text, they make it wider.
        Adding_Sp.ToolStripButton4.Text = "Clear "
        Adding_Sp.ToolStripButton5.Text = "Exit"
        Adding_Sp.GroupBox1.Text = "Add/Edit/Delete Item"
        ' Length limits given in captions, 19 digits here and 25 on FoodDetail, are text only.
        ' This routine checks no input.
        Adding_Sp.Label30.Text = "(NotOver 19 digit)"
        Adding_Sp.Label9.Text = "Print Bill"
        Adding_Sp.Label8.Text = "Specials English :"
        ' The hints on Label23 and Label11 name file types and a 90x65 pixel limit. No picture is
        ' loaded or measured here. The same 90x65 wording is repeated on FoodDetail and
        ' specialfood_group, so a change to the limit text needs all three.
        Adding_Sp.CheckBox1.Text = "No Pic"
        Adding_Sp.Label7.Text = "N=Show/Y=Hide"
        Adding_Sp.Label23.Text = " png , jpg Or gif"
        Adding_Sp.Label11.Text = "Image size displayed length x width not over 90x65 pixel"
        Adding_Sp.Label6.Text = "Hide/Show Button On Screen :"
        Adding_Sp.pic_select_btn.Text = "Select Picture"
        Adding_Sp.Label24.Text = "Food Pic"
        Adding_Sp.Label10.Text = "All food items to the list of special items"
        '-----------------------------------------------------------
        Adding_Sp.msp_id.HeaderText = "Specialfood ID"
        Adding_Sp.specgrp.HeaderText = "Specialfood Group"
        Adding_Sp.msp_name.HeaderText = "Specials Thai"
        Adding_Sp.msp_name_eng.HeaderText = "Specials English"
        Adding_Sp.msp_price.HeaderText = "Price"
        Adding_Sp.flag_hide.HeaderText = "Hide/Show Button"
        Adding_Sp.allfood.HeaderText = "Show all food items"
        '------------------------------------------------------------------
        Adding_Sp.Text = "Add/Edit/Delete Specials"
    End Sub

    ''' <summary>
    ''' Label5 and Label20 both read "Price :", and Label2 and Label3 use the FoodGroup and Subs
    ''' wording of the food grid headers. Rewording a field here leaves the headers on the other
    ''' screens unchanged unless they are edited too.
    ''' </summary>
    Sub CheckLang_FoodDetail()
        FoodDetail.Label2.Text = "FoodGroup :"
        FoodDetail.Label3.Text = "Subs :"
        FoodDetail.Label4.Text = "Food Set :"
        FoodDetail.Label5.Text = "Price :"
        FoodDetail.Label7.Text = "Printing #  :"
        FoodDetail.Label8.Text = "Reduced price  :"
        FoodDetail.Label9.Text = "Max Discount (%)  :"
        FoodDetail.Label10.Text = "Set product is sold out:"
        FoodDetail.Label14.Text = "Position button On screen :"
        FoodDetail.Label21.Text = "Specials :"
        FoodDetail.Label15.Text = "Sold by weight :"
        FoodDetail.Label22.Text = "Specials Group Name :"
        FoodDetail.Label20.Text = "Price :"
        FoodDetail.GroupBox5.Text = "Specials "
        ' Headers follow the column objects, not their numbers: Column4 is "Specials English" and
        ' Column3 is "Price".
        FoodDetail.Column1.HeaderText = "Specials Group"
        FoodDetail.Column2.HeaderText = "Specials Thai"
        FoodDetail.Column4.HeaderText = "Specials English"
        FoodDetail.Column3.HeaderText = "Price"
        FoodDetail.Label29.Text = "If not available in list added"
        FoodDetail.Button3.Text = "Delete"
        FoodDetail.Button2.Text = "Add List"
        FoodDetail.GroupBox2.Text = "Add/Edit/Delete Item"
        FoodDetail.Label33.Text = "commisson :"
        FoodDetail.Label32.Text = "(Specified or not specified any)"
        FoodDetail.Label31.Text = "Old Food ID :"
        FoodDetail.Label30.Text = "(Not over 25 digit)"
        FoodDetail.Label28.Text = "FoodName English  :"
        FoodDetail.CheckBox1.Text = "No Pic"
        ' This caption tells users what the letters mean: Y for out of stock, N for in stock.
        ' Label26 below uses Y for hide and N for show, the same as "N=Show/Y=Hide" on Adding_Sp.
        FoodDetail.Label27.Text = "Out of stock = 'Y' , Have in stock = 'N'"
        FoodDetail.Label26.Text = "  Hide = 'Y' , Show = 'N'"
        FoodDetail.Label25.Text = "Hide Button :"
        FoodDetail.Label23.Text = "If the image is large it off the screen"
        FoodDetail.Label11.Text = "Image size displayed length x width not over 90x65 pixel"
        FoodDetail.Label13.Text = "Remark 3 :"
        FoodDetail.Label12.Text = "Remark 2 :"
        FoodDetail.Button1.Text = "Select Picture"
        FoodDetail.Label24.Text = "Food Pic  :"
        FoodDetail.Label1.Text = "Remark  :"
        FoodDetail.Label16.Text = "FoodName Thai  :"
        ' The F2 in this caption is a hint only; this routine binds no key to the button.
        FoodDetail.ToolStripButton1.Text = "Search (F2)"
        FoodDetail.ToolStripButton2.Text = "Save Change"
        FoodDetail.ToolStripButton3.Text = "SaveAs New"
        FoodDetail.ToolStripButton4.Text = "Delete"
        FoodDetail.ToolStripButton5.Text = "Clear "
        FoodDetail.ToolStripButton6.Text = "Exit"
        FoodDetail.Text = "Food Detail"
    End Sub

    ''' <summary>
    ''' FoodDetail_arrange and FoodGroup set the same control names to nearly the same captions.
    ''' They differ in the title, Label2 (only here), letter case on ToolStripMenuItem1, and a
    ''' trailing space on Move_pos in FoodGroup. Edit the two routines together.
    ''' </summary>
    Sub CheckLang_FoodDetail_arrange()
        FoodDetail_arrange.ToolStripMenuItem1.Text = "Change Color Button"
        ' The Thai-named menu items keep those names as code identifiers; only their visible text
        ' becomes English.
        FoodDetail_arrange.แสดงปมToolStripMenuItem.Text = "Show Button"
        FoodDetail_arrange.ซอนปมToolStripMenuItem.Text = "Hide Button"
        FoodDetail_arrange.Label4.Text = "Destination"
        FoodDetail_arrange.Label3.Text = "Data source"
        FoodDetail_arrange.Move_pos.Text = "Press Reset Move Position"
        FoodDetail_arrange.Button5.Text = "Exit"
        FoodDetail_arrange.Button3.Text = "Add New Group"
        FoodDetail_arrange.Label2.Text = "Please Select Food Group"
        FoodDetail_arrange.Text = "Set Food Position on screen"
    End Sub

    Sub CheckLang_FoodGroup()
        FoodGroup.ToolStripMenuItem1.Text = "Change color button"
        FoodGroup.แสดงปมToolStripMenuItem.Text = "Show Button"
        FoodGroup.ซอนปมToolStripMenuItem.Text = "Hide Button"
        FoodGroup.Label4.Text = "Destination"
        FoodGroup.Label3.Text = "Data source"
        FoodGroup.Move_pos.Text = "Press Reset Move Position "
        FoodGroup.Button5.Text = "Exit"
        FoodGroup.Button3.Text = "Add New Group"
        FoodGroup.Text = "Set Food Group Position on screen"
    End Sub

    ''' <summary>
    ''' t_flag_n is captioned Show and t_flag_y Hide. These are the same N for show and Y for hide
    ''' letters that FoodDetail and Adding_Sp explain in their captions.
    ''' </summary>
    Sub CheckLang_FoodGroup_Detail()
        FoodGroup_Detail.Label1.Text = "FoodGroup Name Thai :"
        FoodGroup_Detail.t_flag_n.Text = "Show Button"
        FoodGroup_Detail.t_flag_y.Text = "Hide Button"
        FoodGroup_Detail.Button1.Text = "  Select Color"
        FoodGroup_Detail.Label2.Text = "Group Color :"
        '-----------------------
        FoodGroup_Detail.ToolStripButton1.Text = "   Save Change"
        FoodGroup_Detail.ToolStripButton4.Text = "SaveAs New"
        FoodGroup_Detail.ToolStripButton5.Text = "Clear "
        FoodGroup_Detail.ToolStripButton3.Text = "Exit"
        FoodGroup_Detail.Button5.Text = "Set Food Position on screen"
        FoodGroup_Detail.grpid.HeaderText = "Food ID"
        FoodGroup_Detail.grpdesc.HeaderText = "FoodGroup Name Thai"
        FoodGroup_Detail.grpdesc_eng.HeaderText = "FoodGroup Name English"
        FoodGroup_Detail.Flag_hide.HeaderText = "Hide/Show Button"
        FoodGroup_Detail.Label7.Text = "FoodGroup ID :"
        FoodGroup_Detail.Label8.Text = "FoodGroup Name English :"
        '-----------------------
        FoodGroup_Detail.Text = "Add/Edit/Delete FoodGroup"
    End Sub

    ''' <summary>
    ''' Two sets of grid columns are named: five before the tool strip buttons and sixteen after.
    ''' The later set adds a 2 suffix where a name would otherwise clash with fodid, fodname,
    ''' fodname_eng or fodprice from the first set.
    ''' </summary>
    Sub CheckLang_foodset()
        foodset.Label4.Text = "Bath"
        foodset.Label3.Text = "Sub Total :"
        foodset.Label2.Text = "Remark :"
        foodset.Label1.Text = "Food ID :"
        foodset.fodid.HeaderText = "Food ID"
        foodset.fodname.HeaderText = "Food Name"
        foodset.fodname_eng.HeaderText = "Food Name English"
        foodset.fodprice.HeaderText = "Price"
        foodset.FoodSetPrinter.HeaderText = "Printer"
        foodset.Label16.Text = "Food Set Name :"
        foodset.Label5.Text = "Price :"
        '----------------------------------------------------------------------
        foodset.ToolStripButton7.Text = "Select food in set  "
        foodset.ToolStripButton8.Text = " Save    "
        foodset.ToolStripButton10.Text = "Delete"
        foodset.ToolStripButton11.Text = "Clear  "
        foodset.ToolStripButton12.Text = "Exit"
        '----------------------------------------------------------------------
        foodset.fodid2.HeaderText = "Food ID"
        foodset.old_fodid.HeaderText = "Old food ID "
        foodset.fodcdate.HeaderText = "Date"
        foodset.fodname2.HeaderText = "Food Name"
        foodset.fodname_eng2.HeaderText = "Food Name English"
        foodset.fodgrp.HeaderText = "Food Group"
        foodset.fodcat.HeaderText = "Subs"
        foodset.fodprice2.HeaderText = "Price"
        foodset.fodset.HeaderText = "set menu or not"
        foodset.fdiscount.HeaderText = "set discount or not"
        foodset.fodprom.HeaderText = "Max Discount"
        foodset.fodsusales.HeaderText = "set sale of the units or not"
        foodset.outofstock.HeaderText = "Out of stock"
        foodset.printername.HeaderText = "Printer"
        foodset.diagram.HeaderText = "Position on screen"
        foodset.flag_hide.HeaderText = "Hide/Show Button"
        '----------------------------------------------------------------------
        foodset.GroupBox1.Text = "Search click the food name to add to the food set"
        ' Label7 carries the same search hint that addfoodset and SearchFoodDetail show on Label3.
        ' Label9 matches Label1 on SearchFoodDetail.
        foodset.Label7.Text = "** Type the name of food or only part of a food or leave blank to see all"
        foodset.Label8.Text = "FoodGroup"
        foodset.Label6.Text = "And/Or"
        foodset.Label9.Text = "Thai or English food name or old food id."
        ' Keep this order the same as on addfoodset and SearchFoodDetail so each index means the
        ' same choice on every screen. Like the others, it appends on every call.
        foodset.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        '----------------------------------------------------------------------
        foodset.Text = "Add detail food set"
    End Sub

    Sub CheckLang_SearchFoodDetail()
        ' AddRange appends, so each call adds three more entries, and running this routine twice
        ' on the same form leaves duplicates in the list. The entries land at index 0 "Not
        ' Specify", 1 "Or", 2 "And".
        SearchFoodDetail.op_tbx.Items.AddRange(New Object() {"Not Specify", "Or", "And"})
        SearchFoodDetail.Label2.Text = "FoodGroup"
        '----------------------------------------------------------------------
        SearchFoodDetail.fodid.HeaderText = "Food ID"
        SearchFoodDetail.old_fodid.HeaderText = "Old Food ID"
        SearchFoodDetail.fodcdate.HeaderText = "Date"
        SearchFoodDetail.fodname.HeaderText = "Food Name"
        SearchFoodDetail.fodgrp.HeaderText = "FoodGroup"
        SearchFoodDetail.fodcat.HeaderText = "Subs"
        SearchFoodDetail.fodprice.HeaderText = "Price"
        SearchFoodDetail.fodset.HeaderText = "set menu or not"
        SearchFoodDetail.fdiscount.HeaderText = "set discount or not"
        SearchFoodDetail.fodprom.HeaderText = "Max Discount"
        ' Besides the header, this binds the column to the fodsusales field of the grid's data
        ' source. It is the only binding any routine here sets; every other column keeps the
        ' DataPropertyName the form gives it.
        SearchFoodDetail.fodsusales.DataPropertyName = "fodsusales"
        SearchFoodDetail.fodsusales.HeaderText = "set sale of the units or not"
        SearchFoodDetail.outofstock.HeaderText = "Out of stock"
        SearchFoodDetail.printername.HeaderText = "Printer"
        SearchFoodDetail.diagram.HeaderText = "Position on screen"
        SearchFoodDetail.flag_hide.HeaderText = "Hide/Show Button"
        SearchFoodDetail.fodname_eng.HeaderText = "FoodName English"
        SearchFoodDetail.Com.HeaderText = "Commission"
        '----------------------------------------------------------------------
        SearchFoodDetail.Label3.Text = "** Type the name of food or only part of a food or leave blank to see all"
        SearchFoodDetail.Label4.Text = "And/Or"
        SearchFoodDetail.GroupBox1.Text = "Search"
        SearchFoodDetail.Label1.Text = "Thai or English food name or old food id."
        SearchFoodDetail.GroupBox2.Text = "Search Result"
        SearchFoodDetail.Text = "Serach Food"
    End Sub

    Sub CheckLang_specialfood_group()
        specialfood_group.CheckBox1.Text = "No Pic"
        ' chk2 is captioned Show and chk1 Hide, the reverse of their number order. The user tells
        ' the boxes apart only by these words, so keep the pairing when rewording.
        specialfood_group.chk2.Text = "Show Button"
        specialfood_group.chk1.Text = "Hide Button"
        specialfood_group.Label2.Text = "Specials Group Thai"
        specialfood_group.Label7.Text = "Specials Group English"
        specialfood_group.Label23.Text = "If the image is large it off the screen"
        specialfood_group.Label11.Text = "Image size displayed length x width not over 90x65 pixel"
        specialfood_group.pic_select_btn.Text = "Select Picture"
        specialfood_group.Label24.Text = "Food Pic  "
        specialfood_group.Label6.Text = "Remark 2"
        specialfood_group.Label3.Text = "Remark 1"
        specialfood_group.Label1.Text = "Specials Group ID"
        ' Six headers are set. memo1 and memo2 read "Remark 1" and "Remark 2", matching Label3 and
        ' Label6 above, so change them together.
        specialfood_group.specgrpid.HeaderText = "Specials Group ID"
        specialfood_group.specgrp.HeaderText = "Specials Group Thai"
        specialfood_group.specgrp_eng.HeaderText = "Specials Group English"
        specialfood_group.memo1.HeaderText = "Remark 1"
        specialfood_group.memo2.HeaderText = "Remark 2"
        specialfood_group.flag_hide.HeaderText = "Hide/Show Button"
        specialfood_group.ToolStripButton1.Text = "Save Change"
        specialfood_group.ToolStripButton4.Text = "Clear  "
        specialfood_group.ToolStripButton5.Text = "Exit"
        ' The limit of 9 groups appears only in the window title. This routine does not count
        ' groups.
        specialfood_group.Text = "Management special group. Limited to only 9 special groups"
    End Sub

#End Region

End Class
