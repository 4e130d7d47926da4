/*
 * Lets the user pick members who have a phone number, build a recipient list with no repeated
 * numbers, and send one text to all of them, either at once or by handing the list, text and time
 * to GetSet for a later send. Members are read into the left list on load and again each time
 * message 9988 arrives. The right list holds copies of the chosen rows. Immediate sends go through
 * NxSend, which counts only the messages the gateway accepts and writes that count to the journal.
 * When the form sits inside another control instead of being top-level, it hides its close
 * controls and skips painting its own frame.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 促销短信：从有手机号码的会员中选收信人，写短信，立即发送或定时发送（经短信平台）。
    /// 定时发送时收信人列表、内容和时间交给 GetSet（SendMessagebox、SendContext、SendTime、SendMessageTime），到时主窗体打开 StartMessage。
    /// 放在主窗体的促销短信页面（chuxiaoduanxin）中时，把自己的句柄用消息 9988 告诉主窗体；页面每次显示时主窗体回送 9988，重新读取会员。
    /// </summary>
    public class NxMessage : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private Label label5;
        private ListView listView1;
        private ListView listView2;
        private Button button2;
        private Button button3;
        private TextBox textBox1;
        private CheckBox checkBox1;
        private DateTimePicker dateTimePicker1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxMessage()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // The scheduled time starts one hour ahead, so ticking 定时发送 without touching the
            // picker schedules the send for an hour from now.
            dateTimePicker1.Value = DateTime.Now.AddHours(1);
        }

        private void NxMessage_Load(object sender, EventArgs e)
        {
            NxLoadVip();
            // TopLevel is false only when the form has been placed inside a parent control, and
            // this.Parent is used below, so the form must already have a parent before it loads.
            if (!this.TopLevel)
            {
                // 页面里的短信窗口没有标题栏和关闭按钮
                this.Controls.RemoveByKey("imageButton4");
                button4.Visible = false;
                User32.User32.SendMessage(this.Parent.FindForm().Handle, 9988, this.Handle, IntPtr.Zero);
            }
            // 短信平台收到的回复，由主窗体弹出（GetShopUrl）
            string NxRec = SmsGateway.SmsGateway.Receive();
            // A fresh GUID is stored with each non-empty reply, so two replies with the same text
            // still carry different markers.
            if (NxRec != "")
            {
                GetSet.GetSet.LoadRadom = Guid.NewGuid().ToString("N");
                GetSet.GetSet.RecMsg = NxRec;
            }
        }

        protected override void DefWndProc(ref Message m)
        {
            // The message is handled here and then returned without calling base, so 9988 never
            // reaches the default window procedure; each one clears and refills the member list.
            if (m.Msg == 9988)
            {
                NxLoadVip();
                return;
            }
            base.DefWndProc(ref m);
        }

        /// <summary>
        /// 读取有手机号码的会员
        /// </summary>
        private void NxLoadVip()
        {
            // Clearing first stops repeated reloads from stacking duplicate rows. The selected
            // columns follow the order of the NxListView columns, so the phone number is always
            // SubItems[2].
            listView1.Items.Clear();
            DataTable dt = DataBase.DataBase.SelectDataTable("select CardNO,VipName,VipTel from T_JCZL_Vip where VipTel<>'' order by CardNO");
            foreach (DataRow dr in dt.Rows)
            {
                listView1.Items.Add(new ListViewItem(new string[] { dr["CardNO"].ToString(), dr["VipName"].ToString(), dr["VipTel"].ToString() }));
            }
        }

        /// <summary>
        /// 给列表中的每个收信人（第三列为手机号码）发送短信，返回发出的条数
        /// </summary>
        public static int NxSend(ListView NxLv, string NxText)
        {
            // A failed send is not retried and is not counted, so the result can be lower than the
            // number of items. The journal line is written even when nothing was sent.
            int NxCount = 0;
            foreach (ListViewItem item in NxLv.Items)
            {
                if (SmsGateway.SmsGateway.Send(item.SubItems[2].Text, NxText))
                {
                    NxCount++;
                }
            }
            journal.journal._journal("发送促销短信" + NxCount + "条", GetSet.GetSet.UserName);
            return NxCount;
        }

        private void button2_Click(object sender, EventArgs e)
        {
            foreach (ListViewItem item in listView1.SelectedItems)
            {
                // Recipients are matched by phone number, not by card number; if a selected
                // member's number is already in the right list, that member is skipped.
                bool NxHave = false;
                foreach (ListViewItem item2 in listView2.Items)
                {
                    NxHave |= item2.SubItems[2].Text == item.SubItems[2].Text;
                }
                if (!NxHave)
                {
                    // A clone is added because a ListViewItem can belong to only one ListView, and
                    // the original stays in the member list.
                    listView2.Items.Add((ListViewItem)item.Clone());
                }
            }
        }

        private void button3_Click(object sender, EventArgs e)
        {
            foreach (ListViewItem item in listView2.SelectedItems)
            {
                listView2.Items.Remove(item);
            }
        }

        private void textBox1_TextChanged(object sender, EventArgs e)
        {
            // Length counts UTF-16 characters, so each Chinese character adds one to the count.
            label4.Text = "已输入" + textBox1.Text.Length + "字";
        }

        private void button1_Click(object sender, EventArgs e)
        {
            if (textBox1.Text.Trim() == "")
            {
                MessageBox.Show("短信内容不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (listView2.Items.Count == 0)
            {
                MessageBox.Show("请添加收信人", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (checkBox1.Checked)
            {
                // The ListView itself is stored, not a copy of its items, so adding or removing
                // recipients before the send time changes who receives the text.
                GetSet.GetSet.SendMessagebox = listView2;
                GetSet.GetSet.SendContext = textBox1.Text;
                GetSet.GetSet.SendTime = dateTimePicker1.Value;
                GetSet.GetSet.SendMessageTime = true;
                label5.Text = "将于" + dateTimePicker1.Value.ToString("yyyy-MM-dd HH:mm") + "发送";
            }
            else
            {
                int NxCount = NxSend(listView2, textBox1.Text);
                // Example: with 10 recipients and 8 accepted, the label reads 已发送8条，失败2条; when
                // every send succeeds, the failure part is left out.
                label5.Text = "已发送" + NxCount + "条" + (NxCount < listView2.Items.Count ? "，失败" + (listView2.Items.Count - NxCount) + "条" : "");
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void NxMessage_Paint(object sender, PaintEventArgs e)
        {
            // An embedded form gets no skinned frame of its own.
            if (!this.TopLevel)
            {
                return;
            }
            // Any exception from the skin drawing is swallowed, so a failed draw keeps the
            // previous BackColor.
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "促销短信", "  ");
            }
            catch { }
        }

        private static ListView NxListView(string Name, int x)
        {
            // Both lists are built here with the same three columns, so SubItems[2] holds the
            // phone number in either list.
            ListView lv = new ListView();
            lv.Columns.Add("会员卡号", 80);
            lv.Columns.Add("姓名", 80);
            lv.Columns.Add("手机号码", 100);
            lv.FullRowSelect = true;
            lv.HideSelection = false;
            lv.Location = new Point(x, 60);
            lv.Name = Name;
            lv.Size = new Size(270, 250);
            lv.View = View.Details;
            return lv;
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.label5 = new Label();
            this.listView1 = NxListView("listView1", 12);
            this.listView2 = NxListView("listView2", 378);
            this.button2 = new Button();
            this.button3 = new Button();
            this.textBox1 = new TextBox();
            this.checkBox1 = new CheckBox();
            this.dateTimePicker1 = new DateTimePicker();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // label1, label2, label3, label4, label5
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 42);
            this.label1.Name = "label1";
            this.label1.Text = "会员：";
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(378, 42);
            this.label2.Name = "label2";
            this.label2.Text = "收信人：";
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.Location = new Point(12, 322);
            this.label3.Name = "label3";
            this.label3.Text = "短信内容：";
            this.label4.AutoSize = true;
            this.label4.BackColor = Color.Transparent;
            this.label4.Location = new Point(560, 322);
            this.label4.Name = "label4";
            this.label4.Text = "已输入0字";
            this.label5.AutoSize = true;
            this.label5.BackColor = Color.Transparent;
            this.label5.ForeColor = Color.Blue;
            this.label5.Location = new Point(262, 442);
            this.label5.Name = "label5";
            // 
            // listView1, listView2
            // 
            this.listView1.TabIndex = 0;
            this.listView1.DoubleClick += new EventHandler(this.button2_Click);
            this.listView2.TabIndex = 3;
            this.listView2.DoubleClick += new EventHandler(this.button3_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(288, 150);
            this.button2.Name = "button2";
            this.button2.Size = new Size(80, 23);
            this.button2.TabIndex = 1;
            this.button2.Text = "添加 >>";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(288, 185);
            this.button3.Name = "button3";
            this.button3.Size = new Size(80, 23);
            this.button3.TabIndex = 2;
            this.button3.Text = "<< 移除";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(12, 340);
            this.textBox1.Multiline = true;
            this.textBox1.Name = "textBox1";
            this.textBox1.ScrollBars = ScrollBars.Vertical;
            this.textBox1.Size = new Size(636, 88);
            this.textBox1.TabIndex = 4;
            this.textBox1.TextChanged += new EventHandler(this.textBox1_TextChanged);
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.BackColor = Color.Transparent;
            this.checkBox1.Location = new Point(12, 440);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.TabIndex = 5;
            this.checkBox1.Text = "定时发送";
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.CustomFormat = "yyyy-MM-dd HH:mm";
            this.dateTimePicker1.Format = DateTimePickerFormat.Custom;
            this.dateTimePicker1.Location = new Point(96, 437);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.ShowUpDown = true;
            this.dateTimePicker1.Size = new Size(150, 21);
            this.dateTimePicker1.TabIndex = 6;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(492, 437);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 7;
            this.button1.Text = "发 送";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(573, 437);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 8;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // NxMessage
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(660, 472);
            this.ControlBox = false;
            this.Controls.AddRange(new Control[] { this.label1, this.label2, this.label3, this.label4, this.label5, this.listView1,
                this.listView2, this.button2, this.button3, this.textBox1, this.checkBox1, this.dateTimePicker1, this.button1, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "NxMessage";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "促销短信";
            this.Load += new EventHandler(this.NxMessage_Load);
            this.Paint += new PaintEventHandler(this.NxMessage_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
