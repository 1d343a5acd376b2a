' Sets English captions, grid column headers and drop-down choices on the application's forms,
' with one public method per form that writes straight into that form's controls. Each form is
' reached by its class name, so Visual Basic applies the text to that form's default instance; a
' copy of the form created with New keeps its designer text. The methods share no state and can be
' called in any order, but each must run after its form's controls exist for the text to show.
' Methods that fill combo boxes use AddRange, which appends, so calling one of them twice lists
' every choice twice.
Partial Public Class EngClass

    ''' <summary>
    ''' Order-taking screen: sets Text on buttons, labels and group boxes and HeaderText on the
    ''' g_qty and g_price grid columns. Nothing is appended to any list, so calling it again only
    ''' reassigns the same strings.
    ''' </summary>
    Public Sub CheckLang_Order()

        Order_frm.btn_PrintKit.Text = "Send"
        Order_frm.Btn_HoldPage.Text = "FastSend"
        Order_frm.Button7.Text = "CheckBill"
        Order_frm.g_qty.HeaderText = "Amt."
        Order_frm.g_price.HeaderText = "Price"
        Order_frm.Label2.Text = "SubTotal"
        Order_frm.Label4.Text = "Not Specify"
        Order_frm.Label1.Text = "ServerName"
        Order_frm.Label3.Text = "Table:"
        Order_frm.Button16.Text = "Search"
        Order_frm.Button19.Text = "CombineBill"
        Order_frm.Button14.Text = "MoveTable"
        Order_frm.Button13.Text = "Reprint"
        Order_frm.Button4.Text = "Cancel"
        Order_frm.Button3.Text = "Reduce"
        Order_frm.Button2.Text = "ADD"
        Order_frm.GroupBox3.Text = "FoodItem"
        Order_frm.Button10.Text = "ClearItem"
        Order_frm.GroupBox4.Text = "Command"
        Order_frm.Button12.Text = "CusCount"
        Order_frm.Button11.Text = "ServerName"
        Order_frm.b_save.Text = "Hold order"
        Order_frm.Button9.Text = "CancelBill"
        Order_frm.Button8.Text = "PaidBill"
        Order_frm.GroupBox1.Text = "FoodType"

        Order_frm.GroupBox2.Text = "CurrentOrder"
        Order_frm.GroupBox5.Text = "AllItem"
        Order_frm.Text = "Take Order"

    End Sub

    ''' <summary>
    ''' Employee picker: sets only the prompt, the search and cancel buttons and the group box, so a
    ''' repeated call changes nothing.
    ''' </summary>
    Public Sub CheckLang_Emplist()

        EmpList.Label1.Text = "Put Name Or Letter"
        EmpList.Button1.Text = "Search"
        EmpList.GroupBox1.Text = "Employee"
        EmpList.Button2.Text = "Cancel"

    End Sub

    ''' <summary>
    ''' Bill screen with two grids: the _l columns are set together with the PARTIAL BILL SUBTOTAL
    ''' label and the _r columns with the PARTIAL HOLD BILL label. Only the _l grid gets the fodprom
    ''' discount-percent column.
    ''' </summary>
    Public Sub CheckLang_OrderBill()

        Order_Bill.Index_l.HeaderText = "No."
        Order_Bill.ordfnamesp_l.HeaderText = "Item"
        Order_Bill.ordqty_l.HeaderText = "Amt."
        Order_Bill.ordprice_l.HeaderText = "Price"
        Order_Bill.ordstat_l.HeaderText = "Status"
        Order_Bill.fodprom_l.HeaderText = "PercentDisCount"
        Order_Bill.Label10.Text = "PARTIAL BILL SUBTOTAL"

        Order_Bill.Index_r.HeaderText = "No."
        Order_Bill.ordfnamesp_r.HeaderText = "Item"
        Order_Bill.ordqty_r.HeaderText = "Amt."
        Order_Bill.ordprice_r.HeaderText = "Price"
        Order_Bill.ordstat_r.HeaderText = "Status"
        Order_Bill.Label9.Text = "PARTIAL HOLD BILL"

        Order_Bill.Button4.Text = "BillFree"
        Order_Bill.Label14.Text = "Percent"
        Order_Bill.Label12.Text = "MemberNo"
        Order_Bill.Label11.Text = "MemberDisc"
        Order_Bill.Button3.Text = "Member"
        Order_Bill.bt_Bill.Text = "PrintBill"
        Order_Bill.Label8.Text = "Bath"
        Order_Bill.Label7.Text = "NetBalance"
        Order_Bill.Label4.Text = "CasgDisc"
        Order_Bill.Label3.Text = "Bath"
        Order_Bill.Label1.Text = "SubTotal"

        Order_Bill.Label6.Text = "Disc(%)"
        ' The form caption is set here and again a few lines below. The later assignment wins, so
        ' the window title ends up as Print Bill, and editing only this line has no visible
        ' effect.
        Order_Bill.Text = "PrintBill"

        Order_Bill.bt_Exit.Text = "Exit"
        Order_Bill.Text = "Print Bill"

    End Sub

    ''' <summary>
    ''' Makes the same assignments as CheckLang_OrderBill, but against the Order_Bill1 form. A
    ''' change to either method is not picked up by the other.
    ''' </summary>
    Public Sub CheckLang_OrderBill1()

        Order_Bill1.Index_l.HeaderText = "No."
        Order_Bill1.ordfnamesp_l.HeaderText = "Item"
        Order_Bill1.ordqty_l.HeaderText = "Amt."
        Order_Bill1.ordprice_l.HeaderText = "Price"
        Order_Bill1.ordstat_l.HeaderText = "Status"
        Order_Bill1.fodprom_l.HeaderText = "PercentDisCount"
        Order_Bill1.Label10.Text = "PARTIAL BILL SUBTOTAL"

        Order_Bill1.Index_r.HeaderText = "No."
        Order_Bill1.ordfnamesp_r.HeaderText = "Item"
        Order_Bill1.ordqty_r.HeaderText = "Amt."
        Order_Bill1.ordprice_r.HeaderText = "Price"
        Order_Bill1.ordstat_r.HeaderText = "Status"
        Order_Bill1.Label9.Text = "PARTIAL HOLD BILL"

        Order_Bill1.Button4.Text = "BillFree"
        Order_Bill1.Label14.Text = "Percent"
        Order_Bill1.Label12.Text = "MemberNo"
        Order_Bill1.Label11.Text = "MemberDisc"
        Order_Bill1.Button3.Text = "Member"
        Order_Bill1.bt_Bill.Text = "PrintBill"
        Order_Bill1.Label8.Text = "Bath"
        Order_Bill1.Label7.Text = "NetBalance"
        Order_Bill1.Label4.Text = "CasgDisc"
        Order_Bill1.Label3.Text = "Bath"
        Order_Bill1.Label1.Text = "SubTotal"

        Order_Bill1.Label6.Text = "Disc(%)"
        ' As in CheckLang_OrderBill, this caption is replaced below by "Print Bill".
        Order_Bill1.Text = "PrintBill"

        Order_Bill1.bt_Exit.Text = "Exit"
        Order_Bill1.Text = "Print Bill"

    End Sub

    ''' <summary>
    ''' Authorization menu: padding spaces and vbNewLine set where each caption breaks and how far
    ''' it is indented inside its button. Changing the wording usually means re-spacing the string
    ''' as well.
    ''' </summary>
    Public Sub CheckLang_frmAuthorizeMenu()

        ' Unlike the two captions after it, this one uses runs of spaces rather than vbNewLine to
        ' separate "Add/Edit/Delete" from "Group User Level".
        frmAuthorizeMenu.Button33.Text = "              Add/Edit/Delete                    Group User Level"
        frmAuthorizeMenu.Button3.Text = "        Authority of" & vbNewLine & "          each Level"
        frmAuthorizeMenu.Button1.Text = "         Employee" & vbNewLine & "         Information"
        ' The ampersand marks B as the button's access key in Windows Forms, so Alt+B presses it;
        ' the & itself is not shown.
        frmAuthorizeMenu.Button28.Text = "      &Back To Main Menu"
        frmAuthorizeMenu.Button2.Text = "release User Login"
        frmAuthorizeMenu.Text = "Authorization and employees"

    End Sub

    ''' <summary>
    ''' Group maintenance form: the trailing spaces on several button captions are part of the text,
    ''' so they shift where the words sit on the button.
    ''' </summary>
    Public Sub CheckLang_ManageGroup()

        ManageGroup.B_Save.Text = "Save"
        ManageGroup.B_SaveAS.Text = "SaveAs  "
        ManageGroup.b_cancel.Text = "Clear   "
        ManageGroup.B_Del.Text = "DeleteGroup"
        ManageGroup.B_Exit.Text = "Exit "
        ManageGroup.GroupName.HeaderText = "GroupName"
        ManageGroup.GroupDesc.HeaderText = "Description"
        ManageGroup.Label1.Text = "Author. Level"
        ManageGroup.Label2.Text = "Description"
        ManageGroup.Text = "Add/Delete/Edit Authority"

    End Sub

    ''' <summary>
    ''' Role form for each authority level: sets only the save and exit buttons, one label and the
    ''' title.
    ''' </summary>
    Public Sub CheckLang_ManageGroupRole()

        ManageGroupRole.B_Save.Text = "   Save"
        ManageGroupRole.B_Exit.Text = "Exit"
        ManageGroupRole.Label1.Text = "Authorzed Level"
        ManageGroupRole.Text = "Manage Role each Authority"

    End Sub

    ''' <summary>
    ''' Single-page employee editor. t_perrmiss, c_relation, t_title, t_job and t_sex are filled
    ''' with AddRange, which adds after any items already in the list. If the designer list is not
    ''' empty, the English entries follow the existing ones and their indexes move up by that many.
    ''' </summary>
    Public Sub CheckLang_ManageUser()

        ManageUser.t_perrmiss.Items.AddRange(New Object() {"Man", "Woman"})
        ManageUser.GroupBox7.Text = "Security"
        ManageUser.Label40.Text = "(5-8  digit)"
        ManageUser.Label39.Text = "Bath"
        ManageUser.Label38.Text = "Percent"
        ManageUser.Label25.Text = "Cash Disc"
        ManageUser.Label24.Text = "Percent Disc"

        ManageUser.GroupBox1.Text = "Contact Person"
        ManageUser.Label21.Text = "Contact Person"
        ManageUser.Label20.Text = "Contact Person Address"
        ManageUser.Label23.Text = "Telephone"
        ManageUser.Label22.Text = "Relationship"
        ' Seven relationship choices, from "Father" at index 0 to "Not Specify" at index 6.
        ManageUser.c_relation.Items.AddRange(New Object() {"Father", "Mother", "Brothers", "cousin", "Spouse", "Friend", "Not Specify"})

        ManageUser.GroupBox2.Text = "General Information"
        ManageUser.Label35.Text = ".JPG Only"
        ManageUser.Label37.Text = "Not Over 160x140 pixel"
        ManageUser.Label36.Text = "Image size displayed on the button WidexLong"
        ManageUser.CheckBox1.Text = "No Pic"
        ManageUser.Label9.Text = "PostCode"
        ManageUser.Label33.Text = "S.S.#"
        ManageUser.Label34.Text = "Bank Acc."
        ' Title choices at indexes 0 to 2, in the order Mr., Miss, Mrs.
        ManageUser.t_title.Items.AddRange(New Object() {"Mr.", "Miss", "Mrs."})
        ManageUser.Label8.Text = "Province"
        ManageUser.t_job.Items.AddRange(New Object() {"Work", "Not Work"})
        ' "Man" lands at index 0 and "Woman" at index 1, provided the list starts empty.
        ManageUser.t_sex.Items.AddRange(New Object() {"Man", "Woman"})
        ManageUser.Label7.Text = "Address"
        ManageUser.Label11.Text = "Sex"
        ManageUser.Label28.Text = "EndDate"
        ManageUser.Label6.Text = "Telephone"
        ManageUser.Label27.Text = "StartDate"
        ManageUser.Label15.Text = "Work Status"
        ManageUser.Label5.Text = "Position"
        ManageUser.Label12.Text = "LastName"
        ManageUser.Label1.Text = "Salary"
        ManageUser.Label17.Text = "BirthDate"
        ManageUser.Label13.Text = "Prefix/Name"
        ManageUser.Label4.Text = "Tax exempt"
        ManageUser.Label18.Text = "EmployeePic"
        ManageUser.Label16.Text = "ID card number"
        ManageUser.Label19.Text = "Status"
        ManageUser.Button2.Text = "Select Picture"
        ManageUser.Label14.Text = "EmployeeID"

        ManageUser.B_Search.Text = "  Search (F2)"
        ManageUser.b_add.Text = "Add New Employee "
        ManageUser.B_Save.Text = "   Save       "
        ManageUser.b_cancel.Text = "Clear   "
        ManageUser.B_Del.Text = "Delete"
        ManageUser.B_Exit.Text = "Exit"
        ManageUser.Text = "Add Edit Delete : User Role / User Level"

    End Sub

    ''' <summary>
    ''' Tabbed version of the employee editor. Each group of captions starts with the TabPage text
    ''' of the tab it belongs to. Unlike CheckLang_ManageUser, this method fills t_status and does
    ''' not fill t_title or c_relation.
    ''' </summary>
    Public Sub CheckLang_ManageUser1()

        ManageUser1.TabPage1.Text = "General Information"
        ManageUser1.CheckBox1.Text = "No Pic"
        ManageUser1.Label18.Text = "Employee Picture"
        ManageUser1.Button2.Text = "Select Picture"
        ManageUser1.Label9.Text = "Postcode"
        ManageUser1.Label33.Text = "S.S.#"
        ManageUser1.Label34.Text = "Bank Acc."
        ManageUser1.Label8.Text = "Province"
        ManageUser1.t_job.Items.AddRange(New Object() {"Work", "Not Work"})
        ManageUser1.t_sex.Items.AddRange(New Object() {"Man", "Woman"})
        ManageUser1.Label7.Text = "Address"
        ManageUser1.Label11.Text = "Sex"
        ' Three marital-status choices at indexes 0 to 2; this list is filled only on the tabbed
        ' form.
        ManageUser1.t_status.Items.AddRange(New Object() {"Single", "Married", "Divorce"})
        ManageUser1.Label6.Text = "Telephone"
        ManageUser1.Label15.Text = "Work Status"
        ManageUser1.Label12.Text = "Last Name"
        ManageUser1.Label17.Text = "BirthDate"
        ManageUser1.Label13.Text = "Prefix/Name"
        ManageUser1.Label16.Text = "ID Card Number"
        ManageUser1.Label19.Text = "Status"
        ManageUser1.Label14.Text = "Employee ID"
        ManageUser1.Label40.Text = ".JPG Only"
        ManageUser1.Label41.Text = "Not Over 160x140 pixel"
        ManageUser1.Label42.Text = "Image size displayed on the button WidexLong"

        ManageUser1.TabPage2.Text = "Work Information"
        ManageUser1.Label28.Text = "Last Date"
        ManageUser1.Label27.Text = "Start Date"
        ManageUser1.Label5.Text = "Position"
        ManageUser1.Label1.Text = "Salary"
        ManageUser1.Label4.Text = "Tax exempt"

        ManageUser1.TabPage3.Text = "Contact Person"
        ManageUser1.Label21.Text = "Contact Person"
        ManageUser1.Label22.Text = "Relationship"
        ManageUser1.Label23.Text = "Telephone"
        ManageUser1.Label20.Text = "Contact Address"

        ManageUser1.TabPage4.Text = "Security"
        ManageUser1.Label39.Text = "Bath"
        ManageUser1.Label25.Text = "Cash Disc"
        ManageUser1.Label38.Text = "Percent"
        ManageUser1.Label24.Text = "Percent Disc"
        ' This note on the Security tab carries a ** prefix, while Label40 on the single-page form
        ' shows the same range without it.
        ManageUser1.Label31.Text = "** (5-8  digit)"
        ManageUser1.t_perrmiss.Items.AddRange(New Object() {"Man", "Woman"})

        ManageUser1.B_Search.Text = "  Search(F2)"
        ManageUser1.b_add.Text = "Add New Employee "
        ManageUser1.B_Save.Text = "   Save       "
        ManageUser1.b_cancel.Text = "Clear  "
        ManageUser1.B_Del.Text = "Delete"
        ManageUser1.B_Exit.Text = "Exit"
        ManageUser1.Text = "Add Edit Delete : User Role / User Level"

    End Sub

    ''' <summary>
    ''' Unlock screen: the Emp_ID, Emp_Name, Emp_SName, Positions and Status grid columns get
    ''' headers, and the title becomes "Release".
    ''' </summary>
    Public Sub CheckLang_UnlockUser()

        UnlockUser.Label1.Text = "Name :"
        UnlockUser.Label2.Text = "LastName :"
        UnlockUser.Button1.Text = "Release"
        UnlockUser.Label3.Text = "Employee ID :"
        UnlockUser.Emp_ID.HeaderText = "Employee ID"
        UnlockUser.Emp_Name.HeaderText = "EmployeeName"
        UnlockUser.Emp_SName.HeaderText = "LastName"
        UnlockUser.Positions.HeaderText = "Position"
        ' The header spells out the two status letters shown in this column, A for locked or in
        ' use and D for ready, so the header and the codes stored in the column have to agree.
        UnlockUser.Status.HeaderText = "Account Status (A=lock/Is in use,D=Ready)"
        UnlockUser.ToolStripButton2.Text = "Clear "
        UnlockUser.Text = "Release"

    End Sub

    ''' <summary>
    ''' User selection list: five grid headers, three filter labels and the sex filter choices.
    ''' </summary>
    Public Sub CheckLang_UserList()

        UserList.Emp_ID.HeaderText = "Employee ID"
        UserList.Emp_Name.HeaderText = "Name"
        UserList.Emp_SName.HeaderText = "LastName"
        UserList.Emp_Sex.HeaderText = "Sex"
        UserList.Positions.HeaderText = "Position"
        UserList.Label5.Text = "Position"
        UserList.Label2.Text = "Name"
        UserList.Label11.Text = "Sex"
        ' Here "All" sits at index 0, which moves "Man" to 1 and "Woman" to 2. On the employee
        ' editors "Man" is at index 0.
        UserList.t_sex.Items.AddRange(New Object() {"All", "Man", "Woman"})
        UserList.Text = "Cilck Select User"

    End Sub

    ''' <summary>
    ''' Booking form: toolbar buttons, the Add Reserv group, its field labels and the btnOrder
    ''' button.
    ''' </summary>
    Public Sub CheckLang_frmBooking()
        frmBooking.tbSave.Text = "Save"
        frmBooking.TbUpdate.Text = "SaveChange"
        frmBooking.TbClose.Text = "Exit"
        frmBooking.GroupBox1.Text = "Add Reserv"
        frmBooking.Label7.Text = "Time Reserv:"

        frmBooking.btnOrder.Text = "Take Order"

        frmBooking.Label5.Text = "Remark"

        frmBooking.Label4.Text = "Number of people :"
        frmBooking.Label3.Text = "Date Reserv:"
        frmBooking.Label2.Text = "Name Reserv:"
        frmBooking.Label1.Text = "Table :"
        frmBooking.Text = "Booking"
    End Sub

    ''' <summary>
    ''' Reservation search: sets headers for ten grid columns, from ResID to CreateUser, then the
    ''' search labels, the buttons and the title.
    ''' </summary>
    Public Sub CheckLang_frmSearchBook()
        frmSearchBook.ResID.HeaderText = "Reserv ID"
        frmSearchBook.ResTableno.HeaderText = "Table"
        frmSearchBook.ResName.HeaderText = "ReservName"
        frmSearchBook.ResNum.HeaderText = "amount"
        frmSearchBook.ResDate.HeaderText = "DateReserv"
        frmSearchBook.Remark.HeaderText = "Remark"
        frmSearchBook.CreateDate.HeaderText = "SaveDate"
        frmSearchBook.Res_Blockdate.HeaderText = "ReservTime"
        frmSearchBook.Res_ReleaseDate.HeaderText = "Release time table"
        frmSearchBook.CreateUser.HeaderText = "EmployeeName"

        frmSearchBook.Label2.Text = "Reservation info"
        frmSearchBook.Label3.Text = "Name"
        frmSearchBook.Label4.Text = "Date"

        frmSearchBook.GroupBox1.Text = "Search for Reservation"
        frmSearchBook.CheckBox1.Text = "Show All"
        frmSearchBook.btnSearch.Text = "Search"
        frmSearchBook.BtnOrder.Text = "Take Order info"
        ' vbCrLf splits this caption into two lines inside the button.
        frmSearchBook.BtnDel.Text = "Cancel" & vbCrLf & "Reserv"
        frmSearchBook.btnBook.Text = "ReservTable"
        frmSearchBook.btnEdit.Text = "EditReserv"
        frmSearchBook.ToolStripButton1.Text = "Exit"

        frmSearchBook.Text = "Search for Reservation"
    End Sub

    ''' <summary>
    ''' Copy-to-history form: the six check boxes name the record groups to copy and are assigned
    ''' out of numeric order, so match them by control name, not by position here.
    ''' </summary>
    Public Sub CheckLang_Backup_db_frm()


        Backup_db_frm.CheckBox1.Text = "Copy All Current Transaction"
        Backup_db_frm.CheckBox3.Text = "Copy Whisky store away record"
        Backup_db_frm.CheckBox4.Text = "Copy Reservation record"
        Backup_db_frm.CheckBox5.Text = "Copy AccountRevenues - Expenditures"
        Backup_db_frm.CheckBox2.Text = "Copy Member"
        ' Button2 gets "No" and Button1 gets "Yes"; the numbering does not follow the order the
        ' answers are usually read.
        Backup_db_frm.Button2.Text = "No"
        Backup_db_frm.Button1.Text = "Yes"
        Backup_db_frm.CheckBox6.Text = "Copy Cash Deposit record"
        ' Label2 and Label3 carry opposite notes, keeping versus deleting the current database.
        ' This method sets only their text, so which choice each note sits beside depends on the
        ' form's layout.
        Backup_db_frm.Label2.Text = "(undelete current database when finish)"
        Backup_db_frm.Label3.Text = "(delete current database when finish)"

        Backup_db_frm.Text = "Copy To History Database"

    End Sub

End Class
