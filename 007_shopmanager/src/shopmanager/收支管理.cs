/*
 * Keeps a ledger of income and expense entries in T_SYS_SZGL. NxSelect queries the rows between
 * the two picker dates into NxDt, binds them to the grid and writes the totals into label3. Adding
 * builds a row from the lower input fields and saves it through DataBase.UpdateDataTable. Deleting
 * marks the chosen row in NxDt and saves that table. Each change writes to the journal and then
 * reloads through NxSelect.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 收支管理：店铺的收入和支出（T_SYS_SZGL：项目、类别、金额、日期、备注），按日期段列出并合计，可以添加和删除。
    /// </summary>
    public class 收支管理 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private Label label1;
        private DateTimePicker dateTimePicker1;
        private Label label2;
        private DateTimePicker dateTimePicker2;
        private Button button1;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private DataGridViewTextBoxColumn Column3;
        private DataGridViewTextBoxColumn Column4;
        private DataGridViewTextBoxColumn Column5;
        private Label label3;
        private Label label4;
        private TextBox textBox1;
        private Label label5;
        private ComboBox comboBox1;
        private Label label6;
        private TextBox textBox2;
        private Label label7;
        private DateTimePicker dateTimePicker3;
        private Label label8;
        private TextBox textBox3;
        private Button button2;
        private Button button3;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// The delete handler saves this table back, so it must be the one bound by the last
        /// NxSelect.
        /// </summary>
        private DataTable NxDt;

        public 收支管理()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Currency format with GetSet._XSW decimals for the amount column.
            this.Column3.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
            // The default range runs from the first of this month through today.
            dateTimePicker1.Value = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
            dateTimePicker2.Value = DateTime.Today;
            // Index 1 preselects 支出 for new entries.
            comboBox1.SelectedIndex = 1;
            NxSelect();
        }

        /// <summary>
        /// 列出日期段内的收支，合计收入、支出和结余
        /// </summary>
        private void NxSelect()
        {
            // The end date is moved one day on and compared with <, so entries at any time on the
            // last day are included: the 1st through the 15th queries RQ >= the 1st at 00:00 and
            // RQ < the 16th at 00:00.
            DateTime NxFrist = dateTimePicker1.Value.Date, NxNext = dateTimePicker2.Value.Date.AddDays(1);
            NxDt = DataBase.DataBase.SelectDataTable("select * from T_SYS_SZGL where RQ >=? and RQ <? order by RQ,ID", NxFrist, NxNext);
            dataGridView1.DataSource = NxDt;
            decimal NxShouRu = 0, NxZhiChu = 0;
            foreach (DataRow dr in NxDt.Rows)
            {
                // Any category other than 收入 is counted as an expense.
                if (dr["SZLB"].ToString() == "收入")
                {
                    NxShouRu += Convert.ToDecimal(dr["SZJE"]);
                }
                else
                {
                    NxZhiChu += Convert.ToDecimal(dr["SZJE"]);
                }
            }
            // Fixed-point with GetSet._XSW decimals: with 2, income 1200 and expense 350.5 show as
            // 1200.00, 350.50 and 850.50.
            string NxF = "F" + GetSet.GetSet._XSW;
            label3.Text = "收入合计：" + NxShouRu.ToString(NxF) + "元    支出合计：" + NxZhiChu.ToString(NxF)
                + "元    结余：" + (NxShouRu - NxZhiChu).ToString(NxF) + "元";
        }

        private void button1_Click(object sender, EventArgs e)
        {
            NxSelect();
        }

        /// <summary>
        /// 添加一笔收入或支出
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            decimal NxJE;
            if (textBox1.Text.Trim() == "")
            {
                MessageBox.Show("收支项目不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox1.Focus();
                return;
            }
            if (!decimal.TryParse(textBox2.Text.Trim(), out NxJE))
            {
                MessageBox.Show("金额必须是数字", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Focus();
                return;
            }
            // The query is used for the table's columns, so that NewRow has every field of
            // T_SYS_SZGL.
            DataTable dt = DataBase.DataBase.SelectDataTable("select * from T_SYS_SZGL where ID = 0");
            DataRow dr = dt.NewRow();
            dr["SZXM"] = textBox1.Text.Trim();
            dr["SZLB"] = comboBox1.Text;
            dr["SZJE"] = NxJE;
            // Only the date part is stored, matching the whole-day ranges that NxSelect queries.
            dr["RQ"] = dateTimePicker3.Value.Date;
            dr["MyRemark"] = textBox3.Text.Trim();
            dt.Rows.Add(dr);
            if (!DataBase.DataBase.UpdateDataTable("select * from T_SYS_SZGL", dt))
            {
                MessageBox.Show("添加失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            journal.journal._journal("收支管理添加：" + comboBox1.Text + " " + textBox1.Text.Trim() + " " + NxJE, GetSet.GetSet.UserName);
            // The inputs are cleared only after a successful save; the category and the date stay
            // for the next entry.
            textBox1.Text = textBox2.Text = textBox3.Text = "";
            NxSelect();
        }

        /// <summary>
        /// 删除选中的一笔
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            // CurrentRow is null when the grid has no rows.
            if (dataGridView1.CurrentRow == null || !(dataGridView1.CurrentRow.DataBoundItem is DataRowView))
            {
                MessageBox.Show("请选择要删除的收支", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataRow dr = ((DataRowView)dataGridView1.CurrentRow.DataBoundItem).Row;
            if (MessageBox.Show("确定要删除“" + dr["SZXM"] + "”吗？", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
            {
                return;
            }
            // The text is captured before Delete, because a deleted row's current values can no
            // longer be read.
            string NxText = dr["SZLB"] + " " + dr["SZXM"] + " " + dr["SZJE"];
            dr.Delete();
            // The whole NxDt is saved. NxSelect then reloads the grid whether or not the save
            // worked.
            if (!DataBase.DataBase.UpdateDataTable("select * from T_SYS_SZGL", NxDt))
            {
                MessageBox.Show("删除失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            else
            {
                journal.journal._journal("收支管理删除：" + NxText, GetSet.GetSet.UserName);
            }
            NxSelect();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 收支管理_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "收支管理", "  ");
            }
            catch { }
        }

        /// <summary>
        /// components is never assigned in this class, so in practice only base.Dispose does work.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.dateTimePicker1 = new DateTimePicker();
            this.label2 = new Label();
            this.dateTimePicker2 = new DateTimePicker();
            this.button1 = new Button();
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.Column3 = new DataGridViewTextBoxColumn();
            this.Column4 = new DataGridViewTextBoxColumn();
            this.Column5 = new DataGridViewTextBoxColumn();
            this.label3 = new Label();
            this.label4 = new Label();
            this.textBox1 = new TextBox();
            this.label5 = new Label();
            this.comboBox1 = new ComboBox();
            this.label6 = new Label();
            this.textBox2 = new TextBox();
            this.label7 = new Label();
            this.dateTimePicker3 = new DateTimePicker();
            this.label8 = new Label();
            this.textBox3 = new TextBox();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 44);
            this.label1.Name = "label1";
            this.label1.Text = "日期从：";
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.Format = DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new Point(65, 40);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new Size(110, 21);
            this.dateTimePicker1.TabIndex = 0;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(185, 44);
            this.label2.Name = "label2";
            this.label2.Text = "到：";
            // 
            // dateTimePicker2
            // 
            this.dateTimePicker2.Format = DateTimePickerFormat.Short;
            this.dateTimePicker2.Location = new Point(215, 40);
            this.dateTimePicker2.Name = "dateTimePicker2";
            this.dateTimePicker2.Size = new Size(110, 21);
            this.dateTimePicker2.TabIndex = 1;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(340, 39);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "查 询";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] {
            this.Column1, this.Column2, this.Column3, this.Column4, this.Column5});
            this.dataGridView1.Location = new Point(12, 70);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.RowTemplate.Height = 23;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(576, 220);
            this.dataGridView1.TabIndex = 3;
            // 
            // Column1
            // 
            this.Column1.DataPropertyName = "SZXM";
            this.Column1.HeaderText = "收支项目";
            this.Column1.Name = "Column1";
            this.Column1.Width = 140;
            // 
            // Column2
            // 
            this.Column2.DataPropertyName = "SZLB";
            this.Column2.HeaderText = "类别";
            this.Column2.Name = "Column2";
            this.Column2.Width = 60;
            // 
            // Column3
            // 
            this.Column3.DataPropertyName = "SZJE";
            this.Column3.HeaderText = "金额";
            this.Column3.Name = "Column3";
            this.Column3.Width = 90;
            // 
            // Column4
            // 
            this.Column4.DataPropertyName = "RQ";
            this.Column4.DefaultCellStyle.Format = "yyyy-MM-dd";
            this.Column4.HeaderText = "日期";
            this.Column4.Name = "Column4";
            this.Column4.Width = 90;
            // 
            // Column5
            // 
            this.Column5.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            this.Column5.DataPropertyName = "MyRemark";
            this.Column5.HeaderText = "备注";
            this.Column5.Name = "Column5";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.Location = new Point(12, 298);
            this.label3.Name = "label3";
            this.label3.Text = "收入合计：";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.BackColor = Color.Transparent;
            this.label4.Location = new Point(12, 328);
            this.label4.Name = "label4";
            this.label4.Text = "项目：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(53, 324);
            this.textBox1.MaxLength = 50;
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(130, 21);
            this.textBox1.TabIndex = 4;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.BackColor = Color.Transparent;
            this.label5.Location = new Point(195, 328);
            this.label5.Name = "label5";
            this.label5.Text = "类别：";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Items.AddRange(new object[] { "收入", "支出" });
            this.comboBox1.Location = new Point(236, 324);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(70, 20);
            this.comboBox1.TabIndex = 5;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.BackColor = Color.Transparent;
            this.label6.Location = new Point(318, 328);
            this.label6.Name = "label6";
            this.label6.Text = "金额：";
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(359, 324);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(90, 21);
            this.textBox2.TabIndex = 6;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.BackColor = Color.Transparent;
            this.label7.Location = new Point(461, 328);
            this.label7.Name = "label7";
            this.label7.Text = "日期：";
            // 
            // dateTimePicker3
            // 
            this.dateTimePicker3.Format = DateTimePickerFormat.Short;
            this.dateTimePicker3.Location = new Point(502, 324);
            this.dateTimePicker3.Name = "dateTimePicker3";
            this.dateTimePicker3.Size = new Size(86, 21);
            this.dateTimePicker3.TabIndex = 7;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.BackColor = Color.Transparent;
            this.label8.Location = new Point(12, 360);
            this.label8.Name = "label8";
            this.label8.Text = "备注：";
            // 
            // textBox3
            // 
            this.textBox3.Location = new Point(53, 356);
            this.textBox3.MaxLength = 255;
            this.textBox3.Name = "textBox3";
            this.textBox3.Size = new Size(535, 21);
            this.textBox3.TabIndex = 8;
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(351, 390);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 9;
            this.button2.Text = "添 加";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(432, 390);
            this.button3.Name = "button3";
            this.button3.Size = new Size(75, 23);
            this.button3.TabIndex = 10;
            this.button3.Text = "删 除";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(513, 390);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 11;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 收支管理
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(600, 425);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.dateTimePicker1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.dateTimePicker2);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.textBox2);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.dateTimePicker3);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.textBox3);
            this.Controls.Add(this.button2);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "收支管理";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "收支管理";
            this.Paint += new PaintEventHandler(this.收支管理_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
