-- Sample data standing in for what the billing side writes: two hospitals (H1 shows amounts
-- with 3 decimals, H2 with 0), a few patients, and discharge bills of today and earlier that
-- are settled, part settled and unsettled. Loaded by the start command on a new database only.
Insert Into Hospital (Mh_Code, Mh_Decimal) Values ('H1', 3), ('H2', 0);

Insert Into Patient (Pt_No, Ptc_Ptname) Values
    ('0000000001', 'John Mathew'),
    ('0000000002', 'Mary Thomas'),
    ('0000000003', 'Ahmed Ali');

Insert Into Disbillmast (Mh_Code, Dm_No, Dmd_Date, Ip_No, Pt_No, Dmc_Cacr, Dmn_Finalcredit, Dmn_Finalptpayable, Chrecvd, Crrecvd, Pass_Issue) Values
    ('H1', '000101', Current_Date, 'IP0101', '0000000001', 'CR', 1500, 0, 0, 1500, 'N'),
    ('H1', '000102', Current_Date, 'IP0102', '0000000002', 'CA', 0, 500, 200, 0, 'N'),
    ('H1', '000103', Current_Date, 'IP0103', '0000000003', 'CA', 0, 750.5, 0, 0, 'Y'),
    ('H1', '000095', Current_Date - 1, 'IP0095', '0000000001', 'CA', 0, 300, 300, 0, 'N'),
    ('H2', '000201', Current_Date, 'IP0201', '0000000002', 'CR', 800, 0, 0, 0, 'N');
