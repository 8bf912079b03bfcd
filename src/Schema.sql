-- The tables that the relieve request page reads and writes (PostgreSQL).
Create Table If Not Exists Hospital (
    Mh_Code Varchar(10) Primary Key,
    Mh_Decimal Integer Not Null Default 2
);

Create Table If Not Exists Patient (
    Pt_No Varchar(10) Primary Key,
    Ptc_Ptname Varchar(100) Not Null
);

Create Table If Not Exists Disbillmast (
    Dmc_Slno Serial Primary Key,
    Mh_Code Varchar(10) Not Null References Hospital,
    Dm_No Varchar(6) Not Null,
    Dmd_Date Date Not Null,
    Ip_No Varchar(12) Not Null,
    Pt_No Varchar(10) Not Null References Patient,
    Dmc_Cacr Varchar(2) Not Null,
    Dmn_Finalcredit Numeric(14, 3) Not Null Default 0,
    Dmn_Finalptpayable Numeric(14, 3) Not Null Default 0,
    Chrecvd Numeric(14, 3) Not Null Default 0,
    Crrecvd Numeric(14, 3) Not Null Default 0,
    Pass_Issue Char(1) Not Null Default 'N' Check (Pass_Issue In ('Y', 'N'))
);

Create Table If Not Exists Relieve_Request (
    Rr_Slno Serial Primary Key,
    Dmc_Slno Integer Not Null References Disbillmast,
    Pt_No Varchar(10) Not Null,
    Ip_No Varchar(12) Not Null,
    Remarks Varchar(200),
    User_Code Varchar(20) Not Null,
    Mh_Code Varchar(10) Not Null,
    Request_Time Timestamp Not Null
);
