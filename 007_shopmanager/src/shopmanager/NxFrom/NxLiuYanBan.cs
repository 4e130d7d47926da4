/*
 * Feedback form prefilled with GetSet.UserName as the contact. Submitting requires non-blank
 * message text, sends the trimmed contact, phone and message to VendorServer.LiuYan, and reports
 * the boolean result in label4.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 留言板：给软件厂商的意见和建议，提交到厂商的服务器。
    /// </summary>
    public class NxLiuYanBan : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private TextBox textBox1;
        private TextBox textBox2;
        private TextBox textBox3;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxLiuYanBan()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            textBox1.Text = GetSet.GetSet.UserName;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // Only the message text is required; contact and phone may be empty and are sent as
            // empty strings.
            if (textBox3.Text.Trim() == "")
            {
                MessageBox.Show("请输入留言内容", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // On success only the message box is cleared, so contact and phone stay for a further
            // message. On failure all text is kept for retrying.
            if (VendorServer.VendorServer.LiuYan(textBox1.Text.Trim(), textBox2.Text.Trim(), textBox3.Text.Trim()))
            {
                label4.Text = "留言已提交，谢谢您的意见！";
                textBox3.Text = "";
            }
            else
            {
                label4.Text = "提交失败，请稍后再试";
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void NxLiuYanBan_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "留言板", "  ");
            }
            catch { }
        }

        /// <summary>
        /// textBox3 has TabIndex 0, so focus starts in the message box even though it sits below
        /// the contact and phone boxes.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.textBox1 = new TextBox();
            this.textBox2 = new TextBox();
            this.textBox3 = new TextBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // label1, label2, label3, label4
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(16, 46);
            this.label1.Name = "label1";
            this.label1.Text = "联系人：";
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(190, 46);
            this.label2.Name = "label2";
            this.label2.Text = "电话：";
            this.label3.AutoSize = true;
            this.label3.BackColor = Color.Transparent;
            this.label3.Location = new Point(16, 76);
            this.label3.Name = "label3";
            this.label3.Text = "留言内容：";
            this.label4.AutoSize = true;
            this.label4.BackColor = Color.Transparent;
            this.label4.ForeColor = Color.Blue;
            this.label4.Location = new Point(16, 240);
            this.label4.Name = "label4";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(72, 42);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(110, 21);
            this.textBox1.TabIndex = 1;
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(232, 42);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(126, 21);
            this.textBox2.TabIndex = 2;
            // 
            // textBox3
            // 
            this.textBox3.Location = new Point(18, 94);
            this.textBox3.Multiline = true;
            this.textBox3.Name = "textBox3";
            this.textBox3.ScrollBars = ScrollBars.Vertical;
            this.textBox3.Size = new Size(340, 134);
            this.textBox3.TabIndex = 0;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(202, 262);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 3;
            this.button1.Text = "提 交";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(283, 262);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 4;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // NxLiuYanBan
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(376, 298);
            this.ControlBox = false;
            this.Controls.AddRange(new Control[] { this.label1, this.label2, this.label3, this.label4, this.textBox1, this.textBox2,
                this.textBox3, this.button1, this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "NxLiuYanBan";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "留言板";
            this.Paint += new PaintEventHandler(this.NxLiuYanBan_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
