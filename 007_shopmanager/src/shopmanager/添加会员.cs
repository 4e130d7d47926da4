/*
 * A dialog that collects member details, checks them and inserts one member row. NxCheck validates
 * the fields in order and shows only the first failure. NxSetRow copies the inputs into a DataRow.
 * NxSave adds that row to the table loaded by a query and writes it back with UpdateDataTable. The
 * protected controls, NxTitle, the virtual NxSave and NxCheck's flag let a derived form reuse the
 * layout and validation, for example to skip the card-number duplicate check. The save button
 * closes the form with DialogResult.OK only when NxSave returns true.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 添加会员：卡号（不能与已有会员重复）、姓名、等级（T_JCZL_VipGrade）、性别、电话、积分、办卡日期、生日、地址和备注，
    /// 姓名的拼音首字母（Chinese.ConvertGetFrist）存入 pinying，供会员资料按拼音查找。会员修改沿用本窗体。
    /// </summary>
    public class 添加会员 : Form
    {
        private System.ComponentModel.IContainer components = null;
        protected TextBox textBox1;     // 卡号
        protected TextBox textBox2;     // 姓名
        protected ComboBox comboBox1;   // 等级
        protected ComboBox comboBox2;   // 性别
        protected TextBox textBox3;     // 电话
        protected TextBox textBox4;     // 积分
        protected DateTimePicker dateTimePicker1;   // 办卡日期
        protected DateTimePicker dateTimePicker2;   // 生日
        protected TextBox textBox5;     // 地址
        protected TextBox textBox6;     // 备注
        protected Label label11;        // 消费金额与次数（会员修改）
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Drawn as the caption by the Paint handler; a derived form can replace it.
        /// </summary>
        protected string NxTitle = "添加会员";

        public 添加会员()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Grades are ordered by MinPoint. Because ValueMember is ID, SelectedValue gives the
            // grade ID that NxSetRow stores in CardGrade.
            comboBox1.DataSource = DataBase.DataBase.SelectDataTable("select ID, MC from T_JCZL_VipGrade order by MinPoint");
            comboBox1.DisplayMember = "MC";
            comboBox1.ValueMember = "ID";
        }

        /// <summary>
        /// 检查输入；卡号已有会员用着时为 false
        /// </summary>
        protected bool NxCheck(bool NxNewCard)
        {
            // Only used to test whether the points text parses.
            decimal NxPoint;
            string NxMsg = null;
            // The checks run in sequence, so with both card number and name empty only the
            // card-number message is shown.
            if (textBox1.Text.Trim() == "")
            {
                NxMsg = "卡号不能为空";
            }
            else if (textBox2.Text.Trim() == "")
            {
                NxMsg = "姓名不能为空";
            }
            else if (comboBox1.SelectedValue == null)
            {
                // SelectedValue is null when no grade is selected, for instance when the grade
                // table has no rows.
                NxMsg = "请选择会员等级";
            }
            else if (!decimal.TryParse(textBox4.Text.Trim(), out NxPoint))
            {
                // Parsed with the current culture: "12.5" passes and "abc" fails.
                NxMsg = "积分必须是数字";
            }
            else if (NxNewCard && operateDatabase.Select_Huiyuan_CardNO(textBox1.Text.Trim()).Rows.Count > 0)
            {
                // Only runs when NxNewCard is true; a caller passing false keeps a card number
                // that is already in use.
                NxMsg = "该卡号已有会员使用，请换一个卡号";
            }
            if (NxMsg != null)
            {
                MessageBox.Show(NxMsg, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            return true;
        }

        /// <summary>
        /// 把输入写进会员行
        /// </summary>
        protected void NxSetRow(DataRow dr)
        {
            dr["CardNO"] = textBox1.Text.Trim();
            dr["VipName"] = textBox2.Text.Trim();
            dr["pinying"] = Chinese.Chinese.ConvertGetFrist(textBox2.Text.Trim());
            dr["CardGrade"] = comboBox1.SelectedValue;
            // Convert.ToDecimal only gets valid text when NxCheck passed first; otherwise it can
            // throw FormatException.
            dr["CardPoint"] = Convert.ToDecimal(textBox4.Text.Trim());
            dr["StartDate"] = dateTimePicker1.Value.Date;
            // Empty when no sex has been picked, because the list has no default selection.
            dr["VipSex"] = comboBox2.Text;
            dr["VipTel"] = textBox3.Text.Trim();
            dr["VipAddress"] = textBox5.Text.Trim();
            dr["MyRemark"] = textBox6.Text.Trim();
            // Only month and day are stored, e.g. 3 March 1990 becomes "03-03".
            dr["brithday"] = dateTimePicker2.Value.ToString("MM-dd");
        }

        /// <summary>
        /// 保存；成功后关闭
        /// </summary>
        protected virtual bool NxSave()
        {
            if (!NxCheck(true))
            {
                return false;
            }
            // The query gives the column layout for the new row. The same SQL is passed to
            // UpdateDataTable to write the added row back.
            string sql = "select * from T_JCZL_Vip where XH = 0";
            DataTable dt = DataBase.DataBase.SelectDataTable(sql);
            DataRow dr = dt.NewRow();
            NxSetRow(dr);
            // A new member starts with zero total spending and zero visits.
            dr["TolMoney"] = 0;
            dr["TolCount"] = 0;
            dt.Rows.Add(dr);
            // A failed write returns false with no message here, so the form stays open.
            if (!DataBase.DataBase.UpdateDataTable(sql, dt))
            {
                return false;
            }
            journal.journal._journal("添加会员：" + textBox1.Text.Trim() + " " + textBox2.Text.Trim(), GetSet.GetSet.UserName);
            return true;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // OK is set only after a successful save, so the caller can tell a saved member from a
            // plain close.
            if (NxSave())
            {
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 添加会员_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Any exception from skin painting is swallowed; NxTitle supplies the caption.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, NxTitle, "  ");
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
        /// 标签和输入框两列排开：第 row 行，第 col 列
        /// </summary>
        private void NxField(string NxText, Control NxControl, int row, int col, int NxWidth)
        {
            // Places a label and its control on a 250-pixel column and 32-pixel row grid. For
            // example, row 2, col 1 puts the label at (265,112), the control at (330,108) and sets
            // TabIndex 5.
            Label label = new Label();
            label.AutoSize = true;
            label.BackColor = Color.Transparent;
            label.Location = new Point(15 + col * 250, 48 + row * 32);
            label.Text = NxText;
            NxControl.Location = new Point(80 + col * 250, 44 + row * 32);
            NxControl.Size = new Size(NxWidth, 21);
            // row*2+col tabs left to right and then down, reaching at most 10. The buttons at 20
            // and 21 therefore come last.
            NxControl.TabIndex = row * 2 + col;
            this.Controls.Add(label);
            this.Controls.Add(NxControl);
        }

        private void InitializeComponent()
        {
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.comboBox1 = new ComboBox();
            this.comboBox2 = new ComboBox();
            this.textBox3 = new TextBox();
            this.textBox4 = new TextBox();
            this.dateTimePicker1 = new DateTimePicker();
            this.dateTimePicker2 = new DateTimePicker();
            this.textBox5 = new TextBox();
            this.textBox6 = new TextBox();
            this.label11 = new Label();
            this.button1 = new Button();
            this.button2 = new Button();
            this.SuspendLayout();
            this.textBox1.Name = "textBox1";
            this.textBox1.MaxLength = 50;
            this.textBox2.Name = "textBox2";
            this.textBox2.MaxLength = 50;
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox2.Name = "comboBox2";
            this.comboBox2.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox2.Items.AddRange(new object[] { "男", "女" });
            this.textBox3.Name = "textBox3";
            this.textBox3.MaxLength = 50;
            this.textBox4.Name = "textBox4";
            this.textBox4.Text = "0";
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Format = DateTimePickerFormat.Short;
            this.dateTimePicker2.Name = "dateTimePicker2";
            this.dateTimePicker2.Format = DateTimePickerFormat.Custom;
            this.dateTimePicker2.CustomFormat = "MM-dd";
            this.textBox5.Name = "textBox5";
            this.textBox5.MaxLength = 255;
            this.textBox6.Name = "textBox6";
            this.textBox6.MaxLength = 255;
            NxField("卡    号：", this.textBox1, 0, 0, 150);
            NxField("姓    名：", this.textBox2, 0, 1, 150);
            NxField("等    级：", this.comboBox1, 1, 0, 150);
            NxField("性    别：", this.comboBox2, 1, 1, 150);
            NxField("电    话：", this.textBox3, 2, 0, 150);
            NxField("积    分：", this.textBox4, 2, 1, 150);
            NxField("办卡日期：", this.dateTimePicker1, 3, 0, 150);
            NxField("生    日：", this.dateTimePicker2, 3, 1, 150);
            NxField("地    址：", this.textBox5, 4, 0, 400);
            NxField("备    注：", this.textBox6, 5, 0, 400);
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.BackColor = Color.Transparent;
            this.label11.Location = new Point(15, 240);
            this.label11.Name = "label11";
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(300, 268);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 20;
            this.button1.Text = "保 存";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(400, 268);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 21;
            this.button2.Text = "关 闭";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // 添加会员
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(500, 306);
            this.ControlBox = false;
            this.Controls.Add(this.label11);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button2);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "添加会员";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "添加会员";
            this.Paint += new PaintEventHandler(this.添加会员_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
