/*
 * Records sales returns against member sale records. SetDataTuiHuo takes each returned line and
 * shortens or deletes the original detail row in T_VIP_XiaoFei_D. It then has setshuju recompute
 * that sale's master totals, raises the good's XSSL and logs stock movements. It also inserts a
 * new detail row under the return's own M_ID, mirrored into T_XiaoFei_D. After all lines it
 * inserts the return's master row, mirrored into T_XiaoFei_M, and lowers a member's points, spend
 * and visit count where a line asks for it; GetYuiHuoM and GetTuiHuoD read sale masters and their
 * lines.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Data;
using System.Windows.Forms;
using GetSet;

namespace shopmanager
{
    partial class operateDatabase
    {
        public static void AddT_TuiHuo(string ID)
        {
        }
        /// <summary>
        /// Recomputes one sale's totals from its detail rows and writes them to T_VIP_XiaoFei_M,
        /// setting TolPoint as well only when bo is true. SetDataTuiHuo calls it after shortening
        /// or deleting a detail row, so M_ID here is the original sale's number, not the return's.
        /// </summary>
        private static void setshuju(string M_ID, bool bo)
        {
            decimal result = 0;
            decimal js = 0;
            string jfs = "";
            {
                //历史会员积分结余准确性调整

                DataTable dt = DataBase.DataBase.SelectDataTable("select * from T_VIP_XiaoFei_D where M_ID='" + SqlText(M_ID) + "'");
                foreach (DataRow row in dt.Rows)
                {
                    try
                    {
                        // Line total is GoodAigo × Sl × OutPrice rounded to _XSW decimals, with
                        // Math.Round using banker's rounding at midpoints: 0.9 × 2 × 50 with _XSW
                        // 2 gives 90.00. A row whose fields fail to convert throws, is skipped by
                        // the empty catch, keeps its old TolMoney and adds nothing to result or
                        // js.
                        decimal t = Math.Round(Convert.ToDecimal(row["GoodAigo"]) * Convert.ToDecimal(row["Sl"]) * Convert.ToDecimal(row["OutPrice"]), Convert.ToInt32(GetSet.GetSet._XSW));

                        string tolseprice = t.ToString();
                        row["TolMoney"] = tolseprice;
                        //添加商品成交总金额
                        row["myPrice"] = tolseprice;

                        result += Convert.ToDecimal(row["TolMoney"]);
                        //计算单据商品总鞋数
                        js += Convert.ToDecimal(row["Sl"]);
                    }
                    catch
                    {
                    }
                }
                if (bo == true)
                {
                    try
                    {
                        // Points are the recomputed total times _XFJF, cut to the integer part by
                        // removing everything from the decimal point: 123.45 × 1 gives "123". If
                        // conversion fails jfs stays empty and TolPoint is left untouched.
                        decimal point2 = result * Convert.ToDecimal(GetSet.GetSet._XFJF);
                        jfs = point2.ToString();

                        int index1 = jfs.ToString().IndexOf(".");
                        if (index1 != -1)
                        {
                            jfs = jfs.Remove(index1, jfs.Length - index1);
                        }
                    }
                    catch
                    { }
                }

                // The recalculated TolMoney and myPrice are written back to the detail rows before
                // the master row is updated.
                DataBase.DataBase.UpdateDataTable("select * from T_VIP_XiaoFei_D where M_ID='" + SqlText(M_ID) + "'", dt);
                // jfs is non-empty only when bo was true and the point calculation succeeded.
                if (jfs != "")
                {
                    DataBase.DataBase.execnonsql(@"UPDATE T_VIP_XiaoFei_M set TolMoney =" + result + ",TolPoint=" + jfs + ",tolCount=" + js + " where M_ID='" + SqlText(M_ID) + "'");
                }
                else
                {
                    DataBase.DataBase.execnonsql(@"UPDATE T_VIP_XiaoFei_M set TolMoney =" + result + ",tolCount=" + js + " where M_ID='" + SqlText(M_ID) + "'");
                }
            }
        }
        //设置T_VIP_XiaoFei_D
        public static bool SetDataTuiHuo(TextBox textbox, DataTable dt, string SelectedValue, string M_ID)
        {
            // Each row of dt is one returned line, read through the columns 商品编号, 数量, 金额, ID (the
            // original sale detail row), OutPrice, GoodAigo, 扣除积分 and 会员编号. M_ID is the return
            // document's number, textbox.Tag the member card and SelectedValue the operator.
            // Returns true when every statement ran, or false after logging the first exception;
            // statements executed before it stay in the database.
            try
            {
                string selectID = null;
                decimal tolMoney = 0;
                int tolCount = 0;
                // Iterates over a copy of dt's rows.
                foreach (DataRow item in dt.Copy().Rows)
                {
                    string sql1 = "select top 1 * from T_JCZL_Goods where GoodID = '" + SqlText(item["商品编号"].ToString()) + "'";
                    DataTable d1 = DataBase.DataBase.SelectDataTable(sql1);
                    int slks = 0;
                    string m;
                    if (d1.Rows.Count > 0)
                    {
                        slks =Convert.ToInt32(d1.Rows[0]["XSSL"]);
                        m = d1.Rows[0]["InPrice"].ToString();
                        d1.Rows[0]["OutPrice"].ToString();
                    }
                    else
                    {
                        m = "0";
                    }


                    // cksl is the good's current XSSL plus the absolute returned quantity, e.g. 10
                    // + |-2| = 12, and is written back to T_JCZL_Goods after the detail rows are
                    // handled. An unknown good starts from 0, and its return line gets CostPrice 0
                    // through m.
                    int cksl =slks + Math.Abs(Convert.ToInt32(item["数量"])); 
                    //更新后，需产品的收入，数量，金额
                    selectID = Convert.ToInt64(item["ID"]).ToString();
                    // The original sale line is fetched by ID; when none exists the inner loop
                    // does nothing, yet XSSL, the return line and T_TuiHuo are still written.
                    string sql = @"select top 1 * from T_VIP_XiaoFei_D where ID=" + selectID;
                    DataTable dtx = DataBase.DataBase.SelectDataTable(sql);
                    foreach (DataRow row in dtx.Rows)
                    {
                        string SQls = "select top 1 * from T_XiaoFei_D where ID=" + selectID;
                        // Before the original row is changed, a copy of it is passed to
                        // UpdateDataTable against T_XiaoFei_D with the same ID, with AutoIncrement
                        // switched off on its first column.
                        DataTable dt2 = dtx.Copy();
                        dt2.Columns[0].AutoIncrement = false;
                        DataBase.DataBase.UpdateDataTable(SQls, dt2);

                        // Remaining quantity is |Sl| minus |returned|: selling 3 and returning 1
                        // leaves 2 and keeps the row, while returning all 3 gives 0 and takes the
                        // delete branch.
                        row["Sl"] = Math.Abs(Convert.ToDecimal(row["Sl"])) - Math.Abs(Convert.ToDecimal(item["数量"]));
                        bool jf = false;
                        try
                        {
                            // A missing or non-boolean 扣除积分 means no point deduction for this
                            // line.
                            jf = (bool)item["扣除积分"];
                        }
                        catch
                        {
                            jf = false;
                        }
                        if (Convert.ToDecimal(row["Sl"]) > 0)
                        {

                            // The shortened row is saved before setshuju, because setshuju rereads
                            // the sale's rows from the database.
                            DataBase.DataBase.UpdateDataTable(sql, dtx);
                            //更新销售单主表
                            setshuju(row["M_ID"].ToString(), jf);
                            //插入库存修改记录
                            InsertT_T_kc_KCYD("退货", row["GoodID"].ToString(), "+" + Math.Abs(Convert.ToDecimal(item["数量"])), DateTime.Now, "单号：" + M_ID, (Convert.ToDecimal(goodXSSL(row["GoodID"].ToString())) + Math.Abs(Convert.ToDecimal(item["数量"]))).ToString(), row["CostPrice"].ToString(), row["myPrice"].ToString());
                        }
                        else
                        {
                            // If the sale still has other lines, only this row is deleted and the
                            // totals recomputed; if it was the only line, the sale's master row is
                            // deleted too.
                            if (DataBase.DataBase.SelectDataTable("select * from T_VIP_XiaoFei_D where M_ID='" + SqlText(row["M_ID"].ToString()) + "'").Rows.Count > 1)
                            {
                                DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_D WHERE (ID = " + selectID + ")");
                                //更新销售单主表
                                setshuju(row["M_ID"].ToString(), jf);
                            }
                            else
                            {
                                DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_D WHERE (ID = " + selectID + ")");
                                DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_M WHERE (M_ID = '" + SqlText(row["M_ID"].ToString()) + "')");
                            }
                            //插入库存修改记录
                            InsertT_T_kc_KCYD("退货", row["GoodID"].ToString(), "+" + Math.Abs(Convert.ToDecimal(item["数量"])), DateTime.Now, "单号：" + M_ID, (Convert.ToDecimal(goodXSSL(row["GoodID"].ToString())) + Math.Abs(Convert.ToDecimal(item["数量"]))).ToString(), row["CostPrice"].ToString(), row["myPrice"].ToString());
                        }
                    }
                    StringBuilder SQL = new StringBuilder();
                    SQL.Append(@"UPDATE T_JCZL_Goods set XSSL =" + cksl + " where GoodID= '" + SqlText(item["商品编号"].ToString()) + "'");
                    DataBase.DataBase.execnonsql(SQL.ToString());
                    // Sums take dt's 金额 and 数量 as given, signs included, for the return's master
                    // row.
                    tolMoney = tolMoney + Convert.ToDecimal(item["金额"]);

                    tolCount = tolCount + Convert.ToInt32(item["数量"]);
                    bool flag = false;
                    // A null Tag means no member: Tag and Text become empty so the master insert
                    // after the loop can call Tag.ToString(), and JFF is written as false; any
                    // non-null Tag gives JFF true.
                    if (textbox.Tag == null)
                    {
                        flag = false;
                        textbox.Text = "";
                        textbox.Tag = "";
                    }
                    else
                    {
                        flag = true;
                    }
                    StringBuilder sb2 = new StringBuilder();
                    // The return line stores dt's amount as both myPrice and TolMoney and dt's
                    // quantity as Sl, under the return's M_ID with m as CostPrice.
                    sb2.Append("INSERT INTO T_VIP_XiaoFei_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,TolMoney,JFF,YWY,GoodAigo) VALUES('");
                    sb2.Append(SqlText(M_ID));
                    sb2.Append("','");
                    sb2.Append(SqlText(item["商品编号"].ToString()));
                    sb2.Append("',");
                    sb2.Append(Convert.ToDecimal(item["OutPrice"]));
                    sb2.Append(",");
                    sb2.Append(m);
                    sb2.Append(",");
                    sb2.Append(Convert.ToDecimal(item["金额"]));
                    sb2.Append(",");
                    sb2.Append(Convert.ToDecimal(item["数量"]));
                    sb2.Append(",");
                    sb2.Append(Convert.ToDecimal(item["金额"]));
                    sb2.Append(',');
                    sb2.Append(flag);
                    sb2.Append(",'");
                    sb2.Append(SqlText(SelectedValue));
                    sb2.Append("',");
                    sb2.Append(Convert.ToDecimal(item["GoodAigo"]));
                    sb2.Append(")");
                    DataBase.DataBase.execnonsql(sb2.ToString());
                    //中间表插入数据
                    sb2.Replace("T_VIP_XiaoFei_D", "T_XiaoFei_D");
                    DataBase.DataBase.execnonsql(sb2.ToString());

                    //插入退货表
                    StringBuilder t = new StringBuilder();
                    // T_TuiHuo pairs the original detail row's ID with the returned quantity.
                    t.Append("INSERT INTO T_TuiHuo (id,SL) VALUES('");
                    t.Append(selectID);
                    t.Append("','");
                    t.Append(SqlText(item["数量"].ToString()));
                    t.Append("')");
                    DataBase.DataBase.execnonsql(t.ToString());

                    //更新会员积分
                   

                    try
                    {
                        // Member totals drop only when the line asks for point deduction and names
                        // a card; any exception in this block, such as a missing 扣除积分 column, is
                        // swallowed so the return goes on.
                        if ((bool)item["扣除积分"]==true && item["会员编号"]!=null && item["会员编号"].ToString().Trim() != "")
                        {
                            DataTable dthy = DataBase.DataBase.SelectDataTable("select * from T_JCZL_Vip where CardNO='" + SqlText(item["会员编号"].ToString().Trim()) + "'");
                            if (dthy.Rows.Count > 0)
                            {
                                string jfhy = GetNotXiaoShu(dthy.Rows[0]["CardPoint"].ToString());
                                string jehy = dthy.Rows[0]["TolMoney"].ToString();
                                string cshy = dthy.Rows[0]["TolCount"].ToString();
                                //累计积分
                                decimal a = Convert.ToDecimal(jfhy) - Math.Abs(Convert.ToDecimal(GetNotXiaoShu(item["金额"].ToString()))) / Convert.ToDecimal(GetSet.GetSet._XFJF);
                               jfhy=GetNotXiaoShu(a.ToString());
                                //累计金额
                                decimal b = Convert.ToDecimal(jehy) - Math.Abs(Convert.ToDecimal(item["金额"]));
                                jehy = b.ToString();
                                //累计次数
                                decimal c = Convert.ToDecimal(cshy) - Convert.ToDecimal(1);

                                // Each deducting line lowers TolCount by one, so a return with
                                // several lines for the same card lowers it once per line.
                                cshy = c.ToString();

                                DataBase.DataBase.execnonsql(@"UPDATE T_JCZL_Vip set CardPoint=" + jfhy + ",TolMoney=" + jehy + ",TolCount=" + cshy + " where CardNO ='" + SqlText(item["会员编号"].ToString().Trim()) + "'");
                                InsertT_T_kc_KCYD("退货", item["商品编号"].ToString(), "+" + Math.Abs(Convert.ToDecimal(item["数量"])), DateTime.Now, "会员：" + item["会员编号"].ToString() + "单号：" + M_ID, goodXSSL(item["商品编号"].ToString()), "", "");
                            }
                        }
                    }
                    catch { }
                    /////退货商品销售数量及利润更新
                    inserThuiHuoID(goodXSSL(item["商品编号"].ToString()));
                }

                // The return's master row is written once after the loop, using the summed
                // tolMoney and tolCount, the card from textbox.Tag, and OpDate as a #M/d/yyyy#
                // date literal formatted in invariant culture; it is then mirrored into
                // T_XiaoFei_M like the lines.
                StringBuilder Main = new StringBuilder();
                Main.Append("INSERT INTO T_VIP_XiaoFei_M (M_ID,CardNO,TolMoney,tolCount,OpWorker,OpDate) VALUES('");
                Main.Append(SqlText(M_ID));
                Main.Append("','");
                Main.Append(SqlText(textbox.Tag.ToString()));
                Main.Append("',");
                Main.Append(tolMoney);
                Main.Append(",");
                Main.Append(tolCount);
                Main.Append(",'");
                Main.Append(SqlText(SelectedValue));
                Main.Append("',");
                Main.Append("#" + DateTime.Now.ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture) + "#");
                Main.Append(")");
                DataBase.DataBase.execnonsql(Main.ToString());
                //中间表
                Main.Replace("T_VIP_XiaoFei_M", "T_XiaoFei_M");
                DataBase.DataBase.execnonsql(Main.ToString());
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }

        /// <summary>
        /// Keeps the text before the first "." without rounding: "12.9" gives "12", "-3.5" gives
        /// "-3", "7" stays "7".
        /// </summary>
        private static string GetNotXiaoShu(string str)
        {
            string jf = str;
            if (str.IndexOf(".") != -1)
            {
                jf = str.Remove(str.IndexOf("."));
            
            }
            return jf;
        
        }
        /// <summary>
        /// 插入退货商品销售数量
        /// </summary>
        /// <param name="sl"></param>
        private static void inserThuiHuoID(String sl)
        {

            // Stores sl as OldKCSL beside the highest T_VIP_XiaoFei_D ID; SetDataTuiHuo calls this
            // after inserting the return line, so that is normally the ID of the row just added.
            StringBuilder sb2 = new StringBuilder();
            sb2.Append("INSERT INTO T_huoHuoSL (OldKCSL,ID) VALUES('");
            sb2.Append(SqlText(sl));
            sb2.Append("','");
            sb2.Append(TuiHuoID());
            sb2.Append("')");
            DataBase.DataBase.execnonsql(sb2.ToString());
        
        }
        /// <summary>
        /// 查询退货流水号
        /// </summary>
        /// <returns></returns>
        private static string TuiHuoID()
        {
        
            // Rows[0] throws when T_VIP_XiaoFei_D has no rows.
            return DataBase.DataBase.SelectDataTable("SELECT top 1 T_VIP_XiaoFei_D.ID FROM T_VIP_XiaoFei_D  ORDER BY T_VIP_XiaoFei_D.ID DESC;").Rows[0]["ID"].ToString();
        }
        /// <summary>
        /// 查找退货单
        /// </summary>
        /// <returns></returns>
        /// <param name="date"></param>
        /// <param name="str"></param>
        public static DataTable GetYuiHuoM(DateTime date, String str)
        {
            StringBuilder sb = new StringBuilder();
            // A non-empty str matches any M_ID containing it, while an empty str matches sales on
            // exactly date's day; either way only M_IDs containing "XS" come back, newest first.
            if (str != "")
            {
                sb.Append("select * from T_VIP_XiaoFei_M where M_ID like '%"+SqlText(str)+"%' and M_ID like'%XS%' Order By OpDate Desc");
                return DataBase.DataBase.SelectDataTable(sb.ToString());
            }
            else
            {
                sb.Append("select * from T_VIP_XiaoFei_M where OpDate = #");
                // The literal is built from the integer month, day and year, so the text does not
                // depend on culture and the time of day is dropped.
                sb.Append(date.Month + "/" + date.Day + "/" + date.Year);
                sb.Append("# and M_ID like'%XS%' Order By OpDate Desc");
                return DataBase.DataBase.SelectDataTable(sb.ToString());
            }
        }
        /// <summary>
        /// 查找退货商品详情
        /// </summary>
        /// <param name="str"></param>
        /// <returns></returns>
        public static DataTable GetTuiHuoD(String str)
        {
            StringBuilder sb = new StringBuilder();
            // Reads the lines of one sale from XiaoFeiView by exact M_ID.
            sb.Append("select * from XiaoFeiView where  M_ID = '");
            sb.Append(SqlText(str));
            sb.Append("'");
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }
    }
}
