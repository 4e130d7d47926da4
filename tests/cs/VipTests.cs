/*
 * Exercises the member and gift screens of Form1 and the dialogs their buttons open, checking both
 * the grids and the data file. The constructor logs in through the Load form, takes the only open
 * Form1 and opens 会员资料. C(name) reads a private Form1 field by reflection, and C(d, name) finds a
 * dialog control by name. AddMember fills the 添加会员 dialog with a card, a name and 100 points.
 * Search filters the member list and clicks its first row, so actions that read the current row
 * act on that member.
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
    /// Members and gifts in the C# program: the 会员资料 and 礼品赠送 screens of Form1 and the dialogs their buttons open
    /// (添加会员, 会员修改, 补办新卡, 会员等级管理2, 添加赠送礼品). Each test logs in as 管理员 on a fresh data file.
    /// </summary>
    public class VipTests : IDisposable
    {
        readonly Form1 f;

        public VipTests()
        {
            new DataTests();
            var load = new Load();
            load.Show();
            ((ComboBox)load.Controls["comboBox1"]).SelectedValue = "1000";
            load.Controls["textBox1"].Text = "123456";
            ((Button)load.Controls["button1"]).PerformClick();
            // Single also checks that the login opened exactly one Form1.
            f = Application.OpenForms.OfType<Form1>().Single();
            Click("QX_HYZL");
        }

        public void Dispose()
        {
            Application.Exit();
            bool drained = false;
            var c = new Control();
            c.CreateControl();
            c.BeginInvoke(new MethodInvoker(delegate { drained = true; }));
            while (!drained) Application.DoEvents();
            c.Dispose();
        }

        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }

        Control C(string name) { return (Control)typeof(Form1).GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f); }

        /// <summary>
        /// Single throws when a name matches no control or more than one.
        /// </summary>
        static Control C(Form d, string name) { return d.Controls.Find(name, true).Single(); }

        DataGridView Grid(string name) { return (DataGridView)C(name); }

        void Click(string name) { Click(C(name)); }

        static void Click(Control c)
        {
            typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(c, new object[] { EventArgs.Empty });
        }

        List<string> AddMember(string card, string name)
        {
            return Modal(() => Click("button1"), d =>
            {
                C(d, "textBox1").Text = card;
                C(d, "textBox2").Text = name;
                // The points box is set to 100, which the tests later read back as CardPoint 100.
                C(d, "textBox4").Text = "100";
                ((Button)C(d, "button1")).PerformClick();
                // Close returns the dialog when a refusal has left it open, and does nothing
                // otherwise.
                d.Close();
            });
        }

        DataGridViewRow Search(string text)
        {
            C("textBox18").Text = text;
            Click("button34");
            var g = Grid("vipViewDataGridView");
            // An empty result returns null and raises no click.
            if (g.Rows.Count == 0) return null;
            // The current cell is set before the raised click, so that handlers reading either the
            // current row or the clicked row get row 0.
            g.CurrentCell = g.Rows[0].Cells["CardNO"];
            typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(g, new object[] { new DataGridViewCellEventArgs(1, 0) });
            return g.Rows[0];
        }

        [Fact]
        public void A_member_is_added_and_found_by_pinyin_initials()
        {
            Assert.Equal(new[] { "添加会员" }, AddMember("8001", "张三"));
            // The lower-case initials zs match exactly one member, and the new member gets grade
            // 普通会员.
            DataGridViewRow r = Search("zs");
            Assert.Equal(new object[] { "8001", "张三", "普通会员", 100.0 }, new[] { "CardNO", "VipName", "MC", "CardPoint" }.Select(c => r.Cells[c].Value));
            Assert.Single(Grid("vipViewDataGridView").Rows.Cast<DataGridViewRow>());
        }

        [Fact]
        public void A_duplicate_card_number_is_refused()
        {
            AddMember("8001", "张三");
            // The second add with the same card is refused, and only the first member's name stays
            // in the table.
            Assert.Equal(new[] { "添加会员", "该卡号已有会员使用，请换一个卡号" }, AddMember("8001", "李四"));
            Assert.Equal(new object[] { "张三" }, Q("select VipName from T_JCZL_Vip").Rows.Cast<DataRow>().Select(r => r[0]));
        }

        [Fact]
        public void A_member_is_edited_in_the_data_file_and_in_the_list()
        {
            AddMember("8001", "张三");
            DataGridViewRow r = Search("8001");
            Assert.Equal(new[] { "会员修改" }, Modal(() => Click("button2"), d =>
            {
                Assert.Equal("8001", C(d, "textBox1").Text);
                C(d, "textBox2").Text = "李四";
                C(d, "textBox3").Text = "13900000000";
                ((ComboBox)C(d, "comboBox1")).SelectedIndex = 2;
                ((Button)C(d, "button1")).PerformClick();
            }));
            DataRow v = Q("select * from VipView").Rows[0];
            Assert.Equal(new object[] { "李四", "LS", "13900000000", "金卡会员" }, new[] { "VipName", "pinying", "VipTel", "MC" }.Select(c => v[c]));
            // The same grid row object shows the edited values, so the list is updated in place.
            Assert.Equal(new object[] { "李四", "金卡会员" }, new[] { "VipName", "MC" }.Select(c => r.Cells[c].Value));

            // The row selected after the last click (as the arrow keys move it) is the one edited, start date included.
            AddMember("8002", "王五");
            // The start date is set through a parameter so the edit dialog has a known date to
            // show.
            DataBase.DataBase.execnonsql("update T_JCZL_Vip set StartDate = ? where CardNO = '8002'", new DateTime(2026, 1, 5));
            Search("");
            // Moving CurrentCell with no click, as the arrow keys do, is enough for 会员修改 to load
            // row 1.
            Grid("vipViewDataGridView").CurrentCell = Grid("vipViewDataGridView").Rows[1].Cells["CardNO"];
            Assert.Equal(new[] { "会员修改" }, Modal(() => Click("button2"), d =>
            {
                Assert.Equal("8002", C(d, "textBox1").Text);
                Assert.Equal(new DateTime(2026, 1, 5), ((DateTimePicker)C(d, "dateTimePicker1")).Value.Date);
                d.Close();
            }));
        }

        [Fact]
        public void A_lost_card_is_replaced_and_the_member_and_records_move_to_the_new_number()
        {
            AddMember("8001", "张三");
            AddMember("8002", "李四");
            DataBase.DataBase.execnonsql("INSERT INTO T_VIP_XiaoFei_M (M_ID, CardNO, TolMoney) VALUES ('XS1', '8001', 50)");
            Assert.Equal(new[] { "补办新卡", "该卡号已有会员使用，请换一个卡号" }, Modal(() => Click("button22"), d =>
            {
                // button3 loads the card being replaced. 8002 is refused as already in use, and
                // 9001 is accepted on the second try.
                C(d, "textBox1").Text = "8001";
                ((Button)C(d, "button3")).PerformClick();
                C(d, "textBox2").Text = "8002";
                ((Button)C(d, "button1")).PerformClick();
                C(d, "textBox2").Text = "9001";
                ((Button)C(d, "button1")).PerformClick();
            }));
            Assert.Equal("9001", Q("select CardNO from T_JCZL_Vip where VipName = '张三'").Rows[0][0]);
            // The sale record moves to the new number along with the member.
            Assert.Equal("9001", Q("select CardNO from T_VIP_XiaoFei_M").Rows[0][0]);
            Assert.Equal("张三", Search("9001").Cells["VipName"].Value);
        }

        [Fact]
        public void Grades_are_changed_and_added_but_one_members_hold_is_not_deleted()
        {
            AddMember("8001", "张三");
            Assert.Equal(new[] { "会员等级管理2", "还有会员是“普通会员”，不能删除" }, Modal(() => Click("imageButton66"), d =>
            {
                var g = (DataGridView)C(d, "dataGridView1");
                var dt = (DataTable)g.DataSource;
                // Row 1's rate is changed in the bound table and saved by button4.
                dt.Rows[1]["VIpAigo"] = 0.88;
                ((Button)C(d, "button4")).PerformClick();
                var values = new[] { "钻石会员", "0.8", "10000" };
                for (int i = 0; i < 3; i++)
                {
                    // Row 3 is the grid's blank new row. Each cell is entered in edit mode, one
                    // column at a time, before button1 adds it.
                    g.CurrentCell = g.Rows[3].Cells[i];
                    g.BeginEdit(false);
                    g.EditingControl.Text = values[i];
                }
                ((Button)C(d, "button1")).PerformClick();
                // Deleting row 0, 普通会员, is refused because the added member holds that grade.
                g.CurrentCell = g.Rows[0].Cells[0];
                ((Button)C(d, "button3")).PerformClick();
                d.Close();
            }));
            Assert.Equal(new object[] { "普通会员:1", "银卡会员:0.88", "金卡会员:0.9", "钻石会员:0.8" },
                Q("select * from T_JCZL_VipGrade order by MinPoint").Rows.Cast<DataRow>().Select(r => r["MC"] + ":" + r["VIpAigo"]));
            // The added grade gets ID 4, and ordering by MinPoint puts it last.
            Assert.Equal(4, Convert.ToInt32(Q("select ID from T_JCZL_VipGrade where MC = '钻石会员'").Rows[0][0]));
        }

        [Fact]
        public void A_gift_for_points_lowers_points_and_stock_is_listed_and_its_deletion_returns_the_stock()
        {
            AddMember("8001", "张三");
            DataBase.DataBase.execnonsql("INSERT INTO T_JCZL_Goods (GoodID, GoodName, GoodBarCode, GoodLB, OutPrice, CostPrice, KCSL) VALUES ('60000001', '可乐', '690001', 1, 3, 2, 10)");
            Click("QX_LPZS");
            Assert.Equal(new[] { "添加赠送礼品" }, Modal(() => Click("button33"), d =>
            {
                C(d, "textBox1").Text = "8001";
                ((Button)C(d, "button3")).PerformClick();
                C(d, "textBox2").Text = "可乐";
                ((Button)C(d, "button4")).PerformClick();
                C(d, "textBox3").Text = "2";
                ((Button)C(d, "button5")).PerformClick();
                Assert.Equal("6", C(d, "textBox4").Text);
                ((Button)C(d, "button1")).PerformClick();
            }));
            // Points fall from 100 to 94, and 可乐 stock falls from 10 to 8.
            Assert.Equal(94.0, Q("select CardPoint from T_JCZL_Vip").Rows[0][0]);
            Assert.Equal(8.0, Q("select KCSL from T_JCZL_Goods").Rows[0][0]);

            ((ComboBox)C("comboBox4")).Text = "查询当天";
            Assert.Equal(new[] { "1", "6.0" }, new[] { C("textBox16").Text, C("textBox15").Text });
            // Clicking the first gift fills its detail grid, whose two boxes both show 2.0.
            typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(Grid("dataGridView6"), new object[] { new DataGridViewCellEventArgs(0, 0) });
            Assert.Equal("可乐", Grid("dataGridView5").Rows[0].Cells[1].Value);
            Assert.Equal(new[] { "2.0", "2.0" }, new[] { C("textBox12").Text, C("textBox14").Text });

            // Deleting the gift after one confirmation puts the 2 units back, so stock returns to
            // 10.
            Assert.Equal(new[] { "你确定要删除，一旦删除将不可恢复" }, Modal(() => Click("button32")));
            Assert.Equal(10.0, Q("select KCSL from T_JCZL_Goods").Rows[0][0]);
            Assert.Empty(Grid("dataGridView6").Rows.Cast<DataGridViewRow>());
        }

        [Fact]
        public void A_member_is_deleted_only_once_a_row_is_chosen()
        {
            AddMember("8001", "张三");
            C("textBox18").Text = "";
            Click("button34");
            // With no row made current, the delete button shows nothing and deletes nothing.
            Assert.Empty(Modal(() => Click("button19")));
            Assert.Equal(1, Q("select * from T_JCZL_Vip").Rows.Count);

            AddMember("8002", "李四");
            Search("");
            // Only CurrentCell is moved to row 1, and that row's card, 8002, is the one deleted.
            Grid("vipViewDataGridView").CurrentCell = Grid("vipViewDataGridView").Rows[1].Cells["CardNO"];
            Assert.Equal(new[] { "一旦删除不可恢复" }, Modal(() => Click("button19")));
            Assert.Equal(new object[] { "8001" }, Q("select CardNO from T_JCZL_Vip").Rows.Cast<DataRow>().Select(v => v[0]));

            Search("8001");
            Assert.Equal(new[] { "一旦删除不可恢复" }, Modal(() => Click("button19")));
            Assert.Equal(0, Q("select * from T_JCZL_Vip").Rows.Count);
            Assert.Empty(Grid("vipViewDataGridView").Rows.Cast<DataGridViewRow>());
            // Once the list is empty the button again shows no dialog.
            Assert.Empty(Modal(() => Click("button19")));
        }
    }
}
