-- Tables the program reads and writes. Flags compared as text ('0'/'1') are char(1); flags read as Boolean are bit.

-- Users, rights, menus, companies, settings, logs, reference numbers
CREATE TABLE USER_GROUP (
    GROUPNO varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL
)
GO
CREATE TABLE USERS (
    USERID varchar(20) NOT NULL PRIMARY KEY,
    USERNAME varchar(100) NULL,
    PASSWORD varchar(100) NULL,
    TYPE varchar(20) NULL,
    GROUPNO varchar(20) NULL,
    ACTIVE bit NOT NULL DEFAULT 1,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE OBJECTS (
    OBJECT_CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL,
    MODULE varchar(20) NULL
)
GO
CREATE TABLE GROUP_RIGHTS (
    GROUPNO varchar(20) NOT NULL,
    OBJECT_CODE varchar(20) NOT NULL,
    ACTION varchar(20) NOT NULL
)
GO
CREATE TABLE MAINMENU (
    IDNO varchar(20) NOT NULL PRIMARY KEY,
    MENU_NAME varchar(50) NULL,
    DESCRIPTION varchar(100) NULL
)
GO
CREATE TABLE GROUP_MENU (
    GROUPNO varchar(20) NOT NULL,
    IDNO varchar(20) NOT NULL
)
GO
CREATE TABLE ROLES (
    ID varchar(30) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL
)
GO
CREATE TABLE GROUP_ACCESS_ROLE (
    GROUP_ACCESS_ID varchar(20) NOT NULL,
    ROLE_ID varchar(30) NOT NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE COMPANY (
    IDNO varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    ADDRESS varchar(255) NULL,
    CONTACT varchar(100) NULL,
    TIN varchar(30) NULL
)
GO
CREATE TABLE USER_COMPANY (
    USERID varchar(20) NOT NULL,
    IDNO varchar(20) NOT NULL
)
GO
CREATE TABLE SETUP (
    NAME varchar(50) NOT NULL PRIMARY KEY,
    MODULE varchar(20) NULL,
    LABEL varchar(100) NULL,
    DESCRIPTION varchar(255) NULL,
    VISIBLE bit NOT NULL DEFAULT 1,
    GROUP_NAME varchar(50) NULL,
    TEXT_VALUE varchar(255) NULL
)
GO
CREATE TABLE LOGS (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MODULE varchar(50) NULL,
    REFERENCE varchar(50) NULL,
    MESSAGE varchar(500) NULL,
    USERID varchar(20) NULL,
    LOG_DATE datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE REFERENCENO (
    IDNO varchar(10) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    PREFIX varchar(10) NULL,
    NEXT_NO int NOT NULL DEFAULT 0
)
GO
CREATE TABLE VIEW_MODULE (
    VIEW_MODULE_ID varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NOT NULL,
    SEARCH_QUERY varchar(100) NOT NULL DEFAULT '',
    DETAIL_QUERY varchar(100) NOT NULL DEFAULT '',
    KEY_COLUMN varchar(50) NOT NULL
)
GO
CREATE TABLE VIEW_MODULE_QUERY (
    VIEW_MODULE_QUERY_ID varchar(30) NOT NULL PRIMARY KEY,
    VIEW_MODULE_ID varchar(20) NOT NULL,
    NAME varchar(100) NOT NULL,
    DESCRIPT varchar(255) NOT NULL DEFAULT '',
    QUERY_TYPE varchar(10) NOT NULL DEFAULT 'SP',
    QUERY_NAME varchar(100) NOT NULL,
    SORT_ORDER int NOT NULL DEFAULT 0
)
GO
CREATE TABLE MAX_DISCOUNT (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MODULE int NOT NULL,
    DISC_LEVEL int NOT NULL,
    RATE float NOT NULL DEFAULT 0
)
GO

-- Reports
CREATE TABLE REPORTS (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE varchar(20) NULL,
    REPORT_LABEL varchar(100) NOT NULL DEFAULT '',
    REPORT_FILE_NAME varchar(100) NOT NULL DEFAULT '',
    DESCRIPTION varchar(255) NULL,
    SYSTEM_REQUIRED bit NULL DEFAULT 0
)
GO
CREATE TABLE PARAMETER_TYPE (
    ID int NOT NULL PRIMARY KEY,
    TYPE varchar(30) NOT NULL
)
GO
CREATE TABLE REPORT_PARAMETER (
    ID int IDENTITY(1,1) PRIMARY KEY,
    REPORT_ID int NULL,
    REPORT_CODE varchar(20) NULL,
    PARAMETER_TYPE_ID int NULL,
    PARAMETER_NAME varchar(100) NULL,
    PARAMETER_LABEL varchar(100) NULL,
    DEFAULT_VALUE varchar(255) NULL
)
GO

-- Master files
CREATE TABLE BRANCH (
    BRANCHCODE varchar(20) NOT NULL PRIMARY KEY,
    BRANCNAME varchar(100) NULL
)
GO
-- Lower case: the search dialogs list SELECT * and read their grid columns in this spelling.
CREATE TABLE AREACODE (
    areacode varchar(20) NOT NULL PRIMARY KEY,
    province varchar(100) NULL,
    city varchar(100) NULL,
    zipcode varchar(20) NULL
)
GO
CREATE TABLE CHANNEL (
    chncode varchar(20) NOT NULL PRIMARY KEY,
    chnname varchar(100) NULL
)
GO
CREATE TABLE AGENT (
    SMCODE varchar(20) NOT NULL PRIMARY KEY,
    SMNAME varchar(100) NULL,
    ADDRESS varchar(255) NULL,
    CONTACT varchar(100) NULL,
    ACTIVE bit NOT NULL DEFAULT 1
)
GO
CREATE TABLE DRIVER (
    DRIVERCODE varchar(20) NOT NULL PRIMARY KEY,
    DRIVERNAME varchar(100) NULL
)
GO
CREATE TABLE PLATE_NUMBER (
    PLATE_NO varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL,
    DRIVERCODE varchar(20) NULL
)
GO
CREATE TABLE BRAND (
    BCODE varchar(20) NOT NULL PRIMARY KEY,
    BNAME varchar(100) NULL
)
GO
CREATE TABLE CATEGORY (
    CCODE varchar(20) NOT NULL PRIMARY KEY,
    CNAME varchar(100) NULL
)
GO
CREATE TABLE UNIT (
    UCODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL
)
GO
CREATE TABLE LOCATION (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL
)
GO
CREATE TABLE STOCKTYPE (
    IDNO int NOT NULL PRIMARY KEY,
    TEXT varchar(20) NOT NULL
)
GO
CREATE TABLE CANCEL_REASON (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(255) NULL
)
GO
CREATE TABLE RETURN_REASON (
    IDNO varchar(20) NOT NULL PRIMARY KEY,
    TEXT varchar(255) NULL
)
GO
CREATE TABLE TERMS (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE varchar(20) NOT NULL,
    DESCRIPTION varchar(100) NULL,
    DAYS int NOT NULL DEFAULT 0,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE PAYMENT_MODE (
    MPNO varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPT varchar(100) NULL,
    CDATE datetime NOT NULL DEFAULT GETDATE(),
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    LDATEMODI datetime NOT NULL DEFAULT GETDATE(),
    USERID varchar(20) NULL,
    USERNAME varchar(100) NULL
)
GO
CREATE TABLE ADJ_TYPE (
    ADJTYPENO varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPT varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL
)
GO
CREATE TABLE ADJ (
    ADJNO varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPT varchar(100) NULL,
    ADJTYPENO varchar(20) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL
)
GO
CREATE TABLE CUSTOMER (
    CUSTCODE varchar(20) NOT NULL PRIMARY KEY,
    CUSTNAME varchar(150) NULL,
    ACCOUNTCODE varchar(20) NULL,
    ADDRESS1 varchar(255) NULL,
    ADDRESS2 varchar(255) NULL,
    CONTACT varchar(100) NULL,
    AREACODE varchar(20) NULL,
    CHNCODE varchar(20) NULL,
    SMCODE varchar(20) NULL,
    TERMS varchar(20) NULL,
    DISC1 float NULL DEFAULT 0,
    DISC2 float NULL DEFAULT 0,
    DISC3 float NULL DEFAULT 0,
    PS float NULL DEFAULT 0,
    CREDITLINE decimal(18,2) NULL DEFAULT 0,
    DECLARED_ACCOUNT bit NULL,
    BLOCK bit NOT NULL DEFAULT 0,
    BLOCK_NOTE varchar(255) NULL,
    FORCE_UN_BLOCK bit NOT NULL DEFAULT 0,
    UNBLOCK_DAY bit NOT NULL DEFAULT 0,
    UNBLOCK_DAY_VALUE datetime NULL,
    USERID varchar(20) NULL,
    USERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CUSTOMER_BLOCK_HISTORY (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CUSTCODE varchar(20) NULL,
    ACTION varchar(20) NULL,
    NOTE varchar(255) NULL,
    USERID varchar(20) NULL,
    LOG_DATE datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CIS (
    CUSTCODE varchar(20) NOT NULL PRIMARY KEY,
    MULCODE varchar(20) NULL,
    BUSSNAME varchar(150) NULL,
    AREACODE varchar(20) NULL,
    BUSSTYPEID varchar(50) NULL,
    ADDRESS varchar(255) NULL,
    CONTACT varchar(100) NULL,
    BUSSKIND varchar(50) NULL,
    OWNERNAME varchar(150) NULL,
    OWNERADD varchar(255) NULL,
    OWNERTELNO varchar(50) NULL,
    OWNEREMAIL varchar(100) NULL,
    OWNER_BDATE datetime NULL,
    DTINO varchar(50) NULL,
    SECNO varchar(50) NULL,
    TIN varchar(50) NULL,
    DATE_ORG datetime NULL,
    DATE_APPLY datetime NULL,
    APPNAME varchar(150) NULL,
    DESIGNATION varchar(100) NULL,
    SMCODE varchar(20) NULL,
    RECCL float NULL,
    APPCL float NULL,
    TERMS varchar(20) NULL,
    REMARKS varchar(255) NULL,
    DECLARED_ACCOUNT bit NULL,
    MPERMIT char(1) NULL, DTIREG char(1) NULL, CINVOICE char(1) NULL, BSTATEMENT char(1) NULL,
    CCORP char(1) NULL, BIR char(1) NULL, BUSSLOCATION char(1) NULL,
    KNAME1 varchar(150) NULL, KDESIG1 varchar(100) NULL, KADD1 varchar(255) NULL,
    KNAME2 varchar(150) NULL, KDESIG2 varchar(100) NULL, KADD2 varchar(255) NULL,
    KNAME3 varchar(150) NULL, KDESIG3 varchar(100) NULL, KADD3 varchar(255) NULL,
    SNAME1 varchar(150) NULL, SPERSON1 varchar(150) NULL, SCONTACT1 varchar(50) NULL,
    SNAME2 varchar(150) NULL, SPERSON2 varchar(150) NULL, SCONTACT2 varchar(50) NULL,
    SNAME3 varchar(150) NULL, SPERSON3 varchar(150) NULL, SCONTACT3 varchar(50) NULL,
    BANK1 varchar(100) NULL, ACCNO1 varchar(50) NULL, BANK2 varchar(100) NULL, ACCNO2 varchar(50) NULL,
    PONAME1 varchar(150) NULL, PODESIG1 varchar(100) NULL, POADD1 varchar(255) NULL,
    PONAME2 varchar(150) NULL, PODESIG2 varchar(100) NULL, POADD2 varchar(255) NULL,
    RNAME1 varchar(150) NULL, RDESIG1 varchar(100) NULL, RADD1 varchar(255) NULL,
    RNAME2 varchar(150) NULL, RDESIG2 varchar(100) NULL, RADD2 varchar(255) NULL,
    -- The pictures and signatures, as base64 text.
    OWNER_IMAGE text NULL, OWNER_SIGN text NULL, STORE_IMAGE text NULL,
    MAYOR_PERMIT_IMAGE text NULL, DTI_IMAGE text NULL,
    KSIGN1 text NULL, KSIGN2 text NULL, KSIGN3 text NULL,
    BSIGNA1 text NULL, BSIGNA2 text NULL, BSIGNB1 text NULL, BSIGNB2 text NULL,
    POSIGN1 text NULL, POSIGN2 text NULL, RSIGN1 text NULL, RSIGN2 text NULL,
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL,
    USERID varchar(20) NULL,
    USERNAME varchar(100) NULL,
    LDATEMODI datetime NULL
)
GO
CREATE TABLE SUPPLIER (
    SPCODE varchar(20) NOT NULL PRIMARY KEY,
    SPNAME varchar(150) NULL,
    ADDRESS varchar(255) NULL,
    CONTACT varchar(100) NULL,
    TERMS varchar(20) NULL,
    TIN varchar(30) NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PRODUCT (
    PCODE varchar(20) NOT NULL PRIMARY KEY,
    PNAME varchar(150) NULL,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    UNIT_USE varchar(20) NULL,
    COST_USE float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    M_FL varchar(20) NULL,
    COST_FL float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    M_LS varchar(20) NULL,
    COST_LS float NULL DEFAULT 0,
    SM1 float NULL DEFAULT 0,
    SM2 float NULL DEFAULT 0,
    SM3 float NULL DEFAULT 0,
    SM4 float NULL DEFAULT 0,
    SCHEME1 float NULL DEFAULT 0,
    SCHEME2 float NULL DEFAULT 0,
    SCHEME3 float NULL DEFAULT 0,
    SCHEME4 float NULL DEFAULT 0,
    LSCH1 float NULL DEFAULT 0,
    LSCH2 float NULL DEFAULT 0,
    LSCH3 float NULL DEFAULT 0,
    LSCH4 float NULL DEFAULT 0,
    CCODE varchar(20) NULL,
    BCODE varchar(20) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    BALANCE float NULL DEFAULT 0,
    BOCASE float NULL DEFAULT 0,
    BOPCS float NULL DEFAULT 0,
    BOBALANCE float NULL DEFAULT 0,
    LOCKNA char(1) NULL DEFAULT '0',
    CreateUserID varchar(20) NULL,
    CreateUserName varchar(100) NULL,
    CreateDate datetime NULL DEFAULT GETDATE(),
    UpdateUserID varchar(20) NULL,
    UpdateUserName varchar(100) NULL,
    UpdateDate datetime NULL,
    BARCODE varchar(50) NULL,
    BARCODE_PCS varchar(50) NULL,
    SUPPLIER_PCODE varchar(50) NULL,
    SUPPLIER_PNAME varchar(150) NULL,
    BUFFER_CASE float NULL DEFAULT 0
)
GO
CREATE TABLE DISCOUNT (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL,
    DEFAULT_RATE float NULL DEFAULT 0,
    DEFAULT_AMOUNT float NULL DEFAULT 0,
    USER_ID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE WAREHOUSE_PERSONNEL_TYPE (
    ID varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL
)
GO
CREATE TABLE WAREHOUSE_PERSONNEL (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    FIRST_NAME varchar(100) NULL,
    LAST_NAME varchar(100) NULL,
    TYPE varchar(20) NULL,
    ACTIVE bit NOT NULL DEFAULT 1,
    DELETED datetime NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    CREATED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL,
    MODIFIED_BY varchar(20) NULL
)
GO

-- Chart of accounts, banks, general ledger
CREATE TABLE GL_CHART_ACCOUNT_CLASS (
    ID varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    DESCRIPTION varchar(255) NULL,
    SORT_INDEX float NULL DEFAULT 0,
    DELETED datetime NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    CREATED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL,
    MODIFIED_BY varchar(20) NULL
)
GO
CREATE TABLE GL_CHART_ACCOUNT_TYPE (
    ID varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    DESCRIPTION varchar(255) NULL,
    SORT_INDEX float NULL DEFAULT 0,
    DELETED datetime NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    CREATED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL,
    MODIFIED_BY varchar(20) NULL
)
GO
CREATE TABLE GL_CHART_ACCOUNT (
    ID varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    DESCRIPTION varchar(255) NULL,
    TYPE_ID varchar(20) NULL,
    CLASS_ID varchar(20) NULL,
    SORT_INDEX float NULL DEFAULT 0,
    PRINT_DISPLAY varchar(100) NULL,
    ACTIVE bit NOT NULL DEFAULT 1,
    DELETED datetime NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    CREATED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL,
    MODIFIED_BY varchar(20) NULL
)
GO
CREATE TABLE GL_TRANSACTION (
    ID int IDENTITY(1,1) PRIMARY KEY,
    HEADER_ID varchar(30) NULL,
    SEQ_NUM int NULL,
    TRANSACTION_DATE datetime NULL,
    TRANSACTION_TYPE varchar(30) NULL,
    ACCOUNT_CODE varchar(20) NULL,
    ACCOUNT_DESCRIPTION varchar(255) NULL,
    PRINT_DESCRIPTION varchar(255) NULL,
    DEBIT decimal(18,2) NULL DEFAULT 0,
    CREDIT decimal(18,2) NULL DEFAULT 0,
    DOC_NO varchar(50) NULL,
    DOC_NOTE varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE BANK (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    NAME varchar(100) NULL,
    BRANCH varchar(100) NULL,
    ADDRESS varchar(255) NULL,
    ACCOUNT_ID varchar(20) NULL,
    ACCOUNT_NUMBER varchar(50) NULL,
    ACCOUNT_NAME varchar(100) NULL,
    DEPOSIT_FORM varchar(100) NULL,
    DEPOSIT_FORM_2 varchar(100) NULL,
    DEPOSIT_FORM_3 varchar(100) NULL,
    CUSTOMER_BANK bit NOT NULL DEFAULT 0,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO

-- Sales orders and invoices, loading, receivables
CREATE TABLE SI_HEAD (
    INVOICE varchar(30) NOT NULL PRIMARY KEY,
    CUSTCODE varchar(20) NULL,
    SMCODE varchar(20) NULL,
    TERM varchar(20) NULL,
    DAYS int NULL DEFAULT 0,
    INVDATE datetime NULL,
    DC varchar(20) NULL,
    PS float NULL DEFAULT 0,
    TOTCOST decimal(18,2) NULL DEFAULT 0,
    TOTSALES decimal(18,2) NULL DEFAULT 0,
    DISCSALE decimal(18,2) NULL DEFAULT 0,
    NETSALE decimal(18,2) NULL DEFAULT 0,
    DISCOUNT1 float NULL DEFAULT 0,
    DISCOUNT2 float NULL DEFAULT 0,
    DISCOUNT3 float NULL DEFAULT 0,
    REMARK1 varchar(255) NULL,
    REMARK2 varchar(255) NULL,
    REMARK3 varchar(255) NULL,
    USEDINVNO varchar(30) NULL,
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    POSTED char(1) NOT NULL DEFAULT '0',
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL,
    LOADED char(1) NOT NULL DEFAULT '0',
    STATUS varchar(20) NULL DEFAULT 'OPEN',
    INVTSTATUS char(1) NULL DEFAULT '0',
    REQUEST_FOR_INVOICE char(1) NOT NULL DEFAULT '0',
    REQUEST_BY varchar(20) NULL,
    REQUEST_DATE datetime NULL,
    APPROVAL_STATUS varchar(20) NULL,
    APPROVED_BY varchar(20) NULL,
    APPROVED_DATE datetime NULL,
    CANCEL_REASON varchar(20) NULL,
    CANCEL_REMARKS varchar(255) NULL,
    CANCELLED_BY varchar(20) NULL,
    CANCEL_DATE datetime NULL,
    PICKER1 varchar(20) NULL, PICKER2 varchar(20) NULL, PICKER3 varchar(20) NULL, PICKER4 varchar(20) NULL, PICKER5 varchar(20) NULL,
    PICKER6 varchar(20) NULL, PICKER7 varchar(20) NULL, PICKER8 varchar(20) NULL, PICKER9 varchar(20) NULL, PICKER10 varchar(20) NULL,
    CHECKER1 varchar(20) NULL, CHECKER2 varchar(20) NULL, CHECKER3 varchar(20) NULL, CHECKER4 varchar(20) NULL, CHECKER5 varchar(20) NULL,
    CHECKER6 varchar(20) NULL, CHECKER7 varchar(20) NULL, CHECKER8 varchar(20) NULL, CHECKER9 varchar(20) NULL, CHECKER10 varchar(20) NULL,
    AUDITOR1 varchar(20) NULL
)
GO
CREATE TABLE SI_ITEM (
    INVOICE varchar(30) NOT NULL,
    NUM bigint NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    BASEUNIT varchar(20) NULL,
    BASECOST float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    M_FL varchar(20) NULL,
    COST_FL float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    M_LS varchar(20) NULL,
    COST_LS float NULL DEFAULT 0,
    SCHEME1 float NULL DEFAULT 0,
    SCHEME2 float NULL DEFAULT 0,
    SCHEME3 float NULL DEFAULT 0,
    SCHEME4 float NULL DEFAULT 0,
    LSCH1 float NULL DEFAULT 0,
    LSCH2 float NULL DEFAULT 0,
    LSCH3 float NULL DEFAULT 0,
    LSCH4 float NULL DEFAULT 0,
    PS_USE float NULL DEFAULT 0,
    UM_USE varchar(20) NULL,
    PRICE_USE float NULL DEFAULT 0,
    TOT_PRICE decimal(18,2) NULL DEFAULT 0,
    AMT_DISC decimal(18,2) NULL DEFAULT 0,
    UDISC1 float NULL DEFAULT 0,
    UDISC2 float NULL DEFAULT 0,
    UDISC3 float NULL DEFAULT 0,
    LOTNO varchar(50) NULL,
    DATEEXPIRE datetime NULL,
    LOCATION varchar(20) NULL
)
GO
CREATE TABLE LS_HEAD (
    LSNO varchar(30) NOT NULL,
    NUM int NULL,
    INVOICE varchar(30) NULL,
    LOADDATE datetime NULL,
    CUSTCODE varchar(20) NULL,
    SMCODE varchar(20) NULL,
    TERMS varchar(20) NULL,
    INVDATE datetime NULL,
    NETSALE decimal(18,2) NULL DEFAULT 0,
    DRIVERCODE varchar(20) NULL,
    HELPER varchar(100) NULL,
    PLATE_NO varchar(20) NULL,
    REMARKS varchar(255) NULL,
    POSTED char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE ACC_MASTER_INVOICE (
    INVOICE varchar(30) NOT NULL PRIMARY KEY,
    CUSTCODE varchar(20) NULL,
    SMCODE varchar(20) NULL,
    TERM varchar(20) NULL,
    DAYS int NULL DEFAULT 0,
    INVDATE datetime NULL,
    LOADDATE datetime NULL,
    DUEDATE datetime NULL,
    NETSALE decimal(18,2) NULL DEFAULT 0,
    BALANCE decimal(18,2) NULL DEFAULT 0,
    CASHCOLLECTION decimal(18,2) NULL DEFAULT 0,
    CHECKCOLLECTION decimal(18,2) NULL DEFAULT 0,
    ADJUSTMENT decimal(18,2) NULL DEFAULT 0,
    DEDUCTION decimal(18,2) NULL DEFAULT 0
)
GO
CREATE TABLE CS (
    CSNO varchar(30) NOT NULL,
    CSDATE datetime NULL,
    SMCODE varchar(20) NULL,
    NUM int NULL,
    INVOICE varchar(30) NULL,
    CUSTCODE varchar(20) NULL,
    CUSTNAME varchar(150) NULL,
    INVDATE datetime NULL,
    BALANCE decimal(18,2) NULL DEFAULT 0,
    CASH decimal(18,2) NULL DEFAULT 0,
    CHECK_AMOUNT decimal(18,2) NULL DEFAULT 0,
    ADJNO varchar(20) NULL,
    ADJTYPENO varchar(20) NULL,
    ADJUSTMENT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    POSTINGL char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE RR (
    RRNO varchar(30) NOT NULL,
    RRDATE datetime NULL,
    SMCODE varchar(20) NULL,
    NUM int NULL,
    INVOICE varchar(30) NULL,
    CUSTCODE varchar(20) NULL,
    CUSTNAME varchar(150) NULL,
    MPNO varchar(20) NULL,
    CHECKNO varchar(50) NULL,
    BANK_CODE varchar(20) NULL,
    BRANCH varchar(100) NULL,
    CHECKDATE datetime NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    ADJNO varchar(20) NULL,
    REMARKS varchar(255) NULL,
    DEPOSIT_REFERENCE varchar(30) NULL,
    POSTINGL char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE INVOICE_ADJ (
    INVADJNO varchar(30) NOT NULL,
    NUM int NULL,
    ADJDATE datetime NULL,
    ADJ_TYPE varchar(20) NULL,
    DOCNO varchar(50) NULL,
    CUSTCODE varchar(20) NULL,
    CUSTNAME varchar(150) NULL,
    INVOICE varchar(30) NULL,
    ADJNO varchar(20) NULL,
    DESCRIPT varchar(100) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    POSTINGL char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE RETURNS (
    INVOICE varchar(30) NOT NULL,
    NUM bigint NULL,
    INVDATE datetime NULL,
    RETURNDATE datetime NULL,
    CUSTCODE varchar(20) NULL,
    CUSTNAME varchar(150) NULL,
    RECEIVEBY varchar(100) NULL,
    SMCODE varchar(20) NULL,
    RSNO varchar(30) NULL,
    RSDATE datetime NULL,
    DRIVERCODE varchar(20) NULL,
    HELPER varchar(100) NULL,
    RMSNO varchar(30) NULL,
    RMSDATE datetime NULL,
    DOCNO varchar(50) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    TYPE varchar(20) NULL,
    UNIT_PRICE float NULL DEFAULT 0,
    TOT_PRICE decimal(18,2) NULL DEFAULT 0,
    UNIT_USE varchar(20) NULL,
    COST_USE float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    M_FL varchar(20) NULL,
    COST_FL float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    M_LS varchar(20) NULL,
    COST_LS float NULL DEFAULT 0,
    SM1 float NULL DEFAULT 0, SM2 float NULL DEFAULT 0, SM3 float NULL DEFAULT 0, SM4 float NULL DEFAULT 0,
    SCHEME1 float NULL DEFAULT 0, SCHEME2 float NULL DEFAULT 0, SCHEME3 float NULL DEFAULT 0, SCHEME4 float NULL DEFAULT 0,
    LSCH1 float NULL DEFAULT 0, LSCH2 float NULL DEFAULT 0, LSCH3 float NULL DEFAULT 0, LSCH4 float NULL DEFAULT 0,
    UMUSE varchar(20) NULL,
    TOT_UC decimal(18,2) NULL DEFAULT 0,
    REMARK varchar(255) NULL,
    CMDISC float NULL DEFAULT 0,
    USED_PRICE float NULL DEFAULT 0,
    PS_USE float NULL DEFAULT 0,
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    POSTED char(1) NOT NULL DEFAULT '0',
    PDATE datetime NULL,
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    CHECKBY varchar(100) NULL,
    APPROVEBY varchar(100) NULL,
    HREMARK varchar(255) NULL,
    INVTSTATUS char(1) NULL DEFAULT '0',
    LOTNO varchar(50) NULL,
    DATEEXPIRE datetime NULL
)
GO
CREATE TABLE RETURN_INVOICE (
    IDNO varchar(30) NOT NULL,
    NUM int NULL,
    TRANSDATE datetime NULL,
    DRIVERCODE varchar(20) NULL,
    HELPER varchar(100) NULL,
    RETURNDATE datetime NULL,
    INVOICE varchar(30) NULL,
    INVDATE datetime NULL,
    DELDATE datetime NULL,
    SM varchar(20) NULL,
    CUSTCODE varchar(20) NULL,
    NETAMOUNT decimal(18,2) NULL DEFAULT 0,
    DISCOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    REASON varchar(20) NULL,
    STATUS varchar(20) NULL DEFAULT '',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    POSTED char(1) NOT NULL DEFAULT '0',
    PDATE datetime NULL,
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL
)
GO
CREATE TABLE EXPORT_SALES (
    BRANCHCODE varchar(20) NULL,
    INVOICE varchar(30) NULL,
    INVDATE datetime NULL,
    SMCODE varchar(20) NULL,
    CUSTCODE varchar(20) NULL,
    TERMS varchar(20) NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL,
    PCS float NULL,
    QTYLOOSE float NULL,
    COST_FL float NULL,
    COST_LS float NULL,
    AMT_DISC float NULL,
    TOT_PRICE float NULL,
    POSTED bit NULL,
    LOADED bit NULL,
    LSNO varchar(30) NULL,
    LOADDATE datetime NULL
)
GO
CREATE TABLE EXPORT_SALES_TEMP (
    BRANCHCODE varchar(20) NULL,
    INVOICE varchar(30) NULL,
    INVDATE datetime NULL,
    SMCODE varchar(20) NULL,
    CUSTCODE varchar(20) NULL,
    TERMS varchar(20) NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL,
    PCS float NULL,
    QTYLOOSE float NULL,
    COST_FL float NULL,
    COST_LS float NULL,
    AMT_DISC float NULL,
    TOT_PRICE float NULL,
    POSTED bit NULL,
    LOADED bit NULL,
    LSNO varchar(30) NULL,
    LOADDATE datetime NULL
)
GO

-- Warehouse: receiving, spoilage, debit memos, stock movements, counts
CREATE TABLE RECEIVING (
    INVOICE varchar(30) NOT NULL,
    NUM int NULL,
    INVDATE datetime NULL,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    ADDRESS varchar(255) NULL,
    TERM varchar(20) NULL,
    SONO varchar(30) NULL,
    SODATE datetime NULL,
    PONO varchar(30) NULL,
    PODATE datetime NULL,
    EXTDOCNO varchar(50) NULL,
    RECEIVING_TYPE varchar(20) NULL,
    LOCATION varchar(20) NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    COST_FL float NULL DEFAULT 0,
    COST_LS float NULL DEFAULT 0,
    TOT_COST decimal(18,2) NULL DEFAULT 0,
    LOTNO varchar(50) NULL,
    DATEEXPIRE datetime NULL,
    POSTED char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    UPDATE_USERID varchar(20) NULL,
    UPDATE_USERNAME varchar(100) NULL,
    UPDATE_DATE datetime NULL,
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE SPOILAGE (
    INVOICE varchar(30) NOT NULL PRIMARY KEY,
    FORMNO varchar(30) NULL,
    PREPAREDBY varchar(100) NULL,
    RECEIVEBY varchar(100) NULL,
    FORMDATE datetime NULL,
    SPOILAGEDATE datetime NULL,
    EXTDOCNO varchar(50) NULL,
    REMARKS varchar(255) NULL,
    POSTED char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    UPDATE_USERID varchar(20) NULL,
    UPDATE_USERNAME varchar(100) NULL,
    UPDATE_DATE datetime NULL,
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE SPOILAGE_ITEM (
    INVOICE varchar(30) NOT NULL,
    NUM int NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    COST_FL float NULL DEFAULT 0,
    COST_LS float NULL DEFAULT 0,
    TOT_COST decimal(18,2) NULL DEFAULT 0,
    LOTNO varchar(50) NULL,
    DATEEXPIRE datetime NULL,
    REMARKS varchar(255) NULL
)
GO
CREATE TABLE DM (
    INVOICE varchar(30) NOT NULL PRIMARY KEY,
    DMNO varchar(30) NULL,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    PREPAREDBY varchar(100) NULL,
    STOCK_TYPE varchar(20) NULL,
    DMDATE datetime NULL,
    DMTYPE varchar(20) NULL,
    DISPOSEDATE datetime NULL,
    EXTDOCNO varchar(50) NULL,
    CHECKBY varchar(100) NULL,
    APPROVEBY varchar(100) NULL,
    HREMARK varchar(255) NULL,
    DISCOUNT float NULL DEFAULT 0,
    POSTED char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CUSERNAME varchar(100) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    UPDATE_USERID varchar(20) NULL,
    UPDATE_USERNAME varchar(100) NULL,
    UPDATE_DATE datetime NULL,
    PUSERID varchar(20) NULL,
    PUSERNAME varchar(100) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE DM_ITEM (
    INVOICE varchar(30) NOT NULL,
    NUM int NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    QTYCASE float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    COST_FL float NULL DEFAULT 0,
    COST_LS float NULL DEFAULT 0,
    TOT_COST decimal(18,2) NULL DEFAULT 0,
    LOTNO varchar(50) NULL,
    DATEEXPIRE datetime NULL,
    REMARKS varchar(255) NULL
)
GO
CREATE TABLE STOCK_TRANSFER (
    REFERENCE varchar(30) NOT NULL PRIMARY KEY,
    TRANSFER_DATE datetime NULL,
    FROM_LOCATION varchar(20) NULL,
    TO_LOCATION varchar(20) NULL,
    STOCK_TYPE varchar(20) NULL,
    REMARKS varchar(255) NULL,
    POSTED char(1) NOT NULL DEFAULT '0',
    CUSERID varchar(20) NULL,
    CDATE datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE STOCK_TRANSFER_ITEM (
    REFERENCE varchar(30) NOT NULL,
    NUM int NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    [CASE] float NULL DEFAULT 0,
    PCS float NULL DEFAULT 0,
    QTYLOOSE float NULL DEFAULT 0,
    QTY float NULL DEFAULT 0
)
GO
CREATE TABLE STOCKLEDGER (
    ID int IDENTITY(1,1) PRIMARY KEY,
    PCODE varchar(20) NOT NULL,
    TRANSDATE datetime NULL,
    MODULE varchar(30) NULL,
    REFERENCE varchar(30) NULL,
    STOCK_TYPE varchar(20) NULL,
    LOCATION varchar(20) NULL,
    QTY float NULL DEFAULT 0,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE INVENTORY_ADJUSTMENT (
    ID int IDENTITY(1,1) PRIMARY KEY,
    PCODE varchar(20) NOT NULL,
    PNAME varchar(150) NULL,
    SPCODE varchar(20) NULL,
    GOOD float NULL DEFAULT 0,
    BAD float NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE INVENTORY_SCHEDULE (
    ID int IDENTITY(1,1) PRIMARY KEY,
    START_DATE datetime NULL,
    END_DATE datetime NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE INVENTORY_COUNT (
    REFERENCE varchar(30) NOT NULL,
    NUM int NULL,
    COUNT_DATE datetime NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    LOCATION varchar(20) NULL,
    GOOD float NULL DEFAULT 0,
    BAD float NULL DEFAULT 0,
    POSTED char(1) NOT NULL DEFAULT '0',
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    PUSERID varchar(20) NULL,
    PDATE datetime NULL
)
GO
CREATE TABLE STOCK_CHECK (
    REFERENCE varchar(30) NOT NULL,
    NUM int NULL,
    CHECK_DATE datetime NULL,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    LOCATION varchar(20) NULL,
    SYSTEM_GOOD float NULL DEFAULT 0,
    SYSTEM_BAD float NULL DEFAULT 0,
    PHYSICAL_GOOD float NULL DEFAULT 0,
    PHYSICAL_BAD float NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO

-- Purchasing, purchase book, supplier adjustments, replenishment
CREATE TABLE PURCHASES (
    INVOICE varchar(30) NOT NULL PRIMARY KEY,
    INVDATE datetime NULL,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    TERMS varchar(20) NULL,
    SALESMAN varchar(100) NULL,
    BILL_TO varchar(20) NULL,
    DELIVERY_DATE datetime NULL,
    REMARKS varchar(255) NULL,
    DISCOUNT1 float NULL DEFAULT 0,
    DISCOUNT2 float NULL DEFAULT 0,
    DISCOUNT3 float NULL DEFAULT 0,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL,
    POSTED bit NULL DEFAULT 0,
    CHECKED_BY varchar(100) NULL,
    APPROVED_BY varchar(100) NULL,
    POST_REMARKS varchar(255) NULL,
    POSTED_BY varchar(20) NULL,
    POSTED_DATE datetime NULL
)
GO
CREATE TABLE PURCHASES_ITEM (
    INVOICE varchar(30) NOT NULL,
    NUM int NULL,
    [CASE] int NULL DEFAULT 0,
    PCS int NULL DEFAULT 0,
    PCODE varchar(20) NULL,
    PNAME varchar(150) NULL,
    M_FL varchar(20) NULL,
    M_LS varchar(20) NULL,
    COST_LS float NULL DEFAULT 0,
    COST_FL float NULL DEFAULT 0,
    QTYLOOSE int NULL DEFAULT 0,
    UM_USE varchar(20) NULL,
    COST_USE float NULL DEFAULT 0,
    TOT_UC float NULL DEFAULT 0,
    DISCOUNT1 float NULL DEFAULT 0,
    DISCOUNT2 float NULL DEFAULT 0,
    DISCOUNT3 float NULL DEFAULT 0,
    NET float NULL DEFAULT 0
)
GO
CREATE TABLE PURCHASE_BOOK (
    REFERENCE_NO varchar(30) NOT NULL PRIMARY KEY,
    INVDATE datetime NULL,
    RECEIVING_NO varchar(30) NULL,
    RECEIVING_DATE datetime NULL,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    TERMS varchar(20) NULL,
    DAYS int NULL DEFAULT 0,
    SP_INVOICE varchar(50) NULL,
    SP_INVOICE_DATE datetime NULL,
    DUE_DATE datetime NULL,
    DELIVER_TO varchar(20) NULL,
    PONO varchar(30) NULL,
    PODATE datetime NULL,
    REMARKS varchar(255) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    DISCOUNT_TOTAL decimal(18,2) NULL DEFAULT 0,
    ADDITIONAL_DISCOUNT float NULL DEFAULT 0,
    ADDITIONAL_DISCOUNT_AMOUNT decimal(18,2) NULL DEFAULT 0,
    EWT decimal(18,2) NULL DEFAULT 0,
    PAYABLE decimal(18,2) NULL DEFAULT 0,
    POSTED bit NOT NULL DEFAULT 0,
    POST_BATCH varchar(30) NULL,
    POSTED_BY varchar(20) NULL,
    POSTED_DATE datetime NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE PURCHASE_BOOK_DISCOUNT (
    REFERENCE_NO varchar(30) NOT NULL,
    NUM int NULL,
    CODE varchar(20) NULL,
    DESCRIPTION varchar(100) NULL,
    RATE float NULL DEFAULT 0,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SUPPLIER_ADJUSTMENTS_TYPE (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL,
    CATEGORY varchar(30) NULL,
    USER_ID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE SUPPLIER_ADJUSTMENTS (
    REFERENCE_NO varchar(30) NOT NULL,
    NUM int NULL,
    INVDATE datetime NULL,
    SOURCE varchar(30) NULL,
    RECORD_ID varchar(50) NULL,
    RECORD_DATE datetime NULL,
    SPCODE varchar(20) NULL,
    ADJUSTMENT_TYPE varchar(20) NULL,
    ADJUSTMENT_CODE varchar(20) NULL,
    ADJUSTMENT_NAME varchar(100) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    DOC_NUMBER varchar(50) NULL,
    DOC_DATE datetime NULL,
    FORCE_INCLUDE bit NOT NULL DEFAULT 0,
    VOUCHER_NO varchar(30) NULL,
    POSTED bit NOT NULL DEFAULT 0,
    POSTED_BY varchar(20) NULL,
    POSTED_DATE datetime NULL,
    USER_ID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE REPLENISHMENT (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NAME varchar(100) NULL,
    INV_DATE datetime NULL,
    SPCODE varchar(20) NULL,
    BASE_ON varchar(30) NULL,
    NUMBER_OF_MONTHS int NULL DEFAULT 0,
    START_DATE datetime NULL,
    END_DATE datetime NULL,
    PROJECTION float NULL DEFAULT 0,
    BUFFER_OVERRIDE float NULL DEFAULT 0,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE REPLENISHMENT_ITEM (
    ID int IDENTITY(1,1) PRIMARY KEY,
    REPLENISHMENT_ID int NOT NULL,
    NUM int NULL,
    CODE varchar(20) NULL,
    DESCRIPTION varchar(150) NULL,
    COST float NULL DEFAULT 0,
    PRICE float NULL DEFAULT 0,
    PACKAGING int NULL DEFAULT 0,
    BUFFER float NULL DEFAULT 0,
    ACTUAL_INVENTORY float NULL DEFAULT 0,
    INVENTORY float NULL DEFAULT 0,
    DISCREPANCY float NULL DEFAULT 0,
    OFFTAKE_AVE float NULL DEFAULT 0,
    SUGGESTED_PO int NULL DEFAULT 0
)
GO

-- Payments: check vouchers, disbursements, deposits
CREATE TABLE VOUCHER_CANCEL_REASON (
    CODE varchar(20) NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE VOUCHER (
    REFERENCE_NO varchar(30) NOT NULL PRIMARY KEY,
    INVDATE datetime NULL,
    PAYEE_CODE varchar(20) NULL,
    PAYEE_NAME varchar(150) NULL,
    BANK_CODE varchar(20) NULL,
    CHECK_NO varchar(50) NULL,
    CHECK_DATE datetime NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    ADJUSTMENTS_CREDIT decimal(18,2) NULL DEFAULT 0,
    ADJUSTMENTS_DEBIT decimal(18,2) NULL DEFAULT 0,
    PAYABLE decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    STATUS varchar(20) NULL DEFAULT 'OPEN',
    POSTED bit NOT NULL DEFAULT 0,
    POSTED_CHECK_BY varchar(20) NULL,
    POSTED_APPROVED_BY varchar(20) NULL,
    POSTED_REMARKS varchar(255) NULL,
    POSTED_BY varchar(20) NULL,
    POSTED_DATE datetime NULL,
    SIGNED_BY varchar(100) NULL,
    SIGNED_REMARKS varchar(255) NULL,
    SIGNED_DATE datetime NULL,
    RELEASED_BY varchar(100) NULL,
    RECEIVED_BY varchar(100) NULL,
    RELEASE_REMARKS varchar(255) NULL,
    RELEASE_DATE datetime NULL,
    CANCEL_REASON varchar(20) NULL,
    CANCEL_REMARKS varchar(255) NULL,
    CANCEL_APPROVED_BY varchar(20) NULL,
    CANCELLED_BY varchar(20) NULL,
    CANCEL_DATE datetime NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE VOUCHER_INVOICE (
    VOUCHER_NO varchar(30) NOT NULL,
    NUM int NULL,
    PURCHASE_BOOK_NO varchar(30) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE VOUCHER_ADJUSTMENT (
    VOUCHER_NO varchar(30) NOT NULL,
    NUM int NULL,
    ADJUSTMENT_REC_ID varchar(50) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL,
    USERID varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE()
)
GO
CREATE TABLE ACT_DISBURSEMENT (
    REFERENCE varchar(30) NOT NULL PRIMARY KEY,
    SPCODE varchar(20) NULL,
    SPNAME varchar(150) NULL,
    TRANSACTION_DATE datetime NULL,
    BANK_ID varchar(20) NULL,
    CHECK_NUMBER varchar(50) NULL,
    CHECK_DATE datetime NULL,
    NOTE varchar(255) NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    STATUS varchar(20) NULL DEFAULT 'OPEN',
    SIGNED_BY varchar(20) NULL,
    SIGNED_DATE datetime NULL,
    RELEASED_BY varchar(20) NULL,
    RELEASED_DATE datetime NULL,
    CANCEL_REASON varchar(20) NULL,
    CANCELLED_BY varchar(20) NULL,
    CANCEL_DATE datetime NULL,
    ARCHIVED bit NOT NULL DEFAULT 0,
    ARCHIVED_BY varchar(20) NULL,
    ARCHIVED_DATE datetime NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE DEPOSIT (
    REFERENCE varchar(30) NOT NULL PRIMARY KEY,
    TRANSACTION_DATE datetime NULL,
    DEPOSIT_DATE datetime NULL,
    DEPOSIT_BANK_CODE varchar(20) NULL,
    REMARKS varchar(255) NULL,
    DEPOSIT_FORM varchar(100) NULL,
    POSTED bit NULL DEFAULT 0,
    POSTED_BY varchar(20) NULL,
    POSTED_DATE datetime NULL,
    CREATED_BY varchar(20) NULL,
    DATE_CREATED datetime NULL DEFAULT GETDATE(),
    MODIFIED_BY varchar(20) NULL,
    DATE_MODIFIED datetime NULL
)
GO
CREATE TABLE DEPOSIT_DETAIL (
    REFERENCE varchar(30) NOT NULL,
    NUM int NULL,
    BANK_CODE varchar(20) NULL,
    BRANCH varchar(100) NULL,
    CHECK_NUMBER varchar(50) NULL,
    CHECK_DATE datetime NULL,
    AMOUNT decimal(18,2) NULL DEFAULT 0,
    REMARKS varchar(255) NULL
)
GO
-- Sales invoices flattened to one row per item (frmExportData counts it; exportselect reads it).
CREATE VIEW SALESINVOICE_FLAT AS
SELECT (SELECT MAX(BRANCHCODE) FROM BRANCH) AS BRANCHCODE, H.INVOICE, H.INVDATE, H.SMCODE, H.CUSTCODE, H.TERM AS TERMS,
       I.PCODE, I.PNAME, I.[CASE], I.PCS, I.QTYLOOSE, I.COST_FL, I.COST_LS, I.AMT_DISC, I.TOT_PRICE,
       H.POSTED, H.LOADED, L.LSNO, L.LOADDATE
FROM SI_HEAD H
JOIN SI_ITEM I ON I.INVOICE = H.INVOICE
LEFT JOIN LS_HEAD L ON L.INVOICE = H.INVOICE
GO
-- An invoice with its receivable and loading, as the manual update screen reads it (frmManualInvoice).
CREATE VIEW MANUAL_FLAT AS
SELECT H.INVOICE, H.SMCODE, H.CUSTCODE, H.TERM, H.INVDATE, COALESCE(L.LOADDATE, M.LOADDATE) AS LOADDATE, M.BALANCE,
       M.ADJUSTMENT, M.DEDUCTION, M.CASHCOLLECTION, M.CHECKCOLLECTION, H.NETSALE
FROM SI_HEAD H
JOIN ACC_MASTER_INVOICE M ON M.INVOICE = H.INVOICE
LEFT JOIN LS_HEAD L ON L.INVOICE = H.INVOICE
GO
