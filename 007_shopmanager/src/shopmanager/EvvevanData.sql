-- Data\EvvevanData.mdb, the C# program's data file, in its plainest working form: an SQLite file that the Jet stand-in
-- (stubs/OleDb) opens. The build makes it beside shopmanager.exe when there is none: sqlite3 Data/EvvevanData.mdb < EvvevanData.sql
-- Column types are Access's, read back as Jet gives them (INTEGER/AUTOINCREMENT = Long, SMALLINT = Integer, DOUBLE, BIT = Yes/No,
-- DATETIME); text compares without case, as in Jet. Dates are stored as yyyy-MM-dd HH:mm:ss.

CREATE TABLE T_JCZL_SPLB (ID INTEGER PRIMARY KEY AUTOINCREMENT, parentID SMALLINT, MC TEXT(50) COLLATE NOCASE);
CREATE TABLE T_JCZL_Goods (id INTEGER PRIMARY KEY AUTOINCREMENT, GoodID TEXT(50) COLLATE NOCASE, GoodName TEXT(255) COLLATE NOCASE,
  GoodBarCode TEXT(255) COLLATE NOCASE, GoodLB SMALLINT, GoodGG SMALLINT, GoodUnit SMALLINT, GoodColor SMALLINT, InPrice DOUBLE,
  OutPrice DOUBLE, CostPrice DOUBLE, GoodPP SMALLINT, KCSL DOUBLE DEFAULT 0, XSSL DOUBLE DEFAULT 0, MyRemark TEXT(255) COLLATE NOCASE,
  PinYin TEXT(50) COLLATE NOCASE);
CREATE TABLE T_JCZL_GOODPP (ID INTEGER PRIMARY KEY AUTOINCREMENT, SPLB_ID INTEGER, parentID INTEGER, Title TEXT(50) COLLATE NOCASE,
  MC TEXT(255) COLLATE NOCASE);
CREATE TABLE T_JCZL_VipGrade (ID INTEGER PRIMARY KEY, MC TEXT(50) COLLATE NOCASE, VIpAigo DOUBLE, MinPoint DOUBLE);
CREATE TABLE T_JCZL_Vip (XH INTEGER PRIMARY KEY AUTOINCREMENT, CardNO TEXT(50) COLLATE NOCASE, VipName TEXT(50) COLLATE NOCASE,
  CardGrade INTEGER, CardPoint DOUBLE DEFAULT 0, StartDate DATETIME, TolMoney DOUBLE DEFAULT 0, TolCount SMALLINT DEFAULT 0,
  VipSex TEXT(2) COLLATE NOCASE, VipTel TEXT(50) COLLATE NOCASE, VipAddress TEXT(255) COLLATE NOCASE, MyRemark TEXT(255) COLLATE NOCASE,
  brithday TEXT(8) COLLATE NOCASE, pinying TEXT(50) COLLATE NOCASE);
CREATE TABLE T_JCZL_Worker (WorkerID TEXT(50) COLLATE NOCASE PRIMARY KEY, WorkerName TEXT(30) COLLATE NOCASE,
  WorkerSex TEXT(2) COLLATE NOCASE, WorkerAge SMALLINT, WorkerTel TEXT(50) COLLATE NOCASE, WorkerAddress TEXT(255) COLLATE NOCASE,
  MyRemark TEXT(255) COLLATE NOCASE, WorkerPsd TEXT(50) COLLATE NOCASE);
CREATE TABLE T_User (ID INTEGER PRIMARY KEY AUTOINCREMENT, WorkerID INTEGER, QX_Header TEXT(50) COLLATE NOCASE, QX BIT DEFAULT 0,
  QX_State BIT DEFAULT 0, QX_ShuoMing TEXT(50) COLLATE NOCASE);
CREATE TABLE T_system (id INTEGER PRIMARY KEY, SoftTitle TEXT(50) COLLATE NOCASE, TrayIcon BIT DEFAULT 0, OutOfKc BIT DEFAULT 0,
  BakPath TEXT(255) COLLATE NOCASE, MoneyToPoint DOUBLE, AfterXFPrint BIT DEFAULT 0, AfterZSPrint BIT DEFAULT 0,
  SmallPrinter TEXT(50) COLLATE NOCASE, NormalPrinter TEXT(50) COLLATE NOCASE, SmallHead TEXT(50) COLLATE NOCASE,
  SmallTel TEXT(50) COLLATE NOCASE, SmallAddress TEXT(255) COLLATE NOCASE, DotLimit SMALLINT, Copys SMALLINT,
  CustMonitorCom TEXT(50) COLLATE NOCASE, CustMonitoBoTeLv TEXT(50) COLLATE NOCASE, VipAutoUp BIT DEFAULT 0,
  MoneyBoxPort TEXT(50) COLLATE NOCASE, PosCursor BIT DEFAULT 0, LookSelfData BIT DEFAULT 0, PosFontSize SMALLINT,
  AutoSetSeller BIT DEFAULT 0, PosDate BIT DEFAULT 0, TelAndDress BIT DEFAULT 0, posAigo BIT DEFAULT 0, PrintVipPoint BIT DEFAULT 0,
  AutoEditFrm BIT DEFAULT 0, PrintSPBM BIT DEFAULT 0, noteCopys SMALLINT, PrintNote BIT DEFAULT 0, BeforeVipDay INTEGER,
  pos58aigo BIT DEFAULT 0, PosName TEXT(50) COLLATE NOCASE, PosWidth TEXT(50) COLLATE NOCASE, MCPercent TEXT(50) COLLATE NOCASE,
  SLPercent TEXT(50) COLLATE NOCASE, ZKPercent TEXT(50) COLLATE NOCASE, HJPercent TEXT(50) COLLATE NOCASE);
CREATE TABLE T_JCZL_GHS (ID INTEGER PRIMARY KEY AUTOINCREMENT, MC TEXT(50) COLLATE NOCASE, DZ TEXT(255) COLLATE NOCASE,
  LXR TEXT(50) COLLATE NOCASE, LXDH TEXT(50) COLLATE NOCASE, email TEXT(50) COLLATE NOCASE, ACount TEXT(50) COLLATE NOCASE,
  MyRemark TEXT(255) COLLATE NOCASE);
CREATE TABLE T_KC_jinHuo (ID INTEGER PRIMARY KEY AUTOINCREMENT, PCBH TEXT(30) COLLATE NOCASE, GHSID SMALLINT,
  GoodID TEXT(50) COLLATE NOCASE, SL DOUBLE, DJ DOUBLE, rq DATETIME, MyRemark TEXT(255) COLLATE NOCASE, JinJia DOUBLE, ShouJia DOUBLE);
-- Stock movements: SL signed, KCSL the stock after the movement, at CostPrice / OutPrice.
CREATE TABLE T_kc_KCYD (ID TEXT(50) COLLATE NOCASE PRIMARY KEY, YDLB INTEGER, GoodID TEXT(50) COLLATE NOCASE, SL DOUBLE, rq DATETIME,
  MyRemark TEXT(255) COLLATE NOCASE, KCSL DOUBLE, CostPrice DOUBLE, OutPrice DOUBLE);
CREATE TABLE T_KC_YDLB (ID INTEGER PRIMARY KEY, BDLX TEXT(50) COLLATE NOCASE, inout SMALLINT);
CREATE TABLE T_SYS_SZGL (ID INTEGER PRIMARY KEY AUTOINCREMENT, SZXM TEXT(50) COLLATE NOCASE, SZLB TEXT(50) COLLATE NOCASE,
  SZJE DOUBLE, RQ DATETIME, MyRemark TEXT(255) COLLATE NOCASE);
-- Sales: the member copy (T_VIP_...), the program's copy (T_XiaoFei_...) and held orders (Tmp_...).
CREATE TABLE T_VIP_XiaoFei_M (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE UNIQUE, CardNO TEXT(50) COLLATE NOCASE,
  TolMoney DOUBLE, tolCount DOUBLE, TolPoint DOUBLE, OpWorker TEXT(50) COLLATE NOCASE, OpDate DATETIME);
CREATE TABLE T_XiaoFei_M (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE UNIQUE, CardNO TEXT(50) COLLATE NOCASE,
  TolMoney DOUBLE, tolCount DOUBLE, TolPoint DOUBLE, OpWorker TEXT(50) COLLATE NOCASE, OpDate DATETIME);
CREATE TABLE Tmp_M (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE UNIQUE, CardNO TEXT(50) COLLATE NOCASE,
  TolMoney DOUBLE, tolCount DOUBLE, TolPoint DOUBLE, OpWorker TEXT(50) COLLATE NOCASE, OpDate DATETIME);
CREATE TABLE T_VIP_XiaoFei_D (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, GoodID TEXT(50) COLLATE NOCASE,
  OutPrice DOUBLE, CostPrice DOUBLE, myPrice DOUBLE, Sl DOUBLE, GoodAigo DOUBLE, TolMoney DOUBLE, JFF BIT DEFAULT 0,
  YWY TEXT(30) COLLATE NOCASE, YJHJ DOUBLE, Remark TEXT(50) COLLATE NOCASE);
CREATE TABLE T_XiaoFei_D (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, GoodID TEXT(50) COLLATE NOCASE,
  OutPrice DOUBLE, CostPrice DOUBLE, myPrice DOUBLE, Sl DOUBLE, GoodAigo DOUBLE, TolMoney DOUBLE, JFF BIT DEFAULT 0,
  YWY TEXT(30) COLLATE NOCASE, YJHJ DOUBLE, Remark TEXT(50) COLLATE NOCASE);
CREATE TABLE Tmp_D (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, GoodID TEXT(50) COLLATE NOCASE,
  OutPrice DOUBLE, CostPrice DOUBLE, myPrice DOUBLE, Sl DOUBLE, GoodAigo DOUBLE, TolMoney DOUBLE, JFF BIT DEFAULT 0,
  YWY TEXT(30) COLLATE NOCASE, YJHJ DOUBLE, Remark TEXT(50) COLLATE NOCASE);
CREATE TABLE T_vip_GiftToVip_M (id INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, CardNO TEXT(50) COLLATE NOCASE,
  TolPoint INTEGER, TolCount INTEGER, TolMoney INTEGER, OpDate DATETIME, OpWorker TEXT(50) COLLATE NOCASE, MyRemark TEXT(255) COLLATE NOCASE);
CREATE TABLE T_vip_GiftToVip_D (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, GoodID TEXT(50) COLLATE NOCASE,
  CostPrice DOUBLE, OutPrice DOUBLE, SL DOUBLE, tolMoney DOUBLE, KCSL DOUBLE);
-- Returns: T_TuiHuo.id is the returned sale line, T_huoHuoSL.ID the return line with the stock it left.
CREATE TABLE T_TuiHuo (id TEXT(50) COLLATE NOCASE, SL DOUBLE);
CREATE TABLE T_huoHuoSL (ID INTEGER, OldKCSL DOUBLE);
-- Returns to suppliers.
CREATE TABLE GHS_M (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, SL INTEGER, Money DOUBLE,
  OpWorker TEXT(50) COLLATE NOCASE, Ramark TEXT(255) COLLATE NOCASE, rq DATETIME);
CREATE TABLE GHS_D (ID INTEGER PRIMARY KEY AUTOINCREMENT, M_ID TEXT(30) COLLATE NOCASE, GoodID TEXT(50) COLLATE NOCASE,
  GoodName TEXT(255) COLLATE NOCASE, InPrice DOUBLE, THSL INTEGER, SumPrice DOUBLE, GHCID INTEGER, GHC TEXT(50) COLLATE NOCASE);
-- Units, colours, sizes and specifications.
CREATE TABLE T_DanWei (ID INTEGER PRIMARY KEY AUTOINCREMENT, MC TEXT(50) COLLATE NOCASE);
CREATE TABLE T_Color (ID INTEGER PRIMARY KEY AUTOINCREMENT, MC TEXT(50) COLLATE NOCASE);
CREATE TABLE T_ChiCun (ID INTEGER PRIMARY KEY AUTOINCREMENT, MC TEXT(50) COLLATE NOCASE);
CREATE TABLE T_GuiGe (ID INTEGER PRIMARY KEY AUTOINCREMENT, MC TEXT(50) COLLATE NOCASE);
-- Discounts: ZK is the factor as text.
CREATE TABLE NxZheKou (id INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT(50) COLLATE NOCASE, ZK TEXT(50) COLLATE NOCASE);

-- The saved queries.
CREATE VIEW XiaoShouSelect AS SELECT T_JCZL_Goods.id AS GoodsID, T_JCZL_SPLB.ID AS ID, T_JCZL_SPLB.parentID AS parentID,
  T_JCZL_SPLB.MC AS MC, T_JCZL_SPLB.ID AS SPLBID, T_JCZL_SPLB.ID AS "T_JCZL_SPLB.ID", T_JCZL_Goods.GoodID AS GoodID,
  T_JCZL_Goods.GoodName AS GoodName, T_JCZL_Goods.GoodBarCode AS GoodBarCode, T_JCZL_Goods.GoodLB AS GoodLB,
  T_JCZL_Goods.PinYin AS PinYin, T_JCZL_Goods.InPrice AS InPrice, T_JCZL_Goods.OutPrice AS OutPrice,
  T_JCZL_Goods.CostPrice AS CostPrice, T_JCZL_Goods.KCSL AS KCSL, T_JCZL_Goods.XSSL AS XSSL, T_JCZL_Goods.MyRemark AS MyRemark
  FROM T_JCZL_Goods LEFT JOIN T_JCZL_SPLB ON T_JCZL_Goods.GoodLB = T_JCZL_SPLB.ID;
CREATE VIEW SelectHuiYuan AS SELECT T_JCZL_Vip.*, T_JCZL_VipGrade.MC AS MC, T_JCZL_VipGrade.VIpAigo AS VIpAigo,
  T_JCZL_VipGrade.MinPoint AS MinPoint FROM T_JCZL_Vip LEFT JOIN T_JCZL_VipGrade ON T_JCZL_Vip.CardGrade = T_JCZL_VipGrade.ID;
CREATE VIEW VipView AS SELECT * FROM SelectHuiYuan;
CREATE VIEW VipCostView AS SELECT m.id AS id, m.M_ID AS M_ID, m.CardNO AS CardNO, m.TolPoint AS TolPoint, m.TolCount AS TolCount,
  m.TolMoney AS TolMoney, m.OpDate AS OpDate, m.OpWorker AS OpWorker, m.MyRemark AS MyRemark, v.VipName AS VipName,
  w.WorkerName AS WorkerName FROM T_vip_GiftToVip_M m LEFT JOIN T_JCZL_Vip v ON m.CardNO = v.CardNO
  LEFT JOIN T_JCZL_Worker w ON m.OpWorker = w.WorkerName;
CREATE VIEW VipAllCorsdView AS SELECT d.ID AS ID, d.M_ID AS M_ID, d.GoodID AS GoodID, d.CostPrice AS CostPrice,
  d.OutPrice AS OutPrice, d.SL AS SL, d.tolMoney AS tolMoney, g.GoodName AS GoodName, g.KCSL AS KCSL, s.MC AS MC
  FROM T_vip_GiftToVip_D d LEFT JOIN T_JCZL_Goods g ON d.GoodID = g.GoodID LEFT JOIN T_JCZL_SPLB s ON g.GoodLB = s.ID;
-- Sale lines with their slip, good, category and seller; ChengBenSum = cost, XiaoShouSum = list-price value of the line.
CREATE VIEW XiaoFeiView AS SELECT s.parentID AS parentID, g.GoodName AS GoodName, g.KCSL AS KCSL, d.GoodID AS GoodID,
  d.OutPrice AS OutPrice, d.Sl AS Sl, g.InPrice AS InPrice, g.InPrice * d.Sl AS ChengBenSum, d.OutPrice * d.Sl AS XiaoShouSum,
  m.OpDate AS OpDate, d.YWY AS YWY, d.CostPrice AS CostPrice, d.TolMoney AS TolMoney, m.CardNO AS CardNO, d.M_ID AS M_ID,
  d.myPrice AS myPrice, d.GoodAigo AS GoodAigo, w.WorkerName AS WorkerName, d.ID AS ID, w.WorkerID AS WorkerID,
  g.GoodBarCode AS GoodBarCode, g.MyRemark AS MyRemark
  FROM T_VIP_XiaoFei_D d LEFT JOIN T_VIP_XiaoFei_M m ON d.M_ID = m.M_ID LEFT JOIN T_JCZL_Goods g ON d.GoodID = g.GoodID
  LEFT JOIN T_JCZL_SPLB s ON g.GoodLB = s.ID LEFT JOIN T_JCZL_Worker w ON d.YWY = w.WorkerName;
-- Return lines (those listed in T_huoHuoSL) with the stock the good had then.
CREATE VIEW TuiHuoView AS SELECT g.GoodName AS GoodName, g.KCSL AS KCSL, d.Sl AS Sl, d.OutPrice AS OutPrice,
  d.CostPrice AS CostPrice, d.myPrice AS myPrice, d.TolMoney AS TolMoney, s.parentID AS parentID, m.OpDate AS OpDate,
  m.OpWorker AS OpWorker, d.GoodID AS GoodID, h.OldKCSL AS OldKCSL, g.GoodBarCode AS GoodBarCode
  FROM T_huoHuoSL h INNER JOIN T_VIP_XiaoFei_D d ON h.ID = d.ID LEFT JOIN T_VIP_XiaoFei_M m ON d.M_ID = m.M_ID
  LEFT JOIN T_JCZL_Goods g ON d.GoodID = g.GoodID LEFT JOIN T_JCZL_SPLB s ON g.GoodLB = s.ID;
-- Purchases with their good, category (SPLBMC) and supplier (MC).
CREATE VIEW JinHuoView AS SELECT j.ID AS ID, j.PCBH AS PCBH, j.GHSID AS GHSID, j.GoodID AS GoodID, j.SL AS SL, j.DJ AS DJ,
  j.rq AS rq, j.MyRemark AS MyRemark, j.JinJia AS JinJia, j.ShouJia AS ShouJia, g.id AS GoodsID, g.GoodName AS GoodName,
  g.GoodBarCode AS GoodBarCode, g.InPrice AS InPrice, g.OutPrice AS OutPrice, g.CostPrice AS CostPrice, g.KCSL AS KCSL,
  g.XSSL AS XSSL, s.ID AS SPLBID, s.parentID AS parentID, s.MC AS SPLBMC, h.MC AS MC
  FROM T_KC_jinHuo j LEFT JOIN T_JCZL_Goods g ON j.GoodID = g.GoodID LEFT JOIN T_JCZL_SPLB s ON g.GoodLB = s.ID
  LEFT JOIN T_JCZL_GHS h ON j.GHSID = h.ID;
CREATE VIEW SelectKunYD AS SELECT g.GoodName AS GoodName, k.GoodID AS GoodID, k.KCSL AS KCSL, k.SL AS SL, k.rq AS rq,
  k.MyRemark AS MyRemark, k.YDLB AS YDLB, k.ID AS ID, l.BDLX AS BDLX, l.inout AS inout, g.GoodBarCode AS GoodBarCode,
  k.CostPrice AS CostPrice, k.OutPrice AS OutPrice
  FROM T_kc_KCYD k LEFT JOIN T_KC_YDLB l ON k.YDLB = l.ID LEFT JOIN T_JCZL_Goods g ON k.GoodID = g.GoodID;
CREATE VIEW Select_TemDan AS SELECT Tmp_D.*, T_JCZL_Goods.GoodName AS GoodName, T_JCZL_Worker.WorkerName AS WorkerName
  FROM Tmp_D LEFT JOIN T_JCZL_Goods ON Tmp_D.GoodID = T_JCZL_Goods.GoodID LEFT JOIN T_JCZL_Worker ON Tmp_D.YWY = T_JCZL_Worker.WorkerName;
CREATE VIEW XiaoFei_M AS SELECT * FROM T_VIP_XiaoFei_M WHERE M_ID LIKE '%XS%';

-- The one settings row, with the receipt layout for a 58 mm printer.
INSERT INTO T_system (id, SoftTitle, BakPath, MoneyToPoint, DotLimit, Copys, PosFontSize, noteCopys, BeforeVipDay,
  PosName, PosWidth, MCPercent, SLPercent, ZKPercent, HJPercent)
  VALUES (1, '我的店铺', '', 1, 2, 1, 9, 1, 0, '宽：58mm尺寸', '33', '0.55', '0.17', '0.20', '0.17');
-- The administrator (password 123456; WorkerPsd = Encrypt.MD5.Hase of it); other workers are numbered from 1001.
INSERT INTO T_JCZL_Worker (WorkerID, WorkerName, WorkerPsd) VALUES ('1000', '管理员', 'e10adc3949ba59abbe56e057f20f883e');
INSERT INTO T_JCZL_SPLB (ID, parentID, MC) VALUES (1, 0, '所有分类');
INSERT INTO T_JCZL_VipGrade (ID, MC, VIpAigo, MinPoint) VALUES (1, '普通会员', 1, 0), (2, '银卡会员', 0.95, 1000), (3, '金卡会员', 0.9, 5000);
-- The stock movements the program logs (inout 1 = in, -1 = out, 0 = both).
INSERT INTO T_KC_YDLB (ID, BDLX, inout) VALUES (1, '退货', 1), (2, '换货', 0), (3, '商品资料删除', -1), (4, '销售单删除', 1);
INSERT INTO NxZheKou (name, ZK) VALUES ('九五折', '0.95'), ('九折', '0.9'), ('八五折', '0.85'), ('八折', '0.8');
