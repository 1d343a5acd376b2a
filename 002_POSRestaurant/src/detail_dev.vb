' Shows the paid order lines, delivery contact details and bill totals for the bill chosen on
' frm_dev_list. On load the form sets the total and discount boxes to zero defaults. BindOrder
' then fills the grid from ordtrans, findcustomer_info fills the delivery address and phones from
' the Member row, and bindsum fills the totals from billctrl. The three queries read
' frm_dev_list.bill_id, create_date and mem_id, so those must be set before the form loads. The
' close button passes the slot name in TextBox5 to ObjAcc.close_table before closing the form.
Imports POS_Restaurant.Prepare_data
''' <summary>
''' Read-only view of one paid delivery bill, selected by frm_dev_list.bill_id, frm_dev_list.create_date and
''' frm_dev_list.mem_id.
''' </summary>
Public Class detail_dev
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private m_MessageMonitorThread As MessageMonitorThread2

    ''' <summary>
    ''' Runs every query on this form and also closes the slot when the form is closed.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    Dim Prapare_data As New Prepare_datatoprint
    ''' <summary>
    ''' Holds the billctrl result of the last bindsum call; only its first row is read.
    ''' </summary>
    Dim tb_S As New DataTable
    ''' <summary>
    ''' Supplies CheckNull for nullable columns and ChgDate for the date text used in the bill
    ''' filters.
    ''' </summary>
    Private ObjGen As General = New General()
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    Private Sub detail_dev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_detail_dev()
            flag_eng = True
        End If
        ' These defaults stay on screen when bindsum finds no paid bill, because bindsum writes
        ' only when a row comes back.
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        t_total.Text = "0.00"
        t_disp.Text = "0"
        t_disc.Text = "0.00"
        TextBox3.Text = "0"
        TextBox6.Text = ""
        TextBox5.Text = ""
        ' findcustomer_info runs before bindsum: its ClearData path also blanks the bill and slot
        ' numbers, which bindsum then fills in.
        Call BindOrder()
        findcustomer_info()
        bindsum()
    End Sub
    Public Sub findcustomer_info()

        ' The left joins keep the member row even without a matching Initial or PrivilegeMember
        ' row; only the delivery address and phone columns are read below. Single quotes in mem_id
        ' are doubled so the value stays inside the SQL string literal.
        Dim str As String = "SELECT Member.*, Initial.InitialName, PrivilegeMember.MemberTypeName, PrivilegeMember.AdmitMemberfee, PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, PrivilegeMember.BuyRateDiscount,MemberUpgrade,YearRenew  FROM (Member left JOIN Initial ON Member.InitialID = Initial.InitialID) left JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType  where Member.MemberID = '" & Replace(frm_dev_list.mem_id, "'", "''") & "'"
        Dim Tb As New DataTable
        Tb = ObjAcc.GetDataTable(str, "tb")
        ' A missing table and an empty result both fall through to ClearData, so no details from
        ' an earlier bill stay visible.
        If Not (Tb Is Nothing) Then
            If Tb.Rows.Count > 0 Then
                txtDeName.Text = ObjGen.CheckNull(Tb.Rows(0).Item("DeliveryName"), "")

                ' The address type is set by its text here, while ClearData clears it by setting
                ' SelectedIndex to -1.
                cbxAddtype.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Address2"), "")
                txthome2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Home2"), "")
                txtmoo2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Moo2"), "")
                txtsoi2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Soi2"), "")
                txttown2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("townname2"), "")
                txtfloor2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("floor2"), "")
                txtroom2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("room2"), "")
                txtroad2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("road2"), "")
                txtT2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("place2"), "")
                txtA2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("canton2"), "")
                txtProvice2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Province2"), "")
                txtPostcode2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("PostCode2"), "")
                txttel1.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Tel"), "")
                txttel2.Text = ObjGen.CheckNull(Tb.Rows(0).Item("Tel2"), "")
                txtmobile.Text = ObjGen.CheckNull(Tb.Rows(0).Item("mobile"), "")
            Else
                Call ClearData()
            End If
        Else
            Call ClearData()
        End If
    End Sub
    Public Sub ClearData()
        txtDeName.Text = ""
        cbxAddtype.SelectedIndex = -1
        txthome2.Text = ""
        txtmoo2.Text = ""
        txtsoi2.Text = ""
        txttown2.Text = ""
        txtfloor2.Text = ""
        txtroom2.Text = ""
        txtroad2.Text = ""
        txtT2.Text = ""
        txtA2.Text = ""
        txtProvice2.Text = ""
        txtPostcode2.Text = ""
        txttel1.Text = ""
        txttel2.Text = ""
        txtmobile.Text = ""
        TextBox6.Text = ""
        TextBox5.Text = ""

    End Sub
    Public Sub BindOrder()
        ' Rows are cleared first so calling BindOrder again does not append a second copy of the
        ' lines.
        DataGrid_list.Rows.Clear()
        ' style 112 turns orddate into yyyymmdd text, so ChgDate(create_date, 2) must produce that exact
        ' form or no rows match. Only lines with status 'จ่าย' on that day are listed.
        Dim str = "select ordid,ordfnamesp,ordprice,ordqty" _
        & " from ordtrans" _
        & " where ordbill = " & frm_dev_list.bill_id & " and ordstat = 'จ่าย' and convert(varchar(30),orddate,112) = '" & ObjGen.ChgDate(frm_dev_list.create_date, 2) & "' "
        Dim tb As New DataTable
        tb = ObjAcc.GetDataTable(str, "")
        If tb.Rows.Count > 0 Then
            For i As Integer = 0 To tb.Rows.Count - 1
                DataGrid_list.Rows.Add()
                ' The index cell takes the row count just after the add, which gives a 1-based
                ' running number: the third order line shows 3.
                DataGrid_list.Rows(DataGrid_list.Rows.Count() - 1).Cells("index").Value = DataGrid_list.Rows.Count
                DataGrid_list.Rows(DataGrid_list.Rows.Count() - 1).Cells("ordid").Value = tb.Rows(i).Item("ordid")
                DataGrid_list.Rows(DataGrid_list.Rows.Count() - 1).Cells("ordfnamesp").Value = tb.Rows(i).Item("ordfnamesp")
                DataGrid_list.Rows(DataGrid_list.Rows.Count() - 1).Cells("ordprice").Value = tb.Rows(i).Item("ordprice")
                DataGrid_list.Rows(DataGrid_list.Rows.Count() - 1).Cells("ordqty").Value = tb.Rows(i).Item("ordqty")
            Next
        End If
    End Sub
    Dim tmp_total As Integer
    Public Sub bindsum()
        ' Uses the same paid status, bill id and yyyymmdd date match as BindOrder, so the totals
        ' and the listed lines come from the same bill on the same day.
        Dim str = "select billid,bilbeforetotal,biltotal,bildiscountp,bildiscountc,bilstatus,billtbllot,biltblnm,bildiscountpm,biltblnm,bildiscountp_amount,bildiscountpm_amount from billctrl where (bilstatus = 'จ่าย') and billid = " & frm_dev_list.bill_id & " and convert(varchar(30),billctrl.bilcdate,112) = '" & ObjGen.ChgDate(frm_dev_list.create_date, 2) & "' "
        tb_S = ObjAcc.GetDataTable(str, "")
        ' Only the first matching row is used. With no row, every box keeps its load defaults.
        If tb_S.Rows.Count > 0 Then
            t_disp.Text = tb_S.Rows(0).Item("bildiscountp")
            t_disc.Text = tb_S.Rows(0).Item("bildiscountc")

            t_total.Text = tb_S.Rows(0).Item("bilbeforetotal")
            t_status.Text = tb_S.Rows(0).Item("bilstatus")
            tmp_total = tb_S.Rows(0).Item("biltotal")
            ' The amount columns go through CheckNull with a default of 0, unlike the discount and
            ' total columns above.
            TextBox1.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountp_amount"), 0)
            TextBox2.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm_amount"), 0)
            TextBox3.Text = ObjGen.CheckNull(tb_S.Rows(0).Item("bildiscountpm"), 0)
            ' TextBox4 shows biltotal, the value also stored in tmp_total, while t_total shows
            ' bilbeforetotal.
            TextBox4.Text = tb_S.Rows(0).Item("biltotal")
            TextBox6.Text = tb_S.Rows(0).Item("billid")
            TextBox5.Text = tb_S.Rows(0).Item("biltblnm")
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' TextBox5 holds biltblnm when bindsum found the paid bill. Otherwise the slot name passed
        ' here is the blank text set at load.
        ObjAcc.close_table(TextBox5.Text)
        ' The form closes only after close_table returns.
        Me.Close()
    End Sub

End Class
