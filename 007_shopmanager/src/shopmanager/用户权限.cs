/*
 * Edits one worker's permission flags, which are stored in T_User as one row per item and keyed by
 * QX_Header and QX_State. Picking a worker reloads that worker's rows into NxDt and lists every
 * item from the two static tables with a checkbox. Saving walks the grid, updates the matching
 * rows or adds the missing ones, and writes NxDt back. Each grid row's Tag carries its item's key,
 * so save finds the row again without relying on grid order.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 用户权限：职员（管理员以外）的权限，存于 T_User，每项一行，登录时由 LoadQX.QX 读取：
    /// 左侧菜单的图片（QX_State 为 true，QX_Header 是图片的名称）和特别权限 QX_JG、QX_ZK、QX_NxXS（也是 true），
    /// 页面上的图片按钮（QX_State 为 false）。QX 为 true 时可以使用。没有记录的项显示为可以使用。
    /// </summary>
    public class 用户权限 : Form
    {
        /// <summary>
        /// 左侧菜单的图片和特别权限（QX_State true）：名称:说明
        /// </summary>
        static readonly string[] NxPictureQX = { "QX_SPXS:销售管理-商品销售", "QX_XSTH:销售管理-销售退货", "QX_MRMX:销售管理-每日明细",
            "pictureBox30:销售管理-换货", "QX_HYZL:会员管理-会员资料", "QX_LPZS:会员管理-礼品赠送", "QX_CXSX:会员管理-促销短信",
            "pictureBox29:会员管理-短信购买", "QX_SPZL:库存管理-商品资料", "QX_CGJH:库存管理-采购进货", "pictureBox34:库存管理-采购退货",
            "QX_DQKC:库存管理-当前库存", "QX_KCYD:库存管理-库存异动", "pictureBox31:库存管理-新增类别", "pictureBox32:库存管理-供应商",
            "pictureBox15:统计查询-商品销售排行", "pictureBox13:统计查询-商品退货排行", "pictureBox14:统计查询-会员消费排行",
            "pictureBox16:统计查询-员工业绩排行", "pictureBox17:统计查询-日销售统计", "pictureBox18:统计查询-月销售统计",
            "pictureBox19:统计查询-年销售统计", "pictureBox25:系统设置-基本设定", "pictureBox20:系统设置-员工管理",
            "pictureBox21:系统设置-收支管理", "pictureBox24:系统设置-备份及还原", "pictureBox33:系统设置-运行日志",
            "pictureBox35:其他-留言板", "pictureBox1:其他-pictureBox1", "QX_SJ:其他-QX_SJ",
            "QX_JG:销售-修改价格", "QX_ZK:销售-修改折扣", "QX_NxXS:销售-设置增减" };

        /// <summary>
        /// 页面上的图片按钮（QX_State false）：名称:说明
        /// </summary>
        static readonly string[] NxButtonQX = { "imageButton71:首页-切换用户", "imageButton67:首页-官方网站", "imageButton10:商品销售-结账",
            "imageButton68:商品销售-重置会员", "imageButton53:每日明细-操作", "imageButton66:会员资料-会员等级", "imageButton39:商品资料-调价",
            "imageButton70:采购进货-补录修改", "imageButton40:采购退货-查询", "imageButton72:采购退货-采购退货", "imageButton69:采购退货-打印导出" };

        private System.ComponentModel.IContainer components = null;
        private Label label1;
        private ComboBox comboBox1;
        private DataGridView dataGridView1;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewCheckBoxColumn Column2;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        private DataTable NxDt;

        public 用户权限()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            comboBox1.DataSource = operateDatabase.WorkerDt();
            comboBox1.DisplayMember = "WorkerName";
            comboBox1.ValueMember = "WorkerID";
            // Subscribed only after DisplayMember and ValueMember are set; before that,
            // SelectedValue could be the row item rather than a worker ID, and Convert.ToInt64 in
            // NxLoad would fail.
            comboBox1.SelectedValueChanged += new EventHandler(this.comboBox1_SelectedValueChanged);
            NxLoad();
        }

        /// <summary>
        /// 读入所选职员的权限行，列出每一项
        /// </summary>
        private void NxLoad()
        {
            // Cleared first, so an empty worker list leaves an empty grid.
            dataGridView1.Rows.Clear();
            if (comboBox1.SelectedValue == null)
            {
                // A null NxDt is what save checks to refuse when no worker is selected.
                NxDt = null;
                return;
            }
            NxDt = DataBase.DataBase.SelectDataTable("select * from T_User where WorkerID = ?", Convert.ToInt64(comboBox1.SelectedValue));
            NxAddRows(NxPictureQX, true);
            NxAddRows(NxButtonQX, false);
        }

        private void NxAddRows(string[] NxQX, bool NxState)
        {
            foreach (string s in NxQX)
            {
                string[] NxKey = s.Split(':');
                DataRow dr = NxFind(NxKey[0], NxState);
                // An item with no stored row shows as allowed, so a worker with no T_User rows
                // sees every box ticked.
                int i = dataGridView1.Rows.Add(NxKey[1], dr == null || (bool)dr["QX"]);
                // The Tag is the entry plus ":True" or ":False", giving save the header, the
                // description and the state in three parts.
                dataGridView1.Rows[i].Tag = s + ":" + NxState;
            }
        }

        private DataRow NxFind(string NxHeader, bool NxState)
        {
            foreach (DataRow dr in NxDt.Rows)
            {
                // The stored header is trimmed before comparing, and the first matching row wins.
                if (dr["QX_Header"].ToString().Trim() == NxHeader && (bool)dr["QX_State"] == NxState)
                {
                    return dr;
                }
            }
            return null;
        }

        private void comboBox1_SelectedValueChanged(object sender, EventArgs e)
        {
            NxLoad();
        }

        /// <summary>
        /// 保存：已有的行改 QX，没有的添加
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            if (NxDt == null)
            {
                MessageBox.Show("请选择职员", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // EndEdit commits a checkbox still in edit mode, so the last click is included in
            // Cells[1].Value.
            dataGridView1.EndEdit();
            foreach (DataGridViewRow dgvr in dataGridView1.Rows)
            {
                string[] NxKey = dgvr.Tag.ToString().Split(':');
                bool NxState = Convert.ToBoolean(NxKey[2]);
                DataRow dr = NxFind(NxKey[0], NxState);
                if (dr == null)
                {
                    // A missing item gets a new row carrying the worker, the key and the
                    // description, so a later load finds it.
                    dr = NxDt.NewRow();
                    dr["WorkerID"] = Convert.ToInt64(comboBox1.SelectedValue);
                    dr["QX_Header"] = NxKey[0];
                    dr["QX_State"] = NxState;
                    dr["QX_ShuoMing"] = NxKey[1];
                    NxDt.Rows.Add(dr);
                }
                // A null cell value converts to false.
                dr["QX"] = Convert.ToBoolean(dgvr.Cells[1].Value);
            }
            // One update sends both the changed and the added rows; on failure the reload discards
            // the unsaved ticks.
            if (!DataBase.DataBase.UpdateDataTable("select * from T_User", NxDt))
            {
                MessageBox.Show("保存失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                NxLoad();
                return;
            }
            journal.journal._journal("修改权限：" + comboBox1.Text, GetSet.GetSet.UserName);
            // Reloading makes NxDt match the stored rows, including the ones just added.
            NxLoad();
            MessageBox.Show("保存成功，职员下次登录时生效", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 用户权限_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "用户与权限", "  ");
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
            this.label1 = new Label();
            this.comboBox1 = new ComboBox();
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewCheckBoxColumn();
            this.button1 = new Button();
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
            this.label1.Text = "职  员：";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Location = new Point(65, 40);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(150, 20);
            this.comboBox1.TabIndex = 0;
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] { this.Column1, this.Column2 });
            this.dataGridView1.Location = new Point(12, 70);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.RowTemplate.Height = 23;
            this.dataGridView1.Size = new Size(336, 330);
            this.dataGridView1.TabIndex = 1;
            // 
            // Column1
            // 
            this.Column1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            this.Column1.HeaderText = "权限";
            this.Column1.Name = "Column1";
            this.Column1.ReadOnly = true;
            // 
            // Column2
            // 
            this.Column2.HeaderText = "允许";
            this.Column2.Name = "Column2";
            this.Column2.Width = 60;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(192, 412);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "保 存";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(273, 412);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 3;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 用户权限
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(360, 447);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "用户权限";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "用户与权限";
            this.Paint += new PaintEventHandler(this.用户权限_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
