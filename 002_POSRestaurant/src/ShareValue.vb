''' <summary>
''' Holds the program's settings and session data as shared fields. Most fields are copied once from
''' a single GetGlobal instance when the class is first touched. A block of feature switches is
''' fixed as "Y"/"N" literals, and the layout, paging and session fields start at zero or Nothing
''' until other code assigns them. SetParameter lets callers overwrite a chosen subset of these
''' values by name at run time. CheckRole and CheckRoleNewLogin test a role string against a role
''' list and can tell the user when access is refused. Shared field initializers run in declaration
''' order, so any field that reads glo or another field must come after its source.
''' </summary>
Public NotInheritable Class ShareValue
    ''' <summary>
    ''' Every field initialised from glo reads this one GetGlobal instance. It has to stay the first
    ''' declaration: shared initializers run top to bottom, so a field placed above it would read
    ''' glo while it is still Nothing and fail type initialization.
    ''' </summary>
    Private Shared glo As New GetGlobal
    Public Shared strConn As String = glo.Sqlconn
    Public Shared strConnHis As String = glo.SqlconnH
    Public Shared strConn_PrintServer As String = glo.PrintServer
    Public Shared POS_image As String = glo.POS_images
    Public Shared MinimumCredit As String = glo.MinimumCredit
    Public Shared Database_BackupPath As String = glo.Database_BackupPath
    Public Shared SavePath As String = glo.SavePath
    Public Shared POS_Version As String = glo.POS_Version
    Public Shared time_interval_printer As String = glo.time_interval_printer
    ''' <summary>
    ''' Reads the same glo.time_interval_printer as the field above, so both intervals start equal
    ''' and differ only if one is assigned later.
    ''' </summary>
    Public Shared time_interval_printer_Impact As String = glo.time_interval_printer
    Public Shared bg_display_table As String = glo.bg_display_table
    Public Shared bg_display_order As String = glo.bg_display_order
    Public Shared Ticket_language As String = glo.Ticket_language
    Public Shared Bill_language As String = glo.Bill_language
    Public Shared Ticket_copy As String = glo.Ticket_copy
    Public Shared Bill_copy As String = glo.Bill_copy
    Public Shared Receipt_Print As String = glo.Receipt_Print
    Public Shared Full_Receipt_Print As String = glo.Full_Receipt_Print
    Public Shared Vat_Type As String = glo.Vat_Type
    Public Shared Vat_Percent As String = glo.Vat_Percent
    Public Shared SV_Percent As String = glo.SV_Percent
    Public Shared SV_Charge As String = glo.SV_Charge
    Public Shared Receipt_language As String = glo.Receipt_language
    Public Shared Easy_Receipt_language As String = glo.Easy_Receipt_language
    Public Shared Full_Receipt_language As String = glo.Full_Receipt_language
    Public Shared Receipt_copy As String = glo.Receipt_copy
    Public Shared Easy_Receipt_copy As String = glo.Easy_Receipt_copy
    Public Shared Full_Receipt_copy As String = glo.Full_Receipt_copy
    Public Shared Vat_cal As String = glo.Vat_cal
    Public Shared SV_cal As String = glo.SV_cal
    Public Shared PrintLogo As String = glo.PrintLogo
    Public Shared PrintLogo_recep As String = glo.PrintLogo_recep
    Public Shared Time_deposits As String = glo.Time_deposits
    Public Shared before_reserve_Time As String = glo.before_reserve_Time
    ''' <summary>
    ''' From here through use_old_report the values are fixed literals, not read from glo. Changing
    ''' one of these switches means rebuilding the program, and none of them can be changed through
    ''' SetParameter.
    ''' </summary>
    Public Shared Demo As String = "Y"
    Public Shared Timebomb As String = "Y"
    Public Shared Show_Backend As String = "Y"
    Public Shared Show_Stock As String = "N"
    Public Shared Show_reserve As String = "Y"
    Public Shared Show_monitor_display As String = "N"
    Public Shared Showdressing As String = "N"
    Public Shared show_invoice As String = "N"
    Public Shared Show_alcohol As String = "N"
    Public Shared foodstock As String = "N"
    Public Shared Show_Kitchen As String = "N"
    Public Shared Logoff As String = "N"
    Public Shared Force_entry_waiter As String = "N"
    Public Shared Show_Delivery As String = "N"
    Public Shared ShowMemberFunction As String = "N"
    Public Shared Show_Employee As String = "N"
    Public Shared show_Commission As String = "N"
    Public Shared Enable_2_language As String = "N"
    Public Shared Network_version As String = "N"
    Public Shared IsClient_version As String = "N"
    Public Shared TABLE_num As Integer = 5
    Public Shared ActivePrintserver As String = "N"
    Public Shared Bill_Print As String = "N"
    Public Shared Easy_Receipt_Print As String = "N"
    Public Shared use_old_report As String = "N"
    Public Shared Upload_logo As String = glo.Upload_logo
    Public Shared Auto_gen_memid As String = glo.Auto_gen_memid
    ''' <summary>
    ''' These paging counts are Integer, but SetParameter assigns them from a String. That relies on
    ''' implicit conversion, which throws for non-numeric text.
    ''' </summary>
    Public Shared OrderPerPage As Integer = glo.OrderPerPage
    Public Shared BillPerPage As Integer = glo.BillPerPage
    Public Shared CasheirPerPage As Integer = glo.CasheirPerPage
    Public Shared Time_NotPrintKit As Integer = glo.Time_NotPrintKit
    ''' <summary>
    ''' Starts False and changes only when other code assigns it.
    ''' </summary>
    Public Shared Loginpass As Boolean = False
    Public Shared Prirolia_Shop As String = glo.Prirolia_Shop
    ''' <summary>
    ''' Screen size is read once from the primary screen when the class initialises. A later
    ''' resolution change is not reflected here.
    ''' </summary>
    Public Shared screenHeight As Integer = My.Computer.Screen.Bounds.Height
    Public Shared screenWidth As Integer = My.Computer.Screen.Bounds.Width
    Public Shared GFood_Max_Button_page As String = glo.GFood_Max_Button_page
    Public Shared GFood_Max_Button_row As String = glo.GFood_Max_Button_row
    Public Shared Emp_Max_Button_page As String = glo.Emp_Max_Button_page
    Public Shared Emp_Max_Button_row As String = glo.Emp_Max_Button_row
    Public Shared Food_Max_Button_row As String = glo.Food_Max_Button_row
    Public Shared Food_Max_Button_page As String = glo.Food_Max_Button_page
    Public Shared Food_Btn_wide As String = glo.Food_Btn_wide
    Public Shared Food_Btn_Height As String = glo.Food_Btn_Height
    Public Shared Reason_Max_Button_row As String = glo.Reason_Max_Button_row
    Public Shared Reason_Max_Button_page As String = glo.Reason_Max_Button_page
    Public Shared SPFood_Max_Button_row As String = glo.SPFood_Max_Button_row
    Public Shared SPFood_Max_Button_page As String = glo.SPFood_Max_Button_page
    ''' <summary>
    ''' Shared lists for the current session. CheckRole scans UserRole, so it must be filled before
    ''' role checks can succeed.
    ''' </summary>
    Public Shared UserDetail As New ArrayList
    Public Shared UserRole As New ArrayList
    Public Shared Kit_Max_Button_row As String = glo.Kit_Max_Button_row
    Public Shared Kit_Max_Button_page As String = glo.Kit_Max_Button_page
    ''' <summary>
    ''' Fixed size for the Kt buttons, unlike the other button sizes, which are left for callers to
    ''' set.
    ''' </summary>
    Public Shared W_Kt As Integer = 184
    Public Shared H_Kt As Integer = 115
    Public Shared SystemName As String = "POS Restaurant"

    ''' <summary>
    ''' Overwrites the shared field whose name equals ParaName. A name that matches no Case leaves
    ''' everything unchanged and still returns True. The function returns False only when an
    ''' assignment throws, after showing the exception message. For example, ("OrderPerPage", "12")
    ''' stores 12, while ("OrderPerPage", "abc") fails the String-to-Integer conversion, shows a box
    ''' and returns False.
    ''' </summary>
    Public Shared Function SetParameter(ByVal ParaName As String, ByVal Value As String) As Boolean
        Try
            Select Case ParaName
                Case "MinimumCredit"
                    MinimumCredit = Value
                Case "Ticket_language"
                    Ticket_language = Value
                Case "Bill_language"
                    Bill_language = Value
                Case "Receipt_language"
                    Receipt_language = Value
                Case "Easy_Receipt_language"
                    Easy_Receipt_language = Value
                Case "Full_Receipt_language"
                    Full_Receipt_language = Value
                Case "Bill_Print"
                    Bill_Print = Value
                Case "Receipt_Print"
                    Receipt_Print = Value
                Case "Easy_Receipt_Print"
                    Easy_Receipt_Print = Value
                Case "Easy_Receipt_Print"
                    Easy_Receipt_Print = Value
                Case "Full_Receipt_Print"
                    Full_Receipt_Print = Value
                Case "Ticket_copy"
                    Ticket_copy = Value
                Case "Bill_copy"
                    Bill_copy = Value
                Case "Receipt_copy"
                    Receipt_copy = Value
                Case "Easy_Receipt_copy"
                    Easy_Receipt_copy = Value
                Case "Full_Receipt_copy"
                    Full_Receipt_copy = Value
                Case "Vat_Type"
                    Vat_Type = Value
                Case "Vat_cal"
                    Vat_cal = Value
                Case "Vat_Percent"
                    Vat_Percent = Value
                Case "SV_Percent"
                    SV_Percent = Value
                Case "SV_Charge"
                    SV_Charge = Value
                Case "SV_cal"
                    SV_cal = Value
                Case "PrintLogo"
                    PrintLogo = Value
                Case "PrintLogo_recep"
                    PrintLogo_recep = Value
                Case "Time_deposits"
                    Time_deposits = Value
                Case "before_reserve_Time"
                    before_reserve_Time = Value
                ' Pre_Time, Define_Time and Pre_Book_Time are Integer fields declared further
                ' down, so the same String-to-Integer conversion rule applies to them. Pretime2 is
                ' a String and takes any text.
                Case "Pre_Time"
                    Pre_Time = Value
                Case "Define_Time"
                    Define_Time = Value
                Case "Pre_Book_Time"
                    Pre_Book_Time = Value
                Case "Pretime2"
                    Pretime2 = Value
                ' Integer target: a value such as "20" converts, while an empty or non-numeric
                ' string throws into the Catch below.
                Case "OrderPerPage"
                    OrderPerPage = Value
                Case "BillPerPage"
                    BillPerPage = Value
                Case "CasheirPerPage"
                    CasheirPerPage = Value
                Case "ActivePrintserver"
                    ActivePrintserver = Value
                Case "Insert_DataToKit"
                    Insert_DataToKit = Value
                Case "Com_after_discount"
                    Com_after_discount = Value
                Case "Auto_gen_memid"
                    Auto_gen_memid = Value
            End Select
            ' Reached both after a successful assignment and when ParaName matched no case, so
            ' True does not prove a field was changed.
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Walks UserRole from index 0 and returns True on the first item equal to Role. An empty list,
    ''' or no match, falls through to False. Items are Object, so each comparison is late-bound. For
    ''' example, with UserRole = {"A","B"} and Role "B", it returns True at i = 1 and shows nothing.
    ''' </summary>
    Public Shared Function CheckRole(ByVal Role As String, ByVal msg As Boolean) As Boolean
        For i As Integer = 0 To UserRole.Count - 1
            If UserRole.Item(i) = Role Then
                Return True
            End If
        Next
        ' The message, which names the missing role, appears only on refusal and only when the
        ' caller asks for it. Callers that check silently pass False.
        If msg = True Then
            MsgBox("User นี้ไม่มีสิทธิ์์ใช้คำสั่งนี้ กรุณาตรวจสอบผู้ดูแลระบบเพื่อขอเพิ่ม Role : " & Role & vbNewLine & "กรณีมีการเพิ่มสิทธิ์์แล้วกรุณาทดลองออกจากโปรแกรมแล้วเข้าใหม่อีกครั้ง", MsgBoxStyle.OkOnly, SystemName)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same scan and message as CheckRole, but against a list the caller supplies instead of the
    ''' shared UserRole. Passing Nothing fails on RoleList.Count.
    ''' </summary>
    Public Shared Function CheckRoleNewLogin(ByVal Role As String, ByVal msg As Boolean, ByVal RoleList As ArrayList) As Boolean
        For i As Integer = 0 To RoleList.Count - 1
            If RoleList.Item(i) = Role Then
                Return True
            End If
        Next
        If msg = True Then
            MsgBox("User นี้ไม่มีสิทธิ์์ใช้คำสั่งนี้ กรุณาตรวจสอบผู้ดูแลระบบเพื่อขอเพิ่ม Role : " & Role & vbNewLine & "กรณีมีการเพิ่มสิทธิ์์แล้วกรุณาทดลองออกจากโปรแกรมแล้วเข้าใหม่อีกครั้ง", MsgBoxStyle.OkOnly, SystemName)
        End If
        Return False
    End Function


    ''' <summary>
    ''' These layout and paging fields have no initializer, so they start at 0 or Nothing until
    ''' other code sets them. Any division or loop bound that uses them must run after that.
    ''' </summary>
    Public Shared numoftable_s As Integer
    Public Shared MaxTable As Integer
    Public Shared W As Integer
    Public Shared H As Integer
    Public Shared fontHeight_table As Integer
    Public Shared Max_id As String
    Public Shared Min_id As String
    Public Shared MaxFoodgroup As Integer
    Public Shared PerPageFoodgroup As Integer
    Public Shared W_foodgrp As Integer
    Public Shared H_foodgrp As Integer
    Public Shared fontHeight_group As Integer
    Public Shared MaxEmpbtn As Integer
    Public Shared PerPageEmp As Integer
    Public Shared W_Emp As Integer
    Public Shared H_Emp As Integer
    Public Shared W_foodSp As Integer
    Public Shared H_foodSp As Integer
    Public Shared MaxFoodlist As Integer
    Public Shared PerPageFoodlist As Integer
    Public Shared W_foodlist As Integer
    Public Shared H_foodlist As Integer
    Public Shared fontHeight_foodlist As Integer
    Public Shared fontHeight_foodlist2 As Integer
    Public Shared fontHeight_foodpic As Integer
    Public Shared MaxReason As Integer
    Public Shared PerPageReason As Integer
    Public Shared W_Reason As Integer
    Public Shared H_Reason As Integer
    Public Shared MaxSP As Integer
    Public Shared PerPageSP As Integer
    Public Shared W_SP As Integer
    Public Shared H_SP As Integer

    Public Shared PasswordLogin As String
    Public Shared Maxkitdisplay As Integer
    Public Shared PerPageKT As Integer
    Public Shared time_inter As Integer
    Public Shared B_hight As Integer

    ''' <summary>
    ''' Split-table paging and main button size have fixed defaults, while W_tblsplit and H_tblsplit
    ''' start at 0.
    ''' </summary>
    Public Shared Maxtblsplit As Integer = 20
    Public Shared PerPagetblsplit As Integer = 5
    Public Shared Maxtblsplit_main As Integer = 6
    Public Shared PerPagetblsplit_main As Integer = 3
    Public Shared W_tblsplit As Integer
    Public Shared H_tblsplit As Integer
    Public Shared W_tblsplit_main As Integer = 120
    Public Shared H_tblsplit_main As Integer = 100

    ''' <summary>
    ''' Built once from SavePath during initialization, so a later change to SavePath does not move
    ''' this path. SavePath needs a trailing separator: "C:\POS\" gives "C:\POS\shoplogo\logo.bmp".
    ''' </summary>
    Public Shared shop_logo As String = SavePath & "shoplogo\logo.bmp"
    Public Shared comport_data As Integer
    Public Shared open_cashdrawer As String = ""
    Public Shared money_of_day As String = "Y"
    ''' <summary>
    ''' Declared without an As clause, so these two fields are typed Object and accept any value.
    ''' </summary>
    Public Shared select_database_history = "N"
    Public Shared report_type = ""
    Public Shared foot_bill As String

    ''' <summary>
    ''' These are declared after SetParameter but initialised with the rest of the class, so
    ''' SetParameter can overwrite them at any time after first use.
    ''' </summary>
    Public Shared Pre_Time As Integer = glo.Pre_Time
    Public Shared Define_Time As Integer = glo.Define_Time
    Public Shared Pre_Book_Time As Integer = glo.Pre_Book_Time
    Public Shared bg_display_reserve As String = glo.bg_display_reserve
    ''' <summary>
    ''' A String, unlike the Integer timing fields above it, so SetParameter stores its text without
    ''' conversion.
    ''' </summary>
    Public Shared Pretime2 As String = glo.Pretime2
    Public Shared Refresh_Tableplan As String = glo.Refresh_Tableplan
    Public Shared update_program As String = glo.update_program
    Public Shared programSavePath As String = glo.programSavePath
    Public Shared ServerName As String = glo.ServerName
    Public Shared Refresh_tableplan_time As String = glo.Refresh_tableplan_time
    Public Shared loop_count As Integer = glo.loop_count
    Public Shared Intro_logo As String = glo.Intro_logo
    Public Shared bg_logoff As String = glo.bg_logoff
    Public Shared fontHeight_orderlist1 As Integer
    Public Shared fontHeight_orderlist2 As Integer
    Public Shared fontHeight_reason As Integer
    Public Shared LogfilePath As String = glo.LogfilePath
    Public Shared Check_Kit_Delay As String = glo.Check_Kit_Delay
    Public Shared Insert_DataToKit As String = glo.Insert_DataToKit
    Public Shared Serial_Version As String = glo.Serial_Version
    Public Shared pos_date As String
    Public Shared Strict_login As String = glo.Strict_login
    Public Shared show_cashchecker_on_report As String = glo.show_cashchecker_on_report
    Public Shared Com_after_discount As String = glo.Com_after_discount
    Public Shared Customer_signature As String = glo.Customer_signature
    Public Shared Admin_password As String = glo.Admin_password
    Public Shared Setting_admin_password As String = glo.Setting_admin_password
    Public Shared POS_language As String
End Class
