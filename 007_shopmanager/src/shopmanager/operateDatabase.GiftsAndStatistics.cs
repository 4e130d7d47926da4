/*
 * Builds Access-style SQL text for member consumption lookups, member deletion with stock restore,
 * category dropdown rows and sales and returns statistics, and returns the results as DataTables
 * from the DataBase helper. GetDateTime writes the shared FristTime and NextTime, and the ranking
 * and statistics methods read them, so it has to run first whenever the period changes. SetData
 * and SetData1 refill the shared DataBrak table. GetXiaoFeiPaiHang fills the shared NxXiaoFeiDt
 * table through the recursive NxGetDatas or GetDatas. Date bounds are spliced in as #M/D/Y#
 * literals built from the month, day and year parts, so the current culture does not change them.
 */
using System;
using System.Windows.Forms;
using System.Data;

using System.Text;
using System.Collections.Generic;
using System.Globalization;
using System.Data.OleDb;
using DataBase;
using GetSet;
using journal;
namespace shopmanager
{
    partial class operateDatabase
    {
        //设置会员消费
        public static DataTable SetVipSelect(SelectDate Date)
        {
            // Turns a SelectDate choice into a start and end day, has GetVipCosd build the SQL,
            // and runs it together with VipCosdDates. The third argument is 0 for the single-day
            // choices and 2 for the ranges. The dates stay local, so FristTime and NextTime are
            // not changed here.
            string nxsql = "";
            DateTime nxToDayDate = DateTime.Now;
            DateTime nxFristTime;
            DateTime nxNexTime;
            DateTime nxYueFristTime;
            DateTime nxYueLastTime;
            DateTime nxThisYearDate;
            DateTime nxThisYearLastDate;
            DateTime nxAllFristTime;
            DateTime nxAllNextTime;
            // Formatting the date and parsing it back drops the time of day, so every range below
            // starts at midnight.
            nxFristTime = Convert.ToDateTime(nxToDayDate.ToString("yyyy-MM-dd 00:00:00"));
            switch (Date)
            {
                case SelectDate.today:
                    nxsql = GetVipCosd(nxFristTime, nxFristTime, 0);
                    break;
                case SelectDate.yesterday:
                    nxsql = GetVipCosd(nxFristTime.AddDays(-1), nxFristTime.AddDays(-1), 0);
                    break;
                case SelectDate.thismonth:
                    // Going back Day-1 days lands on the 1st. On day 15, AddDays(-14) gives day 1,
                    // and adding a month then subtracting a day gives the month's last day,
                    // whether it has 28, 30 or 31 days.
                    nxYueFristTime = nxFristTime.AddDays(1 - nxFristTime.Day);
                    nxNexTime = nxYueFristTime.AddMonths(1).AddDays(-1);
                    nxsql = GetVipCosd(nxYueFristTime, nxNexTime, 2);
                    break;
                case SelectDate.lastMouth:
                    //设置tm为当月1号的时间
                    DateTime tm = System.DateTime.Parse(DateTime.Now.ToString("yyyy-MM-01"));
                    //设置tm1为上个月1号的时间
                    DateTime tm1 = tm.AddMonths(-1);
                    // The ToShortDateString round trip keeps only the date part. tm2 is then the
                    // 1st of the current month, and the day before it is the last day of the
                    // previous month.
                    nxYueFristTime = Convert.ToDateTime(tm1.ToShortDateString());
                    DateTime tm2 = nxYueFristTime.AddMonths(1);
                    nxYueLastTime = tm2.AddDays(-1);
                    nxsql = GetVipCosd(nxYueFristTime, nxYueLastTime, 2);
                    break;
                case SelectDate.thisyear:
                    nxThisYearDate = new DateTime(nxFristTime.Year, 1, 1);
                    nxThisYearLastDate = new DateTime(nxFristTime.Year, 12, 31);
                    nxsql = GetVipCosd(nxThisYearDate, nxThisYearLastDate, 2);
                    break;
                case SelectDate.allDate:
                    // Covers year 1 up to the present moment, so all stored records fall inside
                    // the range.
                    nxAllFristTime = new DateTime(1, 1, 1);
                    nxAllNextTime = DateTime.Now;
                    nxsql = GetVipCosd(nxAllFristTime, nxAllNextTime, 2);
                    break;
                default:
                    // Any other choice, such as NextNian or thisweek, leaves the SQL text empty
                    // and passes it on unchanged.
                    nxsql = "";
                    break;
            }
            return DataBase.DataBase.SelectDataTable(nxsql, VipCosdDates);
        }
        private static string SqlInteger(string value)
        {
            // Produces text to splice into SQL as a bare number. It trims the input, parses it as
            // a long with the invariant culture and writes back canonical digits, so " 0042 "
            // becomes "42". Null, "abc" or a value beyond the range of long gives the literal
            // NULL. A comparison with "= NULL" is true for no row, so bad input gives an empty
            // result rather than a syntax error.
            long number;
            if (value != null && long.TryParse(value.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, out number))
            {
                return number.ToString(CultureInfo.InvariantCulture);
            }
            return "NULL";
        }
        public static DataTable GetVipSelect(DateTime fristdate, DateTime lastTime, string Text)
        {
            // The text is matched as a substring of M_ID, CardNO or VipName, and empty text
            // becomes '%%', which matches any non-null value. Both date bounds are inclusive and
            // carry no time, so they mean midnight of those days.
            StringBuilder build = new StringBuilder();
            build.Append("select * from VipCostView where  ((M_ID like '%" + SqlText(Text) + "%') or( CardNO like '%" + SqlText(Text) + "%') or( VipName like '%" + SqlText(Text) + "%') )and (((OpDate)>=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#)) and (((OpDate)<=#" + lastTime.Month + "/" + lastTime.Day + "/" + lastTime.Year + "#));");

            return DataBase.DataBase.SelectDataTable(build.ToString());
        }
        /// <summary>
        /// 显示会员消费信息
        /// </summary>
        /// <param name="str"></param>
        /// <returns></returns>
        public static DataTable SetVipXXCosd(string str)
        {
            StringBuilder build = new StringBuilder();
            // Returns every VipAllCorsdView row whose M_ID equals the given value exactly, with no
            // date filter.
            build.Append("select * from VipAllCorsdView where M_ID = '" + SqlText(str) + "'");

            return DataBase.DataBase.SelectDataTable(build.ToString());
        }
        /// <summary>
        /// 删除会员
        /// </summary>
        /// <param name="str"></param>
        /// <returns></returns>
        public static bool DeleteVip(string str)
        {
            DataTable dt;
            try
            {
                // The gift detail rows are read before anything is deleted because their SL values
                // are the quantities to return to stock. The master and detail rows are removed
                // only after the stock updates.
                dt = DataBase.DataBase.SelectDataTable("select * from T_vip_GiftToVip_D where M_ID = '" + SqlText(str) + "'");
                Dictionary<int, int> newsl = new Dictionary<int, int>();
                foreach (DataRow dr in dt.Rows)
                {
                    //获得物品ID
                    int id = Convert.ToInt32(dr["GoodID"].ToString());
                    //获得数量
                    int sl = Convert.ToInt32(dr["SL"].ToString());
                    // Stock for each good is read only once. Later rows for the same good add to
                    // the value already in the dictionary. For example, rows for good 7 with SL 2
                    // and 3 and stock 10 end in a single update that writes 15. If a good has no
                    // stock row, Rows[0] throws and the catch returns false.
                    if (!newsl.ContainsKey(id))
                    {
                        //获得原有数量
                        newsl[id] = Convert.ToInt32(DataBase.DataBase.SelectDataTable("select top 1 KCSL from  T_JCZL_Goods where GoodID = '" + id + "'").Rows[0]["KCSL"].ToString());
                    }
                    //数量加上原有数量
                    newsl[id] += sl;
                }
                foreach (KeyValuePair<int, int> kv in newsl)
                {
                    //更新数据
                    DataBase.DataBase.execnonsql("update T_JCZL_Goods set KCSL=" + kv.Value + " where GoodID ='" + kv.Key + "'");
                }
                // The master row goes first, then the detail rows for the same M_ID.
                DataBase.DataBase.execnonsql("delete FROM T_vip_GiftToVip_M where M_ID = '" + SqlText(str) + "'");
                DataBase.DataBase.execnonsql("delete FROM T_vip_GiftToVip_D where M_ID = '" + SqlText(str) + "'");
                return true;
            }
            catch (Exception ex)
            {
                // Any exception is logged with the current user name and reported as false. It is
                // not rethrown.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }
        /// <summary>
        /// 按钮下拉事件
        /// </summary>
        /// <param name="str">关联的关系字段</param>
        public static void SetData(TreeComboBox.TreeComboBox str)
        {
            // DataBrak is shared, so it is cleared first to stop rows from an earlier selection
            // from piling up. Each matching T_JCZL_GOODPP row adds one row, with MC set to the
            // prompt text and the option name placed in Column3.
            DataBrak.Rows.Clear();
            // A NxTag whose text is not an integer becomes NULL through SqlInteger, which leaves
            // DataBrak empty.
            DataTable dt1 = DataBase.DataBase.SelectDataTable("select * from T_JCZL_GOODPP where SPLB_ID = " + SqlInteger(str.NxTag.ToString()));
            //根据关联信息查找 关联表信息
            foreach (DataRow dr1 in dt1.Rows)
            {
                DataRow dr = DataBrak.NewRow();
                dr["Title"] = dr1["Title"];
                dr["MC"] = "请选择";
                dr["Column3"] = dr1["MC"];
                
                DataBrak.Rows.Add(dr);
            }

        }
        public static void SetData(string str)
        {
            // Same as the TreeComboBox overload, but it takes the category value directly as text.
            DataBrak.Rows.Clear();
            DataTable dt1 = DataBase.DataBase.SelectDataTable("select * from T_JCZL_GOODPP where SPLB_ID = " + SqlInteger(str));
            //根据关联信息查找 关联表信息
            foreach (DataRow dr1 in dt1.Rows)
            {
                DataRow dr = DataBrak.NewRow();
                dr["Title"] = dr1["Title"];
                dr["MC"] = "请选择";
                dr["Column3"] = dr1["MC"];

                DataBrak.Rows.Add(dr);
            }

        }
        public static void SetData1(string str)
        {
            DataBrak.Rows.Clear();
            // Selects by parentID rather than SPLB_ID and copies MC as is. Column3 takes a value
            // looked up against the goods row instead of always using the option's own name.
            DataTable dt1 = DataBase.DataBase.SelectDataTable("select * from T_JCZL_GOODPP where parentID = " + SqlInteger(str));
            //根据关联信息查找 关联表信息
            foreach (DataRow dr1 in dt1.Rows)
            {
                DataRow dr = DataBrak.NewRow();
                dr["Title"] = dr1["Title"];
                dr["MC"] = dr1["MC"];
                // Runs one extra query per row. It fetches the MC of a T_JCZL_GOODPP row with the
                // same Title whose SPLB_ID equals the GoodLB of the goods row whose id is str.
                DataTable dt = DataBase.DataBase.SelectDataTable("SELECT T_JCZL_GOODPP.MC FROM T_JCZL_GOODPP LEFT JOIN T_JCZL_Goods ON T_JCZL_GOODPP.SPLB_ID = T_JCZL_Goods.GoodLB WHERE (((T_JCZL_GOODPP.Title)='" + SqlText(dr1["Title"].ToString()) + "') AND ((T_JCZL_Goods.id)=" + SqlInteger(str) + "));");

                // When that lookup finds nothing, Column3 falls back to this row's own MC.
                if(dt.Rows.Count>0)
                dr["Column3"] = dt.Rows[0]["MC"];
                else
                dr["Column3"] = dr1["MC"];
                DataBrak.Rows.Add(dr);
            }

        }
        /// <summary>
        /// 获取查询时间设置
        /// </summary>
        public static void GetDateTime(SelectDate Date)
        {
            // Writes the shared FristTime and NextTime fields. GetXiaoFeiPaiHang,
            // GetTuiHuoPaiHang, GetWorkerData and the GetDataVerver methods read them, so this
            // call must come first. Both bounds are dates at midnight.
            DateTime nxToDayDate = DateTime.Now;
            DateTime nxFristTime;
            nxFristTime = Convert.ToDateTime(nxToDayDate.ToString("yyyy-MM-dd 00:00:00"));
            switch (Date)
            {
                case SelectDate.today:
                    // Today and yesterday use the same day as both start and end.
                    NextTime = nxFristTime;
                    FristTime = nxFristTime;
                    break;
                case SelectDate.yesterday:
                    NextTime = nxFristTime.AddDays(-1);
                    FristTime = nxFristTime.AddDays(-1);
                    break;
                case SelectDate.thismonth:
                    FristTime = nxFristTime.AddDays(1 - nxFristTime.Day);
                    NextTime = FristTime.AddMonths(1).AddDays(-1);
                    break;
                case SelectDate.lastMouth:
                    //设置tm为当月1号的时间
                    DateTime tm = System.DateTime.Parse(DateTime.Now.ToString("yyyy-MM-01"));
                    //设置tm1为上个月1号的时间
                    DateTime tm1 = tm.AddMonths(-1);
                    // The previous month runs from its 1st to the day before the current month's
                    // 1st.
                    FristTime = Convert.ToDateTime(tm1.ToShortDateString());
                    DateTime tm2 = FristTime.AddMonths(1);
                    NextTime = tm2.AddDays(-1);

                    break;
                case SelectDate.thisyear:
                    FristTime = new DateTime(nxFristTime.Year, 1, 1);
                    NextTime = new DateTime(nxFristTime.Year, 12, 31);
                    break;
                case SelectDate.NextNian:
                    // Covers the whole calendar year before the current one.
                    FristTime = new DateTime(nxFristTime.Year-1, 1, 1);
                    NextTime = new DateTime(nxFristTime.Year-1, 12, 31);
                    break;
                case SelectDate.allDate:
                    FristTime = new DateTime(1, 1, 1);
                    // Here allDate ends at today's midnight, while SetVipSelect uses the current
                    // moment.
                    NextTime = nxFristTime;
                    break;
                // thisweek, lastweek and unlisted choices leave both fields as the previous call
                // set them.
                case SelectDate.thisweek:
                    break;
                case SelectDate.lastweek:
                    break;
                case SelectDate.currentseason:
                    // The unary minus applies before %, so month 5 gives -(4)%3 = -1 and day 15 of
                    // month 5 moves back to day 15 of month 4. The next line then goes back 14
                    // days to day 1 of month 4, and the end is three months later less a day, the
                    // last day of month 6.
                    FristTime = nxFristTime.AddMonths(-(nxFristTime.Month - 1) % 3);
                    FristTime = FristTime.AddDays(1 - nxFristTime.Day);
                    NextTime = FristTime.AddMonths(3).AddDays(-1);
                    break;
                default:

                    break;
            }
        }
        /// <summary>
        /// 小费排行
        /// </summary>
        /// <param name="Text">文本</param>
        /// <param name="LP">循环次数</param>
        /// <param name="NxTV">类别</param> 
        /// <returns></returns>
        public static DataTable GetXiaoFeiPaiHang(string Text, int LP, TreeView NxTV)
        {
            // NxXiaoFeiDt is shared: its rows are cleared on every call, and its columns are added
            // only on the first call, when it has none.
            NxXiaoFeiDt.Rows.Clear();
            if (NxXiaoFeiDt.Columns.Count <= 0)
            {
                NxXiaoFeiDt.Columns.Add("M_ID");
                NxXiaoFeiDt.Columns.Add("GoodID");
                NxXiaoFeiDt.Columns.Add("GoodName");
                NxXiaoFeiDt.Columns.Add("MyRemark");
                NxXiaoFeiDt.Columns.Add("Sl");
                NxXiaoFeiDt.Columns.Add("OutPrice");
                NxXiaoFeiDt.Columns.Add("myPrice");
                NxXiaoFeiDt.Columns.Add("InPrice");
                NxXiaoFeiDt.Columns.Add("ChenBen");
                NxXiaoFeiDt.Columns.Add("GoodBarCode");
                NxXiaoFeiDt.Columns.Add("GoodLB");
                NxXiaoFeiDt.Columns.Add("MC");
                NxXiaoFeiDt.Columns.Add("GoodAigo");
                NxXiaoFeiDt.Columns.Add("OpDate");
                NxXiaoFeiDt.Columns.Add("YWY");
                NxXiaoFeiDt.Columns.Add("MaoLiRun");
                NxXiaoFeiDt.Columns.Add("Remark");
            }
            // The number inside the WHERE clause is a marker. It is replaced by a condition ending
            // in "and", which joins it to the fixed M_ID like '%XS%' test. ChenBen is InPrice*Sl
            // and MaoLiRun is myPrice minus that, so InPrice 3, Sl 4 and myPrice 20 give 12 and 8.
            // The RIGHT JOINs keep detail rows that have no matching goods or category.
            string nxStrSQLJ = "SELECT PinYin,T_VIP_XiaoFei_D.Remark,T_VIP_XiaoFei_D.GoodAigo,T_VIP_XiaoFei_D.M_ID,T_JCZL_Goods.GoodID,GoodName, MyRemark, Sl, T_VIP_XiaoFei_D.OutPrice, myPrice, InPrice, (InPrice*Sl) AS ChenBen,GoodBarCode, GoodLB, MC, OpDate, YWY,(myPrice-(InPrice*Sl))as MaoLiRun FROM T_VIP_XiaoFei_M RIGHT JOIN (T_JCZL_SPLB RIGHT JOIN (T_JCZL_Goods RIGHT JOIN T_VIP_XiaoFei_D ON T_JCZL_Goods.GoodID = T_VIP_XiaoFei_D.GoodID) ON T_JCZL_SPLB.ID = T_JCZL_Goods.GoodLB) ON T_VIP_XiaoFei_M.M_ID = T_VIP_XiaoFei_D.M_ID WHERE (99999999999  T_VIP_XiaoFei_D.M_ID like '%XS%') ORDER BY T_VIP_XiaoFei_M.OpDate DESC;";
            
            if (LP == 0)
            {
                if (Text == "")
                {
                    // Empty search text becomes that category name, so the lookup below looks for
                    // the category whose MC is that text.
                    Text = "所有分类";
                }
                //所有分类 和搜索框搜索
                //先来搜分类，搜到的话就用ID来搜索
                DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 * from T_JCZL_SPLB where MC='" + SqlText(Text) + "' ");
                if (dt.Rows.Count > 0)
                {
                    // When a category matches, the SQL filters only by date. NxGetDatas then keeps
                    // the rows of that category and all of its descendant categories in memory.
                    string TiaoJian = " ((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#)) and ";
                    nxStrSQLJ = nxStrSQLJ.Replace("99999999999", TiaoJian);
                    NxGetDatas(DataBase.DataBase.SelectDataTable(nxStrSQLJ), dt.Rows[0]["ID"].ToString(), DataBase.DataBase.SelectDataTable("select * from T_JCZL_SPLB"));
                    return NxXiaoFeiDt;
                }
                else
                {
                    // When no category matches, the text is treated as a barcode or pinyin
                    // fragment. Control falls through to the final query, whose raw result is
                    // returned instead of NxXiaoFeiDt.
                    string TiaoJian = "  ((GoodBarCode like '%" + SqlText(Text) + "%') or (PinYin like '%" + SqlText(Text) + "%'))and((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#)) and ";
                    nxStrSQLJ = nxStrSQLJ.Replace("99999999999", TiaoJian);
                }
            }
            else if (LP == 1)
            {
                string TiaoJian = " ((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#)) and ";
                nxStrSQLJ = nxStrSQLJ.Replace("99999999999", TiaoJian);
                // LP 1 collects the rows for the tree's selected node and everything under it. A
                // null selection returns an empty NxXiaoFeiDt.
                GetDatas(DataBase.DataBase.SelectDataTable(nxStrSQLJ), NxTV.SelectedNode);
                return NxXiaoFeiDt;
            }
            else if (LP == 2)
            {
                // LP 2 filters only by the date range and returns the raw query result.
                string TiaoJian = " ((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#)) and ";
                nxStrSQLJ = nxStrSQLJ.Replace("99999999999", TiaoJian);
            }
            //执行搜索
            return DataBase.DataBase.SelectDataTable(nxStrSQLJ);
        }
        private static void NxGetDatas(DataTable NxXiaoFei, string ID, DataTable NxSPLB)
        {
            DataRow NxDr;
            // Copies the rows whose GoodLB equals ID, then recurses into the child categories
            // found through parentID in NxSPLB. Each category's rows come before its children's
            // rows. PinYin is selected but not copied.
            foreach (DataRow NxDrs in NxXiaoFei.Select("GoodLB = " + ID))
            {
                try
                {
                    NxDr = NxXiaoFeiDt.NewRow();
                    NxDr["M_ID"] = NxDrs["M_ID"];
                    NxDr["GoodID"] = NxDrs["GoodID"];
                    NxDr["GoodName"] = NxDrs["GoodName"];
                    NxDr["MyRemark"] = NxDrs["MyRemark"];
                    NxDr["Sl"] = NxDrs["Sl"];
                    NxDr["OutPrice"] = NxDrs["OutPrice"];
                    NxDr["myPrice"] = NxDrs["myPrice"];
                    NxDr["InPrice"] = NxDrs["InPrice"];
                    NxDr["ChenBen"] = NxDrs["ChenBen"];
                    NxDr["GoodBarCode"] = NxDrs["GoodBarCode"];
                    NxDr["GoodLB"] = NxDrs["GoodLB"];
                    NxDr["MC"] = NxDrs["MC"];
                    NxDr["GoodAigo"] = NxDrs["GoodAigo"];
                    NxDr["OpDate"] = NxDrs["OpDate"];
                    NxDr["YWY"] = NxDrs["YWY"];
                    NxDr["MaoLiRun"] = NxDrs["MaoLiRun"];
                    NxDr["Remark"] = NxDrs["Remark"];
                    NxXiaoFeiDt.Rows.Add(NxDr);
                }
                catch (Exception NxEx)
                {
                    // A row that fails to copy shows its message in a dialog, and the loop
                    // continues with the next row.
                    MessageBox.Show(NxEx.Message);
                }
            }
            foreach (DataRow NxDrs1 in NxSPLB.Select("parentID=" + ID))
            {
                NxGetDatas(NxXiaoFei, NxDrs1["ID"].ToString(), NxSPLB);
            }
        }
        private static void GetDatas(DataTable NxXiaoFei, TreeNode NxTn)
        {
            // Works like NxGetDatas, but walks the TreeView: each node's Tag must hold the
            // category id that is compared with GoodLB, and child nodes are visited recursively.
            if (NxTn != null)
            {
                DataRow NxDr;
                foreach (DataRow NxDrs in NxXiaoFei.Select("GoodLB = " + NxTn.Tag.ToString()))
                {
                    try
                    {
                        NxDr = NxXiaoFeiDt.NewRow();
                        NxDr["M_ID"] = NxDrs["M_ID"];
                        NxDr["GoodID"] = NxDrs["GoodID"];
                        NxDr["GoodName"] = NxDrs["GoodName"];
                        NxDr["MyRemark"] = NxDrs["MyRemark"];
                        NxDr["Sl"] = NxDrs["Sl"];
                        NxDr["OutPrice"] = NxDrs["OutPrice"];
                        NxDr["myPrice"] = NxDrs["myPrice"];
                        NxDr["InPrice"] = NxDrs["InPrice"];
                        NxDr["ChenBen"] = NxDrs["ChenBen"];
                        NxDr["GoodBarCode"] = NxDrs["GoodBarCode"];
                        NxDr["GoodLB"] = NxDrs["GoodLB"];
                        NxDr["MC"] = NxDrs["MC"];
                        NxDr["GoodAigo"] = NxDrs["GoodAigo"];
                        NxDr["OpDate"] = NxDrs["OpDate"];
                        NxDr["YWY"] = NxDrs["YWY"];
                        NxDr["MaoLiRun"] = NxDrs["MaoLiRun"];
                        NxDr["Remark"] = NxDrs["Remark"];
                        NxXiaoFeiDt.Rows.Add(NxDr);
                    }
                    catch (Exception NxEx)
                    {
                        MessageBox.Show(NxEx.Message);
                    }
                }
                foreach (TreeNode NxNodeChilrens in NxTn.Nodes)
                {
                    GetDatas(NxXiaoFei, NxNodeChilrens);
                }
            }
        }
        //退货排行
        public static DataTable GetTuiHuoPaiHang(string Text)
        {
            StringBuilder Build = new StringBuilder();
            // Empty text gives a date-only filter. Otherwise GoodName or GoodBarCode must contain
            // the text.
            if (Text != "")
            {
                Build.Append("select * from TuiHuoView where  ((GoodName like '%" + SqlText(Text) + "%') or(GoodBarCode like '%" + SqlText(Text) + "%')  )and((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#));");
            }
            else
            {
                Build.Append("select * from TuiHuoView where ((OpDate>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#) and (OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#));");
            }
            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 会员统计信息
        /// </summary>
        public static DataTable GetVipTJView(string Text)
        {
            StringBuilder Build = new StringBuilder();
            // Has no date filter. The pinying test sits outside the parentheses, but every test is
            // joined by OR, so a match on any of the four columns keeps the row.
            Build.Append("select * from T_JCZL_Vip where  ((CardNO like '%" + SqlText(Text) + "%') or(VipName like '%" + SqlText(Text) + "%')  or(VipTel like '%" + SqlText(Text) + "%') ) or pinying like '%" + SqlText(Text) + "%'");

            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 职员业绩
        /// </summary>
        /// <returns></returns>
        public static DataTable GetWorkerData()
        {

            StringBuilder Build = new StringBuilder();
            Build.Append("SELECT * FROM XiaoFeiView ");
            // No space is needed before ORDER BY because the closing parenthesis already separates
            // the tokens. Rows come out highest TolMoney first.
            Build.Append("where (((OpDate)>=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "#  and (OpDate)<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#))");
            Build.Append("ORDER BY TolMoney DESC;");
            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 日统计
        /// </summary>
        public static DataTable GetDataVerverDay()
        {
            StringBuilder Build = new StringBuilder();
            // One row per OpDate value inside the inclusive range. Jingjia multiplies cost by
            // quantity for each line before summing, so lines with cost 2 and Sl 3 and with cost 5
            // and Sl 1 give 11.
            Build.Append("SELECT OpDate, Sum(T_VIP_XiaoFei_D.Sl) AS shuliang, Sum(T_VIP_XiaoFei_D.myPrice) AS Shoujia, Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS Jingjia FROM T_JCZL_Goods RIGHT JOIN (XiaoFei_M RIGHT JOIN T_VIP_XiaoFei_D ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID GROUP BY OpDate HAVING( OpDate >=#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "# and OpDate<=#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "#);");
            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 每天统计
        /// </summary>
        /// <returns></returns>
        public static DataTable GetMTJData(DateTime date)
        {
            StringBuilder Build = new StringBuilder();
            // Gives the totals for each sale M_ID on exactly the given date.
            Build.Append("SELECT T_VIP_XiaoFei_D.M_ID, Sum(T_VIP_XiaoFei_D.Sl) AS Sl之总计, Sum(T_VIP_XiaoFei_D.myPrice) AS myPrice之总计, Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS CostPrice之总计 FROM T_JCZL_Goods RIGHT JOIN (XiaoFei_M RIGHT JOIN T_VIP_XiaoFei_D ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID WHERE (((XiaoFei_M.OpDate)=#" + date.Month + "/" + date.Day + "/" + date.Year + "#))GROUP BY T_VIP_XiaoFei_D.M_ID;");

            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 月统计
        /// </summary>
        /// <returns></returns>
        public static DataTable GetDataVerverMouth()
        {
            StringBuilder Build = new StringBuilder();
            // Groups by the month text yyyy-MM. Zero-padded text sorts in time order, so a range
            // that starts mid-month still includes that whole month's group.
            Build.Append(" SELECT Sum(T_VIP_XiaoFei_D.Sl) AS Sl之总计, Sum(T_VIP_XiaoFei_D.myPrice) AS myPrice之总计, Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS CostPrice之总计,Format(XiaoFei_M.OpDate,\"yyyy-MM\") AS MyDate FROM T_JCZL_Goods RIGHT JOIN (XiaoFei_M RIGHT JOIN T_VIP_XiaoFei_D ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID GROUP BY Format(XiaoFei_M.OpDate,\"yyyy-MM\")HAVING (((Format([OpDate],\"yyyy-MM\"))>=Format(#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "  #,\"yyyy-MM\") And (Format([OpDate],\"yyyy-MM\"))<=Format(#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "  #,\"yyyy-MM\")));");
            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 每月统计
        /// </summary>
        /// <returns></returns>
        public static DataTable GetMTJMouth(DateTime date)
        {
            StringBuilder Build = new StringBuilder();
            // One row per OpDate within the month of the given date. Only that date's year and
            // month matter.
            Build.Append("SELECT XiaoFei_M.OpDate,Sum(T_VIP_XiaoFei_D.Sl) AS Sl之总计, Sum(T_VIP_XiaoFei_D.myPrice) AS myPrice之总计, Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS CostPrice之总计 FROM T_JCZL_Goods RIGHT JOIN (XiaoFei_M RIGHT JOIN T_VIP_XiaoFei_D ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID GROUP BY XiaoFei_M.OpDate HAVING Format([OpDate],\"yyyy-MM\") =Format(#" + date.Month + "/" + date.Day + "/" + date.Year + "#,\"yyyy-MM\")");

            return DataBase.DataBase.SelectDataTable(Build.ToString());
        }
        /// <summary>
        /// 获取年统计
        /// </summary>
        /// <returns></returns>
        public static DataTable GetDataVerverNian()
        {
            StringBuilder Build = new StringBuilder();
            // Works like the month statistics, but groups and compares on the four-digit year
            // text.
            Build.Append(" SELECT Sum(T_VIP_XiaoFei_D.Sl) AS Sl之总计, Sum(T_VIP_XiaoFei_D.myPrice) AS myPrice之总计, Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS CostPrice之总计,Format(XiaoFei_M.OpDate,\"yyyy\") AS MyDate FROM T_JCZL_Goods RIGHT JOIN (XiaoFei_M RIGHT JOIN T_VIP_XiaoFei_D ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID GROUP BY Format(XiaoFei_M.OpDate,\"yyyy\")HAVING (((Format([OpDate],\"yyyy\"))>=Format(#" + FristTime.Month + "/" + FristTime.Day + "/" + FristTime.Year + "  #,\"yyyy\") And (Format([OpDate],\"yyyy\"))<=Format(#" + NextTime.Month + "/" + NextTime.Day + "/" + NextTime.Year + "  #,\"yyyy\")));");
            return DataBase.DataBase.SelectDataTable(Build.ToString());


        }
        /// <summary>
        /// 按年显示同月 统计
        /// </summary>
        /// <param name="date"></param>
        /// <returns></returns>
        public static DataTable GetMTJNian(DateTime date)
        {
            StringBuilder build = new StringBuilder();
            // Only date.Year is used. The 1/1 and 12/31 bounds keep the monthly groups of that
            // year.
            build.Append("SELECT " +
                " Sum(T_VIP_XiaoFei_D.Sl) AS Sl之总计, " +
                "Sum(T_VIP_XiaoFei_D.myPrice) AS myPrice之总计, " +
                "Sum(T_VIP_XiaoFei_D.CostPrice*T_VIP_XiaoFei_D.Sl) AS CostPrice之总计," +
                "Format(XiaoFei_M.OpDate,\"yyyy-MM\") AS MyDate " +
                "FROM T_JCZL_Goods " +
                "RIGHT JOIN (" +
                    "XiaoFei_M " +
                    "RIGHT JOIN T_VIP_XiaoFei_D " +
                    "ON XiaoFei_M.M_ID=T_VIP_XiaoFei_D.M_ID) " +
                    "ON T_JCZL_Goods.GoodID=T_VIP_XiaoFei_D.GoodID GROUP BY Format([XiaoFei_M.OpDate],\"yyyy-MM\") HAVING Format([OpDate],\"yyyy-MM\") >=Format(#" + 1 + "/" + 1 + "/" + date.Year + "#,\"yyyy-MM\") and ");
            build.Append(" Format([OpDate],\"yyyy-MM\") <=Format(#" + 12 + "/" + 31 + "/" + date.Year + "#,\"yyyy-MM\") ");
            return DataBase.DataBase.SelectDataTable(build.ToString());
        }
        /// <summary>
        /// 入库序号
        /// </summary>
        public static string XiaoFeiID
        {
            get
            {
                // Reads and writes the static field xiaoFeiID, which all callers share.
                return xiaoFeiID;
            }
            set
            {
                xiaoFeiID = value;
            }
        }
        /// <summary>
        /// 消费退货信息
        /// </summary>
        /// <param name="XiaoFeiID"></param>
        /// <returns></returns>
        public static int T_TuiHuo(string XiaoFeiID)
        {
            // The parameter hides the XiaoFeiID property, so the query uses the argument. SL
            // values are summed and the absolute value is returned, so rows of -2 and -3 give 5.
            // No rows give 0, and an exception is swallowed, returning whatever was summed before
            // it.
            int retu = 0;
            try
            {
                DataTable dt = DataBase.DataBase.SelectDataTable("select  * from T_TuiHuo where id='" + SqlText(XiaoFeiID) + "'");
                if (dt.Rows.Count > 0)
                {
                    foreach (DataRow dr in dt.Rows)
                    {
                        retu = retu + Convert.ToInt32(dr["SL"].ToString());
                    }

                }
            }
            catch { }
            return Math.Abs(retu);
        }

    }
}
