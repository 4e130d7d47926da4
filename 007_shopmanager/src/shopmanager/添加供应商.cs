/*
 * Lists suppliers in a read-only grid and edits them through seven text boxes that mirror the
 * selected row. Selecting a row copies its columns into the boxes. Add inserts the box values as a
 * new supplier and reloads. Edit writes the boxes back into the selected DataRow and saves the
 * table. Delete removes the row, saves and reloads. NxDt is the one table shared by the grid and
 * every save, so each save passes the same query NxSql it was loaded with.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 供应商（T_JCZL_GHS）：新增（operateDatabase.InsertJCZL_GHS）、修改和删除；quanxian 为当前职员 ID。
    /// </summary>
    public class 添加供应商 : Form
    {
        private string quanxian;
        private DataTable NxDt;
        private const string NxSql = "select * from T_JCZL_GHS";
        /// <summary>
        /// Column names in box order: NxBox[i] shows and edits NxColumns[i], and the grid columns
        /// are built from this same array, so the three must stay in step.
        /// </summary>
        static readonly string[] NxColumns = { "MC", "LXR", "LXDH", "DZ", "email", "ACount", "MyRemark" };
        private DataGridView dataGridView1;
        private Label[] NxLabel = new Label[7];
        private TextBox[] NxBox = new TextBox[7];
        private Button button1;
        private Button button2;
        private Button button3;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 添加供应商(string quanxian)
        {
            this.quanxian = quanxian;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Must follow InitializeComponent, because binding the grid fires SelectionChanged,
            // which writes into the boxes created there.
            NxLoad();
        }

        private void NxLoad()
        {
            // Replaces NxDt with a fresh copy; rebinding the grid fires SelectionChanged, which
            // refills the boxes from the new current row.
            NxDt = DataBase.DataBase.SelectDataTable(NxSql);
            dataGridView1.DataSource = NxDt;
        }

        private DataRow NxSelected()
        {
            // Grid rows are bound to DataRowViews of NxDt, so the DataRow returned is NxDt's own
            // and edits to it land in NxDt; the result is null when the grid has no current row.
            return dataGridView1.CurrentRow == null ? null : ((DataRowView)dataGridView1.CurrentRow.DataBoundItem).Row;
        }

        private void dataGridView1_SelectionChanged(object sender, EventArgs e)
        {
            DataRow dr = NxSelected();
            // Testing dr != null in the loop condition ends the loop at once when nothing is
            // selected, so the boxes keep their text.
            for (int i = 0; dr != null && i < NxColumns.Length; i++)
            {
                NxBox[i].Text = dr[NxColumns[i]].ToString();
            }
        }

        private bool NxCheck()
        {
            // Only the name is required; the other six fields may be empty.
            if (NxBox[0].Text.Trim() == "")
            {
                MessageBox.Show("供应商名称不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                NxBox[0].Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// 新增：输入框中的供应商
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            if (!NxCheck())
            {
                return;
            }
            // InsertJCZL_GHS 按列 MC,DZ,LXR,LXDH,email,ACount,MyRemark 的顺序写入
            if (operateDatabase.InsertJCZL_GHS(NxBox[0].Text.Trim(), NxBox[3].Text.Trim(), NxBox[1].Text.Trim(), NxBox[2].Text.Trim(),
                NxBox[4].Text.Trim(), NxBox[5].Text.Trim(), NxBox[6].Text.Trim()))
            {
                journal.journal._journal("新增供应商：" + NxBox[0].Text.Trim(), GetSet.GetSet.UserName);
                NxLoad();
            }
        }

        /// <summary>
        /// 修改选中的供应商
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            DataRow dr = NxSelected();
            if (dr == null || !NxCheck())
            {
                return;
            }
            for (int i = 0; i < NxColumns.Length; i++)
            {
                // Every column is overwritten from its trimmed box, so an empty box stores an
                // empty string rather than keeping the old value.
                dr[NxColumns[i]] = NxBox[i].Text.Trim();
            }
            DataBase.DataBase.UpdateDataTable(NxSql, NxDt);
        }

        /// <summary>
        /// 删除选中的供应商
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            DataRow dr = NxSelected();
            if (dr != null && MessageBox.Show("一旦删除将不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) == DialogResult.OK)
            {
                // Logged before Delete, because the current values of a deleted DataRow can no
                // longer be read.
                journal.journal._journal("删除供应商：" + dr["MC"], GetSet.GetSet.UserName);
                dr.Delete();
                // Delete only marks the row; this update sends the deletion to the database, and
                // NxLoad then binds a fresh table.
                DataBase.DataBase.UpdateDataTable(NxSql, NxDt);
                NxLoad();
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 添加供应商_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // BackColor takes the colour Print returns; any exception from drawing is dropped,
                // leaving the colour as it was.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "供应商", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Builds the grid columns from NxColumns, with headers from a parallel array;
        /// AutoGenerateColumns is off, so only these seven show even though select * returns more.
        /// It then lays out the labels and boxes in two columns: index i goes to column i % 2 (290
        /// px apart) and row i / 2 (28 px apart), so box 5 lands at x 362, y 308.
        /// </summary>
        private void InitializeComponent()
        {
            this.dataGridView1 = new DataGridView();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            string[] NxHeader = { "名称", "联系人", "电话", "地址", "Email", "账户", "备注" };
            for (int i = 0; i < NxColumns.Length; i++)
            {
                DataGridViewTextBoxColumn dc = new DataGridViewTextBoxColumn();
                dc.DataPropertyName = dc.Name = NxColumns[i];
                dc.HeaderText = NxHeader[i];
                this.dataGridView1.Columns.Add(dc);
            }
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Location = new Point(12, 42);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(576, 200);
            this.dataGridView1.TabIndex = 0;
            this.dataGridView1.SelectionChanged += new EventHandler(this.dataGridView1_SelectionChanged);
            // 
            // 输入框：两列
            // 
            string[] NxText = { "名称：", "联系人：", "电话：", "地址：", "Email：", "账户：", "备注：" };
            for (int i = 0; i < NxText.Length; i++)
            {
                NxLabel[i] = new Label();
                NxLabel[i].AutoSize = true;
                NxLabel[i].BackColor = Color.Transparent;
                NxLabel[i].Location = new Point(12 + (i % 2) * 290, 256 + (i / 2) * 28);
                NxLabel[i].Name = "label" + (i + 1);
                NxLabel[i].Text = NxText[i];
                NxBox[i] = new TextBox();
                NxBox[i].Location = new Point(72 + (i % 2) * 290, 252 + (i / 2) * 28);
                NxBox[i].Name = "textBox" + (i + 1);
                NxBox[i].Size = new Size(210, 21);
                NxBox[i].TabIndex = i + 1;
            }
            Button[] NxButton = { button1, button2, button3, button4 };
            string[] NxButtonText = { "新 增", "修 改", "删 除", "关 闭" };
            EventHandler[] NxClick = { button1_Click, button2_Click, button3_Click, button4_Click };
            for (int i = 0; i < NxButton.Length; i++)
            {
                NxButton[i].FlatStyle = FlatStyle.Flat;
                NxButton[i].Location = new Point(270 + i * 81, 370);
                NxButton[i].Name = "button" + (i + 1);
                NxButton[i].Size = new Size(75, 23);
                NxButton[i].TabIndex = 8 + i;
                NxButton[i].Text = NxButtonText[i];
                NxButton[i].Click += NxClick[i];
            }
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(600, 404);
            this.ControlBox = false;
            this.Controls.Add(this.dataGridView1);
            this.Controls.AddRange(NxLabel);
            this.Controls.AddRange(NxBox);
            this.Controls.AddRange(NxButton);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "添加供应商";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "供应商";
            this.Paint += new PaintEventHandler(this.添加供应商_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
