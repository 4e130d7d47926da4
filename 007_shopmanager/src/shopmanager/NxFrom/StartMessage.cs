/*
 * Builds the reminder text from the scheduled time and the number of items in the shared recipient
 * box, and shows the stored content read-only. Sending passes the same box and content to
 * NxMessage.NxSend. The returned count replaces the heading, the send button is disabled so a
 * second click cannot resend, and the cancel button becomes a close button.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 定时短信的提醒：发送时间（GetSet.SendTime）到了，主窗体的计时器打开本窗口。
    /// 立即发送把 GetSet.SendContext 发给 GetSet.SendMessagebox 中的收信人；只提醒一次（打开时 SendMessageTime 设为 false）。
    /// </summary>
    public class StartMessage : Form
    {
        private Label label1;
        private TextBox textBox1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public StartMessage()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // The recipient count is read once, at construction. NxSend later uses the box as it
            // stands at click time.
            label1.Text = "定时短信的发送时间（" + GetSet.GetSet.SendTime.ToString("yyyy-MM-dd HH:mm") + "）到了，共"
                + GetSet.GetSet.SendMessagebox.Items.Count + "位收信人：";
            textBox1.Text = GetSet.GetSet.SendContext;
            // 只提醒一次
            GetSet.GetSet.SendMessageTime = false;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // The dialog stays open after sending so the count can be read. Only the close button
            // ends it.
            int NxCount = NxMessage.NxSend(GetSet.GetSet.SendMessagebox, GetSet.GetSet.SendContext);
            label1.Text = "已发送" + NxCount + "条";
            button1.Enabled = false;
            button4.Text = "关 闭";
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void StartMessage_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "定时短信", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(16, 42);
            this.label1.Name = "label1";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(18, 64);
            this.textBox1.Multiline = true;
            this.textBox1.Name = "textBox1";
            this.textBox1.ReadOnly = true;
            this.textBox1.Size = new Size(324, 90);
            this.textBox1.TabIndex = 0;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(186, 166);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "立即发送";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(267, 166);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 2;
            this.button4.Text = "取消发送";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // StartMessage
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(360, 202);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "StartMessage";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "定时短信";
            this.Paint += new PaintEventHandler(this.StartMessage_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
