-- ShopManager.mdb, the VB program's data file, in its plainest working form: an SQLite file that the Jet stand-in
-- (stubs/OleDb) opens. The build makes it next to ShopManager.exe when there is none: sqlite3 ShopManager.mdb < ShopManager.sql
-- Column types are Access's (read back as Jet gives them); text compares without case, as in Jet.
-- Dates are stored as yyyy-MM-dd HH:mm:ss.

CREATE TABLE Shop (ShopId INTEGER PRIMARY KEY, ShopName TEXT(50) COLLATE NOCASE);
CREATE TABLE Employee (EmpCode TEXT(10) COLLATE NOCASE PRIMARY KEY, EmpPwd TEXT(40) COLLATE NOCASE);
CREATE TABLE Merchandise (MerCode TEXT(30) COLLATE NOCASE PRIMARY KEY, MerName TEXT(30) COLLATE NOCASE, MerPrice CURRENCY);
CREATE TABLE Supplier (SupCode TEXT(10) COLLATE NOCASE PRIMARY KEY, SupName TEXT(50) COLLATE NOCASE, SupDesc MEMO COLLATE NOCASE);
CREATE TABLE Customer (CusCode TEXT(10) COLLATE NOCASE PRIMARY KEY, CusName TEXT(50) COLLATE NOCASE, CusDesc MEMO COLLATE NOCASE);
CREATE TABLE Purchase (PurId INTEGER PRIMARY KEY AUTOINCREMENT, SupCode TEXT(10) COLLATE NOCASE, MerCode TEXT(30) COLLATE NOCASE,
  PurPrice CURRENCY, PurNumber DOUBLE, PurTime DATETIME, EmpCode TEXT(10) COLLATE NOCASE);
CREATE TABLE Sell (SelId INTEGER PRIMARY KEY AUTOINCREMENT, CusCode TEXT(10) COLLATE NOCASE, MerCode TEXT(30) COLLATE NOCASE,
  SelPrice CURRENCY, SelNumber DOUBLE, SelTime DATETIME, EmpCode TEXT(10) COLLATE NOCASE);
CREATE TABLE Receipt (RecId INTEGER PRIMARY KEY AUTOINCREMENT, CusCode TEXT(10) COLLATE NOCASE, RecAmount CURRENCY,
  RecDesc MEMO COLLATE NOCASE, RecTime DATETIME, EmpCode TEXT(10) COLLATE NOCASE);
CREATE TABLE Pay (PayId INTEGER PRIMARY KEY AUTOINCREMENT, SupCode TEXT(10) COLLATE NOCASE, PayAmount CURRENCY,
  PayDesc MEMO COLLATE NOCASE, PayTime DATETIME, EmpCode TEXT(10) COLLATE NOCASE);

INSERT INTO Shop VALUES (1, '我的店铺');
-- Employee 001, password 123456 (EmpPwd = CL.GetSHA1 of it).
INSERT INTO Employee VALUES ('001', '7c4a8d09ca3762af61e59520943dc26494f8941b');
-- The defaults of frmPurchase2 and frmSell2.
INSERT INTO Supplier VALUES ('000', '其他供应商', '');
INSERT INTO Customer VALUES ('00', '散客', '');
