-- pos_admin starting data: only what the program reads and no screen of it creates, plus a few
-- tables and foods so that a table can be opened and an order taken. Load after pos_admin.sql
-- and pos_admin_view.sql.
-- IDENTITY keys are left to the database; on empty tables they number 1, 2, ... in the order
-- below, and the rows further down refer to those numbers.
-- pos_date is left empty on purpose: the first login (LogIn.check_pos_date) opens today.

-- Role types and roles (every name the code checks with CheckRole / LogInauthen).
INSERT INTO tbRoleType (type, DescriptionType) VALUES
('FRONT', N'งานหน้าร้าน'),
('SUPERVISOR', N'งานที่ต้องใช้สิทธิ์ผู้จัดการ'),
('MANAGE', N'งานจัดการระบบ'),
('DISPLAY', N'หน้าจอแสดงผล');

INSERT INTO Role (RoleName, RoleDescription, type) VALUES
('save order', 'save order', 'FRONT'),
('print ticket', 'print ticket', 'FRONT'),
('add order before kit', 'add order before kit', 'FRONT'),
('edit add order qty', 'edit add order qty', 'FRONT'),
('print bill', 'print bill', 'FRONT'),
('get money', 'get money', 'FRONT'),
('movetable', 'movetable', 'FRONT'),
('spilt_table', 'spilt_table', 'FRONT'),
('save employee name', 'save employee name', 'FRONT'),
('save num of cust', 'save num of cust', 'FRONT'),
('reservetable', 'reservetable', 'FRONT'),
('Booking', 'Booking', 'FRONT'),
('billpack', 'billpack', 'FRONT'),
('access kit', 'access kit', 'FRONT'),
('cancel bill', 'cancel bill', 'SUPERVISOR'),
('cancel order at kit', 'cancel order at kit', 'SUPERVISOR'),
('cancel order before kit', 'cancel order before kit', 'SUPERVISOR'),
('sub order qty at kit', 'sub order qty at kit', 'SUPERVISOR'),
('sub order qty before kit', 'sub order qty before kit', 'SUPERVISOR'),
('edit sub order qty', 'edit sub order qty', 'SUPERVISOR'),
('clear order', 'clear order', 'SUPERVISOR'),
('give discount', 'give discount', 'SUPERVISOR'),
('billfree', 'billfree', 'SUPERVISOR'),
('re-print bill', 're-print bill', 'SUPERVISOR'),
('re-print ticket', 're-print ticket', 'SUPERVISOR'),
('move order record', 'move order record', 'SUPERVISOR'),
('rollback bill status', 'rollback bill status', 'SUPERVISOR'),
('cancel split_table', 'cancel split_table', 'SUPERVISOR'),
('open cashdraw', 'open cashdraw', 'SUPERVISOR'),
('key money of day', 'key money of day', 'SUPERVISOR'),
('Tax', 'Tax', 'SUPERVISOR'),
('Accounting', 'Accounting', 'SUPERVISOR'),
('Alcohol_Deposit', 'Alcohol_Deposit', 'SUPERVISOR'),
('member signup', 'member signup', 'SUPERVISOR'),
('EditMemberdate', 'EditMemberdate', 'SUPERVISOR'),
('print report', 'print report', 'SUPERVISOR'),
('access report', 'access report', 'SUPERVISOR'),
('backup database', 'backup database', 'MANAGE'),
('create group user', 'create group user', 'MANAGE'),
('edit database path', 'edit database path', 'MANAGE'),
('edit employee detail', 'edit employee detail', 'MANAGE'),
('edit user role', 'edit user role', 'MANAGE'),
('manage Shop', 'manage Shop', 'MANAGE'),
('manage Supplier', 'manage Supplier', 'MANAGE'),
('manage cashdrawer', 'manage cashdrawer', 'MANAGE'),
('manage printer', 'manage printer', 'MANAGE'),
('manage special food group', 'manage special food group', 'MANAGE'),
('manage special food', 'manage special food', 'MANAGE'),
('manage_booking', 'manage_booking', 'MANAGE'),
('manage all reason', 'manage all reason', 'MANAGE'),
('manage food detail', 'manage food detail', 'MANAGE'),
('manage food group', 'manage food group', 'MANAGE'),
('manage food set', 'manage food set', 'MANAGE'),
('manage table plan', 'manage table plan', 'MANAGE'),
('mamage privilege', 'mamage privilege', 'MANAGE'),
('upload logo', 'upload logo', 'MANAGE'),
('UnlockUser', 'UnlockUser', 'MANAGE'),
('Stock', 'Stock', 'MANAGE'),
('onlydisplay', 'onlydisplay', 'DISPLAY');

-- Groups: GroupID 1 to 4 in this order.
INSERT INTO tbGroup (GroupName, GroupDesc, CreateDate, CreateUser) VALUES ('Level 0 - Display', 'Display', '2024-01-01 00:00:00', 52001);
INSERT INTO tbGroup (GroupName, GroupDesc, CreateDate, CreateUser) VALUES ('Level 1 - Employee', 'Employee', '2024-01-01 00:00:00', 52001);
INSERT INTO tbGroup (GroupName, GroupDesc, CreateDate, CreateUser) VALUES ('Level 4 - GM', 'GM', '2024-01-01 00:00:00', 52001);
INSERT INTO tbGroup (GroupName, GroupDesc, CreateDate, CreateUser) VALUES ('Level 6 - Admin', 'Admin', '2024-01-01 00:00:00', 52001);

INSERT INTO tbGroupRole (GroupID, RoleName, CreateDate, CreateUser)
SELECT 1, RoleName, '2024-01-01 00:00:00', 52001 FROM Role WHERE type = 'DISPLAY';
INSERT INTO tbGroupRole (GroupID, RoleName, CreateDate, CreateUser)
SELECT 2, RoleName, '2024-01-01 00:00:00', 52001 FROM Role WHERE type = 'FRONT';
INSERT INTO tbGroupRole (GroupID, RoleName, CreateDate, CreateUser)
SELECT 3, RoleName, '2024-01-01 00:00:00', 52001 FROM Role;
INSERT INTO tbGroupRole (GroupID, RoleName, CreateDate, CreateUser)
SELECT 4, RoleName, '2024-01-01 00:00:00', 52001 FROM Role;

-- Users: manager 52001 (PIN 12345, Level 4 - GM) and employee 52002 (PIN 11111, Level 1 - Employee).
-- ManageUser numbers new employees from max(Emp_ID)+1, counting from 52001.
INSERT INTO empmast (Emp_ID, Emp_Title, Emp_Name, Emp_SName, Emp_Status, Positions, Dis_Cash, dis_percent, HourlyPayRate, Emp_JoinDate, CreateDate) VALUES
(52001, N'นาย', N'ผู้จัดการ', N'ทดสอบ', N'ทำงาน', 'Level 4 - GM', 0, 0, 0, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
(52002, N'นาย', N'พนักงาน', N'ทดสอบ', N'ทำงาน', 'Level 1 - Employee', 0, 0, 0, '2024-01-01 00:00:00', '2024-01-01 00:00:00');

INSERT INTO tbUser (Emp_ID, Emp_Password, GroupID, status, CreateUser) VALUES
(52001, 12345, 3, 'D', '52001'),
(52002, 11111, 2, 'D', '52001');

INSERT INTO tbUserRole (Emp_ID, RoleName) SELECT 52001, RoleName FROM Role;
INSERT INTO tbUserRole (Emp_ID, RoleName) SELECT 52002, RoleName FROM Role WHERE type = 'FRONT';

-- Settings read by ManageCon.define_setting and updated by the settings screens.
INSERT INTO tblsetting (function_name, s_value, s_value2) VALUES
('port', '1', 'N'),
('kit_refresh', '8', ''),
('foot_bill', 'Thank you please come again.', ''),
('table_num', '10', '');

INSERT INTO tbl_hr (number) VALUES (1), (2), (3), (4), (5), (6), (7), (8), (9), (10), (11), (12),
(13), (14), (15), (16), (17), (18), (19), (20), (21), (22), (23), (24);

INSERT INTO color_control (func_name, Control_name, Red, Green, Blue) VALUES ('Kitchen', 'button', 255, 250, 205);

-- Printers: printerid 1 to 5 in this order. pcname holds the host name (Dns.GetHostName) of the
-- machine the printers hang on; POS-PC is a stand-in that the start script replaces with the
-- real host name (UPDATE printmast SET pcname = '<hostname>').
INSERT INTO printmast (printername, printerType, printdesc, pcname, print_version, order_style, sendtoprint) VALUES ('BillPrinter', 'Thermal', 'Bill', 'POS-PC', 'TM-T88IV', N'1 ตั๋ว/1 ชุดรายการอาหาร', 'Y');
INSERT INTO printmast (printername, printerType, printdesc, pcname, print_version, order_style, sendtoprint) VALUES ('ReportPrinter', 'Thermal', 'Report', 'POS-PC', 'TM-T88IV', N'1 ตั๋ว/1 ชุดรายการอาหาร', 'Y');
INSERT INTO printmast (printername, printerType, printdesc, pcname, print_version, order_style, sendtoprint) VALUES ('KitchenPrinter1', 'Thermal', 'Kit', 'POS-PC', 'TM-T88IV', N'1 ตั๋ว/1 ชุดรายการอาหาร', 'Y');
INSERT INTO printmast (printername, printerType, printdesc, pcname, print_version, order_style, sendtoprint) VALUES ('KitchenPrinter1', 'Thermal', 'Dressing', 'POS-PC', 'TM-T88IV', N'1 ตั๋ว/1 ชุดรายการอาหาร', 'Y');
INSERT INTO printmast (printername, printerType, printdesc, pcname, print_version, order_style, sendtoprint) VALUES ('KitchenPrinter1', 'Thermal', 'Outofmenu', 'POS-PC', 'TM-T88IV', N'1 ตั๋ว/1 ชุดรายการอาหาร', 'Y');

INSERT INTO Shop_detail (ShopName, ShopName_eng, ShopBranch, ShopBranch_eng, ShopTaxID, Shop_RegID, Shop_Add, Shop_Add_eng, Province, Province_eng, PostCode, Email, Shop_tel, Shop_fax, current_shop) VALUES
(N'ร้านอาหารตัวอย่าง', 'Sample Restaurant', N'สำนักงานใหญ่', 'Head office', '0000000000000', '0', N'1 ถนนตัวอย่าง', '1 Sample Road', N'กรุงเทพมหานคร', 'Bangkok', 10100, '', '020000000', '0', 'Y');

-- Reasons for the groups the reason screen (Reason.group) is opened with.
INSERT INTO reasonmast (reasongrp, reasondesc, reasondesc_eng) VALUES
(N'ยกเลิกอาหาร', N'ลูกค้าเปลี่ยนใจ', 'Customer changed mind'),
(N'ยกเลิกอาหาร', N'สั่งผิด', 'Wrong order'),
(N'ลดจำนวนอาหาร', N'ลูกค้าขอลด', 'Customer asked for less'),
(N'ยกเลิกบิล', N'ออกบิลผิด', 'Wrong bill'),
(N'พิมพ์ซ้ำ', N'กระดาษติด', 'Paper jam'),
(N'ย้ายโต๊ะ', N'ลูกค้าขอย้าย', 'Customer asked to move'),
(N'เปิดลิ้นชัก', N'แลกเงิน', 'Change');

-- Special-request groups (no screen inserts them; specialfood_group only edits).
INSERT INTO specgrp_tbl (specgrp, specgrp_eng, memo1, memo2, spec_background, flag_hide) VALUES (N'ระดับความเผ็ด', 'Spiciness', '', '', '', 'N');
INSERT INTO specgrp_tbl (specgrp, specgrp_eng, memo1, memo2, spec_background, flag_hide) VALUES (N'เพิ่มเติม', 'Extras', '', '', '', 'N');

-- Tables 1 to 10 (tblid 1 to 10).
INSERT INTO tblmast (tblname, tblseat, tblmemo1, tblmemo2, tblmemo3, POS_X, POS_Y, flag_hide, tblcdate, tblcnam, tbl_background, tbl_seat_image, empid) VALUES
('1', 4, '', '', '', 20, 20, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('2', 4, '', '', '', 140, 20, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('3', 4, '', '', '', 260, 20, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('4', 4, '', '', '', 380, 20, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('5', 4, '', '', '', 500, 20, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('6', 2, '', '', '', 20, 140, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('7', 2, '', '', '', 140, 140, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('8', 2, '', '', '', 260, 140, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('9', 6, '', '', '', 380, 140, 'N', '2024-01-01 00:00:00', '52001', '', '', 0),
('10', 6, '', '', '', 500, 140, 'N', '2024-01-01 00:00:00', '52001', '', '', 0);

-- Food groups (grpid 1, 2) and foods; fodprinter 3 is KitchenPrinter1.
INSERT INTO foodgrp (grpdesc, grpdesc_eng, Red, Green, Blue, flag_hide, CreatebyUser, CreateDate, order_id) VALUES (N'อาหารจานเดียว', 'Single dishes', 255, 224, 192, 'N', 52001, '2024-01-01 00:00:00', 1);
INSERT INTO foodgrp (grpdesc, grpdesc_eng, Red, Green, Blue, flag_hide, CreatebyUser, CreateDate, order_id) VALUES (N'เครื่องดื่ม', 'Drinks', 192, 224, 255, 'N', 52001, '2024-01-01 00:00:00', 2);

INSERT INTO fodmast (fodcnam, fodcdate, fodname, fodname_eng, fodbom, fodprice, fodunit, fodtax, fodgrp, fodgrp_eng, fodcat, fodprom, fodprinter, fodmemo1, fodmemo2, fodmemo3, fodset, fodsusales, fdiscount, diagram, sub_food, outofstock, fod_image, flag_hide, grpid, order_id, fodprice_iamge, old_fodid, Commission_emp, Red, Green, Blue) VALUES
('52001', '2024-01-01 00:00:00', N'ข้าวผัดกุ้ง', 'Shrimp fried rice', 0, 60, 1, 'N', N'อาหารจานเดียว', 'Single dishes', '', 0, 3, '', '', '', 'N', 'Y', 'Y', '', '', 'N', '', 'N', 1, 1, '', '', 0, 255, 224, 192),
('52001', '2024-01-01 00:00:00', N'ผัดไทย', 'Pad Thai', 0, 50, 1, 'N', N'อาหารจานเดียว', 'Single dishes', '', 0, 3, '', '', '', 'N', 'Y', 'Y', '', '', 'N', '', 'N', 1, 2, '', '', 0, 255, 224, 192),
('52001', '2024-01-01 00:00:00', N'ต้มยำกุ้ง', 'Tom yum goong', 0, 120, 1, 'N', N'อาหารจานเดียว', 'Single dishes', '', 0, 3, '', '', '', 'N', 'Y', 'Y', '', '', 'N', '', 'N', 1, 3, '', '', 0, 255, 224, 192),
('52001', '2024-01-01 00:00:00', N'น้ำเปล่า', 'Water', 0, 15, 1, 'N', N'เครื่องดื่ม', 'Drinks', '', 0, 3, '', '', '', 'N', 'Y', 'Y', '', '', 'N', '', 'N', 2, 4, '', '', 0, 192, 224, 255),
('52001', '2024-01-01 00:00:00', N'ชาเย็น', 'Thai iced tea', 0, 35, 1, 'N', N'เครื่องดื่ม', 'Drinks', '', 0, 3, '', '', '', 'N', 'Y', 'Y', '', '', 'N', '', 'N', 2, 5, '', '', 0, 192, 224, 255);
