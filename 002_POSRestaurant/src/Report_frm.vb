' Report menu form: on load it sets language, layout and caption, and turns the stock and
' commission buttons on or off from ShareValue settings. Each button opens one report or detail
' form and closes this menu. Buttons 2, 12 and 22 close the menu first, show shadow_frm, and then
' open their report form modally. Button18 goes back to MainMenu.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Public Class Report_frm
    ''' <summary>
    ''' Used only on load, and only when the language setting is English, to relabel this form.
    ''' </summary>
    Dim EngClass As New EngClass
    Dim from_date1 As String
    Dim to_date1 As String
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint

    ''' <summary>
    ''' Used on load to adjust the form on smaller screens.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    ''' <summary>
    ''' Opens the next form before closing this one, the same order most buttons below use.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmBillDetail.Show()
        Me.Close()
    End Sub

    Private Sub Report_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the exact value "English" triggers relabelling; any other value keeps the designer
        ' text.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Report_frm()
        End If
        ' Both checks must pass: 1024x768 qualifies, but 1280x1024 does not, because its height is
        ' not below 1024.
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Rptmenu()
        End If
        ' The caption tells the user whether reports will read the history database ("Y") or the
        ' current one (any other value).
        If ShareValue.select_database_history = "Y" Then
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูล History ในการพิมพ์รายงาน"
        Else
            Me.Text = " ขณะนี้คุณเลือกใช้ฐานข้อมูลปัจจุบัน ในการพิมพ์รายงาน"
        End If

        ' Buttons 14, 20 and 13 open the product alert, materials analysis and inventory forms, so
        ' they work only when Show_Stock is exactly "Y".
        If ShareValue.Show_Stock = "Y" Then
            Me.Button14.Enabled = True
            Me.Button20.Enabled = True
            Me.Button13.Enabled = True
        Else
            Me.Button14.Enabled = False
            Me.Button20.Enabled = False
            Me.Button13.Enabled = False
        End If

        ' Button6 opens the commission detail form, so it is enabled only when show_Commission is
        ' exactly "Y".
        If ShareValue.show_Commission = "Y" Then
            Me.Button6.Enabled = True
        Else
            Me.Button6.Enabled = False
        End If

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    End Sub

    ''' <summary>
    ''' The menu closes before ShowDialog, which blocks until Report_groupby_printer is dismissed;
    ''' shadow_frm stays shown behind it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        shadow_frm.Show()
        Report_groupby_printer.ShowDialog()


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        rptCustomer.Show()
        Me.Close()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        frmCom_Detail.Show()
        Me.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        rptdebt_detail.Show()
        Me.Close()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        rptBestseller.Show()
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        rptBadseller.Show()
        Me.Close()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        rptBuyAccount.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same close, shadow, then modal-dialog sequence as Button2, for Report_acc.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Me.Close()
        shadow_frm.Show()
        Report_acc.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Rpt_cancel_Order.Show()
        Me.Close()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        rptInventory_Report.Show()
        Me.Close()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        frmaleartProduct.Show()
        Me.Close()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        frmAnalysisofmaterials.Show()
        Me.Close()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        rptSales_currenttimex.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns to the main menu instead of opening a report.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Same sequence as Button2, opening Report_cat modally.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Me.Close()
        shadow_frm.Show()
        Report_cat.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        frmCash_drawer_open.Show()
        Me.Close()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This handler, not Button23_Click, carries the Handles clause, so it is the one that runs
    ''' when Button23 is clicked.
    ''' </summary>
    Private Sub Button23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        rptCredit2.Show()
        Me.Close()
    End Sub
End Class
