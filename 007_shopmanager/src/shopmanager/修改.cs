/*
 * Modal editor for one line of the sales grid: the constructor copies the row's 数量, 售价 and 折扣
 * cells into three text boxes. Confirming checks quantity, price, discount and then stock, in that
 * order, before writing all three values back into the DataGridViewRow the caller passed. A failed
 * check shows a warning and returns with the row untouched.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 修改销售单中的一行：数量、售价（改价权限 QX_JG）和折扣（折扣权限 QX_ZK），管理员不受限制。
    /// 合计由主窗体在关闭后重算。
    /// </summary>
    public class 修改 : Form
    {
        /// <summary>
        /// The caller's own grid row; confirm writes straight into its cells.
        /// </summary>
        private DataGridViewRow dgvr;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 修改(DataGridViewRow dgvr, int index)
        {
            this.dgvr = dgvr;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            // index is zero-based, so index 0 shows as 第 1 行.
            label1.Text = "第 " + (index + 1) + " 行：" + dgvr.Cells["名称"].Value;
            textBox1.Text = Convert.ToString(dgvr.Cells["数量"].Value);
            textBox2.Text = Convert.ToString(dgvr.Cells["售价"].Value);
            textBox3.Text = Convert.ToString(dgvr.Cells["折扣"].Value);
            textBox2.Enabled = !operateDatabase.Admin() || GetSet.GetSet.QX_JG;
            textBox3.Enabled = !operateDatabase.Admin() || GetSet.GetSet.QX_ZK;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            decimal sl, sj, zk;
            if (!decimal.TryParse(textBox1.Text.Trim(), out sl) || sl <= 0)
            {
                MessageBox.Show("请输入正确的数量！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Price may be zero but not negative, while quantity must be above zero.
            if (!decimal.TryParse(textBox2.Text.Trim(), out sj) || sj < 0)
            {
                MessageBox.Show("请输入正确的售价！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Discount must lie in (0, 1]: 0.85 and 1 pass, while 0 or 1.2 are rejected.
            if (!decimal.TryParse(textBox3.Text.Trim(), out zk) || zk <= 0 || zk > 1)
            {
                MessageBox.Show("请输入0到1之间的折扣！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // With the stock check switched on, quantity is compared with the row's 库存数量 cell:
            // stock 5 with quantity 6 is refused, while quantity 5 passes.
            if (GetSet.GetSet._KunCun && sl > Convert.ToDecimal(dgvr.Cells["库存数量"].Value))
            {
                MessageBox.Show(dgvr.Cells["名称"].Value + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Reached only after every check has passed, so the three cells change together or not
            // at all.
            dgvr.Cells["数量"].Value = sl;
            dgvr.Cells["售价"].Value = sj;
            dgvr.Cells["折扣"].Value = zk;
            this.DialogResult = DialogResult.OK;
        }

        private void button2_Click(object sender, EventArgs e)
        {
            // Closing without a result returns Cancel and leaves the row as it was.
            this.Close();
        }

        private void 修改_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "修改商品", "  ");
            }
            catch { }
        }

        /// <summary>
        /// AcceptButton is the confirm button, so pressing Enter runs the same validation.
        /// </summary>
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
            this.button2 = new Button();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.Location = new Point(20, 40);
            this.label1.Name = "label1";
            Label[] l = { this.label2, this.label3, this.label4 };
            TextBox[] t = { this.textBox1, this.textBox2, this.textBox3 };
            string[] s = { "数量：", "售价：", "折扣：" };
            for (int i = 0; i < 3; i++)
            {
                l[i].AutoSize = true;
                l[i].Location = new Point(20, 75 + i * 32);
                l[i].Name = "label" + (i + 2);
                l[i].Text = s[i];
                t[i].Location = new Point(80, 71 + i * 32);
                t[i].Name = "textBox" + (i + 1);
                t[i].Size = new Size(150, 21);
                t[i].TabIndex = i;
            }
            this.button1.Location = new Point(60, 175);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 26);
            this.button1.TabIndex = 3;
            this.button1.Text = "确定";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Location = new Point(150, 175);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 26);
            this.button2.TabIndex = 4;
            this.button2.Text = "取消";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.AcceptButton = this.button1;
            this.ClientSize = new Size(280, 220);
            this.Controls.AddRange(new Control[] { this.label1, this.label2, this.label3, this.label4, this.textBox1, this.textBox2, this.textBox3, this.button1, this.button2 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "修改";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "修改";
            this.Paint += new PaintEventHandler(this.修改_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
