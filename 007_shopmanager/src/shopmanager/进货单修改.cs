/*
 * Edits one purchase line or records a new purchase batch. The constructor loads the supplier list
 * with a blank ID 0 row on top, then the category tree, then the shared spec table
 * operateDatabase.DataBrak into the grid. With no row given, it disables 修改 and runs button3_Click
 * to propose a fresh goods code; otherwise it copies the row's fields in and loads that goods'
 * specs. Both save buttons run NxCheck first, then call an operateDatabase write and pass the
 * result to NxSaved, which journals and closes only on success.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 进货单修改（采购进货的“补录修改”）：打开时填入选中的进货行（“进货”打开时不带行，只能补录）。“修改”改这一行（operateDatabase.UPDATEJinhuo，库存随数量差增减，
    /// 库存不够减时不改）；“补录”按输入记一笔新的进货批次（批次号 JH_PC）：商品编号已有的商品加库存（insertJinhuo1），
    /// 没有的新建商品（insertJinhuo，带拼音）；“新商品”给出下一个商品编号并清空商品资料。规格经 operateDatabase.DataBrak。
    /// </summary>
    public class 进货单修改 : Form
    {
        /// <summary>
        /// This is the row handed in by the caller. Null means add-only mode: NxRow stays null and
        /// button1 is disabled, so button1_Click never reads a null NxRow.
        /// </summary>
        private DataGridViewRow NxDgvr;
        private DataRow NxRow;
        private Label[] NxLabel = new Label[10];
        private Label label11;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private TreeComboBox.TreeComboBox treeComboBox1;
        private ComboBox comboBox1;
        private TextBox textBox4;
        private TextBox textBox5;
        private TextBox textBox6;
        private DateTimePicker dateTimePicker1;
        private TextBox textBox7;
        private DataGridView dataGridView1;
        private Button button1;
        private Button button2;
        private Button button3;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 进货单修改(DataGridViewRow dgvr)
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxDgvr = dgvr;
            DataTable ghs = DataBase.DataBase.SelectDataTable("select ID,MC from T_JCZL_GHS");
            DataRow none = ghs.NewRow();
            none["ID"] = 0;
            none["MC"] = "";
            // The blank first row with ID 0 keeps SelectedValue non-null when no supplier is
            // chosen, since both saves call SelectedValue.ToString().
            ghs.Rows.InsertAt(none, 0);
            comboBox1.DataSource = ghs;
            comboBox1.DisplayMember = "MC";
            comboBox1.ValueMember = "ID";
            treeComboBox1.NxTV.Nodes.Add(NxTreeView.SetTreeNodeText());
            // Bound to the shared operateDatabase.DataBrak table rather than a local copy; SetData
            // and SetData1 are the calls this form makes when the category or the goods changes.
            dataGridView1.DataSource = operateDatabase.DataBrak;
            if (dgvr == null)
            {
                // 进货（不带进货行）：只能补录新的批次，商品编号先给下一个
                button1.Enabled = false;
                label11.Text = "批次：新";
                treeComboBox1.NxText = treeComboBox1.NxTV.Nodes[0].Text;
                treeComboBox1.NxTag = treeComboBox1.NxTV.Nodes[0].Tag;
                // Defaults to the tree's root category, then button3_Click proposes the next goods
                // code and loads that category's specs.
                button3_Click(null, null);
                return;
            }
            // Assumes the caller's grid is bound to a DataView, so that DataBoundItem is a
            // DataRowView.
            NxRow = ((DataRowView)dgvr.DataBoundItem).Row;
            label11.Text = "批次：" + NxRow["PCBH"];
            textBox1.Text = NxRow["GoodID"].ToString();
            textBox2.Text = NxRow["GoodName"].ToString();
            textBox3.Text = NxRow["GoodBarCode"].ToString();
            treeComboBox1.NxText = NxRow["SPLBMC"].ToString();
            treeComboBox1.NxTag = NxRow["SPLBID"].ToString();
            // A missing supplier maps to 0, which is the blank row added above.
            comboBox1.SelectedValue = NxRow["GHSID"] == DBNull.Value ? 0 : Convert.ToInt32(NxRow["GHSID"]);
            textBox4.Text = NxRow["DJ"].ToString();
            textBox5.Text = NxRow["ShouJia"].ToString();
            textBox6.Text = NxRow["SL"].ToString();
            dateTimePicker1.Value = Convert.ToDateTime(NxRow["rq"]);
            textBox7.Text = NxRow["MyRemark"].ToString();
            // Loads the specs for the row's goods; a null goods ID is sent as "0".
            operateDatabase.SetData1(NxRow["GoodsID"] == DBNull.Value ? "0" : NxRow["GoodsID"].ToString());
        }

        private void treeComboBox1_NxValeEvent(object sender, TreeComboBox.ValeChangedEventArgs e)
        {
            operateDatabase.SetData(treeComboBox1);
        }

        /// <summary>
        /// 商品名称和进货数量必须填写
        /// </summary>
        private bool NxCheck()
        {
            decimal sl;
            if (textBox2.Text.Trim() == "")
            {
                MessageBox.Show("商品名称不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Focus();
                return false;
            }
            // The quantity must parse as a decimal above zero, so "0", "-2" or "abc" all stop
            // here; the price fields are not checked.
            if (!decimal.TryParse(textBox6.Text.Trim(), out sl) || sl <= 0)
            {
                MessageBox.Show("请输入进货数量", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox6.Focus();
                return false;
            }
            // Commits a spec cell that is still being edited, so DataBrak holds its value before a
            // save runs.
            dataGridView1.EndEdit();
            return true;
        }

        /// <summary>
        /// 修改：这一行进货
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            if (!NxCheck())
            {
                return;
            }
            bool ok = operateDatabase.UPDATEJinhuo(NxRow["GoodsID"] == DBNull.Value ? null : NxRow["GoodsID"].ToString(), NxRow["ID"].ToString(),
                NxRow["PCBH"].ToString(), comboBox1.SelectedValue.ToString(), textBox1.Text.Trim(), textBox4.Text.Trim(), textBox6.Text.Trim(),
                dateTimePicker1.Value, textBox7.Text.Trim(), textBox2.Text.Trim(), treeComboBox1.NxTag.ToString(), textBox5.Text.Trim(), textBox3.Text.Trim(), NxDgvr);
            // If ok is true but NxEditJinHuoD is false, the update reported too little stock; the
            // form stays open and nothing is journaled.
            if (ok && !operateDatabase.NxEditJinHuoD)
            {
                MessageBox.Show("库存不足，不能修改", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            NxSaved(ok, "修改了进货单：");
        }

        /// <summary>
        /// 补录：新的进货批次
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            if (!NxCheck())
            {
                return;
            }
            // Read once, so the same batch number reaches both the insert and the journal text.
            string PCBH = operateDatabase.JH_PC;
            DataTable good = DataBase.DataBase.SelectDataTable("select top 1 id from T_JCZL_Goods where GoodID = ?", textBox1.Text.Trim());
            bool ok;
            // A code that already exists adds stock to the first matching goods; an unknown code
            // creates the goods instead.
            if (good.Rows.Count > 0)
            {
                ok = operateDatabase.insertJinhuo1(good.Rows[0]["id"].ToString(), PCBH, comboBox1.SelectedValue.ToString(), textBox1.Text.Trim(), textBox4.Text.Trim(),
                    textBox6.Text.Trim(), dateTimePicker1.Value, textBox7.Text.Trim(), textBox2.Text.Trim(), treeComboBox1.NxTag.ToString(), textBox5.Text.Trim(), textBox3.Text.Trim());
            }
            else
            {
                ok = operateDatabase.insertJinhuo(PCBH, comboBox1.SelectedValue.ToString(), textBox1.Text.Trim(), textBox4.Text.Trim(), textBox6.Text.Trim(),
                    dateTimePicker1.Value, textBox7.Text.Trim(), textBox2.Text.Trim(), treeComboBox1.NxTag.ToString(), textBox5.Text.Trim(), textBox3.Text.Trim());
            }
            NxSaved(ok, "补录了进货批次" + PCBH + "：");
        }

        private void NxSaved(bool ok, string NxJournal)
        {
            // On failure the form stays open with its inputs intact, so the user can retry.
            if (!ok)
            {
                MessageBox.Show("保存失败", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The journal text is the given prefix followed by the goods code from textBox1.
            journal.journal._journal(NxJournal + textBox1.Text.Trim(), GetSet.GetSet.UserName);
            this.Close();
        }

        /// <summary>
        /// 新商品：下一个商品编号，规格取所选类别的规格
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            textBox1.Text = operateDatabase.AutoGoodID;
            // Clears only the name and barcode; prices, quantity, date and supplier keep their
            // values.
            textBox2.Text = textBox3.Text = "";
            operateDatabase.SetData(treeComboBox1);
            textBox2.Focus();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 进货单修改_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "进货单补录修改", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Input row i sits at y = 62 + i*28 with its label 4 pixels lower, so i = 7 (进货数量) lands
        /// at y = 258. The inputs take tab stops 0–9, the spec grid takes 10, and the four buttons
        /// take 11–14, spaced 81 pixels apart from x = 238.
        /// </summary>
        private void InitializeComponent()
        {
            this.label11 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.treeComboBox1 = new TreeComboBox.TreeComboBox();
            this.comboBox1 = new ComboBox();
            this.textBox4 = new TextBox();
            this.textBox5 = new TextBox();
            this.textBox6 = new TextBox();
            this.dateTimePicker1 = new DateTimePicker();
            this.textBox7 = new TextBox();
            this.dataGridView1 = new DataGridView();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.SuspendLayout();
            this.label11.AutoSize = true;
            this.label11.BackColor = Color.Transparent;
            this.label11.Location = new Point(12, 40);
            this.label11.Name = "label11";
            // 
            // 一行一项：标签 label1-10，输入框
            // 
            Control[] NxInput = { textBox1, textBox2, textBox3, treeComboBox1, comboBox1, textBox4, textBox5, textBox6, dateTimePicker1, textBox7 };
            string[] NxName = { "textBox1", "textBox2", "textBox3", "treeComboBox1", "comboBox1", "textBox4", "textBox5", "textBox6", "dateTimePicker1", "textBox7" };
            string[] NxText = { "商品编号：", "商品名称：", "条形码：", "商品类别：", "供应商：", "进价：", "售价：", "进货数量：", "进货日期：", "备注：" };
            for (int i = 0; i < NxInput.Length; i++)
            {
                NxLabel[i] = new Label();
                NxLabel[i].AutoSize = true;
                NxLabel[i].BackColor = Color.Transparent;
                NxLabel[i].Location = new Point(12, 66 + i * 28);
                NxLabel[i].Name = "label" + (i + 1);
                NxLabel[i].Text = NxText[i];
                NxInput[i].Location = new Point(84, 62 + i * 28);
                NxInput[i].Name = NxName[i];
                NxInput[i].Size = new Size(200, 21);
                NxInput[i].TabIndex = i;
            }
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.dateTimePicker1.Format = DateTimePickerFormat.Short;
            this.treeComboBox1.NxValeEvent += new TreeComboBox.ValeChangedEventHandler(this.treeComboBox1_NxValeEvent);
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
            this.dataGridView1.Location = new Point(296, 62);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.Size = new Size(260, 273);
            this.dataGridView1.TabIndex = 10;
            // 
            // button1-4
            // 
            Button[] NxButton = { button1, button2, button3, button4 };
            string[] NxButtonText = { "修 改", "补 录", "新商品", "取 消" };
            EventHandler[] NxClick = { button1_Click, button2_Click, button3_Click, button4_Click };
            for (int i = 0; i < NxButton.Length; i++)
            {
                NxButton[i].FlatStyle = FlatStyle.Flat;
                NxButton[i].Location = new Point(238 + i * 81, 348);
                NxButton[i].Name = "button" + (i + 1);
                NxButton[i].Size = new Size(75, 23);
                NxButton[i].TabIndex = 11 + i;
                NxButton[i].Text = NxButtonText[i];
                NxButton[i].Click += NxClick[i];
            }
            // 
            // 进货单修改
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(568, 382);
            this.ControlBox = false;
            this.Controls.Add(this.label11);
            this.Controls.AddRange(NxLabel);
            this.Controls.AddRange(NxInput);
            this.Controls.Add(this.dataGridView1);
            this.Controls.AddRange(NxButton);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "进货单修改";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "进货单修改";
            this.Paint += new PaintEventHandler(this.进货单修改_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
