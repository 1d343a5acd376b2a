' Sets English text on the member management form and fills its drop-down lists. One method writes
' captions to labels, buttons, check boxes, tab pages, grid column headers and the form title of
' frmMember. It reads nothing and returns nothing, so it must run after those controls exist. The
' captions come in repeated groups: one set of tabs (TabPage3, TabPage4, TabPage1, TabPage8), a
' second set (TabPage2, TabPage5, TabPage6, TabPage7), and a member data group with a fee grid.
' The lists are filled by appending, so what the drop-downs hold afterwards depends on what they
' held before.
Partial Public Class EngClass

#Region "frmMember"

    ''' <summary>
    ''' Runs top to bottom with no branches, so each call sets every caption below; calling it again
    ''' rewrites the same captions but appends the list items once more.
    ''' </summary>
    Sub CheckLang_frmMember()
        ' The same address wording appears in three later groups on separate controls, so a
        ' wording change made here reaches only this group.
        frmMember.Label113.Text = "Sub District"
        frmMember.Label114.Text = "Street"
        frmMember.Label115.Text = "District"
        frmMember.Label116.Text = "Room No."
        frmMember.Label117.Text = "floor"
        frmMember.Label118.Text = "village / building"
        frmMember.Label119.Text = "Soi"
        frmMember.Label120.Text = "Moo"
        frmMember.Label121.Text = "House No."
        ' AddRange appends the 27 entries to whatever ComboBox6 already holds, and nothing clears
        ' the list first, so a second call leaves 54 entries, the list twice over. Each entry is
        ' one string (Thai phrase, hyphen, English phrase), so SelectedItem returns both halves
        ' together.
        With frmMember.ComboBox6.Items
            .AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        End With
        frmMember.Label123.Text = " JPG Only"
        ' The size limits are caption text only and no image is checked here; this group and
        ' Label51 say 160x140, while Label37 says 200x200.
        frmMember.Label124.Text = "Not Over 160x140 pixel"
        frmMember.Label125.Text = "Image size displayed on the button width x length"
        frmMember.Label126.Text = "Member ID"
        frmMember.CheckBox4.Text = "No Pic"
        frmMember.Button4.Text = "Select Picture"
        frmMember.Label131.Text = "ID card number"
        frmMember.Label132.Text = "Title/Name-Surname"
        frmMember.Label133.Text = "Birthdate"
        frmMember.Label134.Text = "Postcode"
        frmMember.Label135.Text = "Tel."
        frmMember.Label136.Text = "Province"
        frmMember.Label137.Text = "Sex"
        frmMember.Label138.Text = "Type of Address"
        ' Man lands at index 0 and Woman at index 1; like the address lists, the pair is appended
        ' again on every call.
        With frmMember.ComboBox8.Items
            .AddRange(New Object() {"Man", "Woman"})
        End With
        ' Only the caption names F2; this method binds no key.
        frmMember.B_serch.Text = "Search (F2)"
        frmMember.B_add.Text = "Register form"
        frmMember.B_save.Text = "Save"
        frmMember.B_Re.Text = "Member renew"
        frmMember.B_up.Text = "Upgrade Member"
        frmMember.B_Cancel.Text = "Cancel Member"
        frmMember.B_Clear.Text = "Clear   "
        frmMember.B_Close.Text = "Exit"
        frmMember.TabPage3.Text = "Personal information"
        ' TextBox3 takes Items, so despite its name it is a list control. It gets the same 27
        ' entries in the same order as ComboBox6, so index n means the same address type in every
        ' list filled here.
        With frmMember.TextBox3.Items
            .AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        End With
        ' Matches Labels 113 to 121 caption for caption, in a different order. The order is
        ' harmless because each line sets a separate control.
        frmMember.Label141.Text = "District"
        frmMember.Label139.Text = "Sub District"
        frmMember.Label140.Text = "Street"
        frmMember.Label7.Text = "Room No."
        frmMember.Label107.Text = "floor"
        frmMember.Label108.Text = "village / building"
        frmMember.Label109.Text = "Soi"
        frmMember.Label110.Text = "Moo"
        frmMember.Label111.Text = "House No."
        frmMember.Label112.Text = "Type of Address"
        frmMember.Label35.Text = "JPG Only"
        frmMember.Label37.Text = "Not Over 200x200 pixel"
        frmMember.Label36.Text = "Image size displayed on the button width x length"
        frmMember.Label24.Text = "Member ID"
        frmMember.CheckBox1.Text = "No Pic"
        frmMember.Button2.Text = "Select Picture"
        frmMember.Label28.Text = "ID card number"
        frmMember.Label31.Text = "Title/Name-Surname"
        frmMember.Label33.Text = "Birthdate"
        frmMember.Label34.Text = "Tel."
        frmMember.Label8.Text = "Province"
        frmMember.Label39.Text = "Sex"
        frmMember.Label9.Text = "Postcode"
        frmMember.TabPage4.Text = "General Information"
        ' Length notes like this one are plain text; this method sets no MaxLength or other limit.
        frmMember.Label11.Text = "(Max 500 digit)"
        frmMember.Label17.Text = "Remark"
        frmMember.Label16.Text = "E-mail 2 (E-Mail Address)"
        frmMember.Label6.Text = "E-mail 1 (E-Mail Address)"
        ' The shipping address block repeats the member address captions. This method only sets
        ' cbCheck's caption, not what ticking it does.
        frmMember.TabPage1.Text = "Shipping address"
        frmMember.Label143.Text = "(Not Over 120  digit)"
        frmMember.Label95.Text = "delivery Name"
        frmMember.Label94.Text = "Instructions on the road"
        frmMember.Label93.Text = "to"
        frmMember.Label92.Text = "mobile"
        frmMember.Label91.Text = "Tel."
        frmMember.cbCheck.Text = "Use the same address are members"
        frmMember.Label79.Text = "District"
        frmMember.Label80.Text = "Sub District"
        frmMember.Label81.Text = "Street"
        frmMember.Label82.Text = "Room No."
        frmMember.Label83.Text = "floor"
        frmMember.Label84.Text = "village / building"
        frmMember.Label85.Text = "Soi"
        frmMember.Label86.Text = "Moo"
        frmMember.Label87.Text = "House No."
        ' cbxAddtype is the third list given the identical 27 entries.
        With frmMember.cbxAddtype.Items
            .AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        End With
        frmMember.Label88.Text = "Postcode"
        frmMember.Label89.Text = "Province"
        frmMember.Label90.Text = "Type of Address"
        frmMember.TabPage8.Text = "note about the taste of food"
        frmMember.Label144.Text = "(Not Over 500  digit)"
        frmMember.Label142.Text = "note about the taste of food"
        ' Label30, Label25 and Label27 each get Year, and Label20 and Label19 each get Bath.
        frmMember.GroupBox2.Text = "Member data"
        frmMember.Button1.Text = "Edit"
        frmMember.Label32.Text = "Limited right to renew"
        frmMember.Label30.Text = "Year"
        frmMember.Label23.Text = "All renew"
        frmMember.Label25.Text = "Year"
        frmMember.Label27.Text = "Year"
        frmMember.Label26.Text = "Rest right to renew"
        frmMember.Label4.Text = "Type of Lifetime member"
        frmMember.lbx_lastrenewdate.Text = "Day/month/year to register"
        frmMember.lbx_lastrenew.Text = "Day/month/year to renew"
        frmMember.lb_expired.Text = "Day/month/year to register"
        frmMember.lb_regist.Text = "Day/month/year to register"
        frmMember.Label22.Text = "Food Disc"
        frmMember.Label20.Text = "Bath"
        frmMember.Label19.Text = "Bath"
        ' These eight lines set grid column header text only; column order, width and data stay as
        ' they are. The percent sign in BuyRateDiscount's header is literal text, not a format
        ' applied to the values.
        frmMember.MemberType.HeaderText = "MemberType ID"
        frmMember.MemberTypeName.HeaderText = "Type of Member"
        frmMember.Memtype.HeaderText = "Type of Lifetime member"
        frmMember.AdmitMemberfee.HeaderText = "Register fee"
        frmMember.MemberRenew.HeaderText = "Renew fee"
        frmMember.MemberUpgrade.HeaderText = "upgrade member fee"
        frmMember.MemberDuration.HeaderText = "Duration (year)"
        frmMember.BuyRateDiscount.HeaderText = "Food Disc(%) "
        frmMember.Label18.Text = "Day/month/year Expiration"
        frmMember.Label12.Text = "Renew fee"
        frmMember.Label10.Text = "Member Status"
        frmMember.Label5.Text = "Register fee"
        frmMember.Label1.Text = "Type of Member"
        frmMember.Label15.Text = "Type of Member"
        frmMember.Label3.Text = "Day/month/year to register"
        ' From TabPage2 on, a second set of tabs gets nearly the same captions as TabPage3,
        ' TabPage4, TabPage1 and TabPage8, with small differences such as "ID Card" and "E-Mail".
        ' Each tab holds its own controls, so both sets must be edited to keep them in step.
        frmMember.TabPage2.Text = "Personal information"
        frmMember.Label48.Text = "District"
        frmMember.Label46.Text = "Sub District"
        frmMember.Label47.Text = "Street"
        frmMember.Label44.Text = "Room No."
        frmMember.Label45.Text = "floor"
        frmMember.Label43.Text = "village/building"
        frmMember.Label42.Text = "Soi"
        frmMember.Label41.Text = "Moo"
        frmMember.Label14.Text = "House No."
        ' ComboBox1 is the fourth copy of the address-type list.
        With frmMember.ComboBox1.Items
            .AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        End With
        frmMember.Label50.Text = "JPG Only"
        frmMember.Label51.Text = "Not over 160x140 pixel"
        frmMember.Label52.Text = "Image size displayed on the button width x length"
        frmMember.Label53.Text = "Member ID"
        frmMember.CheckBox2.Text = "No Pic"
        frmMember.Button3.Text = "Select Picture"
        frmMember.Label58.Text = "ID Card number"
        frmMember.Label59.Text = "Title/Name-Surname"
        frmMember.Label60.Text = "Birthdate"
        frmMember.Label61.Text = "Postcode"
        frmMember.Label62.Text = "Tel."
        frmMember.Label63.Text = "Province"
        frmMember.Label64.Text = "Sex"
        frmMember.Label65.Text = "Type of Address"
        ' ComboBox3 repeats ComboBox8's pair at the same indexes.
        With frmMember.ComboBox3.Items
            .AddRange(New Object() {"Man", "Woman"})
        End With
        frmMember.TabPage5.Text = "General Information"
        frmMember.Label66.Text = "(Max 500 digit)"
        frmMember.Label67.Text = "Remark"
        frmMember.Label68.Text = "E-Mail 2 (E-Mail Address)"
        frmMember.Label69.Text = "E-Mail 1 (E-Mail Address)"
        frmMember.TabPage6.Text = "shipping address"
        frmMember.Label70.Text = "Delivery Name"
        frmMember.Label71.Text = "Instructions on the road"
        frmMember.Label72.Text = "to"
        frmMember.Label73.Text = "mobile"
        frmMember.Label74.Text = "Tel."
        ' CheckBox3 gets the same caption as cbCheck above.
        frmMember.CheckBox3.Text = "Use the same address are members"
        frmMember.Label75.Text = "District"
        frmMember.Label76.Text = "Sub District"
        frmMember.Label77.Text = "Street"
        frmMember.Label78.Text = "Room No."
        frmMember.Label96.Text = "Floor."
        frmMember.Label97.Text = "village/building"
        frmMember.Label98.Text = "Soi"
        frmMember.Label99.Text = "Moo"
        frmMember.Label100.Text = "House No."
        ' ComboBox4 is the fifth list given the 27 address types. After a call, all five hold the
        ' same entries at the same indexes only if each was empty beforehand.
        With frmMember.ComboBox4.Items
            .AddRange(New Object() {"หมู่บ้านขนาดใหญ่-village", "บ้าน/ทาวน์เฮ้าส์-Home/Town House", "หมู่บ้านขนาดเล็ก-village", "คอนโด อพาร์ทเม้นต์-condomenium", "อาคารสำนักงาน-office", "ร้านค้า/ตึกแถว-shop/commercial buidings", "ตลาด-market", "สถานที่ราชการขนาดใหญ่-official place", "สถานที่ราชการขนาดเล็ก-official place", "โรงพยาบาลรัฐบาล-hospital", "โรงพยาบาลเอกชน-hospital", "โรงพยาบาลเอกชนพิเศษ-Hospital", "โรงแรม-hotel", "สถานศึกษา-school", "วัด โบสถ์ มัสยิด-temple", "ตลาดนัดแผงลอย-market fair", "ศูนย์บรืการสาธารณสุข-public health", "สถานีอนามัย-health station", "ไปรษณีย์-postal", "สำนักงานเขต ที่ว่าการอำเภอ-district office", "สถานีตำรวจ-police station", "สถานทูต-embassy", "ห้างสรรพสินค้า-department store", "ที่อยู่พิเศษ1-Special Address Type1", "ที่อยู่พิเศษ2-Special Address Type2", "ที่อยู่ไม่สามารถระบุได้ชัดเจน-Unspecified address", "อื่นๆ-other"})
        End With
        frmMember.Label101.Text = "Postcode"
        frmMember.Label102.Text = "Province"
        frmMember.Label103.Text = "Type of Address"
        ' TabPage7 and Label104 repeat the captions of TabPage8 and Label142, but this set has no
        ' length note like Label144.
        frmMember.TabPage7.Text = "note about the taste of food"
        frmMember.Label104.Text = "note about the taste of food"
        ' Setting the form's own Text changes its title bar; it does not depend on any earlier
        ' line, so its position at the end is not required.
        frmMember.Text = "Member Management"
    End Sub

#End Region

End Class
