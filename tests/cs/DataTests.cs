/*
 * Tests the data jobs in operateDatabase, each starting from a data file rebuilt by the
 * constructor: the old Data\EvvevanData.mdb under the startup folder is deleted and sqlite3 runs
 * the shipped EvvevanData.sql into a new one. The constructor also resets the GetSet stock,
 * decimal-place and points settings, and the other test classes construct DataTests just for this
 * reset. Tests seed rows with X, in the SQL dialect the data layer takes (#date# literals,
 * True/False), then call operateDatabase and read the tables back with Q. Sale writes a sale slip
 * and one line in one call, for the numbering and report tests.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using Xunit;

namespace shopmanager.Tests
{
    /// <summary>
    /// The C# program's data jobs (operateDatabase over DataBase.DataBase and the Jet stand-in), each on a data file made
    /// afresh from the shipped EvvevanData.sql.
    /// </summary>
    public class DataTests
    {
        /// <summary>
        /// Computed once per run, in the yyyyMMdd form that prefixes slip and batch numbers.
        /// </summary>
        static readonly string Today = DateTime.Now.ToString("yyyyMMdd");

        public DataTests()
        {
            string dir = Path.Combine(Application.StartupPath, "Data"), file = Path.Combine(dir, "EvvevanData.mdb");
            Directory.CreateDirectory(dir);
            File.Delete(file);
            // -bail stops at the first failing statement, so a broken script gives a non-zero exit
            // code and fails the check below; UseShellExecute must be false for standard input to
            // be redirected.
            var p = Process.Start(new ProcessStartInfo("sqlite3", "-bail \"" + file + "\"") { RedirectStandardInput = true, UseShellExecute = false });
            p.StandardInput.Write(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EvvevanData.sql")));
            // Closing standard input ends the script, which lets sqlite3 exit so WaitForExit
            // returns.
            p.StandardInput.Close();
            p.WaitForExit();
            Assert.Equal(0, p.ExitCode);
            GetSet.GetSet.NxUserKuChun = false;
            GetSet.GetSet._XSW = "2";
            GetSet.GetSet._XFJF = "1";
        }

        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }
        static void X(string sql) { DataBase.DataBase.execnonsql(sql); }

        /// <summary>
        /// The line is priced at 5 with cost 2 and discount 1, not for points; money is used both
        /// as the line's price and as its total, and the date defaults to the literal 1/1/2020.
        /// </summary>
        static void Sale(string M_ID, string GoodID, decimal sl, decimal money, string date = "#1/1/2020#")
        {
            X("INSERT INTO T_VIP_XiaoFei_M (M_ID,CardNO,TolMoney,tolCount,OpWorker,OpDate) VALUES('" + M_ID + "','',"
                + money + "," + sl + ",'管理员'," + date + ")");
            X("INSERT INTO T_VIP_XiaoFei_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,JFF,YWY) VALUES('"
                + M_ID + "','" + GoodID + "',5,2," + money + "," + sl + ",1," + money + ",False,'管理员')");
        }

        [Fact]
        public void Purchases_add_new_goods_and_raise_stock_of_known_ones()
        {
            // A first purchase of an unknown good creates it with 10 in stock and pinyin initials
            // KL from 可乐.
            Assert.True(operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2.5", "10", DateTime.Now, "", "可乐", "1", "3", "690001"));
            DataRow good = Q("select * from T_JCZL_Goods").Rows[0];
            Assert.Equal(10.0, good["XSSL"]);
            Assert.Equal("KL", good["PinYin"]);

            // Buying 5 more of the known good adds to its stock: 10 + 5 = 15.
            Assert.True(operateDatabase.insertJinhuo1(good["id"].ToString(), operateDatabase.JH_PC, "0", "60000001", "2.5", "5", DateTime.Now, "", "可乐", "1", "3", "690001"));
            Assert.Equal(15.0, Q("select XSSL from T_JCZL_Goods").Rows[0]["XSSL"]);
            // Under a day-before-month, decimal-comma culture the date and the quantity are still written as given.
            System.Globalization.CultureInfo was = System.Globalization.CultureInfo.CurrentCulture;
            System.Globalization.CultureInfo.CurrentCulture = new System.Globalization.CultureInfo("de-DE");
            try { Assert.True(operateDatabase.insertJinhuo1(good["id"].ToString(), "P3", "0", "60000001", "2.5", "0.5", new DateTime(2020, 2, 3), "", "可乐", "1", "3", "690001")); }
            finally { System.Globalization.CultureInfo.CurrentCulture = was; }
            // Under de-DE the 0.5 still counts as a half, giving 15.5, and the date is stored as 3
            // February 2020, not swapped.
            Assert.Equal(new object[] { 15.5, new DateTime(2020, 2, 3) }, new[] { Q("select XSSL from T_JCZL_Goods").Rows[0]["XSSL"], Q("select rq from T_KC_jinHuo where PCBH='P3'").Rows[0]["rq"] });
            DataTable jh = operateDatabase.SetJinHuoView(SelectDate.today);
            // Only the two purchases dated today are listed, numbered Today0001 and Today0002, so
            // each read of JH_PC gave the next batch number; AutoGoodID then proposes the number
            // after 60000001.
            Assert.Equal(new[] { Today + "0001", Today + "0002" }, new[] { jh.Rows[0]["PCBH"], jh.Rows[1]["PCBH"] });
            Assert.Equal("60000002", operateDatabase.AutoGoodID);
        }

        [Fact]
        public void Editing_a_purchase_is_refused_when_stock_would_go_below_zero()
        {
            // A purchase of 4; the grid row below carries that old quantity in Column26.
            operateDatabase.insertJinhuo("201", "0", "60000001", "2", "4", DateTime.Now, "", "可乐", "1", "3", "");
            X("update T_JCZL_Goods set XSSL = 1");
            var grid = new DataGridView();
            grid.Columns.Add("Column26", "");
            grid.Rows.Add("4");

            // Changing the quantity from 4 to 6 with 1 in stock would first take stock to 1 − 4 =
            // −3, so the edit is refused: the call returns true but NxEditJinHuoD is false.
            Assert.True(operateDatabase.UPDATEJinhuo("1", "1", "201", "0", "60000001", "2", "6", DateTime.Now, "", "可乐", "1", "3", "", grid.Rows[0]));
            Assert.False(operateDatabase.NxEditJinHuoD);
            X("update T_JCZL_Goods set XSSL = 10");
            // With 10 in stock the same edit goes through: 10 − 4 + 6 = 12 in stock, and the
            // line's SL becomes 6.
            Assert.True(operateDatabase.UPDATEJinhuo("1", "1", "201", "0", "60000001", "2", "6", DateTime.Now, "", "可乐", "1", "3", "", grid.Rows[0]));
            Assert.True(operateDatabase.NxEditJinHuoD);
            Assert.Equal(12.0, Q("select XSSL from T_JCZL_Goods").Rows[0]["XSSL"]);
            Assert.Equal(6.0, Q("select SL from T_KC_jinHuo").Rows[0]["SL"]);
        }

        [Fact]
        public void Sale_numbers_follow_the_highest_slip_of_the_day()
        {
            // On a fresh file the sale number is Today0001 and XSdan holds the one after it,
            // Today0002.
            operateDatabase.getXSdan();
            Assert.Equal(Convert.ToDecimal(Today + "0002"), operateDatabase.XSdan);
            Assert.Equal("XS" + Today + "0001", operateDatabase.XS_D);

            Sale("XS" + Today + "0005", "1", 1, 5);
            X("INSERT INTO T_XiaoFei_M (M_ID) VALUES('XS" + Today + "0005')");
            // With slip 0005 stored in both T_VIP_XiaoFei_M and T_XiaoFei_M, the next slip is
            // 0006, the day's highest plus one, not the count of slips.
            operateDatabase.getXSdan();
            Assert.Equal(Convert.ToDecimal(Today + "0006"), operateDatabase.XSdan);
            Assert.Equal("XS" + Today + "0006", operateDatabase.XS_D);
            Assert.Equal("XT" + Today + "0001", operateDatabase.TH_D);
            // Return slips start at XT…0001, while GetTHdan uses three digits, TH…001; WorkerID
            // offers 1001, next after the admin.
            Assert.Equal("TH" + Today + "001", operateDatabase.GetTHdan());
            Assert.Equal("1001", operateDatabase.WorkerID());
        }

        [Fact]
        public void Discounts_fill_the_menu_before_its_fixed_entries()
        {
            var com = new ComboBox();
            // Setting NxCom binds a nine-row table to the combo: discounts first (row 1 holds ZK
            // "0.9"), then fixed entries such as 不打折 at row 4.
            operateDatabase.NxCom = com;
            DataTable dt = (DataTable)com.DataSource;
            Assert.Equal(9, dt.Rows.Count);
            Assert.Equal("0.9", dt.Rows[1]["ZK"]);
            Assert.Equal("不打折", dt.Rows[4]["name"]);
        }

        [Fact]
        public void Workers_and_suppliers_are_listed_and_added()
        {
            // WorkerDt is empty on a file holding only the admin, while NxWorker lists the admin.
            Assert.Empty(operateDatabase.WorkerDt().Rows);
            Assert.Equal("管理员", operateDatabase.NxWorker().Rows[0]["WorkerName"]);
            // The apostrophe in O'Neil must reach the table unchanged, so quotes inside values
            // cannot break the insert.
            Assert.True(operateDatabase.InsertJCZL_GHS("可口可乐公司", "上海", "李四", "li@x.cn", "021", "6222", "O'Neil"));
            Assert.Equal("O'Neil", Q("select MyRemark from T_JCZL_GHS").Rows[0]["MyRemark"]);
        }

        [Fact]
        public void Members_are_found_by_pinyin_initials_after_the_upgrade_fills_them()
        {
            // The member is inserted without initials; btnEditPwd, which runs the upgrade, fills
            // them so "zs" finds 张三.
            X("INSERT INTO T_JCZL_Vip (CardNO,VipName,CardGrade,VipTel) VALUES('8001','张三',2,'13900000000')");
            operateDatabase.btnEditPwd();

            DataTable dt = operateDatabase.Select_Huiyuan("zs");
            Assert.Equal("8001", dt.Rows[0]["CardNO"]);
            Assert.Equal("银卡会员", dt.Rows[0]["MC"]);
            // "0000" finds the one member through the phone 13900000000, and "ls" matches nothing.
            Assert.Single(operateDatabase.Select_Huiyuan("0000").Rows);
            Assert.Empty(operateDatabase.Select_Huiyuan("ls").Rows);
        }

        [Fact]
        public void The_upgrade_adds_what_an_older_file_lacks_and_can_run_again()
        {
            // Everything the upgrade adds is removed first: the NxZheKou table, the Remark
            // columns, T_system's receipt-layout columns and the members' pinying.
            X("drop table NxZheKou");
            foreach (string t in new[] { "T_VIP_XiaoFei_D", "T_XiaoFei_D", "Tmp_D" })
                X("alter table " + t + " drop column Remark");
            foreach (string c in new[] { "PosWidth", "MCPercent", "SLPercent", "ZKPercent", "HJPercent", "PosName" })
                X("alter table T_system drop column " + c);
            X("alter table T_JCZL_Vip drop column pinying");
            // SelectDataTable123 reports whether a query runs, so false here shows the Remark
            // column is gone.
            Assert.False(DataBase.DataBase.SelectDataTable123("select top 1 Remark from T_VIP_XiaoFei_D"));

            operateDatabase.btnEditPwd();
            // The second run meets a file that already has everything and must still complete,
            // leaving the same result.
            operateDatabase.btnEditPwd();

            Assert.True(DataBase.DataBase.SelectDataTable123("select top 1 Remark from Tmp_D"));
            Assert.True(DataBase.DataBase.SelectDataTable123("select pinying from T_JCZL_Vip"));
            Assert.Empty(operateDatabase.NxZheKou.Rows);
            DataRow sys = Q("select * from T_system").Rows[0];
            // Restored columns get their defaults: 宽：58mm尺寸 and 0.55, and NxZheKou comes back
            // empty.
            Assert.Equal("宽：58mm尺寸", sys["PosName"]);
            Assert.Equal("0.55", sys["MCPercent"]);
        }

        [Fact]
        public void Goods_and_categories_are_kept_and_listed_by_category()
        {
            Assert.True(operateDatabase.InsertT_JCZL_SPLB("1", "饮料"));
            string lb = operateDatabase.GetFenleid().Rows[0]["ID"].ToString();
            Assert.True(operateDatabase.InserGoods("60000001", "可乐", "690001", lb, "2", "7", "3", "罐装"));
            Assert.True(operateDatabase.SetJieDian(lb, "汽水"));

            var root = new TreeNode("所有分类") { Tag = "1" };
            root.Nodes.Add(new TreeNode("汽水") { Tag = lb });
            // The list is selected by the node's Tag, the category ID, and shows the category
            // under its new name 汽水.
            DataTable dt = operateDatabase.SetXiaoShouDataGridView(root.Nodes[0]);
            Assert.Equal("汽水", dt.Rows[0]["MC"]);
            Assert.Equal(21.0, Convert.ToDouble(dt.Rows[0]["OutMen"]));
            // The same good is found by exact barcode and by the partial name "可".
            Assert.Single(operateDatabase.AddXiaoShouDataGridView("690001").Rows);
            Assert.Single(operateDatabase.LikeSetXiaoShouDataGridView("可").Rows);

            // A parent that is not a number is refused.
            Assert.False(operateDatabase.InsertT_JCZL_SPLB("x", "坏"));
            Assert.True(operateDatabase.DeleteJieDian(lb));
            Assert.True(operateDatabase.DelectShuJu(dt.Rows[0]["GoodsID"].ToString()));
            // After deleting the category and the good, only the root category is left.
            Assert.Single(Q("select * from T_JCZL_SPLB").Rows);
            Assert.Empty(Q("select * from T_JCZL_Goods").Rows);
        }

        [Fact]
        public void Category_attributes_are_saved_and_offered_for_goods()
        {
            var dt = new DataTable();
            dt.Columns.Add("Title");
            dt.Columns.Add("MC");
            dt.Rows.Add("颜色", "红,绿");
            // The row with no title is not saved, so exactly one attribute is read back.
            dt.Rows.Add("", "x");
            Assert.True(operateDatabase.savebeizhu("1", dt));

            // SetData loads the category's attributes into DataBrak, where Column3 holds the
            // options.
            operateDatabase.SetData("1");
            Assert.Single(operateDatabase.DataBrak.Rows);
            Assert.Equal("红,绿", operateDatabase.DataBrak.Rows[0]["Column3"]);
            // An ID containing a semicolon is refused.
            Assert.False(operateDatabase.savebeizhu("1;", dt));
        }

        [Fact]
        public void Held_orders_are_stored_and_read_back_with_names()
        {
            X("INSERT INTO T_JCZL_Goods (GoodID,GoodName) VALUES('60000001','可乐')");
            var dt = new DataTable();
            // The columns carry the sale grid's header names, which GuaDan reads by name.
            foreach (string c in new[] { "售价小计", "数量", "商品编号", "售价", "原价", "折扣", "销售人员", "会员折扣", "赠品说明" })
                dt.Columns.Add(c);
            dt.Rows.Add("10", "2", "60000001", "5", "5", "1", "管理员", "1", "送吸管");

            Assert.True(operateDatabase.GuaDan(dt, new TextBox(), "XS" + Today + "0001"));
            DataTable dan = operateDatabase.GetDan("XS" + Today + "0001");
            Assert.Equal("可乐", dan.Rows[0]["GoodName"]);
            Assert.Equal("管理员", dan.Rows[0]["WorkerName"]);
            Assert.Equal("送吸管", dan.Rows[0]["Remark"]);
            // The held order's total is the line subtotal, 10, which is 2 × 5.
            Assert.Equal(10.0, Q("select TolMoney from Tmp_M").Rows[0]["TolMoney"]);
        }

        [Fact]
        public void A_day_lists_its_slips_their_lines_and_the_ranking()
        {
            X("INSERT INTO T_JCZL_Goods (GoodID,GoodName,GoodLB,InPrice,GoodBarCode,PinYin) VALUES('60000001','可乐',1,2,'690001','KL')");
            // The day literal is built from the current short date, so today's queries include
            // these rows.
            string id = "XS" + Today + "0001", d = "#" + DateTime.Now.ToShortDateString() + "#";
            Sale(id, "60000001", 2, 9, d);
            X("INSERT INTO T_XiaoFei_M (M_ID,OpWorker,OpDate) VALUES('" + id + "','管理员'," + d + ")");
            X("INSERT INTO T_XiaoFei_D (M_ID,GoodID,OutPrice,GoodAigo,Sl) VALUES('" + id + "','60000001',5,0.9,2)");

            Assert.Single(operateDatabase.SetMeiRiXiaoShouView(SelectDate.today).Rows);
            Assert.Single(operateDatabase.GetXiaoDan(DateTime.Today, DateTime.Today, "管理").Rows);
            DataRow line = operateDatabase.SetSHuJU(id).Rows[0];
            Assert.Equal("所有分类", line["MC"]);
            Assert.Equal(1, Convert.ToInt32(line["SplbID"]));
            // The line's discounted price is the price times the discount: 5 × 0.9 = 4.5; its
            // category is the root, as the good's GoodLB is 1.
            Assert.Equal(4.5, Convert.ToDouble(line["zhekou"]));
            Assert.Single(operateDatabase.SetMeiRiSHuJUk(id).Rows);

            // The ranking's columns keep their names through its nested RIGHT JOINs (a missing one would stop the
            // category ranking below at a message box).
            operateDatabase.GetDateTime(SelectDate.today);
            // GetDateTime sets the ranking's period to today first; searching "kl" finds the good
            // by its initials.
            Assert.Equal(5.0, operateDatabase.GetXiaoFeiPaiHang("kl", 0, null).Rows[0]["OutPrice"]);
            DataTable rank = operateDatabase.GetXiaoFeiPaiHang("", 0, null);
            Assert.Equal("可乐", rank.Rows[0]["GoodName"]);
            Assert.Equal("5", rank.Rows[0]["MaoLiRun"]);
            // The same slip also appears in the return lists, and its lines carry the worker's
            // name.
            Assert.Single(operateDatabase.GetYuiHuoM(DateTime.Today, "").Rows);
            Assert.Equal("管理员", operateDatabase.GetTuiHuoD(id).Rows[0]["WorkerName"]);
        }

        [Fact]
        public void Member_gifts_are_listed_and_a_deleted_gift_returns_its_stock()
        {
            // The good starts with 4 in stock and the gift hands out 3 of it.
            X("INSERT INTO T_JCZL_Goods (GoodID,GoodName,KCSL) VALUES('60000001','可乐',4)");
            X("INSERT INTO T_JCZL_Vip (CardNO,VipName) VALUES('8001','张三')");
            X("INSERT INTO T_vip_GiftToVip_M (M_ID,CardNO,TolPoint,OpDate,OpWorker) VALUES('ZS1','8001',100,#" + DateTime.Now.ToShortDateString() + "#,'管理员')");
            X("INSERT INTO T_vip_GiftToVip_D (M_ID,GoodID,SL) VALUES('ZS1','60000001',3)");

            Assert.Equal("张三", operateDatabase.SetVipSelect(SelectDate.thismonth).Rows[0]["VipName"]);
            Assert.Single(operateDatabase.GetVipSelect(DateTime.Today, DateTime.Today, "张").Rows);
            Assert.Equal("可乐", operateDatabase.SetVipXXCosd("ZS1").Rows[0]["GoodName"]);
            Assert.True(operateDatabase.DeleteVip("ZS1"));
            // Deleting the gift gives its 3 back: 4 + 3 = 7, and the cost view is then empty.
            Assert.Equal(7.0, Q("select KCSL from T_JCZL_Goods").Rows[0]["KCSL"]);
            Assert.Empty(Q("select * from VipCostView").Rows);

            // A gift naming a good that is gone is not deleted, and no stock is given back.
            X("INSERT INTO T_vip_GiftToVip_M (M_ID,CardNO,TolPoint,OpDate,OpWorker) VALUES('ZS2','8001',100,#1/1/2020#,'管理员')");
            X("INSERT INTO T_vip_GiftToVip_D (M_ID,GoodID,SL) VALUES('ZS2','60000001',1), ('ZS2','60000009',1)");
            Assert.False(operateDatabase.DeleteVip("ZS2"));
            Assert.Equal(7.0, Q("select KCSL from T_JCZL_Goods").Rows[0]["KCSL"]);
            // Only one gift row remains, ZS2, because ZS1 was deleted above.
            Assert.Single(Q("select * from T_vip_GiftToVip_M").Rows);
        }
    }
}
