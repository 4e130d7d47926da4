/*
 * Static helpers on the partial operateDatabase class build SQL text by string concatenation and
 * run it through DataBase.DataBase. They cover sale headers and lines, category nodes in
 * T_JCZL_SPLB, Title/MC note rows in T_JCZL_GOODPP, goods rows in T_JCZL_Goods and incoming rows
 * in T_KC_jinHuo. Caller-supplied text goes through EscapeSql and caller-supplied numbers through
 * SqlNumber before being spliced in, and dates are written as #month/day/year# literals. The goods
 * writers share the class-level DataBrak table: after changing a goods row they rebuild that
 * goods' T_JCZL_GOODPP rows from it, so DataBrak must be filled first. GetSet.GetSet.NxUserKuChun
 * decides whether a quantity lands in KCSL or XSSL, and most writers turn any exception into a
 * false result.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Text;
using System.Globalization;
using Chinese;

namespace shopmanager
{
     
    partial class operateDatabase
    {
        /// <summary>
        /// 转义SQL字符串中的单引号
        /// </summary>
        private static string EscapeSql(string value)
        {
            // Doubling each single quote keeps the value inside one quoted SQL literal, so O'Neil
            // becomes O''Neil. A null input is returned as null, which string concatenation then
            // writes as nothing, giving ''.
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// 将数值文本转换为SQL数值字面量
        /// </summary>
        private static string SqlNumber(string value)
        {
            // Parsing with NumberStyles.Float and the invariant culture, then printing again,
            // gives a literal with a dot separator whatever the machine's culture. For example,
            // "12.50" stays "12.50" and "1e3" becomes "1000". Group separators are not accepted,
            // so "1,5" throws FormatException, and null throws ArgumentNullException. Such a throw
            // happens before any statement is built from the value.
            return decimal.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// 设计时间条件
        /// </summary>
         static string SetJinHuoDate(DateTime fristdate, DateTime lastTime, int i)
        {
            // An i of 0 filters JinHuoView on the single day fristdate, and lastTime is then
            // ignored. Any other i gives an inclusive range from fristdate to lastTime. Month
            // comes before day in the literal, so month 3 and day 7 give #3/7/ followed by the
            // year. Only the date parts are written, so a time of day on either argument has no
            // effect.
            StringBuilder sb = new StringBuilder();
            if (i == 0)
            {
                sb.Append("SELECT * FROM JinHuoView WHERE (((rq)=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#));");
            }
            else
            {
                sb.Append("SELECT * FROM JinHuoView WHERE (((rq)>=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#)) and (((rq)<=#" + lastTime.Month + "/" + lastTime.Day + "/" + lastTime.Year + "#));");
            }
            return sb.ToString();
        }

        /// <summary>
        /// 设计时间条件
        /// </summary>
        static string setDate(DateTime fristdate, DateTime lastTime, int i)
         {
            // Applies the same two cases as SetJinHuoDate to T_XiaoFei_M.OpDate: 0 means one day,
            // and any other value means an inclusive range ending at lastTime.
            StringBuilder sb = new StringBuilder();
            if (i == 0)
            {
                sb.Append("SELECT T_XiaoFei_M.* FROM T_XiaoFei_M WHERE (((T_XiaoFei_M.OpDate)=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#));");

            }
            else
            {
                sb.Append("SELECT T_XiaoFei_M.* FROM T_XiaoFei_M WHERE (((T_XiaoFei_M.OpDate)>=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#)) and (((T_XiaoFei_M.OpDate)<=#" + lastTime.Month + "/" + lastTime.Day + "/" + lastTime.Year + "#));");
            }
            return sb.ToString();
        }


        /// <summary>
        /// 返回消费单数据
        /// </summary>
        /// <param name="Text"></param>
        /// <returns></returns>
         public static DataTable GetXiaoDan(DateTime fristdate, DateTime lastTime, string Text)
        {
            //先从消费单号查看，如果没有查到数据再弹出
            StringBuilder sb1 = new StringBuilder();
            // An exact match on M_ID wins. If any sale header carries Text as its id, those rows
            // are returned and the date range is not applied at all.
            sb1.Append("select * from T_XiaoFei_M where M_ID='" + EscapeSql(Text) + "'");
            DataTable dt1 = DataBase.DataBase.SelectDataTable(sb1.ToString());
            if (dt1.Rows.Count > 0)
            {
                return dt1;
            }
            // Otherwise Text is matched as a substring of OpWorker or CardNO, and only headers
            // dated from fristdate through lastTime count. EscapeSql leaves % and _ alone, so
            // those characters in Text act as LIKE wildcards. An empty Text yields '%%', which
            // matches any non-null value in the range.
            StringBuilder sb = new StringBuilder();
            sb.Append("select * from T_XiaoFei_M where  (( OpWorker like '%"+EscapeSql(Text)+"%') or( CardNO like '%"+EscapeSql(Text)+"%') )and (((T_XiaoFei_M.OpDate)>=#" + fristdate.Month + "/" + fristdate.Day + "/" + fristdate.Year + "#)) and (((T_XiaoFei_M.OpDate)<=#" + lastTime.Month + "/" + lastTime.Day + "/" + lastTime.Year + "#));");
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }

        /// <summary>
        /// 设置每日数据
        /// </summary>
        /// <param name="str"></param>
        public static DataTable SetMeiRiSHuJUk(string str)
        {
            StringBuilder sb = new StringBuilder();
            // Returns the T_VIP_XiaoFei_D lines of one sale, matched on M_ID as text; an id with
            // no lines matches no rows.
            sb.Append("select * from T_VIP_XiaoFei_D where M_ID = '" + EscapeSql(str) + "'");
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }

        /// <summary>
        /// 设置数据
        /// </summary>
        public static DataTable SetSHuJU(string str)
        {
            // Lines of sale str in T_XiaoFei_D drive the result. The LEFT JOIN keeps a line even
            // when XiaoShouSelect has no row for its GoodID, and the outer RIGHT JOIN keeps it
            // when no T_JCZL_SPLB category matches, leaving those columns null. zhekou is OutPrice
            // times GoodAigo per line, so a price of 10 and GoodAigo of 3 give 30.
            return DataBase.DataBase.SelectDataTable("SELECT T_XiaoFei_D.*, XiaoShouSelect.parentID AS ParentID, XiaoShouSelect.T_JCZL_SPLB.ID AS SplbID, XiaoShouSelect.GoodName AS GoodName, XiaoShouSelect.GoodsID, (T_XiaoFei_D.OutPrice*T_XiaoFei_D.GoodAigo) AS zhekou, XiaoShouSelect.MyRemark, T_JCZL_SPLB.MC FROM T_JCZL_SPLB RIGHT JOIN (T_XiaoFei_D LEFT JOIN XiaoShouSelect ON T_XiaoFei_D.GoodID = XiaoShouSelect.GoodID) ON T_JCZL_SPLB.ID = XiaoShouSelect.SPLBID WHERE (((T_XiaoFei_D.M_ID)='"+EscapeSql(str)+"'));");
        }


        /// <summary>
        /// 备注中心设置
        /// </summary>
        public static DataTable GetBeiZhu(TreeNode tn, DataTable dt, TreeNode SPLB_ID)
        {
                // Collects the note titles of the category whose id is in tn.Tag into dt, then
                // climbs to each ancestor node in turn, so dt ends up with the node's own titles
                // followed by inherited ones. The nearest node wins on a repeated title. If the
                // leaf has Color and its parent has Color and Size, dt gets the leaf's Color and
                // then the parent's Size. Tag must hold a number, or SqlNumber throws.
                StringBuilder sb = new StringBuilder();
                sb.Append("select * from T_JCZL_GOODPP  where SPLB_ID =" + SqlNumber(tn.Tag.ToString()));
                DataTable SPLBdt = DataBase.DataBase.SelectDataTable(sb.ToString());
                foreach (DataRow dr in SPLBdt.Rows)
                {
                    try
                    {
                        // A row from the category is added only when no existing row in dt has
                        // the same Title.
                        bool found = false;
                        // The comparison is an exact, case-sensitive string match against every
                        // row already in dt, including rows added earlier in this same loop.
                        foreach (DataRow dr1 in dt.Rows)
                        {
                            if (dr["Title"].ToString() == dr1["Title"].ToString())
                            {
                                found = true;
                            }
                        }
                        if (!found && dt.Rows.Count > 0)
                        {
                                DataRow drnew = dt.NewRow();
                                // New rows take their SPLB_ID from the SPLB_ID node's Tag rather
                                // than from tn. The id recorded at each level therefore depends on
                                // the node passed alongside tn, which climbs one level per call
                                // just as tn does.
                                drnew["SPLB_ID"] = SPLB_ID.Tag.ToString();
                                drnew["Title"] = dr["Title"];
                                drnew["MC"] = dr["MC"];
                                dt.Rows.Add(drnew);
                        }
                    }
                    catch { }
                    // The branch above only adds when dt already has rows, so this step seeds an
                    // empty dt with the first category row. From then on the duplicate check
                    // handles every later row.
                    if (dt.Rows.Count <= 0)
                    {
                        DataRow drnew = dt.NewRow();
                        drnew["SPLB_ID"] = SPLB_ID.Tag.ToString();
                        drnew["Title"] = dr["Title"];
                        drnew["MC"] = dr["MC"];
                        dt.Rows.Add(drnew);
                    }
                }
                try
                {
                    // A parent always lists tn among its nodes, so this test passes whenever a
                    // parent exists. At a root node Parent is null, the access throws and the
                    // empty catch ends the climb. The same catch also absorbs any failure from
                    // deeper levels, including a non-numeric ancestor Tag.
                    if (tn.Parent.Nodes.Count > 0)
                    {
                        GetBeiZhu(tn.Parent, dt, SPLB_ID.Parent);
                    }
                }
                catch { }
            
            return dt;
        }

        /// <summary>
        /// 备注中心设置
        /// </summary>
        public static bool savebeizhu(string str, DataTable dt)
        {
            // Replaces every note row of category str. The old rows are deleted first, then each
            // row of dt with a non-empty Title is inserted under the same SPLB_ID. Statements run
            // one at a time, so an exception partway returns false after the delete and whatever
            // inserts had already run.
            try
            {
                // Normalising str once here makes a non-numeric id fail before the delete runs.
                str = SqlNumber(str);
                DataBase.DataBase.execnonsql("DELETE FROM T_JCZL_GOODPP where SPLB_ID =" + str);
                foreach (DataRow dr in dt.Rows)
                {
                    if (dr["Title"].ToString() != "")
                    {
                        StringBuilder sb = new StringBuilder();
                        sb.Append(" INSERT INTO T_JCZL_GOODPP (SPLB_ID,Title,MC)");
                        sb.Append("VALUES");
                        sb.Append("(");
                        sb.Append(str);
                        sb.Append(",'");
                        sb.Append(EscapeSql(dr["Title"].ToString()));
                        sb.Append("','");
                        sb.Append(EscapeSql(dr["MC"].ToString()));
                        sb.Append("')");
                        DataBase.DataBase.execnonsql(sb.ToString());
                    }
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// 备注中心设置
        /// </summary>
        public static DataTable GetBeiZhu(string str)
        {
            // Unlike the TreeNode overload, this filters on parentID, the column that the goods
            // writers below fill with a goods id, rather than on SPLB_ID.
            StringBuilder sb = new StringBuilder();
            sb.Append("select * from T_JCZL_GOODPP  where parentID =" + SqlNumber(str));
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }

        public static DataTable GetBeiZhu1(string str)
        {
            StringBuilder sb = new StringBuilder();
            // Returns the same rows as GetBeiZhu(string), but only the Title and MC columns.
            sb.Append("select Title,MC from T_JCZL_GOODPP  where parentID =" + SqlNumber(str));
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }


        /// <summary>
        /// 更新备注信息
        /// </summary>
        /// <returns></returns>
        public static bool UpdateBeiZhu(string str, DataTable dt)
        {
            StringBuilder sb = new StringBuilder();
            // The select text names the category's rows by SPLB_ID; it is handed to
            // DataBase.DataBase.UpdateDataTable together with dt, and that call's result is
            // returned as is. Nothing here catches exceptions, so a non-numeric str throws out of
            // SqlNumber to the caller.
            sb.Append("select * from T_JCZL_GOODPP  where SPLB_ID =" + SqlNumber(str));
            return DataBase.DataBase.UpdateDataTable(sb.ToString(), dt);
        }


        /// <summary>
        /// 插入新的数据
        /// </summary>
        /// <param name="parentID">父节点</param>
        /// <param name="MC">新加的名称</param>
        public static bool InsertT_JCZL_SPLB(string parentID, string MC)
        {
            try
            {
                // Adds one category row with the given parent and name; ID is not written here. A
                // non-numeric parentID throws in SqlNumber and is reported as false.
                StringBuilder sb = new StringBuilder();
                sb.Append(" INSERT INTO T_JCZL_SPLB (parentID,MC)");
                sb.Append("VALUES");
                sb.Append("(");
                sb.Append(SqlNumber(parentID));
                sb.Append(",'");
                sb.Append(EscapeSql(MC));
                sb.Append("')");
                DataBase.DataBase.execnonsql(sb.ToString());
                return true;
            }
            catch (System.Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// 获取最新分类ID
        /// </summary>
        public static DataTable GetFenleid() {

            // Returns the single row with the largest ID, or no row when the table is empty. It is
            // the newest category only if IDs grow with each insert.
            return DataBase.DataBase.SelectDataTable("SELECT top 1  ID FROM T_JCZL_SPLB ORDER BY T_JCZL_SPLB.ID DESC");
        }

        /// <summary>
        /// 更新分类名称
        /// </summary>
        public static bool SetJieDian(string ID, string MC)
        {
            try
            {
                StringBuilder sb = new StringBuilder();
                // Renames one category. An ID matching no row still returns true, because only an
                // exception gives false.
                sb.Append("UPDATE T_JCZL_SPLB set MC='" + EscapeSql(MC) + "' where ID = " + SqlNumber(ID));
                DataBase.DataBase.execnonsql(sb.ToString());
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// 保存最新数据
        /// </summary>
        public static bool insertJinhuo1(string Goodsid, string PCBH, string GHSID, string GoodID, string DJ, string SL, DateTime rq, 
            string MyRemark, string GoodName, string GoodLB, string CostPrice, string GoodBarCode)
        {
            //先在流水中新增数据
            try
            {
                // The steps run in order. A new T_KC_jinHuo row is added, then the goods row
                // Goodsid has its fields and quantity updated, then its note rows are rebuilt from
                // DataBrak. A null Goodsid returns false before anything is written.
                if (Goodsid == null)
                {
                    return false;
                }
                // Each number is normalised before the first statement, so a bad numeric argument
                // throws here and nothing is written.
                Goodsid = SqlNumber(Goodsid);
                GHSID = SqlNumber(GHSID);
                DJ = SqlNumber(DJ);
                SL = SqlNumber(SL);
                GoodLB = SqlNumber(GoodLB);
                CostPrice = SqlNumber(CostPrice);
                StringBuilder sb = new StringBuilder();
                // DJ fills both the DJ and JinJia columns, and CostPrice fills ShouJia.
                sb.Append("INSERT INTO T_KC_jinHuo (PCBH, GHSID, GoodID, DJ,SL ,rq,MyRemark,JinJia,ShouJia)VALUES ('");
                sb.Append(EscapeSql(PCBH));
                sb.Append("',");
                sb.Append(GHSID);
                sb.Append(",'");
                sb.Append(EscapeSql(GoodID));
                sb.Append("',");
                sb.Append(DJ);
                sb.Append(",");
                sb.Append(SL);
                sb.Append(",#");
                // The date is written as month/day/year inside #...#.
                sb.Append(rq.Month + "/" + rq.Day + "/" + rq.Year);
                sb.Append("#,'");
                sb.Append(EscapeSql(MyRemark));
                sb.Append("',");
                sb.Append(DJ);
                sb.Append(",");
                sb.Append(CostPrice);
                sb.Append(")");
                DataBase.DataBase.execnonsql(sb.ToString());


                //先查询库存量
                decimal Kucunliang = new decimal(0);
                // The flag picks the column that receives the added quantity: KCSL when set, XSSL
                // otherwise. The current value is read back first and SL is added, so KCSL 10 and
                // SL 5 store 15. If no goods row has this id, Rows[0] throws after the T_KC_jinHuo
                // row was already inserted, and the catch returns false.
                if (GetSet.GetSet.NxUserKuChun)
                {
                    Kucunliang = System.Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select * from T_JCZL_Goods where id = " + Goodsid).Rows[0]["KCSL"].ToString());

                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("UPDATE  T_JCZL_Goods set ");
                    sb1.Append("GoodID = '");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("',GoodName ='");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("',GoodBarCode = '");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',GoodLB = ");
                    sb1.Append(GoodLB);
                    // InPrice and CostPrice both take DJ, while OutPrice takes CostPrice; the else
                    // branch writes the same mapping.
                    sb1.Append(",InPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",OutPrice=");
                    sb1.Append(CostPrice);
                    sb1.Append(",CostPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",KCSL=");
                    sb1.Append((Kucunliang + decimal.Parse(SL, CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture));
                    sb1.Append(",MyRemark = '");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("' where id=");
                    sb1.Append(Goodsid);
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }
                else
                {
                    // Mirrors the branch above with XSSL in place of KCSL. The SET lists are
                    // otherwise identical, so a change to one branch needs the same change in the
                    // other.
                    Kucunliang = System.Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select * from T_JCZL_Goods where id = " + Goodsid).Rows[0]["XSSL"].ToString());

                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("UPDATE  T_JCZL_Goods set ");
                    sb1.Append("GoodID = '");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("',GoodName ='");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("',GoodBarCode = '");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',GoodLB = ");
                    sb1.Append(GoodLB);
                    sb1.Append(",InPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",OutPrice=");
                    sb1.Append(CostPrice);
                    sb1.Append(",CostPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",XSSL=");
                    sb1.Append((Kucunliang + decimal.Parse(SL, CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture));
                    sb1.Append(",MyRemark = '");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("' where id=");
                    sb1.Append(Goodsid);
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }


                // The goods' existing T_JCZL_GOODPP rows are deleted, then each DataBrak row with
                // a non-empty Title is written under parentID Goodsid. An empty DataBrak leaves
                // the goods with no note rows.
                StringBuilder sb11 = new StringBuilder();
                sb11.Append("SELECT * FROM T_JCZL_GOODPP where parentID=" + Goodsid);
                DataTable dt = DataBase.DataBase.SelectDataTable(sb11.ToString());
                //先删
                DataBase.DataBase.execnonsql("DELETE FROM T_JCZL_GOODPP where parentID =" + Goodsid);
                foreach (DataRow dr in DataBrak.Rows)
                {
                    if (dr["Title"].ToString() != "")
                    {
                        StringBuilder sb4 = new StringBuilder();
                        sb4.Append("INSERT INTO T_JCZL_GOODPP (parentID,Title,MC) VALUES (");
                        sb4.Append(Goodsid);
                        sb4.Append(",'");
                        sb4.Append(EscapeSql(dr["Title"].ToString()));
                        sb4.Append("','");
                        sb4.Append(EscapeSql(dr["MC"].ToString()));
                        sb4.Append("')");
                        DataBase.DataBase.execnonsql(sb4.ToString());
                    }
                }
                return true;
            }
            catch (Exception ex)
            {
                // Only the exception message and the current user name are logged; the caller just
                // sees false.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }

        }


        /// <summary>
        /// 保存最新数据1
        /// </summary>
        public static bool insertJinhuo(string PCBH, string GHSID, string GoodID, string DJ, string SL, DateTime rq, string MyRemark, string GoodName, string GoodLB, string CostPrice, string GoodBarCode)
        {
            //先在流水中新增数据
            try
            {
                // Unlike insertJinhuo1, this creates the goods row instead of updating one. It
                // adds the T_KC_jinHuo row, inserts a fresh T_JCZL_Goods row, then attaches
                // DataBrak's note rows to it. Number normalisation again comes first, so bad input
                // writes nothing.
                GHSID = SqlNumber(GHSID);
                DJ = SqlNumber(DJ);
                SL = SqlNumber(SL);
                GoodLB = SqlNumber(GoodLB);
                CostPrice = SqlNumber(CostPrice);
                StringBuilder sb = new StringBuilder();
                sb.Append("INSERT INTO T_KC_jinHuo (PCBH, GHSID, GoodID, DJ,SL ,rq,MyRemark,JinJia,ShouJia)VALUES ('");
                sb.Append(EscapeSql(PCBH));
                sb.Append("',");
                sb.Append(GHSID);
                sb.Append(",'");
                sb.Append(EscapeSql(GoodID));
                sb.Append("',");
                sb.Append(DJ);
                sb.Append(",");
                sb.Append(SL);
                sb.Append(",#");
                sb.Append(rq.Month + "/" + rq.Day + "/" + rq.Year);
                sb.Append("#,'");
                sb.Append(EscapeSql(MyRemark));
                sb.Append("',");
                sb.Append(DJ);
                sb.Append(",");
                sb.Append(CostPrice);
                sb.Append(")");
                DataBase.DataBase.execnonsql(sb.ToString());


                //再到商品数据中新增
                if (GetSet.GetSet.NxUserKuChun)
                {

                    // With the flag set, SL becomes the opening KCSL and XSSL starts at 0; the
                    // else branch swaps the two. PinYin is filled from
                    // Chinese.Chinese.ConvertGetFrist applied to GoodName, escaped like the other
                    // text.
                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("INSERT INTO T_JCZL_Goods (GoodID, GoodName, GoodBarCode, GoodLB,InPrice ,OutPrice,CostPrice,KCSL,XSSL,MyRemark,PinYin)VALUES ('");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',");
                    sb1.Append(GoodLB);
                    sb1.Append(",");
                    sb1.Append(DJ);
                    sb1.Append(",");
                    sb1.Append(CostPrice);
                    sb1.Append(",");
                    sb1.Append(DJ);
                    sb1.Append(",");
                    sb1.Append(SL);
                    sb1.Append(",");
                    sb1.Append(0);
                    sb1.Append(",'");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(Chinese.Chinese.ConvertGetFrist(GoodName)));
                    sb1.Append("')");
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }
                else
                {
                    // Mirrors the branch above with the KCSL and XSSL values swapped; keep the two
                    // column lists in step.
                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("INSERT INTO T_JCZL_Goods (GoodID, GoodName, GoodBarCode, GoodLB,InPrice ,OutPrice,CostPrice,KCSL,XSSL,MyRemark,PinYin)VALUES ('");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',");
                    sb1.Append(GoodLB);
                    sb1.Append(",");
                    sb1.Append(DJ);
                    sb1.Append(",");
                    sb1.Append(CostPrice);
                    sb1.Append(",");
                    sb1.Append(DJ);
                    sb1.Append(",");
                    sb1.Append(0);
                    sb1.Append(",");
                    sb1.Append(SL);
                    sb1.Append(",'");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("','");
                    sb1.Append(EscapeSql(Chinese.Chinese.ConvertGetFrist(GoodName)));
                    sb1.Append("')");
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }
                //取商品id,将数据保存到备注中
                StringBuilder sb2 = new StringBuilder();
                // The note rows are tied to whichever goods row has the largest id when this query
                // runs. An empty result returns false after the inserts above have already run.
                sb2.Append("SELECT top 1 id FROM T_JCZL_Goods ORDER BY id DESC");
                DataTable GoodsDt = DataBase.DataBase.SelectDataTable(sb2.ToString());
                if (GoodsDt.Rows.Count <= 0)
                {
                    return false;
                }
                else
                {
                    // Each DataBrak row with a non-empty Title becomes one T_JCZL_GOODPP row under
                    // this id.
                    string id = GoodsDt.Rows[0]["id"].ToString();
                    foreach (DataRow dr in DataBrak.Rows)
                    {
                        if (dr["Title"].ToString() != "")
                        {
                            StringBuilder sb4 = new StringBuilder();
                            sb4.Append("INSERT INTO T_JCZL_GOODPP (parentID,Title,MC) VALUES (");
                            sb4.Append(id);
                            sb4.Append(",'");
                            sb4.Append(EscapeSql(dr["Title"].ToString()));
                            sb4.Append("','");
                            sb4.Append(EscapeSql(dr["MC"].ToString()));
                            sb4.Append("')");
                            DataBase.DataBase.execnonsql(sb4.ToString());
                        }
                    }
                    return true;
                }
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }

        }



        /// <summary>
        /// 检查相同规格
        /// </summary>
        public static void yesornoshuju(DataGridView dataGridView1, DataGridViewRow dr11)
        {
            try
            {
                // 新增类别.bo is set to true on every call, before the check and whether or not a
                // duplicate is found.
                shopmanager.新增类别.bo = true;

                // i counts grid rows whose Column1 text equals dr11's, and dr11 itself is counted
                // when it is in the grid. A count above one therefore means another row shares the
                // value: dr11 plus one match gives i = 2, and dr11 is removed. Rows with a null
                // Column1 are skipped.
                int i = 0;
                foreach (DataGridViewRow dr in dataGridView1.Rows)
                {
                    if (dr.Cells["Column1"].Value != null)
                    {
                        if (dr.Cells["Column1"].Value.ToString() == dr11.Cells["Column1"].Value.ToString())
                        {
                            i++;
                        }
                    }
                }
                if (i > 1)
                {
                    // The OK/Cancel answer is not read, so dr11 is removed whichever button is
                    // pressed. If dr11's own Column1 is null, the comparison throws, the empty
                    // catch absorbs it and nothing is removed.
                    MessageBox.Show("拥有相同规格", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                    dataGridView1.Rows.Remove(dr11);
                }

            }
            catch { }
        }


        /// <summary>
        /// 新增商品数据
        /// </summary>
        public static bool InserGoods(string GoodID, string GoodName, string GoodBarCode, string GoodLB, string DJ, string SL, string CostPrice, string MyRemark)
        {
            try
            {
                // Creates a goods row with SL as KCSL regardless of NxUserKuChun. XSSL and PinYin
                // are not listed, so they get whatever the table supplies for omitted columns.
                GoodLB = SqlNumber(GoodLB);
                DJ = SqlNumber(DJ);
                SL = SqlNumber(SL);
                CostPrice = SqlNumber(CostPrice);
                StringBuilder sb2 = new StringBuilder();
                sb2.Append("INSERT INTO T_JCZL_Goods (GoodID, GoodName, GoodBarCode, GoodLB,InPrice ,OutPrice,CostPrice,KCSL,MyRemark)VALUES ('");
                sb2.Append(EscapeSql(GoodID));
                sb2.Append("','");
                sb2.Append(EscapeSql(GoodName));
                sb2.Append("','");
                sb2.Append(EscapeSql(GoodBarCode));
                sb2.Append("',");
                sb2.Append(GoodLB);
                sb2.Append(",");
                sb2.Append(DJ);
                sb2.Append(",");
                sb2.Append(CostPrice);
                sb2.Append(",");
                sb2.Append(DJ);
                sb2.Append(",");
                sb2.Append(SL);
                sb2.Append(",'");
                sb2.Append(EscapeSql(MyRemark));
                sb2.Append("')");
                DataBase.DataBase.execnonsql(sb2.ToString());



                //取商品id,将数据保存到备注中
                StringBuilder sb1 = new StringBuilder();
                sb1.Append("SELECT top 1 id FROM T_JCZL_Goods ORDER BY id DESC");
                DataTable GoodsDt = DataBase.DataBase.SelectDataTable(sb1.ToString());
                if (GoodsDt.Rows.Count <= 0)
                {
                    return false;
                }
                else
                {
                    string id = GoodsDt.Rows[0]["id"].ToString();
                    // Every DataBrak row is inserted here, including ones with an empty Title.
                    // insertJinhuo, insertJinhuo1 and UPDATEJinhuo skip those rows.
                    foreach (DataRow dr in DataBrak.Rows)
                    {
                        
                            StringBuilder sb = new StringBuilder();
                            sb.Append("INSERT INTO T_JCZL_GOODPP (parentID,Title,MC) VALUES (");
                            sb.Append(id);
                            sb.Append(",'");
                            sb.Append(EscapeSql(dr["Title"].ToString()));
                            sb.Append("','");
                            sb.Append(EscapeSql(dr["MC"].ToString()));
                            sb.Append("')");
                            DataBase.DataBase.execnonsql(sb.ToString());
                        
                    }
                    return true;
                }
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }


        /// <summary>
        /// 更新进货数据
        /// </summary>
        public static bool UPDATEJinhuo(string Goodsid, string jinhuoid, string PCBH, string GHSID, string GoodID, string DJ, string SL, DateTime rq,
            string MyRemark, string GoodName, string GoodLB, string CostPrice, string GoodBarCode, DataGridViewRow dvr)
        {

          
            //先在流水中修改数据
            try
            {
                // NxEditJinHuoD is a class-level flag set to true on entry. It goes back to false
                // only on the negative-stock exit below, so a null Goodsid, an exception or a full
                // save all leave it true.
                NxEditJinHuoD = true;
                if (Goodsid == null)
                {
                    return false;
                }


                //先查询库存量
                decimal Kucunliang = new decimal(0);
                string Kucunliang2 = "";
               
                    // Current stock comes from goodKunCun(GoodID), keyed by the GoodID text, while
                    // the writes below address the goods row by its numeric Goodsid. The value in
                    // dvr's Column26 cell is subtracted as the row's earlier quantity.
                    Kucunliang = System.Convert.ToDecimal(goodKunCun(GoodID));

                    // If removing the earlier quantity would drop stock below zero, nothing is
                    // written and true is returned; the cleared NxEditJinHuoD is the only sign
                    // that no save happened. The new SL is not considered here, so stock 3 with an
                    // earlier quantity of 5 stops even when SL is 8.
                    if ((Kucunliang - System.Convert.ToDecimal(dvr.Cells["Column26"].Value.ToString())) < 0)
                    {
                        NxEditJinHuoD = false;
                        return true;
                    }
                    // New stock = current - old quantity + new quantity; for example, 20 - 5 + 8 =
                    // 23. SL is read in invariant form, as SqlNumber below reads it.
                    Kucunliang2 = ((Kucunliang - System.Convert.ToDecimal(dvr.Cells["Column26"].Value.ToString())) + decimal.Parse(SL, CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture);
                Goodsid = SqlNumber(Goodsid);
                GHSID = SqlNumber(GHSID);
                DJ = SqlNumber(DJ);
                SL = SqlNumber(SL);
                GoodLB = SqlNumber(GoodLB);
                CostPrice = SqlNumber(CostPrice);
         
                // A null jinhuoid skips the T_KC_jinHuo update, but the goods row and its note
                // rows are still updated. When an id is given, that row's current SL is read
                // first; if no row has the id, Rows[0] throws and nothing below runs.
                if (jinhuoid != null)
                {
                    jinhuoid = SqlNumber(jinhuoid);
                    decimal NxBianzhengqian = System.Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select * from T_KC_jinHuo where id = " + jinhuoid).Rows[0]["SL"].ToString());

                    StringBuilder sb = new StringBuilder();
                    sb.Append("UPDATE T_KC_jinHuo set");
                    sb.Append(" PCBH ='");
                    sb.Append(EscapeSql(PCBH));
                    sb.Append("',GHSID =");
                    sb.Append(GHSID);
                    sb.Append(" ,JinJia=");
                    sb.Append(DJ);
                    sb.Append(",ShouJia=");
                    sb.Append(CostPrice);
                    sb.Append(",GoodID='");
                    sb.Append(EscapeSql(GoodID));
                    sb.Append("',DJ = ");
                    sb.Append(DJ);
                    sb.Append(",SL = ");
                    sb.Append(SL);
                    sb.Append(",rq =#");
                    sb.Append(rq.Month + "/" + rq.Day + "/" + rq.Year);
                    sb.Append("#,MyRemark='");
                    sb.Append(EscapeSql(MyRemark));
                    sb.Append("' where id = ");
                    sb.Append(jinhuoid);

                   
                    DataBase.DataBase.execnonsql(sb.ToString());
                }


                // Kucunliang2 replaces KCSL or XSSL outright, with the column chosen by the flag
                // as in insertJinhuo1. In both cases the value was derived from goodKunCun's
                // result.
                if (GetSet.GetSet.NxUserKuChun)
                {
                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("UPDATE  T_JCZL_Goods set ");
                    sb1.Append("GoodID = '");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("',GoodName ='");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("',GoodBarCode = '");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',GoodLB = ");
                    sb1.Append(GoodLB);
                    sb1.Append(",InPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",OutPrice=");
                    sb1.Append(CostPrice);
                    sb1.Append(",CostPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",KCSL=");
                    sb1.Append(Kucunliang2);
                    sb1.Append(",MyRemark = '");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("' where id=");
                    sb1.Append(Goodsid);
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }
                else
                {
                    StringBuilder sb1 = new StringBuilder();
                    sb1.Append("UPDATE  T_JCZL_Goods set ");
                    sb1.Append("GoodID = '");
                    sb1.Append(EscapeSql(GoodID));
                    sb1.Append("',GoodName ='");
                    sb1.Append(EscapeSql(GoodName));
                    sb1.Append("',GoodBarCode = '");
                    sb1.Append(EscapeSql(GoodBarCode));
                    sb1.Append("',GoodLB = ");
                    sb1.Append(GoodLB);
                    sb1.Append(",InPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",OutPrice=");
                    sb1.Append(CostPrice);
                    sb1.Append(",CostPrice=");
                    sb1.Append(DJ);
                    sb1.Append(",XSSL=");
                    sb1.Append(Kucunliang2);
                    sb1.Append(",MyRemark = '");
                    sb1.Append(EscapeSql(MyRemark));
                    sb1.Append("' where id=");
                    sb1.Append(Goodsid);
                    DataBase.DataBase.execnonsql(sb1.ToString());
                }


                // Note rows are rebuilt from DataBrak exactly as in insertJinhuo1: delete all rows
                // under Goodsid, then insert each non-empty Title.
                StringBuilder sb11 = new StringBuilder();
                sb11.Append("SELECT * FROM T_JCZL_GOODPP where parentID=" + Goodsid);
                DataTable dt = DataBase.DataBase.SelectDataTable(sb11.ToString());
                //先删
                DataBase.DataBase.execnonsql("DELETE FROM T_JCZL_GOODPP where parentID =" + Goodsid);
                  

                foreach (DataRow dr in DataBrak.Rows)
                {
                    if (dr["Title"].ToString() != "")
                    {
                        StringBuilder sb4 = new StringBuilder();
                        sb4.Append("INSERT INTO T_JCZL_GOODPP (parentID,Title,MC) VALUES (");
                        sb4.Append(Goodsid);
                        sb4.Append(",'");
                        sb4.Append(EscapeSql(dr["Title"].ToString()));
                        sb4.Append("','");
                        sb4.Append(EscapeSql(dr["MC"].ToString()));
                        sb4.Append("')");
                        DataBase.DataBase.execnonsql(sb4.ToString());
                    }
                }
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }

        }




        /// <summary>
        /// 更新进货数据1
        /// </summary>
        public static bool UPDATEJinhuo1(string Goodsid, string GoodID, string DJ, string SL, 
           string MyRemark, string GoodName, string GoodLB, string CostPrice, string GoodBarCode)
        {
            try
            {
                // Edits only the goods row's GoodID, GoodName, GoodBarCode, GoodLB and MyRemark;
                // prices and quantities in T_JCZL_Goods and T_KC_jinHuo stay as they are. A null
                // Goodsid returns false before any write.
                if (Goodsid == null)
                {
                    return false;
                }
                Goodsid = SqlNumber(Goodsid);
                GoodLB = SqlNumber(GoodLB);


                StringBuilder sb1 = new StringBuilder();
                sb1.Append("UPDATE  T_JCZL_Goods set ");
                sb1.Append("GoodID = '");
                sb1.Append(EscapeSql(GoodID));
                sb1.Append("',GoodName ='");
                sb1.Append(EscapeSql(GoodName));
                sb1.Append("',GoodBarCode = '");
                sb1.Append(EscapeSql(GoodBarCode));
                sb1.Append("',GoodLB = ");
                sb1.Append(GoodLB);
                sb1.Append(",MyRemark = '");
                sb1.Append(EscapeSql(MyRemark));
                sb1.Append("' where id=");
                sb1.Append(Goodsid);
                DataBase.DataBase.execnonsql(sb1.ToString());


                StringBuilder sb11 = new StringBuilder();
                sb11.Append("SELECT * FROM T_JCZL_GOODPP where parentID=" + Goodsid);
                DataTable dt = DataBase.DataBase.SelectDataTable(sb11.ToString());
                //先删
                DataBase.DataBase.execnonsql("DELETE FROM T_JCZL_GOODPP where parentID =" + Goodsid);
                // Each insert has its own try, so a failing row is skipped, the rest are still
                // written and the method still returns true. Rows with empty titles are inserted
                // as well.
                foreach (DataRow dr in DataBrak.Rows)
                {
                    try
                    {

                        StringBuilder sb4 = new StringBuilder();
                        sb4.Append("INSERT INTO T_JCZL_GOODPP (parentID,Title,MC) VALUES (");
                        sb4.Append(Goodsid);
                        sb4.Append(",'");
                        sb4.Append(EscapeSql(dr["Title"].ToString()));
                        sb4.Append("','");
                        sb4.Append(EscapeSql(dr["MC"].ToString()));
                        sb4.Append("')");
                        DataBase.DataBase.execnonsql(sb4.ToString());
                    }
                    catch { }

                }
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }

        }



        /// <summary>
        /// 查询关联数据
        /// </summary>
        public static string datatablesum(string str)
        {
            // Runs three independent probes, one per table, each adding its own line. The result
            // lists every table that references GoodID str, and an empty string means none did.
            // With rows only in T_KC_jinHuo and T_vip_GiftToVip_D, the first and third lines are
            // returned.
            string SumStr = "";
            try
            {
                // A message is added only when a row exists.
                // When there is no row, Rows[0] throws and the check is skipped without a message.
                DataBase.DataBase.SelectDataTable("select top 1 GoodID from T_KC_jinHuo where GoodID= '" + EscapeSql(str) + "'").Rows[0]["GoodID"].ToString();
                SumStr = SumStr + "   商品进货单有相关数据！\n";
            }
            catch
            { }
            try
            {
                DataBase.DataBase.SelectDataTable("select top 1 GoodID from T_VIP_XiaoFei_D where GoodID= '" + EscapeSql(str) + "'").Rows[0]["GoodID"].ToString();
                SumStr = SumStr + "   商品存在消费记录！\n";
            }
            catch
            { }
            try
            {
                // This probe also converts KCSL to decimal, so a found row whose KCSL is null or
                // not numeric throws and adds no line.
                System.Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select top 1 KCSL from T_vip_GiftToVip_D where GoodID= '" + EscapeSql(str) + "'").Rows[0]["KCSL"].ToString());
                SumStr = SumStr + "   商品存在会员赠送记录！\n";
            }
            catch
            { }
            return SumStr;
        }





        /// <summary>
        /// 删除商品数据
        /// </summary>
        public static bool DelectShuJu(string str)
        {
            try
            {
                // Removes the goods row by numeric id only; its T_JCZL_GOODPP note rows and the
                // rows that datatablesum checks are not touched here. An id matching no row still
                // returns true.
                StringBuilder sb = new StringBuilder();
                sb.Append("DELETE FROM T_JCZL_Goods WHERE (id = " + SqlNumber(str) + ")");
                DataBase.DataBase.execnonsql(sb.ToString());
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }


        /// <summary>
        /// 删除节点
        /// </summary>
        public static bool DeleteJieDian(string str)
        {
            try
            {
                // The node row is deleted first, then the rows whose parentID is this ID, which
                // reaches direct children only; rows below those children are left in place. Note
                // rows in T_JCZL_GOODPP with this SPLB_ID are not deleted here.
                str = SqlNumber(str);
                DataBase.DataBase.execnonsql("DELETE from T_JCZL_SPLB where ID="+str);
                DataBase.DataBase.execnonsql("DELETE from T_JCZL_SPLB where parentID=" + str);
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }
    }
}
