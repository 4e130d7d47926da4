/*
 * Shows a borderless clock near the bottom-right of the primary screen's work area and refreshes
 * its label from a one-second timer. Each refresh compares today's date with the last date seen.
 * The first refresh and every change of date send message 6657 to GetSet.MainHwnd. The static
 * entry point creates the form, publishes its handle, optionally shows it, runs the first refresh
 * and only then starts the timer. Closing stops the timer and clears the shared handle.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 时钟窗口：销售日期不许修改时（GetSet.NxSetDateTime 为 false）由基本设定打开，句柄记在 GetSet.MyNxMainHandle。
    /// 打开时和每过一天都给主窗体（GetSet.MainHwnd）发消息 6657，让销售日期回到今天；收到消息 9998 时关闭。
    /// </summary>
    public class SetTime : Form
    {
        private Label label1;
        private Timer timer1;
        private System.ComponentModel.IContainer components;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Date last announced. It starts as DateTime.MinValue, so the first NxToday call always
        /// differs from today and sends the message.
        /// </summary>
        private DateTime NxDate;

        /// <summary>
        /// 打开时钟窗口；NxShow 为 false 时只在后台运行，不显示
        /// </summary>
        public static void NxDateTime(bool NxShow)
        {
            SetTime NxF = new SetTime();
            // Reading Handle creates the window even when it is never shown, so messages sent to
            // it can still arrive.
            GetSet.GetSet.MyNxMainHandle = NxF.Handle;
            if (NxShow)
            {
                NxF.Show();
            }
            // Run once before the timer starts, so the label and the date message don't wait a
            // full second.
            NxF.NxToday();
            NxF.timer1.Start();
        }

        public SetTime()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            Rectangle NxArea = Screen.PrimaryScreen.WorkingArea;
            // The form sits 10 pixels in from the right and bottom edges of the work area. With no
            // border the form is 210x76, so a 1920x1040 work area gives the location (1700, 954).
            this.Location = new Point(NxArea.Right - this.Width - 10, NxArea.Bottom - this.Height - 10);
        }

        /// <summary>
        /// 显示当前时间；日期变了（或刚打开）时通知主窗体把销售日期设为今天
        /// </summary>
        private void NxToday()
        {
            DateTime NxNow = DateTime.Now;
            label1.Text = NxNow.ToString("yyyy-MM-dd HH:mm:ss");
            if (NxNow.Date != NxDate)
            {
                NxDate = NxNow.Date;
                User32.User32.SendMessage(GetSet.GetSet.MainHwnd, 6657, IntPtr.Zero, IntPtr.Zero);
            }
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
            NxToday();
        }

        protected override void DefWndProc(ref Message m)
        {
            // The message is caught in DefWndProc and is not passed on once the form is closed.
            if (m.Msg == 9998)
            {
                this.Close();
                return;
            }
            base.DefWndProc(ref m);
        }

        private void SetTime_FormClosed(object sender, FormClosedEventArgs e)
        {
            timer1.Stop();
            // The shared handle is cleared only if it still refers to this window, so a handle
            // registered later by another clock is left in place.
            if (GetSet.GetSet.MyNxMainHandle == this.Handle)
            {
                GetSet.GetSet.MyNxMainHandle = IntPtr.Zero;
            }
        }

        private void SetTime_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "时钟", "  ");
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
            this.components = new System.ComponentModel.Container();
            this.label1 = new Label();
            this.timer1 = new Timer(this.components);
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.BackColor = Color.Transparent;
            this.label1.Font = new Font("宋体", 12F, FontStyle.Bold);
            this.label1.Location = new Point(10, 40);
            this.label1.Name = "label1";
            this.label1.Size = new Size(190, 24);
            this.label1.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // timer1
            // 
            this.timer1.Interval = 1000;
            this.timer1.Tick += new EventHandler(this.timer1_Tick);
            // 
            // SetTime
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(210, 76);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "SetTime";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.Manual;
            this.Text = "时钟";
            this.FormClosed += new FormClosedEventHandler(this.SetTime_FormClosed);
            this.Paint += new PaintEventHandler(this.SetTime_Paint);
            this.ResumeLayout(false);
        }
    }
}
