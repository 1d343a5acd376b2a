' Sets English captions, column headers and window titles on the payment, debt-name,
' delivery-detail, delivery-list and bill-printing screens by assigning fixed strings directly to
' each screen's controls. Each public method takes no arguments and writes to exactly one screen
' object, so callers run the one for the screen they need, and the methods can run in any order
' relative to each other. The class keeps no state of its own. What ties it to the rest of the
' program is the set of control names each target screen must expose, because renaming a control
' there breaks the matching line here. Screen pairs that differ only by a size suffix
' (Casheir1600/Casheir800 and Order_Bill_dev1/Order_Bill_dev1024) receive almost the same text, so
' a wording change usually belongs in both methods of the pair.
Partial Public Class EngClass

    ''' <summary>
    ''' Each assignment overwrites whatever the control held, so calling this after another language
    ''' routine simply replaces that text. Compared with CheckLang_Casheir800, this method also sets
    ''' billids, Label4 and B_Cash and leaves out the g_price header.
    ''' </summary>
    Public Sub CheckLang_Casheir1600()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting Casheir1600

        Casheir1600.billids.HeaderText = "Bill number" 'a.อเลอร์เบอร์ใน gird
        Casheir1600.Label6.Text = "Balance Bill :" 'a.ยอดคงเหลือ
        Casheir1600.Label1.Text = "Table :" 'a.โต๊ะ :
        Casheir1600.Label11.Text = "Deposits included :" 'a.รวมเงินมัดจำ
        Casheir1600.Label10.Text = "Credit received :" 'a.รับเครดิต
        Casheir1600.Label9.Text = "gift voucher received  :" 'a.รับบัตรของขวัญ
        Casheir1600.Label8.Text = "Credit card number :" 'a.หมายเลขบัตรเครดิต
        Casheir1600.Label7.Text = "Cash received :" 'a.รับเงินสด
        Casheir1600.g_Index.HeaderText = "Order" 'a.อันดับ
        Casheir1600.g_list.HeaderText = "Item" 'a.รายการ
        Casheir1600.g_qty.HeaderText = "Amount" 'a.จำนวน
        ' Label17 and Label5 both receive "Nett", so the word appears twice on the screen, and
        ' rewording it means editing both lines.
        Casheir1600.Label17.Text = "Nett" 'a.ยอดสุทธิ label17
        Casheir1600.Label5.Text = "Nett" 'a.ยอดสุทธิ label5
        Casheir1600.Label14.Text = "Vat :" 'a.ภาษีมูลค่าเพิ่ม :
        Casheir1600.Label2.Text = "Sub Total :" 'a.ราคารวม
        Casheir1600.Label13.Text = "Member Disc(%) :" 'a.ทรัพย์ส่วนลดของสมาชิก(%)
        Casheir1600.Label3.Text = "Discount(%)  :" 'a.ส่วนลด(%)
        Casheir1600.Label12.Text = "Member ID :" 'a.รหัสสมาชิก
        Casheir1600.Label4.Text = "Cash Disc:" 'ส่วนลดเงินสด
        ' Button2, Button1 and B_Credit are three separate card buttons with their own captions.
        ' Only Button1 gets the generic "Credit Card" text.
        Casheir1600.Button2.Text = "Thai Commercial Card" 'ไทยพาณิชย์
        Casheir1600.Button1.Text = "Credit Card" 'บัตรเครดิต
        Casheir1600.B_Cash.Text = "Cash" 'เงินสด
        ' Label19 and dep_btn below share the word "Pledge", as do Label18 and debt_btn with
        ' "Debt". Keep each pair worded alike so the amount label matches its button.
        Casheir1600.Label19.Text = "Pledge received:"
        Casheir1600.Label18.Text = "Debt :" 'หนี้
        Casheir1600.dep_btn.Text = "Pledge" 'มัดจำ
        Casheir1600.debt_btn.Text = "Debt" 'เงินค้าง
        Casheir1600.B_Credit.Text = "Thai Farmers card"
        Casheir1600.Label16.Text = "Change" 'เงินทอน
        Casheir1600.B_Close.Text = "Cancel" 'ยกเลิก
        Casheir1600.B_Recieve.Text = "Receive money" 'รับเงิน
        ' Setting Text on the screen itself changes its title bar. It comes after all the child
        ' captions, but nothing here depends on that order.
        Casheir1600.Text = "Payment" 'ชำระเงิน
    End Sub

    ''' <summary>
    ''' Sets the same labels and buttons as the 1600 routine, with the same words, except that it
    ''' adds a g_price column header and leaves billids, Label4 and B_Cash untouched.
    ''' </summary>
    Public Sub CheckLang_Casheir800()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting Casheir800

        Casheir800.g_Index.HeaderText = "Order" 'a.อันดับ
        Casheir800.g_list.HeaderText = "Item" 'a.รายการ
        Casheir800.g_qty.HeaderText = "Amount" 'a.จำนวน
        ' Only this payment screen gets a g_price header. CheckLang_Casheir1600 has no matching
        ' assignment.
        Casheir800.g_price.HeaderText = "Price" 'a.รวม
        Casheir800.Label17.Text = "Nett" 'a.ยอดสุทธิ label17
        Casheir800.Label5.Text = "Nett" 'a.ยอดสุทธิ label5
        Casheir800.Label14.Text = "Vat :" 'a.ภาษีมูลค่าเพิ่ม :
        Casheir800.Label2.Text = "Sub Total :" 'a.ราคารวม
        ' Spacing differs from the 1600 screen in a few captions: "Member Disc(%):" has no space
        ' before the colon, and "Credit received" and "Cash received" carry two spaces. Compare
        ' strings character by character when syncing the two screens.
        Casheir800.Label13.Text = "Member Disc(%):" 'a.ทรัพย์ส่วนลดของสมาชิก(%)
        Casheir800.Label3.Text = "Discount (%)  :" 'a.ส่วนลด(%)
        Casheir800.Label12.Text = "Member ID :" 'a.รหัสสมาชิก
        Casheir800.Button2.Text = "Thai Commercial Card" 'ไทยพาณิชย์
        Casheir800.Button1.Text = "Credit Card" 'บัตรเครดิต
        Casheir800.B_Credit.Text = "Thai Farmers card"
        Casheir800.Label1.Text = "Table :" 'a.โต๊ะ :
        ' From here down, Label11, Label8, Label10, Label7, Label9 and Label6 get the same texts
        ' as on the 1600 screen, though in a different order. The order has no effect, since each
        ' line writes a different control.
        Casheir800.Label11.Text = "Deposits included :"
        Casheir800.Label8.Text = "Credit card number :"
        Casheir800.Label10.Text = "Credit received  :"
        Casheir800.Label7.Text = "Cash received  :"
        Casheir800.Label9.Text = "gift voucher received  :"
        Casheir800.Label6.Text = "Balance Bill :"
        Casheir800.dep_btn.Text = "Pledge" 'มัดจำ
        Casheir800.debt_btn.Text = "Debt" 'เงินค้าง
        Casheir800.Label16.Text = "Change" 'เงินทอน
        Casheir800.B_Close.Text = "Cancel" 'ยกเลิก
        Casheir800.B_Recieve.Text = "Receive money" 'รับเงิน
        Casheir800.Label18.Text = "Debt :" 'หนี้
        Casheir800.Label19.Text = "Pledge received:"
        Casheir800.Text = "Payment" 'ชำระเงิน
    End Sub

    ''' <summary>
    ''' Sets the caption, three buttons and title of the prompt that asks for the name of the person
    ''' responsible for a debt. TbClose and Button2 carry different words ("Exit" and "Cancel"), so
    ''' each keeps its own line.
    ''' </summary>
    Public Sub CheckLang_dept_name()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From Dept_name
        dept_name.Label1.Text = "Please specify the name of responsible debt" 'a.กรุณาระบุชื่อผู้ที่รับผิดชอบในหนี้
        dept_name.TbClose.Text = "Exit" 'a.ออกจากระบบ
        dept_name.Button1.Text = "OK" 'a.ตกลง
        dept_name.Button2.Text = "Cancel" 'a.ยกเลิก
        dept_name.Text = "Recipient liability"
    End Sub

    ''' <summary>
    ''' Covers the delivery bill check screen: amount labels, order-grid headers, the delivery
    ''' address fields and the address-type choices.
    ''' </summary>
    Public Sub CheckLang_detail_dev()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From Detail_dev
        detail_dev.Label10.Text = "Bath" 'a.บาท
        detail_dev.Label9.Text = "Bath" 'a.บาท
        detail_dev.Label12.Text = "Member Disc(%)" 'ส่วนลดสมาชิก
        detail_dev.ordprice.HeaderText = "Price" 'a.ราคา
        ' The leading space in " Exit" is part of the caption string and is shown on the toolbar
        ' button as written.
        detail_dev.ToolStripButton3.Text = " Exit" 'a.ออก
        detail_dev.Label11.Text = "Nett" 'a.สุทธิ
        detail_dev.Label8.Text = "Nett"
        detail_dev.ordqty.HeaderText = "Amount"  'a.จำนวน
        detail_dev.Label7.Text = "Bath" 'a.บาท
        detail_dev.Label6.Text = "Bath" 'a.บาท
        detail_dev.Label4.Text = "Status" 'a.สถานะ
        detail_dev.ordfnamesp.HeaderText = "Item" 'a.รายการ
        ' Label11 and Label8 both read "Nett", matching the two net-total labels on the payment
        ' screens.
        detail_dev.Label3.Text = "Meal - drinks included"  'a.รวมอาหาร - เครื่องดื่ม
        detail_dev.index.HeaderText = "Order"  'a.อันดับ
        detail_dev.Label82.Text = "No. room" 'a.หมายเลขห้อง
        detail_dev.Label95.Text = "delivery name" 'a.ชื่อคนรับของ
        detail_dev.Label93.Text = "To" 'a.ถึง
        detail_dev.Label92.Text = "Mobile"
        detail_dev.Label91.Text = "Tel" 'a.โทรศัพท์
        detail_dev.Label79.Text = "District" 'a.อำเภอ
        detail_dev.Label80.Text = "Sub District" 'a.ตำบล 
        detail_dev.Label81.Text = "Street" 'a.ถนน 
        detail_dev.Label84.Text = "village/building" 'a.หมู่บ้าน
        detail_dev.Label85.Text = "Soi" 'a.ซอย
        detail_dev.Label86.Text = "Moo." 'a.หมู่ที่
        detail_dev.Label87.Text = "House No." 'a.เลขที่
        ' AddRange appends rather than replaces, so each call adds another copy of all 27 entries
        ' to whatever cbxAddtype already holds. Each entry pairs Thai text with English after a
        ' hyphen, and the list is identical, in the same order, to the one loaded into
        ' frm_dev_detail.
        detail_dev.cbxAddtype.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        detail_dev.Label88.Text = "Postcode" 'a.รหัสไปรษณีย์
        detail_dev.Label89.Text = "Province" 'a.จังหวัด
        detail_dev.Label90.Text = "Address Type" 'a.ประเภทที่อยู่
        detail_dev.Label13.Text = "Bath" 'a.บาท
        detail_dev.Label5.Text = "Customers must pay the amount" 'a.ลูกค้าต้องชำระยอด
        detail_dev.Label1.Text = "Cash Disc" 'a.ส่วนลดเงินสด
        detail_dev.Label2.Text = "Discount(%)" 'a.ส่วนลด

        ' The window title carries a long instruction sentence rather than a short name, so the
        ' whole text shows in the title bar as written.
        detail_dev.Text = "Check-food items. (Please open a new bill. Order to receive more because of this bill. To print the bill out today)"
    End Sub

    ''' <summary>
    ''' Fills the delivery-detail form: the member group, the delivery address group, the length
    ''' hints, the toolbar actions and the same 27 address-type choices used on detail_dev.
    ''' </summary>
    Public Sub CheckLang_frm_dev_detail()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From frm_dev_detail


        frm_dev_detail.Button1.Text = "Select Employee" 'a.เลือกพนักงาน
        frm_dev_detail.GroupBox2.Text = "Information Delivery" 'a.ข้อมูลการจัดส่ง
        ' Label143 and Label3 only display the 120- and 500-character hints. This method sets no
        ' length limit on any input control.
        frm_dev_detail.Label143.Text = "(Not over 120  digit)" 'a.(ไม่เกิน 120 ตัวอักษร)
        frm_dev_detail.Label82.Text = "Room No." 'a.หมายเลขห้อง
        frm_dev_detail.Label95.Text = "Delivery Name" 'a.ชื่อคนรับของ
        frm_dev_detail.Label94.Text = "Instructions on the road" 'a.คำแนะนำในการหาถนน
        frm_dev_detail.Label93.Text = "To" 'a.ถึง
        frm_dev_detail.Label92.Text = "Mobile"
        frm_dev_detail.Label91.Text = "Tel" 'a.โทรศัพท์
        frm_dev_detail.Label79.Text = "District" 'a.อำเภอ
        frm_dev_detail.Label80.Text = "Sub District" 'a.ตำบล
        frm_dev_detail.Label81.Text = "Street" 'a.ถนน
        ' Label83 (Floor) has no counterpart on detail_dev, which sets the other address labels
        ' with the same numbers (Label79 to Label95).
        frm_dev_detail.Label83.Text = "Floor." 'a.ชั้น
        frm_dev_detail.Label84.Text = "village/building" 'a.หมู่บ้าน
        frm_dev_detail.Label85.Text = "Soi" 'a.ซอย
        frm_dev_detail.Label86.Text = "Moo." 'a.หมู่ที่
        frm_dev_detail.Label87.Text = "House No." 'a.เลขที่
        ' The entries match detail_dev's list item for item. A given list position therefore names
        ' the same address type on both forms, which matters if a selected index is carried from
        ' one to the other. As on detail_dev, repeated calls append duplicates.
        frm_dev_detail.cbxAddtype.Items.AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        frm_dev_detail.Label88.Text = "Postcode" 'a.รหัสไปรษณีย์
        frm_dev_detail.Label89.Text = "Province" 'a.จังหวัด
        frm_dev_detail.Label90.Text = "Address Type" 'a.ประเภทที่อยู่
        ' Label96 and the 500-character hint on Label3 are set next to each other, though this
        ' code does not tie the hint to any particular field.
        frm_dev_detail.Label96.Text = "note about the taste of food"
        frm_dev_detail.Label3.Text = "(Not over 500  digit)" 'a.(ไม่เกิน 500 ตัวอักษร)
        frm_dev_detail.ToolStripButton1.Text = "New customer/Member" 'a.ลูกค้า/สมาชิก ใหม่
        frm_dev_detail.ToolStripButton2.Text = "Search" 'a.ค้นหา
        frm_dev_detail.ToolStripButton6.Text = "Clear   " 'A.ล้าง
        frm_dev_detail.B_Close.Text = "Exit" 'a.ออก
        frm_dev_detail.GroupBox1.Text = "Member Information" 'a.ข้อมูลสมาชิก
        frm_dev_detail.Label5.Text = "Birthday : " 'a.วันเกิด
        frm_dev_detail.Label2.Text = "Name-Surname : " 'a.ชื่อ - นามสกุล
        frm_dev_detail.Label1.Text = "New customer/Member : " 'a.ลูกค้า / สมาชิกใหม่
        ' ToolStripButton3 gets different wording for its caption and its tooltip. Hovering shows
        ' "Edit information delivery", while the button itself reads "Save the modified data
        ' delivery".
        frm_dev_detail.ToolStripButton3.Text = "Save the modified data delivery" 'a.บันทึกข้อมูลการจัดส่งที่ได้แก้ไข
        frm_dev_detail.ToolStripButton3.ToolTipText = "Edit information delivery"
        frm_dev_detail.ToolStripButton4.Text = "Take Order" 'a.รับอาหาร

        ' The form's title is set last. Like every assignment here, it does not depend on the
        ' lines above.
        frm_dev_detail.Text = "Details add to food"
    End Sub

    ''' <summary>
    ''' Sets the captions of the delivery bill list: three action buttons, an exit button, a colour
    ''' legend and the header of each list column.
    ''' </summary>
    Public Sub CheckLang_frm_dev_list()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From frm_dev_list


        frm_dev_list.Button1.Text = "          Open Bill"
        frm_dev_list.Button3.Text = "   Edit information delivery"
        ' Label6 only displays the meaning of the yellow and blue bill statuses. No row colouring
        ' happens in this method.
        frm_dev_list.Label6.Text = " Bill Status = yellow, then add to food. Blue = type bill billing and shipping. (To increase the order to open the new bill). "
        frm_dev_list.Button4.Text = "Delete bill that has not been order" 'a.ลบบิลที่ยังไม่ได้สั่ง
        frm_dev_list.Button2.Text = "Exit" 'a.ออก
        ' The remaining eight assignments are column header captions. Each writes HeaderText on a
        ' separate column, so their order has no effect.
        frm_dev_list.A.HeaderText = "Delivery ID" 'aรหัสจัดส่ง
        frm_dev_list.MemberID.HeaderText = "Member ID/Customer" 'a.รหัสสมาชิก/ลูกค้า
        frm_dev_list.FullName.HeaderText = "Customer Name" 'a.ชื่อลูกค้า
        frm_dev_list.sumPrice.HeaderText = "Total amount payable(Bath)" 'a.ยอดสุทธิที่ต้องชำระ(บาท)
        frm_dev_list.CreateDate.HeaderText = "Opening Bill" 'a.เวลาเปิดบิล
        frm_dev_list.ordstat.HeaderText = "Status" 'a.สถานะ
        frm_dev_list.mobile.HeaderText = "Mobile"
        frm_dev_list.billid.HeaderText = "Bill Number" 'a.หมายเลขบิล
    End Sub

    ''' <summary>
    ''' Sets every caption on the bill-printing screen, covering the discount, payment and
    ''' deposit/debt labels and buttons and two order grids: columns ending in _l under the charged
    ''' section and _r under the uncharged one.
    ''' </summary>
    Public Sub CheckLang_Order_Bill_dev1()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From Order_Bill_dev1


        Order_Bill_dev1.Label11.Text = "Member Disc(%) :"
        Order_Bill_dev1.Label14.Text = "Pledge received :" 'a.มัดจำที่ได้รับ 
        Order_Bill_dev1.Label22.Text = "Debt :" 'a.หนี้สิน
        Order_Bill_dev1.Label2.Text = "Balance bill :" 'a.ยอดคงเหลือในบิล
        Order_Bill_dev1.dep_btn.Text = "Pledge" 'a.มัดจำ
        Order_Bill_dev1.debt_btn.Text = "Debt" 'a.หนี้
        ' Button5, Button7 and Button8 all read "Credit Card", so the three buttons look identical
        ' on screen. Telling them apart depends on their position, not their text.
        Order_Bill_dev1.Button5.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1.Button7.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1.Button8.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1.Label8.Text = "Member :" 'a.สมาชิก
        Order_Bill_dev1.Button2.Text = "Cash Disc" 'a.ส่วนลดเงินสด
        Order_Bill_dev1.Button1.Text = "Discount %" 'a.ส่วนลด เปอร์เซ็น
        Order_Bill_dev1.Label7.Text = "Net Total :" 'a.ยอดสุทธิ
        Order_Bill_dev1.Label4.Text = "Cash Disc :" 'a.ส่วนลดเงินสด
        Order_Bill_dev1.bt_Bill.Text = "Payment" 'a.ชำระบิล
        Order_Bill_dev1.B_Close.Text = "Cancel" 'a.ยกเลิก
        Order_Bill_dev1.B_Cash.Text = "Cash" 'a.เงินสด
        Order_Bill_dev1.Button3.Text = "Discount Member abstaining" 'a.ส่วนลดสมาชิกงดเว้น
        ' Label17 and Label20 both read "Cash received :". Label21 and Label19 follow the same
        ' pattern as the payment screens' gift voucher and credit labels.
        Order_Bill_dev1.Label15.Text = "Table :" 'a.โต๊ะ
        Order_Bill_dev1.Label6.Text = "Discount(%) :" 'a.ส่วนลด
        Order_Bill_dev1.Label17.Text = "Cash received :" 'a.เงินสดลูกค้าให้มา
        Order_Bill_dev1.Label18.Text = "Credit Card number :" 'a.หมายเลขบัตรเครดิต
        Order_Bill_dev1.Label19.Text = "Credit received :" 'a.เครดิตลูกค้าให้มา
        Order_Bill_dev1.Label20.Text = "Cash received :" 'a.เงินสด
        Order_Bill_dev1.Label21.Text = "gift voucher received :" 'a.บัตรกำนัล
        Order_Bill_dev1.Label16.Text = "Change" 'เงินทอน

        ' The left grid has five headers, including fodprom_l for the maximum discount. The right
        ' grid below has four and no discount column, so any header change must be checked against
        ' both sets.
        Order_Bill_dev1.Index_l.HeaderText = "Order" 'a.ลำดับ
        Order_Bill_dev1.ordfnamesp_l.HeaderText = "Item"  'a.รายการ
        Order_Bill_dev1.ordqty_l.HeaderText = "Amount" 'a.จำนวน
        Order_Bill_dev1.ordprice_l.HeaderText = "Price" 'a.ราคา
        Order_Bill_dev1.ordstat_l.HeaderText = "Status" 'a.สถานะ
        Order_Bill_dev1.fodprom_l.HeaderText = "Max Discount(%)" 'a.ส่วนลดสูงสุด
        Order_Bill_dev1.Label10.Text = "Section think money" 'a.ส่วนที่คิดเงิน
        Order_Bill_dev1.Index_r.HeaderText = "Order" 'a.ลำดับ
        Order_Bill_dev1.ordfnamesp_r.HeaderText = "Item"  'a.รายการ
        Order_Bill_dev1.ordqty_r.HeaderText = "Amount" 'a.จำนวน
        Order_Bill_dev1.ordprice_r.HeaderText = "Price" 'a.ราคา
        Order_Bill_dev1.ordstat_r.HeaderText = "Status" 'a.สถานะ
        Order_Bill_dev1.Label9.Text = "Section not think money" 'a.ส่วนที่ไม่คิดเงิน

        ' Button4 reads "Bill Free". Label12, Label3 and Label1 below have no colon, unlike most
        ' labels in this method.
        Order_Bill_dev1.Button4.Text = "Bill Free" 'a.ใบเสร็จแดง
        Order_Bill_dev1.Label12.Text = "Member ID"
        Order_Bill_dev1.Label3.Text = "Bath"
        Order_Bill_dev1.Label1.Text = "Sub Total"


        Order_Bill_dev1.Text = "Print Bill" 'a.พิมพ์บิล
    End Sub

    ''' <summary>
    ''' Makes exactly the same assignments as CheckLang_Order_Bill_dev1, line for line and in the
    ''' same order, to the Order_Bill_dev1024 screen. Both methods must change together to keep the
    ''' two screens worded alike.
    ''' </summary>
    Public Sub CheckLang_Order_Bill_dev1024()
        '*******************************************************************************
        '*******************************************************************************
        'Default Setting From Order_Bill_dev1024


        Order_Bill_dev1024.Label11.Text = "Member Disc(%) :"
        Order_Bill_dev1024.Label14.Text = "Pledge received :" 'a.มัดจำที่ได้รับ 
        Order_Bill_dev1024.Label22.Text = "Debt :" 'a.หนี้สิน
        Order_Bill_dev1024.Label2.Text = "Balance bill :" 'a.ยอดคงเหลือในบิล
        Order_Bill_dev1024.dep_btn.Text = "Pledge" 'a.มัดจำ
        Order_Bill_dev1024.debt_btn.Text = "Debt" 'a.หนี้
        Order_Bill_dev1024.Button5.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1024.Button7.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1024.Button8.Text = "Credit Card" 'a.บัตรเครดิต
        Order_Bill_dev1024.Label8.Text = "Member :" 'a.สมาชิก
        Order_Bill_dev1024.Button2.Text = "Cash Disc" 'a.ส่วนลดเงินสด
        Order_Bill_dev1024.Button1.Text = "Discount %" 'a.ส่วนลด เปอร์เซ็น
        Order_Bill_dev1024.Label7.Text = "Net Total :" 'a.ยอดสุทธิ
        Order_Bill_dev1024.Label4.Text = "Cash Disc :" 'a.ส่วนลดเงินสด
        Order_Bill_dev1024.bt_Bill.Text = "Payment" 'a.ชำระบิล
        Order_Bill_dev1024.B_Close.Text = "Cancel" 'a.ยกเลิก
        Order_Bill_dev1024.B_Cash.Text = "Cash" 'a.เงินสด
        Order_Bill_dev1024.Button3.Text = "Discount Member abstaining" 'a.ส่วนลดสมาชิกงดเว้น
        Order_Bill_dev1024.Label15.Text = "Table :" 'a.โต๊ะ
        Order_Bill_dev1024.Label6.Text = "Discount(%) :" 'a.ส่วนลด
        Order_Bill_dev1024.Label17.Text = "Cash received :" 'a.เงินสดลูกค้าให้มา
        Order_Bill_dev1024.Label18.Text = "Credit Card number :" 'a.หมายเลขบัตรเครดิต
        Order_Bill_dev1024.Label19.Text = "Credit received :" 'a.เครดิตลูกค้าให้มา
        Order_Bill_dev1024.Label20.Text = "Cash received :" 'a.เงินสด
        Order_Bill_dev1024.Label21.Text = "gift voucher received :" 'a.บัตรกำนัล
        Order_Bill_dev1024.Label16.Text = "Change" 'เงินทอน

        Order_Bill_dev1024.Index_l.HeaderText = "Order" 'a.ลำดับ
        Order_Bill_dev1024.ordfnamesp_l.HeaderText = "Item"  'a.รายการ
        Order_Bill_dev1024.ordqty_l.HeaderText = "Amount" 'a.จำนวน
        Order_Bill_dev1024.ordprice_l.HeaderText = "Price" 'a.ราคา
        Order_Bill_dev1024.ordstat_l.HeaderText = "Status" 'a.สถานะ
        Order_Bill_dev1024.fodprom_l.HeaderText = "Max Discount(%)" 'a.ส่วนลดสูงสุด
        ' Label10 and Label9 mark the charged and uncharged sections, matching the _l and _r
        ' column groups set around them.
        Order_Bill_dev1024.Label10.Text = "Section think money" 'a.ส่วนที่คิดเงิน
        Order_Bill_dev1024.Index_r.HeaderText = "Order" 'a.ลำดับ
        Order_Bill_dev1024.ordfnamesp_r.HeaderText = "Item"  'a.รายการ
        Order_Bill_dev1024.ordqty_r.HeaderText = "Amount" 'a.จำนวน
        Order_Bill_dev1024.ordprice_r.HeaderText = "Price" 'a.ราคา
        Order_Bill_dev1024.ordstat_r.HeaderText = "Status" 'a.สถานะ
        Order_Bill_dev1024.Label9.Text = "Section not think money" 'a.ส่วนที่ไม่คิดเงิน

        Order_Bill_dev1024.Button4.Text = "Bill Free" 'a.ใบเสร็จแดง
        Order_Bill_dev1024.Label12.Text = "Member ID"
        Order_Bill_dev1024.Label3.Text = "Bath"
        Order_Bill_dev1024.Label1.Text = "Sub Total"

        ' The title is "Print Bill", the same as on Order_Bill_dev1, so the two screens cannot be
        ' told apart by title alone.
        Order_Bill_dev1024.Text = "Print Bill" 'a.พิมพ์บิล
    End Sub


End Class
