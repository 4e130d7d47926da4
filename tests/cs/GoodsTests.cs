/*
 * Exercises Form1's goods, purchase and stock screens through its private fields and event
 * handlers, which it reaches by reflection. The checks compare the grids on screen with rows read
 * back from the tables through Q. Tests seed data either through the dialogs or directly with
 * operateDatabase.insertJinhuo. They then open a screen by clicking its side item, and ShowGoods
 * and ShowPurchases wrap the extra steps a grid needs before it holds rows. Dispose clears the
 * static alarm settings that one test sets, then ends the program and drains its quit messages.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using static shopmanager.Tests.Helpers;

namespace shopmanager.Tests
{
    /// <summary>
    /// Goods, purchasing and stock in Form1: 商品资料 with 新增类别, 商品资料修改 and 调价; 采购进货 with 进货单修改; 采购退货;
    /// 库存异动; 当前库存. Each test logs in as 管理员 on a fresh data file; a dialog that Form1 opens modal is answered in
    /// Modal, one opened here is shown modeless.
    /// </summary>
    public class GoodsTests : IDisposable
    {
        /// <summary>
        /// The single main window found after login; every helper reads its fields.
        /// </summary>
        readonly Form1 f;

        public GoodsTests()
        {
            // The data file is rebuilt before login, so the 管理员 account exists.
            new DataTests();
            var load = new Load();
            load.Show();
            ((ComboBox)load.Controls["comboBox1"]).SelectedValue = "1000";
            load.Controls["textBox1"].Text = "123456";
            ((Button)load.Controls["button1"]).PerformClick();
            // Single throws unless exactly one Form1 is open, so the previous test's Dispose must
            // have closed its window.
            f = Application.OpenForms.OfType<Form1>().Single();
        }

        public void Dispose()
        {
            // Alarm and NxKuCunColor are static and outlive each test instance. The current-stock
            // test sets them, and clearing them here keeps later tests from being coloured.
            GetSet.GetSet.Alarm = GetSet.GetSet.NxKuCunColor = null;
            Application.Exit();
            bool drained = false;
            // As in Form1Tests: a callback queued behind the quit messages marks the point where
            // they have all been handled.
            var c = new Control();
            c.CreateControl();
            c.BeginInvoke(new MethodInvoker(delegate { drained = true; }));
            while (!drained) Application.DoEvents();
            c.Dispose();
        }

        /// <summary>
        /// Runs a select through the program's own DataBase class, so checks see what the screens
        /// wrote.
        /// </summary>
        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }

        /// <summary>
        /// GetField returns null for an unknown name, so a wrong field name fails with a
        /// NullReferenceException.
        /// </summary>
        T Get<T>(string name) { return (T)typeof(Form1).GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f); }

        static void Click(Control c)
        {
            // Raises Click through the protected OnClick, for picture boxes and other controls
            // that have no PerformClick.
            typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(c, new object[] { EventArgs.Empty });
        }

        /// <summary>
        /// Controls[name] looks only at the form's direct children and returns null for a name it
        /// lacks.
        /// </summary>
        static void Press(Form d, string button) { ((Button)d.Controls[button]).PerformClick(); }

        /// <summary>
        /// The category tree of 商品资料 (loaded by backgroundWorker1); clicking a node lists its goods in dataGridView4.
        /// </summary>
        DataGridView ShowGoods(string category)
        {
            var tv = Get<TreeView>("treeView1");
            // Shows the goods screen, whose category tree fills in the background.
            Click(Get<PictureBox>("QX_SPZL"));
            // Only the root and its direct children are searched. The lookup gives null while the
            // tree is still empty.
            Func<TreeNode> node = () => tv.Nodes.Count == 0 ? null : new[] { tv.Nodes[0] }.Concat(tv.Nodes[0].Nodes.Cast<TreeNode>()).FirstOrDefault(n => n.Text == category);
            // Polls at most 200 times, 10 ms each (about 2 s), pumping messages so the tree can
            // fill on this thread.
            for (int i = 0; i < 200 && node() == null; i++) { Application.DoEvents(); System.Threading.Thread.Sleep(10); }
            // The handler is called directly with a left-click event for the found node, because
            // no real mouse click is made.
            typeof(Form1).GetMethod("treeView1_NodeMouseClick", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(f, new object[] { tv, new TreeNodeMouseClickEventArgs(node(), MouseButtons.Left, 1, 0, 0) });
            return Get<DataGridView>("dataGridView4");
        }

        /// <summary>
        /// 采购进货 listing today's batches (comboBox6), the first one selected.
        /// </summary>
        DataGridView ShowPurchases()
        {
            Click(Get<PictureBox>("QX_CGJH"));
            var combo = Get<ComboBox>("comboBox6");
            // Clearing the selection first makes the next assignment a real change even when 查询当天
            // was already chosen, so the list is reloaded.
            combo.SelectedIndex = -1;
            combo.SelectedItem = "查询当天";
            var grid = Get<DataGridView>("dataGridView8");
            // Rows[0] throws when nothing was bought today, so callers insert a batch first. The
            // edit commands act on the selected row.
            grid.Rows[0].Selected = true;
            return grid;
        }

        [Fact]
        public void A_category_and_a_good_are_added_then_edited_and_repriced()
        {
            // The answer fills in the new category, saves it and closes the dialog. Modal returns
            // only the form's type name.
            Assert.Equal(new[] { "新增类别" }, Modal(() => Click(Get<PictureBox>("pictureBox31")), d =>
            {
                d.Controls["textBox1"].Text = "饮料";
                Press(d, "button1");
                d.Close();
            }));
            // The new category sits under parentID 1. Its ID is used below as the tag of the
            // category picker.
            string lb = Q("select ID from T_JCZL_SPLB where MC='饮料' and parentID=1").Rows[0]["ID"].ToString();

            // A good enters with its first batch: 进货 on the empty 采购进货 screen.
            Click(Get<PictureBox>("QX_CGJH"));
            // On the empty purchase screen, imageButtonJinHuo opens the dialog that enters a new
            // good together with its first batch.
            Modal(() => Click(Get<Control>("imageButtonJinHuo")), d =>
            {
                d.Controls["textBox2"].Text = "雪碧";
                d.Controls["textBox3"].Text = "690002";
                var tc = (TreeComboBox.TreeComboBox)d.Controls["treeComboBox1"];
                // The picker holds the category as an ID in NxTag and its text in NxText. Both are
                // set, because no node is clicked.
                tc.NxTag = lb;
                tc.NxText = "饮料";
                // Per the check below, textBox4, textBox5 and textBox6 become InPrice 2.5,
                // OutPrice 4 and XSSL 12.
                d.Controls["textBox4"].Text = "2.5";
                d.Controls["textBox5"].Text = "4";
                d.Controls["textBox6"].Text = "12";
                Press(d, "button2");
            });
            // The purchase grid now lists exactly this one batch.
            Assert.Equal("雪碧", Get<DataGridView>("dataGridView8").Rows.Cast<DataGridViewRow>().Single().Cells["cgjhGoodName"].Value);
            // On a fresh file the first good gets GoodID 60000001.
            DataRow good = Q("select * from T_JCZL_Goods where GoodID='60000001'").Rows[0];
            // GoodLB may come back as a short, so it is widened to int to compare with
            // int.Parse(lb). PinYin is expected to be the initials "XB".
            Assert.Equal(new object[] { "雪碧", "690002", "XB", int.Parse(lb), 2.5, 4.0, 12.0 },
                new[] { "GoodName", "GoodBarCode", "PinYin", "GoodLB", "InPrice", "OutPrice", "XSSL" }.Select(c => good[c] is short ? (int)(short)good[c] : good[c]));

            // The new category is a child of the root, so ShowGoods finds it.
            DataGridView goods = ShowGoods("饮料");
            Assert.Equal("60000001", goods.Rows.Cast<DataGridViewRow>().Single().Cells["dataGridViewTextBoxColumn1"].Value);
            // 修改 acts on the selected row.
            goods.Rows[0].Selected = true;
            Assert.Equal(new[] { "商品资料修改" }, Modal(() => Get<ToolStripMenuItem>("修改ToolStripMenuItem").PerformClick(), d =>
            {
                d.Controls["textBox2"].Text = "雪碧 330ml";
                d.Controls["textBox3"].Text = "690003";
                Press(d, "button1");
            }));
            // The row shown in the grid is updated as well as the good.
            Assert.Equal(new[] { "雪碧 330ml", "690003" }, new[] { goods.Rows[0].Cells["spzlGoodName"].Value, goods.Rows[0].Cells["spzlBarCode"].Value });
            // imageButton39 reprices the good: textBox3 carries the new OutPrice, 4.5.
            Modal(() => Click(Get<Control>("imageButton39")), d =>
            {
                d.Controls["textBox3"].Text = "4.5";
                Press(d, "button1");
            });
            good = Q("select * from T_JCZL_Goods where GoodID='60000001'").Rows[0];
            // After repricing, CostPrice keeps the purchase price 2.5 and OutPrice is 4.5.
            Assert.Equal(new object[] { "雪碧 330ml", "690003", 2.5, 4.5 }, new[] { good["GoodName"], good["GoodBarCode"], good["CostPrice"], good["OutPrice"] });
            Assert.Equal(4.5, goods.Rows[0].Cells["dataGridViewTextBoxColumn24"].Value);
        }

        [Fact]
        public void A_purchase_batch_raises_the_stock_and_is_listed()
        {
            // Seeds one batch of good 60000001 (可乐) with price "2" and quantity "5". The edit test
            // shows these become DJ and SL.
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2", "5", DateTime.Now, "", "可乐", "1", "3", "690001");
            DataGridView grid = ShowPurchases();
            // With a batch selected, imageButton70 opens the edit dialog for it. button2 adds a
            // new batch of textBox6 units instead of changing the selected one.
            Modal(() => Click(Get<Control>("imageButton70")), d =>
            {
                d.Controls["textBox6"].Text = "3";
                Press(d, "button2");
            });
            // Stock is summed: 5 + 3 = 8.
            Assert.Equal(8.0, Q("select XSSL from T_JCZL_Goods").Rows[0]["XSSL"]);
            Assert.Equal(2, grid.Rows.Count);
            // The second batch gets its own batch number, so the two rows differ in cgjhPCBH.
            Assert.Equal(2, grid.Rows.Cast<DataGridViewRow>().Select(r => r.Cells["cgjhPCBH"].Value).Distinct().Count());
            // textBox23 shows the stock of 8 as text.
            Assert.Equal("8", Get<TextBox>("textBox23").Text);
        }

        [Fact]
        public void Editing_a_purchase_line_changes_it_and_the_stock()
        {
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2", "5", DateTime.Now, "", "可乐", "1", "3", "690001");
            ShowPurchases();
            // button1 changes the selected line rather than adding one.
            Modal(() => Click(Get<Control>("imageButton70")), d =>
            {
                d.Controls["textBox4"].Text = "2.2";
                d.Controls["textBox6"].Text = "7";
                Press(d, "button1");
            });
            DataRow line = Q("select * from JinHuoView").Rows[0];
            // SL 5 becomes 7 and DJ 2 becomes 2.2. Stock follows to 7, because the old 5 is
            // replaced and not added to.
            Assert.Equal(new object[] { 7.0, 2.2, 7.0 }, new[] { line["SL"], line["DJ"], line["XSSL"] });
        }

        [Fact]
        public void Goods_are_returned_to_a_supplier_and_the_return_is_listed()
        {
            // pictureBox32 adds a supplier; name and contact are saved to T_JCZL_GHS.
            Modal(() => Click(Get<PictureBox>("pictureBox32")), d =>
            {
                d.Controls["textBox1"].Text = "甲公司";
                d.Controls["textBox2"].Text = "老王";
                Press(d, "button1");
                d.Close();
            });
            Assert.Equal("老王", Q("select LXR from T_JCZL_GHS where MC='甲公司'").Rows[0]["LXR"]);
            // A batch of 10 at price 1.2 is seeded.
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "1", "60000001", "1.2", "10", DateTime.Now, "", "可乐", "1", "3", "690001");

            // pictureBox34 shows panel15, as in the Form1 item list.
            Click(Get<PictureBox>("pictureBox34"));
            // The return dialog picks the second supplier entry, finds the good by barcode with
            // button1, sets 4 units in Column4 and saves with button2.
            Modal(() => Click(Get<Control>("imageButton72")), d =>
            {
                ((ComboBox)d.Controls["comboBox1"]).SelectedIndex = 1;
                d.Controls["textBox1"].Text = "690001";
                Press(d, "button1");
                ((DataGridView)d.Controls["dataGridView1"]).Rows[0].Cells["Column4"].Value = 4;
                Press(d, "button2");
            });
            // The return number is TH, today as yyyyMMdd, then 001 for the first return of the
            // day.
            string th = "TH" + DateTime.Now.ToString("yyyyMMdd") + "001";
            // Returning 4 of 10 leaves 6 in stock.
            Assert.Equal(6.0, Q("select XSSL from T_JCZL_Goods").Rows[0]["XSSL"]);
            DataRow d1 = Q("select * from GHS_D").Rows[0];
            // SumPrice is InPrice times quantity: 1.2 × 4 = 4.8.
            Assert.Equal(new object[] { th, "60000001", 1.2, 4, 4.8, "甲公司" }, new[] { d1["M_ID"], d1["GoodID"], d1["InPrice"], d1["THSL"], d1["SumPrice"], d1["GHC"] });

            // Choosing 显示当天 lists today's returns.
            Get<ComboBox>("comboBox5").SelectedItem = "显示当天";
            var returns = Get<DataGridView>("dataGridView19");
            Assert.Equal(th, returns.Rows.Cast<DataGridViewRow>().Single().Cells["mIDDataGridViewTextBoxColumn4"].Value);
            // The three totals read 1, 4 and 4.8 after the single return.
            Assert.Equal(new[] { "1", "4", "4.8" }, new[] { "textBox83", "textBox86", "textBox85" }.Select(n => Get<TextBox>(n).Text));
            returns.Rows[0].Selected = true;
            // The cell-click handler is called directly for row 0. It fills textBox82 with the
            // returned quantity.
            typeof(Form1).GetMethod("dataGridView19_CellClick", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(f, new object[] { returns, new DataGridViewCellEventArgs(0, 0) });
            Assert.Equal("4", Get<TextBox>("textBox82").Text);
        }

        [Fact]
        public void A_deleted_good_leaves_a_stock_movement_that_is_listed_and_can_be_deleted()
        {
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2", "5", DateTime.Now, "", "可乐", "1", "3", "690001");
            // The root node lists every good, so the single seeded good is row 0.
            ShowGoods("所有分类").Rows[0].Selected = true;
            // With no answer given, Modal closes the confirmation with OK, and the delete goes
            // ahead.
            Assert.Equal(new[] { "一旦删除将不可恢复" }, Modal(() => Get<ToolStripMenuItem>("删除ToolStripMenuItem").PerformClick()));
            Assert.Equal(0, Q("select * from T_JCZL_Goods").Rows.Count);

            // QX_KCYD shows the stock-movement screen, and button51 loads its list.
            Click(Get<PictureBox>("QX_KCYD"));
            Get<Button>("button51").PerformClick();
            DataGridViewRow moved = Get<DataGridView>("dataGridView9").Rows.Cast<DataGridViewRow>().Single();
            // Deleting a good records a movement of 商品资料删除 for minus its whole stock: -5.
            Assert.Equal(new object[] { "商品资料删除", -5.0 }, new[] { moved.Cells["kcydBDLX"].Value, moved.Cells["SL"].Value });
            Assert.Equal(Color.Red, moved.DefaultCellStyle.ForeColor);
            moved.Selected = true;
            // Two boxes in order: the confirmation, then the success note.
            Assert.Equal(new[] { "你确定要删除吗？\n一旦删除不可恢复数据！", "删除成功" }, Modal(() => Get<Button>("button56").PerformClick()));
            Assert.Equal(0, Q("select * from T_kc_KCYD").Rows.Count);

            // A selection that also holds a movement of goods still on file is refused whole.
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000002", "2", "5", DateTime.Now, "", "雪碧", "1", "3", "690002");
            // A movement of 60000002, which is still on file, sits next to a movement of the
            // deleted 60000001.
            operateDatabase.InsertT_T_kc_KCYD("销售单删除", "60000002", "1", DateTime.Now, "", "6", "2", "3");
            operateDatabase.InsertT_T_kc_KCYD("商品资料删除", "60000001", "-5", DateTime.Now, "商品资料删除", "0", "2", "3");
            Get<Button>("button51").PerformClick();
            foreach (DataGridViewRow row in Get<DataGridView>("dataGridView9").Rows) row.Selected = true;
            Assert.Equal(new[] { "你确定要删除吗？\n一旦删除不可恢复数据！", "请先删除商品资料" }, Modal(() => Get<Button>("button56").PerformClick()));
            // Both movements remain, so nothing from the selection was deleted.
            Assert.Equal(2, Q("select * from T_kc_KCYD").Rows.Count);
        }

        [Fact]
        public void Current_stock_marks_goods_at_or_below_the_alarm_in_its_colour()
        {
            // Stocks of 3 and 20 against an alarm of 5: only 3 is at or below it.
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2", "3", DateTime.Now, "", "可乐", "1", "3", "");
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000002", "2", "20", DateTime.Now, "", "雪碧", "1", "3", "");
            GetSet.GetSet.Alarm = "5";
            // The colour is "R,G,B" text, parsed into Color.FromArgb(0, 128, 255).
            GetSet.GetSet.NxKuCunColor = "0,128,255";
            ShowGoods("所有分类");
            Click(Get<PictureBox>("QX_DQKC"));
            // Rows are keyed by good name; ToDictionary throws on duplicate names.
            var stock = Get<DataGridView>("dataGridView10").Rows.Cast<DataGridViewRow>().ToDictionary(r => (string)r.Cells["dqkcGoodName"].Value);
            Assert.Equal(Color.FromArgb(0, 128, 255), stock["可乐"].DefaultCellStyle.ForeColor);
            // IsEmpty shows that no colour was set on that row.
            Assert.True(stock["雪碧"].DefaultCellStyle.ForeColor.IsEmpty);
        }

        [Fact]
        public void A_good_without_a_name_or_a_purchase_without_a_quantity_is_refused()
        {
            operateDatabase.insertJinhuo(operateDatabase.JH_PC, "0", "60000001", "2", "5", DateTime.Now, "", "可乐", "1", "3", "690001");
            // The edit form is built here from the selected row and shown modeless, so its buttons
            // are pressed directly and only their message boxes go through Modal.
            var edit = new 进货单修改(ShowPurchases().SelectedRows[0]);
            edit.Show();
            edit.Controls["textBox6"].Text = "";
            Assert.Equal(new[] { "请输入进货数量" }, Modal(() => Press(edit, "button2")));
            edit.Controls["textBox6"].Text = "3";
            // A name of a single space is refused like an empty one.
            edit.Controls["textBox2"].Text = " ";
            Assert.Equal(new[] { "商品名称不能为空" }, Modal(() => Press(edit, "button2")));
            // Stock 1 is below the line's quantity 5, so changing the line is refused.
            DataBase.DataBase.execnonsql("update T_JCZL_Goods set XSSL = 1");
            edit.Controls["textBox2"].Text = "可乐";
            Assert.Equal(new[] { "库存不足，不能修改" }, Modal(() => Press(edit, "button1")));
            // The refusals left the one purchase row with its quantity 5.
            Assert.Equal(new object[] { 1, 5.0 }, new object[] { Q("select * from T_KC_jinHuo").Rows.Count, Q("select SL from T_KC_jinHuo").Rows[0]["SL"] });

            // The goods edit form takes the GoodID and the grid row.
            var good = new 商品资料修改("60000001", ShowGoods("所有分类").Rows[0]);
            good.Show();
            good.Controls["textBox2"].Text = "";
            Assert.Equal(new[] { "商品名称不能为空" }, Modal(() => Press(good, "button1")));
            // The good's name is unchanged.
            Assert.Equal("可乐", Q("select GoodName from T_JCZL_Goods").Rows[0]["GoodName"]);
        }
    }
}
