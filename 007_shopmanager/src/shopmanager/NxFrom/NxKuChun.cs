/*
 * Low-stock window. It queries T_JCZL_Goods for goods whose KCSL+XSSL is at or below GetSet.Alarm
 * and renames the four result columns to display headers. It binds them to a read-only grid and
 * shows the threshold and row count in label1. Grid cell painting is delegated to
 * operateDatabase.CellPainting.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 库存预警：库存（KCSL+XSSL，与当前库存页面相同）不高于报警数量（GetSet.Alarm）的商品。
    /// </summary>
    public class NxKuChun : Form
    {
        private Label label1;
        private DataGridView dataGridView1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxKuChun()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // The threshold goes into the query as the ? parameter, not joined into the SQL text,
            // and the same decimal is shown in label1.
            decimal NxAlarm = Convert.ToDecimal(GetSet.GetSet.Alarm);
            DataTable dt = DataBase.DataBase.SelectDataTable("select GoodID,GoodName,GoodBarCode,KCSL+XSSL as KC from T_JCZL_Goods where KCSL+XSSL<=? order by GoodID", NxAlarm);
            string[] NxHeader = { "商品编号", "商品名称", "条码", "库存" };
            // Headers are matched by position to the four SELECT columns, so any change to the
            // column list needs NxHeader changed in the same order.
            for (int i = 0; i < NxHeader.Length; i++)
            {
                dt.Columns[i].ColumnName = NxHeader[i];
            }
            dataGridView1.DataSource = dt;
            // For example, an Alarm of 5 with three matching goods gives 库存不高于5的商品：3种, and a count
            // of zero still shows the label.
            label1.Text = "库存不高于" + NxAlarm + "的商品：" + dt.Rows.Count + "种";
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void dataGridView1_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }

        private void NxKuChun_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "库存预警", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.dataGridView1 = new DataGridView();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 42);
            this.label1.Name = "label1";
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
            // NxKuChun
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(500, 406);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "NxKuChun";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "库存预警";
            this.Paint += new PaintEventHandler(this.NxKuChun_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
