using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using BSE.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// The rest of Form1: constructor and Load handler, the state the other pieces share, the cart totals, the screen
    /// loaders, the background workers, and the window calls (user32 stand-in).
    /// </summary>
    public partial class Form1 : Form
    {
        IntPtr Chuxiao = IntPtr.Zero;           // 促销短信窗口（消息 9988 送来）
        IntPtr intptr;                          // 本窗口，交给升级程序
        bool moveor;                            // 消息 9966 后可以拖动边框改变大小
        bool boooo = true;                      // 收到的消息只弹出一次
        string VerSion = "";                    // 版本（backgroundWorker3）
        string quanxian;                        // 当前职员 ID
        string vipID;                           // 当前会员 XH
        string nnnnn;                           // 应付合计
        string GoodId;                          // 库存异动选中的商品
        string deleteVip;                       // 礼品赠送选中的单号
        string str123;                          // 每日明细选中的销售单
        DataTable dd;                           // 条码查到的商品
        DataTable dt123;                        // 每日明细的销售单明细
        DataTable JinHuotable;                  // 采购进货
        DataTable NxXiaoPDt;                    // 商品销售排行（明细）
        DataTable NxMinXI = new DataTable();    // 商品销售排行的副表
        DataTable newdt = new DataTable();      // 商品销售排行（汇总）
        DataTable newwork = new DataTable();    // 员工业绩排行
        DataTable WorkDt;                       // 员工业绩（明细）
        DataTable vip = new DataTable();        // 会员消费排行
        DataTable VipXFDt;                      // 会员消费（会员）
        DataTable T_XiaoFei_MDt;                // 会员消费（销售单）
        DataRow[] T_XiaoFei_MVip;               // 一个会员的销售单
        ArrayList Vipal = new ArrayList();      // 会员消费排行的销售单号
        TreeNode tnnn;                          // 商品资料选中的类别
        XPanderPanel XPanderPanelindex;         // 最后点击的菜单组
        int i;                                  // 礼品赠送的查询方式
        int kuncunyidongid;                     // 库存异动的查询方式
        int shangpingziliaoid;                  // 商品资料的查询方式
        int selectVIPIndex = -1;                // 会员资料选中的行
        int ZLindex;                            // 商品资料选中的行
        int indexRow;                           // 销售单选中的行
        int Selectindex;                        // 销售单中改营业员的行

        public Form1()
        {
            InitializeComponent();
            // 右上角的关闭按钮（关闭经 Form1_FormClosing 走消息 9999）；主窗体保留自己标题栏的边距
            Padding NxPadding = this.Padding;
            NxTreeView.NxImageButton(this);
            this.Padding = NxPadding;
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            intptr = this.Handle;
            string NxLast = "不打折";
            try
            {
                // 上次选的折扣，在绑定折扣表之前读（绑定时会把第一行写进 NxConfig）；没有时不打折
                if (File.Exists(Application.StartupPath + @"\NxConfig"))
                {
                    NxLast = File.ReadAllText(Application.StartupPath + @"\NxConfig", System.Text.Encoding.UTF8);
                }
            }
            catch { }
            operateDatabase.NxCom = comboBox14;
            comboBox14.Text = NxLast;
            dataGridView1.DataSource = operateDatabase.XiaoDataTable;
            dataGridView1.Columns["会员折扣"].Visible = false;
            dataGridView1.Columns["赠送积分"].Visible = false;
            operateDatabase.WorkerDataTable = operateDatabase.WorkerDt();
            comboBox1.DataSource = operateDatabase.WorkerDataTable;
            comboBox1.DisplayMember = comboBox17.DisplayMember = "WorkerName";
            comboBox1.ValueMember = comboBox17.ValueMember = "WorkerID";
            comboBox17.DataSource = operateDatabase.WorkerDt();
            comboBox1.Text = GetSet.GetSet.UserName;
            textBox75.Visible = GetSet.GetSet.NxUserKuChun;
            label94.Visible = GetSet.GetSet.NxUserKuChun;
            textBox74.Enabled = GetSet.GetSet.NxUserKuChun;
            label149.Enabled = GetSet.GetSet.NxUserKuChun;
            GetSet.GetSet._Tv = treeView1;
            GetSet.GetSet.bgW1 = backgroundWorker1;
            LoadData();
            SetTable(SelectDate.today);
            backgroundWorker3.RunWorkerAsync();
            timer1.Start();
            timer3.Start();
        }

        /// <summary>
        /// Leaving the program goes through message 9999 (backup, then exit).
        /// </summary>
        private void Form1_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (e.CloseReason == CloseReason.UserClosing)
            {
                e.Cancel = true;
                SendMessage(this.Handle, 9999, IntPtr.Zero, IntPtr.Zero);
            }
        }

        /// <summary>
        /// 销售单合计：非赠品行的售价小计 = 售价 × 折扣 × 数量（按小数位），再合计数量、应付和原价
        /// </summary>
        private void xiaoshu()
        {
            decimal total = 0, originalTotal = 0, quantity = 0;
            foreach (DataRow row in operateDatabase.XiaoDataTable.Rows)
            {
                if (row.RowState == DataRowState.Deleted)
                {
                    continue;
                }
                try
                {
                    if (row["赠品说明"].ToString() != "赠送商品")
                    {
                        row["售价小计"] = operateDatabase.NxXS(Convert.ToDecimal(row["售价"]) * Convert.ToDecimal(row["折扣"]) * Convert.ToDecimal(row["数量"]));
                        total += Convert.ToDecimal(row["售价小计"]);
                    }
                    originalTotal += Convert.ToDecimal(row["售价"]) * Convert.ToDecimal(row["数量"]);
                    quantity += Convert.ToDecimal(row["数量"]);
                }
                catch { }
            }
            label9.Text = "数量:" + quantity.ToString();
            label8.Text = "应付:" + total + "元";
            label10.Text = "原价合计:" + originalTotal.ToString() + "元";
            nnnnn = total.ToString();
        }

        /// <summary>
        /// 修改一行之后重算
        /// </summary>
        private void NxXiaoShu()
        {
            xiaoshu();
        }

        /// <summary>
        /// 自定义折扣之后重算
        /// </summary>
        private void Userxiaoshu()
        {
            xiaoshu();
        }

        /// <summary>
        /// 商品资料：选中类别（及其下级）的商品
        /// </summary>
        private void shangpingziliao(int id)
        {
            dataGridView4.DataSource = operateDatabase.SetXiaoShouDataGridView(tnnn);
        }

        /// <summary>
        /// 重新加载类别树：两个类别下拉框，商品资料的 treeView1（backgroundWorker1）
        /// </summary>
        private void LoadData()
        {
            foreach (TreeComboBox.TreeComboBox t in new TreeComboBox.TreeComboBox[] { treeComboBox1, treeComboBox2 })
            {
                t.Nodes.Clear();
                t.NxTV.Nodes.Add(NxTreeView.SetTreeNodeText());
            }
            if (!backgroundWorker1.IsBusy)
            {
                GetSet.GetSet.StarbgW1();
            }
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            treeView1.Invoke(new MethodInvoker(treeView1.Nodes.Clear));
            operateDatabase.SetTreeS();
        }

        /// <summary>
        /// 从厂商服务器取版本、官网、销售与技术联系号码和公告地址
        /// </summary>
        private void backgroundWorker3_DoWork(object sender, DoWorkEventArgs e)
        {
            VerSion = GetSet.GetSet.Software = VendorServer.VendorServer.Get("版本");
            GetSet.GetSet.SetCompayUrl = VendorServer.VendorServer.Get("官网");
            GetSet.GetSet.Setxiaoshou = VendorServer.VendorServer.Get("销售");
            GetSet.GetSet.Setjishu = VendorServer.VendorServer.Get("技术");
            GetSet.GetSet.SoftwareGuangGao = VendorServer.VendorServer.Get("公告");
        }

        /// <summary>
        /// 收银之后刷新当天的每日明细
        /// </summary>
        private void NxBackMingX_DoWork(object sender, DoWorkEventArgs e)
        {
            this.Invoke(new MethodInvoker(delegate { SetTable(SelectDate.today); }));
        }

        /// <summary>
        /// 每日明细：所选时段的销售单，退货单（XT）红字
        /// </summary>
        private void SetTable(SelectDate Date)
        {
            dataGridView2.DataSource = operateDatabase.SetMeiRiXiaoShouView(Date);
            dataGridView2_Sorted(dataGridView2, EventArgs.Empty);
        }

        /// <summary>
        /// 每日明细：点中的销售单的明细
        /// </summary>
        private void dataGridView2_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (dataGridView2.SelectedRows.Count > 0)
            {
                str123 = dataGridView2.SelectedRows[0].Cells["mIDDataGridViewTextBoxColumn"].Value.ToString();
                dataGridView3.DataSource = (dt123 = operateDatabase.SetSHuJU(str123));
            }
        }

        /// <summary>
        /// 侧栏按钮的图片（静止状态）
        /// </summary>
        static readonly string[] NxButtomImage = { "QX_SPXS:_1", "QX_XSTH:_2", "QX_MRMX:_3", "QX_HYZL:_4", "QX_LPZS:_5", "QX_SPZL:_6",
            "QX_CGJH:_7", "QX_DQKC:_8", "QX_KCYD:_9", "pictureBox15:_10", "pictureBox13:_11", "pictureBox14:_12", "pictureBox16:_13",
            "pictureBox17:_14", "pictureBox18:_15", "pictureBox19:_16", "pictureBox25:_17", "pictureBox20:_18", "pictureBox21:_19",
            "pictureBox24:_22", "QX_CXSX:_23", "pictureBox26:_24", "pictureBox27:_25", "pictureBox28:_26", "pictureBox29:_271",
            "pictureBox12:_28", "pictureBox30:_30", "pictureBox31:_32", "pictureBox32:_34", "pictureBox33:_36", "pictureBox34:_37",
            "pictureBox35:idea3", "pictureBox1:_41", "QX_SJ:_42", "pictureBox4:more1", "pictureBox5:more1", "pictureBox23:max" };

        private void NxSetImageButtom()
        {
            foreach (string s in NxButtomImage)
            {
                string[] NxKey = s.Split(':');
                foreach (Control c in Controls.Find(NxKey[0], true))
                {
                    PictureBox pb = (PictureBox)c;
                    if (pb.Image != null)
                    {
                        pb.Image.Dispose();
                    }
                    pb.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, NxKey[1]);
                }
            }
        }

        /// <summary>
        /// 换皮肤之后重画界面上的表格
        /// </summary>
        private void HuiZHiDV(Panel NxPanel)
        {
            foreach (Control c in NxPanel.Controls)
            {
                if (c is DataGridView)
                {
                    c.Refresh();
                }
                else if (c is Panel)
                {
                    HuiZHiDV((Panel)c);
                }
            }
        }

        private Color NxGetColor(string str)
        {
            return LoadQX.LoadQX.NxGetColor(str);
        }

        // user32 stand-in (stubs/User32)
        const int WM_SYSCOMMAND = User32.User32.WM_SYSCOMMAND;
        static IntPtr SendMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam) { return User32.User32.SendMessage(hWnd, Msg, wParam, lParam); }
        static int SendMessage(IntPtr hWnd, int Msg, int wParam, int lParam) { return User32.User32.SendMessage(hWnd, Msg, wParam, lParam); }
        static bool PostMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam) { return User32.User32.PostMessage(hWnd, Msg, wParam, lParam); }
        static bool ReleaseCapture() { return User32.User32.ReleaseCapture(); }
    }
}
