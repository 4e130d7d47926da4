/*
 * Lists discount rows in a grid with three fixed columns, where Column1 holds id, Column2 name and
 * Column3 ZK. Picking a row copies its name and rate into the two text boxes. Add, edit and delete
 * each run one parameterized statement and then rebind the grid. Edit and delete work only on the
 * selected row's id, and add and edit pass NxCheck first.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 折扣管理：折扣表 NxZheKou（name 名称，ZK 0 到 1 之间的折扣率）的添加、修改和删除。
    /// 关闭后主窗体重新填充折扣下拉框。
    /// </summary>
    public class NxZheKou : Form
    {
        private DataGridView dataGridView1;
        private Label label1;
        private Label label2;
        private TextBox textBox1;
        private TextBox textBox2;
        private Button button1;
        private Button button2;
        private Button button3;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxZheKou()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            NxTreeView.NxImageButton(this);
            NxLoad();
        }

        private void NxLoad()
        {
            // Rebinding after every change makes the grid show the current rows.
            dataGridView1.DataSource = operateDatabase.NxZheKou;
        }

        private string NxID()
        {
            // Returns the selected row's id as text, or null when no row is selected, which makes
            // edit and delete do nothing.
            return dataGridView1.SelectedRows.Count > 0 ? dataGridView1.SelectedRows[0].Cells["Column1"].Value.ToString() : null;
        }

        /// <summary>
        /// 名称不能为空，折扣在 0 到 1 之间（不含 0）
        /// </summary>
        private bool NxCheck()
        {
            decimal zk;
            if (textBox1.Text.Trim() == "")
            {
                MessageBox.Show("请输入折扣名称！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            // The rate must parse and lie in (0, 1]: 0.85 and 1 pass, while 0, -0.1 and 1.2 are
            // rejected.
            if (!decimal.TryParse(textBox2.Text.Trim(), out zk) || zk <= 0 || zk > 1)
            {
                MessageBox.Show("请输入0到1之间的折扣！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            return true;
        }

        private void dataGridView1_SelectionChanged(object sender, EventArgs e)
        {
            if (dataGridView1.SelectedRows.Count > 0)
            {
                // Filling both boxes from the selected row means an edit starts from its current
                // values.
                textBox1.Text = dataGridView1.SelectedRows[0].Cells["Column2"].Value.ToString();
                textBox2.Text = dataGridView1.SelectedRows[0].Cells["Column3"].Value.ToString();
            }
        }

        //添加
        private void button1_Click(object sender, EventArgs e)
        {
            if (NxCheck())
            {
                // The trimmed text is sent as the parameter, not the decimal that NxCheck parsed.
                DataBase.DataBase.execnonsql("INSERT INTO NxZheKou (name,ZK) VALUES(?,?)", textBox1.Text.Trim(), textBox2.Text.Trim());
                NxLoad();
            }
        }

        //修改
        private void button2_Click(object sender, EventArgs e)
        {
            if (NxID() != null && NxCheck())
            {
                // The id text is converted to a 64-bit integer to match the id parameter.
                DataBase.DataBase.execnonsql("UPDATE NxZheKou set name=?,ZK=? where id=?", textBox1.Text.Trim(), textBox2.Text.Trim(), Convert.ToInt64(NxID()));
                NxLoad();
            }
        }

        //删除
        private void button3_Click(object sender, EventArgs e)
        {
            // With no selection the condition stops before the prompt, so no confirmation is
            // shown.
            if (NxID() != null && MessageBox.Show("你确定要删除该折扣吗！", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) == DialogResult.OK)
            {
                DataBase.DataBase.execnonsql("DELETE FROM NxZheKou where id=?", Convert.ToInt64(NxID()));
                NxLoad();
            }
        }

        private void dataGridView1_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void NxZheKou_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "折扣管理", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.dataGridView1 = new DataGridView();
            this.label1 = new Label();
            this.label2 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.dataGridView1.BackgroundColor = Color.White;
            string[] c = { "id:编号", "name:名称", "ZK:折扣" };
            for (int i = 0; i < c.Length; i++)
            {
                DataGridViewTextBoxColumn col = new DataGridViewTextBoxColumn();
                col.DataPropertyName = c[i].Split(':')[0];
                col.HeaderText = c[i].Split(':')[1];
                col.Name = "Column" + (i + 1);
                this.dataGridView1.Columns.Add(col);
            }
            this.dataGridView1.Location = new Point(12, 40);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(336, 180);
            this.dataGridView1.SelectionChanged += new EventHandler(this.dataGridView1_SelectionChanged);
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView1_CellPainting);
            this.label1.AutoSize = true;
            this.label1.Location = new Point(12, 234);
            this.label1.Name = "label1";
            this.label1.Text = "名称：";
            this.textBox1.Location = new Point(56, 230);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(110, 21);
            this.label2.AutoSize = true;
            this.label2.Location = new Point(180, 234);
            this.label2.Name = "label2";
            this.label2.Text = "折扣：";
            this.textBox2.Location = new Point(224, 230);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(80, 21);
            Button[] b = { this.button1, this.button2, this.button3 };
            string[] t = { "添加", "修改", "删除" };
            EventHandler[] h = { this.button1_Click, this.button2_Click, this.button3_Click };
            for (int i = 0; i < b.Length; i++)
            {
                b[i].Location = new Point(60 + i * 90, 266);
                b[i].Name = "button" + (i + 1);
                b[i].Size = new Size(75, 26);
                b[i].Text = t[i];
                b[i].Click += h[i];
            }
            this.ClientSize = new Size(360, 305);
            this.Controls.AddRange(new Control[] { this.dataGridView1, this.label1, this.textBox1, this.label2, this.textBox2, this.button1, this.button2, this.button3 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "NxZheKou";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "折扣管理";
            this.Paint += new PaintEventHandler(this.NxZheKou_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
