-- pos_admin_report starting data: the hour list rptHour joins on (never copied by the backup).
INSERT INTO tbl_hr (number) VALUES (1), (2), (3), (4), (5), (6), (7), (8), (9), (10), (11), (12),
(13), (14), (15), (16), (17), (18), (19), (20), (21), (22), (23), (24);
