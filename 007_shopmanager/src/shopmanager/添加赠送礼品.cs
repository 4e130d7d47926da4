/*
 * Lets a member trade points for goods. The user looks up the member by card number, searches
 * goods, adds the selected good with a quantity to a local gift list, then confirms. The gift list
 * NxGift is an in-memory DataTable bound to the lower grid, and each add recomputes the suggested
 * point cost in textBox4. Confirming checks the member, the list and the points. It then saves, in
 * order, the detail rows (deducting each good's stock as it goes), the master row, and the
 * member's reduced points, and closes with DialogResult.OK.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 添加赠送礼品：会员用积分换礼品。按卡号找会员，按名称或条码找商品加进礼品单；所需积分默认按礼品售价折算
    /// （金额 / GetSet._XFJF，与消费积分同一比例），可改，不能超过会员积分。确定后写赠送单 T_vip_GiftToVip_M/D
    /// （单号 "ZS"+operateDatabase.getXSdan 的号），扣会员积分，减商品库存 KCSL（删除赠送单时 DeleteVip 加回 KCSL）。
    /// </summary>
    public class 添加赠送礼品 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private Label label5;
        private Label label6;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private TextBox textBox4;
        private TextBox textBox5;
        private Button button3;
        private Button button4;
        private Button button5;
        private Button button1;
        private Button button2;
        private DataGridView dataGridView2;
        private DataGridView dataGridView1;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Member row from the last card lookup, or null when none matched; its CardPoint is the
        /// balance confirm checks against, as it stood at lookup time.
        /// </summary>
        private DataRow NxVip;
        /// <summary>
        /// Columns match the lower grid's DataPropertyNames; the amounts are decimal so tolMoney
        /// can be summed and cast directly.
        /// </summary>
        private DataTable NxGift = new DataTable();

        public 添加赠送礼品()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxGift.Columns.Add("GoodID");
            NxGift.Columns.Add("GoodName");
            NxGift.Columns.Add("CostPrice", typeof(decimal));
            NxGift.Columns.Add("OutPrice", typeof(decimal));
            NxGift.Columns.Add("SL", typeof(decimal));
            NxGift.Columns.Add("tolMoney", typeof(decimal));
            dataGridView1.DataSource = NxGift;
        }

        /// <summary>
        /// 按卡号找会员
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            DataTable dt = operateDatabase.Select_Huiyuan_CardNO(textBox1.Text.Trim());
            // Only the first match is used; a failed lookup clears NxVip, so confirm refuses until
            // a member is found.
            NxVip = dt.Rows.Count > 0 ? dt.Rows[0] : null;
            label2.Text = NxVip == null ? "没有这个卡号的会员" : "姓名：" + NxVip["VipName"] + "    等级：" + NxVip["MC"] + "    积分：" + NxVip["CardPoint"];
        }

        private void textBox1_KeyUp(object sender, KeyEventArgs e)
        {
            // Enter in the card box runs the same lookup as the button.
            if (e.KeyCode == Keys.Enter)
            {
                button3_Click(sender, e);
            }
        }

        /// <summary>
        /// 按名称或条码找商品
        /// </summary>
        private void button4_Click(object sender, EventArgs e)
        {
            dataGridView2.DataSource = operateDatabase.LikeSetXiaoShouDataGridView(textBox2.Text.Trim());
        }

        /// <summary>
        /// 把找到的商品（选中的一行）按数量加进礼品单，重算所需积分
        /// </summary>
        private void button5_Click(object sender, EventArgs e)
        {
            decimal NxSL;
            // The DataBoundItem test also rejects a grid whose rows are not DataRowViews, so the
            // cast further down cannot fail.
            if (dataGridView2.CurrentRow == null || !(dataGridView2.CurrentRow.DataBoundItem is DataRowView))
            {
                MessageBox.Show("请先查找并选中商品", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (!decimal.TryParse(textBox3.Text.Trim(), out NxSL) || NxSL <= 0)
            {
                MessageBox.Show("数量必须是大于 0 的数字", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRow good = ((DataRowView)dataGridView2.CurrentRow.DataBoundItem).Row;
            // A null price counts as 0 through NxDecimal.
            decimal NxOut = NxDecimal(good["OutPrice"]);
            // Adding the same good twice gives two separate rows rather than one merged row.
            NxGift.Rows.Add(good["GoodID"], good["GoodName"], NxDecimal(good["CostPrice"]), NxOut, NxSL, NxOut * NxSL);
            decimal NxMoney = 0;
            foreach (DataRow dr in NxGift.Rows)
            {
                NxMoney += (decimal)dr["tolMoney"];
            }
            // The point cost is the floor of the total amount divided by _XFJF: a total of 57.5
            // with _XFJF at 10 shows 5. Each add overwrites whatever was typed here, so manual
            // changes only last until the next add.
            textBox4.Text = Math.Floor(NxMoney / Convert.ToDecimal(GetSet.GetSet._XFJF)).ToString();
        }

        static decimal NxDecimal(object o)
        {
            // Database nulls become 0; any other value goes through Convert.ToDecimal.
            return o == DBNull.Value ? 0 : Convert.ToDecimal(o);
        }

        /// <summary>
        /// 确定赠送
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            int NxPoint = 0;
            string NxMsg = null;
            // The checks run in order and only the first failure is shown; later checks rely on
            // earlier ones, as the points check reads NxVip.
            if (NxVip == null)
            {
                NxMsg = "请先输入卡号并查找会员";
            }
            else if (NxGift.Rows.Count == 0)
            {
                NxMsg = "请添加赠送的礼品";
            }
            else if (!int.TryParse(textBox4.Text.Trim(), out NxPoint) || NxPoint < 0)
            {
                NxMsg = "所需积分必须是不小于 0 的整数";
            }
            else if (NxPoint > NxDecimal(NxVip["CardPoint"]))
            {
                NxMsg = "会员积分不足";
            }
            if (NxMsg != null)
            {
                MessageBox.Show(NxMsg, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // getXSdan must run first, because it fills operateDatabase.XSdan, which the next line
            // reads.
            operateDatabase.getXSdan();
            string M_ID = "ZS" + operateDatabase.XSdan;
            string NxCard = NxVip["CardNO"].ToString();
            decimal NxMoney = 0, NxCount = 0;
            string sql = "select * from T_vip_GiftToVip_D where M_ID = ?";
            // Selected by the new number to get a table with the detail schema; new rows are added
            // to it and all saved in one update after the loop.
            DataTable dtD = DataBase.DataBase.SelectDataTable(sql, M_ID);
            foreach (DataRow dr in NxGift.Rows)
            {
                string NxGood = "select id, GoodID, KCSL from T_JCZL_Goods where GoodID = ?";
                // Stock is read fresh for each gift row, so two rows of the same good each deduct
                // from the latest saved value.
                DataTable good = DataBase.DataBase.SelectDataTable(NxGood, dr["GoodID"].ToString());
                good.Rows[0]["KCSL"] = NxDecimal(good.Rows[0]["KCSL"]) - (decimal)dr["SL"];
                DataBase.DataBase.UpdateDataTable(NxGood, good, dr["GoodID"].ToString());
                DataRow d = dtD.NewRow();
                d["M_ID"] = M_ID;
                d["GoodID"] = dr["GoodID"];
                d["CostPrice"] = dr["CostPrice"];
                d["OutPrice"] = dr["OutPrice"];
                d["SL"] = dr["SL"];
                d["tolMoney"] = dr["tolMoney"];
                // Each detail row records the stock left after its own deduction.
                d["KCSL"] = good.Rows[0]["KCSL"];
                dtD.Rows.Add(d);
                NxMoney += (decimal)dr["tolMoney"];
                NxCount += (decimal)dr["SL"];
            }
            DataBase.DataBase.UpdateDataTable(sql, dtD, M_ID);
            sql = "select * from T_vip_GiftToVip_M where M_ID = ?";
            DataTable dtM = DataBase.DataBase.SelectDataTable(sql, M_ID);
            DataRow m = dtM.NewRow();
            m["M_ID"] = M_ID;
            m["CardNO"] = NxCard;
            m["TolPoint"] = NxPoint;
            // Math.Round with no mode rounds halves to even, so a count of 2.5 is stored as 2 and
            // 3.5 as 4; the money total is rounded the same way.
            m["TolCount"] = Math.Round(NxCount);
            m["TolMoney"] = Math.Round(NxMoney);
            m["OpDate"] = DateTime.Today;
            m["OpWorker"] = GetSet.GetSet.UserName;
            m["MyRemark"] = textBox5.Text.Trim();
            dtM.Rows.Add(m);
            DataBase.DataBase.UpdateDataTable(sql, dtM, M_ID);
            // Points are re-read before subtracting NxPoint, so the saved balance is the stored
            // value minus the cost, not the cached balance minus the cost.
            sql = "select XH, CardPoint from T_JCZL_Vip where CardNO = ?";
            DataTable vip = DataBase.DataBase.SelectDataTable(sql, NxCard);
            vip.Rows[0]["CardPoint"] = NxDecimal(vip.Rows[0]["CardPoint"]) - NxPoint;
            DataBase.DataBase.UpdateDataTable(sql, vip, NxCard);
            journal.journal._journal("会员" + NxCard + "积分换礼品：" + M_ID, GetSet.GetSet.UserName);
            // OK tells the caller the gift was saved; closing through the other button does not
            // return OK.
            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 添加赠送礼品_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Exceptions from drawing are dropped, leaving BackColor unchanged.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "积分换礼品", "  ");
            }
            catch { }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Gives both grids the same read-only, single full-row selection look, then adds one text
        /// column per "Property=Header" entry; the part before '=' serves as both the bound
        /// property and the column name.
        /// </summary>
        private static void NxGrid(DataGridView dgv, string name, int y, int height, string[] columns)
        {
            dgv.AllowUserToAddRows = false;
            dgv.AllowUserToDeleteRows = false;
            dgv.AutoGenerateColumns = false;
            dgv.BackgroundColor = Color.White;
            dgv.Location = new Point(12, y);
            dgv.MultiSelect = false;
            dgv.Name = name;
            dgv.ReadOnly = true;
            dgv.RowHeadersVisible = false;
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            dgv.Size = new Size(536, height);
            foreach (string c in columns)
            {
                string[] s = c.Split('=');
                dgv.Columns.Add(new DataGridViewTextBoxColumn { DataPropertyName = s[0], HeaderText = s[1], Name = s[0], Width = 85 });
            }
        }

        /// <summary>
        /// Labels size themselves and get a transparent back colour so the painted background shows
        /// through, and their width argument is ignored. Other controls take the given width, at
        /// height 23 for buttons and 21 otherwise.
        /// </summary>
        private static void NxPlace(Control c, string name, string text, int x, int y, int width)
        {
            c.Name = name;
            c.Text = text;
            c.Location = new Point(x, y);
            if (c is Label)
            {
                ((Label)c).AutoSize = true;
                c.BackColor = Color.Transparent;
            }
            else
            {
                c.Size = new Size(width, c is Button ? 23 : 21);
            }
            if (c is Button)
            {
                ((Button)c).FlatStyle = FlatStyle.Flat;
            }
        }

        /// <summary>
        /// Positions every control through NxPlace and NxGrid and wires the events. The two grids
        /// get fixed column lists, so only the listed properties appear whatever the bound tables
        /// contain.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.label5 = new Label();
            this.label6 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.textBox4 = new TextBox();
            this.textBox5 = new TextBox();
            this.button3 = new Button();
            this.button4 = new Button();
            this.button5 = new Button();
            this.button1 = new Button();
            this.button2 = new Button();
            this.dataGridView2 = new DataGridView();
            this.dataGridView1 = new DataGridView();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            NxPlace(this.label1, "label1", "会员卡号：", 12, 44, 0);
            NxPlace(this.textBox1, "textBox1", "", 80, 40, 150);
            NxPlace(this.button3, "button3", "查找会员", 240, 39, 75);
            NxPlace(this.label2, "label2", "", 12, 70, 0);
            this.label2.ForeColor = Color.Blue;
            NxPlace(this.label3, "label3", "名称/条码：", 12, 98, 0);
            NxPlace(this.textBox2, "textBox2", "", 80, 94, 150);
            NxPlace(this.button4, "button4", "查找商品", 240, 93, 75);
            NxPlace(this.label4, "label4", "数量：", 330, 98, 0);
            NxPlace(this.textBox3, "textBox3", "1", 370, 94, 60);
            NxPlace(this.button5, "button5", "加入礼品", 440, 93, 75);
            NxGrid(this.dataGridView2, "dataGridView2", 124, 110, new string[] { "GoodID=商品编号", "GoodName=名称", "GoodBarCode=条码", "OutPrice=售价", "KCSL=库存" });
            NxGrid(this.dataGridView1, "dataGridView1", 242, 110, new string[] { "GoodID=商品编号", "GoodName=名称", "OutPrice=售价", "SL=数量", "tolMoney=金额" });
            NxPlace(this.label5, "label5", "所需积分：", 12, 366, 0);
            NxPlace(this.textBox4, "textBox4", "0", 80, 362, 100);
            NxPlace(this.label6, "label6", "备注：", 200, 366, 0);
            NxPlace(this.textBox5, "textBox5", "", 240, 362, 308);
            this.textBox5.MaxLength = 255;
            NxPlace(this.button1, "button1", "确定赠送", 392, 396, 75);
            NxPlace(this.button2, "button2", "关 闭", 473, 396, 75);
            this.textBox1.KeyUp += new KeyEventHandler(this.textBox1_KeyUp);
            this.button3.Click += new EventHandler(this.button3_Click);
            this.button4.Click += new EventHandler(this.button4_Click);
            this.button5.Click += new EventHandler(this.button5_Click);
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // 添加赠送礼品
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(560, 432);
            this.ControlBox = false;
            this.Controls.AddRange(new Control[] { this.label1, this.textBox1, this.button3, this.label2, this.label3, this.textBox2, this.button4,
                this.label4, this.textBox3, this.button5, this.dataGridView2, this.dataGridView1, this.label5, this.textBox4, this.label6,
                this.textBox5, this.button1, this.button2 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "添加赠送礼品";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "添加赠送礼品";
            this.Paint += new PaintEventHandler(this.添加赠送礼品_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
