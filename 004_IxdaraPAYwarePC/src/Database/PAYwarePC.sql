-- The payment database of the library's table adapters (Tasks, COMMERCIAL_L3_HEADER_T,
-- COMMERCIAL_L3_LINE_T). Run on master; batches are separated by GO.
CREATE DATABASE PAYwarePC
GO
USE PAYwarePC
GO
CREATE TABLE dbo.Tasks (TaskID int IDENTITY(1,1) NOT NULL, AllProperties varbinary(max) NOT NULL,
    StartDateTime datetime NOT NULL, EndDateTime datetime NOT NULL, Name char(200) NULL, TaskType char(200) NULL,
    NextExecute datetime NOT NULL, PreviousExecute datetime NULL, AssemblyPath char(200) NOT NULL,
    Parameters char(25) NOT NULL, Status char(25) NOT NULL, Expires datetime NOT NULL,
    RecurrenceID uniqueidentifier NULL, Recurrence varbinary(max) NULL);
CREATE TABLE dbo.COMMERCIAL_L3_HEADER_T (TROUTD int NOT NULL PRIMARY KEY, TYPE nvarchar(4) NULL, FREIGHT_AMOUNT money NULL,
    DUTY_AMOUNT money NULL, SHIP_FROM_ZIP_CODE nvarchar(50) NULL, DEST_ZIP_CODE nvarchar(50) NULL,
    DEST_COUNTRY_CODE nvarchar(3) NULL, ALT_TAX_AMOUNT money NULL, ALT_TAX_ID nchar(50) NULL, TAX_IND nchar(1) NULL,
    CUST_VAT_REG_NUM nvarchar(50) NULL, SUMM_COMM_CODE nvarchar(50) NULL, DISCOUNT_AMOUNT money NULL,
    VAT_INVOICE_REF nvarchar(50) NULL, ORDER_DATE nvarchar(8) NULL, VAT_AMOUNT money NULL, VAT_RATE money NULL);
CREATE TABLE dbo.COMMERCIAL_L3_LINE_T (TROUTD int NOT NULL, ITEM_SEQ_NUM int NOT NULL, ITEM_DESC nvarchar(50) NULL,
    ITEM_PROD_CODE nvarchar(50) NULL, ITEM_QUANTITY money NULL, ITEM_UOM nvarchar(50) NULL, ITEM_TAX_TYPE nvarchar(50) NULL,
    ITEM_TAX_RATE money NULL, ITEM_TAX_AMOUNT money NULL, ITEM_DISCOUNT_IND nchar(1) NULL, ITEM_TAX_IND nchar(1) NULL,
    ITEM_AMOUNT money NULL, ITEM_DISCOUNT_AMOUNT money NULL, ITEM_COMM_CODE nvarchar(50) NULL, ITEM_UNIT_COST money NULL,
    PRIMARY KEY (TROUTD, ITEM_SEQ_NUM));
GO
