-- PrintServer: the kitchen print queue shared by the POS (002) and the print server (001).
-- ordfood and Emp_ID are nvarchar: the POS writes them quoted, '' when the order row has none.

CREATE TABLE PrintList (
    ID int IDENTITY(1,1) NOT NULL,
    ordid int,
    ordfname nvarchar(255),
    ordfnamesp nvarchar(1000),
    ordqty int,
    ordtableno nvarchar(255),
    ordlot int,
    ordbillto nvarchar(255),
    ordbillto_lotid int,
    ordcdate datetime,
    fodgrp nvarchar(255),
    printername nvarchar(255),
    printerid int,
    ordstat nvarchar(255),
    ordfood nvarchar(255),
    ordtype nvarchar(255),
    numofcopy int,
    kit_lang nvarchar(255),
    reason_var nvarchar(255),
    old_oid int,
    qty int,
    lot_set int,
    Real_Printer nvarchar(1000),
    Print_obj nvarchar(255),
    pc_name nvarchar(255),
    date_check nvarchar(255),
    POS_name nvarchar(255),
    Holdorder nvarchar(255),
    Emp_ID nvarchar(255),
    Emp_Name nvarchar(255)
);

CREATE TABLE PrintList_BK (
    ID int IDENTITY(1,1) NOT NULL,
    ordid int,
    ordfname nvarchar(255),
    ordfnamesp nvarchar(1000),
    ordqty int,
    ordtableno nvarchar(255),
    ordlot int,
    ordbillto nvarchar(255),
    ordbillto_lotid int,
    ordcdate datetime,
    fodgrp nvarchar(255),
    printername nvarchar(255),
    printerid int,
    ordstat nvarchar(255),
    ordfood nvarchar(255),
    ordtype nvarchar(255),
    numofcopy int,
    kit_lang nvarchar(255),
    reason_var nvarchar(255),
    old_oid int,
    qty int,
    lot_set int,
    Real_Printer nvarchar(1000),
    Print_obj nvarchar(255),
    pc_name nvarchar(255),
    date_check nvarchar(255),
    POS_name nvarchar(255),
    Holdorder nvarchar(255),
    Emp_ID nvarchar(255),
    Emp_Name nvarchar(255)
);

CREATE TABLE PrintList_lot (
    lot_set int IDENTITY(1,1) NOT NULL,
    tablename nvarchar(255),
    lot int,
    pc_name nvarchar(255),
    number_of_doc int,
    order_date datetime,
    date_check nvarchar(255)
);

CREATE TABLE PrintList_lot_BK (
    lot_set int IDENTITY(1,1) NOT NULL,
    tablename nvarchar(255),
    lot int,
    pc_name nvarchar(255),
    number_of_doc int,
    order_date datetime,
    date_check nvarchar(255)
);

