/*
 * Writes one discount into the 折扣 cell of every non-gift row of the grid the caller passes in. The
 * text box starts at 1, or at the discount combo box's selected value when that value parses as a
 * positive number. Invalid input keeps the dialog open; valid input edits the rows and sets
 * DialogResult to OK.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 自定义折扣：给销售单中除赠品外的每一行同一个折扣（0 到 1 之间），初值为折扣下拉框当前的折扣。
    /// 合计由主窗体在关闭后重算。
    /// </summary>
    public class 统一折扣 : Form
    {
        private DataGridView dgv;
        private Label label1;
        private TextBox textBox1;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 统一折扣(DataGridView dgv, ComboBox NxZheKou)
        {
            this.dgv = dgv;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            decimal zk;
            // A null, zero or unparsable selected value leaves the default text of 1.
            if (NxZheKou.SelectedValue != null && decimal.TryParse(NxZheKou.SelectedValue.ToString(), out zk) && zk > 0)
            {
                textBox1.Text = zk.ToString();
            }
        }

        private void button1_Click(object sender, EventArgs e)
        {
            decimal zk;
            // Accepts values in (0, 1], parsed with the current culture: 0.88 passes, while 0 and
            // 1.2 are rejected.
            if (!decimal.TryParse(textBox1.Text.Trim(), out zk) || zk <= 0 || zk > 1)
            {
                MessageBox.Show("请输入0到1之间的折扣！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            foreach (DataGridViewRow row in dgv.Rows)
            {
                // A row counts as a gift only when its 赠送商品 cell holds exactly that text; a null
                // cell converts to an empty string, so that row is discounted.
                if (Convert.ToString(row.Cells["赠送商品"].Value) != "赠送商品")
                {
                    row.Cells["折扣"].Value = zk;
                }
            }
            // When the form is shown modally, setting DialogResult closes it.
            this.DialogResult = DialogResult.OK;
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 统一折扣_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "自定义折扣", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.SuspendLayout();
            this.label1.AutoSize = true;
            this.label1.Location = new Point(20, 54);
            this.label1.Name = "label1";
            this.label1.Text = "折扣（如 0.88）：";
            this.textBox1.Location = new Point(130, 50);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(100, 21);
            this.textBox1.TabIndex = 0;
            this.textBox1.Text = "1";
            this.button1.Location = new Point(60, 90);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 26);
            this.button1.TabIndex = 1;
            this.button1.Text = "确定";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Location = new Point(150, 90);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 26);
            this.button2.TabIndex = 2;
            this.button2.Text = "取消";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.AcceptButton = this.button1;
            this.ClientSize = new Size(280, 135);
            this.Controls.AddRange(new Control[] { this.label1, this.textBox1, this.button1, this.button2 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "统一折扣";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "自定义折扣";
            this.Paint += new PaintEventHandler(this.统一折扣_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
