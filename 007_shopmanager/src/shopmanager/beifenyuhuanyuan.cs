/*
 * Backup and restore dialog, drawn as a skinned borderless form. A backup needs an existing target
 * folder; only the default BackBase folder under the program directory is created on demand.
 * Saving the auto-backup folder writes the first T_system row and changes GetSet._FilePath only
 * after that update succeeds. A restore needs an existing file and a Yes confirmation, then closes
 * the dialog and notifies the main window. Successes and caught errors are written to the journal
 * with the current user name.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Encrypt;

namespace shopmanager
{
    /// <summary>
    /// 备份及还原：把数据库加密（MD5.DESEncrypt）备份到所选的文件夹，文件名与退出时的自动备份（Form1.savebak）相同；
    /// 从备份文件还原（MD5.DESDecrypt）后，主窗体收到消息 9992，重新登录并读入还原后的数据；
    /// 设定退出时自动备份的文件夹（T_system.BakPath，GetSet._FilePath）。
    /// </summary>
    public class beifenyuhuanyuan : Form
    {
        private System.ComponentModel.IContainer components = null;
        private GroupBox groupBox1;
        private Label label1;
        private TextBox textBox1;
        private Button button1;
        private Button button2;
        private Button button3;
        private GroupBox groupBox2;
        private Label label2;
        private TextBox textBox2;
        private Button button4;
        private Button button5;
        private Button button6;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Handle of the main window that receives message 9992 after a successful restore; the
        /// creator passes it in.
        /// </summary>
        private IntPtr MainHwnd;
        // 没有设定文件夹时的默认文件夹，与 savebak 相同
        private static readonly string NxBackBase = Path.Combine(Application.StartupPath, "BackBase");

        public beifenyuhuanyuan(IntPtr MainHwnd)
        {
            this.MainHwnd = MainHwnd;
            InitializeComponent();
            // Passing false allows dragging by the title bar but no corner resizing.
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            // Double buffering with all painting in WM_PAINT avoids flicker, since each Paint
            // redraws the whole skin.
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // A null or empty saved folder falls back to the default BackBase folder.
            textBox1.Text = GetSet.GetSet._FilePath != null && GetSet.GetSet._FilePath != "" ? GetSet.GetSet._FilePath : NxBackBase;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            using (FolderBrowserDialog fbd = new FolderBrowserDialog())
            {
                fbd.SelectedPath = textBox1.Text;
                if (fbd.ShowDialog() == DialogResult.OK)
                {
                    textBox1.Text = fbd.SelectedPath;
                }
            }
        }

        /// <summary>
        /// 立即备份
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            // Only the exact default path string is created automatically; any other folder must
            // already exist.
            if (textBox1.Text.Trim() == NxBackBase)
            {
                Directory.CreateDirectory(NxBackBase);
            }
            if (!Directory.Exists(textBox1.Text.Trim()))
            {
                MessageBox.Show("备份文件夹不存在", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            try
            {
                // The file name embeds the current date in the culture's long date format, so
                // backups made on the same day share one name.
                MD5.DESEncrypt(Path.Combine(textBox1.Text.Trim(), "开心店铺数据库备份" + System.DateTime.Now.ToLongDateString() + "（提示你：请妥善保管）.bck"));
                journal.journal._journal("数据库备份", GetSet.GetSet.UserName);
                MessageBox.Show("数据库备份成功", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            catch (Exception ex)
            {
                // The exception text goes to the journal, while the user sees only a generic
                // failure message.
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                MessageBox.Show("对不起访问路径有误！数据库备份失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        /// <summary>
        /// 设为退出时自动备份的文件夹
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            if (!Directory.Exists(textBox1.Text.Trim()))
            {
                MessageBox.Show("备份文件夹不存在", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            DataTable dt = DataBase.DataBase.SelectDataTable("select * from T_system");
            // Rows[0] requires T_system to hold at least one row, which carries the BakPath
            // setting.
            dt.Rows[0]["BakPath"] = textBox1.Text.Trim();
            // The same select text is passed so the update maps the edited table back to T_system.
            if (!DataBase.DataBase.UpdateDataTable("select * from T_system", dt))
            {
                MessageBox.Show("保存失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // The in-memory folder changes only after the database save succeeds, so the two stay
            // in step.
            GetSet.GetSet._FilePath = textBox1.Text.Trim();
            MessageBox.Show("退出系统时将自动备份到此文件夹", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void button4_Click(object sender, EventArgs e)
        {
            using (OpenFileDialog ofd = new OpenFileDialog())
            {
                ofd.Filter = "数据库备份文件(*.bck)|*.bck";
                if (ofd.ShowDialog() == DialogResult.OK)
                {
                    textBox2.Text = ofd.FileName;
                }
            }
        }

        /// <summary>
        /// 还原：当前数据被备份文件替换，主窗体重新读入
        /// </summary>
        private void button5_Click(object sender, EventArgs e)
        {
            if (!File.Exists(textBox2.Text.Trim()))
            {
                MessageBox.Show("请选择备份文件", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            if (MessageBox.Show("还原后现有的数据将被备份文件中的数据替换，确定要还原吗？", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
            {
                return;
            }
            try
            {
                // A failed decrypt returns before any success log or message to the main window.
                MD5.DESDecrypt(textBox2.Text.Trim());
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                MessageBox.Show("数据库还原失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            journal.journal._journal("数据库还原：" + textBox2.Text.Trim(), GetSet.GetSet.UserName);
            MessageBox.Show("数据库还原成功，系统将重新载入数据", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information);
            this.Close();
            // PostMessage only queues the message, so the main window handles 9992 after this
            // handler returns and the dialog has closed.
            User32.User32.PostMessage(MainHwnd, 9992, IntPtr.Zero, IntPtr.Zero);
        }

        private void button6_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void beifenyuhuanyuan_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Any exception, such as a background that is not a Bitmap or is smaller than
                // 101x101, is swallowed. In that case the paint is left unfinished and BackColor
                // is unchanged.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "备份及还原", "  ");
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
        /// ControlBox off and FormBorderStyle None leave the title bar to PrintFrom's drawing, and
        /// the transparent group boxes let the skin background show through.
        /// </summary>
        private void InitializeComponent()
        {
            this.groupBox1 = new GroupBox();
            this.label1 = new Label();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button3 = new Button();
            this.groupBox2 = new GroupBox();
            this.label2 = new Label();
            this.textBox2 = new TextBox();
            this.button4 = new Button();
            this.button5 = new Button();
            this.button6 = new Button();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = Color.Transparent;
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.textBox1);
            this.groupBox1.Controls.Add(this.button1);
            this.groupBox1.Controls.Add(this.button2);
            this.groupBox1.Controls.Add(this.button3);
            this.groupBox1.Location = new Point(12, 40);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new Size(416, 90);
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "数据备份";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new Point(10, 26);
            this.label1.Name = "label1";
            this.label1.Text = "备份到：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(66, 22);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(270, 21);
            this.textBox1.TabIndex = 0;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(342, 21);
            this.button1.Name = "button1";
            this.button1.Size = new Size(64, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "浏览...";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(66, 54);
            this.button2.Name = "button2";
            this.button2.Size = new Size(90, 23);
            this.button2.TabIndex = 2;
            this.button2.Text = "立即备份";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button3
            // 
            this.button3.FlatStyle = FlatStyle.Flat;
            this.button3.Location = new Point(166, 54);
            this.button3.Name = "button3";
            this.button3.Size = new Size(170, 23);
            this.button3.TabIndex = 3;
            this.button3.Text = "设为退出时自动备份的文件夹";
            this.button3.Click += new EventHandler(this.button3_Click);
            // 
            // groupBox2
            // 
            this.groupBox2.BackColor = Color.Transparent;
            this.groupBox2.Controls.Add(this.label2);
            this.groupBox2.Controls.Add(this.textBox2);
            this.groupBox2.Controls.Add(this.button4);
            this.groupBox2.Controls.Add(this.button5);
            this.groupBox2.Location = new Point(12, 140);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new Size(416, 90);
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "数据还原";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new Point(10, 26);
            this.label2.Name = "label2";
            this.label2.Text = "备份文件：";
            // 
            // textBox2
            // 
            this.textBox2.Location = new Point(78, 22);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new Size(258, 21);
            this.textBox2.TabIndex = 4;
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(342, 21);
            this.button4.Name = "button4";
            this.button4.Size = new Size(64, 23);
            this.button4.TabIndex = 5;
            this.button4.Text = "浏览...";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // button5
            // 
            this.button5.FlatStyle = FlatStyle.Flat;
            this.button5.Location = new Point(78, 54);
            this.button5.Name = "button5";
            this.button5.Size = new Size(90, 23);
            this.button5.TabIndex = 6;
            this.button5.Text = "还  原";
            this.button5.Click += new EventHandler(this.button5_Click);
            // 
            // button6
            // 
            this.button6.FlatStyle = FlatStyle.Flat;
            this.button6.Location = new Point(353, 242);
            this.button6.Name = "button6";
            this.button6.Size = new Size(75, 23);
            this.button6.TabIndex = 7;
            this.button6.Text = "关 闭";
            this.button6.Click += new EventHandler(this.button6_Click);
            // 
            // beifenyuhuanyuan
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(440, 277);
            this.ControlBox = false;
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.button6);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "beifenyuhuanyuan";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "备份及还原";
            this.Paint += new PaintEventHandler(this.beifenyuhuanyuan_Paint);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
