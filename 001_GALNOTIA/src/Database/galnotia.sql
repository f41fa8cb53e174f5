-- The station database of the POS and the back office: its tables, in the column order that the
-- positional INSERTs need, the settings rows that the programs read without a check, and the expense
-- categories that FormExpense offers (it takes no typed one): one for each of its types.
-- Run on master (the installer's database step, the tests); batches are separated by GO.
CREATE DATABASE galnotia
GO
USE galnotia
GO
CREATE TABLE tblCONFIG (TYPE nvarchar(50) NOT NULL PRIMARY KEY, VALUE nvarchar(400) NULL);
CREATE TABLE tblSTATION (STATION_NAME nvarchar(50) NOT NULL PRIMARY KEY, PPC_CLIENT_ID nvarchar(20) NULL, PPC_USER_PW nvarchar(50) NULL);
CREATE TABLE tblEMPLOYEE (USERID nvarchar(10) NOT NULL PRIMARY KEY, FNAME nvarchar(50) NULL, LNAME nvarchar(50) NULL,
    POSITION nvarchar(20) NULL, CANOPENDRAWER nvarchar(5) NULL, STREET nvarchar(100) NULL, CITY nvarchar(50) NULL,
    STATE nvarchar(20) NULL, SOCIAL nvarchar(20) NULL, PHONE nvarchar(20) NULL, EMAIL nvarchar(100) NULL,
    MARITAL nvarchar(10) NULL, NUMOFDEPT int NULL, ALLOWANCE int NULL, HOURLYPAID nvarchar(3) NULL,
    HOURWAGE decimal(8,2) NULL, DAYEND datetime NULL, ENDREASON nvarchar(100) NULL, EMPSTATE nvarchar(20) NULL,
    NOTIFY nvarchar(20) NULL);
CREATE TABLE tblTIMECARD (USERID nvarchar(10) NOT NULL, ACTION nvarchar(3) NOT NULL, TIME datetime NOT NULL, HOURS decimal(8,2) NULL);
CREATE TABLE tblSHIFT (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, EMPID nvarchar(10) NULL, TIMEOPEN datetime NULL,
    TIMECLOSE datetime NULL, DAYCLOSED datetime NULL, STATION_NAME nvarchar(50) NULL, STARTCASH money NULL);
CREATE TABLE tblTX (TXNUM int IDENTITY(1,1) NOT NULL PRIMARY KEY, GTXTIME datetime NULL, GID int NULL, DPMTNUM tinyint NULL,
    ITEMNAME nvarchar(100) NULL, COUNT smallint NULL, PRICE money NULL, TAX money NULL, EMPID nvarchar(10) NULL,
    STATE nvarchar(20) NULL, REASON nvarchar(100) NULL, STATION_NAME nvarchar(50) NULL, BARCODE nvarchar(50) NULL);
CREATE TABLE tblTXPOOL (TXNUM int NULL, GTXTIME datetime NULL, GID int NULL, DPMTNUM tinyint NULL, ITEMNAME nvarchar(100) NULL,
    COUNT smallint NULL, PRICE money NULL, TAX money NULL, EMPID nvarchar(10) NULL, STATE nvarchar(20) NULL,
    REASON nvarchar(100) NULL, STATION_NAME nvarchar(50) NULL);
CREATE TABLE tblPAYMENT (GTXTIME datetime NULL, STATION nvarchar(50) NULL, GID int NULL, PAYTYPE nvarchar(50) NULL,
    AMOUNT money NULL, TROUTD bigint NULL, REFERENCE nvarchar(50) NULL, ACCOUNT nvarchar(20) NULL,
    CARDHOLDER nvarchar(100) NULL, AUTHCODE nvarchar(20) NULL, CASHBACK money NULL, FS_BALANCE money NULL,
    CB_BALANCE money NULL);
CREATE TABLE tblBATCH (INVOICE int IDENTITY(1,1) NOT NULL PRIMARY KEY, TROUTD bigint NULL, PAYTYPE nvarchar(50) NULL,
    ACCOUNT nvarchar(20) NULL, AMOUNT money NULL, AUTHCODE nvarchar(20) NULL, GTXTIME datetime NULL,
    STATE nvarchar(20) NULL, STATION nvarchar(50) NULL);
CREATE TABLE tblDEPARTMENT (DPMTNUM int IDENTITY(1,1) NOT NULL PRIMARY KEY, DPMTNAME nvarchar(50) NULL,
    PRINTERNAME nvarchar(50) NULL, TAXRATE decimal(6,3) NULL, EBT tinyint NULL);
CREATE TABLE tblITEM (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, NAME nvarchar(50) NULL, PRICE decimal(10,2) NULL,
    FORPRICE decimal(10,2) NULL, DPMTNUM int NULL, COST decimal(10,3) NULL, BARCODE nvarchar(50) NULL,
    CASECODE nvarchar(50) NULL, COUNT int NULL, CASECOUNT int NULL, RESERVED int NULL);
CREATE TABLE tblRECEIPTLINE (LINENAME nvarchar(10) NOT NULL PRIMARY KEY, MESSAGE nvarchar(400) NULL);
CREATE TABLE tblEXPENSE (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, TYPE nvarchar(20) NULL, CATEGORY nvarchar(50) NULL,
    TITLE nvarchar(100) NULL, DATE datetime NULL, AMOUNT money NULL, PAIDBY nvarchar(20) NULL, STATION nvarchar(50) NULL,
    ISPAYOUT nvarchar(3) NULL, INVOICENUM nvarchar(50) NULL, CHECKNUM nvarchar(50) NULL, CARDNAME nvarchar(50) NULL);
CREATE TABLE tblEXPENSECATEGORY (CATEGORY nvarchar(50) NOT NULL, TYPE nvarchar(20) NOT NULL);
CREATE TABLE tblPAYROLL (EMPID nvarchar(10) NULL, DATE datetime NULL, WAGE money NULL, NETPAY money NULL);
CREATE TABLE tblGIFT (ID nvarchar(20) NOT NULL PRIMARY KEY, BALANCE money NULL, EMAIL nvarchar(100) NULL);
CREATE TABLE tblCOUPON (DATE datetime NULL, AMOUNT money NULL);
CREATE TABLE tblACTIVATION (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, NAME nvarchar(50) NULL, TIME datetime NULL);
CREATE TABLE tblFUEL (GRADE nvarchar(20) NULL, GALLON decimal(10,3) NULL, DATE datetime NULL);
CREATE TABLE tblSTICK (INCH decimal(6,2) NULL, GALLON_A decimal(10,2) NULL, GALLON_B decimal(10,2) NULL);
CREATE TABLE tblREASON (REASON nvarchar(100) NOT NULL);
CREATE TABLE tblFUELACCOUNT (NAME nvarchar(100) NOT NULL);
GO
INSERT INTO tblCONFIG VALUES ('COMPANY_NAME', ''), ('ADDRESS', ''), ('CITY', ''), ('STATE', ''), ('ZIP', ''),
    ('PHONE_NUMBER', ''), ('FAX_NUMBER', ''), ('WEB_SITE', ''), ('SOCIAL_RATE', '6.2'), ('MEDICARE_RATE', '1.45'),
    ('COUNT_CUT', '0'), ('MINGALLON', '0'), ('CASHFUELDC', '0'), ('TX_FEE_CREDIT', '0'), ('TX_RATE_CREDIT', '0'),
    ('TX_FEE_DEBIT', '0'), ('TX_RATE_DEBIT', '0'), ('ATM_FEE_1', '0'), ('ATM_FEE_2', '0'), ('CK_CASH_FEE', '0'),
    ('CK_CASH_RATE', '0'), ('ENABLE_PPC', 'false'), ('ACCEPTS_CHECKS', 'false'), ('ACCEPTS_EBTFS', 'false'),
    ('ACCEPTS_EBTCB', 'false'), ('PRICE_INPUT', 'false'), ('RECEIPT_ON', 'true'), ('REPORT_MAIL_ADDRESS', NULL),
    ('REPORT_MAIL_PASSWORD', NULL), ('UNIT_OF_WEIGHT', 'POUND'), ('NUMBER_OF_LICENSES', '1'), ('PID', NULL),
    ('UNLEADED', '0.000'), ('MIDGRADE', '0.000'), ('PREMIUM', '0.000'), ('DIESEL', '0.000'), ('GIFT_REWARD', '0.00'),
    ('LOGO_FILE', NULL), ('PAYWARE_END_POINT', 'net.tcp://localhost:31405/PAYwarePC'), ('PAYWARE_PORT', '31405'),
    ('PAYWARE_ADMIN_PASS', NULL), ('SMTP', 'localhost'), ('SMTP_PORT', '25'), ('ENABLE_SSL', 'false');
INSERT INTO tblRECEIPTLINE VALUES ('H1', ''), ('H2', ''), ('H3', ''), ('H4', ''), ('H5', ''), ('H6', ''),
    ('F1', ''), ('F2', ''), ('F3', ''), ('F4', ''), ('F5', ''), ('F6', '');
INSERT INTO tblEXPENSECATEGORY VALUES ('PAYROLL EXPENSES', 'EXPENSES'), ('PURCHASES', 'COST OF GOODS SOLD'),
    ('SALES TAX', 'TAXES');
GO
