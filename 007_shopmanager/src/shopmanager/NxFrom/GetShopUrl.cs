/*
 * Borderless, topmost popup that shows GetSet.RecMsg read-only and closes on its button. It places
 * itself near the bottom-right of the primary screen's working area. The static NxOpen hands a URL
 * to the system.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 收到的消息（GetSet.RecMsg），在屏幕右下角弹出。NxOpen 打开网址。
    /// </summary>
    public class GetShopUrl : Form
    {
        private TextBox textBox1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        /// <summary>
        /// 用默认浏览器打开网址（Mono 下由桌面的 xdg-open 打开）
        /// </summary>
        public static void NxOpen(string url)
        {
            // Only a Win32Exception from the direct start leads to the xdg-open retry. Any error
            // from the retry propagates to the caller.
            try
            {
                Process.Start(url);
            }
            catch (System.ComponentModel.Win32Exception)
            {
                Process.Start("xdg-open", url);
            }
        }

        public GetShopUrl()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            textBox1.Text = GetSet.GetSet.RecMsg;
            Rectangle NxArea = Screen.PrimaryScreen.WorkingArea;
            // The form is borderless, so Width and Height equal the 280×194 client size. For
            // example, a 1920×1040 working area puts the form at (1630, 836), ten pixels in from
            // both edges.
            this.Location = new Point(NxArea.Right - this.Width - 10, NxArea.Bottom - this.Height - 10);
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void GetShopUrl_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "新消息", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.textBox1 = new TextBox();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(12, 40);
            this.textBox1.Multiline = true;
            this.textBox1.Name = "textBox1";
            this.textBox1.ReadOnly = true;
            this.textBox1.ScrollBars = ScrollBars.Vertical;
            this.textBox1.Size = new Size(256, 110);
            this.textBox1.TabIndex = 1;
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(193, 160);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 0;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // GetShopUrl
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(280, 194);
            this.ControlBox = false;
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "GetShopUrl";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.Manual;
            this.Text = "新消息";
            this.TopMost = true;
            this.Paint += new PaintEventHandler(this.GetShopUrl_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
