/*
 * Edits the purchase, cost and sale prices of one goods row. The constructor takes the grid row's
 * underlying DataRow and fills three text boxes from it. Save parses all three, reads the record
 * by GoodsID, overwrites its three columns and writes the table back. Only after a successful
 * write does it copy the prices into the in-memory row, so the grid shows them.
 */
using System;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 调价：商品的进价（InPrice）、成本价（CostPrice）和售价（OutPrice）；保存后写回商品资料列表的这一行。
    /// </summary>
    public class 调价 : Form
    {
        private DataRow NxRow;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Index i pairs with textBox1..3 and NxPrice[i]; index 2 is the sale price that the
        /// journal records.
        /// </summary>
        static readonly string[] NxColumns = { "InPrice", "CostPrice", "OutPrice" };

        public 调价(DataGridViewRow dgvr)
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // The grid must be bound so that each row's item is a DataRowView; otherwise this cast
            // throws.
            NxRow = ((DataRowView)dgvr.DataBoundItem).Row;
            label1.Text = NxRow["GoodID"] + "  " + NxRow["GoodName"];
            textBox1.Text = NxRow["InPrice"].ToString();
            textBox2.Text = NxRow["CostPrice"].ToString();
            textBox3.Text = NxRow["OutPrice"].ToString();
        }

        private void button1_Click(object sender, EventArgs e)
        {
            TextBox[] NxBox = { textBox1, textBox2, textBox3 };
            double[] NxPrice = new double[3];
            for (int i = 0; i < 3; i++)
            {
                // Uses the invariant culture, so "12.5" parses and "12,5" does not. Negative
                // prices are rejected and focus moves to the first bad box.
                if (!double.TryParse(NxBox[i].Text.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out NxPrice[i]) || NxPrice[i] < 0)
                {
                    MessageBox.Show("请输入正确的价格", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    NxBox[i].Focus();
                    return;
                }
            }
            string sql = "select id,InPrice,CostPrice,OutPrice from T_JCZL_Goods where id = ?";
            // The record is keyed by GoodsID, while the label and journal show GoodID.
            long id = Convert.ToInt64(NxRow["GoodsID"]);
            DataTable dt = DataBase.DataBase.SelectDataTable(sql, id);
            for (int i = 0; i < 3; i++)
            {
                // Row 0 must exist, which means the GoodsID has to be present in T_JCZL_Goods.
                dt.Rows[0][NxColumns[i]] = NxPrice[i];
            }
            if (!DataBase.DataBase.UpdateDataTable(sql, dt, id))
            {
                MessageBox.Show("调价失败", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Copied only after the database update succeeds, so a failed save leaves the grid row
            // unchanged.
            for (int i = 0; i < 3; i++)
            {
                NxRow[NxColumns[i]] = NxPrice[i];
            }
            journal.journal._journal("调价：" + NxRow["GoodID"] + " 售价" + NxPrice[2], GetSet.GetSet.UserName);
            this.Close();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 调价_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "调价", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 42);
            this.label1.Name = "label1";
            Label[] NxLabel = { label2, label3, label4 };
            TextBox[] NxBox = { textBox1, textBox2, textBox3 };
            string[] NxText = { "进价：", "成本价：", "售价：" };
            for (int i = 0; i < 3; i++)
            {
                NxLabel[i].AutoSize = true;
                NxLabel[i].BackColor = Color.Transparent;
                NxLabel[i].Location = new Point(12, 70 + i * 28);
                NxLabel[i].Name = "label" + (i + 2);
                NxLabel[i].Text = NxText[i];
                NxBox[i].Location = new Point(72, 66 + i * 28);
                NxBox[i].Name = "textBox" + (i + 1);
                NxBox[i].Size = new Size(150, 21);
                NxBox[i].TabIndex = i;
            }
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(66, 154);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 3;
            this.button1.Text = "确 定";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(147, 154);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 4;
            this.button4.Text = "取 消";
            this.button4.Click += new EventHandler(this.button4_Click);
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(240, 188);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.AddRange(NxLabel);
            this.Controls.AddRange(NxBox);
            this.Controls.AddRange(new Control[] { this.button1, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "调价";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "调价";
            this.Paint += new PaintEventHandler(this.调价_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
