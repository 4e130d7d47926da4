/*
 * Edits one product that is bound to a row of the caller's grid: the constructor copies that row
 * into the inputs and binds the spec grid to operateDatabase.DataBrak, and the category combo's
 * change event calls SetData. Saving passes the edited fields, together with the row's unchanged
 * InPrice, XSSL and OutPrice, to UPDATEJinhuo1. Only if that succeeds are the new values written
 * back into the bound row, so the caller's grid shows them without a reload.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 商品资料修改：商品编号（id）、名称、条码、类别、备注和商品的规格（T_JCZL_GOODPP 中 parentID 为商品的行，经
    /// operateDatabase.DataBrak）；价格和库存不在这里改（调价、进货）。保存后改动写回商品资料列表的这一行。
    /// </summary>
    public class 商品资料修改 : Form
    {
        /// <summary>
        /// The caller's bound DataRow. Its GoodsID is the key sent on save, and its visible fields
        /// are overwritten only after a successful save.
        /// </summary>
        private DataRow NxRow;
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private Label label5;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private TreeComboBox.TreeComboBox treeComboBox1;
        private TextBox textBox4;
        private DataGridView dataGridView1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 商品资料修改(string id, DataGridViewRow dgvr)
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxRow = ((DataRowView)dgvr.DataBoundItem).Row;
            textBox1.Text = id;
            textBox2.Text = NxRow["GoodName"].ToString();
            textBox3.Text = NxRow["GoodBarCode"].ToString();
            textBox4.Text = NxRow["MyRemark"].ToString();
            treeComboBox1.NxTV.Nodes.Add(NxTreeView.SetTreeNodeText());
            treeComboBox1.NxText = NxRow["MC"].ToString();
            treeComboBox1.NxTag = NxRow["SPLBID"].ToString();
            // SetData1 must run before the grid is bound, so that DataBrak already holds this
            // product's specs when it becomes the DataSource.
            operateDatabase.SetData1(NxRow["GoodsID"].ToString());
            dataGridView1.DataSource = operateDatabase.DataBrak;
        }

        /// <summary>
        /// 换了类别：规格改为新类别的规格
        /// </summary>
        private void treeComboBox1_NxValeEvent(object sender, TreeComboBox.ValeChangedEventArgs e)
        {
            operateDatabase.SetData(treeComboBox1);
        }

        private void button1_Click(object sender, EventArgs e)
        {
            if (textBox2.Text.Trim() == "")
            {
                MessageBox.Show("商品名称不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Focus();
                return;
            }
            // Commits a spec value still being typed in the grid's editable 取值 column, so it is
            // included in the save.
            dataGridView1.EndEdit();
            // Price and stock are sent back exactly as they were read from the row; only the code,
            // name, barcode, category and remark come from the inputs.
            if (!operateDatabase.UPDATEJinhuo1(NxRow["GoodsID"].ToString(), textBox1.Text.Trim(), NxRow["InPrice"].ToString(), NxRow["XSSL"].ToString(),
                textBox4.Text.Trim(), textBox2.Text.Trim(), treeComboBox1.NxTag.ToString(), NxRow["OutPrice"].ToString(), textBox3.Text.Trim()))
            {
                // On failure the bound row is left untouched and the form stays open for another
                // try.
                MessageBox.Show("保存失败", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            NxRow["GoodID"] = textBox1.Text.Trim();
            NxRow["GoodName"] = textBox2.Text.Trim();
            NxRow["GoodBarCode"] = textBox3.Text.Trim();
            NxRow["MyRemark"] = textBox4.Text.Trim();
            NxRow["MC"] = treeComboBox1.NxText;
            journal.journal._journal("修改了商品资料：" + textBox1.Text.Trim(), GetSet.GetSet.UserName);
            this.Close();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 商品资料修改_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "商品资料修改", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Lays out the five label/input pairs in rows 28 px apart; for example, the category box
        /// (i = 3) lands at y = 42 + 3 × 28 = 126. Only the MC column of the spec grid is made
        /// editable.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.label5 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.treeComboBox1 = new TreeComboBox.TreeComboBox();
            this.textBox4 = new TextBox();
            this.dataGridView1 = new DataGridView();
            this.button1 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1-5, textBox1-4, treeComboBox1: 一行一项
            // 
            Label[] NxLabel = { label1, label2, label3, label4, label5 };
            Control[] NxInput = { textBox1, textBox2, textBox3, treeComboBox1, textBox4 };
            string[] NxText = { "商品编号：", "商品名称：", "条形码：", "商品类别：", "备注：" };
            for (int i = 0; i < NxLabel.Length; i++)
            {
                NxLabel[i].AutoSize = true;
                NxLabel[i].BackColor = Color.Transparent;
                NxLabel[i].Location = new Point(12, 46 + i * 28);
                NxLabel[i].Name = "label" + (i + 1);
                NxLabel[i].Text = NxText[i];
                NxInput[i].Location = new Point(84, 42 + i * 28);
                NxInput[i].Size = new Size(200, 21);
                NxInput[i].TabIndex = i;
            }
            this.textBox1.Name = "textBox1";
            this.textBox2.Name = "textBox2";
            this.textBox3.Name = "textBox3";
            this.treeComboBox1.Name = "treeComboBox1";
            this.treeComboBox1.NxValeEvent += new TreeComboBox.ValeChangedEventHandler(this.treeComboBox1_NxValeEvent);
            this.textBox4.Name = "textBox4";
            // 
            // dataGridView1（规格）
            // 
            foreach (string[] c in new[] { new[] { "Title", "规格" }, new[] { "MC", "取值" }, new[] { "Column3", "可选值" } })
            {
                DataGridViewTextBoxColumn dc = new DataGridViewTextBoxColumn();
                dc.DataPropertyName = dc.Name = c[0];
                dc.HeaderText = c[1];
                dc.ReadOnly = c[0] != "MC";
                this.dataGridView1.Columns.Add(dc);
            }
            this.dataGridView1.AutoGenerateColumns = false;
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            this.dataGridView1.BackgroundColor = Color.White;
            this.dataGridView1.Location = new Point(296, 42);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.Size = new Size(260, 133);
            this.dataGridView1.TabIndex = 5;
            // 
            // button1 / button4
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(400, 188);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 6;
            this.button1.Text = "保 存";
            this.button1.Click += new EventHandler(this.button1_Click);
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(481, 188);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 7;
            this.button4.Text = "取 消";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 商品资料修改
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(568, 222);
            this.ControlBox = false;
            this.Controls.AddRange(NxLabel);
            this.Controls.AddRange(NxInput);
            this.Controls.AddRange(new Control[] { this.dataGridView1, this.button1, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "商品资料修改";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "商品资料修改";
            this.Paint += new PaintEventHandler(this.商品资料修改_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
