/*
 * Shows the staff list bound to operateDatabase.NxWorker and checks the typed password against the
 * stored hash before accepting the switch. Only a passed check fills the static UserName and
 * WorkerID and closes the dialog with OK. Nxdr then posts 7975 to the main window.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager.NxFrom
{
    /// <summary>
    /// 切换用户：选职员、输密码。确定后 UserName、WorkerID 为新职员，主窗体收到消息 7975（按新职员加载权限）。
    /// </summary>
    public class NxSetUser : Form
    {
        /// <summary>
        /// These are static, so they are shared across instances and keep the last successful
        /// switch.
        /// </summary>
        public static string UserName;
        public static string WorkerID;

        private Label label1;
        private Label label2;
        private ComboBox comboBox1;
        private TextBox textBox1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public NxSetUser()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            comboBox1.DataSource = operateDatabase.NxWorker();
            comboBox1.DisplayMember = "WorkerName";
            comboBox1.ValueMember = "WorkerID";
        }

        /// <summary>
        /// 显示切换用户窗口；确定时把消息 7975 寄给主窗体 NxMainHwnd
        /// </summary>
        public static DialogResult Nxdr(IntPtr NxMainHwnd)
        {
            // The using block disposes the dialog once its result has been read. PostMessage
            // returns without waiting, so 7975 is handled after this method has returned.
            using (NxSetUser NxF = new NxSetUser())
            {
                DialogResult dr = NxF.ShowDialog();
                if (dr == DialogResult.OK)
                {
                    User32.User32.PostMessage(NxMainHwnd, 7975, IntPtr.Zero, IntPtr.Zero);
                }
                return dr;
            }
        }

        /// <summary>
        /// 密码与职员表中保存的（MD5）相同
        /// </summary>
        public static bool NxCheck(string WorkerID, string Psd)
        {
            DataTable dt = DataBase.DataBase.SelectDataTable("select WorkerPsd from T_JCZL_Worker where WorkerID = ?", WorkerID);
            // An unknown WorkerID yields no rows and returns false. Otherwise the MD5 of the typed
            // text is compared with the stored value, so an empty password is hashed and checked
            // too.
            return dt.Rows.Count > 0 && dt.Rows[0]["WorkerPsd"].ToString() == Encrypt.MD5.Hase(Psd);
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // SelectedValue is null when the staff list is empty, and that case is reported as a
            // wrong password.
            if (comboBox1.SelectedValue == null || !NxCheck(comboBox1.SelectedValue.ToString(), textBox1.Text))
            {
                MessageBox.Show("密码错误", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                // The password box is cleared so the next attempt starts empty.
                textBox1.Text = "";
                return;
            }
            UserName = comboBox1.Text;
            WorkerID = comboBox1.SelectedValue.ToString();
            // Setting DialogResult on a modal form closes it and makes ShowDialog return OK.
            this.DialogResult = DialogResult.OK;
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.DialogResult = DialogResult.Cancel;
        }

        private void NxSetUser_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "切换用户", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.comboBox1 = new ComboBox();
            this.textBox1 = new TextBox();
            this.button1 = new Button();
            this.button4 = new Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(30, 52);
            this.label1.Name = "label1";
            this.label1.Text = "用户名：";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Location = new Point(95, 48);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(150, 20);
            this.comboBox1.TabIndex = 0;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(30, 86);
            this.label2.Name = "label2";
            this.label2.Text = "密  码：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(95, 82);
            this.textBox1.Name = "textBox1";
            this.textBox1.PasswordChar = '*';
            this.textBox1.Size = new Size(150, 21);
            this.textBox1.TabIndex = 1;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(89, 122);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "确 定";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(170, 122);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 3;
            this.button4.Text = "取 消";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // NxSetUser
            // 
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(280, 160);
            this.ControlBox = false;
            this.Controls.Add(this.label1);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "NxSetUser";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "切换用户";
            this.Paint += new PaintEventHandler(this.NxSetUser_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
