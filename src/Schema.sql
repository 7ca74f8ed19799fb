-- Purchase Order System database (SQL Server). Creates the tables, the stored procedure and the
-- rows that the program needs before its first login.
CREATE TABLE [UserMaster] (
    [UserId] int IDENTITY(1,1) PRIMARY KEY,
    [UserCode] varchar(20) NOT NULL,
    [UserPass] varchar(50) NULL,
    [UserName] varchar(100) NULL,
    [UserLevel] varchar(1) NULL,
    [UserIsValid] varchar(1) NULL,
    [UserCreateBy] varchar(20) NULL,
    [UserCreateDate] datetime NULL,
    [UserLastUpdateBy] varchar(20) NULL,
    [UserLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [StockGroup] (
    [StockGroupId] int IDENTITY(1,1) PRIMARY KEY,
    [StockGroupCode] varchar(20) NOT NULL,
    [StockGroupDesc] varchar(100) NULL,
    [StockGroupDesc1] varchar(100) NULL,
    [StockGroupIsValid] varchar(1) NULL,
    [StockGroupCreateBy] varchar(20) NULL,
    [StockGroupCreateDate] datetime NULL,
    [StockGroupLastUpdateBy] varchar(20) NULL,
    [StockGroupLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [StockCategory] (
    [StockCategoryId] int IDENTITY(1,1) PRIMARY KEY,
    [StockCategoryCode] varchar(20) NOT NULL,
    [StockCategoryDesc] varchar(100) NULL,
    [StockCategoryDesc1] varchar(100) NULL,
    [StockCategoryIsValid] varchar(1) NULL,
    [StockCategoryCreateBy] varchar(20) NULL,
    [StockCategoryCreateDate] datetime NULL,
    [StockCategoryLastUpdateBy] varchar(20) NULL,
    [StockCategoryLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [StockMaster] (
    [StockId] int IDENTITY(1,1) PRIMARY KEY,
    [StockCode] varchar(30) NOT NULL,
    [StockDesc] varchar(100) NULL,
    [StockDesc1] varchar(100) NULL,
    [StockGroup] varchar(20) NULL,
    [StockCategory] varchar(20) NULL,
    [StockBarcode] varchar(50) NULL,
    [StockUOM] varchar(20) NULL,
    [StockUnitPrice] varchar(20) NULL,
    [StockLastUnitPrice] varchar(20) NULL,
    [StockLastUnitPriceDate] datetime NULL,
    [StockLastUnitPricePONo] varchar(20) NULL,
    [StockLength] varchar(20) NULL,
    [StockWidth] varchar(20) NULL,
    [StockHeight] varchar(20) NULL,
    [StockWeight] varchar(20) NULL,
    [StockM3] varchar(20) NULL,
    [StockQtyInCtn] varchar(20) NULL,
    [StockImage] image NULL,
    [StockRemark1] varchar(200) NULL,
    [StockRemark2] varchar(200) NULL,
    [StockIsValid] varchar(1) NULL,
    [StockCreateBy] varchar(20) NULL,
    [StockCreateDate] datetime NULL,
    [StockLastUpdateBy] varchar(20) NULL,
    [StockLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [StockUOM] (
    [StockUOMId] int IDENTITY(1,1) PRIMARY KEY,
    [StockUOMStockCode] varchar(30) NOT NULL,
    [StockUOMCode] varchar(20) NOT NULL,
    [StockUOMRate] varchar(20) NULL,
    [StockUOMCostPrice] varchar(20) NULL,
    [StockUOMPrice] varchar(20) NULL,
    [StockUOMMinSellPrice] varchar(20) NULL,
    [StockUOMRemark1] varchar(200) NULL,
    [StockUOMCreateBy] varchar(20) NULL,
    [StockUOMCreateDate] datetime NULL,
    [StockUOMLastUpdateBy] varchar(20) NULL,
    [StockUOMLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [StockVendor] (
    [StockVendorId] int IDENTITY(1,1) PRIMARY KEY,
    [StockVendorStockCode] varchar(30) NOT NULL,
    [StockVendorVendorCode] varchar(20) NULL,
    [StockVendorUOM] varchar(20) NULL,
    [StockVendorUnitPrice] varchar(20) NULL,
    [StockVendorCreateBy] varchar(20) NULL,
    [StockVendorCreateDate] datetime NULL,
    [StockVendorLastUpdateBy] varchar(20) NULL,
    [StockVendorLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [VendorGroup] (
    [VendorGroupId] int IDENTITY(1,1) PRIMARY KEY,
    [VendorGroupCode] varchar(20) NOT NULL,
    [VendorGroupDesc] varchar(100) NULL,
    [VendorGroupDesc1] varchar(100) NULL,
    [VendorGroupIsValid] varchar(1) NULL,
    [VendorGroupCreateBy] varchar(20) NULL,
    [VendorGroupCreateDate] datetime NULL,
    [VendorGroupLastUpdateBy] varchar(20) NULL,
    [VendorGroupLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [VendorMaster] (
    [VendorId] int IDENTITY(1,1) PRIMARY KEY,
    [VendorCode] varchar(20) NOT NULL,
    [VendorDesc] varchar(100) NULL,
    [VendorDesc1] varchar(100) NULL,
    [VendorContactPerson] varchar(100) NULL,
    [VendorGroup] varchar(20) NULL,
    [VendorAdd1] varchar(100) NULL,
    [VendorAdd2] varchar(100) NULL,
    [VendorAdd3] varchar(100) NULL,
    [VendorTel1] varchar(30) NULL,
    [VendorTel2] varchar(30) NULL,
    [VendorFax] varchar(30) NULL,
    [VendorEmail] varchar(100) NULL,
    [VendorCountry] varchar(50) NULL,
    [VendorState] varchar(50) NULL,
    [VendorCity] varchar(50) NULL,
    [VendorIsValid] varchar(1) NULL,
    [VendorCreateBy] varchar(20) NULL,
    [VendorCreateDate] datetime NULL,
    [VendorLastUpdateBy] varchar(20) NULL,
    [VendorLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [RunningTable] (
    [RunningID] int IDENTITY(1,1) PRIMARY KEY,
    [RunningType] varchar(10) NOT NULL,
    [RunningLastNo] int NOT NULL,
    [RunningLastUpdateDate] datetime NULL,
    [RunningDay] varchar(2) NOT NULL,
    [RunningMonth] varchar(2) NOT NULL,
    [RunningYear] varchar(2) NOT NULL
)
GO
CREATE TABLE [POHeader] (
    [POHId] int IDENTITY(1,1) PRIMARY KEY,
    [POHNo] varchar(20) NOT NULL,
    [POHDate] datetime NULL,
    [POHVendorCode] varchar(20) NULL,
    [POHCurrencyCode] varchar(3) NULL,
    [POHStatus] varchar(10) NULL,
    [POHAmount] decimal(18,2) NULL,
    [POHRemark] varchar(200) NULL,
    [POHCreateBy] varchar(20) NULL,
    [POHCreateDate] datetime NULL,
    [POHLastUpdateBy] varchar(20) NULL,
    [POHLastUpdateDate] datetime NULL
)
GO
CREATE TABLE [PODetail] (
    [PODId] int IDENTITY(1,1) PRIMARY KEY,
    [PODPOHId] int NOT NULL,
    [PODStockCode] varchar(30) NULL,
    [PODDesc] varchar(100) NULL,
    [PODUOM] varchar(20) NULL,
    [PODQty] decimal(18,2) NULL,
    [PODUnitPrice] decimal(18,2) NULL,
    [PODAmount] decimal(18,2) NULL
)
GO
CREATE PROCEDURE sp_UpdatePhoto @ID varchar(20), @StockImage image
AS
UPDATE StockMaster SET StockImage = @StockImage WHERE StockId = @ID
GO
INSERT INTO RunningTable (RunningType, RunningLastNo, RunningLastUpdateDate, RunningDay, RunningMonth, RunningYear) VALUES ('PO', 0, GetDate(), '-1', '-1', '-1');
INSERT INTO UserMaster (UserCode, UserPass, UserName, UserLevel, UserIsValid, UserCreateBy, UserCreateDate, UserLastUpdateBy, UserLastUpdateDate) VALUES ('ADMIN', 'admin', 'Administrator', '2', '1', 'ADMIN', GetDate(), 'ADMIN', GetDate());
GO
