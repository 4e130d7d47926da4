/*
 * Covers Form1's side tools and frame: skin choice, the clock window, member messages, buying
 * message credit, the feedback board, the links and the updater. Tests reach private fields and
 * handlers by reflection through Get and Run. They check the effects in GetSet statics, in the
 * record files of SmsGateway and VendorServer, and in files written by the processes the program
 * starts. Dispose restores the default skin name, then ends the program with a single pass of
 * message pumping.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using BSE.Windows.Forms;
using Xunit;
using static shopmanager.Tests.Helpers;

namespace shopmanager.Tests
{
    /// <summary>
    /// The side items and frame tools of Form1: skins, the clock, 促销短信 through the SMS gateway stand-in, 短信购买, the
    /// feedback board, the links and the updater. Each test logs in as 管理员 on a fresh data file; forms are shown modeless.
    /// </summary>
    public class MiscTests : IDisposable
    {
        readonly Form1 f;

        public MiscTests()
        {
            new DataTests();
            // Logs in as the default 管理员 account.
            f = LogIn();
        }

        public void Dispose()
        {
            // The skin test changes this static, so it is put back before the next test.
            GetSet.GetSet.NxPiFuFileName = "Default.skin";
            Application.Exit();
            Application.DoEvents();
        }

        static T Get<T>(object o, string name)
        {
            // Reads a private field of any form by name.
            return (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(o);
        }

        static void Run(object o, string handler)
        {
            // The handler gets a null sender, so this works only for handlers that ignore it.
            o.GetType().GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(o, new object[] { null, EventArgs.Empty });
        }

        [Fact]
        public void Choosing_a_skin_reskins_the_main_window()
        {
            // The skin window is given the main window's handle.
            var skin = new NxFrom.SetSkin(f.Handle);
            skin.Show();
            // Choosing "Green" and applying it stores the file name with ".skin" appended.
            Get<ListBox>(skin, "listBox1").SelectedItem = "Green";
            Get<Button>(skin, "button1").PerformClick();

            Assert.Equal("Green.skin", GetSet.GetSet.NxPiFuFileName);
            var back = LoadQX.LoadQX.NxGetColor(NxGetResources.NxGetResources.NxGetVale("Green.skin", "BackColor"));
            // Green's BackColor differs from Default's, so the panel check below proves the colour
            // really changed.
            Assert.NotEqual(LoadQX.LoadQX.NxGetColor(NxGetResources.NxGetResources.NxGetVale("Default.skin", "BackColor")), back);
            Assert.All(Get<XPanderPanelList>(f, "xPanderPanelList1").Controls.Cast<XPanderPanel>(), p => Assert.Equal(back, p.CustomColors.BackColor));
        }

        [Fact]
        public void The_clock_keeps_the_sale_date_on_today_until_it_gets_9998()
        {
            var date = Get<DateTimePicker>(f, "dateTimePicker1");
            // Moves the sale date three days back so the clock has something to correct.
            date.Value = DateTime.Now.AddDays(-3);
            GetSet.GetSet.MainHwnd = f.Handle;
            // Zeroed so the next check shows that NxDateTime created a window and stored its
            // handle.
            GetSet.GetSet.MyNxMainHandle = IntPtr.Zero;

            NxFrom.SetTime.NxDateTime(true);
            // Starting the clock puts the sale date back on today.
            Assert.Equal(DateTime.Today, date.Value.Date);
            Assert.NotEqual(IntPtr.Zero, GetSet.GetSet.MyNxMainHandle);

            // PostMessage only queues 9998; DoEvents handles it, and the window closes and clears
            // the stored handle.
            User32.User32.PostMessage(GetSet.GetSet.MyNxMainHandle, 9998, IntPtr.Zero, IntPtr.Zero);
            Application.DoEvents();
            Assert.Equal(IntPtr.Zero, GetSet.GetSet.MyNxMainHandle);
            Assert.Empty(Application.OpenForms.OfType<NxFrom.SetTime>());
        }

        [Fact]
        public void A_message_written_to_a_member_is_sent_through_the_gateway()
        {
            // The 促销短信 screen holds the same window, which hands Form1 its handle (9988) and is told (9988) when shown.
            var show = f.GetType().GetMethod("SetShuJU", BindingFlags.Instance | BindingFlags.NonPublic);
            // Showing 促销短信 also passes the screen's handle to Form1's Chuxiao field.
            show.Invoke(f, new object[] { "促销短信" });
            var screen = Get<NxFrom.NxMessage>(f, "nxMessage1");
            Assert.Equal(screen.Handle, Get<IntPtr>(f, "Chuxiao"));
            // Two members are added, but only V001 has a phone number.
            DataBase.DataBase.execnonsql("INSERT INTO T_JCZL_Vip (CardNO, VipName, VipTel) VALUES ('V001','王五','13800000001'), ('V002','赵六','')");
            // The members were added after the first showing, so the list is still empty.
            Assert.Empty(Get<ListView>(screen, "listView1").Items);
            show.Invoke(f, new object[] { "促销短信" });
            // Showing the screen again reloads the list, and only the member with a phone appears.
            Assert.Single(Get<ListView>(screen, "listView1").Items);

            // A separate message window is shown modeless, so its buttons can be pressed directly.
            var m = new NxFrom.NxMessage();
            m.Show();
            var members = Get<ListView>(m, "listView1");
            Assert.Equal(new[] { "王五" }, members.Items.Cast<ListViewItem>().Select(i => i.SubItems[1].Text));
            members.Items[0].Selected = true;
            // button2 is pressed with the member selected, before the text is written.
            Get<Button>(m, "button2").PerformClick();
            // The Guid makes the text unique, so the last line of the record file can only come
            // from this run.
            string text = "周末全场八折 " + Guid.NewGuid();
            Get<TextBox>(m, "textBox1").Text = text;
            Get<Button>(m, "button1").PerformClick();

            Assert.Equal("已发送1条", Get<Label>(m, "label5").Text);
            // The gateway's record line ends with the phone number and the text, each after a tab.
            Assert.EndsWith("\t13800000001\t" + text, File.ReadAllLines(SmsGateway.SmsGateway.RecordFile).Last());
            m.Close();
        }

        [Fact]
        public void Buying_sms_credit_is_refused_while_the_order_is_unpaid()
        {
            var buy = new 短信购买();
            buy.Show();
            Get<Button>(buy, "button1").PerformClick();
            // button1 and then button2 leave an order in NxOrder that is not paid yet.
            Get<Button>(buy, "button2").PerformClick();
            string order = Get<string>(buy, "NxOrder");
            Assert.Equal("订单" + order + "尚未付款，购买未成功", Get<Label>(buy, "label3").Text);

            // Once the order is marked paid, pressing button2 again succeeds and adds 1000
            // messages.
            SmsBilling.SmsBilling.Pay(order);
            Get<Button>(buy, "button2").PerformClick();
            Assert.Equal("购买成功，已充值1000条短信", Get<Label>(buy, "label3").Text);
            buy.Close();
        }

        [Fact]
        public void Feedback_is_handed_to_the_vendors_server()
        {
            var board = new NxFrom.NxLiuYanBan();
            board.Show();
            string text = "希望增加会员生日提醒 " + Guid.NewGuid();
            Get<TextBox>(board, "textBox3").Text = text;
            Get<Button>(board, "button1").PerformClick();

            // The record line ends with the user name, an empty field and the text, separated by
            // tabs.
            Assert.EndsWith("\t管理员\t\t" + text, File.ReadAllLines(VendorServer.VendorServer.RecordFile).Last());
            // The box is cleared after sending.
            Assert.Equal("", Get<TextBox>(board, "textBox3").Text);
            board.Close();
        }

        [Fact]
        public void Links_open_in_the_browser_and_the_updater_starts()
        {
            // A stand-in for the desktop's opener, which writes down what it was given.
            string dir = Path.Combine(Path.GetTempPath(), "csmisc-opener"), opened = Path.Combine(dir, "opened.txt");
            Directory.CreateDirectory(dir);
            // Old records are removed so that the line count below covers only this run.
            File.Delete(opened);
            // A shell script named xdg-open appends its first argument to opened.txt.
            File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh\necho \"$1\" >> '" + opened + "'\n");
            // chmod makes the script executable; WaitForExit makes sure that is done before
            // anything runs it.
            Process.Start("chmod", "+x " + Path.Combine(dir, "xdg-open")).WaitForExit();
            // The old PATH is kept so that it can be restored in finally.
            string path = Environment.GetEnvironmentVariable("PATH");
            // The script's folder comes first on PATH, so it is found before any other xdg-open.
            Environment.SetEnvironmentVariable("PATH", dir + ":" + path);
            string log = Path.Combine(Environment.CurrentDirectory, "fenledorUpdate.log");
            // The updater log is deleted, so its presence below shows it was written in this run.
            File.Delete(log);
            try
            {
                // Waits up to 100 × 20 ms (about 2 s), pumping messages, for the label to show the
                // 官网 value from VendorServer.
                for (int i = 0; i < 100 && Get<ToolStripStatusLabel>(f, "toolStripStatusLabel8").Text != VendorServer.VendorServer.Get("官网"); i++)
                {
                    Application.DoEvents();
                    Thread.Sleep(20);
                }
                Assert.Equal(VendorServer.VendorServer.Get("版本"), Get<ToolStripStatusLabel>(f, "toolStripStatusLabel31").Text);
                // Between them, the five handlers must record four opened links and create the
                // updater log.
                foreach (string handler in new[] { "toolStripStatusLabel8_Click", "imageButton67_Click", "toolStripStatusLabel11_Click", "toolStripStatusLabel12_Click", "imageButton68_Click" })
                {
                    Run(f, handler);
                }
                // Waits up to 250 × 20 ms (about 5 s) for the log and four recorded lines.
                for (int i = 0; i < 250 && !(File.Exists(log) && File.Exists(opened) && File.ReadAllLines(opened).Length == 4); i++)
                {
                    Thread.Sleep(20);
                }
                // Sorted in ordinal order, so the order in which the links were opened does not
                // matter; each address is expected twice.
                Assert.Equal(new[] { "http://wpa.qq.com/msgrd?V=0&Uin=0", "http://wpa.qq.com/msgrd?V=0&Uin=0", "http://www.shopvendor.example",
                    "http://www.shopvendor.example" }, File.ReadAllLines(opened).OrderBy(l => l, StringComparer.Ordinal));
                // The log names 主窗口 followed by Form1's handle value.
                Assert.Contains("主窗口 " + f.Handle, File.ReadAllText(log));
            }
            finally
            {
                // PATH is restored even when an assertion fails.
                Environment.SetEnvironmentVariable("PATH", path);
            }
        }
    }
}
