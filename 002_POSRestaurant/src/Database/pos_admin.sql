-- pos_admin: the main catalog, the tables the POS (002) reads and writes. Its one view,
-- Print_kit_foodset, is in pos_admin_view.sql. Plain T-SQL; IDENTITY(1,1) marks keys the database
-- numbers. Types: int, decimal(18,2) (money, quantities; decimal(18,4) for unit costs),
-- nvarchar(n), datetime.

CREATE TABLE AccItemCategory (
    CatID int IDENTITY(1,1) NOT NULL,
    CatName nvarchar(255),
    CreateDate datetime,
    CreateUser nvarchar(255)
);

CREATE TABLE Accounting (
    AccID int IDENTITY(1,1) NOT NULL,
    Acc_type nvarchar(255),
    ItemName nvarchar(255),
    CatID int,
    Quanlity decimal(18,2),
    UnitID int,
    Amount decimal(18,2),
    AvgCost decimal(18,4),
    Remark nvarchar(1000),
    CreateDate datetime,
    CreateUser nvarchar(255),
    SupID int,
    status nvarchar(255),
    pos_date datetime,
    New_AccID int
);

CREATE TABLE AdjustItem (
    item_id int,
    Amount decimal(18,2),
    AvgCost decimal(18,4),
    Remark nvarchar(1000),
    CreateDate datetime,
    CreateUser nvarchar(255),
    Real_Qty decimal(18,2),
    UnitID int,
    pos_date datetime
);

CREATE TABLE Alcohol (
    AlcoholID int,
    AlcoholBrand nvarchar(255),
    quantity decimal(18,2),
    DepositsName nvarchar(255),
    DepositsDate datetime,
    ExpirationDate datetime,
    Re_Status nvarchar(255),
    ReceiveDate datetime
);

CREATE TABLE billctrl (
    billid int IDENTITY(1,1) NOT NULL,
    bilcdate datetime,
    bilcnam nvarchar(255),
    biltblnm nvarchar(255),
    billtbllot int,
    bilbeforetotal decimal(18,2),
    biltotal decimal(18,2),
    bilchng decimal(18,2),
    bilcclnm nvarchar(255),
    bilcclrs nvarchar(255),
    bilccldt datetime,
    bilcreditno nvarchar(255),
    bildiscountp decimal(18,2),
    bildiscountc decimal(18,2),
    bilstatus nvarchar(255),
    bilmemo1 nvarchar(1000),
    bilmemo2 nvarchar(1000),
    bilmemo3 nvarchar(1000),
    biltotal_discount decimal(18,2),
    memid nvarchar(255),
    bildiscountpm decimal(18,2),
    ServiceCharge decimal(18,2),
    Vateexc decimal(18,2),
    freebill nvarchar(255),
    Vat_cal nvarchar(255),
    Service_cal nvarchar(255),
    SV_value decimal(18,2),
    Vat_Value decimal(18,2),
    Terminal nvarchar(255),
    bildiscountp_amount decimal(18,2),
    bildiscountpm_amount decimal(18,2),
    billcash_receive decimal(18,2),
    billcredit_receive decimal(18,2),
    billvoucher_receive decimal(18,2),
    user_receive int,
    debt_amount decimal(18,2),
    deposit_amount decimal(18,2),
    dept_owner nvarchar(255),
    credit_type nvarchar(255),
    cashopen nvarchar(255),
    pos_date datetime
);

CREATE TABLE color_control (
    func_name nvarchar(255),
    Control_name nvarchar(255),
    Red int,
    Green int,
    Blue int
);

CREATE TABLE debt_detail (
    dept_owner nvarchar(255),
    billid int,
    debt_date datetime,
    Payment decimal(18,2),
    payment_date datetime,
    deposit_amount decimal(18,2),
    pos_date datetime
);

CREATE TABLE Devmast (
    dev_id nvarchar(255),
    Mem_id nvarchar(255),
    Emp_ID nvarchar(255),
    billid int,
    CreateDate datetime,
    pos_date datetime
);

CREATE TABLE empmast (
    Emp_ID int,
    Emp_Name nvarchar(255),
    Emp_SName nvarchar(255),
    Emp_Status nvarchar(255),
    Emp_Address nvarchar(1000),
    Emp_Birthday datetime,
    Emp_IDCard nvarchar(255),
    WorkOnCom nvarchar(255),
    Dis_Cash decimal(18,2),
    dis_percent decimal(18,2),
    Emp_Email nvarchar(255),
    Emp_Photo nvarchar(255),
    Positions nvarchar(255),
    Emp_Postcode nvarchar(255),
    Emp_Provcode nvarchar(255),
    HourlyPayRate decimal(18,2),
    Emp_Sex nvarchar(255),
    Emp_JoinDate datetime,
    Emp_Married nvarchar(255),
    Exemption nvarchar(255),
    Emp_Tel nvarchar(255),
    Emp_Title nvarchar(255),
    ContactAdd nvarchar(1000),
    ContactName nvarchar(255),
    RalationToemp nvarchar(255),
    ContactPhone nvarchar(255),
    social_security_no nvarchar(255),
    bank_account nvarchar(255),
    CreatebyUser nvarchar(255),
    Emp_TerDate datetime,
    CreateDate datetime,
    ModifybyUser nvarchar(255),
    ModifyDate datetime
);

CREATE TABLE fodmast (
    fodid int IDENTITY(1,1) NOT NULL,
    fodcnam nvarchar(255),
    fodcdate datetime,
    fodname nvarchar(255),
    fodname_eng nvarchar(255),
    fodbom decimal(18,2),
    fodprice decimal(18,2),
    fodunit decimal(18,2),
    fodtax nvarchar(255),
    fodgrp nvarchar(255),
    fodgrp_eng nvarchar(255),
    fodcat nvarchar(255),
    fodprom decimal(18,2),
    fodprinter int,
    fodmemo1 nvarchar(255),
    fodmemo2 nvarchar(255),
    fodmemo3 nvarchar(255),
    fodset nvarchar(255),
    fodsusales nvarchar(255),
    fdiscount nvarchar(255),
    diagram nvarchar(255),
    sub_food nvarchar(255),
    outofstock nvarchar(255),
    fod_image nvarchar(255),
    flag_hide nvarchar(255),
    grpid int,
    order_id int,
    fodprice_iamge nvarchar(255),
    old_fodid nvarchar(255),
    Commission_emp decimal(18,2),
    Red int,
    Green int,
    Blue int
);

CREATE TABLE fodsetmast (
    fodid int,
    foodsetold_id int,
    fodsetname nvarchar(255),
    fodsetprice decimal(18,2),
    CreateName int,
    CreateDate datetime,
    fodsetname_eng nvarchar(255)
);

CREATE TABLE food_formula (
    fodid int,
    item_id int,
    Amount decimal(18,2)
);

CREATE TABLE foodcat (
    CatID int IDENTITY(1,1) NOT NULL,
    catdesc nvarchar(255),
    CreateDate datetime,
    CreateUser nvarchar(255)
);

CREATE TABLE foodgrp (
    grpid int IDENTITY(1,1) NOT NULL,
    grpdesc nvarchar(255),
    grpdesc_eng nvarchar(255),
    Red int,
    Green int,
    Blue int,
    flag_hide nvarchar(255),
    CreatebyUser int,
    CreateDate datetime,
    ModifybyUser int,
    ModifyDate datetime,
    order_id int
);

CREATE TABLE IncludeBill (
    ID int IDENTITY(1,1) NOT NULL,
    tableno_parent nvarchar(255),
    tablelot_parent int,
    tableno_child nvarchar(255),
    tablelot_child int,
    status nvarchar(255)
);

CREATE TABLE IncomeByMember (
    MemberID nvarchar(255),
    RecieveDate datetime,
    Total decimal(18,2),
    ICType nvarchar(255)
);

CREATE TABLE Initial (
    InitialID int IDENTITY(1,1) NOT NULL,
    InitialName nvarchar(255)
);

CREATE TABLE Inventory (
    item_id int,
    Amount decimal(18,2),
    AvgCost decimal(18,4),
    CreateDate datetime,
    CreateUser nvarchar(255),
    Real_Qty decimal(18,2),
    UnitID int
);

CREATE TABLE Invoice (
    InvoiceNo int,
    memid nvarchar(255),
    billid int,
    CreateDate datetime,
    CreateUser nvarchar(255)
);

CREATE TABLE item_detail (
    item_id int IDENTITY(1,1) NOT NULL,
    item_name nvarchar(255),
    Item_UnitID int,
    ZoneID int,
    Pointlow decimal(18,2),
    CatID int,
    CreateDate datetime,
    CreateUser nvarchar(255)
);

CREATE TABLE ItemCategory (
    CatID int IDENTITY(1,1) NOT NULL,
    CatName nvarchar(255)
);

CREATE TABLE itemWithCost (
    item_id int,
    Cost decimal(18,4),
    CreateDate datetime,
    CreateUser nvarchar(255)
);

CREATE TABLE kitstat (
    kstid int IDENTITY(1,1) NOT NULL,
    kstordid int,
    kstcdate datetime,
    ksttableno nvarchar(255),
    kstlotid int,
    kstfood int,
    kstfname nvarchar(1000),
    kstkit nvarchar(255),
    kststat nvarchar(255),
    kstqty int,
    ksttype nvarchar(255),
    parent_id int
);

CREATE TABLE master_special (
    msp_id int IDENTITY(1,1) NOT NULL,
    msp_name nvarchar(255),
    msp_name_eng nvarchar(255),
    msp_price decimal(18,2),
    msp_grpid int,
    msp_background nvarchar(255),
    flag_hide nvarchar(255),
    printbill nvarchar(255),
    allfood nvarchar(255)
);

CREATE TABLE Member (
    MemberID nvarchar(255),
    InitialID int,
    FullName nvarchar(255),
    Sex nvarchar(255),
    IDCard nvarchar(255),
    Address nvarchar(1000),
    Home nvarchar(255),
    Moo nvarchar(255),
    Soi nvarchar(255),
    townname nvarchar(255),
    floor nvarchar(255),
    room nvarchar(255),
    road nvarchar(255),
    place nvarchar(255),
    canton nvarchar(255),
    Province nvarchar(255),
    PostCode nvarchar(255),
    Telephone nvarchar(255),
    BirthDay datetime,
    MemberType int,
    AdmitDate datetime,
    Expiredate datetime,
    MemberPic nvarchar(255),
    M_Email nvarchar(255),
    M_Email2 nvarchar(255),
    M_Facebook nvarchar(255),
    M_twister nvarchar(255),
    M_Hi5 nvarchar(255),
    M_other nvarchar(255),
    DeliveryName nvarchar(255),
    Address2 nvarchar(1000),
    Home2 nvarchar(255),
    Moo2 nvarchar(255),
    Soi2 nvarchar(255),
    townname2 nvarchar(255),
    floor2 nvarchar(255),
    room2 nvarchar(255),
    road2 nvarchar(255),
    place2 nvarchar(255),
    canton2 nvarchar(255),
    Province2 nvarchar(255),
    PostCode2 nvarchar(255),
    Tel nvarchar(255),
    Tel2 nvarchar(255),
    mobile nvarchar(255),
    Detial nvarchar(1000),
    Remark nvarchar(1000),
    copy_flag nvarchar(255),
    NumofRenew int,
    LastRenewDate datetime,
    status nvarchar(255)
);

CREATE TABLE money_of_day (
    ID int IDENTITY(1,1) NOT NULL,
    u_money decimal(18,2),
    u_date datetime
);

CREATE TABLE opncashdrawer (
    reason nvarchar(255),
    Amount decimal(18,2),
    byuser int,
    CreateDate datetime,
    pos_date datetime
);

CREATE TABLE ordtrans (
    ordid int IDENTITY(1,1) NOT NULL,
    ordtableno nvarchar(255),
    ordfood int,
    ordfname nvarchar(255),
    ordfnamesp nvarchar(1000),
    ordkit nvarchar(255),
    ordstat nvarchar(255),
    ordprice decimal(18,2),
    orddiscpercent decimal(18,2),
    orddisccash decimal(18,2),
    ordprom decimal(18,2),
    ordtax decimal(18,2),
    ordqty int,
    ordtype nvarchar(255),
    orddate datetime,
    ordtime datetime,
    ordprn int,
    ordcancreason nvarchar(255),
    ordsplit nvarchar(255),
    ordbillto nvarchar(255),
    ordbillto_lotid int,
    ordlot int,
    ordrcvnam int,
    ordcdate datetime,
    ordcnam nvarchar(255),
    ordfname_eng nvarchar(255),
    ordfnamesp_eng nvarchar(1000),
    packbill_id int,
    Terminal nvarchar(255),
    pos_date datetime,
    ordbill int DEFAULT 0,
    ordcclnam int,
    ordccldate datetime,
    ordid_parent int DEFAULT 0,
    memo1 nvarchar(255),
    memo2 nvarchar(255),
    Holdorder nvarchar(255),
    ordreprintreason nvarchar(255),
    ordmreason nvarchar(255),
    Real_commission decimal(18,2),
    dis_percent decimal(18,2),
    dis_member decimal(18,2),
    ordprn_time int DEFAULT 0
);

CREATE TABLE ordtrans_sp (
    ordid int,
    spid int,
    specialfoodname nvarchar(1000)
);

CREATE TABLE pos_date (
    pos_date datetime,
    Dstatus nvarchar(255),
    CreateDate datetime
);

CREATE TABLE printmast (
    printerid int IDENTITY(1,1) NOT NULL,
    printername nvarchar(255),
    printerType nvarchar(255),
    printdesc nvarchar(255),
    pcname nvarchar(255),
    print_version nvarchar(255),
    order_style nvarchar(255),
    memo1 nvarchar(255),
    sendtoprint nvarchar(255)
);

CREATE TABLE PrivilegeMember (
    MemberType int IDENTITY(1,1) NOT NULL,
    MemberTypeName nvarchar(255),
    AdmitMemberfee decimal(18,2),
    MemberRenew decimal(18,2),
    MemberDuration int,
    BuyRateDiscount decimal(18,2),
    QtyRate decimal(18,2),
    MemberUpgrade decimal(18,2),
    YearRenew int
);

CREATE TABLE reasonmast (
    reasonid int IDENTITY(1,1) NOT NULL,
    reasongrp nvarchar(255),
    reasondesc nvarchar(255),
    reasondesc_eng nvarchar(255)
);

CREATE TABLE Role (
    RoleName nvarchar(255),
    RoleDescription nvarchar(255),
    type nvarchar(255)
);

CREATE TABLE Shop_detail (
    ShopID int IDENTITY(1,1) NOT NULL,
    ShopName nvarchar(255),
    ShopName_eng nvarchar(255),
    ShopBranch nvarchar(255),
    ShopBranch_eng nvarchar(255),
    ShopTaxID nvarchar(255),
    Shop_RegID nvarchar(255),
    Shop_Add nvarchar(1000),
    Shop_Add_eng nvarchar(1000),
    Province nvarchar(255),
    Province_eng nvarchar(255),
    PostCode int,
    Email nvarchar(255),
    Shop_tel nvarchar(255),
    Shop_fax nvarchar(255),
    current_shop nvarchar(255)
);

CREATE TABLE specgrp_tbl (
    specgrpid int IDENTITY(1,1) NOT NULL,
    specgrp nvarchar(255),
    specgrp_eng nvarchar(255),
    memo1 nvarchar(255),
    memo2 nvarchar(255),
    spec_background nvarchar(255),
    flag_hide nvarchar(255)
);

CREATE TABLE special_spec_order (
    spid int IDENTITY(1,1) NOT NULL,
    spfodid int,
    spfodname nvarchar(255),
    spfodgrpid int,
    spfodgrp nvarchar(255),
    spfodgrp_eng nvarchar(255),
    specgrpid int,
    specgrp nvarchar(255),
    specgrp_eng nvarchar(255),
    specialdesc nvarchar(255),
    specialdesc_eng nvarchar(255),
    specprice decimal(18,2),
    sp_background nvarchar(255),
    printbill nvarchar(255)
);

CREATE TABLE StockZone (
    ZoneID int IDENTITY(1,1) NOT NULL,
    ZoneName nvarchar(255)
);

CREATE TABLE Supplier (
    SupID int IDENTITY(1,1) NOT NULL,
    SupName nvarchar(255),
    SupAdd nvarchar(255),
    SupTel nvarchar(255),
    SupFax nvarchar(255)
);

CREATE TABLE tbCustNum (
    tablename nvarchar(255),
    tablelot int,
    numberofcust int,
    status nvarchar(255),
    CreateDate datetime,
    CreateUser nvarchar(255),
    pos_date datetime
);

CREATE TABLE tbGroup (
    GroupID int IDENTITY(1,1) NOT NULL,
    GroupName nvarchar(255),
    GroupDesc nvarchar(255),
    CreateDate datetime,
    CreateUser int
);

CREATE TABLE tbGroupRole (
    GroupID int,
    RoleName nvarchar(255),
    CreateDate datetime,
    CreateUser int
);

CREATE TABLE tbl_dep (
    depid int IDENTITY(1,1) NOT NULL,
    dep_name nvarchar(255),
    dep_surname nvarchar(255),
    dep_amount decimal(18,2),
    dep_tel nvarchar(255),
    dep_fax nvarchar(255),
    Remark nvarchar(1000),
    dep_date datetime,
    CreateDate datetime,
    pos_date datetime
);

CREATE TABLE tbl_hr (
    number int
);

CREATE TABLE tbl_reserv (
    ResID int IDENTITY(1,1) NOT NULL,
    ResName nvarchar(255),
    ResTableno nvarchar(255),
    ResDate datetime,
    ResNum int,
    Remark nvarchar(1000),
    ResStatus nvarchar(255),
    CreateDate datetime,
    CreateUser nvarchar(255),
    Res_Blockdate datetime,
    Res_ReleaseDate datetime
);

CREATE TABLE tblmast (
    tblid int IDENTITY(1,1) NOT NULL,
    tblname nvarchar(255),
    tblseat int,
    tblmemo1 nvarchar(255),
    tblmemo2 nvarchar(255),
    tblmemo3 nvarchar(255),
    POS_X int,
    POS_Y int,
    flag_hide nvarchar(255),
    tblcdate datetime,
    tblcnam nvarchar(255),
    tbl_background nvarchar(255),
    tbl_seat_image nvarchar(255),
    empid int
);

CREATE TABLE tblsetting (
    function_name nvarchar(255),
    s_value nvarchar(255),
    s_value2 nvarchar(255)
);

CREATE TABLE tblsplit (
    ID int IDENTITY(1,1) NOT NULL,
    Lotnum int,
    Lot_tblname nvarchar(255),
    Lot_status nvarchar(255),
    empid int
);

CREATE TABLE tbRoleType (
    type nvarchar(255),
    DescriptionType nvarchar(255)
);

CREATE TABLE tbUser (
    Emp_ID int,
    Emp_Password int,
    GroupID int,
    status nvarchar(255),
    CreateUser nvarchar(255),
    ModifybyUser nvarchar(255),
    ModifyDate datetime
);

CREATE TABLE tbUserRole (
    Emp_ID int,
    RoleName nvarchar(255)
);

CREATE TABLE Tran_movetable (
    from_table nvarchar(255),
    from_lot int,
    to_table nvarchar(255),
    to_lot int,
    move_date datetime,
    UserCreate nvarchar(255)
);

CREATE TABLE trn_open_table (
    tableno nvarchar(255),
    tstatus nvarchar(255),
    CreateDate datetime,
    Terminal nvarchar(255)
);

CREATE TABLE trn_pos_date (
    pos_date datetime,
    Dstatus nvarchar(255),
    CreateDate datetime
);

CREATE TABLE Unit (
    UnitID int IDENTITY(1,1) NOT NULL,
    UnitName nvarchar(255),
    QuantityperUnit decimal(18,2),
    smallunit nvarchar(255),
    type nvarchar(255),
    CreateDate datetime,
    CreateUser nvarchar(255)
);
