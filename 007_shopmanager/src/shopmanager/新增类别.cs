/*
 * A dialog that edits the category tree and the spec rows stored for each category. The
 * constructor builds the tree from NxTreeView.SetTreeNodeText and selects the root node. Every
 * selection goes through treeView1_AfterSelect, which loads that node's name and specs. Adding,
 * renaming and deleting a category call operateDatabase and change the tree only when the call
 * returns true. Spec edits in the grid set the static flag bo. button4_Click writes the grid back
 * and clears the flag. Selecting another node also clears it, and reloading the grid discards any
 * unsaved edits.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 新增类别：在选中的类别下添加类别（T_JCZL_SPLB），修改名称、删除类别；类别的规格（T_JCZL_GOODPP 中 SPLB_ID 为类别的行，
    /// Title 规格名称、MC 可选值），新增商品时按类别带出。bo：规格表有改动（operateDatabase.yesornoshuju 设置），保存后复位。
    /// </summary>
    public class 新增类别 : Form
    {
        /// <summary>
        /// Static, so every instance shares one flag. It is set by each finished cell edit and
        /// cleared by the constructor, by a node selection and by a successful save.
        /// </summary>
        public static bool bo;
        private TreeView treeView1;
        private Label label1;
        private TextBox textBox1;
        private Button button1;
        private Button button2;
        private Button button3;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private Button button4;
        private Button button5;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 新增类别()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            bo = false;
            treeView1.Nodes.Add(NxTreeView.SetTreeNodeText());
            treeView1.ExpandAll();
            // Selecting the root leads to AfterSelect, which fills the name box and spec grid for
            // it.
            treeView1.SelectedNode = treeView1.Nodes[0];
        }

        /// <summary>
        /// 选中类别：名称放入输入框，读出它的规格
        /// </summary>
        private void treeView1_AfterSelect(object sender, TreeViewEventArgs e)
        {
            textBox1.Text = e.Node.Text;
            dataGridView1.Rows.Clear();
            // Each node's Tag holds its category ID and is converted to Int32 for the parameter,
            // so a non-numeric Tag throws here. The grid is cleared first so rows from the
            // previous category don't pile up.
            foreach (DataRow dr in DataBase.DataBase.SelectDataTable("select Title,MC from T_JCZL_GOODPP where SPLB_ID = ?", Convert.ToInt32(e.Node.Tag)).Rows)
            {
                dataGridView1.Rows.Add(dr["Title"], dr["MC"]);
            }
            // Reloading has replaced any unsaved grid edits, so the flag no longer applies.
            bo = false;
        }

        /// <summary>
        /// 添加：在选中的类别下
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            TreeNode tn = treeView1.SelectedNode;
            if (textBox1.Text.Trim() == "")
            {
                MessageBox.Show("类别名称不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The selected node's Tag is passed as the parent ID of the new category.
            if (!operateDatabase.InsertT_JCZL_SPLB(tn.Tag.ToString(), textBox1.Text.Trim()))
            {
                MessageBox.Show("添加失败", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            TreeNode NxNew = new TreeNode(textBox1.Text.Trim());
            // The new node's Tag is taken from the ID column of GetFenleid's first row. Later
            // renames, deletes and spec saves address that ID.
            NxNew.Tag = operateDatabase.GetFenleid().Rows[0]["ID"].ToString();
            tn.Nodes.Add(NxNew);
            tn.Expand();
            // Selecting the new node runs AfterSelect for it, which reloads the grid under its ID.
            treeView1.SelectedNode = NxNew;
            journal.journal._journal("新增类别：" + NxNew.Text, GetSet.GetSet.UserName);
        }

        /// <summary>
        /// 修改选中类别的名称
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            TreeNode tn = treeView1.SelectedNode;
            if (textBox1.Text.Trim() == "")
            {
                MessageBox.Show("类别名称不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The tree text changes only when the update succeeds; a failure shows no message.
            if (operateDatabase.SetJieDian(tn.Tag.ToString(), textBox1.Text.Trim()))
            {
                tn.Text = textBox1.Text.Trim();
            }
        }

        /// <summary>
        /// 删除选中类别（所有分类除外）
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            TreeNode tn = treeView1.SelectedNode;
            // The root node has no parent and is refused.
            if (tn.Parent == null)
            {
                MessageBox.Show("不能删除" + tn.Text, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The && short-circuits, so the delete runs only after the user presses OK. tn.Remove
            // drops the node and its children from the tree.
            if (MessageBox.Show("一旦删除将不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) == DialogResult.OK
                && operateDatabase.DeleteJieDian(tn.Tag.ToString()))
            {
                tn.Remove();
            }
        }

        private void dataGridView1_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            if (e.ColumnIndex == 0)
            {
                // 编辑结束之后再查重（查到相同规格时删去这一行）
                DataGridViewRow dgvr = dataGridView1.Rows[e.RowIndex];
                // The row object is captured rather than its index. The check is queued with
                // BeginInvoke so it runs after this handler returns and the grid has left edit
                // mode.
                this.BeginInvoke(new MethodInvoker(delegate { operateDatabase.yesornoshuju(dataGridView1, dgvr); }));
            }
            bo = true;
        }

        /// <summary>
        /// 保存选中类别的规格
        /// </summary>
        private void button4_Click(object sender, EventArgs e)
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("Title");
            dt.Columns.Add("MC");
            foreach (DataGridViewRow dgvr in dataGridView1.Rows)
            {
                // Skips the blank placeholder row the grid keeps for user input.
                if (!dgvr.IsNewRow)
                {
                    // Convert.ToString turns an empty (null) cell into an empty string.
                    dt.Rows.Add(Convert.ToString(dgvr.Cells[0].Value), Convert.ToString(dgvr.Cells[1].Value));
                }
            }
            // The whole grid is sent for the selected category's ID. The flag is cleared only when
            // the save returns true.
            if (operateDatabase.savebeizhu(treeView1.SelectedNode.Tag.ToString(), dt))
            {
                bo = false;
                MessageBox.Show("保存成功", "提示", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
        }

        private void button5_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 新增类别_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Any exception from skin painting is swallowed, leaving the previous BackColor.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "新增类别", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.treeView1 = new TreeView();
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.button4 = new Button();
            this.button5 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // treeView1
            // 
            this.treeView1.HideSelection = false;
            this.treeView1.Location = new Point(12, 42);
            this.treeView1.Name = "treeView1";
            this.treeView1.Size = new Size(180, 330);
            this.treeView1.TabIndex = 0;
            this.treeView1.AfterSelect += new TreeViewEventHandler(this.treeView1_AfterSelect);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(204, 46);
            this.label1.Name = "label1";
            this.label1.Text = "类别名称：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(270, 42);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(150, 21);
            this.textBox1.TabIndex = 1;
            // 
            // button1 / button2 / button3
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(206, 72);
            this.button1.Name = "button1";
            this.button1.Size = new Size(70, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "添加下级";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(282, 72);
            this.button2.Name = "button2";
            this.button2.Size = new Size(70, 23);
            this.button2.TabIndex = 3;
            this.button2.Text = "修改名称";
            this.button2.Click += new EventHandler(this.button2_Click);
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(358, 72);
            this.button3.Name = "button3";
            this.button3.Size = new Size(62, 23);
            this.button3.TabIndex = 4;
            this.button3.Text = "删除";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // dataGridView1
            // 
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] { this.Column1, this.Column2 });
            this.dataGridView1.Location = new Point(206, 104);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.Size = new Size(214, 238);
            this.dataGridView1.TabIndex = 5;
            this.dataGridView1.CellEndEdit += new DataGridViewCellEventHandler(this.dataGridView1_CellEndEdit);
            this.Column1.HeaderText = "规格";
            this.Column1.Name = "Column1";
            this.Column2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            this.Column2.HeaderText = "可选值";
            this.Column2.Name = "Column2";
            // 
            // button4 / button5
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(206, 349);
            this.button4.Name = "button4";
            this.button4.Size = new Size(90, 23);
            this.button4.TabIndex = 6;
            this.button4.Text = "保存规格";
            this.button4.Click += new EventHandler(this.button4_Click);
            this.button5.FlatStyle = FlatStyle.Flat;
            this.button5.Location = new Point(345, 349);
            this.button5.Name = "button5";
            this.button5.Size = new Size(75, 23);
            this.button5.TabIndex = 7;
            this.button5.Text = "关 闭";
            this.button5.Click += new EventHandler(this.button5_Click);
            // 
            // 新增类别
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(432, 384);
            this.ControlBox = false;
            this.Controls.AddRange(new Control[] { this.treeView1, this.label1, this.textBox1, this.button1, this.button2, this.button3,
                this.dataGridView1, this.button4, this.button5 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "新增类别";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "新增类别";
            this.Paint += new PaintEventHandler(this.新增类别_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
