-- The item pool shared by the stations (ClassUtility's connection): items and departments, in the
-- column order of the positional INSERTs. Run on master; batches are separated by GO.
CREATE DATABASE pool
GO
USE pool
GO
CREATE TABLE tblDEPARTMENT (DPMTNUM int IDENTITY(1,1) NOT NULL PRIMARY KEY, DPMTNAME nvarchar(50) NULL,
    PRINTERNAME nvarchar(50) NULL, TAXRATE decimal(6,3) NULL, EBT tinyint NULL);
CREATE TABLE tblITEM (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, NAME nvarchar(50) NULL, PRICE decimal(10,2) NULL,
    FORPRICE decimal(10,2) NULL, DPMTNUM int NULL, COST decimal(10,3) NULL, BARCODE nvarchar(50) NULL,
    CASECODE nvarchar(50) NULL, COUNT int NULL, CASECOUNT int NULL, RESERVED int NULL);
GO
