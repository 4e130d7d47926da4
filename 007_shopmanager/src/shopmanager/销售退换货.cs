/*
 * Finds past sales and returns single goods lines from them. button1_Click queries sales by date
 * and number into the upper grid and refreshes the lower grid, which NxLines fills with the sale's
 * lines plus an 已退 count per line. button2_Click packs the chosen line into a one-row table with a
 * negated quantity and a prorated, negated amount, hands it to operateDatabase.SetDataTuiHuo, then
 * requeries. Both grids use the static helper NxColumns for their read-only, single-row-select
 * column setup.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 销售退货：按日期或单号找到销售单（GetYuiHuoM），选中一行商品（GetTuiHuoD，已退数量由 T_TuiHuo 给出），
    /// 按退货数量生成退货单（单号 TH_D，XT 开头）：operateDatabase.SetDataTuiHuo 改原单、加回库存、记库存异动，
    /// 会员单可同时扣除积分。换货另开换货窗口。营业员默认为主窗体的营业员（YWY，列表取自 NxYWY）。
    /// </summary>
    public class 销售退换货 : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private DateTimePicker dateTimePicker1;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private ComboBox comboBox1;
        private CheckBox checkBox1;
        private DataGridView dataGridView1;
        private DataGridView dataGridView2;
        private Button button1;
        private Button button2;
        private Button button3;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 销售退换货(string YWY, ComboBox NxYWY)
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            // Binds to the main form's own list object and member names, so both combos offer the
            // same salespeople.
            comboBox1.DataSource = NxYWY.DataSource;
            comboBox1.DisplayMember = NxYWY.DisplayMember;
            comboBox1.ValueMember = NxYWY.ValueMember;
            comboBox1.Text = YWY;
            // Runs a first query when the form opens, using the picker's current date and an empty
            // sale number.
            button1_Click(this, EventArgs.Empty);
        }

        /// <summary>
        /// 销售单的商品，加上已退数量
        /// </summary>
        public static DataTable NxLines(string M_ID)
        {
            DataTable dt = operateDatabase.GetTuiHuoD(M_ID);
            dt.Columns.Add("已退", typeof(int));
            foreach (DataRow dr in dt.Rows)
            {
                // Makes one T_TuiHuo call per line, keyed by that line's ID.
                dr["已退"] = operateDatabase.T_TuiHuo(dr["ID"].ToString());
            }
            return dt;
        }

        //查询销售单
        private void button1_Click(object sender, EventArgs e)
        {
            dataGridView1.DataSource = operateDatabase.GetYuiHuoM(dateTimePicker1.Value, textBox1.Text.Trim());
            // Refreshes the line grid for whichever row is selected after rebinding, or clears it
            // when no row is.
            dataGridView1_SelectionChanged(sender, e);
        }

        private void dataGridView1_SelectionChanged(object sender, EventArgs e)
        {
            if (dataGridView1.SelectedRows.Count > 0)
            {
                DataRowView m = (DataRowView)dataGridView1.SelectedRows[0].DataBoundItem;
                dataGridView2.DataSource = NxLines(m["M_ID"].ToString());
                textBox3.Text = m["CardNO"].ToString();
                // Points deduction is offered and preset only for member sales, that is, when the
                // card number is not empty.
                checkBox1.Checked = checkBox1.Enabled = textBox3.Text != "";
            }
            else
            {
                dataGridView2.DataSource = null;
            }
        }

        //退货
        private void button2_Click(object sender, EventArgs e)
        {
            if (dataGridView2.SelectedRows.Count == 0)
            {
                MessageBox.Show("请选择要退货的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRowView d = (DataRowView)dataGridView2.SelectedRows[0].DataBoundItem;
            int sl;
            // The quantity must be an integer from 1 up to the line's sold quantity Sl.
            if (!int.TryParse(textBox2.Text.Trim(), out sl) || sl <= 0 || sl > Convert.ToDecimal(d["Sl"]))
            {
                MessageBox.Show("退货数量不正确！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataTable dt = new DataTable();
            foreach (string c in new string[] { "商品编号", "数量", "ID", "扣除积分", "金额", "OutPrice", "GoodAigo", "会员编号" })
            {
                // Every column except 扣除积分, which is a bool, holds strings.
                dt.Columns.Add(c, c == "扣除积分" ? typeof(bool) : typeof(string));
            }
            // The refund is the line total prorated per unit and rounded to _XSW decimals: with
            // TolMoney 30 and Sl 4, returning 1 gives 7.50.
            decimal je = Math.Round(Convert.ToDecimal(d["TolMoney"]) / Convert.ToDecimal(d["Sl"]) * sl, Convert.ToInt32(GetSet.GetSet._XSW));
            // Quantity and amount are stored negated, for example -1 and -7.50.
            dt.Rows.Add(d["GoodID"].ToString(), (-sl).ToString(), d["ID"].ToString(), checkBox1.Checked, (-je).ToString(),
                d["OutPrice"].ToString(), d["GoodAigo"].ToString(), textBox3.Text);
            // Tag carries the card number, or null for a non-member sale, into SetDataTuiHuo along
            // with the box.
            textBox3.Tag = textBox3.Text != "" ? textBox3.Text : null;
            if (operateDatabase.SetDataTuiHuo(textBox3, dt, comboBox1.Text, operateDatabase.TH_D))
            {
                MessageBox.Show("退货成功！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
                // Requeries so that both grids reload after the return.
                button1_Click(sender, e);
            }
            else
            {
                MessageBox.Show("退货失败！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        //换货
        private void button3_Click(object sender, EventArgs e)
        {
            using (换货 NxForm = new 换货())
            {
                // Shown modally; the using block disposes the form, and the sales list is then
                // requeried.
                NxForm.ShowDialog();
            }
            button1_Click(sender, e);
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void dataGridView_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void 销售退换货_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "销售退货", "  ");
            }
            catch { }
        }

        /// <summary>
        /// 表格的列："字段:标题"
        /// </summary>
        public static void NxColumns(DataGridView dgv, string[] columns)
        {
            dgv.AllowUserToAddRows = false;
            dgv.AllowUserToDeleteRows = false;
            dgv.AutoGenerateColumns = false;
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            dgv.BackgroundColor = Color.White;
            dgv.MultiSelect = false;
            dgv.ReadOnly = true;
            dgv.RowHeadersVisible = false;
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            foreach (string s in columns)
            {
                DataGridViewTextBoxColumn col = new DataGridViewTextBoxColumn();
                // Each entry is "field:header". The field becomes both Name and DataPropertyName,
                // and an entry without a colon throws at [1].
                col.DataPropertyName = col.Name = s.Split(':')[0];
                col.HeaderText = s.Split(':')[1];
                dgv.Columns.Add(col);
            }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.dateTimePicker1 = new DateTimePicker();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.comboBox1 = new ComboBox();
            this.checkBox1 = new CheckBox();
            this.dataGridView1 = new DataGridView();
            this.dataGridView2 = new DataGridView();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).BeginInit();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.Location = new Point(12, 44);
            this.label1.Name = "label1";
            this.label1.Text = "销售日期：";
            this.dateTimePicker1.Format = DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new Point(76, 40);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new Size(110, 21);
            this.label2.AutoSize = true;
            this.label2.Location = new Point(200, 44);
            this.label2.Name = "label2";
            this.label2.Text = "销售单号：";
            this.textBox1.Location = new Point(264, 40);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(150, 21);
            this.button1.Location = new Point(424, 38);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 25);
            this.button1.Text = "查询";
            this.button1.Click += new EventHandler(this.button1_Click);
            NxColumns(this.dataGridView1, new string[] { "M_ID:销售单", "CardNO:会员卡号", "TolMoney:金额", "tolCount:数量", "OpWorker:收银员", "OpDate:日期" });
            this.dataGridView1.Location = new Point(12, 70);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.Size = new Size(676, 150);
            this.dataGridView1.SelectionChanged += new EventHandler(this.dataGridView1_SelectionChanged);
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView_CellPainting);
            NxColumns(this.dataGridView2, new string[] { "GoodID:商品编号", "GoodName:名称", "Sl:数量", "已退:已退", "OutPrice:单价", "GoodAigo:折扣", "TolMoney:金额", "YWY:营业员" });
            this.dataGridView2.Location = new Point(12, 228);
            this.dataGridView2.Name = "dataGridView2";
            this.dataGridView2.Size = new Size(676, 170);
            this.dataGridView2.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView_CellPainting);
            this.label3.AutoSize = true;
            this.label3.Location = new Point(12, 414);
            this.label3.Name = "label3";
            this.label3.Text = "退货数量：";
            this.textBox2.Location = new Point(76, 410);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(60, 21);
            this.textBox2.Text = "1";
            this.label4.AutoSize = true;
            this.label4.Location = new Point(150, 414);
            this.label4.Name = "label4";
            this.label4.Text = "营业员：";
            this.comboBox1.Location = new Point(202, 410);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(100, 20);
            this.textBox3.Location = new Point(316, 410);
            this.textBox3.Name = "textBox3";
            this.textBox3.ReadOnly = true;
            this.textBox3.Size = new Size(100, 21);
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new Point(424, 412);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Text = "扣除积分";
            Button[] b = { this.button2, this.button3, this.button4 };
            string[] t = { "退货", "换货", "关闭" };
            EventHandler[] h = { this.button2_Click, this.button3_Click, this.button4_Click };
            for (int i = 0; i < b.Length; i++)
            {
                b[i].Location = new Point(444 + i * 82, 444);
                b[i].Name = "button" + (i + 2);
                b[i].Size = new Size(75, 26);
                b[i].Text = t[i];
                b[i].Click += h[i];
            }
            this.ClientSize = new Size(700, 485);
            this.Controls.AddRange(new Control[] { this.label1, this.dateTimePicker1, this.label2, this.textBox1, this.button1, this.dataGridView1,
                this.dataGridView2, this.label3, this.textBox2, this.label4, this.comboBox1, this.textBox3, this.checkBox1, this.button2, this.button3, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "销售退换货";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "销售退货";
            this.Paint += new PaintEventHandler(this.销售退换货_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
