/*
 * Drives the main window end to end through xUnit: each test logs in through the Load window with
 * Helpers.LogIn, then clicks controls found by name and checks the static GetSet fields, the data
 * file and the windows left open. Clicks that open modal windows are wrapped in Helpers.Modal,
 * which answers them from a timer and returns what it saw. Dispose ends the program and pumps
 * messages until a posted callback runs. Tests that need a second login call it themselves in the
 * middle of the test.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using BSE.Windows.Forms;
using Xunit;
using static shopmanager.Tests.Helpers;

namespace shopmanager.Tests
{
    /// <summary>
    /// The start of the C# program: log in on Load, the main window Form1 with its side menu and rights, switching user
    /// and leaving through message 9999. Each test starts from a fresh data file with workers 张三 (password 888, some
    /// rights) and 李四 (no rights rows).
    /// </summary>
    public class Form1Tests : IDisposable
    {
        public Form1Tests()
        {
            // The instance is thrown away and only its constructor's work on the data file is
            // used; the inserts below depend on it running first.
            new DataTests();
            // Passwords are stored as Encrypt.MD5.Hase of the plain text, so logging in with "888"
            // works for both workers in the tests below.
            DataBase.DataBase.execnonsql("INSERT INTO T_JCZL_Worker (WorkerID, WorkerName, WorkerPsd) VALUES ('1001','张三','"
                + Encrypt.MD5.Hase("888") + "'), ('1002','李四','" + Encrypt.MD5.Hase("888") + "')");
            // Only 1001 gets rows. The rights test expects only QX_SPXS, the row with QX True, to
            // leave its control enabled, and 1002 has no rows at all.
            DataBase.DataBase.execnonsql("INSERT INTO T_User (WorkerID, QX_Header, QX, QX_State) VALUES (1001,'QX_SPXS',True,True),"
                + " (1001,'QX_XSTH',False,True), (1001,'imageButton71',False,False)");
        }

        /// <summary>
        /// Ends the program, then takes the quit messages each Application.Exit left for this thread, so that the next
        /// test's dialogs stay open.
        /// </summary>
        public void Dispose()
        {
            // Exit closes every open form, including Form1 and any Load window still shown.
            Application.Exit();
            bool drained = false;
            // A hidden control gives this thread a window handle. Its BeginInvoke callback is
            // queued behind the messages Exit left, so drained turns true only after DoEvents has
            // handled them.
            var c = new Control();
            c.CreateControl();
            c.BeginInvoke(new MethodInvoker(delegate { drained = true; }));
            while (!drained) Application.DoEvents();
            // Releases the handle made for the drain.
            c.Dispose();
        }

        /// <summary>
        /// Searches nested containers too, and Single throws when the name is missing or found more
        /// than once.
        /// </summary>
        static Control Find(Form f, string name) { return f.Controls.Find(name, true).Single(); }

        static void Click(Control c)
        {
            // OnClick is protected. Calling it by reflection raises Click on picture boxes and
            // other controls that have no PerformClick, with no mouse and no need for the control
            // to be visible.
            typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(c, new object[] { EventArgs.Empty });
        }

        [Fact]
        public void Login_opens_the_main_window_only_for_the_right_password()
        {
            var seen = new List<string>();
            // A wrong password leaves no Form1, so LogIn returns null, and the only thing seen is
            // the 密码错误 box.
            Assert.Null(LogIn("1000", "12345", seen));
            Assert.Equal(new[] { "密码错误" }, seen);

            Assert.NotNull(LogIn("1000", "123456"));
            Assert.Equal("管理员", GetSet.GetSet.UserName);
            // Closes the first Form1 before the next login. With two windows open, SingleOrDefault
            // in LogIn would throw.
            Dispose();
            Assert.NotNull(LogIn("1001", "888"));
            // The login also sets the worker ID on NxFrom.NxSetUser.
            Assert.Equal(new[] { "张三", "1001" }, new[] { GetSet.GetSet.UserName, NxFrom.NxSetUser.WorkerID });
        }

        [Fact]
        public void Side_menu_is_skinned_and_each_item_shows_its_screen_or_opens_its_dialog()
        {
            Form1 f = LogIn("1000", "123456");
            // The expected colour is read from the BackColor entry of the skin file now in use.
            object back = LoadQX.LoadQX.NxGetColor(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BackColor"));
            foreach (XPanderPanel p in Find(f, "xPanderPanelList1").Controls)
            {
                Assert.Equal(back, p.CustomColors.BackColor);
                Assert.All(p.Controls.Cast<PictureBox>(), pb => Assert.NotNull(pb.Image));
            }
            Control screens = ((SplitContainer)Find(f, "splitContainer1")).Panel2;
            var dialogs = new List<Form>();
            // Each entry is "control=expected". When the click opens modal windows, the expected
            // text is what Modal notes for them. Otherwise it is the Name of the screen left
            // visible in Panel2.
            foreach (string item in new[] { "QX_SPXS=xiaoshou", "QX_XSTH=销售退换货", "QX_MRMX=meirimingxiVIEW", "pictureBox30=换货",
                "QX_HYZL=huiyuanziliao", "QX_LPZS=lipingzengshong", "QX_CXSX=NxMessage", "pictureBox29=短信购买", "QX_SPZL=shangpinziliao",
                "QX_CGJH=caigoujinghuo", "pictureBox34=panel15", "QX_DQKC=dangqiankucun", "QX_KCYD=KunCunYiDong", "pictureBox31=新增类别",
                "pictureBox32=添加供应商", "pictureBox15=shangpinxiaoshoupaihang", "pictureBox13=tuihuopaihangbang",
                "pictureBox14=huiyuanxiaofeitongji", "pictureBox16=yuangongyejipaihangbang", "pictureBox17=xiaoshouribaobiao",
                "pictureBox18=xiaoshouyuebaobiao", "pictureBox19=xiaoshounianbaobiao", "pictureBox25=基本设定", "pictureBox20=员工管理",
                "pictureBox21=收支管理", "pictureBox24=beifenyuhuanyuan", "pictureBox33=运行日志", "pictureBox35=NxLiuYanBan",
                "pictureBox1=NxXSYH", "QX_SJ=NxKuChun" })
            {
                string[] kv = item.Split('=');
                // The answer records the dialog and closes it, which ends its modal loop so that
                // Click returns.
                var seen = Modal(() => Click(Find(f, kv[0])), d => { dialogs.Add(d); d.Close(); });
                // Single(c => c.Visible) also requires every item that switches screens to hide
                // the previous one.
                Assert.Equal(kv[1], seen.Count > 0 ? seen.Single() : screens.Controls.Cast<Control>().Single(c => c.Visible).Name);
            }
            // A closed dialog is disposed at once, not left to the finalizer.
            Assert.All(dialogs, d => Assert.True(d.IsDisposed, d.Name));
        }

        [Fact]
        public void Allowing_a_changed_sale_date_in_the_settings_enables_the_date_picker()
        {
            Form1 f = LogIn("1000", "123456");
            // dateTimePicker1 is a private field, so it is reached by reflection.
            var date = (DateTimePicker)typeof(Form1).GetField("dateTimePicker1", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f);
            Assert.False(date.Enabled);
            // pictureBox25 opens 基本设定, as in the item list above.
            Modal(() => Click(Find(f, "pictureBox25")), d =>
            {
                ((CheckBox)Find(d, "checkBox3")).Checked = true;
                ((Button)Find(d, "button1")).PerformClick();
                // The dialog may already close itself on button1. It is closed here only if it is
                // still shown, so the modal loop ends either way.
                if (d.Visible) d.Close();
            });
            Assert.True(date.Enabled);
        }

        [Fact]
        public void Rights_of_T_User_disable_items_and_a_worker_without_rights_is_told_and_the_program_ends()
        {
            Form1 f = LogIn("1001", "888");
            // Expected in the same order as the names: only QX_SPXS stays enabled for 1001.
            Assert.Equal(new[] { true, false, false }, new[] { "QX_SPXS", "QX_XSTH", "imageButton71" }.Select(n => Find(f, n).Enabled));
            Dispose();

            var seen = new List<string>();
            // 1002 has no T_User rows, so the login is refused with one message box.
            Assert.Null(LogIn("1002", "888", seen));
            Assert.Equal(new[] { "对不起你无权操作本系统，本系统即将关闭！" }, seen);
            // The refusal closes every form, Load included.
            Assert.Empty(Application.OpenForms);
        }

        [Fact]
        public void Switching_user_loads_the_new_workers_rights()
        {
            Form1 f = LogIn("1000", "123456");
            // The confirmation box comes first and is answered OK by Modal's default reply; the
            // NxSetUser form is then filled like the Load window.
            var seen = Modal(() => Click(Find(f, "imageButton71")), d =>
            {
                ((ComboBox)d.Controls["comboBox1"]).SelectedValue = "1001";
                d.Controls["textBox1"].Text = "888";
                ((Button)d.Controls["button1"]).PerformClick();
            });
            // Pumps the messages queued while the dialog closed before the checks read the new
            // state.
            Application.DoEvents();
            // The order matters: the confirmation box first, then the NxSetUser form.
            Assert.Equal(new[] { "你确定要切换用户", "NxSetUser" }, seen);
            Assert.Equal("张三", GetSet.GetSet.UserName);
            // The reloaded rights follow 1001's row, where QX_XSTH has QX False.
            Assert.False(Find(f, "QX_XSTH").Enabled);
        }

        [Fact]
        public void Leaving_backs_up_the_data_file_and_ends_the_program()
        {
            // A unique folder, so the single match below can only be this run's backup.
            string dir = Path.Combine(Path.GetTempPath(), "bak-" + Guid.NewGuid());
            Directory.CreateDirectory(dir);
            // BakPath is set in T_system before login, so the program reads the new value.
            DataBase.DataBase.execnonsql("update T_system set BakPath='" + dir + "'");
            Form1 f = LogIn("1000", "123456");

            // Closing the main window disposes it and writes the backup into BakPath.
            f.Close();
            Assert.True(f.IsDisposed);
            Assert.Single(Directory.GetFiles(dir, "开心店铺数据库备份*.bck"));
            Directory.Delete(dir, true);
        }
    }
}
