/*
 * Records a goods exchange in two halves. First, the newly taken goods are saved as a sale under a
 * fresh XS number, with stock, member points, totals and grade raised. Then the returned goods are
 * saved as negative rows under a fresh XT number, the original sale lines are reduced or deleted,
 * and the member's figures are lowered again. The XS_D, TH_D, JH_PC and AutoGoodID properties each
 * query the last stored number on every read and build the next one, mostly from today's yyyyMMdd
 * date and a four-digit counter. GuaDan saves a held order into Tmp_D and Tmp_M, Insert deletes
 * Tmp rows for its sale number when GetSet._QuDan is set, and GetDan and GetDan_M read an order or
 * a member row back.
 */
using DataBase;
using GetSet;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace shopmanager
{
    partial class operateDatabase
    {
        /// <summary>
        /// 换货操作
        /// </summary>
        /// <param name="dt1">原卖出商品</param>
        /// <param name="dt2">退还商品清单</param>
        /// <param name="tb">会员卡号</param>
        /// <param name="OpWorker">操作人员</param>
        /// <param name="caozuorenyuan">操作人员下拉框</param>
        /// <param name="M_ID"></param>
        public static bool Insert(DataTable dt1, DataTable dt2, TextBox tb, string OpWorker, ComboBox caozuorenyuan, string M_ID = "")
        {
            // The M_ID argument is replaced by a newly generated sale number. XS_D queries again
            // on every read, so it is read once here and every row below shares this one value.
            M_ID = operateDatabase.XS_D;
            // Selecting by the brand-new number gives a table with the right columns and, while no
            // row has that number yet, no rows. New lines are added to it and written back by
            // UpdateDataTable with the same SELECT.
            DataTable dt_VIP_XiaoFei_D = DataBase.DataBase.SelectDataTable("SELECT * FROM T_VIP_XiaoFei_D where M_ID ='" + M_ID + "'");
            // Each sale line goes into both detail tables with identical values, so the two tables
            // are filled in step.
            DataTable dt_XiaoFei_D = DataBase.DataBase.SelectDataTable("SELECT * FROM T_XiaoFei_D where M_ID ='" + M_ID + "'");
            //该表每个商品库存量实时变化
            DataTable dt_goods = DataBase.DataBase.SelectDataTable("SELECT * FROM T_JCZL_Goods");
            //当前商品，用于更新商品明细表中的订单信息
            decimal tolMoney = 0;
            int tolCount = 0;
            //存入商品明细
            foreach (DataRow GoodsDr in dt1.Rows)
            {
                // myPrice, TolMoney and YJHJ all take the line amount 金额, and OutPrice takes the
                // unit price 单价.
                DataRow dr = dt_VIP_XiaoFei_D.NewRow();
                dr["M_ID"] = M_ID;
                dr["GoodID"] = GoodsDr["商品编号"];
                dr["OutPrice"] = GoodsDr["单价"];
                dr["CostPrice"] = GoodsDr["进价"];
                dr["myPrice"] = GoodsDr["金额"];
                dr["Sl"] = GoodsDr["数量"];
                dr["GoodAigo"] = 1;
                dr["TolMoney"] = GoodsDr["金额"];
                dr["YWY"] = GetSet.GetSet.UserName;
                dr["YJHJ"] = GoodsDr["金额"];
                // The sale half writes JFF as false on every line, whether or not a member card
                // was given.
                dr["JFF"] = false;
                dt_VIP_XiaoFei_D.Rows.Add(dr);

                DataRow dr_XiaoFei = dt_XiaoFei_D.NewRow();
                dr_XiaoFei["M_ID"] = M_ID;
                dr_XiaoFei["GoodID"] = GoodsDr["商品编号"];
                dr_XiaoFei["OutPrice"] = GoodsDr["单价"];
                dr_XiaoFei["CostPrice"] = GoodsDr["进价"];
                dr_XiaoFei["myPrice"] = GoodsDr["金额"];
                dr_XiaoFei["Sl"] = GoodsDr["数量"];
                dr_XiaoFei["GoodAigo"] = 1;
                dr_XiaoFei["TolMoney"] = GoodsDr["金额"];
                dr_XiaoFei["YWY"] = GetSet.GetSet.UserName;
                dr_XiaoFei["YJHJ"] = GoodsDr["金额"];
                dr_XiaoFei["JFF"] = false;
                dt_XiaoFei_D.Rows.Add(dr_XiaoFei);


                // Running totals for the header rows. For example, lines of 金额 12.5 and 7.5 with
                // 数量 1 and 2 give tolMoney 20 and tolCount 3.
                tolMoney += Convert.ToDecimal(GoodsDr["金额"]);
                tolCount += Convert.ToInt32(GoodsDr["数量"]);

                // The goods table is held in memory for the whole loop. Select(...)[0] throws if
                // 商品编号 has no row in T_JCZL_Goods.
                string KCSL = dt_goods.Select("GoodID ='" + GoodsDr["商品编号"] + "'")[0]["XSSL"].ToString();
                // XSSL is lowered in memory by the quantity, for example 10 minus 3 gives "7". Two
                // lines for the same good lower it twice. The lowered value is also the balance
                // passed to the stock-movement record, with the quantity prefixed by "-".
                dt_goods.Select("GoodID ='" + GoodsDr["商品编号"] + "'")[0]["XSSL"] = (Convert.ToDecimal(KCSL) - Convert.ToDecimal(GoodsDr["数量"])).ToString();

                //加入商品库存管理信息表
                InsertT_T_kc_KCYD("换货", GoodsDr["商品编号"].ToString(), "-" + Math.Round(Convert.ToDecimal(GoodsDr["数量"])), DateTime.Now, "单号：" + M_ID, dt_goods.Select("GoodID ='" + GoodsDr["商品编号"] + "'")[0]["XSSL"].ToString(),
                GoodsDr["进价"].ToString(), GoodsDr["金额"].ToString());
            }
            // The SELECT must match the one that loaded the table, so the adapter can insert the
            // added rows.
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_VIP_XiaoFei_D where M_ID ='" + M_ID + "'", dt_VIP_XiaoFei_D);
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_XiaoFei_D where M_ID ='" + M_ID + "'", dt_XiaoFei_D);
            // Stock is written back once, after every line has been applied.
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_JCZL_Goods", dt_goods);

            // cardno stays empty and myPoint stays "0" unless a known member card is found.
            string cardno = "";//获取会员编号当累计积分的时候用到
            string myPoint = "0";
            DataTable vip = null;
            // tb.Tag carries the card number. It is put into the filter unquoted, so it must be
            // numeric text.
            if (tb.Tag != null)
            {
                vip = DataBase.DataBase.SelectDataTable("select  * from VipView");
                DataRow[] drVip = vip.Select("CardNO = " + tb.Tag.ToString());
                // For an unknown card, Tag is cleared and vip is set to null. Every later member
                // step tests one of these, so a non-null Tag from here on means the card was
                // found.
                if (drVip.Length == 0)
                {
                    cardno = "";
                    tb.Tag = null;
                    vip = null;
                }
                else
                {
                    foreach (DataRow drVipPoint in drVip)
                    {
                        // The amount is passed through GetNotXiaoShu as an integer and divided by
                        // the points rate GetSet._XFJF, giving a decimal. For example, if that
                        // integer is 257 and the rate is 10, the result is 25.7.
                        cardno = drVipPoint["CardNO"].ToString();
                        //计算积分
                        myPoint = (Convert.ToInt32(GetNotXiaoShu(tolMoney.ToString())) / Convert.ToDecimal(GetSet.GetSet._XFJF)).ToString();
                    }
                    //处理小数 形成会员积分值
                    int __index = myPoint.IndexOf(".");
                    // The fraction is cut off, not rounded, so "25.7" becomes "25".
                    if (__index != -1)//存在小数点
                    {
                        myPoint = myPoint.Remove(__index, myPoint.Length - __index);
                    }
                }
            }
            else
            {
                // Non-members get an empty card number and zero points in both header rows.
                cardno = "";
                myPoint = "0";
            }
            //构造M库
            DataTable dt_VIP_XiaoFei_M = DataBase.DataBase.SelectDataTable("SELECT * FROM T_VIP_XiaoFei_M where M_ID ='" + M_ID + "'");
            // Both main tables receive one header row each, with the same totals, card, points and
            // operator.
            DataRow dr_VIP_XiaoFei_M = dt_VIP_XiaoFei_M.NewRow();
            dr_VIP_XiaoFei_M["M_ID"] = M_ID;
            dr_VIP_XiaoFei_M["TolMoney"] = tolMoney;
            dr_VIP_XiaoFei_M["CardNO"] = cardno;
            dr_VIP_XiaoFei_M["tolCount"] = tolCount;
            dr_VIP_XiaoFei_M["TolPoint"] = myPoint;
            dr_VIP_XiaoFei_M["OpWorker"] = GetSet.GetSet.UserName;
            // The sale header stores OpDate as a short date string, so time of day is dropped.
            dr_VIP_XiaoFei_M["OpDate"] = DateTime.Now.ToShortDateString();
            dt_VIP_XiaoFei_M.Rows.Add(dr_VIP_XiaoFei_M);
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_VIP_XiaoFei_M where M_ID ='" + M_ID + "'", dt_VIP_XiaoFei_M);

            DataTable dt_XiaoFei = DataBase.DataBase.SelectDataTable("SELECT * FROM T_XiaoFei_M where M_ID ='" + M_ID + "'");
            DataRow dr_XiaoFei_M = dt_XiaoFei.NewRow();
            dr_XiaoFei_M["M_ID"] = M_ID;
            dr_XiaoFei_M["TolMoney"] = tolMoney;
            dr_XiaoFei_M["CardNO"] = cardno;
            dr_XiaoFei_M["tolCount"] = tolCount;
            dr_XiaoFei_M["TolPoint"] = myPoint;
            dr_XiaoFei_M["OpWorker"] = GetSet.GetSet.UserName;
            dr_XiaoFei_M["OpDate"] = DateTime.Now.ToShortDateString();
            dt_XiaoFei.Rows.Add(dr_XiaoFei_M);
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_XiaoFei_M where M_ID ='" + M_ID + "'", dt_XiaoFei);

            //当收款员录入的时候 处理相应卡号的会员积分
            if (vip != null)
            {
                //处理小数
                try
                {
                    // myPoint was already cut at its dot above, so it normally holds a whole
                    // number by this point.
                    int __index = myPoint.IndexOf(".");
                    if (__index != -1)//存在小数点
                    {
                        myPoint = myPoint.Remove(__index, myPoint.Length - __index);
                    }
                }
                catch
                {

                }
                // The new card balance adds the earned points to the CardPoint read from VipView
                // before this sale. For example, 25 + 100 gives "125".
                string point = (Convert.ToInt32(myPoint) + Convert.ToInt32(vip.Select("CardNO = " + tb.Tag.ToString())[0]["CardPoint"].ToString())).ToString();

                try
                {
                    int index = point.IndexOf(".");
                    point.Remove(index, point.Length - index);//insert修订:截取小数点后的积分点数
                }
                catch
                {

                }

                // The stored money and count totals are raised by this sale's figures, starting
                // from the VipView values read before any update. The card number in the WHERE
                // clause is quoted after passing through SqlText.
                StringBuilder sb = new StringBuilder();
                sb.Append("update T_JCZL_Vip  set  CardPoint = ");
                sb.Append(point);
                sb.Append(",TolMoney = ");
                sb.Append(Convert.ToDecimal(tolMoney) + Convert.ToDecimal(vip.Select("CardNO = " + tb.Tag.ToString())[0]["TolMoney"]));//原始基础上累计金额
                sb.Append(",TolCount = ");
                sb.Append(Convert.ToDecimal(tolCount) + Convert.ToDecimal(vip.Select("CardNO = " + tb.Tag.ToString())[0]["TolCount"]));//原始基础上累计金额
                sb.Append(" where CardNO ='");
                sb.Append(SqlText(tb.Tag.ToString()));
                sb.Append("'");
                DataBase.DataBase.execnonsql(sb.ToString());
            }
            //当会员只存在消费积分，而不累计积分的时候
            if (GetSet.GetSet._HuiYuanShengj && tb.Tag != null)
            {
                // Grades are read in ascending MinPoint order, so the loop ends holding the
                // highest grade whose MinPoint is at most tpoint. For example, with MinPoints 0,
                // 500 and 1000 and tpoint 620, the 500 grade is chosen.
                string sjsql = @"SELECT  ID, MC, VIpAigo, MinPoint FROM T_JCZL_VipGrade ORDER BY T_JCZL_VipGrade.MinPoint";
                DataTable sjtable = DataBase.DataBase.SelectDataTable(sjsql);
                string grade = "";
                // tpoint recomputes the same balance as point above: earned points plus the card's
                // points before this sale.
                int tpoint = Convert.ToInt32(myPoint) + Convert.ToInt32(vip.Select("CardNO =" + tb.Tag.ToString())[0]["CardPoint"]);
                foreach (DataRow dr in sjtable.Rows)
                {
                    int sjpoint = Convert.ToInt32(dr["MinPoint"]);
                    //当计算的积分大于最小的积分
                    if (sjpoint <= tpoint)
                    {
                        grade = dr["ID"].ToString();
                    }
                }
                //存储升级结果
                StringBuilder sb = new StringBuilder();
                sb.Append("update T_JCZL_Vip  set  CardGrade = ");
                sb.Append(grade);
                sb.Append(" where CardNO ='");
                sb.Append(SqlText(tb.Tag.ToString()));
                sb.Append("'");
                DataBase.DataBase.execnonsql(sb.ToString());
            }

            //刷新原趸单
            if (GetSet.GetSet._QuDan != "")//存在取单
            {
                // Rows with the current sale number are removed from the held-order tables, first
                // from Tmp_M.
                StringBuilder ertu = new StringBuilder();
                ertu.Append("delete FROM Tmp_M where M_ID = '" + M_ID + "'");
                DataBase.DataBase.execnonsql(ertu.ToString());

                // Replace swaps only the table name, so the same WHERE clause then runs against
                // Tmp_D. _QuDan is cleared once both deletes have run.
                ertu.Replace("Tmp_M", "Tmp_D");
                DataBase.DataBase.execnonsql(ertu.ToString());
                GetSet.GetSet._QuDan = "";
            }
            //扣除原趸单


            #region 取回原销售的数量 处理则是购物车中退出
            M_ID = TH_D;
            // From here on, M_ID holds the new XT return number from TH_D. The tables are
            // reloaded, so the goods table already includes the stock saved by the sale half.
            dt_VIP_XiaoFei_D = DataBase.DataBase.SelectDataTable("SELECT * FROM T_VIP_XiaoFei_D where M_ID ='" + M_ID + "'");
            dt_XiaoFei_D = DataBase.DataBase.SelectDataTable("SELECT * FROM T_XiaoFei_D where M_ID ='" + M_ID + "'");
            dt_goods = DataBase.DataBase.SelectDataTable("SELECT * FROM T_JCZL_Goods ");

            // The totals are reset so they count only the returned goods.
            tolMoney = 0;
            tolCount = 0;
            // Each dt2 row must carry the ID of the original sale line, plus OutPrice, GoodAigo
            // and YWY, which are copied into the return rows below.
            foreach (DataRow GoodsDr in dt2.Rows)
            {
                //销售数量回调至库存
                dt_goods.Select("GoodID ='" + GoodsDr["商品编号"].ToString() + "'")[0]["XSSL"] =
                    Convert.ToDecimal(dt_goods.Select("GoodID ='" + GoodsDr["商品编号"].ToString() + "'")[0]["XSSL"]) + Math.Abs(Convert.ToDecimal(GoodsDr["数量"]));
                // The shared XiaoFeiID keeps the original line's ID for the DELETE statements
                // below.
                XiaoFeiID = GoodsDr["ID"].ToString();


                // The original sale line is loaded by its ID, which is appended unquoted, so it
                // must be numeric.
                string sqls = "select top 1 * from T_VIP_XiaoFei_D where ID=" + GoodsDr["ID"].ToString();
                DataTable dt = DataBase.DataBase.SelectDataTable(sqls);

                foreach (DataRow dr in dt.Rows)
                {
                    //是否打印过单子
                    bool panduan = false;
                    // Remaining quantity = |original Sl| − |returned quantity|. For example, 5
                    // sold and 2 returned leaves 3, and the line is updated. Returning all 5
                    // leaves 0, and the delete branch runs.
                    dr["Sl"] = Math.Abs(Convert.ToDecimal(dr["Sl"])) - Math.Abs(Convert.ToDecimal(GoodsDr["数量"]));
                    // panduan becomes true when the original order's header has a positive
                    // TolPoint. Rows[0] throws if that header row is missing.
                    DataTable dtPoint = DataBase.DataBase.SelectDataTable("select TolPoint from T_VIP_XiaoFei_M where M_ID='" + dr["M_ID"] + "'");
                    if (dtPoint.Rows[0]["TolPoint"].ToString() != "" && Convert.ToDecimal(dtPoint.Rows[0]["TolPoint"].ToString()) > 0)
                    {
                        panduan = true;
                    }
                    if (Convert.ToDecimal(dr["Sl"]) > 0)//数量大于0就退还
                    {
                        // The same SELECT that loaded the row is used to save its reduced Sl.
                        DataBase.DataBase.UpdateDataTable(sqls, dt);
                        // setshuju receives the original order number and the points flag.
                        setshuju(dr["M_ID"].ToString(), panduan);

                        //加入商品库存管理信息表(换货)
                        InsertT_T_kc_KCYD("换货", dr["GoodID"].ToString(), "+" + Math.Round(Convert.ToDecimal(GoodsDr["数量"].ToString())), DateTime.Now, "单号：" + M_ID, (Convert.ToDecimal(goodXSSL(dr["GoodID"].ToString())) + Convert.ToDecimal(Math.Round
                            (Convert.ToDecimal(GoodsDr["数量"].ToString())))).ToString(), dr["CostPrice"].ToString(), dr["myPrice"].ToString());
                    }
                    else
                    {
                        // If the original order still has other lines, only this line is deleted.
                        // If it was the last line, the order header is deleted as well.
                        if (DataBase.DataBase.SelectDataTable("select * from T_VIP_XiaoFei_D where M_ID='" + dr["M_ID"].ToString() + "'").Rows.Count > 1)
                        {
                            //是否大于一条，大于一条的删除当前商品信息
                            DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_D WHERE (ID = " + XiaoFeiID + ")");
                            setshuju(dr["M_ID"].ToString(), panduan);
                        }
                        else
                        {
                            //这个单子已经被删除完，那么把Main表中的单子也删除掉
                            DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_D WHERE (ID = " + XiaoFeiID + ")");
                            // Deleting the header as well leaves no empty order behind in
                            // T_VIP_XiaoFei_M.
                            DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_M WHERE (M_ID = '" + dr["M_ID"].ToString() + "')");
                        }

                        //加入商品库存管理信息表(换货)
                        InsertT_T_kc_KCYD("换货", dr["GoodID"].ToString(), "+" + Math.Round(Convert.ToDecimal(GoodsDr["数量"].ToString())), DateTime.Now, "单号：" + M_ID, (Convert.ToDecimal(goodXSSL(dr["GoodID"].ToString())) + Convert.ToDecimal(Math.Round
                            (Convert.ToDecimal(GoodsDr["数量"].ToString())))).ToString(), dr["CostPrice"].ToString(), dr["myPrice"].ToString());
                    }
                }


                // Return lines are written with a "-" put in front of the text, so an amount of
                // 12.5 is stored as "-12.5" and the column converts it on save.
                DataRow dr_VIP_XiaoFei_D = dt_VIP_XiaoFei_D.NewRow();
                dr_VIP_XiaoFei_D["M_ID"] = M_ID;
                dr_VIP_XiaoFei_D["GoodID"] = GoodsDr["商品编号"];
                // OutPrice comes from dt2's OutPrice column, not from 单价 as in the sale half.
                dr_VIP_XiaoFei_D["OutPrice"] = GoodsDr["OutPrice"];
                dr_VIP_XiaoFei_D["CostPrice"] = GoodsDr["进价"];
                dr_VIP_XiaoFei_D["myPrice"] = "-" + GoodsDr["金额"];
                dr_VIP_XiaoFei_D["Sl"] = "-" + GoodsDr["数量"];
                dr_VIP_XiaoFei_D["GoodAigo"] = GoodsDr["GoodAigo"];
                dr_VIP_XiaoFei_D["TolMoney"] = "-" + GoodsDr["金额"];
                dr_VIP_XiaoFei_D["YWY"] = GoodsDr["YWY"];
                dr_VIP_XiaoFei_D["YJHJ"] = "-" + GoodsDr["金额"];
                // On return rows, JFF is true when a member card is present.
                dr_VIP_XiaoFei_D["JFF"] = tb.Tag != null;
                dt_VIP_XiaoFei_D.Rows.Add(dr_VIP_XiaoFei_D);


                DataRow dr_XiaoFei_D = dt_XiaoFei_D.NewRow();
                dr_XiaoFei_D["M_ID"] = M_ID;
                dr_XiaoFei_D["GoodID"] = GoodsDr["商品编号"];
                dr_XiaoFei_D["OutPrice"] = GoodsDr["OutPrice"];
                dr_XiaoFei_D["CostPrice"] = GoodsDr["进价"];
                dr_XiaoFei_D["myPrice"] = "-" + GoodsDr["金额"];
                dr_XiaoFei_D["Sl"] = "-" + GoodsDr["数量"];
                dr_XiaoFei_D["GoodAigo"] = GoodsDr["GoodAigo"];
                dr_XiaoFei_D["TolMoney"] = "-" + GoodsDr["金额"];
                dr_XiaoFei_D["YWY"] = GoodsDr["YWY"];
                dr_XiaoFei_D["YJHJ"] = "-" + GoodsDr["金额"];
                dr_XiaoFei_D["JFF"] = tb.Tag != null;
                dt_XiaoFei_D.Rows.Add(dr_XiaoFei_D);

                // Totals are collected as positive numbers. The minus sign is added when the
                // header SQL is built.
                tolMoney += Convert.ToDecimal(GoodsDr["金额"]);
                tolCount += Convert.ToInt32(GoodsDr["数量"]);
            }
            // The negative lines are saved under the XT number. Stock was raised in memory for
            // each returned item and is saved with them.
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_VIP_XiaoFei_D where M_ID ='" + M_ID + "'", dt_VIP_XiaoFei_D);
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_XiaoFei_D where M_ID ='" + M_ID + "'", dt_XiaoFei_D);
            DataBase.DataBase.UpdateDataTable("SELECT * FROM T_JCZL_Goods", dt_goods);

            //获取货号以需要
            foreach (DataRow GoodsDr in DataBase.DataBase.SelectDataTable("SELECT * FROM T_VIP_XiaoFei_D where M_ID ='" + M_ID + "'").Rows)
            {
                // For every line now stored under the return number, a T_huoHuoSL row records the
                // line ID and the good's KCSL from the in-memory goods table.
                StringBuilder sbas = new StringBuilder();
                sbas.Append("INSERT INTO T_huoHuoSL (id,OldKCSL) VALUES('");
                sbas.Append(GoodsDr["ID"]);
                sbas.Append("','");
                // Select(...)[0] throws if a line's GoodID is missing from the goods table.
                sbas.Append(dt_goods.Select("GoodID ='" + GoodsDr["GoodID"] + "'")[0]["KCSL"].ToString());
                sbas.Append("')");
                DataBase.DataBase.execnonsql(sbas.ToString());
            }
            #endregion


            #region 处理累计积分 交易金额
            //stringBuilder清除累计积分
            cardno = "";
            // The sale's points are cleared. The return recomputes its own points from the return
            // total.
            myPoint = "";
            vip = null;
            // A non-null Tag here means the card was found in the sale half, so the Select below
            // returns the member row.
            if (tb.Tag != null)
            {
                vip = DataBase.DataBase.SelectDataTable("select  * from VipView");
                foreach (DataRow drVipPoint in vip.Select("CardNO = " + tb.Tag.ToString()))
                {
                    // Convert.ToInt32 rounds the quotient to the nearest integer, and halves go to
                    // the even number: 25.5 gives 26 and 24.5 gives 24. The sale half cuts off the
                    // fraction instead.
                    cardno = drVipPoint["CardNO"].ToString();
                    //计算积分
                    myPoint = Convert.ToInt32(tolMoney / Convert.ToDecimal(GetSet.GetSet._XFJF)).ToString();
                }
            }
            else
            {
                cardno = "";
                myPoint = "0";
            }

            {
                StringBuilder sb = new StringBuilder();
                // The header is inserted with plain SQL, with money, count and points each negated
                // by a leading "-". OpWorker here is the parameter, while the sale header used
                // GetSet.UserName.
                sb.Append("INSERT INTO T_VIP_XiaoFei_M (M_ID,CardNO,TolMoney,tolCount,OpWorker,OpDate,TolPoint) VALUES('");
                sb.Append(M_ID);
                sb.Append("','");
                sb.Append(cardno);
                sb.Append("',");
                sb.Append("-" + tolMoney);
                sb.Append(",");
                sb.Append("-" + tolCount);
                sb.Append(",'");
                sb.Append(SqlText(OpWorker));
                sb.Append("',");
                // The date is written as an Access literal in invariant M/d/yyyy form, so the
                // machine's culture cannot change its order.
                sb.Append("#" + DateTime.Now.ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture) + "#");
                sb.Append(",");
                sb.Append("-" + myPoint);
                sb.Append(")");
                DataBase.DataBase.execnonsql(sb.ToString());

                // The identical INSERT is repeated against T_XiaoFei_M by renaming the table in
                // the builder.
                sb.Replace("T_VIP_XiaoFei_M", "T_XiaoFei_M");
                DataBase.DataBase.execnonsql(sb.ToString());
            }
            //处理会员表
            //会员存至累计积分
            if (vip != null)
            {
                // The card's points, money and count are lowered by the return's figures.
                StringBuilder sb = new StringBuilder();
                sb.Append("update T_JCZL_Vip  set  CardPoint = ");
                // The VipView row was read before this update, so its CardPoint is the value after
                // the sale half. For example, 125 − 26 gives 99.
                sb.Append(GetNotXiaoShu((Convert.ToInt32(vip.Select("CardNO = " + tb.Tag.ToString())[0]["CardPoint"]) - Convert.ToInt32(myPoint)).ToString()));
                sb.Append(",TolMoney = ");
                sb.Append(Convert.ToDecimal(vip.Select("CardNO = " + tb.Tag.ToString())[0]["TolMoney"]) - Convert.ToDecimal(tolMoney));//原始基础上累计金额
                sb.Append(",TolCount = ");
                sb.Append(Convert.ToDecimal(vip.Select("CardNO = " + tb.Tag.ToString())[0]["TolCount"]) - Convert.ToDecimal(tolCount));//原始基础上累计金额
                sb.Append(" where CardNO ='");
                sb.Append(SqlText(tb.Tag.ToString()));
                sb.Append("'");
                DataBase.DataBase.execnonsql(sb.ToString());
            }
            #endregion


            // The grade is found again from the points left after the return. For example, a
            // balance of 594 with MinPoints 0, 500 and 1000 picks the 500 grade. If no grade
            // qualifies, CardGrade is left unchanged.
            if (GetSet.GetSet._HuiYuanShengj && tb.Tag != null)
            {
                //修改升级
                String sql = "SELECT TOP 1 ID, MinPoint FROM T_JCZL_VipGrade WHERE (((MinPoint)<=" + (Convert.ToDecimal(vip.Select("CardNO =" + tb.Tag.ToString())[0]["CardPoint"]) - Convert.ToDecimal(myPoint)) + ")) ORDER BY MinPoint DESC";
                DataTable dtSJ = DataBase.DataBase.SelectDataTable(sql);
                if (dtSJ.Rows.Count > 0)
                {
                    StringBuilder sb = new StringBuilder();
                    sb.Append("update T_JCZL_Vip  set  CardGrade = ");
                    sb.Append(dtSJ.Rows[0]["ID"]);
                    sb.Append(" where CardNO ='");
                    sb.Append(SqlText(tb.Tag.ToString()));
                    sb.Append("'");
                    DataBase.DataBase.execnonsql(sb.ToString());
                }
            }

            // Every path that finishes returns true. Any failure along the way comes out as an
            // exception.
            return true;
        }
        /// <summary>
        /// 退货数据处理
        /// </summary>
        public static string TH_D
        {
            // Each read runs TH_MD again and also sets TuoHuo_m_id, so callers read it once and
            // keep the value.
            get { return TH_MD(); }
        }
        public static string XS_D
        {
            // Each read queries the database again and builds a sale number from the latest stored
            // values.
            get { return XS_MD(); }
        }
        public static string JH_PC
        {
            // Each read builds a new batch number from the latest one stored.
            get { return jinhuopichi(); }
        }
        public static string AutoGoodID
        {
            // Each read proposes the next goods ID from the most recently inserted row.
            get { return goodid(); }
        }
        private static string goodid()
        {
            // The next ID is the GoodID of the row with the highest id, plus one. For example,
            // "60000123" gives "60000124".
            string goodID = "";
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 GoodID  FROM T_JCZL_Goods ORDER BY id DESC");
            if (dt.Rows.Count > 0)
            {
                goodID = (Convert.ToDecimal(dt.Rows[0]["GoodID"].ToString()) + 1).ToString();
            }
            else
            {
                // An empty goods table starts the sequence at 60000001.
                goodID = "60000001";
            }
            return goodID;
        }
        private static string jinhuopichi()
        {
            //数据库中执次时间
            string now = DateTime.Now.ToString("yyyyMMdd");
            //数据库中最后一笔批次时间
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 PCBH  FROM T_KC_jinHuo ORDER BY T_KC_jinHuo.PCBH DESC");
            // Batch numbers are read as eight date digits followed by a four-digit counter.
            if (dt.Rows.Count > 0)
            {
                try
                {
                    //处理批次格式
                    string s = dt.Rows[0]["PCBH"].ToString();
                    // Removing the last four characters leaves the date part of a twelve-character
                    // batch number. A shorter value throws and goes to the catch.
                    s = s.Remove(8, 4);
                    if (s != now)
                    {
                        now += "0001";
                    }
                    else
                    {
                        // On the same day the whole number is incremented, so a number ending 0007
                        // gives one ending 0008.
                        now = (Convert.ToDecimal(dt.Rows[0]["PCBH"].ToString()) + 1).ToString();
                    }
                }
                catch (Exception ex)
                {
                    // Failures are journaled under the current user, and numbering restarts at
                    // today's 0001.
                    journal.journal._journal(ex.Message, GetSet.GetSet.UserName);

                    now += "0001";
                }
            }
            else
            {
                now += "0001";
            }
            return now;
        }

        /// <summary>
        /// 获取购货单次
        /// </summary>
        /// <returns>XT-************</returns>
        static string TH_MD()
        {
            // The last XT number is found by text order of M_ID, descending.
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 T_VIP_XiaoFei_M.M_ID as M_ID FROM T_VIP_XiaoFei_M where M_ID like '%XT%' ORDER BY T_VIP_XiaoFei_M.M_ID DESC;");
            // "XT-1" stands for an empty table, and after the two-letter prefix is removed it is
            // left as "-1".
            string m_id = "XT-1";//最低级的零售单次
            decimal _num = 0;
            if (dt.Rows.Count > 0)
            {
                m_id = dt.Rows[0]["M_ID"].ToString();
            }
            //截取字符串,然后处理
            m_id = m_id.Remove(0, 2);
            // With no earlier return, the number starts at today's date followed by 0001.
            if (m_id == "-1")//都不存在任何数据
            {
                DateTime time = System.DateTime.Now;
                //判断 是否不同昨天的数据
                _num = Convert.ToDecimal(time.ToString("yyyyMMdd") + "0001");
            }
            else
            {
                // The digits after "XT" are parsed as a number and increased by one.
                _num = Convert.ToDecimal(m_id) + 1;
            }

            m_id = _num.ToString();
            // The first eight digits are dropped and today's date is put in front, so the counter
            // carries on across days. A last number ending 0007 from an earlier day gives today's
            // date followed by 0008.
            m_id = m_id.Remove(0, 8);
            m_id = DateTime.Now.ToString("yyyyMMdd") + m_id;//截取，然后加上去
            // The result is kept in TuoHuo_m_id as well as returned.
            TuoHuo_m_id = "XT" + GetDate(m_id);
            return TuoHuo_m_id;
        }

        static string XS_MD()
        {
            // Unlike TH_MD, the last sale number is taken by the row id, so it is the most
            // recently inserted one.
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1 T_XiaoFei_M.M_ID as M_ID FROM T_XiaoFei_M where M_ID like '%XS%' ORDER BY T_XiaoFei_M.id DESC;");
            string m_id = "XS-1";//最低级的零售单次
            decimal _num = 0;
            if (dt.Rows.Count > 0)
            {
                m_id = dt.Rows[0]["M_ID"].ToString();
            }
            //截取字符串,然后处理
            m_id = m_id.Remove(0, 2);
            if (m_id == "-1")//都不存在任何数据
            {
                _num = Convert.ToDecimal(DateTime.Now.ToString("yyyyMMdd") + "0001");
            }
            else
            {
                _num = Convert.ToDecimal(m_id) + 1;
            }

            // xiao_M_ID may raise the candidate above the held-order numbers before the date
            // check.
            m_id = xiao_M_ID(_num).ToString();
            return "XS" + GetDate(m_id);
        }

        static string GetDate(string str)
        {
            // The full number is kept so it can be returned unchanged when its date is current.
            string mark = str;
            // Only the first eight characters, the date, are kept for the comparison, so the
            // string must have at least twelve characters.
            str = str.Remove(8, 4);
            // A number from an earlier day restarts at today's date followed by 0001. A
            // current-day number is returned as it is.
            if (Convert.ToDecimal(str) < Convert.ToDecimal(DateTime.Now.ToString("yyyyMMdd")))//表中数据都小于最新日期
            {
                return DateTime.Now.ToString("yyyyMMdd") + "0001";
            }
            return mark;
        }


        /// <summary>
        /// 处理多台计算机同时操作，存在竞争问题
        /// </summary>
        /// <returns></returns>
        static decimal xiao_M_ID(decimal M_ID)//仅仅为了防止从未关闭的计算机所录销售单号丢失
        {
            // The highest XS number among held orders in Tmp_M, plus one, is the lowest value the
            // new sale number may take.
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT TOP 1  M_ID FROM Tmp_M where M_ID like '%XS%' ORDER BY M_ID DESC;");
            string m_id = "XS-1";//最低级的零售单次
            decimal _num = 0;
            if (dt.Rows.Count > 0)
            {
                m_id = dt.Rows[0]["M_ID"].ToString();
            }
            //截取字符串,然后处理
            m_id = m_id.Remove(0, 2);
            if (m_id == "-1")//都不存在任何数据
            {
                _num = Convert.ToDecimal(DateTime.Now.ToString("yyyyMMdd") + "0001");
            }
            else
            {
                _num = Convert.ToDecimal(m_id) + 1;
            }

            // The larger of the two candidates wins. For example, a sale candidate ending 0013
            // against a held-order maximum ending 0020 gives one ending 0021.
            if (M_ID > _num)
            {
                return M_ID;
            }

            return _num;
        }

        /// <summary>
        /// 挂单只是表名的不同
        /// Tmp_D  Tmp_M
        /// </summary>
        /// <param name="dt"></param>
        /// <param name="tb"></param>
        public static bool GuaDan(DataTable dt, TextBox tb, string M_ID)
        {
            // The header totals are summed from the grid rows while the detail rows are inserted
            // one by one.
            decimal tolMoney = 0;
            int tolCount = 0;
            foreach (DataRow dr in dt.Rows)
            {
                tolMoney += Convert.ToDecimal(dr["售价小计"]);
                tolCount += Convert.ToInt32(dr["数量"]);

                StringBuilder sb = new StringBuilder();
                // In Tmp_D, 售价 fills OutPrice and myPrice, 原价 fills CostPrice, 折扣 fills GoodAigo,
                // 会员折扣 fills JFF, and 赠品说明 fills Remark.
                sb.Append("INSERT INTO Tmp_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,YWY,YJHJ,JFF,Remark) VALUES('");
                sb.Append(SqlText(M_ID));
                sb.Append("','");
                sb.Append(SqlText(Convert.ToString(dr["商品编号"])));
                sb.Append("',");
                sb.Append(Convert.ToDecimal(dr["售价"]));
                sb.Append(",");

                sb.Append(Convert.ToDecimal(dr["原价"]));
                sb.Append(",");
                sb.Append(Convert.ToDecimal(dr["售价"]));
                sb.Append(",");
                sb.Append(Convert.ToDecimal(dr["数量"]));
                sb.Append(",");
                sb.Append(Convert.ToDecimal(dr["折扣"]));
                sb.Append(",");
                // The subtotal is rounded to GetSet._XSW decimal places, with halves going to
                // even. For example, 12.345 with 2 places gives 12.34, and this value fills
                // TolMoney and YJHJ.
                sb.Append(Math.Round(Convert.ToDecimal(dr["售价小计"]), Convert.ToInt32(GetSet.GetSet._XSW)).ToString());
                sb.Append(",'");
                sb.Append(SqlText(Convert.ToString(dr["销售人员"])));
                sb.Append("',");
                sb.Append(Math.Round(Convert.ToDecimal(dr["售价小计"]), Convert.ToInt32(GetSet.GetSet._XSW)).ToString());
                //折扣
                sb.Append(",");
                sb.Append(Convert.ToDecimal(dr["会员折扣"]));

                sb.Append(",'");
                sb.Append(SqlText(Convert.ToString(dr["赠品说明"])));
                sb.Append("')");
                DataBase.DataBase.execnonsql(sb.ToString());
            }

            StringBuilder sb1 = new StringBuilder();
            // Tag is set to an empty string when it is null. CardNO itself takes the trimmed text
            // of the box.
            if (tb.Tag == null)
            {
                tb.Tag = "";
            }
            // The header total is the sum of the unrounded 售价小计 values collected above.
            sb1.Append("INSERT INTO Tmp_M (M_ID,CardNO,TolMoney,tolCount,OpWorker,OpDate) VALUES('");
            sb1.Append(SqlText(M_ID));
            sb1.Append("','");
            sb1.Append(SqlText(tb.Text.Trim()));
            sb1.Append("',");
            sb1.Append(tolMoney);
            sb1.Append(",");
            sb1.Append(tolCount);
            sb1.Append(",'");
            // The held order's operator is _loadName, not GetSet.UserName.
            sb1.Append(SqlText(Convert.ToString(_loadName)));
            sb1.Append("',");
            sb1.Append("#" + DateTime.Now.ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture) + "#");
            sb1.Append(")");
            DataBase.DataBase.execnonsql(sb1.ToString());
            return true;
        }

        /// <summary>
        /// 判断操作员是否为管理员
        /// </summary>
        /// <returns></returns>
        public static bool Admin()
        {
            // Only the user name is compared. A true result means the current user is not the one
            // named 管理员.
            if (GetSet.GetSet.UserName == "管理员")
            {
                return false;//管理员拥有所有操作权限
            }
            return true;
        }

        /// <summary>
        /// 根据单号 M_ID获得订单信息
        /// </summary>
        /// <param name="M_ID"></param>
        /// <returns>一张存储订单的表</returns>
        public static DataTable GetDan(string M_ID)
        {
            // The order number is quoted after passing through SqlText and matched in the
            // Select_TemDan view.
            StringBuilder sb = new StringBuilder();
            sb.Append("select * from Select_TemDan where M_ID ='");
            sb.Append(SqlText(M_ID));
            sb.Append("'");
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }

        /// <summary>
        /// 根据某个会员 获得会员的一些信息
        /// </summary>
        /// <param name="CardNO"></param>
        /// <returns></returns>
        public static DataTable GetDan_M(string CardNO)
        {
            // The card number is compared as quoted text here, unlike the unquoted DataTable
            // filters used in Insert.
            StringBuilder sb = new StringBuilder();
            sb.Append("select * from VipView where CardNO ='");
            sb.Append(SqlText(CardNO));
            sb.Append("'");
            return DataBase.DataBase.SelectDataTable(sb.ToString());
        }
    }
}
