/*
 * Drives Form1's report screens without showing them: private fields are read by reflection and
 * protected handlers such as OnClick and OnCellClick are raised directly. The constructor seeds
 * one fixed data set through SQL and then logs in, so the counts, quantities, money and profit
 * that each test asserts can be worked out from the four seeded sales. Most tests open a screen
 * with Open, set a date range with Range, press the query button and read the totals. Some then
 * click a master row with Pick to fill its detail grid. Modal returns the captions and message
 * texts shown while an action runs, and the tests compare that list in order.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using static shopmanager.Tests.Helpers;

namespace shopmanager.Tests
{
    /// <summary>
    /// The report screens of Form1 (每日明细, 日/月/年销售统计 and the four rankings) with their print and export menus. Each
    /// test logs in as 管理员 on a fresh data file holding goods 可乐 and 雪碧 (stock 10), the worker 张三, the member 8001
    /// and sales by 张三: two today (one to 8001) and two in 2020.
    /// </summary>
    public class ReportTests : IDisposable
    {
        /// <summary>
        /// Today builds order numbers in the XS + yyyyMMdd + serial form that the grids show. Now
        /// wraps the short date in # so it can be pasted into the SQL as a date literal for today's
        /// sales.
        /// </summary>
        static readonly string Today = DateTime.Now.ToString("yyyyMMdd"), Now = "#" + DateTime.Now.ToShortDateString() + "#";
        readonly Form1 f;

        public ReportTests()
        {
            // The DataTests constructor is called only for its setup of the fresh data file, which
            // has to be in place before any of the inserts below.
            new DataTests();
            X("INSERT INTO T_JCZL_Worker (WorkerID, WorkerName) VALUES ('1001','张三')");
            // Both goods start with XSSL 10 and cost 2, so the later stock checks count up from
            // 10.
            X("INSERT INTO T_JCZL_Goods (GoodID,GoodName,GoodLB,InPrice,XSSL,GoodBarCode,PinYin) VALUES('60000001','可乐',1,2,10,'690001','KL'),"
                + " ('60000002','雪碧',1,3,10,'690002','XB')");
            X("INSERT INTO T_JCZL_Vip (CardNO,VipName,VipSex,CardGrade,StartDate) VALUES('8001','王五','男',1,#1/1/2020#)");
            // The two sales dated today total 3 units and 16 in money, and only the first carries
            // the member card. The two older sales below total 4 units and 21. At a cost of 2 per
            // unit, profit is 16 − 6 = 10 today and 21 − 8 = 13 for the older pair.
            Sale("XS" + Today + "0001", "60000001", 2, 10, "8001", Now);
            Sale("XS" + Today + "0002", "60000002", 1, 6, "", Now);
            Sale("XS202001150001", "60000001", 3, 15, "", "#1/15/2020#");
            Sale("XS202002010001", "60000002", 1, 6, "", "#2/1/2020#");
            // LogIn runs after all seeding, so the screens that load on login already see the
            // sales.
            f = LogIn();
        }

        public void Dispose()
        {
            // DoEvents pumps the messages queued by Exit before the next test builds its own
            // forms.
            Application.Exit();
            Application.DoEvents();
        }

        static void X(string sql) { DataBase.DataBase.execnonsql(sql); }

        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }

        /// <summary>
        /// A sale by 张三 (cost price 2, points = money when a card is given) in the sale and the member-sale tables.
        /// </summary>
        static void Sale(string M_ID, string GoodID, decimal sl, decimal money, string card, string date)
        {
            foreach (string t in new[] { "T_VIP_XiaoFei", "T_XiaoFei" })
            {
                // The same order goes into both the _M and _D tables of T_XiaoFei and
                // T_VIP_XiaoFei. TolPoint is 0 when no card is given and equals the money
                // otherwise.
                X("INSERT INTO " + t + "_M (M_ID,CardNO,TolMoney,tolCount,TolPoint,OpWorker,OpDate) VALUES('" + M_ID + "','" + card + "',"
                    + money + "," + sl + "," + (card == "" ? 0 : money) + ",'张三'," + date + ")");
                // OutPrice is money / sl, so 10 for 2 units gives 5. CostPrice is fixed at 2,
                // which is what the profit figures subtract.
                X("INSERT INTO " + t + "_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,JFF,YWY) VALUES('" + M_ID + "','"
                    + GoodID + "'," + money / sl + ",2," + money + "," + sl + ",1," + money + ",False,'张三')");
            }
        }

        /// <summary>
        /// Fetches a private instance field of the logged-in form by its exact name. A wrong name
        /// makes GetField return null, and the GetValue call then throws.
        /// </summary>
        T C<T>(string name) { return (T)typeof(Form1).GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f); }

        /// <summary>
        /// Shows a report screen through its side item.
        /// </summary>
        void Open(string item)
        {
            // Raising the protected OnClick fires the control's Click handlers just as a mouse
            // click on the side item would.
            typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(C<Control>(item), new object[] { EventArgs.Empty });
        }

        void Range(string from, string to, DateTime first, DateTime last)
        {
            // The first picker is set before the second, in the order start then end, which is how
            // every Range call passes its names.
            C<DateTimePicker>(from).Value = first;
            C<DateTimePicker>(to).Value = last;
        }

        /// <summary>
        /// Clicks row i of the grid (the master grid's click fills its detail grid).
        /// </summary>
        static void Pick(DataGridView g, int i)
        {
            // Clearing first leaves row i as the only selected row, because the handlers read the
            // selection and not the cell passed in.
            g.ClearSelection();
            g.Rows[i].Selected = true;
            // The click is raised on column 0 of row i.
            typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(g, new object[] { new DataGridViewCellEventArgs(0, i) });
        }

        /// <summary>
        /// Values come back in grid display order, so tests whose order is not fixed sort them
        /// before comparing.
        /// </summary>
        static object[] Col(DataGridView g, string column) { return g.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[column].Value).ToArray(); }

        [Fact]
        public void The_days_orders_show_their_lines_and_a_deleted_order_gives_its_stock_back()
        {
            // Only today's two orders are listed, in serial order, and the older sales do not
            // appear.
            Open("QX_MRMX");
            var orders = C<DataGridView>("dataGridView2");
            Assert.Equal(new object[] { "XS" + Today + "0001", "XS" + Today + "0002" }, Col(orders, "mIDDataGridViewTextBoxColumn"));
            // Row 1 is the 0002 order, whose only line is 雪碧.
            Pick(orders, 1);
            Assert.Equal(new object[] { "雪碧" }, Col(C<DataGridView>("dataGridView3"), "GoodName"));

            Pick(orders, 0);
            // Deleting the 0001 order shows one confirmation. Afterwards its 2 可乐 go back to XSSL,
            // 10 + 2 = 12, its member line is gone and a 销售单删除 row is written to SelectKunYD.
            Assert.Equal(new[] { "一旦删除将不可恢复" }, Modal(C<ToolStripMenuItem>("删除销售单ToolStripMenuItem").PerformClick));
            Assert.Equal(new object[] { "XS" + Today + "0002" }, Col(orders, "mIDDataGridViewTextBoxColumn"));
            Assert.Equal(12.0, Q("select XSSL from T_JCZL_Goods where GoodID='60000001'").Rows[0][0]);
            Assert.Empty(Q("select * from T_VIP_XiaoFei_D where M_ID='XS" + Today + "0001'").Rows);
            Assert.Equal("销售单删除", Q("select BDLX from SelectKunYD").Rows[0][0]);

            // A line whose good is gone is reported, and the order's other lines still give their stock back.
            X("DELETE FROM T_JCZL_Goods WHERE GoodID='60000002'");
            // A 可乐 line of 1 unit is added to order 0002, whose 雪碧 good was just deleted, so
            // deleting the order must update stock for one good that is missing and one that still
            // exists.
            X("INSERT INTO T_XiaoFei_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,JFF,YWY) VALUES('XS" + Today + "0002','60000001',5,2,5,1,1,5,False,'张三')");
            Pick(orders, 0);
            // The missing good is reported by its id after the confirmation, and 可乐 still rises
            // from 12 to 13.
            Assert.Equal(new[] { "一旦删除将不可恢复", "库存更新出错：60000002" }, Modal(C<ToolStripMenuItem>("删除销售单ToolStripMenuItem").PerformClick));
            Assert.Equal(13.0, Q("select XSSL from T_JCZL_Goods where GoodID='60000001'").Rows[0][0]);
        }

        [Fact]
        public void Sales_are_totalled_by_day_month_and_year_with_the_days_or_months_of_a_row()
        {
            Open("pictureBox17");
            // This range covers only the two older sales, which fall on different days, so the
            // grid has two rows.
            Range("dateTimePicker17", "dateTimePicker16", new DateTime(2020, 1, 1), new DateTime(2020, 2, 28));
            C<Button>("button43").PerformClick();
            Assert.Equal(2, C<DataGridView>("dataGridView15").Rows.Count);
            // The boxes read 2 for days or orders (both are 2 here), 4 units, 21 in money and 13
            // in profit (21 − 4 × 2).
            Assert.Equal(new[] { "2", "4", "21", "13" }, new[] { "textBox37", "textBox44", "textBox38", "textBox76" }.Select(t => C<TextBox>(t).Text));

            Open("pictureBox18");
            Range("dateTimePicker33", "dateTimePicker32", new DateTime(2020, 1, 1), DateTime.Today);
            C<Button>("button111").PerformClick();
            var months = C<DataGridView>("dataGridView31");
            // Months are listed as yyyy-MM text, with the current month last because of today's
            // sales.
            Assert.Equal(new object[] { "2020-01", "2020-02", DateTime.Now.ToString("yyyy-MM") }, Col(months, "月份"));
            // The first box counts the 3 listed months, not the 4 orders. Units are 3 + 1 + 3 = 7,
            // money is 15 + 6 + 16 = 37 and profit is 37 − 7 × 2 = 23.
            Assert.Equal(new[] { "3", "7", "37", "23" }, new[] { "textBox111", "textBox112", "textBox113", "textBox114" }.Select(t => C<TextBox>(t).Text));
            Pick(months, 0);
            // Picking the first month lists its single sale day, and that day's profit is 15 − 3 ×
            // 2 = 9.
            Assert.Equal(new object[] { new DateTime(2020, 1, 15).ToShortDateString() }, Col(C<DataGridView>("dataGridView32"), "日期"));
            Assert.Equal(9m, C<DataGridView>("dataGridView32").Rows[0].Cells["毛利润"].Value);

            Open("pictureBox19");
            // The start is set mid-year, yet picking that year's row below still lists its earlier
            // months, so the year grid covers whole years.
            Range("dateTimePicker35", "dateTimePicker34", new DateTime(2020, 6, 1), DateTime.Today);
            C<Button>("button112").PerformClick();
            var years = C<DataGridView>("dataGridView33");
            Assert.Equal(new object[] { "2020", DateTime.Now.ToString("yyyy") }, Col(years, "年份"));
            Pick(years, 0);
            Assert.Equal(new object[] { "2020-01", "2020-02" }, Col(C<DataGridView>("dataGridView34"), "月份"));
            Assert.Equal(new object[] { 15m, 6m }, Col(C<DataGridView>("dataGridView34"), "销售金额"));
        }

        [Fact]
        public void Workers_are_ranked_over_a_range_or_a_preset_with_the_lines_of_the_chosen_one()
        {
            Open("pictureBox16");
            // The range holds only the two older sales, both by the single seeded worker, so there
            // is one ranked row with 21 in money.
            Range("dateTimePicker15", "dateTimePicker14", new DateTime(2020, 1, 1), new DateTime(2020, 12, 31));
            C<Button>("button69").PerformClick();
            var workers = C<DataGridView>("dataGridView14");
            Assert.Equal(new object[] { "张三" }, Col(workers, "Column67"));
            Assert.Equal("21", C<TextBox>("textBox40").Text);
            Pick(workers, 0);
            // The chosen worker's orders are sorted before comparing because their grid order is
            // not fixed.
            Assert.Equal(new object[] { "XS202001150001", "XS202002010001" }, Col(C<DataGridView>("dataGridView20"), "销售单").OrderBy(o => o).ToArray());

            // Setting the preset reloads the ranking by itself, with no button press, and gives
            // today's 10 + 6 = 16.
            C<ComboBox>("comboBox13").SelectedItem = "显示当天";
            Assert.Equal("16", C<TextBox>("textBox40").Text);
        }

        [Fact]
        public void Members_are_ranked_over_a_range_with_the_lines_of_the_chosen_one()
        {
            Open("pictureBox14");
            // Only today's first sale carries a card, so the one ranked member has 10 in money.
            // After the pick its detail is that sale's 2 可乐.
            Range("dateTimePicker25", "dateTimePicker24", DateTime.Today, DateTime.Today);
            C<Button>("button62").PerformClick();
            var members = C<DataGridView>("dataGridView11");
            Assert.Equal(new object[] { "8001" }, Col(members, "Column49"));
            Assert.Equal("10", C<TextBox>("textBox28").Text);
            Pick(members, 0);
            Assert.Equal(new object[] { "可乐" }, Col(C<DataGridView>("dataGridView23"), "商品名称"));
            Assert.Equal("2", C<TextBox>("textBox93").Text);
        }

        [Fact]
        public void Goods_are_ranked_over_a_range_or_a_preset_with_the_lines_of_the_chosen_one()
        {
            Open("pictureBox15");
            Range("dateTimePicker11", "dateTimePicker10", new DateTime(2020, 1, 1), DateTime.Today);
            C<Button>("button37").PerformClick();
            var goods = C<DataGridView>("dataGridView22");
            Assert.Equal(new object[] { "60000001", "60000002" }, Col(goods, "goodIDDataGridViewTextBoxColumn4").OrderBy(o => o).ToArray());
            // The 可乐 row is found by id because the ranking order is not fixed.
            Pick(goods, Col(goods, "goodIDDataGridViewTextBoxColumn4").ToList().IndexOf("60000001"));
            // The detail shows one cost line per sale, 2 × 2 = 4 from today and 3 × 2 = 6 from the
            // older sale.
            Assert.Equal(new object[] { 4m, 6m }, Col(C<DataGridView>("dataGridView24"), "成本合计"));

            C<ComboBox>("comboBox8").SelectedItem = "显示当天";
            Assert.Equal(2, goods.Rows.Count);
            // The 显示当天 preset keeps both goods, since each sold today, and totals 16.
            Assert.Equal("16", C<TextBox>("textBox30").Text);
        }

        [Fact]
        public void Returns_are_ranked_over_a_range_or_a_preset()
        {
            var back = new DataTable();
            // The column names and order are those SetDataTuiHuo reads. 扣除积分 has to be a bool
            // column, while every other column holds text.
            foreach (string c in new[] { "商品编号", "数量", "ID", "金额", "OutPrice", "GoodAigo", "会员编号" })
                back.Columns.Add(c);
            back.Columns.Add("扣除积分", typeof(bool));
            // One 雪碧 is returned at −1 unit and −6 in money with no member card, under a return
            // number of the XT + today form.
            back.Rows.Add("60000002", "-1", "2", "-6", "6", "1", "", false);
            Assert.True(operateDatabase.SetDataTuiHuo(new TextBox(), back, "张三", "XT" + Today + "0001"));

            Open("pictureBox13");
            Range("dateTimePicker13", "dateTimePicker12", new DateTime(2020, 1, 1), DateTime.Today);
            C<Button>("button40").PerformClick();
            // The return ranking reports 1 return, −1 unit and −6 in money. The boxes are parsed
            // as decimals so that their text format does not matter.
            Assert.Equal(new[] { 1m, -1m, -6m }, new[] { "textBox13", "textBox20", "textBox19" }.Select(t => decimal.Parse(C<TextBox>(t).Text)));
            // The 显示昨天 preset leaves the grid empty, because the only return was dated today.
            C<ComboBox>("comboBox3").SelectedItem = "显示昨天";
            Assert.Empty(C<DataGridView>("dataGridView7").Rows.Cast<DataGridViewRow>());
        }

        [Fact]
        public void A_ranking_prints_to_a_preview_and_is_exported_to_a_file()
        {
            Open("pictureBox16");
            // The 显示全部 preset gives the ranking its rows before printing.
            C<ComboBox>("comboBox13").SelectedItem = "显示全部";
            int pages = 0;
            Assert.Equal(new[] { "Form" }, Modal(C<ToolStripMenuItem>("打印主表ToolStripMenuItem1").PerformClick, p =>
            {
                Assert.Equal("打印预览", p.Text);
                // The preview window's PictureBox controls are counted as pages. Cancel then
                // closes it without printing.
                pages = p.Controls.OfType<PictureBox>().Count();
                p.DialogResult = DialogResult.Cancel;
            }));
            Assert.Equal(1, pages);

            string file = Path.Combine(Path.GetTempPath(), "rank-" + Guid.NewGuid() + ".csv");
            var seen = Modal(C<ToolStripMenuItem>("导出主表ToolStripMenuItem1").PerformClick, d =>
            {
                // The file name box is found as the visible editable ComboBox of the save dialog,
                // searched recursively because it sits deep inside the dialog.
                Control name = All(d).OfType<ComboBox>().First(c => c.DropDownStyle == ComboBoxStyle.DropDown && c.Visible);
                name.Text = file;
                ((Button)d.AcceptButton).PerformClick();
            });
            // The last text shown carries the full path of the written file.
            Assert.Equal("导出完成：" + file, seen.Last());
            // The CSV quotes every field, and its header row starts with the 营业员 column.
            Assert.Equal("\"营业员\"", File.ReadAllLines(file)[0].Split(',')[0]);
            Assert.Contains("\"张三\"", File.ReadAllLines(file)[1]);
            File.Delete(file);
        }

        /// <summary>
        /// Depth-first walk that yields each child before that child's own descendants.
        /// </summary>
        static IEnumerable<Control> All(Control c) { return c.Controls.Cast<Control>().SelectMany(x => new[] { x }.Concat(All(x))); }
    }
}
