/*
 * Builds an exchange screen. The chosen sale's lines fill the upper grid, and scanned barcodes
 * collect in the in-memory NxNew table shown in the lower grid. NxJinE recomputes the returned
 * value, the issued value and their difference whenever the grid selection, the return quantity or
 * NxNew changes. The hidden textBox3 carries the sale's CardNO in its Tag and is handed to
 * operateDatabase.Insert together with NxNew and a one-row table for the returned line. The
 * constructor must create and bind NxNew before it calls button1_Click.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 换货：在原销售单（单号，默认今天的销售单）中选要换回的商品和数量，录入换出商品的条码，
    /// 由 operateDatabase.Insert 生成新的销售单（XS）和退货单（XT），库存、库存异动和会员积分随之调整。
    /// </summary>
    public class 换货 : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private ComboBox comboBox1;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private DataGridView dataGridView1;
        private DataGridView dataGridView2;
        private Button button1;
        private Button button2;
        private Button button3;
        /// <summary>
        /// DataTable.Columns.Add(name) creates string columns, so quantity, price and amount are
        /// converted on every read.
        /// </summary>
        private DataTable NxNew;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 换货()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            // M_ID is both the shown text and the value, and button1_Click reads comboBox1.Text.
            comboBox1.DataSource = operateDatabase.GetYuiHuoM(DateTime.Now, "");
            comboBox1.DisplayMember = comboBox1.ValueMember = "M_ID";
            NxNew = new DataTable();
            foreach (string c in new string[] { "商品编号", "名称", "单价", "进价", "数量", "金额" })
            {
                NxNew.Columns.Add(c);
            }
            dataGridView2.DataSource = NxNew;
            // Fills the upper grid with the lines of the first listed sale as soon as the form
            // opens.
            button1_Click(this, EventArgs.Empty);
        }

        //原销售单的商品
        private void button1_Click(object sender, EventArgs e)
        {
            DataTable dt = 销售退换货.NxLines(comboBox1.Text.Trim());
            dataGridView1.DataSource = dt;
            // The Tag is reset before each load, so a sale without a card does not keep the
            // previous sale's number; only the first row's CardNO is read.
            textBox3.Tag = null;
            if (dt.Rows.Count > 0 && dt.Rows[0]["CardNO"].ToString() != "")
            {
                textBox3.Tag = dt.Rows[0]["CardNO"].ToString();
            }
        }

        //换出商品：条码+回车
        private void textBox2_KeyUp(object sender, KeyEventArgs e)
        {
            // KeyUp fires for every key, but a lookup happens only on Enter with a non-empty
            // barcode.
            if (e.KeyCode != Keys.Return || textBox2.Text.Trim() == "")
            {
                return;
            }
            DataTable dd = operateDatabase.AddXiaoShouDataGridView(textBox2.Text.Trim());
            if (dd.Rows.Count == 0)
            {
                MessageBox.Show("没有此商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Text = "";
                return;
            }
            DataRow g = dd.Rows[0];
            // Quotes in GoodID are doubled for the filter expression, so scanning a product that
            // is already listed adds to its row instead of adding another.
            DataRow[] d = NxNew.Select("商品编号 = '" + g["GoodID"].ToString().Replace("'", "''") + "'");
            if (d.Length > 0)
            {
                // Example: a row with 单价 12.50 and 数量 2 becomes 3, and 金额 becomes NxXS(37.50).
                d[0]["数量"] = Convert.ToInt32(d[0]["数量"]) + 1;
                d[0]["金额"] = operateDatabase.NxXS(Convert.ToDecimal(d[0]["单价"]) * Convert.ToInt32(d[0]["数量"]));
            }
            else
            {
                NxNew.Rows.Add(g["GoodID"], g["GoodName"], g["OutPrice"], g["InPrice"], 1, operateDatabase.NxXS(Convert.ToDecimal(g["OutPrice"])));
            }
            textBox2.Text = "";
            NxJinE();
        }

        /// <summary>
        /// 换回金额、换出金额和应补差额
        /// </summary>
        private decimal NxJinE()
        {
            decimal hui = 0, chu = 0;
            int sl;
            // Without a selected row or a parsable quantity, hui stays 0, and the label shows the
            // full issued value as the amount due.
            if (dataGridView1.SelectedRows.Count > 0 && int.TryParse(textBox1.Text.Trim(), out sl))
            {
                DataRowView r = (DataRowView)dataGridView1.SelectedRows[0].DataBoundItem;
                // The per-unit paid amount times the quantity, rounded to GetSet._XSW decimals:
                // TolMoney 90, Sl 3 and a quantity of 2 give 60.
                hui = Math.Round(Convert.ToDecimal(r["TolMoney"]) / Convert.ToDecimal(r["Sl"]) * sl, Convert.ToInt32(GetSet.GetSet._XSW));
            }
            foreach (DataRow dr in NxNew.Rows)
            {
                chu += Convert.ToDecimal(dr["金额"]);
            }
            label4.Text = "换回：" + hui + " 元    换出：" + chu + " 元    应补：" + (chu - hui) + " 元";
            // button2_Click stores this value as 金额 of the returned line.
            return hui;
        }

        /// <summary>
        /// Shared by the grid's SelectionChanged and textBox1's TextChanged, so the totals label
        /// follows both.
        /// </summary>
        private void NxChanged(object sender, EventArgs e)
        {
            NxJinE();
        }

        //换货
        private void button2_Click(object sender, EventArgs e)
        {
            if (dataGridView1.SelectedRows.Count == 0)
            {
                MessageBox.Show("请选择要换回的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRowView r = (DataRowView)dataGridView1.SelectedRows[0].DataBoundItem;
            int sl;
            // The quantity must be a whole number from 1 up to the line's original Sl.
            if (!int.TryParse(textBox1.Text.Trim(), out sl) || sl <= 0 || sl > Convert.ToDecimal(r["Sl"]))
            {
                MessageBox.Show("换货数量不正确！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (NxNew.Rows.Count == 0)
            {
                MessageBox.Show("请录入换出的商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataTable dt2 = new DataTable();
            foreach (string c in new string[] { "商品编号", "数量", "ID", "OutPrice", "进价", "金额", "GoodAigo", "YWY" })
            {
                dt2.Columns.Add(c);
            }
            // The amount is recomputed at submit time, so it matches the quantity that was just
            // validated.
            dt2.Rows.Add(r["GoodID"], sl, r["ID"], r["OutPrice"], r["CostPrice"], NxJinE(), r["GoodAigo"], r["YWY"]);
            try
            {
                // textBox3 is passed whole, with the card number from button1_Click in its Tag.
                operateDatabase.Insert(NxNew, dt2, textBox3, GetSet.GetSet.UserName, null);
            }
            catch (Exception ex)
            {
                // A failure is logged with the user name, and the form stays open with no
                // DialogResult set.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                MessageBox.Show("换货失败！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            MessageBox.Show("换货成功！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
            // Setting DialogResult closes a form shown with ShowDialog and reports success to the
            // caller.
            this.DialogResult = DialogResult.OK;
        }

        private void button3_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void dataGridView_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void 换货_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "换货", "  ");
            }
            catch { }
        }

        /// <summary>
        /// SelectionChangeCommitted fires only on a user's choice, so the DataSource assignment in
        /// the constructor does not trigger a reload.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.comboBox1 = new ComboBox();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.dataGridView1 = new DataGridView();
            this.dataGridView2 = new DataGridView();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).BeginInit();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.Location = new Point(12, 44);
            this.label1.Name = "label1";
            this.label1.Text = "原销售单：";
            this.comboBox1.Location = new Point(76, 40);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(160, 20);
            this.comboBox1.SelectionChangeCommitted += new EventHandler(this.button1_Click);
            this.button1.Location = new Point(246, 38);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 25);
            this.button1.Text = "查询";
            this.button1.Click += new EventHandler(this.button1_Click);
            销售退换货.NxColumns(this.dataGridView1, new string[] { "GoodID:商品编号", "GoodName:名称", "Sl:数量", "已退:已退", "OutPrice:单价", "GoodAigo:折扣", "TolMoney:金额", "YWY:营业员" });
            this.dataGridView1.Location = new Point(12, 70);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.Size = new Size(656, 140);
            this.dataGridView1.SelectionChanged += new EventHandler(this.NxChanged);
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView_CellPainting);
            this.label2.AutoSize = true;
            this.label2.Location = new Point(12, 222);
            this.label2.Name = "label2";
            this.label2.Text = "换回数量：";
            this.textBox1.Location = new Point(76, 218);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(60, 21);
            this.textBox1.Text = "1";
            this.textBox1.TextChanged += new EventHandler(this.NxChanged);
            this.label3.AutoSize = true;
            this.label3.Location = new Point(160, 222);
            this.label3.Name = "label3";
            this.label3.Text = "换出商品条码+回车：";
            this.textBox2.Location = new Point(282, 218);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(160, 21);
            this.textBox2.KeyUp += new KeyEventHandler(this.textBox2_KeyUp);
            this.textBox3.Name = "textBox3";
            this.textBox3.Visible = false;
            销售退换货.NxColumns(this.dataGridView2, new string[] { "商品编号:商品编号", "名称:名称", "单价:单价", "数量:数量", "金额:金额" });
            this.dataGridView2.Location = new Point(12, 248);
            this.dataGridView2.Name = "dataGridView2";
            this.dataGridView2.Size = new Size(656, 130);
            this.dataGridView2.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView_CellPainting);
            this.label4.AutoSize = true;
            this.label4.Location = new Point(12, 392);
            this.label4.Name = "label4";
            this.button2.Location = new Point(506, 386);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 26);
            this.button2.Text = "换货";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.button3.Location = new Point(592, 386);
            this.button3.Name = "button3";
            this.button3.Size = new Size(75, 26);
            this.button3.Text = "关闭";
            this.button3.Click += new EventHandler(this.button3_Click);
            this.ClientSize = new Size(680, 425);
            this.Controls.AddRange(new Control[] { this.label1, this.comboBox1, this.button1, this.dataGridView1, this.label2, this.textBox1,
                this.label3, this.textBox2, this.textBox3, this.dataGridView2, this.label4, this.button2, this.button3 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "换货";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "换货";
            this.Paint += new PaintEventHandler(this.换货_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
