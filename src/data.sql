-- The data file data.accdb: an SQLite database that the build makes from this script beside the
-- program (the Access engine the program was written for is not to be had; stubs/OleDb hands
-- the program's OLE DB calls on to SQLite).
CREATE TABLE Customer (
    CustomerID INTEGER PRIMARY KEY AUTOINCREMENT,
    CustomerName TEXT, DateReg DATETIME, CardID TEXT, DOB TEXT,
    BDay SMALLINT, BMonth SMALLINT, BYear SMALLINT, Gender TEXT, ICNo TEXT,
    MobilePhone TEXT, HomePhone TEXT, OfficePhone TEXT, RefererID INTEGER DEFAULT 0, Email TEXT,
    Races TEXT, PreferLanguage TEXT, Religion TEXT, Address TEXT, PostCode TEXT,
    City TEXT, State TEXT, Country TEXT,
    IsDeleted INTEGER DEFAULT 0, Greeting INTEGER DEFAULT 0, blnExpired BIT DEFAULT 0, ExpiredDate DATETIME,
    CreatedOn DATETIME, UpdatedOn DATETIME);

CREATE TABLE PointTrans (
    PointTransID INTEGER PRIMARY KEY AUTOINCREMENT,
    CustomerID INTEGER, PointDate DATETIME, PCollect BIT,
    ServicesPoint DECIMAL DEFAULT 0, ProductPoint DECIMAL DEFAULT 0, PointTotal DECIMAL DEFAULT 0,
    PointRedeem DECIMAL DEFAULT 0, Remarks TEXT, blnVoid BIT DEFAULT 0,
    CreatedOn DATETIME, UpdatedOn DATETIME);

-- Type 0 is a service line and 1 a product line; ItemID is the ServicesID or ProductID.
CREATE TABLE PointTransDetails (
    PointTransDetailsID INTEGER PRIMARY KEY AUTOINCREMENT,
    PointTransID INTEGER, Type INTEGER, ItemID INTEGER, ItemName TEXT, Point DECIMAL DEFAULT 0);

CREATE TABLE Services (
    ServicesID INTEGER PRIMARY KEY AUTOINCREMENT,
    ServicesName TEXT, Point DECIMAL DEFAULT 0, CreatedOn DATETIME, UpdatedOn DATETIME);

CREATE TABLE Product (
    ProductID INTEGER PRIMARY KEY AUTOINCREMENT,
    BrandName TEXT, ProductName TEXT, Point DECIMAL DEFAULT 0, CreatedOn DATETIME, UpdatedOn DATETIME);

CREATE TABLE Setting (
    LanguageChose INTEGER DEFAULT 0, DayRemind INTEGER DEFAULT 20,
    PrinterName TEXT DEFAULT '', NoOfCopy INTEGER DEFAULT 1);

-- UserGroup 0 is Administrator and 1 User.
CREATE TABLE Users (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    FullName TEXT, UserName TEXT, password TEXT, UserGroup INTEGER DEFAULT 1, AllowDelete BIT DEFAULT 0,
    CreatedOn DATETIME, UpdatedOn DATETIME);

CREATE TABLE SMSSender (
    SMSSenderID INTEGER PRIMARY KEY AUTOINCREMENT,
    SenderName TEXT, CreatedOn DATETIME, UpdatedOn DATETIME);

-- The gateway account that sending uses (one row); Provider 0 is the gateway modSMS serves.
CREATE TABLE SMSSetting (
    Provider INTEGER DEFAULT 0, Domain TEXT, APIUserName TEXT, APIPassword TEXT);

CREATE TABLE SMSTemplate (
    SMSTemplateID INTEGER PRIMARY KEY AUTOINCREMENT,
    TemplateName TEXT, Message TEXT, CreatedOn DATETIME, UpdatedOn DATETIME);

-- LanguageType is the index of SMSLangText / SMSLanguage (0 English, 1 Chinese).
CREATE TABLE SMSList (
    SMSListID INTEGER PRIMARY KEY AUTOINCREMENT,
    SMSDate DATETIME, SMSType TEXT, SentBy TEXT, SentOn DATETIME, Message TEXT,
    TemplateName TEXT, LanguageType INTEGER DEFAULT 0, SenderID TEXT);

-- MessageID is the gateway's message ID, or its negative code when it refused the message;
-- Status is SUCCESS, FAIL or INSUFFICIENT CREDIT.
CREATE TABLE SMSDetails (
    SMSDetailsID INTEGER PRIMARY KEY AUTOINCREMENT,
    SMSListID INTEGER, CustomerID INTEGER, MobileNo TEXT, Message TEXT, MessageID TEXT, Status TEXT);

CREATE VIEW VW_CustomerPointCollect AS
    SELECT CustomerID, SUM(PointTotal) AS PCol FROM PointTrans
    WHERE PCollect = 1 AND blnVoid = 0 GROUP BY CustomerID;

CREATE VIEW VW_CustomerPointRedeem AS
    SELECT CustomerID, SUM(PointTotal) AS PRed FROM PointTrans
    WHERE PCollect = 0 AND blnVoid = 0 GROUP BY CustomerID;

INSERT INTO Setting (LanguageChose, DayRemind, PrinterName, NoOfCopy) VALUES (0, 20, '', 1);
INSERT INTO Users (FullName, UserName, password, UserGroup, AllowDelete, CreatedOn, UpdatedOn)
    VALUES ('Administrator', 'admin', 'admin', 0, 1, datetime('now','localtime'), datetime('now','localtime'));
