' Adapts the designer layouts of the main menu and several other forms to the current screen size,
' creates the program's folders and checks its printers. Each check_environment_ function reads
' ShareValue.screenWidth and screenHeight, which must already hold the screen size. It tests its
' branches in order, and the first match wins: screens of at least 1280x900 mostly keep the
' designer layout, while 1280-wide screens under 900 high get hard-coded sizes, positions and
' fonts. The functions change the target form's controls directly, so each one must run before or
' while that form is shown. create_all_folder makes any missing directories from ShareValue paths,
' and checkprinter compares the printer names stored in the printmast table with the printers
' installed on this machine.
Imports System.IO
Imports System.Drawing.Printing

Namespace Manage
Partial Public Class ManageCon

    ''' <summary>
    ''' Picks one of five main-menu layouts. The order matters: 1600x900 also passes the broader
    ''' 1280x900 test below, so it is caught first to get its own panel and picture-box positions.
    ''' </summary>
    Function check_environment_menu() As Boolean
        If ShareValue.screenWidth = 1600 And ShareValue.screenHeight = 900 Then
            '1600x900
            MainMenu.Panel1.Location = New Point(243, 139)
            MainMenu.PictureBox1.Location = New Point(650, 50)
            MainMenu.PictureBox2.Location = New Point(519, 7)
            Return True
        End If
        ' Any other screen at least 1280 wide and 900 high, such as 1920x1080, keeps the designer
        ' positions.
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If
        ' This is checked before the 1280 branch. For 1366x768 the first two tests fail (width is
        ' not 1600, and 768 is below 900), so this branch moves the panel and sets the second
        ' picture box to 90x95.
        If (ShareValue.screenWidth = 1366 Or ShareValue.screenWidth = 1360) And ShareValue.screenHeight = 768 Then
            '1360x768
            MainMenu.Panel1.Location = New Point(112, 84)
            MainMenu.PictureBox1.Location = New Point(520, 25)
            MainMenu.PictureBox2.Location = New Point(419, 1)
            MainMenu.PictureBox2.Width = 90
            MainMenu.PictureBox2.Height = 95
            Return True
        End If
        ' Covers every 1280-wide screen under 900 high, not only 768.
        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            MainMenu.Panel1.Location = New Point(112, 103)
            MainMenu.PictureBox2.Width = 110
            MainMenu.PictureBox2.Height = 110
            MainMenu.PictureBox2.Location = New Point(360, 3)
            MainMenu.PictureBox1.Location = New Point(488, 35)
            Return True
        End If
        ' Fallback for all remaining sizes, such as 1024x768 or a 1440-wide screen below 900 high.
        ' Of all the branches, this one places Panel1 nearest the left edge, and the second
        ' picture box becomes 82x95.
        MainMenu.Panel1.Location = New Point(3, 85)

        MainMenu.PictureBox2.Width = 82
        MainMenu.PictureBox2.Height = 95
        MainMenu.PictureBox2.Location = New Point(328, 1)
        MainMenu.PictureBox1.Location = New Point(412, 29)
        Return True
    End Function

    ''' <summary>
    ''' Only the exact case of a 1280-wide screen under 900 high is adjusted. Any other smaller
    ''' size, such as 1366x768, falls through to the final Return and keeps the designer layout.
    ''' </summary>
    Function check_environment_table() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            Table_frm.Button4.Width = 98
            Table_frm.Button6.Width = 98
            Table_frm.Button5.Width = 98
            Table_frm.Button3.Width = 98

            Table_frm.Button2.Width = 71
            Table_frm.Button1.Width = 71

            Table_frm.Button4.Height = 61
            Table_frm.Button6.Height = 61
            Table_frm.Button5.Height = 61
            Table_frm.Button3.Height = 61

            Table_frm.Button2.Height = 65
            Table_frm.Button1.Height = 65

            ' The four 98-wide buttons sit at x = 0, 104, 208 and 312, each 98 pixels wide plus a
            ' 6-pixel gap, all on one row at y = 19.
            Table_frm.Button4.Location = New Point(0, 19)
            Table_frm.Button6.Location = New Point(104, 19)
            Table_frm.Button5.Location = New Point(208, 19)
            Table_frm.Button3.Location = New Point(312, 19)


            ' Button2 ends at 447 + 71 = 518, which leaves room for Label1 at x = 542 before
            ' Button1 starts at 609.
            Table_frm.Button2.Location = New Point(447, 19)
            Table_frm.Button1.Location = New Point(609, 19)

            Table_frm.Label1.Location = New Point(542, 36)


            ' Bold 8-point Tahoma for all six resized buttons; each assignment creates a new Font
            ' object on every call.
            Table_frm.Button4.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_frm.Button6.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_frm.Button5.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_frm.Button3.Font = New Font("Tahoma", 8, FontStyle.Bold)

            Table_frm.Button2.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_frm.Button1.Font = New Font("Tahoma", 8, FontStyle.Bold)

            Table_frm.Label3.Font = New Font("Tahoma", 10, FontStyle.Bold)
            Table_frm.Label4.Font = New Font("Tahoma", 10, FontStyle.Bold)

            Return True
        End If
        Return True
    End Function
    ''' <summary>
    ''' Follows the same 1280-wide pattern as check_environment_table, but adjusts only Button1,
    ''' Button2 and Label1, using the same coordinates and font.
    ''' </summary>
    Function check_environment_table_frm2() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768

            Table_frm2.Button2.Width = 71
            Table_frm2.Button1.Width = 71

            Table_frm2.Button2.Height = 65
            Table_frm2.Button1.Height = 65

            Table_frm2.Button2.Location = New Point(447, 19)
            Table_frm2.Button1.Location = New Point(609, 19)

            Table_frm2.Label1.Location = New Point(542, 36)


            Table_frm2.Button2.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_frm2.Button1.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Return True
        End If
        Return True
    End Function
    Function check_environment_table_plan() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            Table_Plan.Button5.Width = 125
            Table_Plan.Button4.Width = 125
            Table_Plan.Button3.Width = 125

            Table_Plan.Button2.Width = 71
            Table_Plan.Button1.Width = 71

            Table_Plan.Button5.Height = 61
            Table_Plan.Button4.Height = 61
            Table_Plan.Button3.Height = 61

            Table_Plan.Button2.Height = 65
            Table_Plan.Button1.Height = 65


            Table_Plan.Button4.Location = New Point(0, 19)
            ' Button3 takes the x = 312 slot that the fourth button uses in
            ' check_environment_table.
            Table_Plan.Button3.Location = New Point(312, 19)


            Table_Plan.Button2.Location = New Point(447, 19)
            Table_Plan.Button1.Location = New Point(609, 19)

            Table_Plan.Label1.Location = New Point(542, 36)


            Table_Plan.Button4.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_Plan.Button3.Font = New Font("Tahoma", 8, FontStyle.Bold)

            Table_Plan.Button2.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Table_Plan.Button1.Font = New Font("Tahoma", 8, FontStyle.Bold)


            Return True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Besides the shared Button1, Button2 and Label1 positions, this moves Label2, the fodgrp_cmb
    ''' combo box and PictureBox1, and gives Label2 an 11-point bold font.
    ''' </summary>
    Function check_environment_food_arr() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768

            FoodDetail_arrange.Button2.Width = 71
            FoodDetail_arrange.Button1.Width = 71

            FoodDetail_arrange.Button2.Height = 65
            FoodDetail_arrange.Button1.Height = 65

            FoodDetail_arrange.Button2.Location = New Point(447, 19)
            FoodDetail_arrange.Button1.Location = New Point(609, 19)

            FoodDetail_arrange.Label1.Location = New Point(542, 36)

            FoodDetail_arrange.Label2.Location = New Point(272, 31)
            FoodDetail_arrange.fodgrp_cmb.Location = New Point(456, 29)

            FoodDetail_arrange.PictureBox1.Location = New Point(655, 17)

            FoodDetail_arrange.Button2.Font = New Font("Tahoma", 8, FontStyle.Bold)
            FoodDetail_arrange.Button1.Font = New Font("Tahoma", 8, FontStyle.Bold)

            FoodDetail_arrange.Label2.Font = New Font("Tahoma", 11, FontStyle.Bold)
            Return True
        End If
        Return True
    End Function
    ''' <summary>
    ''' Makes the same Button1, Button2 and Label1 adjustment as check_environment_table_frm2.
    ''' </summary>
    Function check_environment_food_group() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768

            FoodGroup.Button2.Width = 71
            FoodGroup.Button1.Width = 71

            FoodGroup.Button2.Height = 65
            FoodGroup.Button1.Height = 65

            FoodGroup.Button2.Location = New Point(447, 19)
            FoodGroup.Button1.Location = New Point(609, 19)

            FoodGroup.Label1.Location = New Point(542, 36)

            FoodGroup.Button2.Font = New Font("Tahoma", 8, FontStyle.Bold)
            FoodGroup.Button1.Font = New Font("Tahoma", 8, FontStyle.Bold)

            Return True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Each of the seven menu functions from here on moves only Panel1 on its form, and only for
    ''' 1280-wide screens under 900 high.
    ''' </summary>
    Function check_environment_Membermenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            ManageMember_nemu.Panel1.Location = New Point(164, 54)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Authomenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            frmAuthorizeMenu.Panel1.Location = New Point(220, 46)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Printermenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            Printer_menu.Panel1.Location = New Point(180, 60)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Dbmenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            Database_utilities.Panel1.Location = New Point(210, 50)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Rptmenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            Report_frm.Panel1.Location = New Point(49, 12)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Accountmenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            frmAccounting.Panel1.Location = New Point(180, 22)
            Return True
        End If
        Return True
    End Function
    Function check_environment_Suppliermenu() As Boolean
        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            frmSupplier.Panel1.Location = New Point(180, 22)
            Return True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Ignores the screen size: every call maximizes frmInvoice and sets Panel2 to 638 wide.
    ''' </summary>
    Function check_environment_invoice() As Boolean


        frmInvoice.WindowState = FormWindowState.Maximized
        frmInvoice.Panel2.Width = 638
        Return True

    End Function
    ''' <summary>
    ''' The width test comes first and ignores height, so a 1600x900 or 1920x1080 screen gets a
    ''' 1000-wide grid before the 1280x900 test is reached.
    ''' </summary>
    Function check_environment_MemberSignup() As Boolean
        If ShareValue.screenWidth >= 1600 Then
            frmMember.dgvMember.Width = 1000
            Return True
        End If

        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            frmMember.dgvMember.Height = 295
            Return True
        End If
        ' All remaining sizes, such as 1366x768 or 1024x768, get a 487x278 grid.
        frmMember.dgvMember.Width = 487
        frmMember.dgvMember.Height = 278
        Return True
    End Function
    ''' <summary>
    ''' Like check_environment_menu, this places the controls for the remaining smaller sizes at the
    ''' end instead of leaving the designer layout.
    ''' </summary>
    Function check_environment_searchorder() As Boolean


        If ShareValue.screenWidth >= 1280 And ShareValue.screenHeight >= 900 Then
            Return True
        End If

        If ShareValue.screenWidth = 1280 And ShareValue.screenHeight < 900 Then
            '1280X768
            search_order.GroupBox5.Location = New Point(180, 111)
            search_order.Button1.Location = New Point(1175, 685)
            search_order.GroupBox5.Height = 550
            Return True
        End If
        search_order.GroupBox5.Location = New Point(22, 11)
        search_order.Button1.Location = New Point(935, 638)
        Return True

    End Function
    ''' <summary>
    ''' Creates the save, database backup and log folders named in ShareValue when they do not
    ''' exist. DirectoryInfo.Create also builds any missing parent folders.
    ''' </summary>
    Function create_all_folder() As Boolean
        Dim savefolder As New DirectoryInfo(ShareValue.SavePath)
        If savefolder.Exists Then
        Else
            savefolder.Create()
        End If

        Dim takereport As New DirectoryInfo(ShareValue.Database_BackupPath)
        If takereport.Exists Then
        Else
            takereport.Create()
        End If

        Dim logfile As New DirectoryInfo(ShareValue.LogfilePath)
        If logfile.Exists Then
        Else
            logfile.Create()
        End If
    End Function

    'check all printer installed with name in database
    Function checkprinter() As Boolean
        ' Any exception, for example from the query, is caught and ignored, so the check then ends
        ' without a message.
        Try

            Dim notinstallprinter As String = ""
            Dim statusprinter As String = ""
            Dim pcnamecheck As String = ""
            ' DISTINCT collapses rows that share both printer name and PC name, so each printer
            ' and PC pair is checked once.
            Dim strquery As String = "SELECT DISTINCT printername,pcname " & _
                                      " FROM  printmast"

            Dim dt As DataTable = GetDataTable(strquery, "")

            If dt.Rows.Count > 0 Then
                ' For each stored pair, the code scans the installed printers until one matches.
                ' statusprinter ends as Y on a match, or as N after the last mismatch.
                For i As Integer = 0 To dt.Rows.Count - 1
                    For Each printers As String In PrinterSettings.InstalledPrinters

                        ' A null pcname, or one equal to this machine's host name, marks a local
                        ' printer, which is compared by its bare name. Any other PC name marks a
                        ' network printer.
                        If IsDBNull(dt.Rows(i)("pcname")) Then
                            pcnamecheck = ""
                        ElseIf dt.Rows(i)("pcname") = System.Net.Dns.GetHostName Then
                            pcnamecheck = ""
                        Else
                            pcnamecheck = dt.Rows(i)("pcname")
                        End If

                        If pcnamecheck <> "" Then
                            ' Network printers are listed as \\PC\printer. The PC part is tried as
                            ' stored, in lowercase and in uppercase, while the printer part must
                            ' match exactly. For pcname Front and printername P1, an installed
                            ' \\Front\P1, \\front\P1 or \\FRONT\P1 counts as a match.
                            If ("\\" + pcnamecheck & "\" & dt.Rows(i)("printername")) = printers OrElse ("\\" + pcnamecheck.ToLower & "\" & dt.Rows(i)("printername")) = printers OrElse ("\\" + pcnamecheck.ToUpper & "\" & dt.Rows(i)("printername")) = printers Then
                                statusprinter = "Y"
                                Exit For
                            Else
                                statusprinter = "N"
                            End If
                        Else
                            If dt.Rows(i)("printername") = printers Then
                                statusprinter = "Y"
                                Exit For
                            Else
                                statusprinter = "N"
                            End If
                        End If


                    Next
                    If statusprinter = "N" Then


                        ' Each unmatched pair is added on its own line, in the same \\PC\printer
                        ' or bare-name form used for matching.
                        notinstallprinter += vbNewLine & IIf(pcnamecheck <> "", "\\" + pcnamecheck & "\" & dt.Rows(i)("printername"), dt.Rows(i)("printername"))


                    End If

                Next


            End If

            ' The single Thai message asks the user to have the admin install the listed printers,
            ' because some food items are set to print on them.
            If notinstallprinter <> "" Then
                MsgBox("โปรดแจ้ง Admin ให้ติดตั้งเครื่องพิมพ์ดังต่อไปนี้ " & notinstallprinter & vbNewLine & "เนื่องจากมีรายการอาหารบางรายการถูกกำหนดให้พิมพ์ด้วยเครื่องพิมพ์ดังกล่าว")
            End If

        Catch ex As Exception

        End Try
    End Function

End Class
End Namespace
