/*
 * Drives the system-settings dialogs through their buttons, then checks the data file, GetSet's
 * static fields and the message-box texts the clicks raised. Each test gets a freshly rebuilt data
 * file from its constructor, and Dispose disposes every form still open so no window carries into
 * the next test. The helpers share one rule: C finds exactly one control by name anywhere under a
 * form, and an empty list from Click means the action finished without any message box. Tests that
 * need the main window get it from LogIn and pass it, or its handle, to the dialog under test.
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
    /// The system-settings dialogs of the C# program (员工管理, 收支管理, 用户权限, 备份及还原, 基本设定, 运行日志), each shown
    /// modeless on a fresh data file and driven through its own buttons.
    /// </summary>
    public class AdminTests : IDisposable
    {
        /// <summary>
        /// GetSet's fields are static and outlive a test, so the skin name and the user name are
        /// reset here before any form is built.
        /// </summary>
        public AdminTests()
        {
            // Under Mono each Application.Exit (an earlier test's end) leaves a quit that ends the next modal loop at once;
            // DoEvents takes it.
            for (int i = 0; i < 3; i++)
            {
                Application.DoEvents();
            }
            // The instance is thrown away; only its constructor is wanted, which recreates
            // Data\EvvevanData.mdb from EvvevanData.sql and resets the stock, decimal-place and
            // points settings.
            new DataTests();
            GetSet.GetSet.NxPiFuFileName = "Default.skin";
            GetSet.GetSet.UserName = "管理员";
        }

        public void Dispose()
        {
            // ToArray copies the list first, because disposing a form takes it out of
            // Application.OpenForms while the loop would still be walking it.
            foreach (Form f in Application.OpenForms.Cast<Form>().ToArray())
            {
                f.Dispose();
            }
        }

        static DataTable Q(string sql) { return DataBase.DataBase.SelectDataTable(sql); }

        static T Show<T>(T f) where T : Form { f.Show(); return f; }

        /// <summary>
        /// Single throws when the name is missing or found twice, so a renamed or duplicated
        /// control fails the test instead of being driven by mistake.
        /// </summary>
        static Control C(Control f, string name) { return f.Controls.Find(name, true).Single(); }

        /// <summary>
        /// Clicks the button while answering each message box it shows with Yes; returns their texts.
        /// </summary>
        static List<string> Click(Form f, string button) { return Modal(((Button)C(f, button)).PerformClick, null, DialogResult.Yes); }

        [Fact]
        public void Workers_are_added_edited_and_deleted_and_the_new_one_passes_the_login_check()
        {
            var f = Show(new 员工管理());
            // On the fresh file the only worker is the admin, logged in elsewhere as 1000, so
            // button1 proposes the next number, 1001.
            Click(f, "button1");
            Assert.Equal("1001", C(f, "textBox1").Text);
            C(f, "textBox2").Text = "张三";
            C(f, "textBox7").Text = "abc";
            // The save raises no message box, and NxCheck then accepts the password abc for 1001
            // and refuses abd.
            Assert.Empty(Click(f, "button2"));
            Assert.True(NxFrom.NxSetUser.NxCheck("1001", "abc"));
            Assert.False(NxFrom.NxSetUser.NxCheck("1001", "abd"));

            // Saving again with only the name changed must leave the stored password working,
            // which the NxCheck at the end of this block confirms.
            C(f, "textBox2").Text = "张三丰";
            Assert.Empty(Click(f, "button2"));
            Assert.Equal("张三丰", Q("select WorkerName from T_JCZL_Worker where WorkerID = '1001'").Rows[0][0]);
            Assert.True(NxFrom.NxSetUser.NxCheck("1001", "abc"));

            // A rights row for 1001 is written straight into T_User, so the delete can be shown to
            // remove the worker's rights as well as the worker: afterwards T_User is empty and
            // only the admin remains.
            DataBase.DataBase.execnonsql("INSERT INTO T_User (WorkerID, QX_Header, QX, QX_State) VALUES (1001,'QX_SPXS',True,True)");
            Assert.Equal(new[] { "确定要删除职员“张三丰”吗？" }, Click(f, "button3"));
            Assert.Equal(1, Q("select * from T_JCZL_Worker").Rows.Count);
            Assert.Equal(0, Q("select * from T_User").Rows.Count);
        }

        [Fact]
        public void Income_and_expenses_are_recorded_and_totalled()
        {
            var f = Show(new 收支管理());
            foreach (string[] r in new[] { new[] { "房租", "支出", "1500" }, new[] { "卖纸箱", "收入", "20.5" } })
            {
                C(f, "textBox1").Text = r[0];
                C(f, "comboBox1").Text = r[1];
                C(f, "textBox2").Text = r[2];
                Assert.Empty(Click(f, "button2"));
            }
            // Two decimal places throughout: income 20.50, expenses 1500.00, balance 20.50 −
            // 1500.00 = −1479.50.
            Assert.Equal("收入合计：20.50元    支出合计：1500.00元    结余：-1479.50元", C(f, "label3").Text);
            Assert.Equal(2, ((DataGridView)C(f, "dataGridView1")).Rows.Count);
        }

        [Fact]
        public void A_right_taken_away_disables_the_side_item_at_the_next_login()
        {
            // The password is stored as Encrypt.MD5.Hase of the plain text, the form LogIn("1001",
            // "888") later has to match.
            DataBase.DataBase.execnonsql("INSERT INTO T_JCZL_Worker (WorkerID, WorkerName, WorkerPsd) VALUES ('1001','张三','"
                + Encrypt.MD5.Hase("888") + "')");
            var f = Show(new 用户权限());
            Assert.Equal("1001", ((ComboBox)C(f, "comboBox1")).SelectedValue);
            ((DataGridView)C(f, "dataGridView1")).Rows.Cast<DataGridViewRow>().Single(r => r.Tag.ToString().StartsWith("QX_XSTH:")).Cells[1].Value = false;
            Assert.Equal(new[] { "保存成功，职员下次登录时生效" }, Click(f, "button1"));
            f.Close();

            // The right is checked at a new login, as the message says: QX_XSTH is now disabled
            // while QX_SPXS, left ticked, stays enabled.
            Form1 m = LogIn("1001", "888");
            Assert.False(C(m, "QX_XSTH").Enabled);
            Assert.True(C(m, "QX_SPXS").Enabled);
        }

        [Fact]
        public void The_data_file_is_backed_up_and_restored_and_the_main_window_reloads()
        {
            // A new folder per run, so the GetFiles below finds exactly the one backup made here.
            string dir = Path.Combine(Path.GetTempPath(), "bak-" + Guid.NewGuid());
            Directory.CreateDirectory(dir);
            Form1 m = LogIn("1000", "123456");
            var f = Show(new beifenyuhuanyuan(m.Handle));
            C(f, "textBox1").Text = dir;
            Assert.Equal(new[] { "数据库备份成功" }, Click(f, "button2"));
            // button3 makes the folder the automatic backup folder, stored both in
            // T_system.BakPath and in GetSet._FilePath.
            Assert.Equal(new[] { "退出系统时将自动备份到此文件夹" }, Click(f, "button3"));
            Assert.Equal(dir, Q("select BakPath from T_system").Rows[0][0]);
            Assert.Equal(dir, GetSet.GetSet._FilePath);

            // Workers are deleted after the backup, so the restore must bring back the admin row
            // to pass.
            DataBase.DataBase.execnonsql("delete from T_JCZL_Worker");
            C(f, "textBox2").Text = Directory.GetFiles(dir, "*（提示你：请妥善保管）.bck").Single();
            Assert.Equal(new[] { "还原后现有的数据将被备份文件中的数据替换，确定要还原吗？", "数据库还原成功，系统将重新载入数据" }, Click(f, "button5"));
            // Pending window messages are processed before checking that the old main window is
            // disposed and that exactly one Form1 is open.
            Application.DoEvents();
            Assert.Equal("管理员", Q("select WorkerName from T_JCZL_Worker").Rows[0][0]);
            Assert.True(m.IsDisposed);
            Assert.Single(Application.OpenForms.OfType<Form1>());
        }

        [Fact]
        public void Changed_decimal_places_are_saved_and_the_main_windows_grids_follow()
        {
            Form1 m = LogIn("1000", "123456");
            var money = new DataGridViewTextBoxColumn();
            // With _XSW reset to "2", the column starts as C2 and must become C3 once the third
            // entry of comboBox1 is saved.
            money.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
            ((DataGridView)C(m, "dataGridView2")).Columns.Add(money);
            var f = Show(new 基本设定(m));
            ((ComboBox)C(f, "comboBox1")).SelectedIndex = 3;
            Assert.Empty(Click(f, "button1"));
            Assert.Equal("C3", money.DefaultCellStyle.Format);
            Assert.Equal("3", GetSet.GetSet._XSW);
            // The setting also reaches T_system.DotLimit, read back as a short.
            Assert.Equal((short)3, Q("select DotLimit from T_system").Rows[0][0]);
        }

        [Fact]
        public void The_days_log_is_shown()
        {
            journal.journal._journal("运行日志测试", "管理员");
            var f = Show(new 运行日志());
            // The list of logs is selected on today's, named yyyyMMdd, and its text shows the
            // entry just written.
            Assert.Equal(DateTime.Now.ToString("yyyyMMdd"), ((ListBox)C(f, "listBox1")).SelectedItem);
            Assert.Contains("Admin：管理员   Content：运行日志测试", C(f, "textBox1").Text);
        }

        /// <summary>
        /// Each refusal raises its message and leaves the table unchanged: deleting while the admin
        /// is selected, saving a new worker with no name, and an amount that is not a number.
        /// </summary>
        [Fact]
        public void Harmless_mistakes_are_refused_with_their_message()
        {
            var w = Show(new 员工管理());
            Assert.Equal(new[] { "管理员不能删除" }, Click(w, "button3"));
            Click(w, "button1");
            Assert.Equal(new[] { "职员姓名不能为空" }, Click(w, "button2"));
            Assert.Equal(1, Q("select * from T_JCZL_Worker").Rows.Count);

            var s = Show(new 收支管理());
            C(s, "textBox1").Text = "房租";
            C(s, "textBox2").Text = "十元";
            Assert.Equal(new[] { "金额必须是数字" }, Click(s, "button2"));
            Assert.Equal(0, Q("select * from T_SYS_SZGL").Rows.Count);
        }
    }
}
