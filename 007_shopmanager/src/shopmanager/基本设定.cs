/*
 * Edits the single settings row of T_system. The constructor loads the table and fills the
 * controls from its first row. Saving validates the inputs, writes them to that row and pushes the
 * table to the database; only after that succeeds are the same values copied into the GetSet
 * statics. The ticket size combo decides whether the five size boxes are editable or show fixed
 * preset values. When the decimal-places setting changes, the main form passed to the constructor
 * is reformatted through LoadQX.NxXSW using the old value.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 基本设定：系统设置（T_system 的一行）。保存到 T_system 并写入 GetSet，与登录时（Load.setform）读入的相同；
    /// 小数位改变时主窗体表格的金额格式随之改变（LoadQX.NxXSW）。主窗体在窗口关闭后按 GetSet 更新自己。
    /// </summary>
    public class 基本设定 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private Label label1;
        private TextBox textBox1;
        private CheckBox checkBox1;
        private CheckBox checkBox2;
        private CheckBox checkBox3;
        private CheckBox checkBox4;
        private CheckBox checkBox5;
        private Label label2;
        private ComboBox comboBox1;
        private Label label3;
        private TextBox textBox2;
        private Label label4;
        private GroupBox groupBox1;
        private Label label5;
        private ComboBox comboBox2;
        private Label label6;
        private TextBox textBox3;
        private Label label7;
        private TextBox textBox4;
        private Label label8;
        private TextBox textBox5;
        private Label label9;
        private TextBox textBox6;
        private Label label10;
        private TextBox textBox7;
        private Label label11;
        private TextBox textBox8;
        private Label label12;
        private TextBox textBox9;
        private Label label13;
        private TextBox textBox10;
        private Label label14;
        private TextBox textBox11;
        private Label label15;
        private TextBox textBox12;
        private Button button3;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();
        private Form1 NxMain;
        /// <summary>
        /// The loaded T_system table. Its first row is both the source of the controls and the row
        /// edited and saved by button1_Click.
        /// </summary>
        private DataTable NxDt;

        public 基本设定(Form1 NxMain)
        {
            this.NxMain = NxMain;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxDt = DataBase.DataBase.SelectDataTable("select * from T_system");
            if (NxDt.Rows.Count > 0)
            {
                DataRow dr = NxDt.Rows[0];
                textBox1.Text = dr["SoftTitle"].ToString();
                checkBox1.Checked = NxBool(dr["TrayIcon"]);
                checkBox2.Checked = NxBool(dr["OutOfKc"]);
                checkBox3.Checked = NxBool(dr["PosDate"]);
                checkBox4.Checked = NxBool(dr["VipAutoUp"]);
                checkBox5.Checked = NxBool(dr["AfterXFPrint"]);
                // IndexOf returns -1 for a value not among the items, such as a stored DotLimit of
                // 5. That leaves the combo with no selection, and save will then ask for one.
                comboBox1.SelectedIndex = comboBox1.Items.IndexOf(dr["DotLimit"].ToString());
                textBox2.Text = dr["MoneyToPoint"].ToString();
                comboBox2.SelectedIndex = comboBox2.Items.IndexOf(dr["PosName"].ToString());
                textBox3.Text = dr["PosWidth"].ToString();
                textBox4.Text = dr["MCPercent"].ToString();
                textBox5.Text = dr["SLPercent"].ToString();
                textBox6.Text = dr["ZKPercent"].ToString();
                textBox7.Text = dr["HJPercent"].ToString();
                textBox8.Text = dr["SmallHead"].ToString();
                textBox9.Text = dr["SmallTel"].ToString();
                textBox10.Text = dr["SmallAddress"].ToString();
                textBox11.Text = dr["Copys"].ToString();
                textBox12.Text = dr["BakPath"].ToString();
            }
            // The handler is run once by hand before it is subscribed, so setting SelectedIndex
            // above does not fire it. This call sets the enabled state and, for a preset, replaces
            // the loaded sizes with the preset's; a custom choice keeps the stored sizes.
            comboBox2_SelectedIndexChanged(comboBox2, EventArgs.Empty);
            comboBox2.SelectedIndexChanged += new EventHandler(this.comboBox2_SelectedIndexChanged);
        }

        /// <summary>
        /// Returns true only for a boxed true. DBNull, null or a value of another type all give
        /// false, so an empty flag column leaves its box unchecked.
        /// </summary>
        static bool NxBool(object o)
        {
            return o is bool && (bool)o;
        }

        /// <summary>
        /// 58mm、76mm 显示预设的尺寸（Pos58Size、Pos76Size），自定义尺寸才可以填写
        /// </summary>
        private void comboBox2_SelectedIndexChanged(object sender, EventArgs e)
        {
            // With no selection Text is empty, so the boxes are disabled and keep whatever they
            // held. The compared texts must match the combo's items exactly.
            bool NxCustom = comboBox2.Text == "自定义尺寸";
            foreach (TextBox tb in new TextBox[] { textBox3, textBox4, textBox5, textBox6, textBox7 })
            {
                tb.Enabled = NxCustom;
            }
            if (comboBox2.Text == "宽：58mm尺寸")
            {
                NxShowSize(Pos58Size.NxPosWidth, Pos58Size.NxMCPercent, Pos58Size.NxSLPercent, Pos58Size.NxZKPercent, Pos58Size.NxHJPercent);
            }
            else if (comboBox2.Text == "宽：76mm尺寸")
            {
                NxShowSize(Pos76Size.NxPosWidth, Pos76Size.NxMCPercent, Pos76Size.NxSLPercent, Pos76Size.NxZKPercent, Pos76Size.NxHJPercent);
            }
        }

        private void NxShowSize(decimal NxWidth, decimal NxMC, decimal NxSL, decimal NxZK, decimal NxHJ)
        {
            textBox3.Text = NxWidth.ToString();
            textBox4.Text = NxMC.ToString();
            textBox5.Text = NxSL.ToString();
            textBox6.Text = NxZK.ToString();
            textBox7.Text = NxHJ.ToString();
        }

        private void button3_Click(object sender, EventArgs e)
        {
            // The dialog opens at the current backup path and is disposed by the using block;
            // cancelling leaves the path unchanged.
            using (FolderBrowserDialog fbd = new FolderBrowserDialog())
            {
                fbd.SelectedPath = textBox12.Text;
                if (fbd.ShowDialog() == DialogResult.OK)
                {
                    textBox12.Text = fbd.SelectedPath;
                }
            }
        }

        /// <summary>
        /// 保存到 T_system 和 GetSet
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            decimal NxPoint, NxWidth, NxMC, NxSL, NxZK, NxHJ;
            short NxCopys;
            // Checks run in order and stop at the first failure, so nothing is written until every
            // input is valid.
            if (comboBox1.SelectedIndex < 0)
            {
                MessageBox.Show("请选择金额小数位", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The value is the amount spent per point, shown as 每消费 … 元积1分; for example, 10 means
            // one point per 10 spent. Zero or a negative value is refused.
            if (!decimal.TryParse(textBox2.Text.Trim(), out NxPoint) || NxPoint <= 0)
            {
                MessageBox.Show("积分比例必须是大于0的数字", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox2.Focus();
                return;
            }
            if (!decimal.TryParse(textBox3.Text.Trim(), out NxWidth) || !decimal.TryParse(textBox4.Text.Trim(), out NxMC)
                || !decimal.TryParse(textBox5.Text.Trim(), out NxSL) || !decimal.TryParse(textBox6.Text.Trim(), out NxZK)
                || !decimal.TryParse(textBox7.Text.Trim(), out NxHJ))
            {
                MessageBox.Show("小票的宽度和比例必须是数字", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (!short.TryParse(textBox11.Text.Trim(), out NxCopys))
            {
                MessageBox.Show("打印份数必须是整数", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox11.Focus();
                return;
            }
            // Edits go into the in-memory row first; the database only changes in UpdateDataTable
            // below.
            DataRow dr = NxDt.Rows[0];
            dr["SoftTitle"] = textBox1.Text.Trim();
            dr["TrayIcon"] = checkBox1.Checked;
            dr["OutOfKc"] = checkBox2.Checked;
            dr["PosDate"] = checkBox3.Checked;
            dr["VipAutoUp"] = checkBox4.Checked;
            dr["AfterXFPrint"] = checkBox5.Checked;
            // The combo holds only the strings 0 to 4, so this conversion always yields a small
            // integer.
            dr["DotLimit"] = Convert.ToInt16(comboBox1.Text);
            dr["MoneyToPoint"] = NxPoint;
            dr["PosName"] = comboBox2.Text;
            dr["PosWidth"] = NxWidth.ToString();
            dr["MCPercent"] = NxMC.ToString();
            dr["SLPercent"] = NxSL.ToString();
            dr["ZKPercent"] = NxZK.ToString();
            dr["HJPercent"] = NxHJ.ToString();
            dr["SmallHead"] = textBox8.Text.Trim();
            dr["SmallTel"] = textBox9.Text.Trim();
            dr["SmallAddress"] = textBox10.Text.Trim();
            dr["Copys"] = NxCopys;
            dr["BakPath"] = textBox12.Text.Trim();
            if (!DataBase.DataBase.UpdateDataTable("select * from T_system", NxDt))
            {
                // RejectChanges restores the row to its loaded values, so GetSet and the database
                // stay as before. The controls keep the user's input for another try.
                NxDt.RejectChanges();
                MessageBox.Show("保存失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            // The old decimal places must be read before _XSW is overwritten, because NxXSW needs
            // the old value to reformat the main form.
            string NxOldXSW = GetSet.GetSet._XSW;
            GetSet.GetSet._Title = textBox1.Text.Trim();
            GetSet.GetSet._tuoPan = checkBox1.Checked;
            GetSet.GetSet._KunCun = checkBox2.Checked;
            GetSet.GetSet.NxSetDateTime = checkBox3.Checked;
            GetSet.GetSet._HuiYuanShengj = checkBox4.Checked;
            GetSet.GetSet.AfterXFPrint = checkBox5.Checked;
            GetSet.GetSet._XSW = comboBox1.Text;
            GetSet.GetSet._XFJF = NxPoint.ToString();
            GetSet.GetSet._NxPosComboBox = comboBox2.Text;
            // For the 58 mm and 76 mm presets, the GetSet size fields keep their previous values;
            // only custom sizes are copied.
            if (comboBox2.Text == "自定义尺寸")
            {
                GetSet.GetSet._NxPosWidth = NxWidth;
                GetSet.GetSet._NxMCPercent = NxMC;
                GetSet.GetSet._NxSLPercent = NxSL;
                GetSet.GetSet._NxZKPercent = NxZK;
                GetSet.GetSet._NxHJPercent = NxHJ;
            }
            GetSet.GetSet.SamllHead = textBox8.Text.Trim();
            GetSet.GetSet.SmallTel = textBox9.Text.Trim();
            GetSet.GetSet.SmallAdress = textBox10.Text.Trim();
            GetSet.GetSet.Copys = NxCopys.ToString();
            GetSet.GetSet._FilePath = textBox12.Text.Trim();
            // Reformatting happens only when a main form was given and the decimal places actually
            // changed, for example from 2 to 3.
            if (NxMain != null && NxOldXSW != GetSet.GetSet._XSW)
            {
                LoadQX.LoadQX.NxXSW(NxMain, NxOldXSW);
            }
            journal.journal._journal("修改基本设定", GetSet.GetSet.UserName);
            // Reports OK to a caller that opened the form with ShowDialog, then closes it.
            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 基本设定_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "基本设定", "  ");
            }
            catch { }
        }

        /// <summary>
        /// Disposes the components container when one exists, then lets the base Form release its
        /// controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the controls. The ticket fields sit inside groupBox1, so their locations are
        /// relative to it, and AcceptButton makes Enter trigger save.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.checkBox1 = new CheckBox();
            this.checkBox2 = new CheckBox();
            this.checkBox3 = new CheckBox();
            this.checkBox4 = new CheckBox();
            this.checkBox5 = new CheckBox();
            this.label2 = new Label();
            this.label3 = new Label();
            this.textBox2 = new TextBox();
            this.label4 = new Label();
            this.label5 = new Label();
            this.label6 = new Label();
            this.textBox3 = new TextBox();
            this.label7 = new Label();
            this.textBox4 = new TextBox();
            this.label8 = new Label();
            this.textBox5 = new TextBox();
            this.label9 = new Label();
            this.textBox6 = new TextBox();
            this.label10 = new Label();
            this.textBox7 = new TextBox();
            this.label11 = new Label();
            this.textBox8 = new TextBox();
            this.label12 = new Label();
            this.textBox9 = new TextBox();
            this.label14 = new Label();
            this.textBox11 = new TextBox();
            this.label13 = new Label();
            this.textBox10 = new TextBox();
            this.label15 = new Label();
            this.textBox12 = new TextBox();
            this.comboBox1 = new ComboBox();
            this.groupBox1 = new GroupBox();
            this.comboBox2 = new ComboBox();
            this.button3 = new Button();
            this.button1 = new Button();
            this.button2 = new Button();
            this.groupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(12, 44);
            this.label1.Name = "label1";
            this.label1.Text = "软件标题：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(85, 40);
            this.textBox1.MaxLength = 50;
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(323, 21);
            this.textBox1.TabIndex = 0;
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.BackColor = Color.Transparent;
            this.checkBox1.Location = new Point(14, 72);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.TabIndex = 1;
            this.checkBox1.Text = "最小化到托盘";
            // 
            // checkBox2
            // 
            this.checkBox2.AutoSize = true;
            this.checkBox2.BackColor = Color.Transparent;
            this.checkBox2.Location = new Point(140, 72);
            this.checkBox2.Name = "checkBox2";
            this.checkBox2.TabIndex = 2;
            this.checkBox2.Text = "库存不足时不允许销售";
            // 
            // checkBox3
            // 
            this.checkBox3.AutoSize = true;
            this.checkBox3.BackColor = Color.Transparent;
            this.checkBox3.Location = new Point(14, 98);
            this.checkBox3.Name = "checkBox3";
            this.checkBox3.TabIndex = 3;
            this.checkBox3.Text = "允许修改销售日期";
            // 
            // checkBox4
            // 
            this.checkBox4.AutoSize = true;
            this.checkBox4.BackColor = Color.Transparent;
            this.checkBox4.Location = new Point(140, 98);
            this.checkBox4.Name = "checkBox4";
            this.checkBox4.TabIndex = 4;
            this.checkBox4.Text = "会员积分够时自动升级";
            // 
            // checkBox5
            // 
            this.checkBox5.AutoSize = true;
            this.checkBox5.BackColor = Color.Transparent;
            this.checkBox5.Location = new Point(296, 98);
            this.checkBox5.Name = "checkBox5";
            this.checkBox5.TabIndex = 5;
            this.checkBox5.Text = "结账后打印小票";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(12, 130);
            this.label2.Name = "label2";
            this.label2.Text = "金额小数位：";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.Location = new Point(180, 130);
            this.label3.Name = "label3";
            this.label3.Text = "消费积分：每消费";
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(283, 126);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(60, 21);
            this.textBox2.TabIndex = 7;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.BackColor = Color.Transparent;
            this.label4.Location = new Point(348, 130);
            this.label4.Name = "label4";
            this.label4.Text = "元积1分";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.BackColor = Color.Transparent;
            this.label5.Location = new Point(10, 24);
            this.label5.Name = "label5";
            this.label5.Text = "小票尺寸：";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.BackColor = Color.Transparent;
            this.label6.Location = new Point(220, 24);
            this.label6.Name = "label6";
            this.label6.Text = "宽度：";
            // 
            // textBox3
            // 
            this.textBox3.Location = new Point(262, 20);
            this.textBox3.Name = "textBox3";
            this.textBox3.Size = new Size(60, 21);
            this.textBox3.TabIndex = 9;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.BackColor = Color.Transparent;
            this.label7.Location = new Point(10, 54);
            this.label7.Name = "label7";
            this.label7.Text = "名称：";
            // 
            // textBox4
            // 
            this.textBox4.Location = new Point(52, 50);
            this.textBox4.Name = "textBox4";
            this.textBox4.Size = new Size(45, 21);
            this.textBox4.TabIndex = 10;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.BackColor = Color.Transparent;
            this.label8.Location = new Point(105, 54);
            this.label8.Name = "label8";
            this.label8.Text = "数量：";
            // 
            // textBox5
            // 
            this.textBox5.Location = new Point(147, 50);
            this.textBox5.Name = "textBox5";
            this.textBox5.Size = new Size(45, 21);
            this.textBox5.TabIndex = 11;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.BackColor = Color.Transparent;
            this.label9.Location = new Point(200, 54);
            this.label9.Name = "label9";
            this.label9.Text = "折扣：";
            // 
            // textBox6
            // 
            this.textBox6.Location = new Point(242, 50);
            this.textBox6.Name = "textBox6";
            this.textBox6.Size = new Size(45, 21);
            this.textBox6.TabIndex = 12;
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.BackColor = Color.Transparent;
            this.label10.Location = new Point(295, 54);
            this.label10.Name = "label10";
            this.label10.Text = "合计：";
            // 
            // textBox7
            // 
            this.textBox7.Location = new Point(337, 50);
            this.textBox7.Name = "textBox7";
            this.textBox7.Size = new Size(45, 21);
            this.textBox7.TabIndex = 13;
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.BackColor = Color.Transparent;
            this.label11.Location = new Point(10, 84);
            this.label11.Name = "label11";
            this.label11.Text = "小票抬头：";
            // 
            // textBox8
            // 
            this.textBox8.Location = new Point(80, 80);
            this.textBox8.Name = "textBox8";
            this.textBox8.Size = new Size(302, 21);
            this.textBox8.TabIndex = 14;
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.BackColor = Color.Transparent;
            this.label12.Location = new Point(10, 112);
            this.label12.Name = "label12";
            this.label12.Text = "联系电话：";
            // 
            // textBox9
            // 
            this.textBox9.Location = new Point(80, 108);
            this.textBox9.Name = "textBox9";
            this.textBox9.Size = new Size(150, 21);
            this.textBox9.TabIndex = 15;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.BackColor = Color.Transparent;
            this.label14.Location = new Point(240, 112);
            this.label14.Name = "label14";
            this.label14.Text = "打印份数：";
            // 
            // textBox11
            // 
            this.textBox11.Location = new Point(310, 108);
            this.textBox11.Name = "textBox11";
            this.textBox11.Size = new Size(72, 21);
            this.textBox11.TabIndex = 17;
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.BackColor = Color.Transparent;
            this.label13.Location = new Point(10, 140);
            this.label13.Name = "label13";
            this.label13.Text = "店铺地址：";
            // 
            // textBox10
            // 
            this.textBox10.Location = new Point(80, 136);
            this.textBox10.Name = "textBox10";
            this.textBox10.Size = new Size(302, 21);
            this.textBox10.TabIndex = 16;
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.BackColor = Color.Transparent;
            this.label15.Location = new Point(12, 344);
            this.label15.Name = "label15";
            this.label15.Text = "备份路径：";
            // 
            // textBox12
            // 
            this.textBox12.Location = new Point(85, 340);
            this.textBox12.Name = "textBox12";
            this.textBox12.Size = new Size(260, 21);
            this.textBox12.TabIndex = 18;
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Items.AddRange(new object[] { "0", "1", "2", "3", "4" });
            this.comboBox1.Location = new Point(91, 126);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(60, 20);
            this.comboBox1.TabIndex = 6;
            // 
            // comboBox2
            // 
            this.comboBox2.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox2.Items.AddRange(new object[] { "宽：58mm尺寸", "宽：76mm尺寸", "自定义尺寸" });
            this.comboBox2.Location = new Point(80, 20);
            this.comboBox2.Name = "comboBox2";
            this.comboBox2.Size = new Size(130, 20);
            this.comboBox2.TabIndex = 8;
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = Color.Transparent;
            this.groupBox1.Controls.Add(this.label5);
            this.groupBox1.Controls.Add(this.comboBox2);
            this.groupBox1.Controls.Add(this.label6);
            this.groupBox1.Controls.Add(this.textBox3);
            this.groupBox1.Controls.Add(this.label7);
            this.groupBox1.Controls.Add(this.textBox4);
            this.groupBox1.Controls.Add(this.label8);
            this.groupBox1.Controls.Add(this.textBox5);
            this.groupBox1.Controls.Add(this.label9);
            this.groupBox1.Controls.Add(this.textBox6);
            this.groupBox1.Controls.Add(this.label10);
            this.groupBox1.Controls.Add(this.textBox7);
            this.groupBox1.Controls.Add(this.label11);
            this.groupBox1.Controls.Add(this.textBox8);
            this.groupBox1.Controls.Add(this.label12);
            this.groupBox1.Controls.Add(this.textBox9);
            this.groupBox1.Controls.Add(this.label14);
            this.groupBox1.Controls.Add(this.textBox11);
            this.groupBox1.Controls.Add(this.label13);
            this.groupBox1.Controls.Add(this.textBox10);
            this.groupBox1.Location = new Point(12, 160);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new Size(396, 170);
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "小票打印";
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(351, 339);
            this.button3.Name = "button3";
            this.button3.Size = new Size(57, 23);
            this.button3.TabIndex = 19;
            this.button3.Text = "浏览...";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(252, 376);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 20;
            this.button1.Text = "保 存";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(333, 376);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 21;
            this.button2.Text = "取 消";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // 基本设定
            // 
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(420, 412);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.checkBox1);
            this.Controls.Add(this.checkBox2);
            this.Controls.Add(this.checkBox3);
            this.Controls.Add(this.checkBox4);
            this.Controls.Add(this.checkBox5);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.textBox2);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.textBox12);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button2);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "基本设定";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "基本设定";
            this.Paint += new PaintEventHandler(this.基本设定_Paint);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
