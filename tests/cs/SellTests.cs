/*
 * Sells through the real screens: Form1's 商品销售 cart, checkout in the Pos dialog, discount dialogs
 * and the return and exchange dialogs. Controls are looked up by name with Controls.Find, and
 * protected handlers are raised by reflection. The cart lives in the static
 * operateDatabase.XiaoDataTable, so it is cleared around each test. Sell logs in, opens the screen
 * and picks a discount. Enter types into a box and raises KeyUp Return to commit the entry.
 * Checkout pays in Pos and then waits for the background reload of the day's list, so the asserts
 * read finished data.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using static shopmanager.Tests.Helpers;

namespace shopmanager.Tests
{
    /// <summary>
    /// Selling in the C# program, from the login on: the 商品销售 screen's cart, checkout in Pos, discounts, and returns
    /// and exchanges of past sales. Each test starts from a fresh data file with goods 可乐 (690001, 3 元) and 雪碧
    /// (690002, 4 元), 10 of each in stock, and member 8001 (张三).
    /// </summary>
    public class SellTests : IDisposable
    {
        public SellTests()
        {
            new DataTests();
            // 可乐 sells at 3 and 雪碧 at 4. Both have XSSL 10, which later asserts count down from.
            X("INSERT INTO T_JCZL_Goods (GoodID,GoodName,GoodBarCode,GoodLB,InPrice,OutPrice,CostPrice,KCSL,XSSL,MyRemark,PinYin) VALUES"
                + " ('60000001','可乐','690001',1,2,3,2,0,10,'瓶','KL'), ('60000002','雪碧','690002',1,2.5,4,2.5,0,10,'瓶','XB')");
            X("INSERT INTO T_JCZL_Vip (CardNO,VipName,CardGrade,CardPoint,TolMoney,TolCount,pinying) VALUES ('8001','张三',2,0,0,0,'ZS')");
            X("INSERT INTO T_JCZL_Worker (WorkerID, WorkerName) VALUES ('1001','李四'), ('1002','王五')");
            // XiaoDataTable is static and outlives every form, so a cart left by another test
            // would otherwise carry over.
            operateDatabase.XiaoDataTable.Clear();
        }

        public void Dispose()
        {
            operateDatabase.XiaoDataTable.Clear();
            Application.Exit();
            // After Exit, a delegate is posted to a new handle and messages are pumped until it
            // runs. The posted delegate runs after the messages already queued ahead of it, so
            // those have been handled before the next test.
            bool drained = false;
            var c = new Control();
            c.CreateControl();
            c.BeginInvoke(new MethodInvoker(delegate { drained = true; }));
            while (!drained) Application.DoEvents();
            c.Dispose();
        }

        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }
        static void X(string sql) { DataBase.DataBase.execnonsql(sql); }
        static object Xssl(string code) { return Q("select XSSL from T_JCZL_Goods where GoodBarCode='" + code + "'").Rows[0][0]; }

        /// <summary>
        /// Searches child controls recursively. First throws if no control has that name.
        /// </summary>
        static T C<T>(Control f, string name) where T : Control { return (T)f.Controls.Find(name, true).First(); }

        static void On(Control c, string method, EventArgs e)
        {
            // The overload is chosen by the exact runtime type of e, so the args passed must be of
            // the type that handler declares.
            c.GetType().GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic, null, new[] { e.GetType() }, null).Invoke(c, new object[] { e });
        }

        static void Enter(Control f, string box, string text)
        {
            TextBox t = C<TextBox>(f, box);
            t.Text = text;
            // The screens act on a box's text only on KeyUp of Return, so setting Text alone does
            // nothing.
            On(t, "OnKeyUp", new KeyEventArgs(Keys.Return));
        }

        static Form1 Sell(string discount = "不打折")
        {
            Form1 f = LogIn();
            On(C<Control>(f, "QX_SPXS"), "OnClick", EventArgs.Empty);
            // Passing null skips the pick, so the test sees the discount the form loaded by
            // itself.
            if (discount != null) Pick(C<ComboBox>(f, "comboBox14"), discount);
            return f;
        }

        /// <summary>
        /// Checks out in Pos, paying paid; waits for the day's list to be reloaded after it.
        /// </summary>
        static List<string> Checkout(Form1 f, string paid = "100")
        {
            var seen = Modal(() => On(C<Control>(f, "imageButton10"), "OnClick", EventArgs.Empty), d =>
            {
                C<TextBox>(d, "textBox1").Text = paid;
                C<Button>(d, "button1").PerformClick();
                // A refused payment leaves Pos open, so it is closed here to let Modal return.
                if (d.Visible) d.Close();
            });
            // NxBackMingX reloads the day's list after a sale, and asserts made before it finishes
            // would read stale data.
            var worker = (System.ComponentModel.BackgroundWorker)typeof(Form1).GetField("NxBackMingX", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f);
            while (worker.IsBusy) Application.DoEvents();
            return seen;
        }

        static void Pick(ComboBox c, string text)
        {
            // Items are DataRowViews keyed by "name". An unknown text gives IndexOf −1, which
            // clears the selection.
            c.SelectedIndex = c.Items.Cast<DataRowView>().Select(r => r["name"].ToString()).ToList().IndexOf(text);
        }

        [Fact]
        public void The_till_starts_with_no_discount_and_then_with_the_last_one_picked()
        {
            // Without the NxConfig file the first start falls back to 不打折. The pick below is then
            // remembered for the next form.
            System.IO.File.Delete(System.IO.Path.Combine(Application.StartupPath, "NxConfig"));
            Form1 f = Sell(null);
            Assert.Equal("不打折", C<ComboBox>(f, "comboBox14").Text);
            Pick(C<ComboBox>(f, "comboBox14"), "九折");
            f.Dispose();
            Assert.Equal("九折", C<ComboBox>(Sell(null), "comboBox14").Text);
        }

        [Fact]
        public void A_sale_by_barcode_and_picker_with_a_member_and_a_discount_is_saved_with_stock_and_points()
        {
            Form1 f = Sell();
            // The barcode adds 可乐, and the 商品选择 dialog adds 雪碧 by name, so the cart holds 3 + 4 =
            // 7, and at 九折 that is 6.3.
            Enter(f, "textBox2", "690001");
            var seen = Modal(() => On(C<Control>(f, "pictureBox5"), "OnClick", EventArgs.Empty), d =>
            {
                C<TextBox>(d, "textBox1").Text = "雪碧";
                C<Button>(d, "button1").PerformClick();
            });
            Assert.Equal(new[] { "商品选择" }, seen);
            Enter(f, "textBox1", "8001");
            Assert.Equal("姓名：张三", C<Label>(f, "label2").Text);
            Pick(C<ComboBox>(f, "comboBox14"), "九折");
            Assert.Equal("应付:6.3元", C<Label>(f, "label8").Text);

            Assert.Equal(new[] { "Pos" }, Checkout(f));
            DataRow m = operateDatabase.SetMeiRiXiaoShouView(SelectDate.today).Rows.Cast<DataRow>().Single();
            // The saved order has the card, 6.3 in money and 2 units. Both detail lines carry
            // GoodAigo 0.9.
            Assert.Equal(new object[] { "8001", 6.3, 2.0 }, new[] { m["CardNO"], m["TolMoney"], m["tolCount"] });
            Assert.Equal(2, Q("select * from T_VIP_XiaoFei_D where M_ID='" + m["M_ID"] + "' and GoodAigo=0.9").Rows.Count);
            Assert.Equal(new object[] { 9.0, 9.0 }, new[] { Xssl("690001"), Xssl("690002") });
            // Each good drops from 10 to 9. The member gets 6 points from the 6.3 paid and 1
            // visit.
            Assert.Equal(new object[] { 6.0, 1 }, new[] { Q("select CardPoint from T_JCZL_Vip").Rows[0][0], Convert.ToInt32(Q("select TolCount from T_JCZL_Vip").Rows[0][0]) });
            Assert.Empty(operateDatabase.XiaoDataTable.Rows);
            // After checkout the cart is empty and the member and payable labels are back at their
            // blank values.
            Assert.Equal(new[] { "姓名：", "应付:0元" }, new[] { C<Label>(f, "label2").Text, C<Label>(f, "label8").Text });
        }

        [Fact]
        public void A_cart_line_is_edited_given_a_salesperson_and_removed()
        {
            Form1 f = Sell();
            Enter(f, "textBox2", "690001");
            Enter(f, "textBox2", "690002");
            DataGridView cart = C<DataGridView>(f, "dataGridView1");
            cart.Rows[0].Selected = true;
            // Editing row 0's quantity to 3 gives 3 × 3 + 4 = 13.
            Modal(() => C<DataGridView>(f, "dataGridView1").ContextMenuStrip.Items["toolStripMenuItem19"].PerformClick(), d =>
            {
                C<TextBox>(d, "textBox1").Text = "3";
                C<Button>(d, "button1").PerformClick();
            });
            Assert.Equal(3m, operateDatabase.XiaoDataTable.Rows[0]["数量"]);
            Assert.Equal("应付:13元", C<Label>(f, "label8").Text);

            // A left click on the 销售人员 cell of row 1 targets that row for the salesperson combo,
            // which writes both the name and the id.
            On(cart, "OnCellMouseClick", new DataGridViewCellMouseEventArgs(cart.Columns["销售人员"].Index, 1, 0, 0,
                new MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)));
            C<ComboBox>(f, "comboBox17").SelectedValue = "1002";
            Assert.Equal(new object[] { "王五", "1002" }, new[] { operateDatabase.XiaoDataTable.Rows[1]["销售人员"], operateDatabase.XiaoDataTable.Rows[1]["销售人员ID"] });

            cart.ClearSelection();
            cart.Rows[1].Selected = true;
            // Removing the selected 雪碧 line needs one confirmation and leaves 3 × 3 = 9.
            var seen = Modal(() => C<DataGridView>(f, "dataGridView1").ContextMenuStrip.Items["toolStripMenuItem20"].PerformClick());
            Assert.Equal(new[] { "你确定要移除该商品吗！" }, seen);
            Assert.Equal("可乐", operateDatabase.XiaoDataTable.Rows.Cast<DataRow>().Single()["名称"]);
            Assert.Equal("应付:9元", C<Label>(f, "label8").Text);

            // With a second line of the good (a gift, as a recalled held order leaves it), a scan adds one to the last line.
            DataRow gift = operateDatabase.XiaoDataTable.NewRow();
            // The gift row copies every column of the 可乐 line, then gets quantity 1 and the gift
            // note.
            gift.ItemArray = operateDatabase.XiaoDataTable.Rows[0].ItemArray;
            gift["数量"] = 1;
            gift["赠品说明"] = "赠送商品";
            operateDatabase.XiaoDataTable.Rows.Add(gift);
            Enter(f, "textBox2", "690001");
            // The scan raised the last 可乐 line from 1 to 2 and left the first at 3.
            Assert.Equal(new object[] { 3m, 2m }, operateDatabase.XiaoDataTable.Rows.Cast<DataRow>().Select(r => r["数量"]));
        }

        [Fact]
        public void One_discount_is_given_to_the_whole_cart_except_gifts()
        {
            Form1 f = Sell();
            Enter(f, "textBox2", "690001");
            Enter(f, "textBox2", "690002");
            C<DataGridView>(f, "dataGridView1").Rows[1].Selected = true;
            // Marking row 1, 雪碧, as a gift puts it outside the discount applied next.
            C<DataGridView>(f, "dataGridView1").ContextMenuStrip.Items["赠品ToolStripMenuItem"].PerformClick();
            var seen = Modal(() => Pick(C<ComboBox>(f, "comboBox14"), "自定义折扣"), d =>
            {
                // 1.5 is refused as out of range and the dialog stays open, so 0.5 is entered in
                // the same dialog.
                C<TextBox>(d, "textBox1").Text = "1.5";
                C<Button>(d, "button1").PerformClick();
                C<TextBox>(d, "textBox1").Text = "0.5";
                C<Button>(d, "button1").PerformClick();
            });
            Assert.Equal(new[] { "统一折扣", "请输入0到1之间的折扣！" }, seen);
            Assert.Equal(new object[] { 0.5m, 1m }, operateDatabase.XiaoDataTable.Rows.Cast<DataRow>().Select(r => r["折扣"]));
            // 可乐 at 3 × 0.5 = 1.5. The gift line keeps rate 1 yet adds nothing to the amount due.
            Assert.Equal("应付:1.5元", C<Label>(f, "label8").Text);
        }

        [Fact]
        public void Discounts_are_added_to_the_list_and_a_wrong_rate_is_refused()
        {
            Form1 f = Sell();
            var seen = Modal(() => Pick(C<ComboBox>(f, "comboBox14"), "折扣管理"), d =>
            {
                C<TextBox>(d, "textBox1").Text = "七折";
                // A rate of 7 is refused. 0.7 is then saved as text in NxZheKou, and the combo is
                // reloaded with the new name.
                C<TextBox>(d, "textBox2").Text = "7";
                C<Button>(d, "button1").PerformClick();
                C<TextBox>(d, "textBox2").Text = "0.7";
                C<Button>(d, "button1").PerformClick();
                d.Close();
            });
            Assert.Equal(new[] { "NxZheKou", "请输入0到1之间的折扣！" }, seen);
            Assert.Equal("0.7", Q("select ZK from NxZheKou where name='七折'").Rows[0][0]);
            Assert.Contains("七折", C<ComboBox>(f, "comboBox14").Items.Cast<DataRowView>().Select(r => r["name"].ToString()));
        }

        [Fact]
        public void One_line_of_a_past_sale_is_returned_and_its_stock_comes_back()
        {
            Form1 f = Sell();
            Enter(f, "textBox2", "690001");
            // Two scans of the same barcode make one line of 2, so stock is 8 before the return.
            Enter(f, "textBox2", "690001");
            Checkout(f);
            var seen = Modal(() => On(C<Control>(f, "QX_XSTH"), "OnClick", EventArgs.Empty), d =>
            {
                // The first grid picks the sale and the second picks its line. One unit of that
                // line is returned.
                C<DataGridView>(d, "dataGridView1").Rows[0].Selected = true;
                C<DataGridView>(d, "dataGridView2").Rows[0].Selected = true;
                C<Button>(d, "button2").PerformClick();
                d.Close();
            });
            Assert.Equal(new[] { "销售退换货", "退货成功！" }, seen);
            // Stock goes from 8 back to 9. An XT order records −1 and −3, and the sold line is cut
            // to 1 unit.
            Assert.Equal(9.0, Xssl("690001"));
            DataTable xt = Q("select * from T_VIP_XiaoFei_D where M_ID like 'XT%'");
            Assert.Equal(new object[] { -1.0, -3.0 }, new[] { xt.Rows[0]["Sl"], xt.Rows[0]["TolMoney"] });
            Assert.Equal(1.0, Q("select Sl from T_VIP_XiaoFei_D where M_ID like 'XS%'").Rows[0][0]);
            // T_TuiHuo for the sold line's ID gives 1 after the single return.
            Assert.Equal(1, operateDatabase.T_TuiHuo(Q("select ID from T_VIP_XiaoFei_D where M_ID like 'XS%'").Rows[0][0].ToString()));
            DataTable day = operateDatabase.GetMTJData(DateTime.Today);
            // The day's totals net to 1 unit and 3 in money once the return is counted.
            Assert.Equal(new object[] { 1.0, 3.0 }, new[] { day.Compute("Sum(Sl之总计)", ""), day.Compute("Sum(myPrice之总计)", "") });
            DataRow moved = operateDatabase.SetKuCunYD(SelectDate.today).Rows[0];
            // The stock movement row records a 退货 of 1, leaving stock at 9.
            Assert.Equal(new object[] { "退货", 1.0, 9.0 }, new[] { moved["BDLX"], moved["SL"], moved["KCSL"] });
        }

        [Fact]
        public void An_item_is_exchanged_for_another_and_an_unknown_barcode_is_refused()
        {
            Form1 f = Sell();
            Enter(f, "textBox2", "690001");
            Checkout(f);
            var seen = Modal(() => On(C<Control>(f, "pictureBox30"), "OnClick", EventArgs.Empty), d =>
            {
                C<DataGridView>(d, "dataGridView1").Rows[0].Selected = true;
                // An unknown barcode is refused with a message, and the dialog stays open for the
                // next scan.
                Enter(d, "textBox2", "999999");
                Enter(d, "textBox2", "690002");
                C<Button>(d, "button2").PerformClick();
            });
            Assert.Equal(new[] { "换货", "没有此商品！", "换货成功！" }, seen);
            // 可乐 goes back to 10 and 雪碧 drops to 9. The exchange writes a new XS order of 4 and an
            // XT order of −3.
            Assert.Equal(new object[] { 10.0, 9.0 }, new[] { Xssl("690001"), Xssl("690002") });
            Assert.Equal(4.0, Q("select TolMoney from T_VIP_XiaoFei_M where M_ID like 'XS%' order by ID desc").Rows[0][0]);
            Assert.Equal(-3.0, Q("select TolMoney from T_VIP_XiaoFei_M where M_ID like 'XT%'").Rows[0][0]);
            DataTable yd = operateDatabase.SetKuCunYD(SelectDate.today);
            // Stock movements record one row of −1 and one of +1.
            Assert.Equal(new object[] { -1.0, 1.0 }, new[] { yd.Rows[0]["SL"], yd.Rows[1]["SL"] });
        }

        [Fact]
        public void Checkout_of_an_empty_cart_or_with_too_little_money_is_refused()
        {
            Form1 f = Sell();
            // Pos opens even for an empty cart and then refuses it.
            Assert.Equal(new[] { "Pos", "没有要结账的商品！" }, Checkout(f));
            Enter(f, "textBox2", "690001");
            // Paying 2 against the 3 due is refused. Nothing is saved and the cart keeps its
            // single line.
            Assert.Equal(new[] { "Pos", "实收金额不足！" }, Checkout(f, "2"));
            Assert.Empty(Q("select * from T_XiaoFei_M").Rows);
            Assert.Single(operateDatabase.XiaoDataTable.Rows);
        }
    }
}
