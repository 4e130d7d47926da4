/*
 * Builds and saves a purchase return. The return number M_ID is fetched once in the constructor.
 * Goods are added to the grid one row at a time by code or barcode; only the quantity column is
 * editable, and CellEndEdit keeps each amount at price times quantity. Saving checks every row
 * first, then writes the stock changes row by row, then the detail and header tables, and finally
 * journals the number and closes the form.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 采购退货：把商品退给供应商。退货单号 TH+日期+序号（operateDatabase.GetTHdan），单头记入 GHS_M（数量、金额、经手人、备注、日期），
    /// 每种商品一行记入 GHS_D（进价、退货数量、金额、供应商），商品库存（NxUserKuChun 时 KCSL，否则 XSSL）减去退货数量。
    /// </summary>
    public class 采购退货 : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private ComboBox comboBox1;
        private TextBox textBox1;
        private TextBox textBox2;
        private Button button1;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private DataGridViewTextBoxColumn Column3;
        private DataGridViewTextBoxColumn Column4;
        private DataGridViewTextBoxColumn Column5;
        private Button button2;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Fixed for the form's lifetime; every detail row and the header use it.
        /// </summary>
        private string M_ID;

        public 采购退货()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            M_ID = operateDatabase.GetTHdan();
            label1.Text = "退货单：" + M_ID;
            DataTable ghs = DataBase.DataBase.SelectDataTable("select ID,MC from T_JCZL_GHS");
            DataRow none = ghs.NewRow();
            none["ID"] = 0;
            none["MC"] = "";
            // A blank supplier row with ID 0 sits on top, so a return with no supplier stores 0 in
            // GHCID and an empty name in GHC.
            ghs.Rows.InsertAt(none, 0);
            comboBox1.DataSource = ghs;
            comboBox1.DisplayMember = "MC";
            comboBox1.ValueMember = "ID";
        }

        /// <summary>
        /// 按商品编号或条码加入一行，数量 1
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            string t = textBox1.Text.Trim();
            // The same text is matched against both the code and the barcode; top 1 keeps a single
            // row if the two match different goods.
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 GoodID,GoodName,InPrice from T_JCZL_Goods where GoodID = ? or GoodBarCode = ?", t, t);
            if (t == "" || dt.Rows.Count == 0)
            {
                MessageBox.Show("没有此商品", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRow dr = dt.Rows[0];
            // The columns are code, name, price, quantity 1, and an amount equal to the price;
            // adding the same goods twice gives two separate rows.
            dataGridView1.Rows.Add(dr["GoodID"], dr["GoodName"], dr["InPrice"], 1, dr["InPrice"]);
            textBox1.Text = "";
        }

        private void dataGridView1_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            DataGridViewRow dgvr = dataGridView1.Rows[e.RowIndex];
            int sl;
            if (int.TryParse(Convert.ToString(dgvr.Cells["Column4"].Value), out sl))
            {
                // For example, price 2.5 and quantity 4 give 10. A non-integer entry leaves the
                // old amount in place, which the save recomputes anyway.
                dgvr.Cells["Column5"].Value = Convert.ToDecimal(dgvr.Cells["Column3"].Value) * sl;
            }
        }

        /// <summary>
        /// 保存退货单；库存不够退的商品不能保存
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            // Commits a quantity that is still being typed before it is read.
            dataGridView1.EndEdit();
            if (dataGridView1.Rows.Count == 0)
            {
                MessageBox.Show("请添加退货商品", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The NxUserKuChun setting decides which stock column is decremented; the column name
            // is joined into the SQL text.
            string NxKC = GetSet.GetSet.NxUserKuChun ? "KCSL" : "XSSL";
            // All rows are validated before any write, so one bad quantity or short stock aborts
            // the save with nothing stored.
            foreach (DataGridViewRow dgvr in dataGridView1.Rows)
            {
                int sl;
                if (!int.TryParse(Convert.ToString(dgvr.Cells["Column4"].Value), out sl) || sl <= 0)
                {
                    MessageBox.Show("请输入退货数量", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
                if (Convert.ToDecimal(operateDatabase.goodKunCun(dgvr.Cells["Column1"].Value.ToString())) < sl)
                {
                    MessageBox.Show("库存不足：" + dgvr.Cells["Column2"].Value, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            try
            {
                // The ID = 0 queries serve to get each table's columns, so NewRow can build the
                // rows to insert.
                string sqlD = "select * from GHS_D where ID = 0", sqlM = "select * from GHS_M where ID = 0";
                DataTable D = DataBase.DataBase.SelectDataTable(sqlD), M = DataBase.DataBase.SelectDataTable(sqlM);
                int NxSL = 0;
                decimal NxMoney = 0;
                foreach (DataGridViewRow dgvr in dataGridView1.Rows)
                {
                    int sl = Convert.ToInt32(dgvr.Cells["Column4"].Value);
                    // The amount is recomputed from price and quantity rather than read from
                    // Column5.
                    decimal money = Convert.ToDecimal(dgvr.Cells["Column3"].Value) * sl;
                    DataRow dr = D.NewRow();
                    dr["M_ID"] = M_ID;
                    dr["GoodID"] = dgvr.Cells["Column1"].Value;
                    dr["GoodName"] = dgvr.Cells["Column2"].Value;
                    dr["InPrice"] = Convert.ToDecimal(dgvr.Cells["Column3"].Value);
                    dr["THSL"] = sl;
                    dr["SumPrice"] = money;
                    dr["GHCID"] = comboBox1.SelectedValue;
                    dr["GHC"] = comboBox1.Text;
                    D.Rows.Add(dr);
                    NxSL += sl;
                    NxMoney += money;
                    string sqlG = "select id," + NxKC + " from T_JCZL_Goods where GoodID = ?", GoodID = dgvr.Cells["Column1"].Value.ToString();
                    DataTable G = DataBase.DataBase.SelectDataTable(sqlG, GoodID);
                    // Assumes the goods still exists; otherwise G.Rows[0] throws into the catch.
                    G.Rows[0][NxKC] = Convert.ToDecimal(G.Rows[0][NxKC]) - sl;
                    // Each goods' stock is written here inside the loop, before the detail and
                    // header rows are saved below.
                    DataBase.DataBase.UpdateDataTable(sqlG, G, GoodID);
                }
                DataRow drM = M.NewRow();
                drM["M_ID"] = M_ID;
                drM["SL"] = NxSL;
                drM["Money"] = NxMoney;
                drM["OpWorker"] = GetSet.GetSet.UserName;
                drM["Ramark"] = textBox2.Text.Trim();
                // Stores the date part only, with no time.
                drM["rq"] = DateTime.Now.Date;
                M.Rows.Add(drM);
                DataBase.DataBase.UpdateDataTable(sqlD, D);
                DataBase.DataBase.UpdateDataTable(sqlM, M);
                journal.journal._journal("采购退货：" + M_ID, GetSet.GetSet.UserName);
                this.Close();
            }
            catch (Exception ex)
            {
                // The exception text goes to the journal and the user sees a generic message; the
                // form stays open.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                MessageBox.Show("保存失败", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 采购退货_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "采购退货", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Labels and grid columns are set up in loops from parallel arrays. Only column index 3,
        /// the quantity, is left editable, and row deletion stays allowed.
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
            this.button1 = new Button();
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.Column3 = new DataGridViewTextBoxColumn();
            this.Column4 = new DataGridViewTextBoxColumn();
            this.Column5 = new DataGridViewTextBoxColumn();
            this.button2 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            Label[] NxLabel = { label1, label2, label3, label4 };
            string[] NxText = { "退货单：", "供应商：", "商品编号/条码：", "备注：" };
            Point[] NxAt = { new Point(12, 42), new Point(250, 42), new Point(12, 72), new Point(12, 352) };
            for (int i = 0; i < NxLabel.Length; i++)
            {
                NxLabel[i].AutoSize = true;
                NxLabel[i].BackColor = Color.Transparent;
                NxLabel[i].Location = NxAt[i];
                NxLabel[i].Name = "label" + (i + 1);
                NxLabel[i].Text = NxText[i];
            }
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Location = new Point(306, 38);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(180, 20);
            this.comboBox1.TabIndex = 0;
            this.textBox1.Location = new Point(110, 68);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(150, 21);
            this.textBox1.TabIndex = 1;
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(266, 67);
            this.button1.Name = "button1";
            this.button1.Size = new Size(60, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "添 加";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // dataGridView1：退货数量可改，可删行
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] { this.Column1, this.Column2, this.Column3, this.Column4, this.Column5 });
            this.dataGridView1.Location = new Point(12, 98);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.Size = new Size(476, 240);
            this.dataGridView1.TabIndex = 3;
            this.dataGridView1.CellEndEdit += new DataGridViewCellEventHandler(this.dataGridView1_CellEndEdit);
            DataGridViewTextBoxColumn[] NxColumn = { Column1, Column2, Column3, Column4, Column5 };
            string[] NxHeader = { "商品编号", "名称", "进价", "退货数量", "金额" };
            for (int i = 0; i < NxColumn.Length; i++)
            {
                NxColumn[i].HeaderText = NxHeader[i];
                NxColumn[i].Name = "Column" + (i + 1);
                NxColumn[i].ReadOnly = i != 3;
            }
            this.textBox2.Location = new Point(56, 348);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(432, 21);
            this.textBox2.TabIndex = 4;
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(332, 380);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 5;
            this.button2.Text = "保 存";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(413, 380);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 6;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(500, 414);
            this.ControlBox = false;
            this.Controls.AddRange(NxLabel);
            this.Controls.AddRange(new Control[] { this.comboBox1, this.textBox1, this.button1, this.dataGridView1, this.textBox2, this.button2, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "采购退货";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "采购退货";
            this.Paint += new PaintEventHandler(this.采购退货_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
