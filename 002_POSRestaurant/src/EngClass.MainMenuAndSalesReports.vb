' Replaces the captions on the member, shop, table list, kitchen, login, main menu, reason and
' sales report screens with English text, using one Sub per screen. Each Sub only assigns Text or
' HeaderText on members reached through a screen's name. None reads a value or returns one, so the
' Subs share no state and can run in any order or more than once. A Sub acts on whatever object
' its screen name refers to when it runs, and any later assignment to the same property replaces
' these strings.
Partial Public Class EngClass


    ''' <summary>
    ''' Sets three kinds of caption: button text, label and group box text, and the column headers
    ''' of the member-type grid. Column headers are set through HeaderText rather than Text, so a
    ''' column moved into a control or out of one needs the other property here.
    ''' </summary>
    Sub CheckLang_frmMember1()
        ' The "(F2)" is only part of the caption and binds no key; if the form's key handling
        ' changes, this text has to be changed to match by hand.
        frmMember1.B_serch.Text = "Search (F2)"
        frmMember1.B_add.Text = "Register"
        frmMember1.B_save.Text = "Save"
        frmMember1.B_Re.Text = "Renew Member"
        frmMember1.B_up.Text = "Upgrade Member"
        frmMember1.B_Cancel.Text = "Cancel Member"
        ' The trailing spaces belong to the string. The same padded "Clear   " is also assigned on
        ' the shop and kitchen screens, so keep all three copies alike when changing one.
        frmMember1.B_Clear.Text = "Clear   "
        frmMember1.B_Close.Text = "Exit"
        frmMember1.GroupBox2.Text = "Member Data"
        frmMember1.Label32.Text = "Limited right to renew"
        frmMember1.Label30.Text = "Year"
        frmMember1.Label23.Text = "All renew"
        frmMember1.Label25.Text = "Year"
        frmMember1.Label27.Text = "Year"
        frmMember1.Label26.Text = "Rest right to renew"
        frmMember1.Label4.Text = "Type of Lifetime member"
        frmMember1.lbx_lastrenewdate.Text = "Day/month/year to register"
        frmMember1.lbx_lastrenew.Text = "Day/month/year to renew"
        frmMember1.lb_expired.Text = "Day/month/year to register"
        frmMember1.lb_regist.Text = "Day/month/year to register"
        frmMember1.Label22.Text = "Food Disc"
        frmMember1.Label20.Text = "Bath"
        frmMember1.Label19.Text = "Bath"
        ' From here to the grid block's end, each assignment renames one column header; the
        ' member-type data shown beneath those headers is unaffected.
        frmMember1.MemberType.HeaderText = "MemberType ID"
        frmMember1.MemberTypeName.HeaderText = "Type of Member"
        frmMember1.Memtype.HeaderText = "Type of Lifetime member"
        frmMember1.AdmitMemberfee.HeaderText = "Register fee"
        frmMember1.MemberRenew.HeaderText = "Renew fee"
        frmMember1.MemberUpgrade.HeaderText = "upgrade member fee"
        frmMember1.MemberDuration.HeaderText = "Duration(year)"
        frmMember1.BuyRateDiscount.HeaderText = "Food Disc (%) "
        frmMember1.Label18.Text = "Day/month/year Expiration"
        frmMember1.Label12.Text = "Renew fee"
        frmMember1.Label10.Text = "Member Status"
        frmMember1.Label5.Text = "Register fee"
        frmMember1.Label1.Text = "Type of Member"
        frmMember1.Label15.Text = "Type of Member"
        frmMember1.Label3.Text = "Day/month/year to register"
        frmMember1.GroupBox3.Text = "Personal information"
        ' The JPG-only and 160x140 limits appear here only as displayed text; nothing in this Sub
        ' checks a chosen picture against them.
        frmMember1.Label35.Text = "JPG Only"
        frmMember1.Label37.Text = "Not over 160x140 pixel"
        frmMember1.Label36.Text = "Image size displayed on the button width x length"
        frmMember1.CheckBox1.Text = "No Pic"
        frmMember1.Label9.Text = "Postcode"
        frmMember1.Label8.Text = "Province"
        frmMember1.Label7.Text = "Address"
        frmMember1.Label6.Text = "Tel."
        frmMember1.Label17.Text = "Birthdate"
        frmMember1.Label13.Text = "Title/Name-Surname"
        frmMember1.Label16.Text = "ID Card number"
        frmMember1.Button2.Text = "Select Picture"
        frmMember1.Label14.Text = "Member ID"

    End Sub

    ''' <summary>
    ''' Sets the toolbar captions, the supplier grid headers and the edit-field labels, and then
    ''' sets the window title last. The labels come in Thai/English pairs for name, address, branch
    ''' and province, so a field added for one language normally needs a matching label for the
    ''' other.
    ''' </summary>
    Sub CheckLang_frmShop()

        frmShop.ToolStripButton1.Text = "Save Change"
        frmShop.ToolStripButton2.Text = "SaveAs New"
        frmShop.ToolStripButton3.Text = "Delete"
        frmShop.ToolStripButton4.Text = "Clear   "
        frmShop.ToolStripButton5.Text = "Exit"

        frmShop.GroupBox2.Text = "Data suppliers"
        ' These HeaderText assignments rename the supplier grid's columns; a column added to the
        ' grid keeps its designer header unless a line is added here.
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
        ' The checkbox caption is a full instruction sentence, so a checkbox sized for the old
        ' text may clip this wording.
        frmShop.cbxCurrent.Text = "Select If this restaurant branch of the system at this time"
        frmShop.Label21.Text = "ShopName English :"
        frmShop.Label20.Text = "Address English :"
        frmShop.Label16.Text = "Branch English:"
        frmShop.Label13.Text = "Province English :"
        frmShop.GroupBox1.Text = "Add/Delete/Edit suppliers"
        ' Assigning the form's own Text changes the title bar rather than a control.
        frmShop.Text = "Shop Detail"
    End Sub

    ''' <summary>
    ''' Sets the two background menu items, the status and paging labels, and the title.
    ''' </summary>
    Sub CheckLang_frmTableList()

        ' The Thai identifiers are used exactly as declared on the form, so renaming either menu
        ' item means editing this line too.
        frmTableList.เปลยนพนหลงToolStripMenuItem.Text = "Change Background"
        frmTableList.ไมใชรปพนหลงToolStripMenuItem.Text = "No Background"
        frmTableList.Label4.Text = "Waiting for payment :"
        frmTableList.Label3.Text = "Order food :"
        frmTableList.Label2.Text = "Number per page"
        ' The title carries a colour legend, orange for a busy table and gray for an empty one, as
        ' plain text; if the table colours change, this caption must be updated separately.
        frmTableList.Text = "Table lists the permitted booking - Orange = Table is busy, gray = empty table"

    End Sub

    ''' <summary>
    ''' Sets the kitchen screen's labels, its Order, Time, Food Name and Table button captions, its
    ''' Clear button and its title.
    ''' </summary>
    Sub CheckLang_Kitchen()

        ' The trailing space in "latest information at the time " is part of the caption and
        ' separates it from whatever is displayed after this label.
        Kitchen.Label6.Text = "latest information at the time "
        Kitchen.Label5.Text = "Item    "
        Kitchen.Label1.Text = "Food items sent to the kitchen"
        Kitchen.Label4.Text = "Total :"
        Kitchen.ordid_btn.Text = "Order"
        Kitchen.Button6.Text = "Time"
        Kitchen.Button3.Text = "Clear   "
        Kitchen.Button5.Text = "Food Name"
        Kitchen.Button4.Text = "Table"
        Kitchen.Text = "Screen for the food"

    End Sub

    ''' <summary>
    ''' Only the four logo and background menu items are set, so the login window's title and other
    ''' controls keep the text they already had.
    ''' </summary>
    Sub CheckLang_LogIn()

        LogIn.ใสLOGOToolStripMenuItem.Text = "Put LOGO"
        LogIn.ไมใสLOGOToolStripMenuItem.Text = "No LOGO"
        LogIn.เปลยนภาพพนหลงToolStripMenuItem.Text = "Change Background"
        LogIn.ไมใสภาพพนหลงToolStripMenuItem.Text = "Use Background Defult"


    End Sub

    ''' <summary>
    ''' A single assignment that changes only the window title of this screen.
    ''' </summary>
    Sub CheckLang_LogInauthen()
        LogInauthen.Text = "Special authority to set up"
    End Sub

    ''' <summary>
    ''' Sets the main menu's buttons, several menu strips, the report database and kitchen ticket
    ''' toggles, and finally the window title.
    ''' </summary>
    Sub CheckLang_MainMenu()

        MainMenu.signup.Text = "Register/renew Member "
        ' The leading spaces are part of each button string and push the caption sideways within
        ' the button; removing or adding spaces changes where the text appears.
        MainMenu.Button10.Text = "                   Open Drawer   "
        MainMenu.Button11.Text = "                 Specify the money of the day "
        MainMenu.Button13.Text = "             Pledge"
        MainMenu.Button14.Text = "      Reprint Bill"
        ' In a Windows Forms button caption, the ampersand marks the following letter as the
        ' access key, so Alt+E activates this button and the ampersand itself is not shown.
        MainMenu.Button28.Text = "                      &Exit"
        MainMenu.Button4.Text = "       Database Management   "
        MainMenu.Button33.Text = "                   Employee Rights Management    "
        MainMenu.Button31.Text = "Information Management Group Specials"
        MainMenu.Button32.Text = "            Management reasons"
        ' A doubled ampersand is drawn as one literal ampersand, so this caption reads "Printer
        ' Management&Tax invoice" and creates no access key.
        MainMenu.Button23.Text = "                 Printer Management&&Tax invoice   "
        MainMenu.Button24.Text = "                Map Table Management    "
        MainMenu.Button19.Text = "              Detailed set of food management"
        MainMenu.Button20.Text = "                  Manage special items"
        MainMenu.Button15.Text = "          Food Management   "
        MainMenu.Button16.Text = "              Food Group Management"
        MainMenu.Button7.Text = "Go to Bill Status"
        MainMenu.Button9.Text = "           Kitchen"
        MainMenu.Button2.Text = "                 Report"
        MainMenu.Button5.Text = "             Book Table"
        MainMenu.Button6.Text = "                   Map Table"
        MainMenu.Button3.Text = "privilege Member Management"
        MainMenu.Button1.Text = "Into account the revenue - expenditure"
        MainMenu.Button18.Text = "Shop Management"
        MainMenu.Button17.Text = "Supplier Management"
        MainMenu.Button21.Text = "issue Tax invoice "
        MainMenu.Button22.Text = "Deposit alcohol "
        ' Several separate menu items below receive identical captions such as "File", "Exit",
        ' "Set Defaults of program" and "Set database path". Each is assigned on its own line, so
        ' a wording change must be repeated for every copy or the menus will disagree.
        MainMenu.ไฟลToolStripMenuItem1.Text = "File"
        MainMenu.ปดโปรแกรมToolStripMenuItem1.Text = "Exit"
        MainMenu.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem.Text = "Set Defaults of program"
        MainMenu.เกยวกบครวToolStripMenuItem1.Text = "Table About"
        MainMenu.กำหนดจำนวนโตะหนาToolStripMenuItem1.Text = "Set Table/Page"
        MainMenu.เกยวกบครวToolStripMenuItem2.Text = "Kitchen About"
        MainMenu.กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem.Text = "Refresh the screen time kitchen"
        MainMenu.เกยวกบการรบชำระToolStripMenuItem1.Text = "Payment About"
        MainMenu.กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem.Text = "Set minimum payment amount for credit card"
        MainMenu.ฐานขอมลToolStripMenuItem1.Text = "database"
        MainMenu.กำหนดPathของฐานขอมลToolStripMenuItem.Text = "Set database path"
        MainMenu.FileToolStripMenuItem.Text = "File"
        MainMenu.ExitToolStripMenuItem.Text = "Exit"
        MainMenu.SettingToolStripMenuItem.Text = "Set Defaults of program"
        MainMenu.TableToolStripMenuItem.Text = "Table About"
        MainMenu.กำหนดจำนวนโตะหนาToolStripMenuItem.Text = "Set Table/Page"
        MainMenu.เกยวกบครวToolStripMenuItem.Text = "Kitchen About"
        MainMenu.กำหนดเวลาRefreshหนาจอToolStripMenuItem.Text = "Refresh the screen time kitchen"
        MainMenu.เกยวกบการรบชำระToolStripMenuItem.Text = "Payment About"
        MainMenu.กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem.Text = "Set minimum payment amount for credit card"
        MainMenu.ฐานขอมลToolStripMenuItem.Text = "Database"
        MainMenu.กำหนดPathฐานขอมลToolStripMenuItem.Text = "Set database path"
        MainMenu.Button25.Text = "        System date"
        MainMenu.Button26.Text = "Set Position button on the screen"
        MainMenu.ไฟลToolStripMenuItem.Text = "File"
        MainMenu.ปดโปรแกรมToolStripMenuItem.Text = "Exit"
        MainMenu.ToolStripMenuItem1.Text = "File"
        MainMenu.ToolStripMenuItem2.Text = "Exit"
        MainMenu.ToolStripMenuItem3.Text = "Set Defaults of program"
        MainMenu.ToolStripMenuItem4.Text = "Table About"
        MainMenu.ToolStripMenuItem5.Text = "Set Table/Page"
        MainMenu.ToolStripMenuItem6.Text = "Kitchen About"
        MainMenu.ToolStripMenuItem7.Text = "Refresh the screen time kitchen"
        MainMenu.ToolStripMenuItem8.Text = "Payment About"
        MainMenu.ToolStripMenuItem9.Text = "Set minimum payment amount for credit card"
        MainMenu.ToolStripMenuItem10.Text = "Database"
        MainMenu.ToolStripMenuItem11.Text = "Set database path"
        ' This item and the two after it form a choice between the history database and the
        ' current database for reports; the captions are the only distinction this Sub gives them.
        MainMenu.เปลยนฐานขอมลสำหรบการพมพรายงานToolStripMenuItem.Text = "Changes database for Print Report."
        MainMenu.ใชฐานขอมลHistoryToolStripMenuItem.Text = "Use History database"
        MainMenu.ใชฐานขอมลปจจบนToolStripMenuItem.Text = "Use current database"
        MainMenu.CccToolStripMenuItem.Text = "File"
        MainMenu.ปดToolStripMenuItem.Text = "Exit"
        MainMenu.กำหนดคาเรมตนของโปรแกรมToolStripMenuItem1.Text = "Set Defaults of program"
        MainMenu.MToolStripMenuItem3.Text = "Kitchen About"
        MainMenu.MRefresh.Text = "Refresh the screen time kitchen"
        MainMenu.MToolStripMenuItem2.Text = "Payment About"
        MainMenu.MenuItem1.Text = "Set minimum payment amount for credit card"
        MainMenu.MReserv_Tool.Text = "Booking Table About"
        MainMenu.Reserv_Tool.Text = "Set Defaults Booking Table"
        MainMenu.M_MemberTool.Text = "Member About"
        MainMenu.MemberTool.Text = "Set the system to create Member ID"
        MainMenu.MemberTool2.Text = "user creates own Member ID"
        MainMenu.ToolStripMenuItem.Text = "Deposit alcohol About"
        MainMenu.expired.Text = "Set expiration of the alcohol"
        MainMenu.MUpdate.Text = "Set Update Picture"
        MainMenu.Mstrip1.Text = "All times Login to access"
        MainMenu.กำหนดจำนวนRecordในหนาToolStripMenuItem.Text = "Set Record number show in the Order List."
        MainMenu.ฐานขอมลToolStripMenuItem2.Text = "Database"
        MainMenu.กำหนดPathของฐานขอมลToolStripMenuItem1.Text = "Set database path"
        MainMenu.กำหนดฐานขอมลในการพมพรายงานToolStripMenuItem.Text = "Set database for Print Report"
        MainMenu.MHistoryToolStripMenuItem.Text = "History Database"
        MainMenu.MToolStripMenuItem.Text = "Current Database"
        ' Each toggle parent is followed by its own Close and Open children. The Close/Open order
        ' is the same for both toggles, so keep that pairing if items are added.
        MainMenu.tools2.Text = "Open/Close Program check ticket kitchen late"
        MainMenu.STool1.Text = "Close"
        MainMenu.STool2.Text = "Open"
        MainMenu.tools3.Text = "Open/Close Program to print tickets"
        MainMenu.Mtool31.Text = "Close"
        MainMenu.Mtool32.Text = "Open"
        MainMenu.จดการขอมลToolStripMenuItem.Text = "Management data"
        MainMenu.คยขอมลยอนหลงToolStripMenuItem.Text = "Import data on the back"
        ' S1 and S2 are captioned as the two kitchen ticket printing states, not printing and
        ' printing.
        MainMenu.S1.Text = "kitchen does not print tickets"
        MainMenu.S2.Text = "kitchen print tickets"
        MainMenu.SM2.Text = "Import data on the cuurent"
        MainMenu.ไฟลToolStripMenuItem2.Text = "File"
        MainMenu.Button27.Text = "Set Defaults Booking Table"
        MainMenu.Button12.Text = "   Stock management"
        MainMenu.Button35.Text = "View Moving Table"
        ' The main window title is assigned last, after every control and menu caption.
        MainMenu.Text = "Main Menu"

    End Sub


    

    ''' <summary>
    ''' Sets the cause label, the cancel button and the title of the reason screen.
    ''' </summary>
    Sub CheckLang_Reason()

        Reason.Label1.Text = "Cause"
        Reason.Button2.Text = "Cancel"
        Reason.Text = "Reason"

    End Sub


    ''' <summary>
    ''' Label4 is set to "End Date" and Label1 to "Start Date", so the control numbers do not follow
    ''' the start/end order; match by name when editing.
    ''' </summary>
    Sub CheckLang_rpt_cancel_Order()
        rpt_cancel_Order.Label4.Text = "End Date"
        rpt_cancel_Order.Label1.Text = "Start Date"
        rpt_cancel_Order.ToolStripButton1.Text = "Show Data"
        rpt_cancel_Order.ToolStripButton2.Text = "Exit"
        rpt_cancel_Order.Text = "Report detail cancel of food"
    End Sub


    ''' <summary>
    ''' GroupBox1 and RadioButton1 both receive "Select time period", so that wording appears twice
    ''' on this screen.
    ''' </summary>
    Sub CheckLang_rptAccount_Daily()
        rptAccount_Daily.ToolStripButton1.Text = "Show Report"
        rptAccount_Daily.ToolStripButton5.Text = "Exit"
        rptAccount_Daily.GroupBox1.Text = "Select time period"
        rptAccount_Daily.Label2.Text = "Month :"
        rptAccount_Daily.RadioButton2.Text = "Select month"
        rptAccount_Daily.RadioButton1.Text = "Select time period"
        rptAccount_Daily.Label1.Text = "End Date :"
        rptAccount_Daily.LinkLabel1.Text = "See full screen report"
        rptAccount_Daily.Text = "Report accounts receivable - expenses daily"
    End Sub

    ''' <summary>
    ''' Sets only the report button, the exit button, the group box and the title; the group box and
    ''' the title share one string.
    ''' </summary>
    Sub CheckLang_rptAnnual_Account()
        rptAnnual_Account.ToolStripButton1.Text = "Annual reports"
        rptAnnual_Account.ToolStripButton5.Text = "Exit"
        rptAnnual_Account.GroupBox2.Text = "Report Summary Account Revenue -expenditure annual"
        rptAnnual_Account.Text = "Report Summary Account Revenue -expenditure annual"
    End Sub

    ''' <summary>
    ''' Mirrors the best-seller Sub control for control, but TbReport is captioned "Show Graph" here
    ''' instead of "Show Report".
    ''' </summary>
    Sub CheckLang_rptBadseller()

        rptBadseller.TbReport.Text = "Show Graph"
        rptBadseller.tbExport.Text = "Export data"
        rptBadseller.TbPrint.Text = "Print Report"
        rptBadseller.TbClose.Text = "Exit"
        rptBadseller.order.HeaderText = "Order No."
        rptBadseller.ordfname.HeaderText = "Item"
        rptBadseller.qty.HeaderText = "Amt."
        ' The radio captions name the period presets, from yesterday through the current year to a
        ' chosen range; only their displayed text is set here.
        rptBadseller.RbYtd.Text = "Report yesterday"
        rptBadseller.Label1.Text = "Start Date"
        rptBadseller.Label2.Text = "End Date"
        rptBadseller.RbMonth.Text = "Report Current Month"
        rptBadseller.Rb30.Text = "Report the last 30 days"
        rptBadseller.Rb7.Text = "Report the last 7 days"
        rptBadseller.RbToday.Text = "Report daily"
        rptBadseller.RbDuration.Text = "report Select period"
        rptBadseller.RbYear.Text = "Report current year"
        rptBadseller.LinkLabel1.Text = "See full screen report"
        ' The "top 20" in the title is caption text only; nothing in this Sub limits how many rows
        ' the report shows.
        rptBadseller.Text = "Report Bad sellers top 20"

    End Sub

    ''' <summary>
    ''' Uses the same control names as the bad-seller Sub plus GroupBox1, so a caption change meant
    ''' for both reports has to be made in both Subs.
    ''' </summary>
    Sub CheckLang_rptBestseller()
        rptBestseller.TbReport.Text = "Show Report"
        rptBestseller.tbExport.Text = "Export data"
        rptBestseller.TbPrint.Text = "Print Report"
        rptBestseller.TbClose.Text = "Exit"
        rptBestseller.GroupBox1.Text = "Select Type of Report"
        rptBestseller.order.HeaderText = "Order No."
        rptBestseller.ordfname.HeaderText = "Item"
        rptBestseller.qty.HeaderText = "Amt."
        rptBestseller.RbYtd.Text = "Report yesterday"
        rptBestseller.Label1.Text = "Start Date"
        rptBestseller.Label2.Text = "End Date"
        rptBestseller.RbYear.Text = "Report current year"
        rptBestseller.RbMonth.Text = "Report Current Month"
        rptBestseller.Rb30.Text = "Report the last 30 days"
        rptBestseller.Rb7.Text = "Report the last 7 days"
        rptBestseller.RbToday.Text = "Report daily"
        rptBestseller.RbDuration.Text = "report Select period"
        rptBestseller.LinkLabel1.Text = "See full screen report"
        ' The trailing space after "top 20 " is part of the title string.
        rptBestseller.Text = "Report Bestsellers top 20 "
    End Sub

End Class
