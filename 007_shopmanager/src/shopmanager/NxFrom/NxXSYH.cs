/*
 * Queries each sale between the two picked dates, grouped by bill. For every bill it sums price
 * times quantity and the amount charged, then adds a computed discount column. Bills with no
 * discount are dropped before the columns are renamed and bound to the grid. The query runs once
 * from the constructor and again on each click of 查询.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 销售优惠：所选日期内每张销售单的原价合计、实收金额和优惠金额（原价合计 - 实收金额），只列有优惠的单子。
    /// </summary>
    public class NxXSYH : Form
    {
        private Label label1;
        private DataGridView dataGridView1;
        private DateTimePicker dateTimePicker1;
        private DateTimePicker dateTimePicker2;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxXSYH()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Moves the start date to the first day of the current month; for example, on the
            // 15th, AddDays(1 - 15) goes back 14 days.
            dateTimePicker1.Value = DateTime.Today.AddDays(1 - DateTime.Today.Day);
            // Runs the query at once, so the form opens showing this month up to today.
            button1_Click(null, null);
        }

        /// <summary>
        /// 查询
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            // The end date is pushed one day later and used with <, so every time on the end day
            // is included; picking 3-01 to 3-31 gives OpDate < 4-01 at 00:00.
            DateTime d1 = dateTimePicker1.Value.Date, d2 = dateTimePicker2.Value.Date.AddDays(1);
            DataTable dt = DataBase.DataBase.SelectDataTable("SELECT T_XiaoFei_M.M_ID, T_XiaoFei_M.OpDate, Sum(T_XiaoFei_D.OutPrice*T_XiaoFei_D.Sl) AS YJ, Sum(T_XiaoFei_D.TolMoney) AS SS"
                + " FROM T_XiaoFei_M INNER JOIN T_XiaoFei_D ON T_XiaoFei_M.M_ID = T_XiaoFei_D.M_ID"
                + " WHERE T_XiaoFei_M.OpDate>=? AND T_XiaoFei_M.OpDate<?"
                + " GROUP BY T_XiaoFei_M.M_ID, T_XiaoFei_M.OpDate ORDER BY T_XiaoFei_M.OpDate", d1, d2);
            dt.Columns.Add("YH", typeof(decimal));
            decimal NxSum = 0;
            foreach (DataRow dr in dt.Rows)
            {
                // The difference between the list total and the amount charged goes through
                // operateDatabase.NxXS before it is stored.
                dr["YH"] = operateDatabase.NxXS(Convert.ToDecimal(dr["YJ"]) - Convert.ToDecimal(dr["SS"]));
                // The sum is taken before the zero check, but deleted rows add zero, so the total
                // is unaffected.
                NxSum += (decimal)dr["YH"];
                if ((decimal)dr["YH"] == 0)
                {
                    dr.Delete();
                }
            }
            // Delete only marks rows during the loop; AcceptChanges removes them, so Rows.Count
            // then counts only discounted bills.
            dt.AcceptChanges();
            string[] NxHeader = { "销售单号", "日期", "原价合计", "实收金额", "优惠金额" };
            for (int i = 0; i < NxHeader.Length; i++)
            {
                // Renaming goes by position and relies on the query's column order M_ID, OpDate,
                // YJ, SS, with YH appended fifth.
                dt.Columns[i].ColumnName = NxHeader[i];
            }
            dataGridView1.DataSource = dt;
            label1.Text = "共" + dt.Rows.Count + "张销售单有优惠，优惠合计：" + NxSum + "元";
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void dataGridView1_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void NxXSYH_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "销售优惠", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.dataGridView1 = new DataGridView();
            this.dateTimePicker1 = new DateTimePicker();
            this.dateTimePicker2 = new DateTimePicker();
            this.button1 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 372);
            this.label1.Name = "label1";
            // 
            // dateTimePicker1, dateTimePicker2
            // 
            this.dateTimePicker1.Format = DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new Point(12, 36);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new Size(120, 21);
            this.dateTimePicker1.TabIndex = 2;
            this.dateTimePicker2.Format = DateTimePickerFormat.Short;
            this.dateTimePicker2.Location = new Point(140, 36);
            this.dateTimePicker2.Name = "dateTimePicker2";
            this.dateTimePicker2.Size = new Size(120, 21);
            this.dateTimePicker2.TabIndex = 3;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(268, 35);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 4;
            this.button1.Text = "查 询";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Location = new Point(12, 62);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(476, 300);
            this.dataGridView1.TabIndex = 0;
            this.dataGridView1.CellPainting += new DataGridViewCellPaintingEventHandler(this.dataGridView1_CellPainting);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(413, 372);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 1;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // NxXSYH
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(500, 406);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.dateTimePicker1);
            this.Controls.Add(this.dateTimePicker2);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "NxXSYH";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "销售优惠";
            this.Paint += new PaintEventHandler(this.NxXSYH_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
