/*
 * Member picker used during a sale: the grid lists operateDatabase.GetVipTable results and is
 * requeried with the trimmed search text on each change. Confirming copies the selected row into
 * the shared operateDatabase.Vip table and its card number into operateDatabase._HyKH.
 * Double-clicking a data row takes the same confirm path.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 选择会员（i = 1，销售时）：按卡号、姓名、拼音或电话查找会员，选中的会员放入 operateDatabase.Vip；
    /// 取消时 operateDatabase.Vip 为空。
    /// </summary>
    public class 会员管理 : Form
    {
        private int i;
        private Label label1;
        private TextBox textBox1;
        private DataGridView dataGridView1;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 会员管理(int i)
        {
            this.i = i;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            // Clearing before any choice is why a cancelled dialog leaves Vip empty; confirm
            // clears again before adding, so Vip ends with one row at most.
            operateDatabase.Vip.Rows.Clear();
            dataGridView1.DataSource = operateDatabase.GetVipTable("");
        }

        private void textBox1_TextChanged(object sender, EventArgs e)
        {
            dataGridView1.DataSource = operateDatabase.GetVipTable(textBox1.Text.Trim());
        }

        private void button1_Click(object sender, EventArgs e)
        {
            if (dataGridView1.SelectedRows.Count == 0)
            {
                MessageBox.Show("请选择会员！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRowView dr = (DataRowView)dataGridView1.SelectedRows[0].DataBoundItem;
            operateDatabase.Vip.Rows.Clear();
            // Values go in by position, so this order must match Vip's column order; XH is read
            // from the bound row although the grid shows no column for it.
            operateDatabase.Vip.Rows.Add(dr["XH"].ToString(), dr["CardNO"].ToString(), dr["VipName"].ToString(), dr["MC"].ToString(),
                dr["CardPoint"].ToString(), dr["VIpAigo"].ToString());
            operateDatabase._HyKH = dr["CardNO"].ToString();
            this.DialogResult = DialogResult.OK;
        }

        private void dataGridView1_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex >= 0)
            {
                // RowIndex is -1 on the header row, so only double-clicks on data rows confirm.
                button1_Click(sender, e);
            }
        }

        private void button2_Click(object sender, EventArgs e)
        {
            // Closing a modal form without setting a result makes ShowDialog return Cancel.
            this.Close();
        }

        private void dataGridView1_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void 会员管理_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "选择会员", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Each field:header entry yields one column whose name and DataPropertyName are the field
        /// part; AutoGenerateColumns is off, so only these six columns show.
        /// </summary>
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
            this.label1.Text = "卡号/姓名/拼音/电话：";
            this.textBox1.Location = new Point(150, 40);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(160, 21);
            this.textBox1.TabIndex = 0;
            this.textBox1.TextChanged += new EventHandler(this.textBox1_TextChanged);
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.BackgroundColor = Color.White;
            string[] c = { "CardNO:卡号", "VipName:姓名", "MC:等级", "VIpAigo:折扣", "CardPoint:积分", "VipTel:电话" };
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
            this.dataGridView1.Size = new Size(496, 240);
            this.dataGridView1.CellDoubleClick += new DataGridViewCellEventHandler(this.dataGridView1_CellDoubleClick);
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView1_CellPainting);
            this.button1.Location = new Point(340, 320);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 26);
            this.button1.Text = "确定";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.Location = new Point(430, 320);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 26);
            this.button2.Text = "取消";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.ClientSize = new Size(520, 360);
            this.Controls.AddRange(new Control[] { this.label1, this.textBox1, this.dataGridView1, this.button1, this.button2 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "会员管理";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "选择会员";
            this.Paint += new PaintEventHandler(this.会员管理_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
