/*
 * A full-screen checkout built on controls and tables it is handed. It takes the caller's labels,
 * card box, print check box, date picker and discount box, and its grid is bound directly to
 * operateDatabase.XiaoDataTable. NxLoad recomputes totals and texts from these shared objects and
 * reloads the held-order list. It runs at construction, after holding or recalling an order, and
 * whenever message 8853 reaches the handle kept in NsHand. Settling checks the amount, calls
 * XiaoShouDan, optionally prints, then resets the shared sale and member state in place.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Text;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 全屏收银：显示销售单（operateDatabase.XiaoDataTable）、会员和应付，收款找零后结账
    /// （operateDatabase.XiaoShouDan），按 GetSet 的 58/76mm 小票格式打印，清空销售单和会员。
    /// 也可以挂单（GuaDan，Tmp_M/Tmp_D）和取单。主窗体改日期后向 NsHand 发送消息 8853，收银界面随之刷新日期和单号。
    /// </summary>
    public class Pos : Form
    {
        /// <summary>
        /// Set in OnHandleCreated so that other code can reach this window by its handle. A Pos
        /// created later overwrites it.
        /// </summary>
        public static IntPtr NsHand;
        private Label XSD;
        private TextBox CardNO;
        private Label VipName;
        private Label MC;
        private Label CardPoint;
        private CheckBox NxCheck;
        private DateTimePicker NxDate;
        private ComboBox NxZheKou;
        private DataGridView dataGridView1;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private Label label5;
        private TextBox textBox1;
        private Button button1;
        private Button button2;
        private Button button3;
        private Button button4;
        private ComboBox comboBox1;
        /// <summary>
        /// Amount due, summed in NxLoad. The change display and the settle check both rely on it
        /// being current.
        /// </summary>
        private decimal NxYingFu;
        private decimal NxShiShou;
        /// <summary>
        /// Sale number captured just before XiaoShouDan. It is used for the receipt heading and the
        /// print job name.
        /// </summary>
        private string NxM_ID;

        public Pos(Label XSD, TextBox CardNO, Label VipName, Label MC, Label CardPoint, Color NxBackColor, CheckBox NxCheck,
            DateTimePicker NxDate, ComboBox NxZheKou)
        {
            this.XSD = XSD;
            this.CardNO = CardNO;
            this.VipName = VipName;
            this.MC = MC;
            this.CardPoint = CardPoint;
            this.NxCheck = NxCheck;
            this.NxDate = NxDate;
            this.NxZheKou = NxZheKou;
            // The controls must exist before BackColor and NxLoad write to them.
            InitializeComponent();
            this.BackColor = NxBackColor;
            NxLoad();
        }

        /// <summary>
        /// 单号、日期、会员、折扣和应付；挂单列表
        /// </summary>
        private void NxLoad()
        {
            NxYingFu = 0;
            decimal sl = 0;
            // Deleted rows are skipped because reading their fields throws. For example, rows with
            // 售价小计 12.50 and 7.50 and quantities 2 and 1 give 应付 20.00 and 数量 3.
            foreach (DataRow dr in operateDatabase.XiaoDataTable.Rows)
            {
                if (dr.RowState != DataRowState.Deleted)
                {
                    NxYingFu += Convert.ToDecimal(dr["售价小计"]);
                    sl += Convert.ToDecimal(dr["数量"]);
                }
            }
            label1.Text = "销售单：" + operateDatabase.XS_D + "    日期：" + NxDate.Value.ToShortDateString() + "    收银员：" + GetSet.GetSet.UserName;
            label2.Text = "会员卡号：" + CardNO.Text + "    " + VipName.Text + "    " + MC.Text + "    " + CardPoint.Text + "    折扣：" + NxZheKou.Text;
            label3.Text = "数量：" + sl + "    应付：" + NxYingFu + " 元";
            label5.Text = "找零：0 元";
            // Rebinding the data source refreshes the held-order list after each hold or recall.
            comboBox1.DataSource = DataBase.DataBase.SelectDataTable("select M_ID from Tmp_M order by M_ID");
            // Display and value are both M_ID, so SelectedValue in button3_Click is the held
            // order's number.
            comboBox1.DisplayMember = comboBox1.ValueMember = "M_ID";
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            // The handle is stored after the base call, when it exists.
            NsHand = this.Handle;
        }

        protected override void WndProc(ref Message m)
        {
            // The refresh message is consumed here and not handed to the base procedure.
            if (m.Msg == 8853)
            {
                NxLoad();
                return;
            }
            base.WndProc(ref m);
        }

        /// <summary>
        /// 实收改变时算找零
        /// </summary>
        private void textBox1_TextChanged(object sender, EventArgs e)
        {
            decimal ss;
            if (decimal.TryParse(textBox1.Text.Trim(), out ss))
            {
                // The change goes negative while the amount is short: 15 entered against 20 due
                // shows -5.
                label5.Text = "找零：" + (ss - NxYingFu) + " 元";
            }
            else
            {
                label5.Text = "找零：0 元";
            }
        }

        private void textBox1_KeyUp(object sender, KeyEventArgs e)
        {
            // Enter in the amount box runs the same settle path as the button.
            if (e.KeyCode == Keys.Return)
            {
                button1_Click(sender, e);
            }
        }

        private void Pos_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyPreview is on, so Esc closes the form whichever control has focus.
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
            }
        }

        /// <summary>
        /// 结账：空单不结；实收为空按应付收，少于应付不结
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            if (operateDatabase.XiaoDataTable.Rows.Count == 0)
            {
                MessageBox.Show("没有要结账的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Defaults to the amount due, so an empty box settles with zero change. Non-empty text
            // that doesn't parse is refused.
            NxShiShou = NxYingFu;
            if (textBox1.Text.Trim() != "" && !decimal.TryParse(textBox1.Text.Trim(), out NxShiShou))
            {
                MessageBox.Show("请输入正确的金额！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // For example, with 20 due, an entry of 15 is refused, while 50 settles and the
            // receipt shows 30 change.
            if (NxShiShou < NxYingFu)
            {
                MessageBox.Show("实收金额不足！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            NxM_ID = operateDatabase.XS_D;
            // The card box is passed as a control, not its text. On failure nothing is printed or
            // cleared, so the sale stays for another try.
            if (!operateDatabase.XiaoShouDan(operateDatabase.XiaoDataTable, CardNO, NxM_ID, NxDate.Value))
            {
                MessageBox.Show("结账失败！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // Printing must come before NxClear, because NxReceipt reads the sale rows, the card
            // texts and NxShiShou.
            if (NxCheck.Checked)
            {
                NxPrint();
            }
            NxClear();
            // Setting DialogResult closes a form that was opened with ShowDialog.
            this.DialogResult = DialogResult.OK;
        }

        /// <summary>
        /// 清空销售单和会员
        /// </summary>
        private void NxClear()
        {
            // The shared tables are emptied rather than replaced, so anything bound to them, this
            // grid included, keeps working.
            operateDatabase.XiaoDataTable.Rows.Clear();
            operateDatabase.Vip.Rows.Clear();
            CardNO.Text = "";
            CardNO.Tag = null;
            VipName.Text = "姓名：";
            MC.Text = "等级：";
            CardPoint.Text = "积分：";
            GetSet.GetSet._VIpAigo = "";
            XSD.Text = "销售单：" + operateDatabase.XS_D;
        }

        /// <summary>
        /// 挂单：当前销售单存入 Tmp_M/Tmp_D 后清空
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            if (operateDatabase.XiaoDataTable.Rows.Count == 0)
            {
                MessageBox.Show("没有要挂单的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The order is stored under the current sale number. NxClear then empties the sale,
            // and NxLoad refreshes the totals and the held-order list.
            operateDatabase.GuaDan(operateDatabase.XiaoDataTable, CardNO, operateDatabase.XS_D);
            NxClear();
            NxLoad();
        }

        /// <summary>
        /// 取单：挂起的销售单放回销售单，会员一并取回；结账时删除挂单
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            if (comboBox1.SelectedValue == null)
            {
                return;
            }
            // An order can only be recalled into an empty sale, so held rows are not mixed with
            // current ones.
            if (operateDatabase.XiaoDataTable.Rows.Count > 0)
            {
                MessageBox.Show("请先结账或挂单当前的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            string M_ID = comboBox1.SelectedValue.ToString();
            foreach (DataRow dr in operateDatabase.GetDan(M_ID).Rows)
            {
                // Each held row is mapped column by column onto the sale table's schema. 赠送积分 is
                // forced to true, 销售人员ID and MyRemark are left empty, and the stock level is
                // looked up afresh.
                DataRow row = operateDatabase.XiaoDataTable.NewRow();
                row["商品编号"] = dr["GoodID"];
                row["名称"] = dr["GoodName"];
                row["数量"] = dr["Sl"];
                row["原价"] = dr["CostPrice"];
                row["折扣"] = dr["GoodAigo"];
                row["会员折扣"] = dr["JFF"];
                row["赠送积分"] = true;
                row["售价"] = dr["OutPrice"];
                row["售价小计"] = dr["TolMoney"];
                row["销售人员"] = dr["YWY"];
                row["销售人员ID"] = "";
                row["MyRemark"] = "";
                row["库存数量"] = operateDatabase.goodXSSL(dr["GoodID"].ToString());
                row["赠品说明"] = dr["Remark"].ToString();
                operateDatabase.XiaoDataTable.Rows.Add(row);
            }
            // The member card comes from the held header row. Each row GetDan_M returns replaces
            // the single Vip row, so the last one wins.
            DataTable m = DataBase.DataBase.SelectDataTable("select CardNO from Tmp_M where M_ID = ?", M_ID);
            if (m.Rows.Count > 0)
            {
                foreach (DataRow dr in operateDatabase.GetDan_M(m.Rows[0]["CardNO"].ToString()).Rows)
                {
                    operateDatabase.Vip.Rows.Clear();
                    operateDatabase.Vip.Rows.Add(dr["XH"].ToString(), dr["CardNO"].ToString(), dr["VipName"].ToString(), dr["MC"].ToString(),
                        dr["CardPoint"].ToString(), dr["VIpAigo"].ToString());
                    CardNO.Text = dr["CardNO"].ToString();
                    CardNO.Tag = dr["XH"].ToString();
                    VipName.Text = "姓名：" + dr["VipName"].ToString();
                    MC.Text = "等级：" + dr["MC"].ToString();
                    CardPoint.Text = "积分：" + dr["CardPoint"].ToString();
                    GetSet.GetSet._VIpAigo = dr["VIpAigo"].ToString();
                }
            }
            // The recalled number is remembered in GetSet._QuDan; this form does not delete the
            // held rows itself.
            GetSet.GetSet._QuDan = M_ID;
            NxLoad();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        #region 小票

        /// <summary>
        /// 小票的行：每行 _NxPosWidth 个半角字宽，名称、数量、折扣、合计各占 _NxMCPercent、_NxSLPercent、_NxZKPercent、_NxHJPercent
        /// </summary>
        private List<string> NxReceipt()
        {
            // Column widths are the configured fractions of the width, truncated. A width of 32
            // with fractions of 0.4 and 0.2 gives 12 and 6 columns (12.8 and 6.4 cut down).
            int w = Convert.ToInt32(GetSet.GetSet._NxPosWidth);
            int mc = (int)(w * GetSet.GetSet._NxMCPercent), sl = (int)(w * GetSet.GetSet._NxSLPercent);
            int zk = (int)(w * GetSet.GetSet._NxZKPercent), hj = (int)(w * GetSet.GetSet._NxHJPercent);
            List<string> l = new List<string>();
            string line = new string('-', w);
            // The header is shifted by half the leftover width. When the header is wider than the
            // line, NxPad adds no spaces, so it starts at column 0. Appending "" turns a null
            // header into an empty string.
            l.Add(NxPad("", (w - NxWidth(GetSet.GetSet.SamllHead + "")) / 2) + GetSet.GetSet.SamllHead);
            l.Add("单号：" + NxM_ID);
            l.Add("日期：" + NxDate.Value.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
            l.Add("收银：" + GetSet.GetSet.UserName);
            l.Add(line);
            l.Add(NxPad("名称", mc) + NxPad("数量", sl) + NxPad("折扣", zk) + NxPad("合计", hj));
            decimal n = 0;
            foreach (DataRow dr in operateDatabase.XiaoDataTable.Rows)
            {
                string name = dr["名称"].ToString();
                // A name wider than its column gets a line of its own, and its figures follow on
                // the next line under an empty name column.
                if (NxWidth(name) > mc)
                {
                    l.Add(name);
                    name = "";
                }
                l.Add(NxPad(name, mc) + NxPad(dr["数量"].ToString(), sl) + NxPad(dr["折扣"].ToString(), zk) + NxPad(dr["售价小计"].ToString(), hj));
                n += Convert.ToDecimal(dr["数量"]);
            }
            l.Add(line);
            l.Add("数量：" + n + "  合计：" + NxYingFu);
            // NxShiShou is only set in button1_Click, so the receipt is valid only after settling.
            l.Add("实收：" + NxShiShou + "  找零：" + (NxShiShou - NxYingFu));
            if (CardNO.Text != "")
            {
                l.Add("会员：" + CardNO.Text + "  " + CardPoint.Text);
            }
            l.Add(line);
            l.Add("电话：" + GetSet.GetSet.SmallTel);
            l.Add("地址：" + GetSet.GetSet.SmallAdress);
            return l;
        }

        private static int NxWidth(string s)
        {
            int n = 0;
            foreach (char c in s)
            {
                // Characters above U+00FF count as two columns, so "可乐ab" is 6 wide.
                n += c > 0xFF ? 2 : 1;
            }
            return n;
        }

        private static string NxPad(string s, int w)
        {
            // Only pads. A string wider than w is returned whole, not cut.
            return s + new string(' ', Math.Max(0, w - NxWidth(s)));
        }

        /// <summary>
        /// 有打印机时按份数（Copys）打印小票；没有打印机时不打印
        /// </summary>
        private void NxPrint()
        {
            if (PrinterSettings.InstalledPrinters.Count == 0)
            {
                return;
            }
            try
            {
                List<string> l = NxReceipt();
                PrintDocument doc = new PrintDocument();
                doc.DocumentName = NxM_ID;
                short copys;
                // Copies falls back to 1 when Copys is missing, not a number, zero or negative.
                doc.PrinterSettings.Copies = short.TryParse(GetSet.GetSet.Copys, out copys) && copys > 0 ? copys : (short)1;
                // The handler draws every line on a single page in 9-point 宋体, moving y down by
                // the font's line height each time. HasMorePages is never set.
                doc.PrintPage += delegate(object sender, PrintPageEventArgs e)
                {
                    using (Font f = new Font("宋体", 9))
                    {
                        float y = 0;
                        foreach (string s in l)
                        {
                            e.Graphics.DrawString(s, f, Brushes.Black, 0, y);
                            y += f.GetHeight(e.Graphics);
                        }
                    }
                };
                doc.Print();
            }
            catch (Exception ex)
            {
                // Print errors are logged, not shown; the sale is already settled either way.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
            }
        }

        #endregion

        /// <summary>
        /// The grid binds straight to the shared sale table, and helper columns are hidden again
        /// after each binding completes. Bounds is set to the whole primary screen, which replaces
        /// the ClientSize set just before.
        /// </summary>
        private void InitializeComponent()
        {
            this.dataGridView1 = new DataGridView();
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.label5 = new Label();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button4 = new Button();
            this.comboBox1 = new ComboBox();
            Panel top = new Panel();
            Panel bottom = new Panel();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            Font big = new Font("宋体", 15.75F, FontStyle.Bold);
            // 
            // top: 单号与会员
            // 
            top.Dock = DockStyle.Top;
            top.Size = new Size(900, 70);
            top.Controls.Add(this.label1);
            top.Controls.Add(this.label2);
            this.label1.AutoSize = true;
            this.label1.Font = big;
            this.label1.Location = new Point(12, 8);
            this.label1.Name = "label1";
            this.label2.AutoSize = true;
            this.label2.Location = new Point(14, 44);
            this.label2.Name = "label2";
            // 
            // dataGridView1: 销售单
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.DataSource = operateDatabase.XiaoDataTable;
            this.dataGridView1.Dock = DockStyle.Fill;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.TabStop = false;
            this.dataGridView1.DataBindingComplete += delegate
            {
                foreach (string c in new string[] { "会员折扣", "赠送积分", "销售人员ID", "MyRemark", "库存数量" })
                {
                    if (this.dataGridView1.Columns.Contains(c)) this.dataGridView1.Columns[c].Visible = false;
                }
            };
            // 
            // bottom: 应付、实收、找零与按钮
            // 
            bottom.Dock = DockStyle.Bottom;
            bottom.Size = new Size(900, 110);
            bottom.Controls.AddRange(new Control[] { this.label3, this.label4, this.textBox1, this.label5, this.button1, this.button2,
                this.comboBox1, this.button3, this.button4 });
            this.label3.AutoSize = true;
            this.label3.Font = big;
            this.label3.Location = new Point(12, 12);
            this.label3.Name = "label3";
            this.label4.AutoSize = true;
            this.label4.Font = big;
            this.label4.Location = new Point(12, 62);
            this.label4.Name = "label4";
            this.label4.Text = "实收：";
            this.textBox1.Font = big;
            this.textBox1.Location = new Point(90, 58);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(140, 31);
            this.textBox1.TabIndex = 0;
            this.textBox1.TextChanged += new EventHandler(this.textBox1_TextChanged);
            this.textBox1.KeyUp += new KeyEventHandler(this.textBox1_KeyUp);
            this.label5.AutoSize = true;
            this.label5.Font = big;
            this.label5.Location = new Point(250, 62);
            this.label5.Name = "label5";
            this.button1.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.button1.Font = big;
            this.button1.Location = new Point(640, 52);
            this.button1.Name = "button1";
            this.button1.Size = new Size(130, 44);
            this.button1.TabIndex = 1;
            this.button1.Text = "结账";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.button2.Location = new Point(500, 10);
            this.button2.Name = "button2";
            this.button2.Size = new Size(80, 28);
            this.button2.Text = "挂单";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.comboBox1.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Location = new Point(590, 14);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(130, 20);
            this.button3.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.button3.Location = new Point(730, 10);
            this.button3.Name = "button3";
            this.button3.Size = new Size(80, 28);
            this.button3.Text = "取单";
            this.button3.Click += new EventHandler(this.button3_Click);
            this.button4.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.button4.Location = new Point(780, 52);
            this.button4.Name = "button4";
            this.button4.Size = new Size(100, 44);
            this.button4.Text = "返回(Esc)";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // Pos
            // 
            this.ClientSize = new Size(900, 600);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(top);
            this.Controls.Add(bottom);
            this.FormBorderStyle = FormBorderStyle.None;
            this.KeyPreview = true;
            this.Name = "Pos";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.Manual;
            this.Text = "全屏收银";
            this.Bounds = Screen.PrimaryScreen.Bounds;
            this.KeyDown += new KeyEventHandler(this.Pos_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
