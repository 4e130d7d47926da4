/*
 * Lists every *.skin file in the program directory by name, without its extension, and preselects
 * the current skin from GetSet.NxPiFuFileName. Confirming by the button, by Enter (the
 * AcceptButton) or by a double-click writes the choice into GetSet.NxSkin. It then sends message
 * 7979 to the handle passed in, logs the change and closes with OK. Cancel only closes. Painting
 * goes through PrintFrom with the shared background, border and logo.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 更换皮肤：从程序目录下的皮肤文件（*.skin）中选一个。确定后 GetSet.NxSkin 为所选皮肤，主窗体收到消息 7979 换上它。
    /// </summary>
    public class SetSkin : Form
    {
        /// <summary>
        /// Handle of the window that gets the switch message. It is supplied by the caller and
        /// never changed here.
        /// </summary>
        private IntPtr MainHwnd;
        private Label label1;
        private ListBox listBox1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public SetSkin(IntPtr MainHwnd)
        {
            this.MainHwnd = MainHwnd;
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            foreach (string NxFile in Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.skin"))
            {
                listBox1.Items.Add(Path.GetFileNameWithoutExtension(NxFile));
            }
            // If the current skin file is no longer in the directory, the name is not found and
            // nothing is selected, so confirming shows the warning.
            listBox1.SelectedItem = Path.GetFileNameWithoutExtension(GetSet.GetSet.NxPiFuFileName);
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // A double-click on empty space also lands here with no selection.
            if (listBox1.SelectedItem == null)
            {
                MessageBox.Show("请选择皮肤", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // Only the bare file name is stored, with the extension put back; NxGetResources
            // resolves bare names against the program directory. NxSkin must be set before
            // SendMessage, because SendMessage waits until the receiving window has handled the
            // message.
            GetSet.GetSet.NxSkin = listBox1.SelectedItem + ".skin";
            User32.User32.SendMessage(MainHwnd, 7979, IntPtr.Zero, IntPtr.Zero);
            journal.journal._journal("更换皮肤：" + GetSet.GetSet.NxSkin, GetSet.GetSet.UserName);
            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void SetSkin_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // The colour returned by Print becomes the form's back colour. Any exception while
                // drawing is swallowed and that paint simply ends.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "更换皮肤", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.listBox1 = new ListBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(20, 42);
            this.label1.Name = "label1";
            this.label1.Text = "选择皮肤：";
            // 
            // listBox1
            // 
            this.listBox1.Location = new Point(22, 62);
            this.listBox1.Name = "listBox1";
            this.listBox1.Size = new Size(226, 112);
            this.listBox1.TabIndex = 0;
            this.listBox1.DoubleClick += new EventHandler(this.button1_Click);
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(92, 186);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "确 定";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(173, 186);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 2;
            this.button4.Text = "取 消";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // SetSkin
            // 
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(270, 222);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.listBox1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "SetSkin";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "更换皮肤";
            this.Paint += new PaintEventHandler(this.SetSkin_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
