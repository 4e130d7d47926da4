/*
 * Edits T_JCZL_VipGrade in a grid bound to a DataTable loaded with NxSql. New rows get the next ID
 * from the TableNewRow handler, and edits and deletions stay in the DataTable until 保存. 保存 checks
 * every row, writes them in one UpdateDataTable call with the same NxSql, then reloads. A grade
 * still referenced by some member's CardGrade cannot be deleted.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 会员等级管理：T_JCZL_VipGrade 的等级名称 MC、会员折扣 VIpAigo（如 0.95 为九五折）和升到该级的最低积分 MinPoint，
    /// 在表格中直接增改，保存时检查；会员还在用的等级不能删除。
    /// </summary>
    public class 会员等级管理2 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private DataGridViewTextBoxColumn Column3;
        private Button button1;
        private Button button3;
        private Button button2;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        private DataTable NxDt;
        /// <summary>
        /// The same column list is used for loading and saving, so the update works on exactly the
        /// columns that were read.
        /// </summary>
        private const string NxSql = "select ID, MC, VIpAigo, MinPoint from T_JCZL_VipGrade";

        public 会员等级管理2()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            // Double buffering keeps the custom-drawn background from flickering on repaint.
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxLoad();
        }

        private void NxLoad()
        {
            NxDt = DataBase.DataBase.SelectDataTable(NxSql + " order by MinPoint");
            // Each reload creates a new DataTable, so the handler is attached to that one.
            NxDt.TableNewRow += NxDt_TableNewRow;
            dataGridView1.DataSource = NxDt;
        }

        /// <summary>
        /// 新等级的 ID 接在最大的后面
        /// </summary>
        private void NxDt_TableNewRow(object sender, DataTableNewRowEventArgs e)
        {
            // Deleted rows are skipped because reading their fields throws; IDs 1, 2 and 5 give 6,
            // and an empty table gives 1.
            int NxID = 0;
            foreach (DataRow dr in NxDt.Rows)
            {
                if (dr.RowState != DataRowState.Deleted)
                {
                    NxID = Math.Max(NxID, Convert.ToInt32(dr["ID"]));
                }
            }
            e.Row["ID"] = NxID + 1;
        }

        /// <summary>
        /// 保存：名称不能为空或重复，折扣在 0 到 1 之间，最低积分不小于 0
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            // Commits a cell still in edit mode so its value is checked and saved.
            dataGridView1.EndEdit();
            foreach (DataRow dr in NxDt.Rows)
            {
                if (dr.RowState == DataRowState.Deleted)
                {
                    continue;
                }
                string NxMC = dr["MC"].ToString().Trim(), NxMsg = null;
                decimal NxAigo, NxPoint;
                // Checks run in order and the first failing row aborts the whole save. Select
                // skips deleted rows but matches the row itself, so more than one match means a
                // duplicate; quotes are doubled for the filter. Discount must lie in (0, 1]: 0.95
                // passes, while 0 and 1.2 fail.
                if (NxMC == "")
                {
                    NxMsg = "等级名称不能为空";
                }
                else if (NxDt.Select("MC = '" + NxMC.Replace("'", "''") + "'").Length > 1)
                {
                    NxMsg = "等级名称“" + NxMC + "”重复";
                }
                else if (!decimal.TryParse(dr["VIpAigo"].ToString(), out NxAigo) || NxAigo <= 0 || NxAigo > 1)
                {
                    NxMsg = "“" + NxMC + "”的折扣必须在 0 到 1 之间";
                }
                else if (!decimal.TryParse(dr["MinPoint"].ToString(), out NxPoint) || NxPoint < 0)
                {
                    NxMsg = "“" + NxMC + "”的最低积分必须是不小于 0 的数字";
                }
                if (NxMsg != null)
                {
                    MessageBox.Show(NxMsg, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            if (!DataBase.DataBase.UpdateDataTable(NxSql, NxDt))
            {
                MessageBox.Show("保存失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            journal.journal._journal("修改了会员等级", GetSet.GetSet.UserName);
            // Reloading re-sorts by MinPoint and resets the row states after the write.
            NxLoad();
        }

        /// <summary>
        /// 删除选中的等级；还有会员是这个等级时不删
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            if (dataGridView1.CurrentRow == null || !(dataGridView1.CurrentRow.DataBoundItem is DataRowView))
            {
                return;
            }
            DataRow dr = ((DataRowView)dataGridView1.CurrentRow.DataBoundItem).Row;
            // A row added since the last load is not in the database yet, so the usage check is
            // skipped; Delete removes such a row outright, while other rows are only marked
            // deleted until 保存.
            if (dr.RowState != DataRowState.Added
                && DataBase.DataBase.SelectDataTable("select top 1 XH from T_JCZL_Vip where CardGrade = ?", Convert.ToInt64(dr["ID"])).Rows.Count > 0)
            {
                MessageBox.Show("还有会员是“" + dr["MC"] + "”，不能删除", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            dr.Delete();
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// 新增：在表里加一行新等级，光标放到它的名称上
        /// </summary>
        private void button4_Click(object sender, EventArgs e)
        {
            // NewRow raises TableNewRow, which fills ID before the row is added; the current cell
            // then moves to the name column of the last grid row.
            NxDt.Rows.Add(NxDt.NewRow());
            dataGridView1.CurrentCell = dataGridView1.Rows[dataGridView1.Rows.Count - 1].Cells[0];
        }

        private void 会员等级管理2_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Any drawing error is ignored so painting never throws.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "会员等级管理", "  ");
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

        /// <summary>
        /// AllowUserToAddRows and AllowUserToDeleteRows are off, so rows come and go only through
        /// 新增 and 删除; AutoGenerateColumns is off, so only MC, VIpAigo and MinPoint show and ID
        /// stays hidden.
        /// </summary>
        private void InitializeComponent()
        {
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.Column3 = new DataGridViewTextBoxColumn();
            this.button1 = new Button();
            this.button3 = new Button();
            this.button2 = new Button();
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
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] { this.Column1, this.Column2, this.Column3 });
            this.dataGridView1.Location = new Point(12, 40);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.RowTemplate.Height = 23;
            this.dataGridView1.Size = new Size(376, 200);
            this.dataGridView1.TabIndex = 0;
            // 
            // Column1
            // 
            this.Column1.DataPropertyName = "MC";
            this.Column1.HeaderText = "等级名称";
            this.Column1.Name = "Column1";
            this.Column1.Width = 130;
            // 
            // Column2
            // 
            this.Column2.DataPropertyName = "VIpAigo";
            this.Column2.HeaderText = "折扣";
            this.Column2.Name = "Column2";
            this.Column2.Width = 90;
            // 
            // Column3
            // 
            this.Column3.DataPropertyName = "MinPoint";
            this.Column3.HeaderText = "最低积分";
            this.Column3.Name = "Column3";
            this.Column3.Width = 100;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(151, 252);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "保 存";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(232, 252);
            this.button3.Name = "button3";
            this.button3.Size = new Size(75, 23);
            this.button3.TabIndex = 2;
            this.button3.Text = "删 除";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(313, 252);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 3;
            this.button2.Text = "关 闭";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(70, 252);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 4;
            this.button4.Text = "新 增";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 会员等级管理2
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(400, 288);
            this.ControlBox = false;
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.button2);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "会员等级管理2";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "会员等级管理";
            this.Paint += new PaintEventHandler(this.会员等级管理2_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
