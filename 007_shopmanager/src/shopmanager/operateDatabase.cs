/*
 * A static helper layer for a Windows Forms shop program backed by an Access database. It keeps
 * session values in static fields behind matching properties, upgrades the schema at startup, and
 * generates worker, sale and return numbers. It also builds date-range report queries, fills the
 * category tree and the sales grid, records stock movements and performs checkout. Callers set the
 * static properties first and then call the query methods, which return DataTables from
 * DataBase.DataBase. btnEditPwd drives the startup chain: it runs the schema probes, then
 * NxBG1_DoWork, then NxBG_DoWork, which ends in setpingying. getXSdan stores the next sale number
 * read through XSdan, SetXiaoShouDataGridView and addshujuk1 both fill the shared dtet table, and
 * header and menu painting read their skin colours from GetSet.GetSet.
 */
using System;
using System.Collections.Generic;
using System.Text;
using DataBase;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.IO;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
namespace shopmanager
{
    /// <summary>
    /// 查询时段
    /// </summary>
    public enum SelectDate { today, yesterday, thisweek, lastweek, thismonth, lastMouth, currentseason, thisyear, NextNian, allDate }

    partial class operateDatabase
    {
        /// <summary>
        /// Sequential layout keeps the eight 16-bit fields in declaration order, matching the
        /// native SYSTEMTIME structure that SetLocalTime receives by reference.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        public struct SYSTEMTIME
        {
            public ushort wYear;
            public ushort wMonth;
            public ushort wDayOfWeek;
            public ushort wDay;
            public ushort wHour;
            public ushort wMinute;
            public ushort wSecond;
            public ushort wMilliseconds;
        }
        /// <summary>
        /// Binds the Win32 SetLocalTime function; the struct is passed by ref, so the native side
        /// reads the sequential layout above through a pointer, and a true result means the call
        /// succeeded.
        /// </summary>
        [DllImport("kernel32.dll", EntryPoint = "SetLocalTime")]
        static extern bool SetLocalTime(ref SYSTEMTIME time);//导入SetLocalTime方法

        /// <summary>
        /// Binds kernel32 SetProcessWorkingSetSize, which takes a process handle and the minimum
        /// and maximum working-set sizes in bytes.
        /// </summary>
        [DllImport("kernel32.dll")]
        public static extern bool SetProcessWorkingSetSize(IntPtr process, int minSize, int maxSize);


        #region -----高盛客管理--
        //供货商ID
        static long JCZL_GHS_ID;

        /// <summary>
        /// Each of these statics has a public static property below, and because they are static, a
        /// value one caller sets is what every later caller reads; the last assignment wins.
        /// </summary>
        static string LoadUaerName;
        static string GHS_GoodsID;

        static string GHS_GoodsName;

        static string GHS_GoodsSL;

        static string GHS_GoodsPrice;

        /// <summary>
        /// /会员表。M表的ID
        /// </summary>
        static string HY_M_id;

        //序售单ID
        static decimal xiaoshoudan;

        //商品编号
        static string SPBH;
        //商品名称
        static string SPMC;

        //商品条码
        static string SPTM;
        //商品类别
        static string SPLB;
        //商品ID
        static string SPGoodID;
        //商品类别ID
        static string SPLBID;

        static string JinhuoDJ;

        static string JinHuoSL;

        static string XiaoShouDJ;

        static string KunChunShuLiang;

        static string GoodsID;

        //会员信息卡
        static string VipXH;

        static string VipCard;

        static string HyKH;

        static string HyXM;

        static string HyJf;

        static string HyXF;

        static string HyXFCS;

        static string ZheKou;

        static string HYDJ;

        static decimal ZSID;

        static string HyZsSL;

        static string HyGoodAigo;

        //商品数量
        static int sl;

        static string xiaoFeiID;

        static MemoryStream ms;

        public static DataTable GHS_DT;


        /// <summary>
        /// The GHS_ properties only store and return their backing strings, with no conversion or
        /// checking.
        /// </summary>
        public static string GHS_GoodsId { set { GHS_GoodsID = value; } get { return GHS_GoodsID; } }

        public static string GHS_GoodsNamE { set { GHS_GoodsName = value; } get { return GHS_GoodsName; } }

        public static string GHS_GoodsSl { set { GHS_GoodsSL = value; } get { return GHS_GoodsSL; } }

        public static string GHS_GoodsPRice { set { GHS_GoodsPrice = value; } get { return GHS_GoodsPrice; } }
        /// <summary>
        /// 当前登入用户
        /// </summary>

        public static string _loadName { set { LoadUaerName = value; } get { return LoadUaerName; } }

        /// <summary>
        /// fristTime and nextTime bound the date range that GetGHS_M filters by; if nothing assigns
        /// them they are DateTime.MinValue.
        /// </summary>
        static DateTime fristTime;
        static DateTime nextTime;
        static ComboBox nxCom;
        /// <summary>
        /// Assigning a ComboBox runs NxSetZheKou on it, so setting this property fills and binds
        /// the discount list; the getter returns that same configured control.
        /// </summary>
        public static ComboBox NxCom
        {
            set
            {
                nxCom = NxSetZheKou(value);
            }
            get
            {
                return nxCom;
            }
        }

        /// <summary>
        /// Builds the discount drop-down: the rates stored in NxZheKou come first, followed by five
        /// fixed rows, and the result is bound with name as the displayed text and ZK as the value.
        /// </summary>
        private static System.Windows.Forms.ComboBox NxSetZheKou(ComboBox NxCom)
        {
            try
            {
                DataTable dtz = NxZheKou.Copy();
                DataRow dob = dtz.NewRow();

                // The fixed rows use ZK 1 for 不打折 and negative values for the others: -1 for both
                // separator lines, -3 for 自定义折扣 and -2 for 折扣管理.
                dob["name"] = "不打折";
                dob["ZK"] = "1";
                dtz.Rows.Add(dob);

                dob = dtz.NewRow();
                dob["name"] = "---------------------";
                dob["ZK"] = "-1";
                dtz.Rows.Add(dob);

                dob = dtz.NewRow();
                dob["name"] = "自定义折扣";
                dob["ZK"] = "-3";
                dtz.Rows.Add(dob);

                dob = dtz.NewRow();
                dob["name"] = "---------------------";
                dob["ZK"] = "-1";
                dtz.Rows.Add(dob);


                dob = dtz.NewRow();
                dob["name"] = "折扣管理";
                dob["ZK"] = "-2";
                dtz.Rows.Add(dob);

                NxCom.DataSource = dtz;
                // DropDownList stops typing into the box, so the selected item is one of the rows
                // bound here.
                NxCom.DropDownStyle = ComboBoxStyle.DropDownList;
                NxCom.DisplayMember = "name";
                NxCom.ValueMember = "ZK";
            }
            catch (Exception ex)
            {
                // A failure while loading or binding is shown in a message box, and the control is
                // still returned, possibly not bound.
                MessageBox.Show(ex.Message);
            }
            return NxCom;
        }
        public static string TuoHuo_m_id { set { HY_M_id = value; } get { return HY_M_id; } }
        public static int SL { set { sl = value; } get { return sl; } }
        public static string _HyGoodAigo { set { HyGoodAigo = value; } get { return HyGoodAigo; } }
        public static DateTime FristTime { set { fristTime = value; } get { return fristTime; } }
        public static DateTime NextTime { set { nextTime = value; } get { return nextTime; } }
        public static string _HyZsSl { set { HyZsSL = value; } get { return HyZsSL; } }
        /// <summary>
        /// 赠送ID
        /// </summary>
        public static decimal _ZSID { set { ZSID = value; } get { return ZSID; } }
        /// <summary>
        /// 会员消费次数
        /// </summary>
        public static string _HyXFCS { set { HyXFCS = value; } get { return HyXFCS; } }
        /// <summary>
        /// 会员消费总计
        /// </summary>
        public static string _HyXF { set { HyXF = value; } get { return HyXF; } }
        public static string _HYDJ { set { HYDJ = value; } get { return HYDJ; } }
        public static string _ZheKou { set { ZheKou = value; } get { return ZheKou; } }
        //会员积分
        public static string _HyJf { set { HyJf = value; } get { return HyJf; } }
        public static string _HyKH { set { HyKH = value; } get { return HyKH; } }
        /// <summary>
        /// //会员姓名
        /// </summary>
        public static string _HyXM { set { HyXM = value; } get { return HyXM; } }

        /// <summary>
        /// 会员卡的编号
        /// </summary>
        public static string _VipCard { set { VipCard = value; } get { return VipCard; } }

        //会员序号
        public static string _VipXH
        {
            set { VipXH = value; }
            get { return VipXH; }
        }

        public static string _GoodsID { set { GoodsID = value; } get { return GoodsID; } }

        public static string _KCSL
        {
            set { KunChunShuLiang = value; }
            get { return KunChunShuLiang; }
        }

        /// <summary>
        /// 销售价格
        /// </summary>
        public static string _XSDL
        {
            set { XiaoShouDJ = value; }
            get { return XiaoShouDJ; }
        }


        /// <summary>
        /// 入库数量
        /// </summary>
        public static string _JHSL
        {
            set { JinHuoSL = value; }
            get { return JinHuoSL; }
        }
        /// <summary>
        /// 商品进货单价
        /// </summary>
        public static string _JHDJ
        {
            set { JinhuoDJ = value; }
            get { return JinhuoDJ; }
        }
        //商品ID
        public static string _SPGoodID
        {
            set { SPGoodID = value; }
            get { return SPGoodID; }
        }
        //商品编号
        public static string _SPBH
        {
            set { SPBH = value; }
            get { return SPBH; }
        }
        //商品名称
        public static string _SPMC
        {
            set { SPMC = value; }
            get { return SPMC; }
        }


        //商品条码
        public static string _SPTM
        {
            set { SPTM = value; }
            get { return SPTM; }
        }
        //商品类别
        public static string _SPLB
        {
            set { SPLB = value; }
            get { return SPLB; }
        }
        //商品类别ID
        public static string _SPLBID
        {
            set { SPLBID = value; }
            get { return SPLBID; }
        }
        //供货商ID
        public static long GHS_ID
        { set { JCZL_GHS_ID = value; } get { return JCZL_GHS_ID; } }
        //销售单ID
        public static decimal XSdan
        {
            get
            {
                return xiaoshoudan;
            }
            set
            {
                xiaoshoudan = value;
            }
        }


        /// <summary>
        /// 修改Accuss  数据库密码
        /// </summary>
        public static void btnEditPwd()
        {

            try
            {
                // The database is the .mdb file in the Data folder under the program's startup
                // path.
                string Source = System.Windows.Forms.Application.StartupPath + "\\Data\\EvvevanData.mdb";
                string Provider = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Source;
                string  changeDataBasePwd = "Alter   Database   password   <DB_PASSWORD>   null ";//设置新密码,如果原来已有密码,第二个参数就是原密码
                ADODB.Connection cn = new ADODB.Connection();
                cn.Mode = ADODB.ConnectModeEnum.adModeShareExclusive;//以独占方式打开连接
                // Jet changes a database password only on a connection opened exclusively, so this
                // open fails if another connection holds the file, and the exception sends control
                // to the catch block.
                cn.Open(Provider, null, null, -1);
                object reffalse;
                cn.Execute(changeDataBasePwd, out reffalse, -1);
                cn.Close();

                // Adds the pinying column to the member table; if this or any earlier step throws,
                // the catch block runs its probes instead.
                string date = "Alter table T_JCZL_Vip add column pinying text(50)";
                DataBase.DataBase.execnonsql(date);
            }
            catch
            {

                // Each probe selects the columns in question, and when SelectDataTable123 returns
                // false, those columns are added.
                if (DataBase.DataBase.SelectDataTable123("select VipName,pinying from T_JCZL_Vip") == false)
                {

                    string date1 = "Alter table T_JCZL_Vip add column pinying text(50)";
                    DataBase.DataBase.execnonsql(date1);

                }

                // The probe lists five of the six columns; SLPercent is added together with them
                // but is not itself checked.
                if (DataBase.DataBase.SelectDataTable123("select MCPercent,PosWidth ,ZKPercent,HJPercent,PosName from T_system") == false)
                {

                    string data1 = "Alter table T_system add column PosWidth text(50)";
                    DataBase.DataBase.execnonsql(data1);

                    data1 = "Alter table T_system add column MCPercent text(50)";
                    DataBase.DataBase.execnonsql(data1);

                    data1 = "Alter table T_system add column SLPercent text(50)";
                    DataBase.DataBase.execnonsql(data1);

                    data1 = "Alter table T_system add column ZKPercent text(50)";
                    DataBase.DataBase.execnonsql(data1);

                    data1 = "Alter table T_system add column HJPercent text(50)";
                    DataBase.DataBase.execnonsql(data1);

                    data1 = "Alter table T_system add column PosName text(50)";
                    DataBase.DataBase.execnonsql(data1);
                    // The UPDATE has no WHERE clause, so every T_system row receives the same
                    // default receipt layout values, labelled for 58 mm paper.
                    DataBase.DataBase.execnonsql("UPDATE T_system set PosWidth='33',MCPercent='0.55',SLPercent='0.17',ZKPercent='0.20',HJPercent='0.17',PosName='宽：58mm尺寸'");
                }



            }

            // These run after the try/catch whatever happened inside it, so the discount table and
            // the Remark columns are ensured and the pinyin columns are rebuilt on every call.
            NxBG1_DoWork();
            NxBG_DoWork();
        }

        /// <summary>
        /// Creates the NxZheKou table, with an autoincrement id and text name and ZK columns, when
        /// a probe select on it returns false; NxZheKou and NxSetZheKou read those two text
        /// columns.
        /// </summary>
        private static void NxBG1_DoWork()
        {
            if (DataBase.DataBase.SelectDataTable123("select top 1 * from NxZheKou") == false)
            {
                string data = "create table NxZheKou (id autoincrement(1,1) primary key,name TEXT(50),ZK TEXT(50)) ";
                DataBase.DataBase.execnonsql(data);
            }

        }

        /// <summary>
        /// 新版本
        /// </summary>
        private static void NxBG_DoWork()
        {
            // Only T_VIP_XiaoFei_D is probed; when the probe returns false, Remark is added to it,
            // to T_XiaoFei_D and to Tmp_D together, and XiaoShouDan writes Remark into the first
            // two.
            if (DataBase.DataBase.SelectDataTable123("select top 1 Remark from T_VIP_XiaoFei_D") == false)
            {
                string data1 = "Alter table T_VIP_XiaoFei_D add column Remark text(50)";
                DataBase.DataBase.execnonsql(data1);
                data1 = "Alter table T_XiaoFei_D add column Remark text(50)";
                DataBase.DataBase.execnonsql(data1);
                data1 = "Alter table Tmp_D add column Remark text(50)";
                DataBase.DataBase.execnonsql(data1);

            }

            // Runs on every call, not only after a schema change, so product and member pinyin
            // columns are recomputed each time.
            setpingying();
        }

        /// <summary>
        /// Recomputes the PinYin of every product and the pinying of every member from their names
        /// through ConvertGetFrist, and normalises the stock columns according to
        /// GetSet.GetSet.NxUserKuChun.
        /// </summary>
        private static void setpingying()
        {
            DataTable dt = DataBase.DataBase.SelectDataTable("select id,GoodName,PinYin,XSSL,KCSL from T_JCZL_Goods");

            foreach (DataRow dr in dt.Rows)
            {
                dr["PinYin"] = Chinese.Chinese.ConvertGetFrist(dr["GoodName"].ToString());

                // With NxUserKuChun false, the two stock columns are merged into XSSL: XSSL 5 and
                // KCSL 3 give XSSL 8 and KCSL 0. A value that fails to convert counts as 0, and a
                // later run leaves XSSL as it is because KCSL is by then 0.
                if (GetSet.GetSet.NxUserKuChun == false)
                {

                    decimal xsnum = 0, kcnum = 0;
                    try
                    {
                        xsnum = Convert.ToDecimal(dr["XSSL"]);//上个版本
                    }
                    catch { }
                    try
                    {
                        kcnum = Convert.ToDecimal(dr["KCSL"]); //目前版本
                    }
                    catch { }
                    dr["XSSL"] = kcnum + xsnum;
                    dr["KCSL"] = "0";
                }
                else
                {

                    // A DBNull field prints as an empty string, so this inner test also turns a
                    // missing XSSL into 0.
                    if (dr["XSSL"] != null)
                    {
                        if (dr["XSSL"].ToString() == "")
                        {
                            dr["XSSL"] = 0;
                        }
                    }
                    else
                    {

                        dr["XSSL"] = 0;
                    }
                }
            }
            // The write-back select lists id, GoodName, PinYin and XSSL only, so the KCSL values
            // set above are not part of it; the UPDATE below zeroes KCSL in the database instead.
            DataBase.DataBase.UpdateDataTable("select id,GoodName,PinYin,XSSL from T_JCZL_Goods", dt);
            if (GetSet.GetSet.NxUserKuChun == false)
            {
                DataBase.DataBase.execnonsql("update T_JCZL_Goods set KCSL =0");
            }


            // Same pass for members: pinying is derived from VipName for each row and written back
            // through the matching select.
            dt = DataBase.DataBase.SelectDataTable("select CardNO,XH,pinying,VipName from T_JCZL_Vip");
            foreach (DataRow dr in dt.Rows)
            {
                dr["pinying"] = Chinese.Chinese.ConvertGetFrist(dr["VipName"].ToString());
            }
            DataBase.DataBase.UpdateDataTable("select CardNO,XH,pinying,VipName from T_JCZL_Vip", dt);
            dt.Dispose();


        }

        //销售员ID
        public static string WorkerID()
        {
            // Returns the highest WorkerID plus one, or "1000" when the table is empty; a top
            // WorkerID of 1012 gives "1013". Convert.ToDecimal throws if that top value is not
            // numeric.
            string _ID = "1000";

            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 WorkerID FROM T_JCZL_Worker ORDER BY WorkerID DESC;");
            if (dt.Rows.Count > 0)
            {
                _ID = (Convert.ToDecimal(dt.Rows[0][0]) + 1).ToString();
            }
            else
            {
                _ID = "1000";
            }
            return _ID;
        }

        //销售单ID
        public static void getXSdan()
        {
            // The next sale number has to lie above every number in use, so the newest M_ID is
            // read from the gift table, the member sales table and the held-order table Tmp_M.
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 T_vip_GiftToVip_M.M_ID as M_ID FROM T_vip_GiftToVip_M ORDER BY T_vip_GiftToVip_M.M_ID DESC;");
            DataTable dt1 = DataBase.DataBase.SelectDataTable("SELECT TOP 1 T_VIP_XiaoFei_M.M_ID as M_ID FROM T_VIP_XiaoFei_M ORDER BY T_VIP_XiaoFei_M.M_ID DESC;");
            DataTable dt2 = DataBase.DataBase.SelectDataTable("SELECT TOP 1 M_ID FROM Tmp_M ORDER BY M_ID DESC;");
            // Each default "XS-1" becomes -1 once its two-character prefix is removed, which marks
            // a table with no rows.
            string data = "XS-1";
            string data1 = "XS-1";
            string data2 = "XS-1";
            if (dt.Rows.Count > 0)
            {
                data = dt.Rows[0]["M_ID"].ToString();
            }
            if (dt1.Rows.Count > 0)
            {
                data1 = dt1.Rows[0]["M_ID"].ToString();
            }
            if (dt2.Rows.Count > 0)
            {
                data2 = dt2.Rows[0]["M_ID"].ToString();
            }
            data = data.Remove(0, 2);
            data1 = data1.Remove(0, 2);
            data2 = data2.Remove(0, 2);
            string[] sd = new string[3] { data, data1, data2 };

            // Starting the maximum at -5 lets a table's -1 still win, so DZ ends at -1 only when
            // all three tables are empty.
            decimal DZ = Convert.ToDecimal(-5);
            for (int i = 0; i < sd.Length; i++)
            {
                decimal d = Convert.ToDecimal(sd[i]);
                if (d > DZ)
                {
                    DZ = d;
                }
            }
            // For an empty database the base is today's yyyyMMdd followed by 0001, and the stored
            // number is that plus one, ending 0002. Otherwise the newest number plus one is
            // stored: an M_ID of XS5007 gives 5008, and there is no reset when the day changes.
            if (DZ == Convert.ToDecimal(-1))
            {
                DZ = Convert.ToDecimal(DateTime.Now.ToString("yyyyMMdd") + "0001");
            }

            xiaoshoudan = DZ + 1;
        }

        //退货单单ID
        public static string GetTHdan()
        {
            // Return numbers are TH, a yyyyMMdd date and a three-digit counter, and the newest
            // GHS_M row decides whether the counter restarts.
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1  M_ID FROM GHS_M ORDER BY M_ID DESC;");
            string data = "TH-1";
            string data1 = "";
            if (dt.Rows.Count > 0)
            {
                data = dt.Rows[0]["M_ID"].ToString();
            }
            else
            {
                // With no earlier return, the result is TH, today's yyyyMMdd and 001.
                return "TH" + DateTime.Now.ToString("yyyyMMdd") + "001";
            }
            // After the TH prefix is dropped, data1 keeps the whole number and data keeps the
            // first eight characters, the date; Remove(8, 3) throws if fewer than eleven
            // characters follow the prefix.
            data = data.Remove(0, 2);
            data1 = data;
            data = data.Remove(8, 3);
            // If today is later than the stored date, the counter restarts at 001; otherwise the
            // whole stored number is incremented, so a stored number for today ending 005 gives
            // one ending 006.
            if (Convert.ToDecimal(DateTime.Now.ToString("yyyyMMdd")) > Convert.ToDecimal(data))
            {
                data = DateTime.Now.ToString("yyyyMMdd") + "001";
            }
            else
            {

                data = (Convert.ToDecimal(data1) + 1).ToString();

            }
            return "TH" + data;
        }


        /// <summary>
        /// WorkerDataTable only stores and returns a table assigned to it; WorkerDt and NxWorker
        /// below run fresh queries instead.
        /// </summary>
        public static DataTable WorkerDataTable { set { Workerdt = value; } get { return Workerdt; } }
        static DataTable Workerdt;

        /// <summary>
        /// Returns every worker except rows whose WorkerName is 管理员; NxWorker returns all rows.
        /// </summary>
        public static DataTable WorkerDt()
        {
            return DataBase.DataBase.SelectDataTable("select * from T_JCZL_Worker where WorkerName <>'管理员'");
        }
        public static DataTable NxWorker()
        {
            return DataBase.DataBase.SelectDataTable("select * from T_JCZL_Worker");
        }

        /// <summary>
        /// 转义SQL字符串中的单引号
        /// </summary>
        private static string SqlText(string text)
        {
            // Doubles single quotes so a value can sit inside a '...' SQL literal, turning a'b
            // into a''b; a null stays null, which string concatenation then treats as empty.
            return text == null ? text : text.Replace("'", "''");
        }

        /// <summary>
        /// 插入供货商信息
        /// </summary>
        /// <param name="name"></param>
        /// <param name="username"></param>
        /// <param name="tentel"></param>
        /// <param name="eml"></param>
        /// <param name="dizhi"></param>
        /// <param name="zhanghu"></param>
        /// <param name="beizhu"></param>
        /// <returns></returns>
        public static bool InsertJCZL_GHS(string name, string username, string tentel, string eml, string dizhi
            , string zhanghu, string beizhu)
        {
            // Values are appended in parameter order, so name fills MC, username DZ, tentel LXR,
            // eml LXDH, dizhi email, zhanghu ACount and beizhu MyRemark; any exception returns
            // false.
            try
            {
                StringBuilder sb = new StringBuilder();
                sb.Append(" INSERT INTO T_JCZL_GHS (MC,DZ,LXR,LXDH,email,ACount,MyRemark)");
                sb.Append("VALUES");
                sb.Append("('");
                sb.Append(SqlText(name));
                sb.Append("','");
                sb.Append(SqlText(username));
                sb.Append("','");
                sb.Append(SqlText(tentel));
                sb.Append("','");
                sb.Append(SqlText(eml));
                sb.Append("','");
                sb.Append(SqlText(dizhi));
                sb.Append("','");
                sb.Append(SqlText(zhanghu));
                sb.Append("','");
                sb.Append(SqlText(beizhu));
                sb.Append("')");

                DataBase.DataBase.execnonsql(sb.ToString());
                return true;
            }
            catch
            {
                return false;
            }

        }

        /// <summary>
        /// 检索会员信息
        /// </summary>
        /// <param name="Text"></param>
        /// <returns></returns>
        public static DataTable Select_Huiyuan(string Text)
        {

            StringBuilder str = new StringBuilder();
            // Matches members whose pinying or VipTel contains Text, after SqlText has doubled any
            // quotes in it.
            str.Append("select * from SelectHuiYuan where (pinying like '%" + SqlText(Text) + "%') or( VipTel like '%" + SqlText(Text) + "%')");
            return DataBase.DataBase.SelectDataTable(str.ToString());
        }


        public static DataTable Select_Huiyuan_CardNO(string Text)
        {

            StringBuilder str = new StringBuilder();
            // Matches the card number exactly, so only rows with that CardNO come back.
            str.Append("select * from SelectHuiYuan where (CardNO ='" + SqlText(Text) + "')");
            return DataBase.DataBase.SelectDataTable(str.ToString());
        }

        /// <summary>
        /// Has the same signature as AddRootNode, so AddRootNode can be wrapped in it and passed to
        /// Invoke.
        /// </summary>
        delegate void AddNodeCallback(TreeNode tn);


        /// <summary>
        /// When InvokeRequired is true, the calling thread does not own the tree, so the method
        /// re-enters itself through Invoke on the tree's thread, which blocks until the node has
        /// been added.
        /// </summary>
        private static void AddRootNode(TreeNode tn)
        {
            if (GetSet.GetSet._Tv.InvokeRequired)
            {
                AddNodeCallback p = new AddNodeCallback(AddRootNode);
                GetSet.GetSet._Tv.Invoke(p, new object[] { tn});
            }
            else
            {
                GetSet.GetSet._Tv.Nodes.Add(tn);
            }
        }
        static TreeComboBox.TreeComboBox Com;
        static TreeNode NxTN;


        #region 售品类别资料


        /// <summary>
        /// 设置树
        /// </summary>
        public static void SetTreeS()
        {
            // Reads the whole category table once and builds the tree in memory: rows with
            // parentID 0 become roots, and LoadTreeNode hangs each root's descendants under it
            // before the root reaches the control.
            TreeNode tn1 = new TreeNode();
            StringBuilder Data = new StringBuilder();
            Data.Append("select * from T_JCZL_SPLB");
            DataTable dt1 = DataBase.DataBase.SelectDataTable(Data.ToString());
            DataRow[] Rows = dt1.Select("parentID=0");
            foreach (DataRow dr in Rows)
            {
                tn1 = new TreeNode();
                tn1.Text = dr["MC"].ToString();
                tn1.Tag = dr["ID"].ToString();
                LoadTreeNode(tn1.Tag.ToString(), tn1, dt1);
                tn1.Expand();
                // Only the finished root is handed to the UI thread, so the recursion above works
                // only on nodes that are not yet in any TreeView.
                AddRootNode(tn1);
            }
        }


        /// <summary>
        /// 递归树的方法
        /// </summary>
        /// <param name="ID"></param>
        /// <param name="tv"></param>
        /// <param name="dt"></param>
        private static void LoadTreeNode(string ID, TreeNode tv, DataTable dt)
        {
            TreeNode tn;
            // The filter is built by concatenating ID, so the Tag must hold the numeric category
            // ID. Each child found recurses in turn, which requires parentID links to form a tree,
            // since a loop would recurse without end.
            DataRow[] Rows = dt.Select("parentID<>0 and parentID=" + ID + "");
            foreach (DataRow dr in Rows)
            {
                tn = new TreeNode();
                tn.Text = dr["MC"].ToString();
                tn.Tag = dr["ID"].ToString();
                tv.Nodes.Add(tn);
                LoadTreeNode(tn.Tag.ToString(), tn, dt);
            }
        }
        #endregion


        /// <summary>
        /// 设置销售界面Datagridview
        /// </summary>
        /// <param name="Nod"></param>
        /// <returns></returns>
        public static DataTable SetXiaoShouDataGridView(TreeNode Nod)
        {
            // OutMen is computed per row as (KCSL + XSSL) × OutPrice: KCSL 3, XSSL 5 and OutPrice
            // 2 give 16.
            DataTable dt = DataBase.DataBase.SelectDataTable("select  *,((KCSL+XSSL)*OutPrice) as OutMen from XiaoShouSelect");
            // dtet is a shared static table that takes its columns from the first query only;
            // later calls reuse those columns and replace only the rows.
            if (dtet.Columns.Count <= 0)
            {
                foreach (DataColumn dtc in dt.Columns)
                {
                    dtet.Columns.Add(dtc.ColumnName, dtc.DataType);
                }
            }
            // Rows are cleared before the null check, so passing no node empties the shared table
            // and returns null.
            dtet.Rows.Clear();
            if (Nod == null)
            {
                return null;
            }
            // A node tagged 1 shows every row; any other node shows the rows whose id equals its
            // Tag, and addshujuk1 then adds the rows of every node below it.
            if (Nod.Tag.ToString() == "1")
            {
                foreach (DataRow drr in dt.Rows)
                {
                    DataRow dr = dtet.NewRow();
                    foreach (DataColumn drrr in dtet.Columns)
                    {
                        dr[drrr] = drr[drrr.ColumnName];
                    }
                    dtet.Rows.Add(dr);
                }
            }
            else
            {
                foreach (DataRow dra in dt.Select("id=" + Nod.Tag.ToString() + ""))
                {
                    DataRow dr = dtet.NewRow();
                    foreach (DataColumn drrr in dtet.Columns)
                    {
                        dr[drrr] = dra[drrr.ColumnName];
                    }
                    dtet.Rows.Add(dr);
                }
                addshujuk1(Nod, dtet, dt);
            }
            return dtet;

        }

        /// <summary>
        /// For each node, first adds the rows of all its direct children, then recurses into each
        /// child. For node 5 with children 7 and 9, and 12 under 9, rows are added for 7, then 9,
        /// then 12.
        /// </summary>
        private static void addshujuk1(TreeNode tn, DataTable dt, DataTable dt1)
        {
            if (tn.Nodes.Count > 0)
            {
                foreach (TreeNode nod in tn.Nodes)
                {
                    // DataTable column lookup falls back to a case-insensitive match, so "ID" here
                    // and "id" in SetXiaoShouDataGridView reach the same column.
                    foreach (DataRow dra in dt1.Select("ID =" + nod.Tag.ToString() + ""))
                    {
                        DataRow dr = dt.NewRow();
                        foreach (DataColumn drrr in dt.Columns)
                        {
                            dr[drrr.ColumnName] = dra[drrr.ColumnName];
                        }
                        // Any exception from Rows.Add is swallowed, so that row is skipped and the
                        // walk continues.
                        try
                        {
                            dt.Rows.Add(dr);
                        }
                        catch
                        { }
                    }

                }
                foreach (TreeNode nod in tn.Nodes)
                {
                    addshujuk1(nod, dt, dt1);
                }
            }
        }

        /// <summary>
        /// 刷新数据（主要Datagridview)
        /// </summary>
        /// <returns></returns>
        public static DataTable AddXiaoShouDataGridView(string ID)
        {

            StringBuilder str = new StringBuilder();
            str.Append("select * from XiaoShouSelect where GoodBarCode ='" + SqlText(ID) + "'");

            return DataBase.DataBase.SelectDataTable(str.ToString());


        }

        public static DataTable AddXiaoShouDataGridViewFrist(string ID)
        {

            StringBuilder str = new StringBuilder();
            // Substring match on PinYin, after SqlText has doubled any quotes.
            str.Append("select * from XiaoShouSelect where PinYin like '%" + SqlText(ID) + "%'");

            return DataBase.DataBase.SelectDataTable(str.ToString());


        }

        public static DataTable LikeSetXiaoShouDataGridView(string Text)
        {
            StringBuilder str = new StringBuilder();
            // Searches for Text within the name or the barcode and returns the same OutMen column
            // as SetXiaoShouDataGridView.
            str.Append("select *,((KCSL+XSSL)*OutPrice) as OutMen from XiaoShouSelect where " +
                " (GoodName like '%" + SqlText(Text) + "%') or( GoodBarCode like '%" + SqlText(Text) + "%')");
            return DataBase.DataBase.SelectDataTable(str.ToString());


        }

        /// <summary>
        /// 每日销售汇总
        /// </summary>
        /// <param name="Date"></param>
        /// <returns></returns>
        public static DataTable SetMeiRiXiaoShouView(SelectDate Date)
        {

            string data = "";
            DateTime now = DateTime.Now;
            // Formatting and parsing back drops the time of day, so every period is computed from
            // today's midnight.
            DateTime dt = Convert.ToDateTime(now.ToString("yyyy-MM-dd 00:00:00"));
            switch (Date)
            {
                case SelectDate.today:
                    // Single-day periods pass mode 0 with the same start and end date, and longer
                    // periods pass mode 2.
                    data = setDate(dt, dt, 0);
                    break;
                case SelectDate.yesterday:
                    data = setDate(dt.AddDays(-1), dt.AddDays(-1), 0);
                    break;
                case SelectDate.thisweek:
                    // The "d" format gives the weekday number with Sunday as 0, so adding six
                    // modulo seven gives the days since Monday, with Sunday as day six.
                    DateTime first = dt.AddDays(-((Convert.ToInt32(dt.DayOfWeek.ToString("d")) + 6) % 7));
                    // The week runs Monday to Sunday: a Wednesday steps back 2 days to Monday, a
                    // Sunday steps back 6, and Sunday is six days after that Monday.
                    DateTime last = first.AddDays(6);
                    data = setDate(first, last, 2);
                    break;
                case SelectDate.lastweek:
                    // The extra -7 moves to the Monday before: from a Wednesday that is 9 days
                    // back.
                    DateTime first1 = dt.AddDays(-((Convert.ToInt32(dt.DayOfWeek.ToString("d")) + 6) % 7) - 7);
                    DateTime last2 = first1.AddDays(6);
                    data = setDate(first1, last2, 2);
                    break;
                case SelectDate.thismonth:
                    // AddDays(1 - Day) lands on the 1st, so day 17 steps back 16 days; one month
                    // later, less one day, is the month's last day, which is the 29th in a
                    // leap-year February.
                    DateTime last1 = dt.AddDays(1 - dt.Day);//获得该月的第一天
                    DateTime last3 = last1.AddMonths(1);
                    DateTime first5 = last3.AddDays(-1);//月底的一天
                    data = setDate(last1, first5, 2);
                    break;
                case SelectDate.lastMouth:
                    // The 1st of the current month is rebuilt from its yyyy-MM-01 text and moved
                    // back one month; the end is the day before the current 1st, so any day in
                    // March gives February 1 through the end of February.
                    DateTime firstofMouth = Convert.ToDateTime(DateTime.Now.ToString("yyyy-MM-01"));

                    DateTime firstofMouth2 = firstofMouth.AddMonths(-1);

                    DateTime firstofMouth3 = Convert.ToDateTime(firstofMouth2.ToShortDateString());

                    DateTime moonofMouth4 = firstofMouth3.AddMonths(1);

                    DateTime firstofMouth5 = moonofMouth4.AddDays(-1);

                    data = setDate(firstofMouth3, firstofMouth5, 2);
                    break;
                case SelectDate.currentseason:
                    // -(Month - 1) % 3 is minus the number of months since the quarter began. On
                    // May 17 it is -(4) % 3 = -1, giving April 17, then AddDays(1 - 17) gives
                    // April 1, and three months on less a day gives the last day of June.
                    DateTime now1 = dt.AddMonths(-(dt.Month - 1) % 3);
                    DateTime FristDate = now1.AddDays(1 - dt.Day);
                    DateTime LastTime = FristDate.AddMonths(3).AddDays(-1);
                    data = setDate(FristDate, LastTime, 2);
                    break;
                case SelectDate.thisyear:
                    DateTime start = new DateTime(dt.Year, 1, 1);//获得该年的第一天
                    DateTime end = new DateTime(dt.Year, 12, 31);//获得该年的最后一天
                    data = setDate(start, end, 2);
                    break;
                case SelectDate.allDate:
                    // The all-dates range runs from year 1 to today.
                    data = setDate(new DateTime(1, 1, 1), dt, 2);
                    break;
                default:
                    data = "";
                    break;
            }
            return DataBase.DataBase.SelectDataTable(data);
        }
        /// <summary>
        /// 进货统计
        /// </summary>
        /// <param name="Date"></param>
        /// <returns></returns>
        public static DataTable SetJinHuoView(SelectDate Date)
        {
            string data = "";
            DateTime now = DateTime.Now;
            DateTime dt = Convert.ToDateTime(now.ToString("yyyy-MM-dd 00:00:00"));
            switch (Date)
            {
                case SelectDate.today:
                    data = SetJinHuoDate(dt, dt, 0);
                    break;
                case SelectDate.yesterday:
                    data = SetJinHuoDate(dt.AddDays(-1), dt.AddDays(-1), 0);
                    break;
                case SelectDate.thisweek:
                    DateTime first = dt.AddDays(-((Convert.ToInt32(dt.DayOfWeek.ToString("d")) + 6) % 7));
                    DateTime last = first.AddDays(6);
                    data = SetJinHuoDate(first, last, 2);
                    break;
                case SelectDate.lastweek:
                    DateTime first1 = dt.AddDays(-((Convert.ToInt32(dt.DayOfWeek.ToString("d")) + 6) % 7) - 7);
                    DateTime last2 = first1.AddDays(6);
                    data = SetJinHuoDate(first1, last2, 2);
                    break;
                case SelectDate.thismonth:
                    DateTime last1 = dt.AddDays(1 - dt.Day);//获得该月的第一天
                    DateTime last3 = last1.AddMonths(1);
                    DateTime first5 = last3.AddDays(-1);//月底的一天
                    data = SetJinHuoDate(last1, first5, 2);
                    break;
                case SelectDate.lastMouth:
                    DateTime firstofMouth = Convert.ToDateTime(DateTime.Now.ToString("yyyy-MM-01"));

                    DateTime firstofMouth2 = firstofMouth.AddMonths(-1);

                    DateTime firstofMouth3 = Convert.ToDateTime(firstofMouth2.ToShortDateString());

                    DateTime moonofMouth4 = firstofMouth3.AddMonths(1);

                    DateTime firstofMouth5 = moonofMouth4.AddDays(-1);

                    data = SetJinHuoDate(firstofMouth3, firstofMouth5, 2);
                    break;
                case SelectDate.currentseason:
                    DateTime now1 = dt.AddMonths(-(dt.Month - 1) % 3);
                    DateTime FristDate = now1.AddDays(1 - dt.Day);
                    DateTime LastTime = FristDate.AddMonths(3).AddDays(-1);
                    data = SetJinHuoDate(FristDate, LastTime, 2);
                    break;
                case SelectDate.thisyear:

                    DateTime FristY = new DateTime(dt.Year, 1, 1);//获得该年的第一天
                    DateTime LastY = new DateTime(dt.Year, 12, 31);//获得该年的最后一天
                    data = SetJinHuoDate(FristY, LastY, 2);

                    break;
                case SelectDate.allDate:
                    // For purchases the all-dates range ends on the last day of the current year,
                    // not today.
                    data = SetJinHuoDate(new DateTime(1, 1, 1), new DateTime(dt.Year, 12, 31), 2);
                    break;
                default:
                    data = "";
                    break;
            }

            return DataBase.DataBase.SelectDataTable(data);
        }

        /// <summary>
        /// 库存盘点
        /// </summary>
        /// <param name="Date"></param>
        /// <returns></returns>
        public static DataTable SetKuCunYD(SelectDate Date)
        {
            string data = "";
            DateTime now = DateTime.Now;
            DateTime dt = Convert.ToDateTime(now.ToString("yyyy-MM-dd 00:00:00"));
            // This switch has no week or quarter cases, so those values go to the default branch.
            switch (Date)
            {
                case SelectDate.today:
                    data = SetKuCunYD(dt, dt, 0);
                    break;
                case SelectDate.yesterday:
                    data = SetKuCunYD(dt.AddDays(-1), dt.AddDays(-1), 0);
                    break;
                case SelectDate.thismonth:
                    DateTime last1 = dt.AddDays(1 - dt.Day);//获得该月的第一天
                    DateTime last3 = last1.AddMonths(1);
                    DateTime first5 = last3.AddDays(-1);//月底的一天
                    data = SetKuCunYD(last1, first5, 2);
                    break;
                case SelectDate.lastMouth:
                    DateTime firstofMouth = Convert.ToDateTime(DateTime.Now.ToString("yyyy-MM-01"));

                    DateTime firstofMouth2 = firstofMouth.AddMonths(-1);

                    DateTime firstofMouth3 = Convert.ToDateTime(firstofMouth2.ToShortDateString());

                    DateTime moonofMouth4 = firstofMouth3.AddMonths(1);

                    DateTime firstofMouth5 = moonofMouth4.AddDays(-1);

                    data = SetKuCunYD(firstofMouth3, firstofMouth5, 2);
                    break;
                case SelectDate.thisyear:

                    DateTime FristY = new DateTime(dt.Year, 1, 1);//获得该年的第一天
                    DateTime LastY = new DateTime(dt.Year, 12, 31);//获得该年的最后一天
                    data = SetKuCunYD(FristY, LastY, 2);

                    break;
                case SelectDate.allDate:
                    // For stock the all-dates range ends at the current moment, but only its
                    // month, day and year reach the SQL.
                    data = SetKuCunYD(new DateTime(1, 1, 1), DateTime.Now, 2);
                    break;
                default:
                    data = "";
                    break;
            }

            return DataBase.DataBase.SelectDataTable(data);
        }

        /// <summary>
        /// 设置盘点时区SQL语句
        /// </summary>
        /// <param name="fristdate">开始时间</param>
        /// <param name="lastTime">结束时间</param>
        /// <param name="i">查询方式</param>
        /// <returns></returns>
        private static string SetKuCunYD(DateTime fristdate, DateTime lastTime, int i)
        {

            StringBuilder str = new StringBuilder();
            if (i == 0)
            {
                // Builds Access #M/D/Y# literals without leading zeros, so day 5 of month 3
                // becomes #3/5/ followed by the year. Mode 0 matches that single date on rq, and
                // any other mode an inclusive range.
                str.Append("SELECT * FROM SelectKunYD WHERE (((rq)=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#));");
            }
            else
            {
                str.Append("SELECT * FROM SelectKunYD WHERE (((rq)>=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#))" +
                    " and (((rq)<=#" + lastTime.Month + "/" + lastTime.Day + "/" + lastTime.Year + "#));");
            }
            return str.ToString();
        }

        #endregion

        /// <summary>
        /// 折扣表（name 名称，ZK 折扣率）
        /// </summary>
        public static DataTable NxZheKou
        {
            // The table is queried on every read, so each access returns a new DataTable.
            get { return DataBase.DataBase.SelectDataTable("select * from NxZheKou"); }
        }

        /// <summary>
        /// 销售界面商品表
        /// </summary>
        public static DataTable dtet = new DataTable();

        /// <summary>
        /// 销售排行结果
        /// </summary>
        public static DataTable NxXiaoFeiDt = new DataTable();

        /// <summary>
        /// 商品备注（属性）：Title 名称，MC 取值，Column3 可选值
        /// </summary>
        public static DataTable DataBrak = NewDataBrak();

        /// <summary>
        /// The three columns are added without a type, so they hold strings.
        /// </summary>
        static DataTable NewDataBrak()
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("Title");
            dt.Columns.Add("MC");
            dt.Columns.Add("Column3");
            return dt;
        }

        /// <summary>
        /// 修改进货是否执行（库存不足时为 false）
        /// </summary>
        public static bool NxEditJinHuoD;

        /// <summary>
        /// 商品库存（按 NxUserKuChun 取 KCSL 或 XSSL），无此商品为 0
        /// </summary>
        public static string goodKunCun(string GoodID)
        {
            // The ? is an OLE DB positional parameter filled from GoodID. The column read follows
            // NxUserKuChun, the same switch setpingying uses to move stock into XSSL, and a
            // missing product gives "0".
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 KCSL,XSSL from T_JCZL_Goods where GoodID = ?", GoodID);
            return dt.Rows.Count > 0 ? dt.Rows[0][GetSet.GetSet.NxUserKuChun ? "KCSL" : "XSSL"].ToString() : "0";
        }

        /// <summary>
        /// 商品销售库存 XSSL，无此商品为 0
        /// </summary>
        public static string goodXSSL(string GoodID)
        {
            // Always reads XSSL, whatever NxUserKuChun says, and a missing product gives "0".
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 XSSL from T_JCZL_Goods where GoodID = ?", GoodID);
            return dt.Rows.Count > 0 ? dt.Rows[0]["XSSL"].ToString() : "0";
        }

        /// <summary>
        /// 会员赠送记录的时段SQL语句；它的日期参数放在 VipCosdDates
        /// </summary>
        static string GetVipCosd(DateTime fristdate, DateTime lastTime, int i)
        {
            // The SQL uses ? placeholders while the dates go into the shared VipCosdDates, so a
            // caller has to take VipCosdDates along with the returned text before another call
            // replaces it; mode 0 supplies one date, any other mode two.
            if (i == 0)
            {
                VipCosdDates = new object[] { fristdate.Date };
                return "SELECT * FROM VipCostView WHERE (((OpDate)=?));";
            }
            VipCosdDates = new object[] { fristdate.Date, lastTime.Date };
            return "SELECT * FROM VipCostView WHERE (((OpDate)>=?)) and (((OpDate)<=?));";
        }

        static object[] VipCosdDates;

        /// <summary>
        /// 记录库存异动：类别 BDLX，带符号数量 SL，异动后库存 KCSL，成本价与售价（空为无）
        /// </summary>
        public static void InsertT_T_kc_KCYD(string BDLX, string GoodID, string SL, DateTime rq, string MyRemark, string KCSL, string CostPrice, string OutPrice)
        {
            // The category ID for BDLX is looked up first, and if none matches, YDLB stays unset
            // in the new row.
            DataTable lb = DataBase.DataBase.SelectDataTable("select top 1 ID from T_KC_YDLB where BDLX = ?", BDLX);
            // Selecting on an empty ID returns no rows but gives the table's schema, so the new
            // row can be added and saved through UpdateDataTable with the same select.
            string sql = "select * from T_kc_KCYD where ID = ''";
            DataTable dt = DataBase.DataBase.SelectDataTable(sql);
            DataRow dr = dt.NewRow();
            dr["ID"] = Guid.NewGuid().ToString();
            if (lb.Rows.Count > 0)
            {
                dr["YDLB"] = lb.Rows[0]["ID"];
            }
            dr["GoodID"] = GoodID;
            dr["SL"] = SL;
            dr["rq"] = rq.Date;
            dr["MyRemark"] = MyRemark;
            // An empty string stores DBNull rather than text, so passing "" for KCSL, CostPrice or
            // OutPrice leaves that column null.
            dr["KCSL"] = KCSL == "" ? (object)DBNull.Value : KCSL;
            dr["CostPrice"] = CostPrice == "" ? (object)DBNull.Value : CostPrice;
            dr["OutPrice"] = OutPrice == "" ? (object)DBNull.Value : OutPrice;
            dt.Rows.Add(dr);
            DataBase.DataBase.UpdateDataTable(sql, dt);
        }

        // The members only Form1 uses: the cart and statistics tables, the skinned grid headers and context menus, and the
        // queries of the member, purchase, supplier-return and stock-movement screens.
        /// <summary>
        /// 销售单（购物车）：dataGridView1 的数据源
        /// </summary>
        public static DataTable XiaoDataTable = NxTable(new string[] { "商品编号", "名称", "数量:d", "原价:d", "折扣:d", "会员折扣:b", "赠送积分:b",
            "售价:d", "售价小计:d", "销售人员", "销售人员ID", "MyRemark", "库存数量:d", "赠品说明" });

        /// <summary>
        /// 选中的会员（会员管理与刷卡填入）
        /// </summary>
        public static DataTable Vip = NxTable(new string[] { "ID", "CardNO", "VipName", "MC", "CardPoint", "VIpAigo" });

        /// <summary>
        /// 员工业绩明细
        /// </summary>
        public static DataTable YGTJ = NxTable(new string[] { "销售单", "商品编号", "商品名称", "商品规格", "售价", "数量", "折扣", "销售金额" });

        /// <summary>
        /// 会员消费明细
        /// </summary>
        public static DataTable HYTJ = NxTable(new string[] { "销售单", "商品编号", "商品名称", "商品规格", "折扣", "消费数量", "单价", "消费金额" });

        /// <summary>
        /// Columns named "name:d" are decimal, "name:b" bool, the rest text.
        /// </summary>
        static DataTable NxTable(string[] columns)
        {
            // Splits each spec on ':': "数量:d" gives a decimal column 数量, "会员折扣:b" a bool column,
            // and "名称" a string column; any suffix other than d also gives bool.
            DataTable dt = new DataTable();
            foreach (string c in columns)
            {
                string[] s = c.Split(':');
                dt.Columns.Add(s[0], s.Length == 1 ? typeof(string) : s[1] == "d" ? typeof(decimal) : typeof(bool));
            }
            return dt;
        }

        /// <summary>
        /// 金额按小数位（_XSW）取舍
        /// </summary>
        public static decimal NxXS(decimal d)
        {
            // Math.Round on decimal rounds a midpoint to even: with _XSW "2", 2.345 becomes 2.34
            // and 2.355 becomes 2.36. _XSW has to convert to an integer from 0 to 28, or Round
            // throws.
            return Math.Round(d, Convert.ToInt32(GetSet.GetSet._XSW));
        }

        /// <summary>
        /// 表头按皮肤颜色（DataGridViewColumnBegin/Middle/End）从上到下渐变绘制
        /// </summary>
        public static void CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            // Only header cells, with row index -1, are drawn here. Zero-size cells are skipped
            // because LinearGradientBrush rejects an empty rectangle, and an empty Begin colour
            // leaves the default painting.
            if (e.RowIndex != -1 || e.CellBounds.Width <= 0 || e.CellBounds.Height <= 0 || GetSet.GetSet.DataGridViewColumnBegin.IsEmpty)
            {
                return;
            }
            using (LinearGradientBrush b = new LinearGradientBrush(e.CellBounds, GetSet.GetSet.DataGridViewColumnBegin, GetSet.GetSet.DataGridViewColumnEnd, LinearGradientMode.Vertical))
            {
                // The blend puts Begin at the top, Middle halfway and End at the bottom, replacing
                // the two-colour gradient given to the constructor.
                ColorBlend cb = new ColorBlend(3);
                cb.Colors = new Color[] { GetSet.GetSet.DataGridViewColumnBegin, GetSet.GetSet.DataGridViewColumnMiddle, GetSet.GetSet.DataGridViewColumnEnd };
                cb.Positions = new float[] { 0f, 0.5f, 1f };
                b.InterpolationColors = cb;
                e.Graphics.FillRectangle(b, e.CellBounds);
            }
            // Everything except the background is then drawn over the gradient, and Handled stops
            // the grid from painting the cell again.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.Background);
            e.Handled = true;
        }

        /// <summary>
        /// 右键菜单按皮肤颜色绘制
        /// </summary>
        public static void SetMenuStrip(ContextMenuStrip NxMenu)
        {
            // The professional renderer takes its colours from NxMenuColor, which reads the skin
            // colours from GetSet.GetSet.
            NxMenu.RenderMode = ToolStripRenderMode.Professional;
            NxMenu.Renderer = new ToolStripProfessionalRenderer(new NxMenuColor());
        }

        /// <summary>
        /// Maps the three header colours onto the menu: the image margin uses all three as a
        /// gradient, the hovered item uses Middle, and the item and menu borders use End; colours
        /// not overridden keep the professional defaults.
        /// </summary>
        class NxMenuColor : ProfessionalColorTable
        {
            public override Color ImageMarginGradientBegin { get { return GetSet.GetSet.DataGridViewColumnBegin; } }
            public override Color ImageMarginGradientMiddle { get { return GetSet.GetSet.DataGridViewColumnMiddle; } }
            public override Color ImageMarginGradientEnd { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
            public override Color MenuItemSelected { get { return GetSet.GetSet.DataGridViewColumnMiddle; } }
            public override Color MenuItemBorder { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
            public override Color MenuBorder { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
        }

        /// <summary>
        /// 日期段条件，两个参数：起止日期（只取日期部分）
        /// </summary>
        static string NxDates(string column)
        {
            // Each condition carries two ? placeholders, start then end, so the two dates must be
            // the first arguments ahead of any others: NxDates("rq") gives ((rq)>=?) and
            // ((rq)<=?).
            return "((" + column + ")>=?) and ((" + column + ")<=?)";
        }

        /// <summary>
        /// 会员资料：卡号、姓名、拼音或电话含有 Text 的会员（空为全部）
        /// </summary>
        public static DataTable GetVipTable(string Text)
        {
            // One pattern fills all four placeholders; an empty Text gives %%, which matches any
            // non-null value.
            string t = "%" + Text + "%";
            return DataBase.DataBase.SelectDataTable("select * from VipView where (CardNO like ?) or (VipName like ?) or (pinying like ?) or (VipTel like ?)", t, t, t, t);
        }

        /// <summary>
        /// 删除会员（会员资料界面，按 XH）
        /// </summary>
        public static void DeleteT_T_kc_KCYD(string XH)
        {
            // Deletes from the member table by XH; a non-numeric XH throws FormatException before
            // anything is deleted.
            DataBase.DataBase.execnonsql("delete from T_JCZL_Vip where XH = ?", Convert.ToInt64(XH));
        }

        /// <summary>
        /// 采购进货：日期范围内，i=1 按类别（Text 为类别 ID），i=3 按商品名称、编号或批次
        /// </summary>
        public static DataTable GetJinHuoView(DateTime frist, DateTime next, string Text, int i)
        {
            // Arguments follow the placeholder order: the two dates first, then the mode's values.
            // Mode 1 parses Text as a category ID and matches it as SPLBID or parentID, mode 3
            // searches GoodName, GoodID and PCBH, and any other mode filters by date only.
            string sql = "SELECT * FROM JinHuoView WHERE " + NxDates("rq");
            if (i == 1)
            {
                sql += " and ((SPLBID = ?) or (parentID = ?))";
                return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date, Convert.ToInt64(Text), Convert.ToInt64(Text));
            }
            else if (i == 3)
            {
                string t = "%" + Text + "%";
                sql += " and ((GoodName like ?) or (GoodID like ?) or (PCBH like ?))";
                return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date, t, t, t);
            }
            return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date);
        }

        /// <summary>
        /// 采购退货单（FristTime 到 NextTime）
        /// </summary>
        public static DataTable GetGHS_M()
        {
            // The range comes from FristTime and NextTime, which need to be set before the call.
            return DataBase.DataBase.SelectDataTable("SELECT * FROM GHS_M WHERE " + NxDates("rq"), FristTime.Date, NextTime.Date);
        }

        /// <summary>
        /// 采购退货单明细
        /// </summary>
        public static DataTable GetGHS_D(string M_ID)
        {
            // Returns the detail rows of one return order, with M_ID passed as a parameter.
            return DataBase.DataBase.SelectDataTable("SELECT * FROM GHS_D WHERE M_ID = ?", M_ID);
        }

        /// <summary>
        /// 库存异动：日期范围内，商品名称、编号或条码含有 Text
        /// </summary>
        public static DataTable GetKunCunYD(DateTime frist, DateTime next, string Text)
        {
            // The two dates fill the NxDates placeholders, then the same pattern fills the name,
            // GoodID and barcode placeholders.
            string t = "%" + Text + "%";
            return DataBase.DataBase.SelectDataTable("SELECT * FROM SelectKunYD WHERE " + NxDates("rq")
                + " and ((GoodName like ?) or (GoodID like ?) or (GoodBarCode like ?))", frist.Date, next.Date, t, t, t);
        }

        /// <summary>
        /// 删除一条库存异动，成功返回 true
        /// </summary>
        public static bool DeleteYD(DataGridViewRow dgvr)
        {
            try
            {
                // The ID comes from the DataRowView behind the grid row; if the row is bound to
                // anything else, the cast throws, and the error is logged and false returned.
                DataBase.DataBase.execnonsql("delete from T_kc_KCYD where ID = ?", ((DataRowView)dgvr.DataBoundItem)["ID"].ToString());
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }

        /// <summary>
        /// 结账：销售单写入 T_VIP_XiaoFei_M/D 和中间表 T_XiaoFei_M/D（列与挂单 GuaDan 相同，只是表名不同），
        /// 扣减销售库存 XSSL；有会员时（tb.Tag 为会员 XH）按消费积分比例 _XFJF 累计积分、金额、次数，并按积分升级。
        /// 取单（_QuDan）结账后删除原挂单。
        /// </summary>
        public static bool XiaoShouDan(DataTable dt, TextBox tb, string M_ID, DateTime OpDate)
        {
            try
            {
                // tb.Tag carries the member XH; a missing or blank Tag, or an XH with no VipView
                // row, makes this a non-member sale.
                DataTable vip = null;
                if (tb.Tag != null && tb.Tag.ToString() != "")
                {
                    vip = DataBase.DataBase.SelectDataTable("select * from VipView where XH = ?", Convert.ToInt64(tb.Tag));
                }
                bool hy = vip != null && vip.Rows.Count > 0;
                decimal tolMoney = 0;
                decimal jfMoney = 0;
                decimal tolCount = 0;
                foreach (DataRow dr in dt.Rows)
                {
                    // Deleted cart rows are skipped, because reading their fields throws.
                    if (dr.RowState == DataRowState.Deleted)
                    {
                        continue;
                    }
                    // Each line total is rounded to _XSW places before it is summed, so the order
                    // total is the sum of the rounded lines.
                    decimal xj = Math.Round(Convert.ToDecimal(dr["售价小计"]), Convert.ToInt32(GetSet.GetSet._XSW));
                    // Only member sales earn points, and only on lines whose 赠送积分 flag is set;
                    // jfMoney sums those lines.
                    bool jf = hy && Convert.ToBoolean(dr["赠送积分"]);
                    tolMoney += xj;
                    tolCount += Convert.ToDecimal(dr["数量"]);
                    if (jf)
                    {
                        jfMoney += xj;
                    }
                    string sql = "INSERT INTO T_VIP_XiaoFei_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,YWY,YJHJ,JFF,Remark) VALUES(?,?,?,?,?,?,?,?,?,?,?,?)";
                    // Values follow the column list: 售价 goes to OutPrice, 原价 to CostPrice, 折扣 to
                    // GoodAigo, the rounded line total to myPrice, TolMoney and YJHJ, and the
                    // points flag to JFF.
                    object[] values = { M_ID, Convert.ToString(dr["商品编号"]), Convert.ToDecimal(dr["售价"]), Convert.ToDecimal(dr["原价"]),
                        xj, Convert.ToDecimal(dr["数量"]), Convert.ToDecimal(dr["折扣"]), xj, Convert.ToString(dr["销售人员"]), xj, jf, Convert.ToString(dr["赠品说明"]) };
                    DataBase.DataBase.execnonsql(sql, values);
                    //中间表
                    DataBase.DataBase.execnonsql(sql.Replace("T_VIP_XiaoFei_D", "T_XiaoFei_D"), values);
                    // The product's XSSL drops by the line's quantity.
                    DataBase.DataBase.execnonsql("UPDATE T_JCZL_Goods set XSSL = XSSL - ? where GoodID = ?", Convert.ToDecimal(dr["数量"]), Convert.ToString(dr["商品编号"]));
                }

                string myPoint = "0";
                if (hy)
                {
                    // Points are the point-earning amount divided by _XFJF, then passed through
                    // GetNotXiaoShu: 250 with _XFJF 10 gives 25 before that step. A _XFJF of zero
                    // throws here, after the detail rows have been written.
                    myPoint = GetNotXiaoShu((jfMoney / Convert.ToDecimal(GetSet.GetSet._XFJF)).ToString());
                }
                string m = "INSERT INTO T_VIP_XiaoFei_M (M_ID,CardNO,TolMoney,tolCount,TolPoint,OpWorker,OpDate) VALUES(?,?,?,?,?,?,?)";
                // A non-member order stores an empty CardNO. tolCount is the sum of item
                // quantities, while the member's TolCount below grows by one per order.
                object[] mValues = { M_ID, hy ? vip.Rows[0]["CardNO"].ToString() : "", tolMoney, tolCount, Convert.ToDecimal(myPoint), GetSet.GetSet.UserName ?? "", OpDate.Date };
                DataBase.DataBase.execnonsql(m, mValues);
                DataBase.DataBase.execnonsql(m.Replace("T_VIP_XiaoFei_M", "T_XiaoFei_M"), mValues);

                if (hy)
                {
                    DataRow v = vip.Rows[0];
                    // The new points are added to the stored CardPoint, and both pass through
                    // GetNotXiaoShu and Convert.ToInt32 first.
                    int point = Convert.ToInt32(myPoint) + Convert.ToInt32(GetNotXiaoShu(v["CardPoint"].ToString()));
                    DataBase.DataBase.execnonsql("update T_JCZL_Vip set CardPoint = ?,TolMoney = ?,TolCount = ? where XH = ?", point,
                        Convert.ToDecimal(v["TolMoney"]) + tolMoney, Convert.ToDecimal(v["TolCount"]) + 1, Convert.ToInt64(tb.Tag));
                    if (GetSet.GetSet._HuiYuanShengj)
                    {
                        string grade = "";
                        // Grades are read in ascending MinPoint, and the last one the points reach
                        // wins: with MinPoint 0, 500 and 2000 and 800 points, the 500 grade is
                        // chosen. If no grade qualifies, CardGrade is left unchanged.
                        foreach (DataRow dr in DataBase.DataBase.SelectDataTable("SELECT ID, MinPoint FROM T_JCZL_VipGrade ORDER BY MinPoint").Rows)
                        {
                            if (Convert.ToInt32(dr["MinPoint"]) <= point)
                            {
                                grade = dr["ID"].ToString();
                            }
                        }
                        if (grade != "")
                        {
                            DataBase.DataBase.execnonsql("update T_JCZL_Vip set CardGrade = ? where XH = ?", Convert.ToInt64(grade), Convert.ToInt64(tb.Tag));
                        }
                    }
                }

                //取单结账后删除原挂单
                if (!string.IsNullOrEmpty(GetSet.GetSet._QuDan))
                {
                    // _QuDan holds the M_ID of the held order being paid; its Tmp_M and Tmp_D rows
                    // are removed, and the marker is cleared so a later sale does not delete them
                    // again.
                    DataBase.DataBase.execnonsql("delete FROM Tmp_M where M_ID = ?", GetSet.GetSet._QuDan);
                    DataBase.DataBase.execnonsql("delete FROM Tmp_D where M_ID = ?", GetSet.GetSet._QuDan);
                    GetSet.GetSet._QuDan = "";
                }
                return true;
            }
            catch (Exception ex)
            {
                // Any exception is logged with the user name and reported as false; statements
                // this method already ran are not undone here.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }

        // The statistics table of the 日销售统计 screen.
        /// <summary>
        /// 日销售统计：dataGridView15 的数据源。列在绑定之前就有（绑定之后才加的列，Mono 的表格不显示）
        /// </summary>
        public static DataTable RiTJ = NxRiTJ();

        static DataTable NxRiTJ()
        {
            // SetOrdinal(0) moves 日期 to the front, giving the column order 日期, 销售数量, 销售金额, 成本金额,
            // 毛利润.
            DataTable dt = NxTable(new string[] { "销售数量:d", "销售金额:d", "成本金额:d", "毛利润:d" });
            dt.Columns.Add("日期", typeof(DateTime)).SetOrdinal(0);
            return dt;
        }
    }
}
