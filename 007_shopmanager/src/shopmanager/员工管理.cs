/*
 * Employee maintenance over T_JCZL_Worker: NxLoad reads the table into NxDt, binds it to the grid
 * and refreshes the shared operateDatabase.WorkerDataTable. Selecting a grid row copies it into
 * the edit boxes and ends add mode. 新增 enters add mode with a fresh ID, and 保存 fills either a new
 * row or the row found by that ID, then writes NxDt back with UpdateDataTable and rolls NxDt back
 * with RejectChanges if the write fails. Deleting also removes the employee's T_User rows. After
 * each successful write the form logs a journal entry and reloads.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 员工管理：职员表 T_JCZL_Worker 的新增（编号由 operateDatabase.WorkerID 给出）、修改和删除。
    /// 密码按登录时的比较方式（Encrypt.MD5.Hase）保存；管理员不能删除，也不能改名。
    /// </summary>
    public class 员工管理 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private DataGridViewTextBoxColumn Column3;
        private DataGridViewTextBoxColumn Column4;
        private DataGridViewTextBoxColumn Column5;
        private DataGridViewTextBoxColumn Column6;
        private DataGridViewTextBoxColumn Column7;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private Label label5;
        private Label label6;
        private Label label7;
        private Label label8;
        private TextBox textBox1;
        private TextBox textBox2;
        private ComboBox comboBox1;
        private TextBox textBox3;
        private TextBox textBox4;
        private TextBox textBox5;
        private TextBox textBox6;
        private TextBox textBox7;
        private Button button1;
        private Button button2;
        private Button button3;
        private Button button5;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Working copy of the table bound to the grid; NxFind, the duplicate-name check and
        /// UpdateDataTable all work on this instance, and NxLoad replaces it.
        /// </summary>
        private DataTable NxDt;
        /// <summary>
        /// True from 新增 until the grid selection changes; it decides whether save builds a new row
        /// or edits the row whose ID is in textBox1, and it makes delete refuse.
        /// </summary>
        private bool NxAdd;

        public 员工管理()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxLoad();
        }

        /// <summary>
        /// 重新读入职员；主窗体的营业员列表（operateDatabase.WorkerDataTable）也随之更新
        /// </summary>
        private void NxLoad()
        {
            NxDt = DataBase.DataBase.SelectDataTable("select * from T_JCZL_Worker order by WorkerID");
            dataGridView1.DataSource = NxDt;
            // The shared table is emptied and refilled in place rather than replaced, so anything
            // already holding that object sees the new rows.
            if (operateDatabase.WorkerDataTable != null)
            {
                operateDatabase.WorkerDataTable.Clear();
                operateDatabase.WorkerDataTable.Merge(operateDatabase.WorkerDt());
            }
        }

        private DataRow NxFind(string WorkerID)
        {
            foreach (DataRow dr in NxDt.Rows)
            {
                // Deleted rows are skipped because reading a field of a deleted DataRow throws;
                // when nothing matches, null is returned, which callers treat as nothing selected.
                if (dr.RowState != DataRowState.Deleted && dr["WorkerID"].ToString() == WorkerID)
                {
                    return dr;
                }
            }
            return null;
        }

        private void dataGridView1_SelectionChanged(object sender, EventArgs e)
        {
            // CurrentRow can be null or unbound while the grid is being rebound, so those events
            // are ignored.
            if (dataGridView1.CurrentRow == null || !(dataGridView1.CurrentRow.DataBoundItem is DataRowView))
            {
                return;
            }
            DataRow dr = ((DataRowView)dataGridView1.CurrentRow.DataBoundItem).Row;
            // Picking any row abandons a pending add.
            NxAdd = false;
            textBox1.Text = dr["WorkerID"].ToString();
            textBox2.Text = dr["WorkerName"].ToString();
            comboBox1.SelectedIndex = comboBox1.Items.IndexOf(dr["WorkerSex"].ToString());
            textBox3.Text = dr["WorkerAge"].ToString();
            textBox4.Text = dr["WorkerTel"].ToString();
            textBox5.Text = dr["WorkerAddress"].ToString();
            textBox6.Text = dr["MyRemark"].ToString();
            // The password box starts blank; if it is left blank, save keeps the stored hash.
            textBox7.Text = "";
        }

        /// <summary>
        /// 新增：取下一个职员编号，清空输入
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            NxAdd = true;
            // The row itself is created only on save; until then the new ID lives only in
            // textBox1.
            textBox1.Text = operateDatabase.WorkerID();
            textBox2.Text = textBox3.Text = textBox4.Text = textBox5.Text = textBox6.Text = textBox7.Text = "";
            comboBox1.SelectedIndex = -1;
            textBox2.Focus();
        }

        /// <summary>
        /// 保存新增或修改的职员；修改时密码留空则不改密码
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            string NxName = textBox2.Text.Trim();
            short NxAge = 0;
            if (NxName == "")
            {
                MessageBox.Show("职员姓名不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Focus();
                return;
            }
            // Age is optional: blank stores DBNull, 35 stores 35, and text or a value outside the
            // short range, such as 40000, is refused.
            if (textBox3.Text.Trim() != "" && !short.TryParse(textBox3.Text.Trim(), out NxAge))
            {
                MessageBox.Show("年龄必须是数字", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox3.Focus();
                return;
            }
            // A new row stays detached until Rows.Add below, so a failed check leaves NxDt
            // unchanged.
            DataRow dr = NxAdd ? NxDt.NewRow() : NxFind(textBox1.Text);
            if (dr == null)
            {
                MessageBox.Show("请先新增或选择职员", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (!NxAdd && dr["WorkerName"].ToString() == "管理员" && NxName != "管理员")
            {
                MessageBox.Show("管理员不能改名", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Single quotes are doubled for the Select filter, so a'b becomes 'a''b'. A match on
            // the row being edited is allowed, while for a new, still detached row any match
            // counts as a duplicate.
            DataRow[] NxSame = NxDt.Select("WorkerName = '" + NxName.Replace("'", "''") + "'");
            if (NxSame.Length > 0 && NxSame[0] != dr)
            {
                MessageBox.Show("存在相同的职员姓名", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            dr["WorkerID"] = textBox1.Text;
            dr["WorkerName"] = NxName;
            dr["WorkerSex"] = comboBox1.Text;
            dr["WorkerAge"] = textBox3.Text.Trim() == "" ? (object)DBNull.Value : NxAge;
            dr["WorkerTel"] = textBox4.Text.Trim();
            dr["WorkerAddress"] = textBox5.Text.Trim();
            dr["MyRemark"] = textBox6.Text.Trim();
            // A new employee always gets a hash, of an empty password if the box is blank; an edit
            // changes the hash only when a password was typed.
            if (NxAdd || textBox7.Text != "")
            {
                dr["WorkerPsd"] = Encrypt.MD5.Hase(textBox7.Text);
            }
            if (NxAdd)
            {
                NxDt.Rows.Add(dr);
            }
            if (!DataBase.DataBase.UpdateDataTable("select * from T_JCZL_Worker", NxDt))
            {
                // RejectChanges removes the added row or restores the edited values, and NxAdd
                // stays set, so the user can correct the input and save again.
                NxDt.RejectChanges();
                MessageBox.Show("保存失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            journal.journal._journal((NxAdd ? "新增职员：" : "修改职员：") + NxName, GetSet.GetSet.UserName);
            // The ID is kept, and NxAdd is read above, before NxLoad, because rebinding can fire
            // SelectionChanged, which clears NxAdd and reloads textBox1 from another row.
            string NxID = textBox1.Text;
            NxLoad();
            foreach (DataGridViewRow dgvr in dataGridView1.Rows)
            {
                if (dgvr.Cells[0].Value.ToString() == NxID)
                {
                    // Setting CurrentCell reselects the saved employee, which refills the edit
                    // boxes through SelectionChanged.
                    dataGridView1.CurrentCell = dgvr.Cells[0];
                }
            }
        }

        /// <summary>
        /// 删除选中的职员和他的权限（T_User）；管理员不能删除
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            // During an unsaved add there is no stored row to delete.
            DataRow dr = NxAdd ? null : NxFind(textBox1.Text);
            if (dr == null)
            {
                MessageBox.Show("请选择要删除的职员", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            string NxName = dr["WorkerName"].ToString(), NxID = dr["WorkerID"].ToString();
            if (NxName == "管理员")
            {
                MessageBox.Show("管理员不能删除", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (MessageBox.Show("确定要删除职员“" + NxName + "”吗？", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
            {
                return;
            }
            // Delete only marks the row; UpdateDataTable sends the delete, and RejectChanges
            // restores the row if that fails.
            dr.Delete();
            if (!DataBase.DataBase.UpdateDataTable("select * from T_JCZL_Worker", NxDt))
            {
                NxDt.RejectChanges();
                MessageBox.Show("删除失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // 编号会再分给下一个新职员，所以他的权限行一并删除
            DataBase.DataBase.execnonsql("delete from T_User where WorkerID = ?", Convert.ToInt64(NxID));
            journal.journal._journal("删除职员：" + NxName, GetSet.GetSet.UserName);
            NxLoad();
        }

        /// <summary>
        /// 职员的权限
        /// </summary>
        private void button5_Click(object sender, EventArgs e)
        {
            用户权限 NxForm = new 用户权限();
            NxForm.ShowDialog();
            // A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            NxForm.Dispose();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 员工管理_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "员工管理", "  ");
            }
            catch { }
        }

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
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.Column3 = new DataGridViewTextBoxColumn();
            this.Column4 = new DataGridViewTextBoxColumn();
            this.Column5 = new DataGridViewTextBoxColumn();
            this.Column6 = new DataGridViewTextBoxColumn();
            this.Column7 = new DataGridViewTextBoxColumn();
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.label5 = new Label();
            this.label6 = new Label();
            this.label7 = new Label();
            this.label8 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.comboBox1 = new ComboBox();
            this.textBox3 = new TextBox();
            this.textBox4 = new TextBox();
            this.textBox5 = new TextBox();
            this.textBox6 = new TextBox();
            this.textBox7 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button5 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] {
            this.Column1, this.Column2, this.Column3, this.Column4, this.Column5, this.Column6, this.Column7});
            this.dataGridView1.Location = new Point(12, 40);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.RowTemplate.Height = 23;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(596, 200);
            this.dataGridView1.TabIndex = 0;
            this.dataGridView1.SelectionChanged += new EventHandler(this.dataGridView1_SelectionChanged);
            // 
            // Column1
            // 
            this.Column1.DataPropertyName = "WorkerID";
            this.Column1.HeaderText = "编号";
            this.Column1.Name = "Column1";
            this.Column1.Width = 60;
            // 
            // Column2
            // 
            this.Column2.DataPropertyName = "WorkerName";
            this.Column2.HeaderText = "姓名";
            this.Column2.Name = "Column2";
            this.Column2.Width = 80;
            // 
            // Column3
            // 
            this.Column3.DataPropertyName = "WorkerSex";
            this.Column3.HeaderText = "性别";
            this.Column3.Name = "Column3";
            this.Column3.Width = 45;
            // 
            // Column4
            // 
            this.Column4.DataPropertyName = "WorkerAge";
            this.Column4.HeaderText = "年龄";
            this.Column4.Name = "Column4";
            this.Column4.Width = 45;
            // 
            // Column5
            // 
            this.Column5.DataPropertyName = "WorkerTel";
            this.Column5.HeaderText = "电话";
            this.Column5.Name = "Column5";
            this.Column5.Width = 100;
            // 
            // Column6
            // 
            this.Column6.DataPropertyName = "WorkerAddress";
            this.Column6.HeaderText = "地址";
            this.Column6.Name = "Column6";
            this.Column6.Width = 140;
            // 
            // Column7
            // 
            this.Column7.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            this.Column7.DataPropertyName = "MyRemark";
            this.Column7.HeaderText = "备注";
            this.Column7.Name = "Column7";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 258);
            this.label1.Name = "label1";
            this.label1.Text = "编  号：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(65, 254);
            this.textBox1.Name = "textBox1";
            this.textBox1.ReadOnly = true;
            this.textBox1.Size = new Size(120, 21);
            this.textBox1.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(205, 258);
            this.label2.Name = "label2";
            this.label2.Text = "姓  名：";
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(258, 254);
            this.textBox2.MaxLength = 30;
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(140, 21);
            this.textBox2.TabIndex = 2;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.Location = new Point(418, 258);
            this.label3.Name = "label3";
            this.label3.Text = "性  别：";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Items.AddRange(new object[] { "男", "女" });
            this.comboBox1.Location = new Point(471, 254);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(137, 20);
            this.comboBox1.TabIndex = 3;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.BackColor = Color.Transparent;
            this.label4.Location = new Point(12, 290);
            this.label4.Name = "label4";
            this.label4.Text = "年  龄：";
            // 
            // textBox3
            // 
            this.textBox3.Location = new Point(65, 286);
            this.textBox3.Name = "textBox3";
            this.textBox3.Size = new Size(120, 21);
            this.textBox3.TabIndex = 4;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.BackColor = Color.Transparent;
            this.label5.Location = new Point(205, 290);
            this.label5.Name = "label5";
            this.label5.Text = "电  话：";
            // 
            // textBox4
            // 
            this.textBox4.Location = new Point(258, 286);
            this.textBox4.MaxLength = 50;
            this.textBox4.Name = "textBox4";
            this.textBox4.Size = new Size(140, 21);
            this.textBox4.TabIndex = 5;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.BackColor = Color.Transparent;
            this.label8.Location = new Point(418, 290);
            this.label8.Name = "label8";
            this.label8.Text = "密  码：";
            // 
            // textBox7
            // 
            this.textBox7.Location = new Point(471, 286);
            this.textBox7.Name = "textBox7";
            this.textBox7.PasswordChar = '*';
            this.textBox7.Size = new Size(137, 21);
            this.textBox7.TabIndex = 6;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.BackColor = Color.Transparent;
            this.label6.Location = new Point(12, 322);
            this.label6.Name = "label6";
            this.label6.Text = "地  址：";
            // 
            // textBox5
            // 
            this.textBox5.Location = new Point(65, 318);
            this.textBox5.MaxLength = 255;
            this.textBox5.Name = "textBox5";
            this.textBox5.Size = new Size(543, 21);
            this.textBox5.TabIndex = 7;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.BackColor = Color.Transparent;
            this.label7.Location = new Point(12, 354);
            this.label7.Name = "label7";
            this.label7.Text = "备  注：";
            // 
            // textBox6
            // 
            this.textBox6.Location = new Point(65, 350);
            this.textBox6.MaxLength = 255;
            this.textBox6.Name = "textBox6";
            this.textBox6.Size = new Size(543, 21);
            this.textBox6.TabIndex = 8;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(128, 386);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 9;
            this.button1.Text = "新 增";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(209, 386);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 10;
            this.button2.Text = "保 存";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(290, 386);
            this.button3.Name = "button3";
            this.button3.Size = new Size(75, 23);
            this.button3.TabIndex = 11;
            this.button3.Text = "删 除";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // button5
            // 
            this.button5.FlatStyle = FlatStyle.Flat;
            this.button5.Location = new Point(371, 386);
            this.button5.Name = "button5";
            this.button5.Size = new Size(75, 23);
            this.button5.TabIndex = 12;
            this.button5.Text = "权限设置";
            this.button5.Click += new EventHandler(this.button5_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(533, 386);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 13;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 员工管理
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(620, 422);
            this.ControlBox = false;
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textBox2);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textBox3);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.textBox4);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.textBox7);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.textBox5);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.textBox6);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button2);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.button5);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "员工管理";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "员工管理";
            this.Paint += new PaintEventHandler(this.员工管理_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
