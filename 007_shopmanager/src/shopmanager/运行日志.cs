/*
 * Lists the .log files found in a "log" folder under the process's current directory and shows the
 * text of the one selected. NxLoad empties both controls, fills the list with bare file names in
 * descending name order and selects the first. Selecting it raises listBox1_SelectedIndexChanged,
 * which reads that file as UTF-8 into the read-only text box. The refresh button simply reruns
 * NxLoad.
 */
using System;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 运行日志：列出 journal 写下的每天的日志文件（log 文件夹中的 yyyyMMdd.log，新的在前），显示所选一天的内容。
    /// </summary>
    public class 运行日志 : Form
    {
        private System.ComponentModel.IContainer components = null;
        private ListBox listBox1;
        private TextBox textBox1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public 运行日志()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            NxLoad();
        }

        private void NxLoad()
        {
            listBox1.Items.Clear();
            textBox1.Text = "";
            // The path is relative, so it depends on the working directory; with no folder, the
            // list and the text both stay empty.
            if (!Directory.Exists("log"))
            {
                return;
            }
            string[] NxFiles = Directory.GetFiles("log", "*.log");
            Array.Sort(NxFiles);
            // The names are fixed-width digit dates, so descending name order puts the newest day
            // first.
            Array.Reverse(NxFiles);
            foreach (string f in NxFiles)
            {
                listBox1.Items.Add(Path.GetFileNameWithoutExtension(f));
            }
            if (listBox1.Items.Count > 0)
            {
                // Changing the index from -1 to 0 raises SelectedIndexChanged, which loads this
                // file.
                listBox1.SelectedIndex = 0;
            }
        }

        private void listBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listBox1.SelectedItem == null)
            {
                return;
            }
            try
            {
                // Rebuilds the full path from the bare name that NxLoad stored.
                textBox1.Text = File.ReadAllText(Path.Combine("log", listBox1.SelectedItem + ".log"), Encoding.UTF8);
            }
            catch (Exception ex)
            {
                // A read failure, such as a file removed after the list was built, shows its
                // message in place of the log text.
                textBox1.Text = ex.Message;
            }
        }

        private void button1_Click(object sender, EventArgs e)
        {
            NxLoad();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 运行日志_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "运行日志", "  ");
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
            this.listBox1 = new ListBox();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // listBox1
            // 
            this.listBox1.IntegralHeight = false;
            this.listBox1.ItemHeight = 12;
            this.listBox1.Location = new Point(12, 40);
            this.listBox1.Name = "listBox1";
            this.listBox1.Size = new Size(110, 340);
            this.listBox1.TabIndex = 0;
            this.listBox1.SelectedIndexChanged += new EventHandler(this.listBox1_SelectedIndexChanged);
            // 
            // textBox1
            // 
            this.textBox1.BackColor = Color.White;
            this.textBox1.Location = new Point(130, 40);
            this.textBox1.Multiline = true;
            this.textBox1.Name = "textBox1";
            this.textBox1.ReadOnly = true;
            this.textBox1.ScrollBars = ScrollBars.Both;
            this.textBox1.Size = new Size(528, 340);
            this.textBox1.TabIndex = 1;
            this.textBox1.WordWrap = false;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(502, 390);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "刷 新";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(583, 390);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 3;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 运行日志
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(670, 425);
            this.ControlBox = false;
            this.Controls.Add(this.listBox1);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "运行日志";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "运行日志";
            this.Paint += new PaintEventHandler(this.运行日志_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
