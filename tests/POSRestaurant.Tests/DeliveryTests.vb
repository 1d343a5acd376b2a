Imports System.Windows.Forms
Imports POS_Restaurant

''' <summary>Delivery: the delivery list, customer and address, order, and the one-step bill and payment.</summary>
Public Class DeliveryTests
    ''' <summary>The default form instances of the UI thread (each thread has its own).</summary>
    Private Shared ReadOnly Property Forms As POS_Restaurant.My.MyProject.MyForms
        Get
            Return POS_Restaurant.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Clears the delivery rows, gives the two foods a 50 % discount cap and a member (type with 10 % off).</summary>
    Private Shared Sub Start()
        Ui.Reset()
        Pos.Query("pos_admin", "delete from ordtrans where ordtableno like 'D%' or ordbillto like 'D%'; delete from billctrl where biltblnm like 'D%'; " &
                  "delete from trn_open_table where tableno like 'D%'; delete from tbCustNum where tablename like 'D%'; delete from Devmast; " &
                  "delete from IncomeByMember where MemberID in (select MemberID from Member where FullName like N'ส่ง%'); delete from Accounting where Remark in (select N'หมายเลขสมาชิก :' + MemberID from Member where FullName like N'ส่ง%'); delete from Member where FullName like N'ส่ง%'; " &
                  "delete from PrivilegeMember where MemberTypeName = N'ส่งถึงบ้าน'; delete from Initial where InitialName = N'คุณส่ง'")
        Pos.Query("pos_admin", "insert into PrivilegeMember (MemberTypeName, AdmitMemberfee, MemberRenew, MemberDuration, BuyRateDiscount, QtyRate, MemberUpgrade, YearRenew) values (N'ส่งถึงบ้าน', 100, 100, 1, 10, 0, 0, 1); " &
                  "insert into Member (MemberID, FullName, MemberType, status, DeliveryName, Home2, road2, Province2, mobile, Birthday, AdmitDate, Expiredate) " &
                  "select 'DLV01', N'ส่งหนึ่ง ใจดี', MemberType, 'A', N'คุณหนึ่ง', '9/1', N'สุขุมวิท', N'กรุงเทพฯ', '0812345678', '1990-05-01', getdate(), dateadd(year, 1, getdate()) from PrivilegeMember where MemberTypeName = N'ส่งถึงบ้าน'; " &
                  "insert into Initial (InitialName) values (N'คุณส่ง'); update fodmast set fodprom = 50 where fodname in (N'ข้าวผัดกุ้ง', N'ต้มยำกุ้ง')")
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        Ui.Messages.Clear()
    End Sub


    Private Shared Function Row(ByVal list As frm_dev_list, ByVal devId As String) As Integer
        Return list.dgvDev.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("A").Value) = devId).Index
    End Function

    ''' <summary>
    ''' MainMenu «Delivery» → frm_dev_list «เปิดบิล» → frm_dev_detail: a member found and the address saved, «รับ Order» →
    ''' Order_dev → «เช็คบิล» → Order_Bill_dev1 (the 1366x768 screen) bills and takes the cash in one step; the dispatched
    ''' bill opens in detail_dev. A new customer signs up from frm_dev_detail; the bill left without an order is deleted.
    ''' </summary>
    <Fact>
    Public Sub Delivery_MemberOrderBillAndPay_NewCustomer_DetailAndDelete()
        Start()
        Dim title As Integer = CInt(Pos.Scalar("select InitialID from Initial where InitialName = N'คุณส่ง'"))
        ' «รับ Order» before a customer is chosen is refused.
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button8")
                   Assert.True(Forms.frm_dev_list.Visible)
                   Ui.Click(Forms.frm_dev_list, "Button1")
                   Assert.True(Forms.frm_dev_detail.Visible)
                   Ui.Click(Forms.frm_dev_detail, "ToolStripButton4")
               End Sub)
        Assert.Equal("กรุณาระบุข้อมูลลูกค้าและสถานที่จัดส่งก่อน", Ui.Messages.Last())
        OnModal(Of frmMemberList)(Sub(l)
                                      l.txtName.Text = "ส่งหนึ่ง"
                                      Ui.Click(l, "Button2")
                                      ClickCell(l.dgvmember2, 0, 2)
                                  End Sub)
        Ui.Run(Sub()
                   Dim d As frm_dev_detail = Forms.frm_dev_detail
                   Ui.Click(d, "ToolStripButton2")
                   Assert.Equal("DLV01", d.lblMem.Text)
                   Assert.Equal("คุณหนึ่ง", d.txtDeName.Text)
                   d.txtroom2.Text = "12"
                   Ui.Click(d, "ToolStripButton3")
                   Ui.Click(d, "ToolStripButton4")
                   Assert.True(Forms.Order_dev.Visible)
               End Sub)
        Check()
        Assert.Equal("12", Pos.Scalar("select room2 from Member where MemberID = 'DLV01'"))
        Assert.Equal("DLV01", Pos.Scalar("select Mem_id from Devmast where dev_id = 'D1'"))
        ' Two rice (quantity on the keypad) and a soup, sent to the kitchen, then billed.
        Keypad("2")
        Ui.Run(Sub()
                   ClickText(Forms.Order_dev.p_Gfood_dis, "อาหารจานเดียว")
                   ClickText(Forms.Order_dev.GroupBox3, "ข้าวผัดกุ้ง")
               End Sub)
        Keypad("1")
        Ui.Run(Sub()
                   ClickText(Forms.Order_dev.GroupBox3, "ต้มยำกุ้ง")
                   Ui.Click(Forms.Order_dev, "Btn_HoldPage")
                   Ui.Click(Forms.Order_dev, "Button7")
                   Dim b As Order_Bill_dev1 = Forms.Order_Bill_dev1
                   Assert.True(b.Visible)
                   Assert.Equal("240.00", b.t_total.Text)
                   Assert.Equal("10.00", b.Label5.Text)
                   Assert.Equal("216.00", b.t_net.Text)
                   ' No money entered yet.
                   Ui.Click(b, "bt_Bill")
                   Money("300")
                   Ui.Click(b, "B_Cash")
                   Ui.Click(b, "bt_Bill")
                   Assert.True(Forms.frm_dev_list.Visible)
               End Sub)
        Assert.Equal("ท่านยังไม่ระบุยอดเงินรับมา โปรดตรวจสอบ!!", Ui.Messages.Last())
        Dim bill As DataRow = Pos.Query("pos_admin", "select billid, bilstatus, biltotal, memid from billctrl where biltblnm = 'D1'").Rows(0)
        Dim billid As Integer = CInt(bill("billid"))
        Assert.Equal({"จ่าย", "DLV01"}, {CStr(bill("bilstatus")), CStr(bill("memid"))})
        Assert.Equal(237D, CDec(bill("biltotal")))
        Assert.Equal(billid, CInt(Pos.Scalar("select billid from Devmast where dev_id = 'D1'")))
        Dim lines As DataTable = Pos.Query("pos_admin", "select ordfname, ordqty, ordstat, ordbill from ordtrans where ordtableno = 'D1' order by ordid")
        Assert.Equal({"ข้าวผัดกุ้ง:2:จ่าย", "ต้มยำกุ้ง:1:จ่าย"}, lines.Rows.Cast(Of DataRow)().Select(Function(r) r("ordfname") & ":" & CInt(r("ordqty")) & ":" & r("ordstat")))
        Assert.All(lines.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(billid, CInt(r("ordbill"))))
        ' The dispatched bill opens in detail_dev.
        Ui.Run(Sub()
                   Dim l As frm_dev_list = Forms.frm_dev_list
                   Dim r As Integer = Row(l, "D1")
                   Assert.Equal({"จัดส่ง", "237.00"}, {CStr(l.dgvDev.Rows(r).Cells("ordstat").Value), CStr(l.dgvDev.Rows(r).Cells("sumPrice").Value)})
                   ClickCell(l.dgvDev, r, 1)
                   Dim v As detail_dev = Forms.detail_dev
                   Assert.True(v.Visible)
                   Assert.Equal(2, v.DataGrid_list.Rows.Count)
                   Assert.Equal({CStr(billid), "237.00", "12"}, {v.TextBox6.Text, v.TextBox4.Text, v.txtroom2.Text})
                   Ui.Click(v, "ToolStripButton3")
               End Sub)
        ' A new customer: frmMember signs up and hands the member back to frm_dev_detail.
        OnModal(Of frmMember)(Sub(m)
                                  Ui.Click(m, "B_add")
                                  m.txtCitizen.Text = "1100100100100"
                                  m.txtTitle.SelectedValue = title
                                  m.txtName.Text = "ส่งสอง รักดี"
                                  m.txtTel.Text = "0822222222"
                                  m.txtDeName.Text = "คุณสอง"
                                  ClickCell(m.dgvMember, m.dgvMember.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells(1).Value) = "ส่งถึงบ้าน").Index, 1)
                                  Ui.Click(m, "B_save")
                              End Sub)
        Ui.Run(Sub()
                   Ui.Click(Forms.frm_dev_list, "Button1")
                   Dim d As frm_dev_detail = Forms.frm_dev_detail
                   Ui.Click(d, "ToolStripButton1")
                   Assert.Equal({"ส่งสอง รักดี", "คุณสอง"}, {d.lblName.Text, d.txtDeName.Text})
                   Ui.Click(d, "ToolStripButton4")
                   Assert.True(Forms.Order_dev.Visible)
                   ' «ออก» without an order: the bill waits in the list until «ลบบิลที่ยังไม่รับ order».
                   Ui.Click(Forms.Order_dev, "Button1")
                   Dim l As frm_dev_list = Forms.frm_dev_list
                   Assert.Equal("ยังไม่รับ  order", CStr(l.dgvDev.Rows(Row(l, "D2")).Cells("ordstat").Value))
                   Ui.Click(l, "Button4")
                   Assert.Equal({"D1"}, l.dgvDev.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("A").Value)))
                   Ui.Click(l, "Button2")
                   Assert.True(Forms.MainMenu.Visible)
               End Sub)
        Check()
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from Member where FullName = N'ส่งสอง รักดี' and DeliveryName = N'คุณสอง'")))
        Assert.Equal(1, CInt(Pos.Scalar("select count(*) from Devmast")))
    End Sub

    ''' <summary>
    ''' Where the delivery bill differs from the table bill: it is paid as it is made. The money is checked against
    ''' the net the screen shows (card and voucher against the total), the bill row carries the payment and the
    ''' change taken against that net, its total adds the service charge on the net, and the sale posted to the
    ''' accounts is the total before discounts.
    ''' </summary>
    <Fact>
    Public Sub DeliveryBill_PaidAsBilled_ChangeAgainstTheNet_SaleAtTheTotal()
        Start()
        Pos.Query("pos_admin", "insert into Devmast (dev_id, Mem_id, Emp_ID, CreateDate, pos_date) values ('D5', 'DLV01', '', getdate(), getdate()); " &
                  "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                  "select 'D5', fodid, fodname, fodname, '', N'ครัว', 120, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, 'D5', 0, 0, 52001, 0, 'T', getdate(), '' from fodmast where fodname in (N'ข้าวผัดกุ้ง', N'ต้มยำกุ้ง')")
        Ui.OnDialog(Of casheir_calculator)(Sub(c)
                                               c.TextBox1.Text = "300"
                                               Ui.Click(c, "Button3")
                                           End Sub)
        Money("200") : Money("220")
        Ui.Run(Sub()
                   Forms.Order_dev.tb_name = "D5"
                   Forms.Order_dev.memid = "DLV01"
                   Forms.Order_dev.Show()
                   Ui.Click(Forms.Order_dev, "Button7")
                   Dim b As Order_Bill_dev1 = Forms.Order_Bill_dev1
                   Assert.Equal("216.00", b.t_net.Text)
                   ' A 300 voucher is over the 240 total: no change is given on it.
                   Ui.Click(b, "B_Gif")
                   Ui.Click(b, "bt_Bill")
                   Ui.Click(b, "B_Clear")
                   ' 200 cash is short of the 216 net; 220 pays.
                   Ui.Click(b, "B_Cash")
                   Ui.Click(b, "bt_Bill")
                   Ui.Click(b, "B_Cash")
                   Assert.Equal("4.00", b.t_rnet.Text)
                   Ui.Click(b, "bt_Bill")
               End Sub)
        Assert.Equal({"กรุณากำหนดยอดเงินรับมา ไม่ให้เกิดยอดเงินสุทธิที่ต้องจ่าย เนื่องจากไม่มีเงินทอนสำหรับ บัตรเครดิต  , Voucher", "ยอดเงินรับมา ไม่พอชำระค่าสินค้า!!"}, Ui.Messages)
        Dim bill As DataRow = Pos.Query("pos_admin", "select * from billctrl where biltblnm = 'D5'").Rows(0)
        Assert.Equal("จ่าย", CStr(bill("bilstatus")))
        ' 240 less the member's 10 % (24) is 216; the service charge is 10 % of that, rounded down (21).
        Assert.Equal({240D, 24D, 21D, 237D}, {"bilbeforetotal", "bildiscountpm_amount", "SV_value", "biltotal"}.Select(Function(c) CDec(bill(c))))
        Assert.Equal({220D, 0D, 4D}, {"billcash_receive", "billvoucher_receive", "bilchng"}.Select(Function(c) CDec(bill(c))))
        Assert.Equal(52001, CInt(bill("user_receive")))
        Assert.Equal(240D, CDec(Pos.Scalar("select Amount from Accounting where Acc_type = 'I' and ItemName = N'ยอดขาย' and Remark = @p0", "หมายเลขบิล :" & CInt(bill("billid")))))
    End Sub

    ''' <summary>A deposit entered on the delivery bill counts toward the money received, as in Casheir.</summary>
    <Fact>
    Public Sub DeliveryBill_DepositCountsAsReceived()
        Ui.Run(Sub()
                   Using b As New Order_Bill_dev1
                       b.t_net.Text = "216.00"
                       b.dep_tbx1.Text = "216.00"
                       b.SumMoney()
                       Assert.Equal("216.00", b.t_rtotal.Text)
                       Assert.Equal(0D, CDec(b.t_rnet.Text))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Delivery_DispatchedRowWithoutBillNumber_LeavesTheBillUnlocked()
        Start()
        Pos.Query("pos_admin", "insert into Devmast (dev_id, Mem_id, Emp_ID, billid, CreateDate, pos_date) values ('D5', 'DLV01', '52001', null, getdate(), @p0); " &
                  "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2) " &
                  "select 'D5', fodid, fodname, fodname, '', N'จ่าย', 90, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, 'D5', 0, 0, 52001, 0, 'T', @p0, '' from fodmast where fodname = N'ข้าวผัดกุ้ง'", Date.Today)
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button8")
                   Dim l As frm_dev_list = Forms.frm_dev_list
                   Dim r As Integer = Row(l, "D5")
                   Assert.Equal("จัดส่ง", CStr(l.dgvDev.Rows(r).Cells("ordstat").Value))
                   ClickCell(l.dgvDev, r, 1)
                   Assert.True(l.Visible)
                   Ui.Click(l, "Button2")
               End Sub)
        Check()
        ' No screen holds the bill, so no terminal may be kept out of it.
        Assert.NotEqual("Open", CStr(Pos.Scalar("select tstatus from trn_open_table where tableno = 'D5'")))
    End Sub

    ''' <summary>A delivery member with a delivery address, no delivery rows, and the manager logged in.</summary>
    Private Shared Sub StartWithOneMember()
        Ui.Reset()
        Pos.Query("pos_admin", "delete from ordtrans where ordtableno like 'D%' or ordbillto like 'D%'; delete from billctrl where biltblnm like 'D%'; " &
                  "delete from trn_open_table where tableno like 'D%'; delete from Devmast; delete from Member where MemberID = 'DLV11'; " &
                  "insert into Member (MemberID, FullName, status, DeliveryName, Home2, Birthday, AdmitDate, Expiredate, copy_flag) " &
                  "values ('DLV11', N'ส่งสิบเอ็ด ใจดี', 'A', N'คุณสิบเอ็ด', '9/1', '1990-05-01', getdate(), dateadd(year, 1, getdate()), 'Y')")
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        Ui.Messages.Clear()
    End Sub

    ''' <summary>A paid delivery bill opened from the list after its member row is gone: closing detail_dev releases the bill.</summary>
    <Fact>
    Public Sub DetailDev_MemberRowGone_CloseReleasesTheBill()
        StartWithOneMember()
        Pos.Query("pos_admin", "insert into billctrl (bilcdate, biltblnm, billtbllot, bilbeforetotal, biltotal, bildiscountp, bildiscountc, bilstatus, memid, bildiscountpm, pos_date) " &
                  "values (getdate(), 'D7', 0, 90, 90, 0, 0, N'จ่าย', 'DLV11', 0, @p0)", Date.Today)
        Dim billid As Integer = CInt(Pos.Scalar("select billid from billctrl where biltblnm = 'D7'"))
        Pos.Query("pos_admin", "insert into Devmast (dev_id, Mem_id, Emp_ID, billid, CreateDate, pos_date) values ('D7', 'DLV11', '52001', @p1, getdate(), @p0); " &
                  "insert into ordtrans (ordtableno, ordfood, ordfname, ordfnamesp, ordkit, ordstat, ordprice, orddiscpercent, orddisccash, ordprom, ordtax, ordqty, ordtype, orddate, ordtime, ordprn, ordbillto, ordbillto_lotid, ordlot, ordrcvnam, packbill_id, Terminal, pos_date, memo2, ordbill) " &
                  "select 'D7', fodid, fodname, fodname, '', N'จ่าย', 90, 0, 0, 0, 0, 1, 'D', getdate(), getdate(), fodprinter, 'D7', 0, 0, 52001, 0, 'T', @p0, '', @p1 from fodmast where fodname = N'ข้าวผัดกุ้ง'", Date.Today, billid)
        Ui.Run(Sub()
                   Forms.MainMenu.Show()
                   Ui.Click(Forms.MainMenu, "Button8")
                   Dim l As frm_dev_list = Forms.frm_dev_list
                   Dim r As Integer = l.dgvDev.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("A").Value) = "D7").Index
                   ' The member is removed after the list was shown.
                   Pos.Query("pos_admin", "delete from Member where MemberID = 'DLV11'")
                   ClickCell(l.dgvDev, r, 1)
                   Dim v As detail_dev = Forms.detail_dev
                   Assert.True(v.Visible)
                   Ui.Click(v, "ToolStripButton3")
               End Sub)
        Check()
        Assert.Equal("Close", CStr(Pos.Scalar("select tstatus from trn_open_table where tableno = 'D7'")))
    End Sub

    ''' <summary>«แก้ไข» on frm_dev_detail writes a real copy flag, not the template's placeholder.</summary>
    <Fact>
    Public Sub DevDetail_EditDelivery_WritesTheCopyFlag()
        StartWithOneMember()
        Ui.Run(Sub()
                   Dim d As frm_dev_detail = Forms.frm_dev_detail
                   d.Show()
                   d.GroupBox2.Tag = "DLV11"
                   d.BindMemberDeliveryDetail("DLV11")
                   d.txtroom2.Text = "12"
                   Ui.Click(d, "ToolStripButton3")
               End Sub)
        Assert.Equal({"12", "N"}, Pos.Query("pos_admin", "select room2, copy_flag from Member where MemberID = 'DLV11'").Rows(0).ItemArray.Select(Function(o) CStr(o)))
    End Sub

    ''' <summary>«แก้ไข» with no customer on frm_dev_detail saves nothing, and says so instead of reporting it saved.</summary>
    <Fact>
    Public Sub DevDetail_EditWithoutCustomer_IsNotReportedAsSaved()
        StartWithOneMember()
        Ui.Run(Sub()
                   Dim d As frm_dev_detail = Forms.frm_dev_detail
                   d.Show()
                   d.txtroom2.Text = "12"
                   Ui.Click(d, "ToolStripButton3")
               End Sub)
        Assert.Equal({"กรุณาระบุข้อมูลลูกค้าและสถานที่จัดส่งก่อน"}, Ui.Messages)
    End Sub

    ''' <summary>After a sign-up hands its member to frm_dev_detail (as frmMember does), «แก้ไข» keeps that member on screen.</summary>
    <Fact>
    Public Sub DevDetail_EditAfterSignUp_KeepsTheMember()
        StartWithOneMember()
        Ui.Run(Sub()
                   Dim d As frm_dev_detail = Forms.frm_dev_detail
                   d.Show()
                   d.BindMemberDeliveryDetail("DLV11")
                   d.txtroom2.Text = "12"
                   Ui.Click(d, "ToolStripButton3")
                   Assert.Equal({"DLV11", "12"}, {d.lblMem.Text, d.txtroom2.Text})
               End Sub)
    End Sub

    ''' <summary>Next and Back on the delivery order screen's special groups page through the groups nine at a time.</summary>
    <Fact>
    Public Sub OrderDev_SpecialGroups_NextAndBackPageByGroup()
        StartWithOneMember()
        For i As Integer = 1 To 10
            Pos.Query("pos_admin", "insert into specgrp_tbl (specgrp, specgrp_eng, memo1, memo2, spec_background, flag_hide) values (@p0, @p0, '', '', '', 'N')", "กลุ่ม" & i.ToString("00"))
        Next
        Dim names As String() = Pos.Query("pos_admin", "select specgrp from specgrp_tbl where flag_hide = 'N' and specgrpid <> 0 order by specgrpid").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
        Assert.Equal(12, names.Length)
        Pos.Query("pos_admin", "insert into Devmast (dev_id, Mem_id, Emp_ID, CreateDate, pos_date) values ('D5', 'DLV11', '', getdate(), getdate())")
        Ui.Run(Sub()
                   Dim o As Order_dev = Forms.Order_dev
                   o.tb_name = "D5"
                   o.memid = "DLV11"
                   o.Show()
                   Dim shown = Function() o.GroupBox7.Controls.OfType(Of Button)().Select(Function(b) b.Text).ToArray()
                   Assert.Equal(names.Take(9), shown())
                   o.BindSpecial("Next")
                   Assert.Equal(names.Skip(9), shown())
                   o.BindSpecial("Back")
                   Assert.Equal(names.Take(9), shown())
               End Sub)
    End Sub
End Class
