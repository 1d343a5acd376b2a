' Writes the English captions for the printer setup, member management and report screens, with
' one public method per screen. Each method assigns fixed strings to the Text of that form's
' labels, buttons, group boxes, radio buttons and toolbar items, and to the HeaderText of its grid
' columns. Forms are reached by their class names, so the text lands on Visual Basic's default
' form instances, and a form created with New keeps its designer captions. Nothing is read back or
' returned, so most methods can run in any order. The exceptions are two methods that both write
' Setting_print, where the later call wins, and two member list methods that append combo box
' items.
Partial Public Class EngClass
    ''' <summary>
    ''' Toolbar buttons map by index, not by the order of the lines here: 1 is Save Change, 2 SaveAs
    ''' New, 3 Delete, 4 Clear and 5 Exit. frmInitial and frmPrivilegeMember use the same mapping,
    ''' so a new caption must go to the button with the matching number.
    ''' </summary>
    Public Sub CheckLang_Addprinter()
        Addprinter.ToolStripButton5.Text = "Exit"
        Addprinter.ToolStripButton4.Text = "Clear  "
        Addprinter.ToolStripButton3.Text = "Delete"
        Addprinter.ToolStripButton2.Text = "SaveAs New"
        Addprinter.ToolStripButton1.Text = "Save Change"
        Addprinter.Label1.Text = "Printer Name:"
        Addprinter.Label3.Text = "Remark :"
        Addprinter.Label2.Text = "Printer Type :"
        Addprinter.Label6.Text = "Printing purposes :"
        Addprinter.Label8.Text = "computer that the printer is connected :"
        Addprinter.Label9.Text = "Printer ID :"
        Addprinter.Label13.Text = "Ticket Style :"
        ' HeaderText only changes the displayed column title. The column's Name and
        ' DataPropertyName are untouched, so code and data binding that find columns by name keep
        ' working after this runs.
        Addprinter.printerid.HeaderText = "Printer ID"
        Addprinter.printername.HeaderText = "Printer Name"
        Addprinter.printerType.HeaderText = "Printer Type"
        Addprinter.pcname.HeaderText = "computer that the printer is connected"
        Addprinter.order_style.HeaderText = "Ticket Style"
        Addprinter.memo1.HeaderText = "Remark"
        Addprinter.sendtoprint.HeaderText = "Print/Not Print Ticket"
        Addprinter.GroupBox1.Text = "Add/Edit/Delete Item"

        ' These two radio buttons use the same Print and Not Print wording as the sendtoprint
        ' column header set just above.
        Addprinter.RadioButton2.Text = "Not Print"
        Addprinter.RadioButton1.Text = "Print"

        Addprinter.Text = "Printer Management"
    End Sub
    ''' <summary>
    ''' Labels 1 to 26 form thirteen Printer Type and Printer Name pairs, and Label27 to Label39 are
    ''' thirteen Remark labels. Every pair gets identical wording, so missing one label leaves a
    ''' single designer caption in an otherwise translated screen.
    ''' </summary>
    Public Sub CheckLang_manage_printer()
        ' Group box numbers do not follow kitchen numbers: GroupBox4 is kitchen 5 and GroupBox7 is
        ' kitchen 3. When changing one kitchen's caption, find it by its text, not by counting
        ' boxes.
        manage_printer.GroupBox1.Text = "Printer for printing bills"
        manage_printer.Label1.Text = "Printer Name"
        manage_printer.Label2.Text = "Printer Type"
        manage_printer.GroupBox2.Text = "Printer for printing the kitchen 1"
        manage_printer.GroupBox4.Text = "Printer for printing the kitchen 5"
        manage_printer.GroupBox5.Text = "Printer for printing the kitchen 4"
        manage_printer.GroupBox6.Text = "Printer for printing the kitchen 6"
        manage_printer.GroupBox7.Text = "Printer for printing the kitchen 3"
        manage_printer.GroupBox8.Text = "Printer for printing the kitchen 8"
        manage_printer.GroupBox9.Text = "Printer for printing the kitchen 7"
        manage_printer.GroupBox10.Text = "Printer for printing the kitchen 9"
        manage_printer.Label21.Text = "Printer Type"
        manage_printer.Label22.Text = "Printer Name"
        manage_printer.GroupBox12.Text = "Printer for printing the kitchen 2"
        manage_printer.Label23.Text = "Printer Type"
        manage_printer.Label24.Text = "Printer Name"

        manage_printer.GroupBox13.Text = "Printer for printing the report"
        manage_printer.Label25.Text = "Printer Type"
        manage_printer.Label26.Text = "Printer Name"

        manage_printer.GroupBox3.Text = "Printer for printing the kitchen 2"
        manage_printer.Label3.Text = "Printer Type"
        manage_printer.Label4.Text = "Printer Name"
        manage_printer.Label5.Text = "Printer Type"
        manage_printer.Label6.Text = "Printer Name"
        manage_printer.Label7.Text = "Printer Type"
        manage_printer.Label8.Text = "Printer Name"
        manage_printer.Label9.Text = "Printer Type"
        manage_printer.Label10.Text = "Printer Name"
        manage_printer.Label15.Text = "Printer Type"
        manage_printer.Label16.Text = "Printer Name"
        manage_printer.Label17.Text = "Printer Type"
        manage_printer.Label18.Text = "Printer Name"
        manage_printer.Label11.Text = "Printer Type"
        manage_printer.Label12.Text = "Printer Name"
        manage_printer.Label13.Text = "Printer Type"
        manage_printer.Label14.Text = "Printer Name"
        manage_printer.Label19.Text = "Printer Type"
        manage_printer.Label20.Text = "Printer Name"
        ' The leading spaces are part of the caption and push the visible text to the right inside
        ' the toolbar item. Trimming them changes how the item looks.
        manage_printer.ToolStripButton1.Text = "  Save"
        manage_printer.ToolStripButton2.Text = " Exit"
        manage_printer.Label27.Text = "Remark"
        manage_printer.Label28.Text = "Remark"
        manage_printer.Label29.Text = "Remark"
        manage_printer.Label30.Text = "Remark"
        manage_printer.Label31.Text = "Remark"
        manage_printer.Label32.Text = "Remark"
        manage_printer.Label33.Text = "Remark"
        manage_printer.Label34.Text = "Remark"
        manage_printer.Label35.Text = "Remark"
        manage_printer.Label36.Text = "Remark"
        manage_printer.Label37.Text = "Remark"
        manage_printer.Label38.Text = "Remark"
        manage_printer.Label39.Text = "Remark"
    End Sub
    ''' <summary>
    ''' Two buttons here use leading spaces to offset their text, so those spaces are part of the
    ''' layout.
    ''' </summary>
    Public Sub CheckLang_Printer_menu()
        Printer_menu.Button1.Text = "             Printer settings"
        Printer_menu.Button2.Text = "            Printer Management"
        ' The ampersand makes B the access key, so Alt+B presses this button while the form is
        ' active. The ampersand itself is not drawn.
        Printer_menu.Button7.Text = "       &Back to mainmenu"
        Printer_menu.Button3.Text = " Bill text editing ends"
        Printer_menu.Button9.Text = "Manage drawer collection"

        Printer_menu.Text = "Printer Management"
    End Sub
    ''' <summary>
    ''' This method writes Setting_print's ToolStripButton1 and ToolStripButton2 and its title, as
    ''' CheckLang_Setting_print does, but with different text. Here button 1 is Cancel and button 2
    ''' is Save; there, button 1 is Save and button 2 is Exit. The user sees whichever method ran
    ''' last.
    ''' </summary>
    Public Sub CheckLang_PrintKit_set()
        Setting_print.ToolStripButton2.Text = "   Save"
        Setting_print.ToolStripButton1.Text = "  Cancel"

        ' This method sets only the two toolbar buttons and the title bar caption of Setting_print.
        Setting_print.Text = "Set Style Print Ticket"
    End Sub
    ''' <summary>
    ''' Fills the print settings screen: copy counts, ticket style, tax, logo choice and the print
    ''' language for each document type.
    ''' </summary>
    Public Sub CheckLang_Setting_print()
        Setting_print.Label4.Text = "Print Bill"
        Setting_print.Label5.Text = "printing to kitchen"
        Setting_print.GroupBox1.Text = "Number of Copy"
        Setting_print.GroupBox3.Text = "Set Style Print Ticket"
        Setting_print.Label11.Text = "Print receipt/Full tax invoice"
        Setting_print.Label9.Text = "Print receipt/Invoice Summary"
        Setting_print.GroupBox5.Text = "Set Tax"
        Setting_print.GroupBox2.Text = "Set Printing and Select language"


        Setting_print.RadioButton5.Text = "No Logo (Print Text)"
        ' The ten language check boxes follow one rule: odd-numbered boxes read Thai and
        ' even-numbered boxes read English. For example, chk9 is Thai and chk10 is English, giving
        ' five Thai/English pairs.
        Setting_print.chk10.Text = "English"
        Setting_print.chk9.Text = "Thai"
        Setting_print.chk4.Text = "English"
        Setting_print.chk3.Text = "Thai"
        Setting_print.chk2.Text = "English"
        Setting_print.chk1.Text = "Thai"
        Setting_print.chk7.Text = "Thai"
        Setting_print.chk8.Text = "English"
        Setting_print.chk5.Text = "Thai"
        Setting_print.chk6.Text = "English"

        ' Label20 and Label18 carry the same logo warning word for word, so an edit to one should
        ' be copied to the other.
        Setting_print.Label20.Text = "(To print, Logo, please make sure that the printer you already have logo.Otherwise an error will occur)"
        Setting_print.RadioButton3.Text = "Print shop as Text"
        Setting_print.RadioButton4.Text = "Print shop as Logo"
        Setting_print.C_Rec1.Text = "Print receipt/Full tax invoice"
        Setting_print.C_Rec3.Text = "Print receipts easily"
        Setting_print.Label18.Text = "(To print, Logo, please make sure that the printer you already have logo.Otherwise an error will occur)"
        Setting_print.Label1.Text = "Print Ticket (Print Always)"
        ' logo1 and logo2 are the yes and no answers to the question Label19 asks about printing a
        ' logo on the bill.
        Setting_print.logo2.Text = "Not Want"
        Setting_print.logo1.Text = "Want"
        Setting_print.Label19.Text = "LOGO to print on the bill or not"
        Setting_print.C_rec2.Text = "Print receipt/Full tax invoice"
        Setting_print.C_printbill.Text = "Print Bill"


        ' These assignments overwrite the toolbar and title captions set by CheckLang_PrintKit_set
        ' if that method ran first, and are overwritten by it if it runs afterwards.
        Setting_print.ToolStripButton1.Text = "  Save"
        Setting_print.ToolStripButton2.Text = "Exit"
        Setting_print.Text = "Printer Setting"
    End Sub
    ''' <summary>
    ''' Same five-button toolbar mapping as Addprinter, applied to the screen that maintains the
    ''' title list.
    ''' </summary>
    Public Sub CheckLang_frmInitial()
        frmInitial.ToolStripButton1.Text = "Save Change"
        frmInitial.ToolStripButton2.Text = "SaveAs New"
        frmInitial.ToolStripButton3.Text = "Delete"
        frmInitial.ToolStripButton4.Text = "Clear  "
        frmInitial.ToolStripButton5.Text = "Exit"
        frmInitial.GroupBox1.Text = "Add/Delete/Edit Title"
        frmInitial.Label2.Text = "Title : "
        frmInitial.Label1.Text = "Title ID : "
        frmInitial.InitialID.HeaderText = "Title ID"
        frmInitial.InitialName.HeaderText = "Title"
        frmInitial.Text = "Add/Delete/Edit Title"
    End Sub
    ''' <summary>
    ''' Besides captions, this method also adds the choices in the two search combo boxes, so it
    ''' changes list contents as well as text.
    ''' </summary>
    Public Sub CheckLang_frmMemberList()
        frmMemberList.GroupBox1.Text = "Search"
        frmMemberList.Label3.Text = "Telephone"
        frmMemberList.Label1.Text = "Member Type"

        ' Items.AddRange appends to whatever the list already holds. A second call leaves six
        ' entries instead of three, so this method should run once per form instance. The empty
        ' string at index 0 gives a blank member type choice.
        frmMemberList.txtType.Items.AddRange(New Object() {"", "Man", "Woman"})

        frmMemberList.Label2.Text = "Name"
        frmMemberList.Label11.Text = "Sex"

        ' Index 0 is "All" for sex, while the type list above starts with an empty string, so the
        ' two lists do not mark "no filter" the same way.
        frmMemberList.txtsex.Items.AddRange(New Object() {"All", "Man", "Woman"})

        frmMemberList.GroupBox2.Text = "Member Information"
        frmMemberList.MemberID.HeaderText = "Member Information"
        frmMemberList.InitialName.HeaderText = "Title"
        frmMemberList.FullName.HeaderText = "Name-Surname"
        frmMemberList.Telephone.HeaderText = "Telephone"
        frmMemberList.Sex.HeaderText = "Sex"
        frmMemberList.MemberTypeName.HeaderText = "MemberType"
        frmMemberList.Expiredate.HeaderText = "ExpireDate"
        frmMemberList.Text = "Member Information"
    End Sub
    ''' <summary>
    ''' Mirrors frmMemberList on frmMemberList2 but sets no Telephone label or Telephone column
    ''' header. Those keep their designer text.
    ''' </summary>
    Public Sub CheckLang_frmMemberList2()
        frmMemberList2.GroupBox1.Text = "Search"
        frmMemberList2.Label1.Text = "MemberType"

        ' The same append rule applies: calling this method twice duplicates every entry in both
        ' combo boxes.
        frmMemberList2.txtType.Items.AddRange(New Object() {"", "Man", "Woman"})


        frmMemberList2.Label2.Text = "Name"
        frmMemberList2.Label11.Text = "Sex"

        frmMemberList2.txtsex.Items.AddRange(New Object() {"All", "Man", "Womanง"})


        frmMemberList2.GroupBox2.Text = "Member Information"
        frmMemberList2.MemberID.HeaderText = "Member ID"
        frmMemberList2.InitialName.HeaderText = "Title"
        frmMemberList2.FullName.HeaderText = "Name-Surname"
        frmMemberList2.Sex.HeaderText = "Sex"
        frmMemberList2.MemberTypeName.HeaderText = "MemberType"
        frmMemberList2.Expiredate.HeaderText = "ExpireDate"
        frmMemberList2.Text = "Member Information"
    End Sub
    ''' <summary>
    ''' Covers the member type grid and the matching entry fields. Label1, Label5 and Label11 hold a
    ''' currency unit word and Label14 holds the year unit, so changing a currency caption means
    ''' updating all three.
    ''' </summary>
    Public Sub CheckLang_frmPrivilegeMember()
        frmPrivilegeMember.ToolStripButton1.Text = "Save Change"
        frmPrivilegeMember.ToolStripButton2.Text = "SaveAs New"
        frmPrivilegeMember.ToolStripButton3.Text = "Delete"
        frmPrivilegeMember.ToolStripButton4.Text = "Clear  "
        frmPrivilegeMember.ToolStripButton5.Text = "Exit"
        frmPrivilegeMember.GroupBox2.Text = "Information privileges of each member"
        ' Each column header has a matching input label set below, for example MemberTypeID for
        ' both the MemberType column and Label4. Keep each pair's wording in step.
        frmPrivilegeMember.MemberType.HeaderText = "MemberTypeID"
        frmPrivilegeMember.MemberTypeName.HeaderText = "MemberTypeName"
        frmPrivilegeMember.AdmitMemberfee.HeaderText = "Register fee"
        frmPrivilegeMember.MemberRenew.HeaderText = "Membership renew fee"
        frmPrivilegeMember.MemberUpgrade.HeaderText = "upgrade Member fee"
        frmPrivilegeMember.MemberDuration.HeaderText = "Lifetime membership"
        frmPrivilegeMember.BuyRateDiscount.HeaderText = "Food Discount(%)"
        frmPrivilegeMember.QtyRate.HeaderText = "Number of products began to think promotion"
        frmPrivilegeMember.YearRenew.HeaderText = "Number of years that allow members to renew"
        frmPrivilegeMember.GroupBox1.Text = "Add/Delete/Edit privileges of each member"
        frmPrivilegeMember.Label14.Text = "Year"
        frmPrivilegeMember.Label7.Text = "Number of years allowed to renew their membership :"
        frmPrivilegeMember.Label11.Text = "Bath"
        frmPrivilegeMember.Label13.Text = "Upgrade Member fee: "
        frmPrivilegeMember.Label12.Text = "Number of products began to think promotion : "
        frmPrivilegeMember.Label10.Text = "Food Discount : "
        frmPrivilegeMember.Label8.Text = "Lifetime membership : "
        frmPrivilegeMember.Label1.Text = "Bath"
        frmPrivilegeMember.Label6.Text = "Membership renew fee : "
        frmPrivilegeMember.Label5.Text = "Bath"
        frmPrivilegeMember.Label2.Text = "Register fee : "
        frmPrivilegeMember.Label4.Text = "MemberTypeID : "
        frmPrivilegeMember.Label3.Text = "MemberTypeName : "
        frmPrivilegeMember.Text = "Information privileges of membership"
    End Sub
    ''' <summary>
    ''' Button28 uses an ampersand, so Alt+B triggers it while this menu is active.
    ''' </summary>
    Public Sub CheckLang_ManageMember_nemu()
        ManageMember_nemu.Button2.Text = "Add/Delete/Edit privileges Member"
        ManageMember_nemu.Button3.Text = "Add/Delete/Edit Title"
        ManageMember_nemu.Button28.Text = "     &Back To Mainmenu"

        ManageMember_nemu.Text = "Privileges of member management"
    End Sub
    ''' <summary>
    ''' Only the title bar caption is set, so it is the one piece of text this method localizes on
    ''' that form.
    ''' </summary>
    Public Sub CheckLang_Member_cal()
        Member_cal.Text = "Please provide membership number"
    End Sub
    ''' <summary>
    ''' The grid uses the same column names as frmPrivilegeMember's grid, but the duration column
    ''' reads "Duration of membership" here and "Lifetime membership" there.
    ''' </summary>
    Public Sub CheckLang_Member_upgrade_list()
        Member_upgrade_list.MemberType.HeaderText = "MemberTypeID"
        Member_upgrade_list.MemberTypeName.HeaderText = "MemberTypeName"
        Member_upgrade_list.AdmitMemberfee.HeaderText = "Register fee"
        Member_upgrade_list.MemberRenew.HeaderText = "Membership renew fee"
        Member_upgrade_list.MemberUpgrade.HeaderText = "Upgrade Member fee"
        Member_upgrade_list.MemberDuration.HeaderText = "Duration of membership"
        Member_upgrade_list.BuyRateDiscount.HeaderText = "Food Discount(%)"
        Member_upgrade_list.QtyRate.HeaderText = "Number of products began to think promotion"
        Member_upgrade_list.YearRenew.HeaderText = "Number of years allowed to renew their membership"
        Member_upgrade_list.Button2.Text = "Cancel"
        Member_upgrade_list.Text = "Click To select Membertype"
    End Sub
    ''' <summary>
    ''' Label2 and Label3 both read "Time :", one beside each of the start date and last date
    ''' labels, giving a start and end time for the range.
    ''' </summary>
    Public Sub CheckLang_daily()
        daily.Label4.Text = "Start date :"
        daily.Label1.Text = "Last date :"
        daily.Label2.Text = "Time :"
        daily.Label3.Text = "Time :"
        daily.Button1.Text = "    Print Report"
        daily.ToolStripButton1.Text = "Exit"
        daily.Button2.Text = "   Show Report(Excel)"
        daily.Label7.Text = "Please select Month :"
        daily.Text = "Report daily sales"
    End Sub
    ''' <summary>
    ''' Only the month and year prompts and the two report buttons are set, along with the exit item
    ''' and the title.
    ''' </summary>
    Public Sub CheckLang_monthly()
        monthly.Label4.Text = "Please select Month :"
        monthly.Button1.Text = "    Print Report"
        monthly.ToolStripButton1.Text = "Exit"
        monthly.Button2.Text = "   Show Report(Excel)"
        monthly.Label8.Text = "Please select Year :"

        monthly.Text = "short summary report monthly sales"
    End Sub
    ''' <summary>
    ''' Leading spaces inside the two report button captions offset their text, so keep them when
    ''' editing the wording.
    ''' </summary>
    Public Sub CheckLang_Report_acc()
        Report_acc.Button2.Text = "Exit   "
        Report_acc.Button3.Text = "     Revenues - Annual expenditure Report"
        Report_acc.Button13.Text = "          Revenue - Expenditure daily / monthly Report"
        Report_acc.Text = "Revenues - Annual Report"
    End Sub
    ''' <summary>
    ''' Most captions here carry different amounts of leading space that set where the text sits on
    ''' each button, so widths are not uniform.
    ''' </summary>
    Public Sub CheckLang_Report_cat()
        Report_cat.Button2.Text = "Exit   "
        Report_cat.Button3.Text = "             Summary of sales by payment"
        Report_cat.Button1.Text = "  Detailed sales by food "
        Report_cat.Button24.Text = "          Search by name of the food sales "
        Report_cat.Button13.Text = "                   Summary of sales by food category"
        Report_cat.Button8.Text = "     Summary of sales by hour"
        Report_cat.Text = "Sales by category"
    End Sub
    ''' <summary>
    ''' vbNewLine splits each caption into two or three stacked lines. Each button must be tall
    ''' enough to show every line, or the lower lines are clipped.
    ''' </summary>
    Public Sub CheckLang_Report_day()
        Report_day.Button2.Text = "Exit   "
        ' Only the first line of each caption is in English; the lines after vbNewLine stay as
        ' written in the other script.
        Report_day.Button3.Text = "Annual sales" & vbNewLine & "(แสดงรายละเอียด)"

        Report_day.Button24.Text = "Summary of total sales" & vbNewLine & "ประจำเดือน" & vbNewLine & "(ไม่แสดงรายละเอียด)"
        Report_day.Button13.Text = "Daily sales" & vbNewLine & "(แสดงรายละเอียด)"
        Report_day.Button8.Text = "Monthly sales" & vbNewLine & "(แสดงรายละเอียด)"
        Report_day.Button4.Text = "Summary of total sales" & vbNewLine & "ประจำปี" & vbNewLine & "(ไม่แสดงรายละเอียด)"
        Report_day.Button5.Text = "Sales for each period" & vbNewLine & "(แสดงรายละเอียด)"
        Report_day.Button6.Text = "Summary of total sales" & vbNewLine & "ประจำช่วงเวลา" & vbNewLine & "(ไม่แสดงรายละเอียด)"
        Report_day.Button7.Text = "Summary Annual sales period" & vbNewLine & "แยกตามวัน" & vbNewLine & "(ไม่แสดงรายละเอียด)"
        Report_day.Button9.Text = "Summary of annual sales" & vbNewLine & "แยกตามเดือน" & vbNewLine & "(ไม่แสดงรายละเอียด)"
        Report_day.Button11.Text = "Summary of monthly sales" & vbNewLine & "แยกตามวัน" & vbNewLine & "(ไม่แสดงรายละเอียด)"


        ' The title matches the one used by Report_cat and Report_groupby_printer, so all three
        ' screens show the same caption.
        Report_day.Text = "Sales by category"
    End Sub
    ''' <summary>
    ''' Fills the main report menu. Several captions use leading or trailing spaces to place their
    ''' text on the button.
    ''' </summary>
    Public Sub CheckLang_Report_frm()
        Report_frm.Button1.Text = "Detailed billing reports"
        Report_frm.Button2.Text = "Reports on sales day/month/year"
        Report_frm.Button8.Text = "            Detailed reports canceled food"
        Report_frm.Button3.Text = "Report number of customers"
        Report_frm.Button6.Text = "          Report detail commission employee"
        Report_frm.Button5.Text = "Report detailing the outstanding debt"
        Report_frm.Button4.Text = "  Report to open drawer"
        Report_frm.Button9.Text = "             Top 20 best-seller food"
        Report_frm.Button10.Text = "                Top 20 seller bad food"
        Report_frm.Button11.Text = "             Purchase accounting report daily"
        Report_frm.Button12.Text = "Reported revenues - expenses"
        Report_frm.Button23.Text = "Report Payment by credit card"
        Report_frm.Button22.Text = "Sales reports by category"
        Report_frm.Button20.Text = "   Reported level of raw material   "
        Report_frm.Button19.Text = "Sales at the current time"
        ' The ampersand makes B the access key for this button, so Alt+B activates it.
        Report_frm.Button18.Text = "       &Black to Mainmenu      "
        Report_frm.Button14.Text = "Alert level, low raw material  "
        Report_frm.Button13.Text = "                Raw material inventory Report"
        Report_frm.Text = "Report"
    End Sub
    ''' <summary>
    ''' Button1 and Button10 choose the output target, a POS printer or an A4 printer, for the same
    ''' report.
    ''' </summary>
    Public Sub CheckLang_Report_groupby_printer()
        Report_groupby_printer.Button2.Text = "Exit   "
        Report_groupby_printer.Button1.Text = "Print to POS Printer"
        Report_groupby_printer.Button10.Text = "Print to Printer A4"
        Report_groupby_printer.Text = "Sales by category"
    End Sub

End Class
