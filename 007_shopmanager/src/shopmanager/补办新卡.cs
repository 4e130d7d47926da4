/*
 * Moves a member from a lost card number to a new one. The find button looks up the old number and
 * keeps the card number from the found row in NxOldCard. Editing the old-number box clears that
 * field, so confirm always works on the number last found and still shown. Confirm requires a
 * successful lookup and a non-empty new number that no member holds. It then rewrites CardNO from
 * old to new in five tables, journals the change and closes with OK.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 补办新卡：会员丢了卡，按原卡号找到会员，换成一个没人用的新卡号；会员的资料、积分和消费、赠送记录都随之转到新卡号。
    /// </summary>
    public class 补办新卡 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private Label label1;
        private Label label2;
        private Label label3;
        private TextBox textBox1;
        private TextBox textBox2;
        private Button button3;
        private Button button1;
        private Button button2;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Null means no member is found for the current text; only a successful lookup sets it.
        /// </summary>
        private string NxOldCard;

        public 补办新卡()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
        }

        /// <summary>
        /// 按原卡号查会员
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            // Cleared first so a failed lookup does not leave the previously found member
            // selected.
            NxOldCard = null;
            DataTable dt = operateDatabase.Select_Huiyuan_CardNO(textBox1.Text.Trim());
            if (dt.Rows.Count == 0)
            {
                label3.Text = "没有这个卡号的会员";
                return;
            }
            // When several rows match, the first one is used.
            NxOldCard = dt.Rows[0]["CardNO"].ToString();
            label3.Text = "姓名：" + dt.Rows[0]["VipName"] + "    等级：" + dt.Rows[0]["MC"] + "    积分：" + dt.Rows[0]["CardPoint"];
        }

        private void textBox1_TextChanged(object sender, EventArgs e)
        {
            // Any edit invalidates the earlier lookup, so a fresh find must come before confirm.
            NxOldCard = null;
            label3.Text = "";
        }

        /// <summary>
        /// 换卡：新卡号不能为空，也不能已有会员使用
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            string NxNewCard = textBox2.Text.Trim(), NxMsg = null;
            // The checks run in this order and only the first failure is shown.
            if (NxOldCard == null)
            {
                NxMsg = "请先输入原卡号并查找会员";
            }
            else if (NxNewCard == "")
            {
                NxMsg = "新卡号不能为空";
            }
            else if (operateDatabase.Select_Huiyuan_CardNO(NxNewCard).Rows.Count > 0)
            {
                NxMsg = "该卡号已有会员使用，请换一个卡号";
            }
            if (NxMsg != null)
            {
                MessageBox.Show(NxMsg, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The member record, consumption records, temporary records and gift records all carry
            // CardNO. They are updated one table at a time, with the new number bound to the SET
            // placeholder and the old number to the WHERE placeholder.
            foreach (string NxTable in new string[] { "T_JCZL_Vip", "T_VIP_XiaoFei_M", "T_XiaoFei_M", "Tmp_M", "T_vip_GiftToVip_M" })
            {
                DataBase.DataBase.execnonsql("update " + NxTable + " set CardNO = ? where CardNO = ?", NxNewCard, NxOldCard);
            }
            journal.journal._journal("补办新卡：" + NxOldCard + " 换为 " + NxNewCard, GetSet.GetSet.UserName);
            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        private void button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 补办新卡_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "补办新卡", "  ");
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
            this.label2 = new Label();
            this.label3 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.button3 = new Button();
            this.button1 = new Button();
            this.button2 = new Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(15, 48);
            this.label1.Name = "label1";
            this.label1.Text = "原卡号：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(75, 44);
            this.textBox1.MaxLength = 50;
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(180, 21);
            this.textBox1.TabIndex = 0;
            this.textBox1.TextChanged += new EventHandler(this.textBox1_TextChanged);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(265, 43);
            this.button3.Name = "button3";
            this.button3.Size = new Size(75, 23);
            this.button3.TabIndex = 1;
            this.button3.Text = "查 找";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.ForeColor = Color.Blue;
            this.label3.Location = new Point(15, 78);
            this.label3.Name = "label3";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(15, 108);
            this.label2.Name = "label2";
            this.label2.Text = "新卡号：";
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(75, 104);
            this.textBox2.MaxLength = 50;
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(180, 21);
            this.textBox2.TabIndex = 2;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(180, 142);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 3;
            this.button1.Text = "确 定";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(265, 142);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 4;
            this.button2.Text = "关 闭";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // 补办新卡
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(360, 180);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textBox2);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button2);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "补办新卡";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "补办新卡";
            this.Paint += new PaintEventHandler(this.补办新卡_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
