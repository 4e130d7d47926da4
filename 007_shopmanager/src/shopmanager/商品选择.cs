/*
 * Lets the cashier pick a product from a list filtered by name or barcode and adds it to the
 * shared sale table operateDatabase.XiaoDataTable. The list is requeried through
 * LikeSetXiaoShouDataGridView on every change of the search text. Confirming, or double-clicking a
 * row, looks the product up in the sale table by 商品编号. An existing line gains one unit; otherwise
 * a new line is built with quantity 1 and the discount read from an open form's comboBox14.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 选择商品（i = 1，销售时）：按名称或条码查找商品，选中的商品加入销售单（operateDatabase.XiaoDataTable），
    /// 营业员为 YWY（编号 YWYID），折扣取主窗体折扣下拉框的折扣；已在销售单中的商品数量加一。
    /// 库存检查（_KunCun）与条码录入相同。合计由主窗体在关闭后重算。
    /// </summary>
    public class 商品选择 : Form
    {
        private string YWY;
        private int i;
        private string YWYID;
        private Label label1;
        private TextBox textBox1;
        private DataGridView dataGridView1;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 商品选择(string Text, string YWY, int i, string YWYID)
        {
            this.YWY = YWY;
            this.i = i;
            this.YWYID = YWYID;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            textBox1.Text = Text;
            dataGridView1.DataSource = operateDatabase.LikeSetXiaoShouDataGridView(Text);
        }

        private void textBox1_TextChanged(object sender, EventArgs e)
        {
            dataGridView1.DataSource = operateDatabase.LikeSetXiaoShouDataGridView(textBox1.Text.Trim());
        }

        /// <summary>
        /// 主窗体折扣下拉框的折扣，没有时不打折
        /// </summary>
        private static string NxZheKou()
        {
            // Searches every open form, nested controls included, for a control named comboBox14
            // and returns the first SelectedValue that parses as a decimal above zero. For
            // example, 0.9 is returned as "0.9", while null or 0 is passed over; if nothing
            // qualifies, "1" is used.
            foreach (Form f in Application.OpenForms)
            {
                foreach (Control c in f.Controls.Find("comboBox14", true))
                {
                    decimal zk;
                    object v = ((ComboBox)c).SelectedValue;
                    if (v != null && decimal.TryParse(v.ToString(), out zk) && zk > 0)
                    {
                        return v.ToString();
                    }
                }
            }
            return "1";
        }

        private void button1_Click(object sender, EventArgs e)
        {
            if (dataGridView1.SelectedRows.Count == 0)
            {
                MessageBox.Show("请选择商品！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRowView item = (DataRowView)dataGridView1.SelectedRows[0].DataBoundItem;
            // Single quotes in the code are doubled for the filter expression, so a'b becomes
            // 'a''b'. d1 holds the existing sale lines for this product, if any.
            DataRow[] d1 = operateDatabase.XiaoDataTable.Select("商品编号 ='" + item["GoodID"].ToString().Replace("'", "''") + "'");
            // With the stock setting on, units already on the sale count against XSSL. Stock 3
            // with 2 already on the sale leaves 1 and is allowed; stock 3 with 3 already on the
            // sale leaves 0 and is refused.
            if (GetSet.GetSet._KunCun && Convert.ToDecimal(item["XSSL"]) - (d1.Length > 0 ? Convert.ToDecimal(d1[0]["数量"]) : 0) <= 0)
            {
                MessageBox.Show(item["GoodName"].ToString() + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (d1.Length > 0)
            {
                // An existing line only has its quantity raised; its subtotal is left as it was.
                d1[0]["数量"] = Convert.ToDecimal(d1[0]["数量"]) + 1;
            }
            else
            {
                DataRow row = operateDatabase.XiaoDataTable.NewRow();
                row["商品编号"] = item["GoodID"].ToString();
                row["名称"] = item["GoodName"].ToString();
                row["数量"] = 1;
                row["原价"] = item["InPrice"].ToString();
                row["折扣"] = NxZheKou();
                row["会员折扣"] = false;
                row["赠送积分"] = true;
                row["售价"] = item["OutPrice"].ToString();
                row["售价小计"] = operateDatabase.NxXS(Convert.ToDecimal(item["OutPrice"]));
                row["MyRemark"] = item["MyRemark"].ToString();
                row["销售人员"] = YWY;
                row["销售人员ID"] = YWYID;
                row["库存数量"] = item["XSSL"];
                row["赠品说明"] = "";
                operateDatabase.XiaoDataTable.Rows.Add(row);
            }
            // Setting DialogResult closes the form when it was opened with ShowDialog, which lets
            // the caller see that a product was added.
            this.DialogResult = DialogResult.OK;
        }

        private void dataGridView1_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A negative RowIndex means the header row, so double-clicking a header adds nothing.
            if (e.RowIndex >= 0)
            {
                button1_Click(sender, e);
            }
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void dataGridView1_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void 商品选择_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "选择商品", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.dataGridView1 = new DataGridView();
            this.button1 = new Button();
            this.button2 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.Location = new Point(12, 44);
            this.label1.Name = "label1";
            this.label1.Text = "名称/条码：";
            this.textBox1.Location = new Point(90, 40);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(180, 21);
            this.textBox1.TabIndex = 0;
            this.textBox1.TextChanged += new EventHandler(this.textBox1_TextChanged);
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.BackgroundColor = Color.White;
            string[] c = { "GoodID:商品编号", "GoodName:名称", "GoodBarCode:条码", "MC:类别", "OutPrice:售价", "XSSL:库存", "MyRemark:规格" };
            foreach (string s in c)
            {
                DataGridViewTextBoxColumn col = new DataGridViewTextBoxColumn();
                col.DataPropertyName = col.Name = s.Split(':')[0];
                col.HeaderText = s.Split(':')[1];
                col.Width = 80;
                this.dataGridView1.Columns.Add(col);
            }
            this.dataGridView1.Location = new Point(12, 70);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(576, 260);
            this.dataGridView1.CellDoubleClick += new DataGridViewCellEventHandler(this.dataGridView1_CellDoubleClick);
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView1_CellPainting);
            this.button1.Location = new Point(420, 340);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 26);
            this.button1.Text = "确定";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Location = new Point(510, 340);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 26);
            this.button2.Text = "取消";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.ClientSize = new Size(600, 380);
            this.Controls.AddRange(new Control[] { this.label1, this.textBox1, this.dataGridView1, this.button1, this.button2 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "商品选择";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "选择商品";
            this.Paint += new PaintEventHandler(this.商品选择_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
