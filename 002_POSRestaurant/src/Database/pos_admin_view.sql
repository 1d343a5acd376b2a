-- pos_admin view, in a file of its own because SQL Server takes CREATE VIEW only as the sole
-- statement of a batch. Load after pos_admin.sql.
-- Print_kit_foodset: open set-menu orders (fodmast.fodgrp 'อาหารชุด' rows are filtered by the
-- caller) with the waiter's name; the caller joins fodsetmast on ordfood for the set's items.
CREATE VIEW Print_kit_foodset AS
SELECT o.ordid, o.ordqty, o.ordtableno, o.ordlot, o.ordbillto, o.ordbillto_lotid, o.ordcdate,
    f.fodgrp, o.ordstat, o.ordfood, o.ordtype, o.ordfood AS fodsetid, o.Holdorder, o.ordrcvnam,
    e.Emp_Name, o.ordprn_time
FROM (ordtrans o INNER JOIN fodmast f ON o.ordfood = f.fodid)
    LEFT JOIN empmast e ON o.ordrcvnam = e.Emp_ID;
