/*
 * Login form for the shop program. It loads the skin images and border sizes into shared GetSet
 * statics, lists workers in the combo box and checks the chosen worker ID and password with
 * NxSetUser.NxCheck. On success it stores the user name, writes a login journal entry, hides
 * itself and calls setform. setform copies the first T_system row into GetSet, shows Form1 and
 * sends it two window messages in order.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 启动窗体（登录）：选职员、输密码。密码正确后读入系统设置（T_system）、升级数据库、打开主窗体并按职员加载皮肤和权限。
    /// 关闭按钮（NxTreeView.NxImageButton）在本窗体上即退出程序。
    /// </summary>
    public class Load : Form
    {
        private Label label1;
        private Label label2;
        private ComboBox comboBox1;
        private TextBox textBox1;
        private Button button1;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();

        public Load()
        {
            // The default applies only when no skin name was set earlier, so a skin chosen before
            // this form opens is kept.
            if (GetSet.GetSet.NxPiFuFileName == null)
            {
                GetSet.GetSet.NxPiFuFileName = "Default.skin";
            }
            // These are read before InitializeComponent and SetMessage, so GetSet already holds
            // the images and border sizes when the Paint handler runs.
            GetSet.GetSet.BackGrongImg = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MainChlide");
            GetSet.GetSet.LogoImg = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "Logo");
            GetSet.GetSet.NxBorderStype = new BorderStype(
                Convert.ToInt32(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BorderStype_Top")),
                Convert.ToInt32(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BorderStype_Down")),
                Convert.ToInt32(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BorderStype_Left")),
                Convert.ToInt32(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BorderStype_Right")));
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Bound rows show WorkerName, while SelectedValue yields WorkerID, which is what
            // NxCheck and NxSetUser.WorkerID receive.
            comboBox1.DataSource = operateDatabase.NxWorker();
            comboBox1.DisplayMember = "WorkerName";
            comboBox1.ValueMember = "WorkerID";
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // The null test covers an empty worker list. Every failure shows the same message and
            // clears only the password box, so the selected worker stays.
            if (comboBox1.SelectedValue == null || !NxFrom.NxSetUser.NxCheck(comboBox1.SelectedValue.ToString(), textBox1.Text))
            {
                MessageBox.Show("密码错误", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                textBox1.Text = "";
                return;
            }
            // The name goes into three shared places before the journal call, which reads it back
            // from GetSet.UserName.
            NxFrom.NxSetUser.UserName = comboBox1.Text;
            NxFrom.NxSetUser.WorkerID = comboBox1.SelectedValue.ToString();
            GetSet.GetSet.UserName = comboBox1.Text;
            operateDatabase._loadName = comboBox1.Text;
            journal.journal._journal("登录", GetSet.GetSet.UserName);
            this.Hide();
            setform();
        }

        private void button4_Click(object sender, EventArgs e)
        {
            Application.Exit();
        }

        /// <summary>
        /// 读入系统设置，升级数据库，打开主窗体：消息 7975 加载皮肤和 NxSetUser.WorkerID 的权限，9966 允许改变窗口大小
        /// </summary>
        public void setform()
        {
            // Only the first T_system row is read. With no rows, every GetSet setting below keeps
            // its earlier value and the main form still opens.
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 * from T_system");
            if (dt.Rows.Count > 0)
            {
                DataRow dr = dt.Rows[0];
                GetSet.GetSet._Title = dr["SoftTitle"].ToString();
                GetSet.GetSet._tuoPan = NxBool(dr["TrayIcon"]);
                GetSet.GetSet._KunCun = NxBool(dr["OutOfKc"]);
                GetSet.GetSet._FilePath = dr["BakPath"].ToString();
                GetSet.GetSet._XFJF = dr["MoneyToPoint"].ToString();
                GetSet.GetSet._XSW = dr["DotLimit"].ToString();
                GetSet.GetSet._HuiYuanShengj = NxBool(dr["VipAutoUp"]);
                GetSet.GetSet.NxSetDateTime = NxBool(dr["PosDate"]);
                GetSet.GetSet.PosCursor = NxBool(dr["PosCursor"]);
                GetSet.GetSet.AfterXFPrint = NxBool(dr["AfterXFPrint"]);
                GetSet.GetSet.Pos58aigo = NxBool(dr["pos58aigo"]);
                GetSet.GetSet.SamllHead = dr["SmallHead"].ToString();
                GetSet.GetSet.SmallTel = dr["SmallTel"].ToString();
                GetSet.GetSet.SmallAdress = dr["SmallAddress"].ToString();
                GetSet.GetSet.Copys = dr["Copys"].ToString();
                GetSet.GetSet._NxPosComboBox = dr["PosName"].ToString();
                // Trim tolerates padding around the stored name. For any other PosName, the width
                // and the four percentages are left unchanged here.
                if (dr["PosName"].ToString().Trim() == "自定义尺寸")
                {
                    // 自定义尺寸不带预设：宽度与各列比例取 T_system 中保存的值
                    GetSet.GetSet._NxPosWidth = Convert.ToDecimal(dr["PosWidth"]);
                    GetSet.GetSet._NxMCPercent = Convert.ToDecimal(dr["MCPercent"]);
                    GetSet.GetSet._NxSLPercent = Convert.ToDecimal(dr["SLPercent"]);
                    GetSet.GetSet._NxZKPercent = Convert.ToDecimal(dr["ZKPercent"]);
                    GetSet.GetSet._NxHJPercent = Convert.ToDecimal(dr["HJPercent"]);
                }
            }
            GetSet.GetSet._VIpAigo = "";
            operateDatabase.btnEditPwd();
            Form1 NxMain = new Form1();
            NxMain.Show();
            // SendMessage is synchronous, so the IsDisposed check after it sees the effect of the
            // first message.
            User32.User32.SendMessage(NxMain.Handle, 7975, IntPtr.Zero, IntPtr.Zero);
            // 没有权限的职员：7975 已提示并退出程序
            if (!NxMain.IsDisposed)
            {
                // The login form was hidden, not closed, so its handle is still valid to pass to
                // the main form.
                User32.User32.SendMessage(NxMain.Handle, 9966, this.Handle, IntPtr.Zero);
            }
        }

        /// <summary>
        /// Unboxes only real bools. For example, true gives true, while false, DBNull.Value or an
        /// int 1 all give false.
        /// </summary>
        static bool NxBool(object o)
        {
            return o is bool && (bool)o;
        }

        private void Load_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Exceptions from skinned drawing are swallowed so they do not escape the Paint
                // event. The colour Print returns becomes the form background.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "用户登录", "  ");
            }
            catch { }
        }

        /// <summary>
        /// AcceptButton makes Enter in the password box run the login click. FormBorderStyle.None
        /// leaves the frame entirely to the Paint handler.
        /// </summary>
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
            this.label1.Location = new Point(50, 62);
            this.label1.Name = "label1";
            this.label1.Text = "用户名：";
            // 
            // comboBox1
            // 
            this.comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBox1.Location = new Point(115, 58);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new Size(160, 20);
            this.comboBox1.TabIndex = 0;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(50, 98);
            this.label2.Name = "label2";
            this.label2.Text = "密  码：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new Point(115, 94);
            this.textBox1.Name = "textBox1";
            this.textBox1.PasswordChar = '*';
            this.textBox1.Size = new Size(160, 21);
            this.textBox1.TabIndex = 1;
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(115, 136);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 2;
            this.button1.Text = "登 录";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(200, 136);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 3;
            this.button4.Text = "退 出";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // Load
            // 
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(330, 185);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.button4);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "Load";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "用户登录";
            this.Paint += new PaintEventHandler(this.Load_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
