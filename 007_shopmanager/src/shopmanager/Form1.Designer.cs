namespace shopmanager
{
    partial class Form1
    {
        /// <summary>
        /// 设计器所必需的变量。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows 窗体设计器生成的代码

        /// <summary>
        /// 设计器支持所需的方法 - 不要
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.pictureBox10 = new System.Windows.Forms.PictureBox();
            this.pictureBox9 = new System.Windows.Forms.PictureBox();
            this.pictureBox6 = new System.Windows.Forms.PictureBox();
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.statusStrip1 = new System.Windows.Forms.StatusStrip();
            this.toolStripStatusLabel6 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel7 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel24 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel25 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel31 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel5 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel8 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel11 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel12 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel17 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel20 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel21 = new System.Windows.Forms.ToolStripStatusLabel();
            this.xPanderPanelList1 = new BSE.Windows.Forms.XPanderPanelList();
            this.xPanderPanel2 = new BSE.Windows.Forms.XPanderPanel();
            this.QX_SPXS = new System.Windows.Forms.PictureBox();
            this.QX_XSTH = new System.Windows.Forms.PictureBox();
            this.QX_MRMX = new System.Windows.Forms.PictureBox();
            this.pictureBox30 = new System.Windows.Forms.PictureBox();
            this.xPanderPanel3 = new BSE.Windows.Forms.XPanderPanel();
            this.QX_HYZL = new System.Windows.Forms.PictureBox();
            this.QX_LPZS = new System.Windows.Forms.PictureBox();
            this.QX_CXSX = new System.Windows.Forms.PictureBox();
            this.pictureBox29 = new System.Windows.Forms.PictureBox();
            this.xPanderPanel4 = new BSE.Windows.Forms.XPanderPanel();
            this.QX_SPZL = new System.Windows.Forms.PictureBox();
            this.QX_CGJH = new System.Windows.Forms.PictureBox();
            this.pictureBox34 = new System.Windows.Forms.PictureBox();
            this.QX_DQKC = new System.Windows.Forms.PictureBox();
            this.QX_KCYD = new System.Windows.Forms.PictureBox();
            this.pictureBox31 = new System.Windows.Forms.PictureBox();
            this.pictureBox32 = new System.Windows.Forms.PictureBox();
            this.QX_TJCX = new BSE.Windows.Forms.XPanderPanel();
            this.pictureBox15 = new System.Windows.Forms.PictureBox();
            this.pictureBox13 = new System.Windows.Forms.PictureBox();
            this.pictureBox14 = new System.Windows.Forms.PictureBox();
            this.pictureBox16 = new System.Windows.Forms.PictureBox();
            this.pictureBox17 = new System.Windows.Forms.PictureBox();
            this.pictureBox18 = new System.Windows.Forms.PictureBox();
            this.pictureBox19 = new System.Windows.Forms.PictureBox();
            this.QX_XTSZ = new BSE.Windows.Forms.XPanderPanel();
            this.pictureBox25 = new System.Windows.Forms.PictureBox();
            this.pictureBox20 = new System.Windows.Forms.PictureBox();
            this.pictureBox21 = new System.Windows.Forms.PictureBox();
            this.pictureBox24 = new System.Windows.Forms.PictureBox();
            this.pictureBox33 = new System.Windows.Forms.PictureBox();
            this.xPanderPanel7 = new BSE.Windows.Forms.XPanderPanel();
            this.pictureBox26 = new System.Windows.Forms.PictureBox();
            this.pictureBox27 = new System.Windows.Forms.PictureBox();
            this.pictureBox28 = new System.Windows.Forms.PictureBox();
            this.pictureBox12 = new System.Windows.Forms.PictureBox();
            this.xPanderPanel8 = new BSE.Windows.Forms.XPanderPanel();
            this.pictureBox35 = new System.Windows.Forms.PictureBox();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.QX_SJ = new System.Windows.Forms.PictureBox();
            this.panel14 = new System.Windows.Forms.Panel();
            this.xiaoshou = new System.Windows.Forms.Panel();
            this.meirimingxiVIEW = new System.Windows.Forms.Panel();
            this.huiyuanziliao = new System.Windows.Forms.Panel();
            this.lipingzengshong = new System.Windows.Forms.Panel();
            this.shangpinziliao = new System.Windows.Forms.Panel();
            this.caigoujinghuo = new System.Windows.Forms.Panel();
            this.panel15 = new System.Windows.Forms.Panel();
            this.KunCunYiDong = new System.Windows.Forms.Panel();
            this.dangqiankucun = new System.Windows.Forms.Panel();
            this.tuihuopaihangbang = new System.Windows.Forms.Panel();
            this.huiyuanxiaofeitongji = new System.Windows.Forms.Panel();
            this.yuangongyejipaihangbang = new System.Windows.Forms.Panel();
            this.xiaoshouribaobiao = new System.Windows.Forms.Panel();
            this.shangpinxiaoshoupaihang = new System.Windows.Forms.Panel();
            this.xiaoshouyuebaobiao = new System.Windows.Forms.Panel();
            this.xiaoshounianbaobiao = new System.Windows.Forms.Panel();
            this.chuxiaoduanxin = new System.Windows.Forms.Panel();
            this.label11 = new System.Windows.Forms.Label();
            this.imageButton71 = new LT.WinForm.ImageButton.ImageButton();
            this.imageButton67 = new LT.WinForm.ImageButton.ImageButton();
            this.imageButtonUpdate = new LT.WinForm.ImageButton.ImageButton();
            this.webBrowser4 = new System.Windows.Forms.WebBrowser();
            this.label12 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.label14 = new System.Windows.Forms.Label();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.label7 = new System.Windows.Forms.Label();
            this.textBox2 = new System.Windows.Forms.TextBox();
            this.pictureBox5 = new System.Windows.Forms.PictureBox();
            this.label15 = new System.Windows.Forms.Label();
            this.textBox1 = new System.Windows.Forms.TextBox();
            this.pictureBox4 = new System.Windows.Forms.PictureBox();
            this.imageButton68 = new LT.WinForm.ImageButton.ImageButton();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label58 = new System.Windows.Forms.Label();
            this.label16 = new System.Windows.Forms.Label();
            this.comboBox14 = new System.Windows.Forms.ComboBox();
            this.checkBox2 = new System.Windows.Forms.CheckBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.pos58aigoCheckBox = new System.Windows.Forms.CheckBox();
            this.comboBox17 = new System.Windows.Forms.ComboBox();
            this.tableLayoutPanel12 = new System.Windows.Forms.TableLayoutPanel();
            this.dataGridView1 = new System.Windows.Forms.DataGridView();
            this.dataGridView21 = new System.Windows.Forms.DataGridView();
            this.商品编号 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.名称 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.数量 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.原价 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.折扣 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.会员折扣 = new System.Windows.Forms.DataGridViewCheckBoxColumn();
            this.赠送积分 = new System.Windows.Forms.DataGridViewCheckBoxColumn();
            this.售价 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.售价小计 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.销售人员 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.销售人员ID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.库存数量 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.赠送商品 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.goodBarCodeDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.goodIDDataGridViewTextBoxColumn21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.goodNameDataGridViewTextBoxColumn21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.outPriceDataGridViewTextBoxColumn21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.xSSLDataGridViewTextBoxColumn21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.myRemarkDataGridViewTextBoxColumn21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.label94 = new System.Windows.Forms.Label();
            this.textBox75 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.textBox21 = new System.Windows.Forms.TextBox();
            this.label149 = new System.Windows.Forms.Label();
            this.textBox74 = new System.Windows.Forms.TextBox();
            this.pictureBox23 = new System.Windows.Forms.PictureBox();
            this.imageButton10 = new LT.WinForm.ImageButton.ImageButton();
            this.label18 = new System.Windows.Forms.Label();
            this.imageButton53 = new LT.WinForm.ImageButton.ImageButton();
            this.dataGridView2 = new System.Windows.Forms.DataGridView();
            this.mIDDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label19 = new System.Windows.Forms.Label();
            this.dataGridView3 = new System.Windows.Forms.DataGridView();
            this.label20 = new System.Windows.Forms.Label();
            this.label21 = new System.Windows.Forms.Label();
            this.textBox18 = new System.Windows.Forms.TextBox();
            this.button34 = new System.Windows.Forms.Button();
            this.button1 = new System.Windows.Forms.Button();
            this.button2 = new System.Windows.Forms.Button();
            this.button19 = new System.Windows.Forms.Button();
            this.button22 = new System.Windows.Forms.Button();
            this.imageButton66 = new LT.WinForm.ImageButton.ImageButton();
            this.vipViewDataGridView = new System.Windows.Forms.DataGridView();
            this.Column4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.CardNO = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.VipName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.MC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.CardPoint = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.StartDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.TolMoney = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.TolCount = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.VipSex = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.VipTel = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.VipAddress = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.MyRemark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.brithday = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label22 = new System.Windows.Forms.Label();
            this.comboBox4 = new System.Windows.Forms.ComboBox();
            this.label23 = new System.Windows.Forms.Label();
            this.dateTimePicker5 = new System.Windows.Forms.DateTimePicker();
            this.label24 = new System.Windows.Forms.Label();
            this.dateTimePicker4 = new System.Windows.Forms.DateTimePicker();
            this.label25 = new System.Windows.Forms.Label();
            this.textBox17 = new System.Windows.Forms.TextBox();
            this.button28 = new System.Windows.Forms.Button();
            this.button33 = new System.Windows.Forms.Button();
            this.button32 = new System.Windows.Forms.Button();
            this.dataGridView6 = new System.Windows.Forms.DataGridView();
            this.dataGridViewTextBoxColumn25 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsCardNO = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsVipName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsTolPoint = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsTolCount = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsTolMoney = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsOpDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsOpWorker = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpzsMyRemark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxGoodID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxGoodName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxMC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxCostPrice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxOutPrice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxSL = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxtolMoney = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.lpmxKCSL = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label26 = new System.Windows.Forms.Label();
            this.textBox16 = new System.Windows.Forms.TextBox();
            this.label27 = new System.Windows.Forms.Label();
            this.textBox15 = new System.Windows.Forms.TextBox();
            this.dataGridView5 = new System.Windows.Forms.DataGridView();
            this.label28 = new System.Windows.Forms.Label();
            this.textBox14 = new System.Windows.Forms.TextBox();
            this.label29 = new System.Windows.Forms.Label();
            this.textBox12 = new System.Windows.Forms.TextBox();
            this.label30 = new System.Windows.Forms.Label();
            this.imageButton39 = new LT.WinForm.ImageButton.ImageButton();
            this.treeView1 = new System.Windows.Forms.TreeView();
            this.dataGridView4 = new System.Windows.Forms.DataGridView();
            this.dataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlGoodName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlBarCode = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlMC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlInPrice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlPinYin = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.spzlRemark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn24 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn23 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.GoodsID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label31 = new System.Windows.Forms.Label();
            this.comboBox6 = new System.Windows.Forms.ComboBox();
            this.label32 = new System.Windows.Forms.Label();
            this.dateTimePicker6 = new System.Windows.Forms.DateTimePicker();
            this.label33 = new System.Windows.Forms.Label();
            this.dateTimePicker7 = new System.Windows.Forms.DateTimePicker();
            this.label34 = new System.Windows.Forms.Label();
            this.treeComboBox2 = new TreeComboBox.TreeComboBox();
            this.button50 = new System.Windows.Forms.Button();
            this.imageButton70 = new LT.WinForm.ImageButton.ImageButton();
            this.imageButtonJinHuo = new LT.WinForm.ImageButton.ImageButton();
            this.dataGridView8 = new System.Windows.Forms.DataGridView();
            this.Column26 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhPCBH = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhRq = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhGoodID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhGoodName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhSPLBMC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhGHS = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhShouJia = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cgjhRemark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Column28 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label35 = new System.Windows.Forms.Label();
            this.textBox22 = new System.Windows.Forms.TextBox();
            this.label36 = new System.Windows.Forms.Label();
            this.textBox23 = new System.Windows.Forms.TextBox();
            this.label37 = new System.Windows.Forms.Label();
            this.comboBox5 = new System.Windows.Forms.ComboBox();
            this.label38 = new System.Windows.Forms.Label();
            this.dateTimePicker23 = new System.Windows.Forms.DateTimePicker();
            this.label39 = new System.Windows.Forms.Label();
            this.dateTimePicker22 = new System.Windows.Forms.DateTimePicker();
            this.imageButton40 = new LT.WinForm.ImageButton.ImageButton();
            this.imageButton72 = new LT.WinForm.ImageButton.ImageButton();
            this.imageButton69 = new LT.WinForm.ImageButton.ImageButton();
            this.dataGridView19 = new System.Windows.Forms.DataGridView();
            this.mIDDataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsmRq = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsmOpWorker = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsmRamark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.sLDataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.moneyDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label40 = new System.Windows.Forms.Label();
            this.textBox83 = new System.Windows.Forms.TextBox();
            this.label41 = new System.Windows.Forms.Label();
            this.textBox86 = new System.Windows.Forms.TextBox();
            this.label42 = new System.Windows.Forms.Label();
            this.textBox85 = new System.Windows.Forms.TextBox();
            this.gHS_DDataGridView = new System.Windows.Forms.DataGridView();
            this.tHSLDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsdGoodID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsdGoodName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsdInPrice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.ghsdGHC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.sumPriceDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label43 = new System.Windows.Forms.Label();
            this.textBox79 = new System.Windows.Forms.TextBox();
            this.label44 = new System.Windows.Forms.Label();
            this.textBox82 = new System.Windows.Forms.TextBox();
            this.label45 = new System.Windows.Forms.Label();
            this.textBox81 = new System.Windows.Forms.TextBox();
            this.label46 = new System.Windows.Forms.Label();
            this.comboBox7 = new System.Windows.Forms.ComboBox();
            this.label47 = new System.Windows.Forms.Label();
            this.dateTimePicker9 = new System.Windows.Forms.DateTimePicker();
            this.label48 = new System.Windows.Forms.Label();
            this.dateTimePicker8 = new System.Windows.Forms.DateTimePicker();
            this.label49 = new System.Windows.Forms.Label();
            this.textBox26 = new System.Windows.Forms.TextBox();
            this.button51 = new System.Windows.Forms.Button();
            this.button56 = new System.Windows.Forms.Button();
            this.dataGridView9 = new System.Windows.Forms.DataGridView();
            this.goodNameDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.kcydBDLX = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.kcydRq = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.kcydRemark = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn54 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dataGridViewTextBoxColumn62 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.SL = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.GoodID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label50 = new System.Windows.Forms.Label();
            this.textBox73 = new System.Windows.Forms.TextBox();
            this.label51 = new System.Windows.Forms.Label();
            this.textBox72 = new System.Windows.Forms.TextBox();
            this.label52 = new System.Windows.Forms.Label();
            this.dataGridView10 = new System.Windows.Forms.DataGridView();
            this.dataGridViewTextBoxColumn82 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcGoodID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcGoodName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcBarCode = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcMC = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcOutPrice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dqkcOutMen = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.XSSL = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label53 = new System.Windows.Forms.Label();
            this.comboBox3 = new System.Windows.Forms.ComboBox();
            this.label54 = new System.Windows.Forms.Label();
            this.dateTimePicker13 = new System.Windows.Forms.DateTimePicker();
            this.label55 = new System.Windows.Forms.Label();
            this.dateTimePicker12 = new System.Windows.Forms.DateTimePicker();
            this.label56 = new System.Windows.Forms.Label();
            this.textBox33 = new System.Windows.Forms.TextBox();
            this.button40 = new System.Windows.Forms.Button();
            this.dataGridView7 = new System.Windows.Forms.DataGridView();
            this.slDataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.tolMoneyDataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label57 = new System.Windows.Forms.Label();
            this.textBox13 = new System.Windows.Forms.TextBox();
            this.label59 = new System.Windows.Forms.Label();
            this.textBox20 = new System.Windows.Forms.TextBox();
            this.label60 = new System.Windows.Forms.Label();
            this.textBox19 = new System.Windows.Forms.TextBox();
            this.label61 = new System.Windows.Forms.Label();
            this.label62 = new System.Windows.Forms.Label();
            this.dateTimePicker25 = new System.Windows.Forms.DateTimePicker();
            this.label63 = new System.Windows.Forms.Label();
            this.dateTimePicker24 = new System.Windows.Forms.DateTimePicker();
            this.label64 = new System.Windows.Forms.Label();
            this.textBox25 = new System.Windows.Forms.TextBox();
            this.button62 = new System.Windows.Forms.Button();
            this.dataGridView11 = new System.Windows.Forms.DataGridView();
            this.Column49 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label65 = new System.Windows.Forms.Label();
            this.textBox28 = new System.Windows.Forms.TextBox();
            this.dataGridView23 = new System.Windows.Forms.DataGridView();
            this.label66 = new System.Windows.Forms.Label();
            this.textBox43 = new System.Windows.Forms.TextBox();
            this.label67 = new System.Windows.Forms.Label();
            this.textBox93 = new System.Windows.Forms.TextBox();
            this.label68 = new System.Windows.Forms.Label();
            this.comboBox13 = new System.Windows.Forms.ComboBox();
            this.label69 = new System.Windows.Forms.Label();
            this.dateTimePicker15 = new System.Windows.Forms.DateTimePicker();
            this.label70 = new System.Windows.Forms.Label();
            this.dateTimePicker14 = new System.Windows.Forms.DateTimePicker();
            this.button69 = new System.Windows.Forms.Button();
            this.dataGridView14 = new System.Windows.Forms.DataGridView();
            this.Column67 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label71 = new System.Windows.Forms.Label();
            this.textBox71 = new System.Windows.Forms.TextBox();
            this.label72 = new System.Windows.Forms.Label();
            this.textBox42 = new System.Windows.Forms.TextBox();
            this.label73 = new System.Windows.Forms.Label();
            this.textBox40 = new System.Windows.Forms.TextBox();
            this.label74 = new System.Windows.Forms.Label();
            this.textBox41 = new System.Windows.Forms.TextBox();
            this.label75 = new System.Windows.Forms.Label();
            this.textBox39 = new System.Windows.Forms.TextBox();
            this.dataGridView20 = new System.Windows.Forms.DataGridView();
            this.label76 = new System.Windows.Forms.Label();
            this.textBox84 = new System.Windows.Forms.TextBox();
            this.label77 = new System.Windows.Forms.Label();
            this.textBox80 = new System.Windows.Forms.TextBox();
            this.label78 = new System.Windows.Forms.Label();
            this.textBox91 = new System.Windows.Forms.TextBox();
            this.label79 = new System.Windows.Forms.Label();
            this.label80 = new System.Windows.Forms.Label();
            this.dateTimePicker17 = new System.Windows.Forms.DateTimePicker();
            this.label81 = new System.Windows.Forms.Label();
            this.dateTimePicker16 = new System.Windows.Forms.DateTimePicker();
            this.button43 = new System.Windows.Forms.Button();
            this.dataGridView15 = new System.Windows.Forms.DataGridView();
            this.label82 = new System.Windows.Forms.Label();
            this.textBox37 = new System.Windows.Forms.TextBox();
            this.label83 = new System.Windows.Forms.Label();
            this.textBox44 = new System.Windows.Forms.TextBox();
            this.label84 = new System.Windows.Forms.Label();
            this.textBox38 = new System.Windows.Forms.TextBox();
            this.label85 = new System.Windows.Forms.Label();
            this.textBox76 = new System.Windows.Forms.TextBox();
            this.label86 = new System.Windows.Forms.Label();
            this.comboBox8 = new System.Windows.Forms.ComboBox();
            this.label87 = new System.Windows.Forms.Label();
            this.dateTimePicker11 = new System.Windows.Forms.DateTimePicker();
            this.label88 = new System.Windows.Forms.Label();
            this.dateTimePicker10 = new System.Windows.Forms.DateTimePicker();
            this.label89 = new System.Windows.Forms.Label();
            this.treeComboBox1 = new TreeComboBox.TreeComboBox();
            this.button37 = new System.Windows.Forms.Button();
            this.dataGridView22 = new System.Windows.Forms.DataGridView();
            this.goodIDDataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.label90 = new System.Windows.Forms.Label();
            this.textBox29 = new System.Windows.Forms.TextBox();
            this.label91 = new System.Windows.Forms.Label();
            this.textBox31 = new System.Windows.Forms.TextBox();
            this.label92 = new System.Windows.Forms.Label();
            this.textBox30 = new System.Windows.Forms.TextBox();
            this.label93 = new System.Windows.Forms.Label();
            this.textBox78 = new System.Windows.Forms.TextBox();
            this.dataGridView24 = new System.Windows.Forms.DataGridView();
            this.label95 = new System.Windows.Forms.Label();
            this.label96 = new System.Windows.Forms.Label();
            this.label111 = new System.Windows.Forms.Label();
            this.dateTimePicker33 = new System.Windows.Forms.DateTimePicker();
            this.label112 = new System.Windows.Forms.Label();
            this.dateTimePicker32 = new System.Windows.Forms.DateTimePicker();
            this.button111 = new System.Windows.Forms.Button();
            this.dataGridView31 = new System.Windows.Forms.DataGridView();
            this.label113 = new System.Windows.Forms.Label();
            this.dataGridView32 = new System.Windows.Forms.DataGridView();
            this.label114 = new System.Windows.Forms.Label();
            this.textBox111 = new System.Windows.Forms.TextBox();
            this.label115 = new System.Windows.Forms.Label();
            this.textBox112 = new System.Windows.Forms.TextBox();
            this.label116 = new System.Windows.Forms.Label();
            this.textBox113 = new System.Windows.Forms.TextBox();
            this.label117 = new System.Windows.Forms.Label();
            this.textBox114 = new System.Windows.Forms.TextBox();
            this.label121 = new System.Windows.Forms.Label();
            this.dateTimePicker35 = new System.Windows.Forms.DateTimePicker();
            this.label122 = new System.Windows.Forms.Label();
            this.dateTimePicker34 = new System.Windows.Forms.DateTimePicker();
            this.button112 = new System.Windows.Forms.Button();
            this.dataGridView33 = new System.Windows.Forms.DataGridView();
            this.label123 = new System.Windows.Forms.Label();
            this.dataGridView34 = new System.Windows.Forms.DataGridView();
            this.label124 = new System.Windows.Forms.Label();
            this.textBox115 = new System.Windows.Forms.TextBox();
            this.label125 = new System.Windows.Forms.Label();
            this.textBox116 = new System.Windows.Forms.TextBox();
            this.label126 = new System.Windows.Forms.Label();
            this.textBox117 = new System.Windows.Forms.TextBox();
            this.label127 = new System.Windows.Forms.Label();
            this.textBox118 = new System.Windows.Forms.TextBox();
            this.label97 = new System.Windows.Forms.Label();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.toolStripMenuItem19 = new System.Windows.Forms.ToolStripMenuItem();
            this.赠品ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem20 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem25 = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip2 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.修改ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.删除ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip3 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip4 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip5 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip6 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip7 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip8 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip9 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip10 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip11 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip12 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip13 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.删除销售单ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip14 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.toolStripMenuItem21 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem22 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem23 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem24 = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip15 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.打印主表ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.打印副表ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.导出主表ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.导出副表ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip16 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.打印主表ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.打印副表ToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
            this.导出主表ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.导出副表ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip17 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.打印主表ToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
            this.打印副表ToolStripMenuItem3 = new System.Windows.Forms.ToolStripMenuItem();
            this.导出主表ToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
            this.到出副表ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip18 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuStrip19 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.XSRIBiaoBIao = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.timer3 = new System.Windows.Forms.Timer(this.components);
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.backgroundWorker2 = new System.ComponentModel.BackgroundWorker();
            this.backgroundWorker3 = new System.ComponentModel.BackgroundWorker();
            this.NxBackMingX = new System.ComponentModel.BackgroundWorker();
            this.notifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).BeginInit();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            this.statusStrip1.SuspendLayout();
            this.xPanderPanelList1.SuspendLayout();
            this.xPanderPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.QX_SPXS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_XSTH)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_MRMX)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox30)).BeginInit();
            this.xPanderPanel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.QX_HYZL)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_LPZS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_CXSX)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox29)).BeginInit();
            this.xPanderPanel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.QX_SPZL)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_CGJH)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox34)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_DQKC)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_KCYD)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox31)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox32)).BeginInit();
            this.QX_TJCX.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox15)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox13)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox14)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox16)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox17)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox18)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox19)).BeginInit();
            this.QX_XTSZ.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox25)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox20)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox21)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox24)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox33)).BeginInit();
            this.xPanderPanel7.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox26)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox27)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox28)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox12)).BeginInit();
            this.xPanderPanel8.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox35)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_SJ)).BeginInit();
            this.panel14.SuspendLayout();
            this.xiaoshou.SuspendLayout();
            this.meirimingxiVIEW.SuspendLayout();
            this.huiyuanziliao.SuspendLayout();
            this.lipingzengshong.SuspendLayout();
            this.shangpinziliao.SuspendLayout();
            this.caigoujinghuo.SuspendLayout();
            this.panel15.SuspendLayout();
            this.KunCunYiDong.SuspendLayout();
            this.dangqiankucun.SuspendLayout();
            this.tuihuopaihangbang.SuspendLayout();
            this.huiyuanxiaofeitongji.SuspendLayout();
            this.yuangongyejipaihangbang.SuspendLayout();
            this.xiaoshouribaobiao.SuspendLayout();
            this.shangpinxiaoshoupaihang.SuspendLayout();
            this.xiaoshouyuebaobiao.SuspendLayout();
            this.xiaoshounianbaobiao.SuspendLayout();
            this.chuxiaoduanxin.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox4)).BeginInit();
            this.tableLayoutPanel12.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView21)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox23)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.vipViewDataGridView)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView19)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gHS_DDataGridView)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView11)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView23)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView14)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView20)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView15)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView31)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView32)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView33)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView34)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView22)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView24)).BeginInit();
            this.contextMenuStrip1.SuspendLayout();
            this.contextMenuStrip2.SuspendLayout();
            this.contextMenuStrip13.SuspendLayout();
            this.contextMenuStrip14.SuspendLayout();
            this.contextMenuStrip15.SuspendLayout();
            this.contextMenuStrip16.SuspendLayout();
            this.contextMenuStrip17.SuspendLayout();
            this.SuspendLayout();
            // 
            // pictureBox10
            // 
            this.pictureBox10.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.pictureBox10.BackColor = System.Drawing.Color.Transparent;
            this.pictureBox10.Cursor = System.Windows.Forms.Cursors.SizeNWSE;
            this.pictureBox10.Location = new System.Drawing.Point(1012, 694);
            this.pictureBox10.Name = "pictureBox10";
            this.pictureBox10.Size = new System.Drawing.Size(12, 6);
            this.pictureBox10.TabIndex = 0;
            this.pictureBox10.TabStop = false;
            this.pictureBox10.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox10_MouseDown_1);
            // 
            // pictureBox9
            // 
            this.pictureBox9.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.pictureBox9.BackColor = System.Drawing.Color.Transparent;
            this.pictureBox9.Cursor = System.Windows.Forms.Cursors.SizeWE;
            this.pictureBox9.Location = new System.Drawing.Point(1021, 30);
            this.pictureBox9.Name = "pictureBox9";
            this.pictureBox9.Size = new System.Drawing.Size(3, 664);
            this.pictureBox9.TabIndex = 1;
            this.pictureBox9.TabStop = false;
            this.pictureBox9.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox9_MouseDown_1);
            // 
            // pictureBox6
            // 
            this.pictureBox6.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.pictureBox6.BackColor = System.Drawing.Color.Transparent;
            this.pictureBox6.Cursor = System.Windows.Forms.Cursors.SizeNS;
            this.pictureBox6.Location = new System.Drawing.Point(0, 697);
            this.pictureBox6.Name = "pictureBox6";
            this.pictureBox6.Size = new System.Drawing.Size(1012, 3);
            this.pictureBox6.TabIndex = 2;
            this.pictureBox6.TabStop = false;
            this.pictureBox6.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox6_MouseDown_1);
            // 
            // splitContainer1
            // 
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.splitContainer1.Location = new System.Drawing.Point(3, 30);
            this.splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            this.splitContainer1.Panel1.Controls.Add(this.xPanderPanelList1);
            // 
            // splitContainer1.Panel2
            // 
            this.splitContainer1.Panel2.Controls.Add(this.panel14);
            this.splitContainer1.Panel2.Controls.Add(this.xiaoshou);
            this.splitContainer1.Panel2.Controls.Add(this.meirimingxiVIEW);
            this.splitContainer1.Panel2.Controls.Add(this.huiyuanziliao);
            this.splitContainer1.Panel2.Controls.Add(this.lipingzengshong);
            this.splitContainer1.Panel2.Controls.Add(this.shangpinziliao);
            this.splitContainer1.Panel2.Controls.Add(this.caigoujinghuo);
            this.splitContainer1.Panel2.Controls.Add(this.panel15);
            this.splitContainer1.Panel2.Controls.Add(this.KunCunYiDong);
            this.splitContainer1.Panel2.Controls.Add(this.dangqiankucun);
            this.splitContainer1.Panel2.Controls.Add(this.tuihuopaihangbang);
            this.splitContainer1.Panel2.Controls.Add(this.huiyuanxiaofeitongji);
            this.splitContainer1.Panel2.Controls.Add(this.yuangongyejipaihangbang);
            this.splitContainer1.Panel2.Controls.Add(this.xiaoshouribaobiao);
            this.splitContainer1.Panel2.Controls.Add(this.shangpinxiaoshoupaihang);
            this.splitContainer1.Panel2.Controls.Add(this.xiaoshouyuebaobiao);
            this.splitContainer1.Panel2.Controls.Add(this.xiaoshounianbaobiao);
            this.splitContainer1.Panel2.Controls.Add(this.chuxiaoduanxin);
            this.splitContainer1.Size = new System.Drawing.Size(1018, 645);
            this.splitContainer1.SplitterDistance = 180;
            this.splitContainer1.TabIndex = 3;
            // 
            // xPanderPanelList1
            // 
            this.xPanderPanelList1.Controls.Add(this.xPanderPanel2);
            this.xPanderPanelList1.Controls.Add(this.xPanderPanel3);
            this.xPanderPanelList1.Controls.Add(this.xPanderPanel4);
            this.xPanderPanelList1.Controls.Add(this.QX_TJCX);
            this.xPanderPanelList1.Controls.Add(this.QX_XTSZ);
            this.xPanderPanelList1.Controls.Add(this.xPanderPanel7);
            this.xPanderPanelList1.Controls.Add(this.xPanderPanel8);
            this.xPanderPanelList1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xPanderPanelList1.Location = new System.Drawing.Point(0, 0);
            this.xPanderPanelList1.Name = "xPanderPanelList1";
            this.xPanderPanelList1.Size = new System.Drawing.Size(180, 645);
            this.xPanderPanelList1.TabIndex = 0;
            // 
            // xPanderPanel2
            // 
            this.xPanderPanel2.Controls.Add(this.QX_SPXS);
            this.xPanderPanel2.Controls.Add(this.QX_XSTH);
            this.xPanderPanel2.Controls.Add(this.QX_MRMX);
            this.xPanderPanel2.Controls.Add(this.pictureBox30);
            this.xPanderPanel2.Expand = true;
            this.xPanderPanel2.Name = "xPanderPanel2";
            this.xPanderPanel2.Size = new System.Drawing.Size(180, 185);
            this.xPanderPanel2.TabIndex = 0;
            this.xPanderPanel2.Text = "销售管理";
            this.xPanderPanel2.Click += new System.EventHandler(this.xPanderPanel2_Click);
            this.xPanderPanel2.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // QX_SPXS
            // 
            this.QX_SPXS.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_SPXS.Location = new System.Drawing.Point(16, 31);
            this.QX_SPXS.Name = "QX_SPXS";
            this.QX_SPXS.Size = new System.Drawing.Size(64, 64);
            this.QX_SPXS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_SPXS.TabIndex = 0;
            this.QX_SPXS.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_SPXS, "商品销售");
            this.QX_SPXS.Click += new System.EventHandler(this.pictureBox1_Click);
            this.QX_SPXS.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox1_MouseDown);
            this.QX_SPXS.MouseEnter += new System.EventHandler(this.pictureBox1_MouseEnter);
            this.QX_SPXS.MouseLeave += new System.EventHandler(this.pictureBox1_MouseLeave);
            // 
            // QX_XSTH
            // 
            this.QX_XSTH.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_XSTH.Location = new System.Drawing.Point(100, 31);
            this.QX_XSTH.Name = "QX_XSTH";
            this.QX_XSTH.Size = new System.Drawing.Size(64, 64);
            this.QX_XSTH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_XSTH.TabIndex = 1;
            this.QX_XSTH.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_XSTH, "销售退货");
            this.QX_XSTH.Click += new System.EventHandler(this.pictureBox2_Click);
            this.QX_XSTH.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox2_MouseDown);
            this.QX_XSTH.MouseEnter += new System.EventHandler(this.pictureBox2_MouseEnter);
            this.QX_XSTH.MouseLeave += new System.EventHandler(this.pictureBox2_MouseLeave);
            // 
            // QX_MRMX
            // 
            this.QX_MRMX.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_MRMX.Location = new System.Drawing.Point(16, 107);
            this.QX_MRMX.Name = "QX_MRMX";
            this.QX_MRMX.Size = new System.Drawing.Size(64, 64);
            this.QX_MRMX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_MRMX.TabIndex = 2;
            this.QX_MRMX.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_MRMX, "每日明细");
            this.QX_MRMX.Click += new System.EventHandler(this.pictureBox3_Click);
            this.QX_MRMX.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox3_MouseDown);
            this.QX_MRMX.MouseEnter += new System.EventHandler(this.pictureBox3_MouseEnter);
            this.QX_MRMX.MouseLeave += new System.EventHandler(this.pictureBox3_MouseLeave);
            // 
            // pictureBox30
            // 
            this.pictureBox30.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox30.Location = new System.Drawing.Point(100, 107);
            this.pictureBox30.Name = "pictureBox30";
            this.pictureBox30.Size = new System.Drawing.Size(64, 64);
            this.pictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox30.TabIndex = 3;
            this.pictureBox30.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox30, "换货");
            this.pictureBox30.Click += new System.EventHandler(this.pictureBox30_Click);
            this.pictureBox30.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox30_MouseDown);
            this.pictureBox30.MouseEnter += new System.EventHandler(this.pictureBox30_MouseEnter);
            this.pictureBox30.MouseLeave += new System.EventHandler(this.pictureBox30_MouseLeave);
            // 
            // xPanderPanel3
            // 
            this.xPanderPanel3.Controls.Add(this.QX_HYZL);
            this.xPanderPanel3.Controls.Add(this.QX_LPZS);
            this.xPanderPanel3.Controls.Add(this.QX_CXSX);
            this.xPanderPanel3.Controls.Add(this.pictureBox29);
            this.xPanderPanel3.Name = "xPanderPanel3";
            this.xPanderPanel3.Size = new System.Drawing.Size(180, 185);
            this.xPanderPanel3.TabIndex = 1;
            this.xPanderPanel3.Text = "会员管理";
            this.xPanderPanel3.Click += new System.EventHandler(this.xPanderPanel3_Click);
            this.xPanderPanel3.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // QX_HYZL
            // 
            this.QX_HYZL.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_HYZL.Location = new System.Drawing.Point(16, 31);
            this.QX_HYZL.Name = "QX_HYZL";
            this.QX_HYZL.Size = new System.Drawing.Size(64, 64);
            this.QX_HYZL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_HYZL.TabIndex = 0;
            this.QX_HYZL.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_HYZL, "会员资料");
            this.QX_HYZL.Click += new System.EventHandler(this.pictureBox8_Click);
            this.QX_HYZL.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox8_MouseDown);
            this.QX_HYZL.MouseEnter += new System.EventHandler(this.pictureBox8_MouseEnter);
            this.QX_HYZL.MouseLeave += new System.EventHandler(this.pictureBox8_MouseLeave);
            // 
            // QX_LPZS
            // 
            this.QX_LPZS.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_LPZS.Location = new System.Drawing.Point(100, 31);
            this.QX_LPZS.Name = "QX_LPZS";
            this.QX_LPZS.Size = new System.Drawing.Size(64, 64);
            this.QX_LPZS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_LPZS.TabIndex = 1;
            this.QX_LPZS.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_LPZS, "礼品赠送");
            this.QX_LPZS.Click += new System.EventHandler(this.pictureBox7_Click);
            this.QX_LPZS.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox7_MouseDown);
            this.QX_LPZS.MouseEnter += new System.EventHandler(this.pictureBox7_MouseEnter);
            this.QX_LPZS.MouseLeave += new System.EventHandler(this.pictureBox7_MouseLeave);
            // 
            // QX_CXSX
            // 
            this.QX_CXSX.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_CXSX.Location = new System.Drawing.Point(16, 107);
            this.QX_CXSX.Name = "QX_CXSX";
            this.QX_CXSX.Size = new System.Drawing.Size(64, 64);
            this.QX_CXSX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_CXSX.TabIndex = 2;
            this.QX_CXSX.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_CXSX, "促销短信");
            this.QX_CXSX.Click += new System.EventHandler(this.QX_CXSX_Click);
            this.QX_CXSX.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox12_MouseDown);
            this.QX_CXSX.MouseEnter += new System.EventHandler(this.pictureBox12_MouseEnter);
            this.QX_CXSX.MouseLeave += new System.EventHandler(this.pictureBox12_MouseLeave);
            // 
            // pictureBox29
            // 
            this.pictureBox29.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox29.Location = new System.Drawing.Point(100, 107);
            this.pictureBox29.Name = "pictureBox29";
            this.pictureBox29.Size = new System.Drawing.Size(64, 64);
            this.pictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox29.TabIndex = 3;
            this.pictureBox29.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox29, "短信购买");
            this.pictureBox29.Click += new System.EventHandler(this.pictureBox29_Click);
            this.pictureBox29.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox29_MouseDown);
            this.pictureBox29.MouseEnter += new System.EventHandler(this.pictureBox29_MouseEnter);
            this.pictureBox29.MouseLeave += new System.EventHandler(this.pictureBox29_MouseLeave);
            // 
            // xPanderPanel4
            // 
            this.xPanderPanel4.Controls.Add(this.QX_SPZL);
            this.xPanderPanel4.Controls.Add(this.QX_CGJH);
            this.xPanderPanel4.Controls.Add(this.pictureBox34);
            this.xPanderPanel4.Controls.Add(this.QX_DQKC);
            this.xPanderPanel4.Controls.Add(this.QX_KCYD);
            this.xPanderPanel4.Controls.Add(this.pictureBox31);
            this.xPanderPanel4.Controls.Add(this.pictureBox32);
            this.xPanderPanel4.Name = "xPanderPanel4";
            this.xPanderPanel4.Size = new System.Drawing.Size(180, 337);
            this.xPanderPanel4.TabIndex = 2;
            this.xPanderPanel4.Text = "库存管理";
            this.xPanderPanel4.Click += new System.EventHandler(this.xPanderPanel4_Click);
            this.xPanderPanel4.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // QX_SPZL
            // 
            this.QX_SPZL.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_SPZL.Location = new System.Drawing.Point(16, 31);
            this.QX_SPZL.Name = "QX_SPZL";
            this.QX_SPZL.Size = new System.Drawing.Size(64, 64);
            this.QX_SPZL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_SPZL.TabIndex = 0;
            this.QX_SPZL.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_SPZL, "商品资料");
            this.QX_SPZL.Click += new System.EventHandler(this.pictureBox9_Click);
            this.QX_SPZL.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox9_MouseDown);
            this.QX_SPZL.MouseEnter += new System.EventHandler(this.pictureBox9_MouseEnter);
            this.QX_SPZL.MouseLeave += new System.EventHandler(this.pictureBox9_MouseLeave);
            // 
            // QX_CGJH
            // 
            this.QX_CGJH.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_CGJH.Location = new System.Drawing.Point(100, 31);
            this.QX_CGJH.Name = "QX_CGJH";
            this.QX_CGJH.Size = new System.Drawing.Size(64, 64);
            this.QX_CGJH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_CGJH.TabIndex = 1;
            this.QX_CGJH.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_CGJH, "采购进货");
            this.QX_CGJH.Click += new System.EventHandler(this.pictureBox6_Click);
            this.QX_CGJH.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox6_MouseDown);
            this.QX_CGJH.MouseEnter += new System.EventHandler(this.pictureBox6_MouseEnter);
            this.QX_CGJH.MouseLeave += new System.EventHandler(this.pictureBox6_MouseLeave);
            // 
            // pictureBox34
            // 
            this.pictureBox34.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox34.Location = new System.Drawing.Point(16, 107);
            this.pictureBox34.Name = "pictureBox34";
            this.pictureBox34.Size = new System.Drawing.Size(64, 64);
            this.pictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox34.TabIndex = 2;
            this.pictureBox34.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox34, "采购退货");
            this.pictureBox34.Click += new System.EventHandler(this.pictureBox34_Click);
            this.pictureBox34.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox34_MouseDown);
            this.pictureBox34.MouseEnter += new System.EventHandler(this.pictureBox34_MouseEnter);
            this.pictureBox34.MouseLeave += new System.EventHandler(this.pictureBox34_MouseLeave);
            // 
            // QX_DQKC
            // 
            this.QX_DQKC.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_DQKC.Location = new System.Drawing.Point(100, 107);
            this.QX_DQKC.Name = "QX_DQKC";
            this.QX_DQKC.Size = new System.Drawing.Size(64, 64);
            this.QX_DQKC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_DQKC.TabIndex = 3;
            this.QX_DQKC.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_DQKC, "当前库存");
            this.QX_DQKC.Click += new System.EventHandler(this.pictureBox10_Click);
            this.QX_DQKC.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox10_MouseDown);
            this.QX_DQKC.MouseEnter += new System.EventHandler(this.pictureBox10_MouseEnter);
            this.QX_DQKC.MouseLeave += new System.EventHandler(this.pictureBox10_MouseLeave);
            // 
            // QX_KCYD
            // 
            this.QX_KCYD.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_KCYD.Location = new System.Drawing.Point(16, 183);
            this.QX_KCYD.Name = "QX_KCYD";
            this.QX_KCYD.Size = new System.Drawing.Size(64, 64);
            this.QX_KCYD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_KCYD.TabIndex = 4;
            this.QX_KCYD.TabStop = false;
            this.toolTip1.SetToolTip(this.QX_KCYD, "库存异动");
            this.QX_KCYD.Click += new System.EventHandler(this.pictureBox11_Click);
            this.QX_KCYD.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox11_MouseDown);
            this.QX_KCYD.MouseEnter += new System.EventHandler(this.pictureBox11_MouseEnter);
            this.QX_KCYD.MouseLeave += new System.EventHandler(this.pictureBox11_MouseLeave);
            // 
            // pictureBox31
            // 
            this.pictureBox31.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox31.Location = new System.Drawing.Point(100, 183);
            this.pictureBox31.Name = "pictureBox31";
            this.pictureBox31.Size = new System.Drawing.Size(64, 64);
            this.pictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox31.TabIndex = 5;
            this.pictureBox31.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox31, "新增类别");
            this.pictureBox31.Click += new System.EventHandler(this.pictureBox31_Click);
            this.pictureBox31.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox31_MouseDown);
            this.pictureBox31.MouseEnter += new System.EventHandler(this.pictureBox31_MouseEnter);
            this.pictureBox31.MouseLeave += new System.EventHandler(this.pictureBox31_MouseLeave);
            // 
            // pictureBox32
            // 
            this.pictureBox32.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox32.Location = new System.Drawing.Point(16, 259);
            this.pictureBox32.Name = "pictureBox32";
            this.pictureBox32.Size = new System.Drawing.Size(64, 64);
            this.pictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox32.TabIndex = 6;
            this.pictureBox32.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox32, "供应商");
            this.pictureBox32.Click += new System.EventHandler(this.pictureBox32_Click);
            this.pictureBox32.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox32_MouseDown);
            this.pictureBox32.MouseEnter += new System.EventHandler(this.pictureBox32_MouseEnter);
            this.pictureBox32.MouseLeave += new System.EventHandler(this.pictureBox32_MouseLeave);
            // 
            // QX_TJCX
            // 
            this.QX_TJCX.Controls.Add(this.pictureBox15);
            this.QX_TJCX.Controls.Add(this.pictureBox13);
            this.QX_TJCX.Controls.Add(this.pictureBox14);
            this.QX_TJCX.Controls.Add(this.pictureBox16);
            this.QX_TJCX.Controls.Add(this.pictureBox17);
            this.QX_TJCX.Controls.Add(this.pictureBox18);
            this.QX_TJCX.Controls.Add(this.pictureBox19);
            this.QX_TJCX.Name = "QX_TJCX";
            this.QX_TJCX.Size = new System.Drawing.Size(180, 337);
            this.QX_TJCX.TabIndex = 3;
            this.QX_TJCX.Text = "统计查询";
            this.QX_TJCX.Click += new System.EventHandler(this.QX_TJCX_Click);
            this.QX_TJCX.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // pictureBox15
            // 
            this.pictureBox15.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox15.Location = new System.Drawing.Point(16, 31);
            this.pictureBox15.Name = "pictureBox15";
            this.pictureBox15.Size = new System.Drawing.Size(64, 64);
            this.pictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox15.TabIndex = 0;
            this.pictureBox15.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox15, "商品销售排行");
            this.pictureBox15.Click += new System.EventHandler(this.pictureBox15_Click);
            this.pictureBox15.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox15_MouseDown);
            this.pictureBox15.MouseEnter += new System.EventHandler(this.pictureBox15_MouseEnter);
            this.pictureBox15.MouseLeave += new System.EventHandler(this.pictureBox15_MouseLeave);
            // 
            // pictureBox13
            // 
            this.pictureBox13.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox13.Location = new System.Drawing.Point(100, 31);
            this.pictureBox13.Name = "pictureBox13";
            this.pictureBox13.Size = new System.Drawing.Size(64, 64);
            this.pictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox13.TabIndex = 1;
            this.pictureBox13.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox13, "商品退货排行");
            this.pictureBox13.Click += new System.EventHandler(this.pictureBox13_Click);
            this.pictureBox13.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox13_MouseDown);
            this.pictureBox13.MouseEnter += new System.EventHandler(this.pictureBox13_MouseEnter);
            this.pictureBox13.MouseLeave += new System.EventHandler(this.pictureBox13_MouseLeave);
            // 
            // pictureBox14
            // 
            this.pictureBox14.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox14.Location = new System.Drawing.Point(16, 107);
            this.pictureBox14.Name = "pictureBox14";
            this.pictureBox14.Size = new System.Drawing.Size(64, 64);
            this.pictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox14.TabIndex = 2;
            this.pictureBox14.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox14, "会员消费排行");
            this.pictureBox14.Click += new System.EventHandler(this.pictureBox14_Click);
            this.pictureBox14.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox14_MouseDown);
            this.pictureBox14.MouseEnter += new System.EventHandler(this.pictureBox14_MouseEnter);
            this.pictureBox14.MouseLeave += new System.EventHandler(this.pictureBox14_MouseLeave);
            // 
            // pictureBox16
            // 
            this.pictureBox16.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox16.Location = new System.Drawing.Point(100, 107);
            this.pictureBox16.Name = "pictureBox16";
            this.pictureBox16.Size = new System.Drawing.Size(64, 64);
            this.pictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox16.TabIndex = 3;
            this.pictureBox16.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox16, "员工业绩排行");
            this.pictureBox16.Click += new System.EventHandler(this.pictureBox16_Click);
            this.pictureBox16.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox16_MouseDown);
            this.pictureBox16.MouseEnter += new System.EventHandler(this.pictureBox16_MouseEnter);
            this.pictureBox16.MouseLeave += new System.EventHandler(this.pictureBox16_MouseLeave);
            // 
            // pictureBox17
            // 
            this.pictureBox17.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox17.Location = new System.Drawing.Point(16, 183);
            this.pictureBox17.Name = "pictureBox17";
            this.pictureBox17.Size = new System.Drawing.Size(64, 64);
            this.pictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox17.TabIndex = 4;
            this.pictureBox17.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox17, "日销售统计");
            this.pictureBox17.Click += new System.EventHandler(this.pictureBox17_Click);
            this.pictureBox17.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox17_MouseDown);
            this.pictureBox17.MouseEnter += new System.EventHandler(this.pictureBox17_MouseEnter);
            this.pictureBox17.MouseLeave += new System.EventHandler(this.pictureBox17_MouseLeave);
            // 
            // pictureBox18
            // 
            this.pictureBox18.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox18.Location = new System.Drawing.Point(100, 183);
            this.pictureBox18.Name = "pictureBox18";
            this.pictureBox18.Size = new System.Drawing.Size(64, 64);
            this.pictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox18.TabIndex = 5;
            this.pictureBox18.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox18, "月销售统计");
            this.pictureBox18.Click += new System.EventHandler(this.pictureBox18_Click);
            this.pictureBox18.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox18_MouseDown);
            this.pictureBox18.MouseEnter += new System.EventHandler(this.pictureBox18_MouseEnter);
            this.pictureBox18.MouseLeave += new System.EventHandler(this.pictureBox18_MouseLeave);
            // 
            // pictureBox19
            // 
            this.pictureBox19.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox19.Location = new System.Drawing.Point(16, 259);
            this.pictureBox19.Name = "pictureBox19";
            this.pictureBox19.Size = new System.Drawing.Size(64, 64);
            this.pictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox19.TabIndex = 6;
            this.pictureBox19.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox19, "年销售统计");
            this.pictureBox19.Click += new System.EventHandler(this.pictureBox19_Click);
            this.pictureBox19.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox19_MouseDown);
            this.pictureBox19.MouseEnter += new System.EventHandler(this.pictureBox19_MouseEnter);
            this.pictureBox19.MouseLeave += new System.EventHandler(this.pictureBox19_MouseLeave);
            // 
            // QX_XTSZ
            // 
            this.QX_XTSZ.Controls.Add(this.pictureBox25);
            this.QX_XTSZ.Controls.Add(this.pictureBox20);
            this.QX_XTSZ.Controls.Add(this.pictureBox21);
            this.QX_XTSZ.Controls.Add(this.pictureBox24);
            this.QX_XTSZ.Controls.Add(this.pictureBox33);
            this.QX_XTSZ.Name = "QX_XTSZ";
            this.QX_XTSZ.Size = new System.Drawing.Size(180, 261);
            this.QX_XTSZ.TabIndex = 4;
            this.QX_XTSZ.Text = "系统设置";
            this.QX_XTSZ.Click += new System.EventHandler(this.QX_XTSZ_Click);
            this.QX_XTSZ.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // pictureBox25
            // 
            this.pictureBox25.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox25.Location = new System.Drawing.Point(16, 31);
            this.pictureBox25.Name = "pictureBox25";
            this.pictureBox25.Size = new System.Drawing.Size(64, 64);
            this.pictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox25.TabIndex = 0;
            this.pictureBox25.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox25, "基本设定");
            this.pictureBox25.Click += new System.EventHandler(this.pictureBox25_Click);
            this.pictureBox25.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox25_MouseDown);
            this.pictureBox25.MouseEnter += new System.EventHandler(this.pictureBox25_MouseEnter);
            this.pictureBox25.MouseLeave += new System.EventHandler(this.pictureBox25_MouseLeave);
            // 
            // pictureBox20
            // 
            this.pictureBox20.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox20.Location = new System.Drawing.Point(100, 31);
            this.pictureBox20.Name = "pictureBox20";
            this.pictureBox20.Size = new System.Drawing.Size(64, 64);
            this.pictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox20.TabIndex = 1;
            this.pictureBox20.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox20, "员工管理");
            this.pictureBox20.Click += new System.EventHandler(this.pictureBox20_Click);
            this.pictureBox20.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox20_MouseDown);
            this.pictureBox20.MouseEnter += new System.EventHandler(this.pictureBox20_MouseEnter);
            this.pictureBox20.MouseLeave += new System.EventHandler(this.pictureBox20_MouseLeave);
            // 
            // pictureBox21
            // 
            this.pictureBox21.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox21.Location = new System.Drawing.Point(16, 107);
            this.pictureBox21.Name = "pictureBox21";
            this.pictureBox21.Size = new System.Drawing.Size(64, 64);
            this.pictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox21.TabIndex = 2;
            this.pictureBox21.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox21, "收支管理");
            this.pictureBox21.Click += new System.EventHandler(this.pictureBox21_Click);
            this.pictureBox21.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox21_MouseDown);
            this.pictureBox21.MouseEnter += new System.EventHandler(this.pictureBox21_MouseEnter);
            this.pictureBox21.MouseLeave += new System.EventHandler(this.pictureBox21_MouseLeave);
            // 
            // pictureBox24
            // 
            this.pictureBox24.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox24.Location = new System.Drawing.Point(100, 107);
            this.pictureBox24.Name = "pictureBox24";
            this.pictureBox24.Size = new System.Drawing.Size(64, 64);
            this.pictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox24.TabIndex = 3;
            this.pictureBox24.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox24, "备份及还原");
            this.pictureBox24.Click += new System.EventHandler(this.pictureBox24_Click);
            this.pictureBox24.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox24_MouseDown);
            this.pictureBox24.MouseEnter += new System.EventHandler(this.pictureBox24_MouseEnter);
            this.pictureBox24.MouseLeave += new System.EventHandler(this.pictureBox24_MouseLeave);
            // 
            // pictureBox33
            // 
            this.pictureBox33.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox33.Location = new System.Drawing.Point(16, 183);
            this.pictureBox33.Name = "pictureBox33";
            this.pictureBox33.Size = new System.Drawing.Size(64, 64);
            this.pictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox33.TabIndex = 4;
            this.pictureBox33.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox33, "运行日志");
            this.pictureBox33.Click += new System.EventHandler(this.pictureBox33_Click);
            this.pictureBox33.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox33_MouseDown);
            this.pictureBox33.MouseEnter += new System.EventHandler(this.pictureBox33_MouseEnter);
            this.pictureBox33.MouseLeave += new System.EventHandler(this.pictureBox33_MouseLeave);
            // 
            // xPanderPanel7
            // 
            this.xPanderPanel7.Controls.Add(this.pictureBox26);
            this.xPanderPanel7.Controls.Add(this.pictureBox27);
            this.xPanderPanel7.Controls.Add(this.pictureBox28);
            this.xPanderPanel7.Controls.Add(this.pictureBox12);
            this.xPanderPanel7.Name = "xPanderPanel7";
            this.xPanderPanel7.Size = new System.Drawing.Size(180, 185);
            this.xPanderPanel7.TabIndex = 5;
            this.xPanderPanel7.Text = "辅助功能";
            this.xPanderPanel7.Click += new System.EventHandler(this.xPanderPanel7_Click);
            this.xPanderPanel7.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // pictureBox26
            // 
            this.pictureBox26.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox26.Location = new System.Drawing.Point(16, 31);
            this.pictureBox26.Name = "pictureBox26";
            this.pictureBox26.Size = new System.Drawing.Size(64, 64);
            this.pictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox26.TabIndex = 0;
            this.pictureBox26.TabStop = false;
            this.pictureBox26.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox26_MouseDown);
            this.pictureBox26.MouseEnter += new System.EventHandler(this.pictureBox26_MouseEnter);
            this.pictureBox26.MouseLeave += new System.EventHandler(this.pictureBox26_MouseLeave);
            // 
            // pictureBox27
            // 
            this.pictureBox27.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox27.Location = new System.Drawing.Point(100, 31);
            this.pictureBox27.Name = "pictureBox27";
            this.pictureBox27.Size = new System.Drawing.Size(64, 64);
            this.pictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox27.TabIndex = 1;
            this.pictureBox27.TabStop = false;
            this.pictureBox27.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox27_MouseDown);
            this.pictureBox27.MouseEnter += new System.EventHandler(this.pictureBox27_MouseEnter);
            this.pictureBox27.MouseLeave += new System.EventHandler(this.pictureBox27_MouseLeave);
            // 
            // pictureBox28
            // 
            this.pictureBox28.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox28.Location = new System.Drawing.Point(16, 107);
            this.pictureBox28.Name = "pictureBox28";
            this.pictureBox28.Size = new System.Drawing.Size(64, 64);
            this.pictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox28.TabIndex = 2;
            this.pictureBox28.TabStop = false;
            this.pictureBox28.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox28_MouseDown);
            this.pictureBox28.MouseEnter += new System.EventHandler(this.pictureBox28_MouseEnter);
            this.pictureBox28.MouseLeave += new System.EventHandler(this.pictureBox28_MouseLeave);
            // 
            // pictureBox12
            // 
            this.pictureBox12.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox12.Location = new System.Drawing.Point(100, 107);
            this.pictureBox12.Name = "pictureBox12";
            this.pictureBox12.Size = new System.Drawing.Size(64, 64);
            this.pictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox12.TabIndex = 3;
            this.pictureBox12.TabStop = false;
            this.pictureBox12.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox12_MouseDown_1);
            this.pictureBox12.MouseEnter += new System.EventHandler(this.pictureBox12_MouseEnter_1);
            this.pictureBox12.MouseLeave += new System.EventHandler(this.pictureBox12_MouseLeave_1);
            // 
            // xPanderPanel8
            // 
            this.xPanderPanel8.Controls.Add(this.pictureBox35);
            this.xPanderPanel8.Controls.Add(this.pictureBox1);
            this.xPanderPanel8.Controls.Add(this.QX_SJ);
            this.xPanderPanel8.Name = "xPanderPanel8";
            this.xPanderPanel8.Size = new System.Drawing.Size(180, 185);
            this.xPanderPanel8.TabIndex = 6;
            this.xPanderPanel8.Text = "其他";
            this.xPanderPanel8.Click += new System.EventHandler(this.xPanderPanel8_Click);
            this.xPanderPanel8.PanelExpanding += new System.EventHandler<BSE.Windows.Forms.XPanderStateChangeEventArgs>(this.xPanderPanel1_PanelExpanding);
            // 
            // pictureBox35
            // 
            this.pictureBox35.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox35.Location = new System.Drawing.Point(16, 31);
            this.pictureBox35.Name = "pictureBox35";
            this.pictureBox35.Size = new System.Drawing.Size(64, 64);
            this.pictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox35.TabIndex = 0;
            this.pictureBox35.TabStop = false;
            this.toolTip1.SetToolTip(this.pictureBox35, "留言板");
            this.pictureBox35.Click += new System.EventHandler(this.pictureBox35_Click);
            this.pictureBox35.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox35_MouseDown);
            this.pictureBox35.MouseEnter += new System.EventHandler(this.pictureBox35_MouseEnter);
            this.pictureBox35.MouseLeave += new System.EventHandler(this.pictureBox35_MouseLeave);
            // 
            // pictureBox1
            // 
            this.pictureBox1.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox1.Location = new System.Drawing.Point(100, 31);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(64, 64);
            this.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox1.TabIndex = 1;
            this.pictureBox1.TabStop = false;
            this.pictureBox1.Click += new System.EventHandler(this.pictureBox1_Click_1);
            this.pictureBox1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox1_MouseDown_1);
            this.pictureBox1.MouseEnter += new System.EventHandler(this.pictureBox1_MouseEnter_1);
            this.pictureBox1.MouseLeave += new System.EventHandler(this.pictureBox1_MouseLeave_1);
            // 
            // QX_SJ
            // 
            this.QX_SJ.Cursor = System.Windows.Forms.Cursors.Hand;
            this.QX_SJ.Location = new System.Drawing.Point(16, 107);
            this.QX_SJ.Name = "QX_SJ";
            this.QX_SJ.Size = new System.Drawing.Size(64, 64);
            this.QX_SJ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.QX_SJ.TabIndex = 2;
            this.QX_SJ.TabStop = false;
            this.QX_SJ.Click += new System.EventHandler(this.pictureBox2_Click_1);
            this.QX_SJ.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox2_MouseDown_1);
            this.QX_SJ.MouseEnter += new System.EventHandler(this.pictureBox2_MouseEnter_1);
            this.QX_SJ.MouseLeave += new System.EventHandler(this.pictureBox2_MouseLeave_1);
            // 
            // panel14
            // 
            this.panel14.Controls.Add(this.label11);
            this.panel14.Controls.Add(this.imageButton71);
            this.panel14.Controls.Add(this.imageButton67);
            this.panel14.Controls.Add(this.imageButtonUpdate);
            this.panel14.Controls.Add(this.webBrowser4);
            this.panel14.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel14.Location = new System.Drawing.Point(0, 0);
            this.panel14.Name = "panel14";
            this.panel14.Size = new System.Drawing.Size(834, 645);
            this.panel14.TabIndex = 0;
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label11.Location = new System.Drawing.Point(10, 8);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(124, 29);
            this.label11.TabIndex = 0;
            this.label11.Text = "欢迎使用";
            // 
            // imageButton71
            // 
            this.imageButton71.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.imageButton71.BackColor = System.Drawing.Color.Transparent;
            this.imageButton71.ButtonText = "切换用户";
            this.imageButton71.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton71.Location = new System.Drawing.Point(600, 12);
            this.imageButton71.Name = "imageButton71";
            this.imageButton71.Size = new System.Drawing.Size(90, 28);
            this.imageButton71.TabIndex = 1;
            this.imageButton71.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton71_Click);
            // 
            // imageButton67
            // 
            this.imageButton67.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.imageButton67.BackColor = System.Drawing.Color.Transparent;
            this.imageButton67.ButtonText = "官方网站";
            this.imageButton67.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton67.Location = new System.Drawing.Point(700, 12);
            this.imageButton67.Name = "imageButton67";
            this.imageButton67.Size = new System.Drawing.Size(90, 28);
            this.imageButton67.TabIndex = 2;
            this.imageButton67.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton67_Click);
            //
            // imageButtonUpdate (the updater's button, whose old name imageButton68 now belongs to 重置会员)
            //
            this.imageButtonUpdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.imageButtonUpdate.BackColor = System.Drawing.Color.Transparent;
            this.imageButtonUpdate.ButtonText = "在线升级";
            this.imageButtonUpdate.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButtonUpdate.Location = new System.Drawing.Point(500, 12);
            this.imageButtonUpdate.Name = "imageButtonUpdate";
            this.imageButtonUpdate.Size = new System.Drawing.Size(90, 28);
            this.imageButtonUpdate.TabIndex = 3;
            this.imageButtonUpdate.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton68_Click);
            // 
            // webBrowser4
            // 
            this.webBrowser4.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.webBrowser4.Location = new System.Drawing.Point(10, 50);
            this.webBrowser4.MinimumSize = new System.Drawing.Size(20, 20);
            this.webBrowser4.Name = "webBrowser4";
            this.webBrowser4.ScriptErrorsSuppressed = true;
            this.webBrowser4.Size = new System.Drawing.Size(814, 585);
            this.webBrowser4.TabIndex = 3;
            // 
            // xiaoshou
            // 
            this.xiaoshou.Controls.Add(this.label12);
            this.xiaoshou.Controls.Add(this.label5);
            this.xiaoshou.Controls.Add(this.label13);
            this.xiaoshou.Controls.Add(this.dateTimePicker1);
            this.xiaoshou.Controls.Add(this.label14);
            this.xiaoshou.Controls.Add(this.comboBox1);
            this.xiaoshou.Controls.Add(this.label7);
            this.xiaoshou.Controls.Add(this.textBox2);
            this.xiaoshou.Controls.Add(this.pictureBox5);
            this.xiaoshou.Controls.Add(this.label15);
            this.xiaoshou.Controls.Add(this.textBox1);
            this.xiaoshou.Controls.Add(this.pictureBox4);
            this.xiaoshou.Controls.Add(this.imageButton68);
            this.xiaoshou.Controls.Add(this.label2);
            this.xiaoshou.Controls.Add(this.label3);
            this.xiaoshou.Controls.Add(this.label58);
            this.xiaoshou.Controls.Add(this.label16);
            this.xiaoshou.Controls.Add(this.comboBox14);
            this.xiaoshou.Controls.Add(this.checkBox2);
            this.xiaoshou.Controls.Add(this.checkBox1);
            this.xiaoshou.Controls.Add(this.pos58aigoCheckBox);
            this.xiaoshou.Controls.Add(this.comboBox17);
            this.xiaoshou.Controls.Add(this.tableLayoutPanel12);
            this.xiaoshou.Controls.Add(this.label9);
            this.xiaoshou.Controls.Add(this.label10);
            this.xiaoshou.Controls.Add(this.label8);
            this.xiaoshou.Controls.Add(this.label94);
            this.xiaoshou.Controls.Add(this.textBox75);
            this.xiaoshou.Controls.Add(this.label17);
            this.xiaoshou.Controls.Add(this.textBox21);
            this.xiaoshou.Controls.Add(this.label149);
            this.xiaoshou.Controls.Add(this.textBox74);
            this.xiaoshou.Controls.Add(this.pictureBox23);
            this.xiaoshou.Controls.Add(this.imageButton10);
            this.xiaoshou.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xiaoshou.Location = new System.Drawing.Point(0, 0);
            this.xiaoshou.Name = "xiaoshou";
            this.xiaoshou.Size = new System.Drawing.Size(834, 645);
            this.xiaoshou.TabIndex = 1;
            this.xiaoshou.Visible = false;
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label12.Location = new System.Drawing.Point(10, 8);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(124, 29);
            this.label12.TabIndex = 0;
            this.label12.Text = "商品销售";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(190, 20);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(44, 12);
            this.label5.TabIndex = 1;
            this.label5.Text = "销售单：";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(430, 20);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(52, 12);
            this.label13.TabIndex = 2;
            this.label13.Text = "销售日期：";
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new System.Drawing.Point(496, 16);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker1.TabIndex = 3;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(625, 20);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(44, 12);
            this.label14.TabIndex = 4;
            this.label14.Text = "营业员：";
            // 
            // comboBox1
            // 
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Location = new System.Drawing.Point(680, 16);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(120, 20);
            this.comboBox1.TabIndex = 5;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(10, 56);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(60, 12);
            this.label7.TabIndex = 6;
            this.label7.Text = "条码+回车：";
            // 
            // textBox2
            // 
            this.textBox2.Location = new System.Drawing.Point(90, 52);
            this.textBox2.Name = "textBox2";
            this.textBox2.Size = new System.Drawing.Size(170, 21);
            this.textBox2.TabIndex = 7;
            this.textBox2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.textBox2_KeyUp);
            // 
            // pictureBox5
            // 
            this.pictureBox5.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox5.Location = new System.Drawing.Point(264, 54);
            this.pictureBox5.Name = "pictureBox5";
            this.pictureBox5.Size = new System.Drawing.Size(16, 16);
            this.pictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox5.TabIndex = 8;
            this.pictureBox5.TabStop = false;
            this.pictureBox5.Click += new System.EventHandler(this.pictureBox5_Click);
            this.pictureBox5.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox5_MouseDown);
            this.pictureBox5.MouseUp += new System.Windows.Forms.MouseEventHandler(this.pictureBox5_MouseUp);
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(300, 56);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(52, 12);
            this.label15.TabIndex = 9;
            this.label15.Text = "会员卡号：";
            // 
            // textBox1
            // 
            this.textBox1.Location = new System.Drawing.Point(366, 52);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new System.Drawing.Size(130, 21);
            this.textBox1.TabIndex = 10;
            this.textBox1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.textBox1_KeyUp);
            // 
            // pictureBox4
            // 
            this.pictureBox4.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox4.Location = new System.Drawing.Point(500, 54);
            this.pictureBox4.Name = "pictureBox4";
            this.pictureBox4.Size = new System.Drawing.Size(16, 16);
            this.pictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox4.TabIndex = 11;
            this.pictureBox4.TabStop = false;
            this.pictureBox4.Click += new System.EventHandler(this.pictureBox4_Click);
            this.pictureBox4.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox4_MouseDown);
            this.pictureBox4.MouseUp += new System.Windows.Forms.MouseEventHandler(this.pictureBox4_MouseUp);
            // 
            // imageButton68
            // 
            this.imageButton68.BackColor = System.Drawing.Color.Transparent;
            this.imageButton68.ButtonText = "重置会员";
            this.imageButton68.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton68.Location = new System.Drawing.Point(530, 48);
            this.imageButton68.Name = "imageButton68";
            this.imageButton68.Size = new System.Drawing.Size(80, 28);
            this.imageButton68.TabIndex = 12;
            this.imageButton68.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton68_Click_1);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(10, 90);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(36, 12);
            this.label2.TabIndex = 13;
            this.label2.Text = "姓名：";
            this.label2.TextChanged += new System.EventHandler(this.label2_TextChanged);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(170, 90);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(36, 12);
            this.label3.TabIndex = 14;
            this.label3.Text = "等级：";
            // 
            // label58
            // 
            this.label58.AutoSize = true;
            this.label58.Location = new System.Drawing.Point(310, 90);
            this.label58.Name = "label58";
            this.label58.Size = new System.Drawing.Size(36, 12);
            this.label58.TabIndex = 15;
            this.label58.Text = "积分：";
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Location = new System.Drawing.Point(440, 90);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(36, 12);
            this.label16.TabIndex = 16;
            this.label16.Text = "折扣：";
            // 
            // comboBox14
            // 
            this.comboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox14.FormattingEnabled = true;
            this.comboBox14.Location = new System.Drawing.Point(480, 86);
            this.comboBox14.Name = "comboBox14";
            this.comboBox14.Size = new System.Drawing.Size(110, 20);
            this.comboBox14.TabIndex = 17;
            this.comboBox14.SelectedIndexChanged += new System.EventHandler(this.comboBox14_SelectedIndexChanged);
            // 
            // checkBox2
            // 
            this.checkBox2.AutoSize = true;
            this.checkBox2.Enabled = false;
            this.checkBox2.Location = new System.Drawing.Point(600, 88);
            this.checkBox2.Name = "checkBox2";
            this.checkBox2.Size = new System.Drawing.Size(62, 16);
            this.checkBox2.TabIndex = 18;
            this.checkBox2.Text = "折上折";
            this.checkBox2.UseVisualStyleBackColor = true;
            this.checkBox2.CheckedChanged += new System.EventHandler(this.checkBox2_CheckedChanged);
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new System.Drawing.Point(670, 88);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new System.Drawing.Size(76, 16);
            this.checkBox1.TabIndex = 19;
            this.checkBox1.Text = "打印小票";
            this.checkBox1.UseVisualStyleBackColor = true;
            // 
            // pos58aigoCheckBox
            // 
            this.pos58aigoCheckBox.AutoSize = true;
            this.pos58aigoCheckBox.Location = new System.Drawing.Point(750, 88);
            this.pos58aigoCheckBox.Name = "pos58aigoCheckBox";
            this.pos58aigoCheckBox.Size = new System.Drawing.Size(76, 16);
            this.pos58aigoCheckBox.TabIndex = 20;
            this.pos58aigoCheckBox.Text = "58小票";
            this.pos58aigoCheckBox.UseVisualStyleBackColor = true;
            this.pos58aigoCheckBox.CheckedChanged += new System.EventHandler(this.pos58aigoCheckBox_CheckedChanged);
            // 
            // comboBox17
            // 
            this.comboBox17.FormattingEnabled = true;
            this.comboBox17.Location = new System.Drawing.Point(10, 140);
            this.comboBox17.Name = "comboBox17";
            this.comboBox17.Size = new System.Drawing.Size(90, 20);
            this.comboBox17.TabIndex = 21;
            this.comboBox17.Visible = false;
            this.comboBox17.SelectedIndexChanged += new System.EventHandler(this.comboBox17_SelectedIndexChanged);
            // 
            // tableLayoutPanel12
            // 
            this.tableLayoutPanel12.Controls.Add(this.dataGridView1, 0, 0);
            this.tableLayoutPanel12.Controls.Add(this.dataGridView21, 0, 1);
            this.tableLayoutPanel12.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.tableLayoutPanel12.ColumnCount = 1;
            this.tableLayoutPanel12.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel12.Location = new System.Drawing.Point(3, 112);
            this.tableLayoutPanel12.Name = "tableLayoutPanel12";
            this.tableLayoutPanel12.RowCount = 2;
            this.tableLayoutPanel12.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.9F));
            this.tableLayoutPanel12.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.1F));
            this.tableLayoutPanel12.Size = new System.Drawing.Size(828, 410);
            this.tableLayoutPanel12.TabIndex = 22;
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView1.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.商品编号,
                        this.名称,
                        this.数量,
                        this.原价,
                        this.折扣,
                        this.会员折扣,
                        this.赠送积分,
                        this.售价,
                        this.售价小计,
                        this.销售人员,
                        this.销售人员ID,
                        this.dataGridViewTextBoxColumn2,
                        this.库存数量,
                        this.赠送商品});
            this.dataGridView1.ContextMenuStrip = this.contextMenuStrip1;
            this.dataGridView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowTemplate.Height = 23;
            this.dataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new System.Drawing.Size(822, 403);
            this.dataGridView1.TabIndex = 0;
            this.dataGridView1.CellMouseClick += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.dataGridView1_CellMouseClick);
            this.dataGridView1.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.dataGridView1_CellMouseDown);
            this.dataGridView1.RowsAdded += new System.Windows.Forms.DataGridViewRowsAddedEventHandler(this.dataGridView1_RowsAdded);
            // 
            // 商品编号
            // 
            this.商品编号.DataPropertyName = "商品编号";
            this.商品编号.HeaderText = "商品编号";
            this.商品编号.Name = "商品编号";
            this.商品编号.Width = 80;
            // 
            // 名称
            // 
            this.名称.DataPropertyName = "名称";
            this.名称.HeaderText = "名称";
            this.名称.Name = "名称";
            this.名称.Width = 120;
            // 
            // 数量
            // 
            this.数量.DataPropertyName = "数量";
            this.数量.HeaderText = "数量";
            this.数量.Name = "数量";
            this.数量.Width = 45;
            // 
            // 原价
            // 
            this.原价.DataPropertyName = "原价";
            this.原价.HeaderText = "原价";
            this.原价.Name = "原价";
            this.原价.Width = 55;
            // 
            // 折扣
            // 
            this.折扣.DataPropertyName = "折扣";
            this.折扣.HeaderText = "折扣";
            this.折扣.Name = "折扣";
            this.折扣.Width = 45;
            // 
            // 会员折扣
            // 
            this.会员折扣.DataPropertyName = "会员折扣";
            this.会员折扣.HeaderText = "会员折扣";
            this.会员折扣.Name = "会员折扣";
            this.会员折扣.Visible = false;
            this.会员折扣.Width = 60;
            // 
            // 赠送积分
            // 
            this.赠送积分.DataPropertyName = "赠送积分";
            this.赠送积分.HeaderText = "赠送积分";
            this.赠送积分.Name = "赠送积分";
            this.赠送积分.Visible = false;
            this.赠送积分.Width = 60;
            // 
            // 售价
            // 
            this.售价.DataPropertyName = "售价";
            this.售价.HeaderText = "售价";
            this.售价.Name = "售价";
            this.售价.Width = 55;
            // 
            // 售价小计
            // 
            this.售价小计.DataPropertyName = "售价小计";
            this.售价小计.HeaderText = "售价小计";
            this.售价小计.Name = "售价小计";
            this.售价小计.Width = 65;
            // 
            // 销售人员
            // 
            this.销售人员.DataPropertyName = "销售人员";
            this.销售人员.HeaderText = "营业员";
            this.销售人员.Name = "销售人员";
            this.销售人员.Width = 65;
            // 
            // 销售人员ID
            // 
            this.销售人员ID.DataPropertyName = "销售人员ID";
            this.销售人员ID.HeaderText = "销售人员ID";
            this.销售人员ID.Name = "销售人员ID";
            this.销售人员ID.Visible = false;
            // 
            // dataGridViewTextBoxColumn2
            // 
            this.dataGridViewTextBoxColumn2.DataPropertyName = "MyRemark";
            this.dataGridViewTextBoxColumn2.HeaderText = "规格";
            this.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2";
            this.dataGridViewTextBoxColumn2.Width = 70;
            // 
            // 库存数量
            // 
            this.库存数量.DataPropertyName = "库存数量";
            this.库存数量.HeaderText = "库存数量";
            this.库存数量.Name = "库存数量";
            this.库存数量.Width = 60;
            // 
            // 赠送商品
            // 
            this.赠送商品.DataPropertyName = "赠品说明";
            this.赠送商品.HeaderText = "赠品说明";
            this.赠送商品.Name = "赠送商品";
            this.赠送商品.Width = 70;
            // 
            // dataGridView21
            // 
            this.dataGridView21.AllowUserToAddRows = false;
            this.dataGridView21.AllowUserToDeleteRows = false;
            this.dataGridView21.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView21.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.goodIDDataGridViewTextBoxColumn21,
                        this.goodNameDataGridViewTextBoxColumn21,
                        this.goodBarCodeDataGridViewTextBoxColumn,
                        this.outPriceDataGridViewTextBoxColumn21,
                        this.xSSLDataGridViewTextBoxColumn21,
                        this.myRemarkDataGridViewTextBoxColumn21});
            this.dataGridView21.AutoGenerateColumns = false;
            this.dataGridView21.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dataGridView21.Name = "dataGridView21";
            this.dataGridView21.ReadOnly = true;
            this.dataGridView21.RowTemplate.Height = 23;
            this.dataGridView21.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView21.Size = new System.Drawing.Size(822, 1);
            this.dataGridView21.TabIndex = 1;
            this.dataGridView21.CellDoubleClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView21_CellDoubleClick);
            this.dataGridView21.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.dataGridView21_CellPainting_1);
            this.dataGridView21.Leave += new System.EventHandler(this.dataGridView21_Leave);
            this.dataGridView21.PreviewKeyDown += new System.Windows.Forms.PreviewKeyDownEventHandler(this.dataGridView21_PreviewKeyDown);
            // 
            // goodBarCodeDataGridViewTextBoxColumn
            // 
            this.goodBarCodeDataGridViewTextBoxColumn.DataPropertyName = "GoodBarCode";
            this.goodBarCodeDataGridViewTextBoxColumn.HeaderText = "条码";
            this.goodBarCodeDataGridViewTextBoxColumn.Name = "goodBarCodeDataGridViewTextBoxColumn";
            // 
            // goodIDDataGridViewTextBoxColumn21
            // 
            this.goodIDDataGridViewTextBoxColumn21.DataPropertyName = "GoodID";
            this.goodIDDataGridViewTextBoxColumn21.HeaderText = "商品编号";
            this.goodIDDataGridViewTextBoxColumn21.Name = "goodIDDataGridViewTextBoxColumn21";
            // 
            // goodNameDataGridViewTextBoxColumn21
            // 
            this.goodNameDataGridViewTextBoxColumn21.DataPropertyName = "GoodName";
            this.goodNameDataGridViewTextBoxColumn21.HeaderText = "名称";
            this.goodNameDataGridViewTextBoxColumn21.Name = "goodNameDataGridViewTextBoxColumn21";
            // 
            // outPriceDataGridViewTextBoxColumn21
            // 
            this.outPriceDataGridViewTextBoxColumn21.DataPropertyName = "OutPrice";
            this.outPriceDataGridViewTextBoxColumn21.HeaderText = "售价";
            this.outPriceDataGridViewTextBoxColumn21.Name = "outPriceDataGridViewTextBoxColumn21";
            // 
            // xSSLDataGridViewTextBoxColumn21
            // 
            this.xSSLDataGridViewTextBoxColumn21.DataPropertyName = "XSSL";
            this.xSSLDataGridViewTextBoxColumn21.HeaderText = "库存";
            this.xSSLDataGridViewTextBoxColumn21.Name = "xSSLDataGridViewTextBoxColumn21";
            // 
            // myRemarkDataGridViewTextBoxColumn21
            // 
            this.myRemarkDataGridViewTextBoxColumn21.DataPropertyName = "MyRemark";
            this.myRemarkDataGridViewTextBoxColumn21.HeaderText = "规格";
            this.myRemarkDataGridViewTextBoxColumn21.Name = "myRemarkDataGridViewTextBoxColumn21";
            // 
            // label9
            // 
            this.label9.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(10, 532);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(44, 12);
            this.label9.TabIndex = 23;
            this.label9.Text = "数量:0";
            // 
            // label10
            // 
            this.label10.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(130, 532);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(68, 12);
            this.label10.TabIndex = 24;
            this.label10.Text = "原价合计:0元";
            // 
            // label8
            // 
            this.label8.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label8.AutoSize = true;
            this.label8.Font = new System.Drawing.Font("宋体", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label8.Location = new System.Drawing.Point(320, 526);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(52, 12);
            this.label8.TabIndex = 25;
            this.label8.Text = "合计:0元";
            // 
            // label94
            // 
            this.label94.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label94.AutoSize = true;
            this.label94.Location = new System.Drawing.Point(10, 566);
            this.label94.Name = "label94";
            this.label94.Size = new System.Drawing.Size(52, 12);
            this.label94.TabIndex = 26;
            this.label94.Text = "应付金额：";
            // 
            // textBox75
            // 
            this.textBox75.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox75.Location = new System.Drawing.Point(76, 562);
            this.textBox75.Name = "textBox75";
            this.textBox75.Size = new System.Drawing.Size(90, 21);
            this.textBox75.TabIndex = 27;
            this.textBox75.TextChanged += new System.EventHandler(this.textBox75_TextChanged);
            // 
            // label17
            // 
            this.label17.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label17.AutoSize = true;
            this.label17.Location = new System.Drawing.Point(180, 566);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(52, 12);
            this.label17.TabIndex = 28;
            this.label17.Text = "现金支付：";
            // 
            // textBox21
            // 
            this.textBox21.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox21.Location = new System.Drawing.Point(246, 562);
            this.textBox21.Name = "textBox21";
            this.textBox21.Size = new System.Drawing.Size(90, 21);
            this.textBox21.TabIndex = 29;
            this.textBox21.TextChanged += new System.EventHandler(this.textBox75_TextChanged);
            // 
            // label149
            // 
            this.label149.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label149.AutoSize = true;
            this.label149.Location = new System.Drawing.Point(350, 566);
            this.label149.Name = "label149";
            this.label149.Size = new System.Drawing.Size(52, 12);
            this.label149.TabIndex = 30;
            this.label149.Text = "应补金额：";
            // 
            // textBox74
            // 
            this.textBox74.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox74.Location = new System.Drawing.Point(416, 562);
            this.textBox74.Name = "textBox74";
            this.textBox74.ReadOnly = true;
            this.textBox74.Size = new System.Drawing.Size(90, 21);
            this.textBox74.TabIndex = 31;
            // 
            // pictureBox23
            // 
            this.pictureBox23.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.pictureBox23.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pictureBox23.Location = new System.Drawing.Point(694, 560);
            this.pictureBox23.Name = "pictureBox23";
            this.pictureBox23.Size = new System.Drawing.Size(24, 24);
            this.pictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox23.TabIndex = 32;
            this.pictureBox23.TabStop = false;
            this.pictureBox23.Click += new System.EventHandler(this.pictureBox23_Click_1);
            this.pictureBox23.MouseEnter += new System.EventHandler(this.pictureBox23_MouseEnter);
            this.pictureBox23.MouseLeave += new System.EventHandler(this.pictureBox23_MouseLeave);
            this.pictureBox23.MouseUp += new System.Windows.Forms.MouseEventHandler(this.pictureBox23_MouseUp);
            // 
            // imageButton10
            // 
            this.imageButton10.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.imageButton10.BackColor = System.Drawing.Color.Transparent;
            this.imageButton10.ButtonText = "结  账";
            this.imageButton10.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton10.Location = new System.Drawing.Point(728, 558);
            this.imageButton10.Name = "imageButton10";
            this.imageButton10.Size = new System.Drawing.Size(96, 28);
            this.imageButton10.TabIndex = 33;
            this.imageButton10.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton10_Click_1);
            // 
            // meirimingxiVIEW
            // 
            this.meirimingxiVIEW.Controls.Add(this.label18);
            this.meirimingxiVIEW.Controls.Add(this.imageButton53);
            this.meirimingxiVIEW.Controls.Add(this.dataGridView2);
            this.meirimingxiVIEW.Controls.Add(this.label19);
            this.meirimingxiVIEW.Controls.Add(this.dataGridView3);
            this.meirimingxiVIEW.Dock = System.Windows.Forms.DockStyle.Fill;
            this.meirimingxiVIEW.Location = new System.Drawing.Point(0, 0);
            this.meirimingxiVIEW.Name = "meirimingxiVIEW";
            this.meirimingxiVIEW.Size = new System.Drawing.Size(834, 645);
            this.meirimingxiVIEW.TabIndex = 2;
            this.meirimingxiVIEW.Visible = false;
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label18.Location = new System.Drawing.Point(10, 8);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(124, 29);
            this.label18.TabIndex = 0;
            this.label18.Text = "每日明细";
            // 
            // imageButton53
            // 
            this.imageButton53.BackColor = System.Drawing.Color.Transparent;
            this.imageButton53.ButtonText = "操作";
            this.imageButton53.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton53.Location = new System.Drawing.Point(10, 50);
            this.imageButton53.Name = "imageButton53";
            this.imageButton53.Size = new System.Drawing.Size(80, 28);
            this.imageButton53.TabIndex = 1;
            this.imageButton53.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton53_Click_1);
            // 
            // dataGridView2
            // 
            this.dataGridView2.AllowUserToAddRows = false;
            this.dataGridView2.AllowUserToDeleteRows = false;
            this.dataGridView2.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView2.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.mIDDataGridViewTextBoxColumn});
            this.dataGridView2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView2.Location = new System.Drawing.Point(10, 84);
            this.dataGridView2.Name = "dataGridView2";
            this.dataGridView2.ReadOnly = true;
            this.dataGridView2.RowTemplate.Height = 23;
            this.dataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView2.Size = new System.Drawing.Size(814, 270);
            this.dataGridView2.TabIndex = 2;
            this.dataGridView2.Sorted += new System.EventHandler(this.dataGridView2_Sorted);
            this.dataGridView2.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView2_CellClick);
            // 
            // mIDDataGridViewTextBoxColumn
            // 
            this.mIDDataGridViewTextBoxColumn.DataPropertyName = "M_ID";
            this.mIDDataGridViewTextBoxColumn.HeaderText = "销售单";
            this.mIDDataGridViewTextBoxColumn.Name = "mIDDataGridViewTextBoxColumn";
            // 
            // label19
            // 
            this.label19.AutoSize = true;
            this.label19.Location = new System.Drawing.Point(10, 362);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(52, 12);
            this.label19.TabIndex = 3;
            this.label19.Text = "销售明细：";
            // 
            // dataGridView3
            // 
            this.dataGridView3.AllowUserToAddRows = false;
            this.dataGridView3.AllowUserToDeleteRows = false;
            this.dataGridView3.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView3.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView3.Location = new System.Drawing.Point(10, 380);
            this.dataGridView3.Name = "dataGridView3";
            this.dataGridView3.ReadOnly = true;
            this.dataGridView3.RowTemplate.Height = 23;
            this.dataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView3.Size = new System.Drawing.Size(814, 255);
            this.dataGridView3.TabIndex = 4;
            // 
            // huiyuanziliao
            // 
            this.huiyuanziliao.Controls.Add(this.label20);
            this.huiyuanziliao.Controls.Add(this.label21);
            this.huiyuanziliao.Controls.Add(this.textBox18);
            this.huiyuanziliao.Controls.Add(this.button34);
            this.huiyuanziliao.Controls.Add(this.button1);
            this.huiyuanziliao.Controls.Add(this.button2);
            this.huiyuanziliao.Controls.Add(this.button19);
            this.huiyuanziliao.Controls.Add(this.button22);
            this.huiyuanziliao.Controls.Add(this.imageButton66);
            this.huiyuanziliao.Controls.Add(this.vipViewDataGridView);
            this.huiyuanziliao.Dock = System.Windows.Forms.DockStyle.Fill;
            this.huiyuanziliao.Location = new System.Drawing.Point(0, 0);
            this.huiyuanziliao.Name = "huiyuanziliao";
            this.huiyuanziliao.Size = new System.Drawing.Size(834, 645);
            this.huiyuanziliao.TabIndex = 3;
            this.huiyuanziliao.Visible = false;
            // 
            // label20
            // 
            this.label20.AutoSize = true;
            this.label20.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label20.Location = new System.Drawing.Point(10, 8);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(124, 29);
            this.label20.TabIndex = 0;
            this.label20.Text = "会员资料";
            // 
            // label21
            // 
            this.label21.AutoSize = true;
            this.label21.Location = new System.Drawing.Point(10, 56);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(84, 12);
            this.label21.TabIndex = 1;
            this.label21.Text = "卡号/姓名/电话：";
            // 
            // textBox18
            // 
            this.textBox18.Location = new System.Drawing.Point(120, 52);
            this.textBox18.Name = "textBox18";
            this.textBox18.Size = new System.Drawing.Size(150, 21);
            this.textBox18.TabIndex = 2;
            // 
            // button34
            // 
            this.button34.Location = new System.Drawing.Point(280, 51);
            this.button34.Name = "button34";
            this.button34.Size = new System.Drawing.Size(75, 23);
            this.button34.TabIndex = 3;
            this.button34.Text = "查询";
            this.button34.UseVisualStyleBackColor = true;
            this.button34.Click += new System.EventHandler(this.button34_Click);
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(370, 51);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(75, 23);
            this.button1.TabIndex = 4;
            this.button1.Text = "添加";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.Location = new System.Drawing.Point(450, 51);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(75, 23);
            this.button2.TabIndex = 5;
            this.button2.Text = "修改";
            this.button2.UseVisualStyleBackColor = true;
            this.button2.Click += new System.EventHandler(this.button2_Click);
            // 
            // button19
            // 
            this.button19.Location = new System.Drawing.Point(530, 51);
            this.button19.Name = "button19";
            this.button19.Size = new System.Drawing.Size(75, 23);
            this.button19.TabIndex = 6;
            this.button19.Text = "删除";
            this.button19.UseVisualStyleBackColor = true;
            this.button19.Click += new System.EventHandler(this.button19_Click);
            // 
            // button22
            // 
            this.button22.Location = new System.Drawing.Point(610, 51);
            this.button22.Name = "button22";
            this.button22.Size = new System.Drawing.Size(75, 23);
            this.button22.TabIndex = 7;
            this.button22.Text = "补办新卡";
            this.button22.UseVisualStyleBackColor = true;
            this.button22.Click += new System.EventHandler(this.button22_Click);
            // 
            // imageButton66
            // 
            this.imageButton66.BackColor = System.Drawing.Color.Transparent;
            this.imageButton66.ButtonText = "会员等级";
            this.imageButton66.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton66.Location = new System.Drawing.Point(700, 48);
            this.imageButton66.Name = "imageButton66";
            this.imageButton66.Size = new System.Drawing.Size(90, 28);
            this.imageButton66.TabIndex = 8;
            this.imageButton66.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton66_Click);
            // 
            // vipViewDataGridView
            // 
            this.vipViewDataGridView.AllowUserToAddRows = false;
            this.vipViewDataGridView.AllowUserToDeleteRows = false;
            this.vipViewDataGridView.AutoGenerateColumns = false;
            this.vipViewDataGridView.BackgroundColor = System.Drawing.SystemColors.Window;
            this.vipViewDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.vipViewDataGridView.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.Column4,
                        this.CardNO,
                        this.VipName,
                        this.MC,
                        this.CardPoint,
                        this.StartDate,
                        this.TolMoney,
                        this.TolCount,
                        this.VipSex,
                        this.VipTel,
                        this.VipAddress,
                        this.MyRemark,
                        this.brithday});
            this.vipViewDataGridView.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.vipViewDataGridView.Location = new System.Drawing.Point(10, 84);
            this.vipViewDataGridView.Name = "vipViewDataGridView";
            this.vipViewDataGridView.ReadOnly = true;
            this.vipViewDataGridView.RowTemplate.Height = 23;
            this.vipViewDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.vipViewDataGridView.Size = new System.Drawing.Size(814, 551);
            this.vipViewDataGridView.TabIndex = 9;
            this.vipViewDataGridView.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.vipViewDataGridView_CellClick);
            this.vipViewDataGridView.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.vipViewDataGridView_CellPainting);
            // 
            // Column4
            // 
            this.Column4.DataPropertyName = "XH";
            this.Column4.HeaderText = "编号";
            this.Column4.Name = "Column4";
            // 
            // CardNO
            // 
            this.CardNO.DataPropertyName = "CardNO";
            this.CardNO.HeaderText = "卡号";
            this.CardNO.Name = "CardNO";
            // 
            // VipName
            // 
            this.VipName.DataPropertyName = "VipName";
            this.VipName.HeaderText = "姓名";
            this.VipName.Name = "VipName";
            // 
            // MC
            // 
            this.MC.DataPropertyName = "MC";
            this.MC.HeaderText = "等级";
            this.MC.Name = "MC";
            // 
            // CardPoint
            // 
            this.CardPoint.DataPropertyName = "CardPoint";
            this.CardPoint.HeaderText = "积分";
            this.CardPoint.Name = "CardPoint";
            // 
            // StartDate
            // 
            this.StartDate.DataPropertyName = "StartDate";
            this.StartDate.HeaderText = "办卡日期";
            this.StartDate.Name = "StartDate";
            // 
            // TolMoney
            // 
            this.TolMoney.DataPropertyName = "TolMoney";
            this.TolMoney.HeaderText = "消费金额";
            this.TolMoney.Name = "TolMoney";
            // 
            // TolCount
            // 
            this.TolCount.DataPropertyName = "TolCount";
            this.TolCount.HeaderText = "消费次数";
            this.TolCount.Name = "TolCount";
            // 
            // VipSex
            // 
            this.VipSex.DataPropertyName = "VipSex";
            this.VipSex.HeaderText = "性别";
            this.VipSex.Name = "VipSex";
            // 
            // VipTel
            // 
            this.VipTel.DataPropertyName = "VipTel";
            this.VipTel.HeaderText = "电话";
            this.VipTel.Name = "VipTel";
            // 
            // VipAddress
            // 
            this.VipAddress.DataPropertyName = "VipAddress";
            this.VipAddress.HeaderText = "地址";
            this.VipAddress.Name = "VipAddress";
            // 
            // MyRemark
            // 
            this.MyRemark.DataPropertyName = "MyRemark";
            this.MyRemark.HeaderText = "备注";
            this.MyRemark.Name = "MyRemark";
            // 
            // brithday
            // 
            this.brithday.DataPropertyName = "brithday";
            this.brithday.HeaderText = "生日";
            this.brithday.Name = "brithday";
            // 
            // lipingzengshong
            // 
            this.lipingzengshong.Controls.Add(this.label22);
            this.lipingzengshong.Controls.Add(this.comboBox4);
            this.lipingzengshong.Controls.Add(this.label23);
            this.lipingzengshong.Controls.Add(this.dateTimePicker5);
            this.lipingzengshong.Controls.Add(this.label24);
            this.lipingzengshong.Controls.Add(this.dateTimePicker4);
            this.lipingzengshong.Controls.Add(this.label25);
            this.lipingzengshong.Controls.Add(this.textBox17);
            this.lipingzengshong.Controls.Add(this.button28);
            this.lipingzengshong.Controls.Add(this.button33);
            this.lipingzengshong.Controls.Add(this.button32);
            this.lipingzengshong.Controls.Add(this.dataGridView6);
            this.lipingzengshong.Controls.Add(this.label26);
            this.lipingzengshong.Controls.Add(this.textBox16);
            this.lipingzengshong.Controls.Add(this.label27);
            this.lipingzengshong.Controls.Add(this.textBox15);
            this.lipingzengshong.Controls.Add(this.dataGridView5);
            this.lipingzengshong.Controls.Add(this.label28);
            this.lipingzengshong.Controls.Add(this.textBox14);
            this.lipingzengshong.Controls.Add(this.label29);
            this.lipingzengshong.Controls.Add(this.textBox12);
            this.lipingzengshong.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lipingzengshong.Location = new System.Drawing.Point(0, 0);
            this.lipingzengshong.Name = "lipingzengshong";
            this.lipingzengshong.Size = new System.Drawing.Size(834, 645);
            this.lipingzengshong.TabIndex = 4;
            this.lipingzengshong.Visible = false;
            // 
            // label22
            // 
            this.label22.AutoSize = true;
            this.label22.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label22.Location = new System.Drawing.Point(10, 8);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(124, 29);
            this.label22.TabIndex = 0;
            this.label22.Text = "礼品赠送";
            // 
            // comboBox4
            // 
            this.comboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox4.FormattingEnabled = true;
            this.comboBox4.Items.AddRange(new object[] {
            "查询当天",
            "查询昨天",
            "查询当月",
            "查询上月",
            "查询今年",
            "查询所有"});
            this.comboBox4.Location = new System.Drawing.Point(10, 52);
            this.comboBox4.Name = "comboBox4";
            this.comboBox4.Size = new System.Drawing.Size(100, 20);
            this.comboBox4.TabIndex = 1;
            this.comboBox4.SelectedIndexChanged += new System.EventHandler(this.comboBox4_SelectedIndexChanged);
            // 
            // label23
            // 
            this.label23.AutoSize = true;
            this.label23.Location = new System.Drawing.Point(120, 56);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(20, 12);
            this.label23.TabIndex = 2;
            this.label23.Text = "从";
            // 
            // dateTimePicker5
            // 
            this.dateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker5.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker5.Name = "dateTimePicker5";
            this.dateTimePicker5.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker5.TabIndex = 3;
            // 
            // label24
            // 
            this.label24.AutoSize = true;
            this.label24.Location = new System.Drawing.Point(256, 56);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(20, 12);
            this.label24.TabIndex = 4;
            this.label24.Text = "到";
            // 
            // dateTimePicker4
            // 
            this.dateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker4.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker4.Name = "dateTimePicker4";
            this.dateTimePicker4.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker4.TabIndex = 5;
            // 
            // label25
            // 
            this.label25.AutoSize = true;
            this.label25.Location = new System.Drawing.Point(396, 56);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(84, 12);
            this.label25.TabIndex = 6;
            this.label25.Text = "单号/卡号/姓名：";
            // 
            // textBox17
            // 
            this.textBox17.Location = new System.Drawing.Point(500, 52);
            this.textBox17.Name = "textBox17";
            this.textBox17.Size = new System.Drawing.Size(110, 21);
            this.textBox17.TabIndex = 7;
            // 
            // button28
            // 
            this.button28.Location = new System.Drawing.Point(620, 51);
            this.button28.Name = "button28";
            this.button28.Size = new System.Drawing.Size(60, 23);
            this.button28.TabIndex = 8;
            this.button28.Text = "查询";
            this.button28.UseVisualStyleBackColor = true;
            this.button28.Click += new System.EventHandler(this.button28_Click);
            // 
            // button33
            // 
            this.button33.Location = new System.Drawing.Point(686, 51);
            this.button33.Name = "button33";
            this.button33.Size = new System.Drawing.Size(60, 23);
            this.button33.TabIndex = 9;
            this.button33.Text = "赠送";
            this.button33.UseVisualStyleBackColor = true;
            this.button33.Click += new System.EventHandler(this.button33_Click);
            // 
            // button32
            // 
            this.button32.Location = new System.Drawing.Point(752, 51);
            this.button32.Name = "button32";
            this.button32.Size = new System.Drawing.Size(60, 23);
            this.button32.TabIndex = 10;
            this.button32.Text = "删除";
            this.button32.UseVisualStyleBackColor = true;
            this.button32.Click += new System.EventHandler(this.button32_Click);
            // 
            // dataGridView6
            // 
            this.dataGridView6.AllowUserToAddRows = false;
            this.dataGridView6.AllowUserToDeleteRows = false;
            this.dataGridView6.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView6.AutoGenerateColumns = false;
            this.dataGridView6.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.dataGridViewTextBoxColumn25,
                        this.lpzsCardNO,
                        this.lpzsVipName,
                        this.lpzsTolPoint,
                        this.lpzsTolCount,
                        this.lpzsTolMoney,
                        this.lpzsOpDate,
                        this.lpzsOpWorker,
                        this.lpzsMyRemark});
            this.dataGridView6.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView6.Location = new System.Drawing.Point(10, 84);
            this.dataGridView6.Name = "dataGridView6";
            this.dataGridView6.ReadOnly = true;
            this.dataGridView6.RowTemplate.Height = 23;
            this.dataGridView6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView6.Size = new System.Drawing.Size(814, 250);
            this.dataGridView6.TabIndex = 11;
            this.dataGridView6.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView6_CellClick);
            // 
            // dataGridViewTextBoxColumn25
            // 
            this.dataGridViewTextBoxColumn25.DataPropertyName = "M_ID";
            this.dataGridViewTextBoxColumn25.HeaderText = "赠送单";
            this.dataGridViewTextBoxColumn25.Name = "dataGridViewTextBoxColumn25";
            // 
            // lpzsCardNO
            // 
            this.lpzsCardNO.DataPropertyName = "CardNO";
            this.lpzsCardNO.HeaderText = "卡号";
            this.lpzsCardNO.Name = "lpzsCardNO";
            // 
            // lpzsVipName
            // 
            this.lpzsVipName.DataPropertyName = "VipName";
            this.lpzsVipName.HeaderText = "姓名";
            this.lpzsVipName.Name = "lpzsVipName";
            // 
            // lpzsTolPoint
            // 
            this.lpzsTolPoint.DataPropertyName = "TolPoint";
            this.lpzsTolPoint.HeaderText = "积分";
            this.lpzsTolPoint.Name = "lpzsTolPoint";
            // 
            // lpzsTolCount
            // 
            this.lpzsTolCount.DataPropertyName = "TolCount";
            this.lpzsTolCount.HeaderText = "数量";
            this.lpzsTolCount.Name = "lpzsTolCount";
            // 
            // lpzsTolMoney
            // 
            this.lpzsTolMoney.DataPropertyName = "TolMoney";
            this.lpzsTolMoney.HeaderText = "金额";
            this.lpzsTolMoney.Name = "lpzsTolMoney";
            // 
            // lpzsOpDate
            // 
            this.lpzsOpDate.DataPropertyName = "OpDate";
            this.lpzsOpDate.HeaderText = "日期";
            this.lpzsOpDate.Name = "lpzsOpDate";
            // 
            // lpzsOpWorker
            // 
            this.lpzsOpWorker.DataPropertyName = "OpWorker";
            this.lpzsOpWorker.HeaderText = "经手人";
            this.lpzsOpWorker.Name = "lpzsOpWorker";
            // 
            // lpzsMyRemark
            // 
            this.lpzsMyRemark.DataPropertyName = "MyRemark";
            this.lpzsMyRemark.HeaderText = "备注";
            this.lpzsMyRemark.Name = "lpzsMyRemark";
            // 
            // lpmxGoodID
            // 
            this.lpmxGoodID.DataPropertyName = "GoodID";
            this.lpmxGoodID.HeaderText = "商品编号";
            this.lpmxGoodID.Name = "lpmxGoodID";
            // 
            // lpmxGoodName
            // 
            this.lpmxGoodName.DataPropertyName = "GoodName";
            this.lpmxGoodName.HeaderText = "名称";
            this.lpmxGoodName.Name = "lpmxGoodName";
            // 
            // lpmxMC
            // 
            this.lpmxMC.DataPropertyName = "MC";
            this.lpmxMC.HeaderText = "类别";
            this.lpmxMC.Name = "lpmxMC";
            // 
            // lpmxCostPrice
            // 
            this.lpmxCostPrice.DataPropertyName = "CostPrice";
            this.lpmxCostPrice.HeaderText = "成本";
            this.lpmxCostPrice.Name = "lpmxCostPrice";
            // 
            // lpmxOutPrice
            // 
            this.lpmxOutPrice.DataPropertyName = "OutPrice";
            this.lpmxOutPrice.HeaderText = "售价";
            this.lpmxOutPrice.Name = "lpmxOutPrice";
            // 
            // lpmxSL
            // 
            this.lpmxSL.DataPropertyName = "SL";
            this.lpmxSL.HeaderText = "数量";
            this.lpmxSL.Name = "lpmxSL";
            // 
            // lpmxtolMoney
            // 
            this.lpmxtolMoney.DataPropertyName = "tolMoney";
            this.lpmxtolMoney.HeaderText = "金额";
            this.lpmxtolMoney.Name = "lpmxtolMoney";
            // 
            // lpmxKCSL
            // 
            this.lpmxKCSL.DataPropertyName = "KCSL";
            this.lpmxKCSL.HeaderText = "库存";
            this.lpmxKCSL.Name = "lpmxKCSL";
            // 
            // label26
            // 
            this.label26.AutoSize = true;
            this.label26.Location = new System.Drawing.Point(10, 344);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(36, 12);
            this.label26.TabIndex = 12;
            this.label26.Text = "单数：";
            // 
            // textBox16
            // 
            this.textBox16.Location = new System.Drawing.Point(50, 340);
            this.textBox16.Name = "textBox16";
            this.textBox16.ReadOnly = true;
            this.textBox16.Size = new System.Drawing.Size(70, 21);
            this.textBox16.TabIndex = 13;
            // 
            // label27
            // 
            this.label27.AutoSize = true;
            this.label27.Location = new System.Drawing.Point(130, 344);
            this.label27.Name = "label27";
            this.label27.Size = new System.Drawing.Size(52, 12);
            this.label27.TabIndex = 14;
            this.label27.Text = "积分合计：";
            // 
            // textBox15
            // 
            this.textBox15.Location = new System.Drawing.Point(196, 340);
            this.textBox15.Name = "textBox15";
            this.textBox15.ReadOnly = true;
            this.textBox15.Size = new System.Drawing.Size(90, 21);
            this.textBox15.TabIndex = 15;
            // 
            // dataGridView5
            // 
            this.dataGridView5.AllowUserToAddRows = false;
            this.dataGridView5.AllowUserToDeleteRows = false;
            this.dataGridView5.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView5.AutoGenerateColumns = false;
            this.dataGridView5.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.lpmxGoodID,
                        this.lpmxGoodName,
                        this.lpmxMC,
                        this.lpmxCostPrice,
                        this.lpmxOutPrice,
                        this.lpmxSL,
                        this.lpmxtolMoney,
                        this.lpmxKCSL});
            this.dataGridView5.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView5.Location = new System.Drawing.Point(10, 368);
            this.dataGridView5.Name = "dataGridView5";
            this.dataGridView5.ReadOnly = true;
            this.dataGridView5.RowTemplate.Height = 23;
            this.dataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView5.Size = new System.Drawing.Size(814, 237);
            this.dataGridView5.TabIndex = 16;
            // 
            // label28
            // 
            this.label28.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label28.AutoSize = true;
            this.label28.Location = new System.Drawing.Point(10, 615);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(52, 12);
            this.label28.TabIndex = 17;
            this.label28.Text = "成本合计：";
            // 
            // textBox14
            // 
            this.textBox14.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox14.Location = new System.Drawing.Point(76, 611);
            this.textBox14.Name = "textBox14";
            this.textBox14.ReadOnly = true;
            this.textBox14.Size = new System.Drawing.Size(90, 21);
            this.textBox14.TabIndex = 18;
            // 
            // label29
            // 
            this.label29.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label29.AutoSize = true;
            this.label29.Location = new System.Drawing.Point(180, 615);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(52, 12);
            this.label29.TabIndex = 19;
            this.label29.Text = "数量合计：";
            // 
            // textBox12
            // 
            this.textBox12.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox12.Location = new System.Drawing.Point(246, 611);
            this.textBox12.Name = "textBox12";
            this.textBox12.ReadOnly = true;
            this.textBox12.Size = new System.Drawing.Size(90, 21);
            this.textBox12.TabIndex = 20;
            // 
            // shangpinziliao
            // 
            this.shangpinziliao.Controls.Add(this.label30);
            this.shangpinziliao.Controls.Add(this.imageButton39);
            this.shangpinziliao.Controls.Add(this.treeView1);
            this.shangpinziliao.Controls.Add(this.dataGridView4);
            this.shangpinziliao.Dock = System.Windows.Forms.DockStyle.Fill;
            this.shangpinziliao.Location = new System.Drawing.Point(0, 0);
            this.shangpinziliao.Name = "shangpinziliao";
            this.shangpinziliao.Size = new System.Drawing.Size(834, 645);
            this.shangpinziliao.TabIndex = 5;
            this.shangpinziliao.Visible = false;
            // 
            // label30
            // 
            this.label30.AutoSize = true;
            this.label30.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label30.Location = new System.Drawing.Point(10, 8);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(124, 29);
            this.label30.TabIndex = 0;
            this.label30.Text = "商品资料";
            // 
            // imageButton39
            // 
            this.imageButton39.BackColor = System.Drawing.Color.Transparent;
            this.imageButton39.ButtonText = "调价";
            this.imageButton39.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton39.Location = new System.Drawing.Point(10, 48);
            this.imageButton39.Name = "imageButton39";
            this.imageButton39.Size = new System.Drawing.Size(80, 28);
            this.imageButton39.TabIndex = 1;
            this.imageButton39.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton39_Click);
            // 
            // treeView1
            // 
            this.treeView1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom)));
            this.treeView1.HideSelection = false;
            this.treeView1.Location = new System.Drawing.Point(10, 84);
            this.treeView1.Name = "treeView1";
            this.treeView1.Size = new System.Drawing.Size(180, 551);
            this.treeView1.TabIndex = 2;
            this.treeView1.NodeMouseClick += new System.Windows.Forms.TreeNodeMouseClickEventHandler(this.treeView1_NodeMouseClick);
            // 
            // dataGridView4
            // 
            this.dataGridView4.AllowUserToAddRows = false;
            this.dataGridView4.AllowUserToDeleteRows = false;
            this.dataGridView4.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView4.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.dataGridViewTextBoxColumn1,
                        this.spzlGoodName,
                        this.spzlBarCode,
                        this.spzlMC,
                        this.spzlInPrice,
                        this.dataGridViewTextBoxColumn6,
                        this.dataGridViewTextBoxColumn24,
                        this.dataGridViewTextBoxColumn23,
                        this.spzlPinYin,
                        this.spzlRemark,
                        this.GoodsID});
            this.dataGridView4.AutoGenerateColumns = false;
            this.dataGridView4.ContextMenuStrip = this.contextMenuStrip2;
            this.dataGridView4.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView4.Location = new System.Drawing.Point(196, 84);
            this.dataGridView4.Name = "dataGridView4";
            this.dataGridView4.ReadOnly = true;
            this.dataGridView4.RowTemplate.Height = 23;
            this.dataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView4.Size = new System.Drawing.Size(628, 551);
            this.dataGridView4.TabIndex = 3;
            this.dataGridView4.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.dataGridView4_CellMouseDown);
            this.dataGridView4.Sorted += new System.EventHandler(this.dataGridView4_Sorted);
            // 
            // spzlGoodName
            // 
            this.spzlGoodName.DataPropertyName = "GoodName";
            this.spzlGoodName.HeaderText = "名称";
            this.spzlGoodName.Name = "spzlGoodName";
            // 
            // spzlBarCode
            // 
            this.spzlBarCode.DataPropertyName = "GoodBarCode";
            this.spzlBarCode.HeaderText = "条形码";
            this.spzlBarCode.Name = "spzlBarCode";
            // 
            // spzlMC
            // 
            this.spzlMC.DataPropertyName = "MC";
            this.spzlMC.HeaderText = "类别";
            this.spzlMC.Name = "spzlMC";
            // 
            // spzlInPrice
            // 
            this.spzlInPrice.DataPropertyName = "InPrice";
            this.spzlInPrice.HeaderText = "进价";
            this.spzlInPrice.Name = "spzlInPrice";
            // 
            // spzlPinYin
            // 
            this.spzlPinYin.DataPropertyName = "PinYin";
            this.spzlPinYin.HeaderText = "拼音";
            this.spzlPinYin.Name = "spzlPinYin";
            // 
            // spzlRemark
            // 
            this.spzlRemark.DataPropertyName = "MyRemark";
            this.spzlRemark.HeaderText = "备注";
            this.spzlRemark.Name = "spzlRemark";
            // 
            // dataGridViewTextBoxColumn1
            // 
            this.dataGridViewTextBoxColumn1.DataPropertyName = "GoodID";
            this.dataGridViewTextBoxColumn1.HeaderText = "商品编号";
            this.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1";
            // 
            // dataGridViewTextBoxColumn6
            // 
            this.dataGridViewTextBoxColumn6.DataPropertyName = "CostPrice";
            this.dataGridViewTextBoxColumn6.HeaderText = "成本价";
            this.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6";
            // 
            // dataGridViewTextBoxColumn24
            // 
            this.dataGridViewTextBoxColumn24.DataPropertyName = "OutPrice";
            this.dataGridViewTextBoxColumn24.HeaderText = "售价";
            this.dataGridViewTextBoxColumn24.Name = "dataGridViewTextBoxColumn24";
            // 
            // dataGridViewTextBoxColumn23
            // 
            this.dataGridViewTextBoxColumn23.DataPropertyName = "XSSL";
            this.dataGridViewTextBoxColumn23.HeaderText = "库存";
            this.dataGridViewTextBoxColumn23.Name = "dataGridViewTextBoxColumn23";
            // 
            // GoodsID
            // 
            this.GoodsID.DataPropertyName = "GoodsID";
            this.GoodsID.HeaderText = "GoodsID";
            this.GoodsID.Name = "GoodsID";
            this.GoodsID.Visible = false;
            // 
            // caigoujinghuo
            // 
            this.caigoujinghuo.Controls.Add(this.label31);
            this.caigoujinghuo.Controls.Add(this.comboBox6);
            this.caigoujinghuo.Controls.Add(this.label32);
            this.caigoujinghuo.Controls.Add(this.dateTimePicker6);
            this.caigoujinghuo.Controls.Add(this.label33);
            this.caigoujinghuo.Controls.Add(this.dateTimePicker7);
            this.caigoujinghuo.Controls.Add(this.label34);
            this.caigoujinghuo.Controls.Add(this.treeComboBox2);
            this.caigoujinghuo.Controls.Add(this.button50);
            this.caigoujinghuo.Controls.Add(this.imageButton70);
            this.caigoujinghuo.Controls.Add(this.imageButtonJinHuo);
            this.caigoujinghuo.Controls.Add(this.dataGridView8);
            this.caigoujinghuo.Controls.Add(this.label35);
            this.caigoujinghuo.Controls.Add(this.textBox22);
            this.caigoujinghuo.Controls.Add(this.label36);
            this.caigoujinghuo.Controls.Add(this.textBox23);
            this.caigoujinghuo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.caigoujinghuo.Location = new System.Drawing.Point(0, 0);
            this.caigoujinghuo.Name = "caigoujinghuo";
            this.caigoujinghuo.Size = new System.Drawing.Size(834, 645);
            this.caigoujinghuo.TabIndex = 6;
            this.caigoujinghuo.Visible = false;
            // 
            // label31
            // 
            this.label31.AutoSize = true;
            this.label31.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label31.Location = new System.Drawing.Point(10, 8);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(124, 29);
            this.label31.TabIndex = 0;
            this.label31.Text = "采购进货";
            // 
            // comboBox6
            // 
            this.comboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox6.FormattingEnabled = true;
            this.comboBox6.Items.AddRange(new object[] {
            "查询当天",
            "查询昨天",
            "查询当月",
            "查询上月",
            "查询今年",
            "查询所有"});
            this.comboBox6.Location = new System.Drawing.Point(10, 52);
            this.comboBox6.Name = "comboBox6";
            this.comboBox6.Size = new System.Drawing.Size(100, 20);
            this.comboBox6.TabIndex = 1;
            this.comboBox6.SelectedIndexChanged += new System.EventHandler(this.comboBox6_SelectedIndexChanged);
            // 
            // label32
            // 
            this.label32.AutoSize = true;
            this.label32.Location = new System.Drawing.Point(120, 56);
            this.label32.Name = "label32";
            this.label32.Size = new System.Drawing.Size(20, 12);
            this.label32.TabIndex = 2;
            this.label32.Text = "从";
            // 
            // dateTimePicker6
            // 
            this.dateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker6.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker6.Name = "dateTimePicker6";
            this.dateTimePicker6.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker6.TabIndex = 3;
            // 
            // label33
            // 
            this.label33.AutoSize = true;
            this.label33.Location = new System.Drawing.Point(256, 56);
            this.label33.Name = "label33";
            this.label33.Size = new System.Drawing.Size(20, 12);
            this.label33.TabIndex = 4;
            this.label33.Text = "到";
            // 
            // dateTimePicker7
            // 
            this.dateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker7.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker7.Name = "dateTimePicker7";
            this.dateTimePicker7.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker7.TabIndex = 5;
            // 
            // label34
            // 
            this.label34.AutoSize = true;
            this.label34.Location = new System.Drawing.Point(396, 56);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(60, 12);
            this.label34.TabIndex = 6;
            this.label34.Text = "类别/商品：";
            // 
            // treeComboBox2
            // 
            this.treeComboBox2.Location = new System.Drawing.Point(470, 52);
            this.treeComboBox2.Name = "treeComboBox2";
            this.treeComboBox2.Size = new System.Drawing.Size(160, 22);
            this.treeComboBox2.TabIndex = 7;
            this.treeComboBox2.NxKeyUp += new System.Windows.Forms.KeyEventHandler(this.treeComboBox2_NxKeyUp);
            this.treeComboBox2.NxValeEvent += new TreeComboBox.ValeChangedEventHandler(this.treeComboBox2_NxValeEvent);
            // 
            // button50
            // 
            this.button50.Location = new System.Drawing.Point(640, 51);
            this.button50.Name = "button50";
            this.button50.Size = new System.Drawing.Size(60, 23);
            this.button50.TabIndex = 8;
            this.button50.Text = "查询";
            this.button50.UseVisualStyleBackColor = true;
            this.button50.Click += new System.EventHandler(this.button50_Click);
            // 
            // imageButton70
            // 
            this.imageButton70.BackColor = System.Drawing.Color.Transparent;
            this.imageButton70.ButtonText = "补录修改";
            this.imageButton70.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton70.Location = new System.Drawing.Point(710, 48);
            this.imageButton70.Name = "imageButton70";
            this.imageButton70.Size = new System.Drawing.Size(90, 28);
            this.imageButton70.TabIndex = 9;
            this.imageButton70.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton70_Click);
            // 
            // imageButtonJinHuo (a new purchase batch)
            // 
            this.imageButtonJinHuo.BackColor = System.Drawing.Color.Transparent;
            this.imageButtonJinHuo.ButtonText = "进货";
            this.imageButtonJinHuo.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButtonJinHuo.Location = new System.Drawing.Point(710, 12);
            this.imageButtonJinHuo.Name = "imageButtonJinHuo";
            this.imageButtonJinHuo.Size = new System.Drawing.Size(90, 28);
            this.imageButtonJinHuo.TabIndex = 10;
            this.imageButtonJinHuo.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButtonJinHuo_Click);
            // 
            // dataGridView8
            // 
            this.dataGridView8.AllowUserToAddRows = false;
            this.dataGridView8.AllowUserToDeleteRows = false;
            this.dataGridView8.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView8.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.cgjhPCBH,
                        this.cgjhRq,
                        this.cgjhGoodID,
                        this.cgjhGoodName,
                        this.cgjhSPLBMC,
                        this.cgjhGHS,
                        this.Column28,
                        this.cgjhShouJia,
                        this.Column26,
                        this.cgjhRemark});
            this.dataGridView8.AutoGenerateColumns = false;
            this.dataGridView8.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView8.Location = new System.Drawing.Point(10, 84);
            this.dataGridView8.Name = "dataGridView8";
            this.dataGridView8.ReadOnly = true;
            this.dataGridView8.RowTemplate.Height = 23;
            this.dataGridView8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView8.Size = new System.Drawing.Size(814, 521);
            this.dataGridView8.TabIndex = 10;
            // 
            // cgjhPCBH
            // 
            this.cgjhPCBH.DataPropertyName = "PCBH";
            this.cgjhPCBH.HeaderText = "批次";
            this.cgjhPCBH.Name = "cgjhPCBH";
            // 
            // cgjhRq
            // 
            this.cgjhRq.DataPropertyName = "rq";
            this.cgjhRq.HeaderText = "日期";
            this.cgjhRq.Name = "cgjhRq";
            // 
            // cgjhGoodID
            // 
            this.cgjhGoodID.DataPropertyName = "GoodID";
            this.cgjhGoodID.HeaderText = "商品编号";
            this.cgjhGoodID.Name = "cgjhGoodID";
            // 
            // cgjhGoodName
            // 
            this.cgjhGoodName.DataPropertyName = "GoodName";
            this.cgjhGoodName.HeaderText = "名称";
            this.cgjhGoodName.Name = "cgjhGoodName";
            // 
            // cgjhSPLBMC
            // 
            this.cgjhSPLBMC.DataPropertyName = "SPLBMC";
            this.cgjhSPLBMC.HeaderText = "类别";
            this.cgjhSPLBMC.Name = "cgjhSPLBMC";
            // 
            // cgjhGHS
            // 
            this.cgjhGHS.DataPropertyName = "MC";
            this.cgjhGHS.HeaderText = "供应商";
            this.cgjhGHS.Name = "cgjhGHS";
            // 
            // cgjhShouJia
            // 
            this.cgjhShouJia.DataPropertyName = "ShouJia";
            this.cgjhShouJia.HeaderText = "售价";
            this.cgjhShouJia.Name = "cgjhShouJia";
            // 
            // cgjhRemark
            // 
            this.cgjhRemark.DataPropertyName = "MyRemark";
            this.cgjhRemark.HeaderText = "备注";
            this.cgjhRemark.Name = "cgjhRemark";
            // 
            // Column26
            // 
            this.Column26.DataPropertyName = "SL";
            this.Column26.HeaderText = "数量";
            this.Column26.Name = "Column26";
            // 
            // Column28
            // 
            this.Column28.DataPropertyName = "JinJia";
            this.Column28.HeaderText = "进价";
            this.Column28.Name = "Column28";
            // 
            // label35
            // 
            this.label35.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label35.AutoSize = true;
            this.label35.Location = new System.Drawing.Point(10, 615);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(52, 12);
            this.label35.TabIndex = 11;
            this.label35.Text = "金额合计：";
            // 
            // textBox22
            // 
            this.textBox22.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox22.Location = new System.Drawing.Point(76, 611);
            this.textBox22.Name = "textBox22";
            this.textBox22.ReadOnly = true;
            this.textBox22.Size = new System.Drawing.Size(100, 21);
            this.textBox22.TabIndex = 12;
            // 
            // label36
            // 
            this.label36.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label36.AutoSize = true;
            this.label36.Location = new System.Drawing.Point(190, 615);
            this.label36.Name = "label36";
            this.label36.Size = new System.Drawing.Size(52, 12);
            this.label36.TabIndex = 13;
            this.label36.Text = "数量合计：";
            // 
            // textBox23
            // 
            this.textBox23.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox23.Location = new System.Drawing.Point(256, 611);
            this.textBox23.Name = "textBox23";
            this.textBox23.ReadOnly = true;
            this.textBox23.Size = new System.Drawing.Size(100, 21);
            this.textBox23.TabIndex = 14;
            // 
            // panel15
            // 
            this.panel15.Controls.Add(this.label37);
            this.panel15.Controls.Add(this.comboBox5);
            this.panel15.Controls.Add(this.label38);
            this.panel15.Controls.Add(this.dateTimePicker23);
            this.panel15.Controls.Add(this.label39);
            this.panel15.Controls.Add(this.dateTimePicker22);
            this.panel15.Controls.Add(this.imageButton40);
            this.panel15.Controls.Add(this.imageButton72);
            this.panel15.Controls.Add(this.imageButton69);
            this.panel15.Controls.Add(this.dataGridView19);
            this.panel15.Controls.Add(this.label40);
            this.panel15.Controls.Add(this.textBox83);
            this.panel15.Controls.Add(this.label41);
            this.panel15.Controls.Add(this.textBox86);
            this.panel15.Controls.Add(this.label42);
            this.panel15.Controls.Add(this.textBox85);
            this.panel15.Controls.Add(this.gHS_DDataGridView);
            this.panel15.Controls.Add(this.label43);
            this.panel15.Controls.Add(this.textBox79);
            this.panel15.Controls.Add(this.label44);
            this.panel15.Controls.Add(this.textBox82);
            this.panel15.Controls.Add(this.label45);
            this.panel15.Controls.Add(this.textBox81);
            this.panel15.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel15.Location = new System.Drawing.Point(0, 0);
            this.panel15.Name = "panel15";
            this.panel15.Size = new System.Drawing.Size(834, 645);
            this.panel15.TabIndex = 7;
            this.panel15.Visible = false;
            // 
            // label37
            // 
            this.label37.AutoSize = true;
            this.label37.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label37.Location = new System.Drawing.Point(10, 8);
            this.label37.Name = "label37";
            this.label37.Size = new System.Drawing.Size(124, 29);
            this.label37.TabIndex = 0;
            this.label37.Text = "采购退货";
            // 
            // comboBox5
            // 
            this.comboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox5.FormattingEnabled = true;
            this.comboBox5.Items.AddRange(new object[] {
            "显示当天",
            "显示昨天",
            "显示当月",
            "显示上月",
            "显示当年",
            "显示全部"});
            this.comboBox5.Location = new System.Drawing.Point(10, 52);
            this.comboBox5.Name = "comboBox5";
            this.comboBox5.Size = new System.Drawing.Size(100, 20);
            this.comboBox5.TabIndex = 1;
            this.comboBox5.SelectedIndexChanged += new System.EventHandler(this.comboBox5_SelectedIndexChanged);
            // 
            // label38
            // 
            this.label38.AutoSize = true;
            this.label38.Location = new System.Drawing.Point(120, 56);
            this.label38.Name = "label38";
            this.label38.Size = new System.Drawing.Size(20, 12);
            this.label38.TabIndex = 2;
            this.label38.Text = "从";
            // 
            // dateTimePicker23
            // 
            this.dateTimePicker23.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker23.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker23.Name = "dateTimePicker23";
            this.dateTimePicker23.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker23.TabIndex = 3;
            // 
            // label39
            // 
            this.label39.AutoSize = true;
            this.label39.Location = new System.Drawing.Point(256, 56);
            this.label39.Name = "label39";
            this.label39.Size = new System.Drawing.Size(20, 12);
            this.label39.TabIndex = 4;
            this.label39.Text = "到";
            // 
            // dateTimePicker22
            // 
            this.dateTimePicker22.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker22.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker22.Name = "dateTimePicker22";
            this.dateTimePicker22.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker22.TabIndex = 5;
            // 
            // imageButton40
            // 
            this.imageButton40.BackColor = System.Drawing.Color.Transparent;
            this.imageButton40.ButtonText = "查询";
            this.imageButton40.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton40.Location = new System.Drawing.Point(396, 48);
            this.imageButton40.Name = "imageButton40";
            this.imageButton40.Size = new System.Drawing.Size(80, 28);
            this.imageButton40.TabIndex = 6;
            this.imageButton40.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton40_Click);
            // 
            // imageButton72
            // 
            this.imageButton72.BackColor = System.Drawing.Color.Transparent;
            this.imageButton72.ButtonText = "采购退货";
            this.imageButton72.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton72.Location = new System.Drawing.Point(486, 48);
            this.imageButton72.Name = "imageButton72";
            this.imageButton72.Size = new System.Drawing.Size(90, 28);
            this.imageButton72.TabIndex = 7;
            this.imageButton72.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton72_Click);
            // 
            // imageButton69
            // 
            this.imageButton69.BackColor = System.Drawing.Color.Transparent;
            this.imageButton69.ButtonText = "打印导出";
            this.imageButton69.Cursor = System.Windows.Forms.Cursors.Hand;
            this.imageButton69.Location = new System.Drawing.Point(586, 48);
            this.imageButton69.Name = "imageButton69";
            this.imageButton69.Size = new System.Drawing.Size(90, 28);
            this.imageButton69.TabIndex = 8;
            this.imageButton69.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(this.imageButton69_Click);
            // 
            // dataGridView19
            // 
            this.dataGridView19.AllowUserToAddRows = false;
            this.dataGridView19.AllowUserToDeleteRows = false;
            this.dataGridView19.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView19.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView19.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.mIDDataGridViewTextBoxColumn4,
                        this.ghsmRq,
                        this.sLDataGridViewTextBoxColumn5,
                        this.moneyDataGridViewTextBoxColumn,
                        this.ghsmOpWorker,
                        this.ghsmRamark});
            this.dataGridView19.AutoGenerateColumns = false;
            this.dataGridView19.ContextMenuStrip = this.contextMenuStrip14;
            this.dataGridView19.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView19.Location = new System.Drawing.Point(10, 84);
            this.dataGridView19.Name = "dataGridView19";
            this.dataGridView19.ReadOnly = true;
            this.dataGridView19.RowTemplate.Height = 23;
            this.dataGridView19.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView19.Size = new System.Drawing.Size(814, 230);
            this.dataGridView19.TabIndex = 9;
            this.dataGridView19.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView19_CellClick);
            // 
            // ghsmRq
            // 
            this.ghsmRq.DataPropertyName = "rq";
            this.ghsmRq.HeaderText = "日期";
            this.ghsmRq.Name = "ghsmRq";
            // 
            // ghsmOpWorker
            // 
            this.ghsmOpWorker.DataPropertyName = "OpWorker";
            this.ghsmOpWorker.HeaderText = "经手人";
            this.ghsmOpWorker.Name = "ghsmOpWorker";
            // 
            // ghsmRamark
            // 
            this.ghsmRamark.DataPropertyName = "Ramark";
            this.ghsmRamark.HeaderText = "备注";
            this.ghsmRamark.Name = "ghsmRamark";
            // 
            // mIDDataGridViewTextBoxColumn4
            // 
            this.mIDDataGridViewTextBoxColumn4.DataPropertyName = "M_ID";
            this.mIDDataGridViewTextBoxColumn4.HeaderText = "退货单";
            this.mIDDataGridViewTextBoxColumn4.Name = "mIDDataGridViewTextBoxColumn4";
            // 
            // sLDataGridViewTextBoxColumn5
            // 
            this.sLDataGridViewTextBoxColumn5.DataPropertyName = "SL";
            this.sLDataGridViewTextBoxColumn5.HeaderText = "数量";
            this.sLDataGridViewTextBoxColumn5.Name = "sLDataGridViewTextBoxColumn5";
            // 
            // moneyDataGridViewTextBoxColumn
            // 
            this.moneyDataGridViewTextBoxColumn.DataPropertyName = "Money";
            this.moneyDataGridViewTextBoxColumn.HeaderText = "金额";
            this.moneyDataGridViewTextBoxColumn.Name = "moneyDataGridViewTextBoxColumn";
            // 
            // label40
            // 
            this.label40.AutoSize = true;
            this.label40.Location = new System.Drawing.Point(10, 324);
            this.label40.Name = "label40";
            this.label40.Size = new System.Drawing.Size(52, 12);
            this.label40.TabIndex = 10;
            this.label40.Text = "退货单数：";
            // 
            // textBox83
            // 
            this.textBox83.Location = new System.Drawing.Point(76, 320);
            this.textBox83.Name = "textBox83";
            this.textBox83.ReadOnly = true;
            this.textBox83.Size = new System.Drawing.Size(70, 21);
            this.textBox83.TabIndex = 11;
            // 
            // label41
            // 
            this.label41.AutoSize = true;
            this.label41.Location = new System.Drawing.Point(160, 324);
            this.label41.Name = "label41";
            this.label41.Size = new System.Drawing.Size(52, 12);
            this.label41.TabIndex = 12;
            this.label41.Text = "数量合计：";
            // 
            // textBox86
            // 
            this.textBox86.Location = new System.Drawing.Point(226, 320);
            this.textBox86.Name = "textBox86";
            this.textBox86.ReadOnly = true;
            this.textBox86.Size = new System.Drawing.Size(80, 21);
            this.textBox86.TabIndex = 13;
            // 
            // label42
            // 
            this.label42.AutoSize = true;
            this.label42.Location = new System.Drawing.Point(320, 324);
            this.label42.Name = "label42";
            this.label42.Size = new System.Drawing.Size(52, 12);
            this.label42.TabIndex = 14;
            this.label42.Text = "金额合计：";
            // 
            // textBox85
            // 
            this.textBox85.Location = new System.Drawing.Point(386, 320);
            this.textBox85.Name = "textBox85";
            this.textBox85.ReadOnly = true;
            this.textBox85.Size = new System.Drawing.Size(90, 21);
            this.textBox85.TabIndex = 15;
            // 
            // gHS_DDataGridView
            // 
            this.gHS_DDataGridView.AllowUserToAddRows = false;
            this.gHS_DDataGridView.AllowUserToDeleteRows = false;
            this.gHS_DDataGridView.BackgroundColor = System.Drawing.SystemColors.Window;
            this.gHS_DDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gHS_DDataGridView.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.ghsdGoodID,
                        this.ghsdGoodName,
                        this.ghsdInPrice,
                        this.tHSLDataGridViewTextBoxColumn,
                        this.sumPriceDataGridViewTextBoxColumn,
                        this.ghsdGHC});
            this.gHS_DDataGridView.AutoGenerateColumns = false;
            this.gHS_DDataGridView.ContextMenuStrip = this.contextMenuStrip14;
            this.gHS_DDataGridView.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.gHS_DDataGridView.Location = new System.Drawing.Point(10, 348);
            this.gHS_DDataGridView.Name = "gHS_DDataGridView";
            this.gHS_DDataGridView.ReadOnly = true;
            this.gHS_DDataGridView.RowTemplate.Height = 23;
            this.gHS_DDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.gHS_DDataGridView.Size = new System.Drawing.Size(814, 257);
            this.gHS_DDataGridView.TabIndex = 16;
            // 
            // ghsdGoodID
            // 
            this.ghsdGoodID.DataPropertyName = "GoodID";
            this.ghsdGoodID.HeaderText = "商品编号";
            this.ghsdGoodID.Name = "ghsdGoodID";
            // 
            // ghsdGoodName
            // 
            this.ghsdGoodName.DataPropertyName = "GoodName";
            this.ghsdGoodName.HeaderText = "名称";
            this.ghsdGoodName.Name = "ghsdGoodName";
            // 
            // ghsdInPrice
            // 
            this.ghsdInPrice.DataPropertyName = "InPrice";
            this.ghsdInPrice.HeaderText = "进价";
            this.ghsdInPrice.Name = "ghsdInPrice";
            // 
            // ghsdGHC
            // 
            this.ghsdGHC.DataPropertyName = "GHC";
            this.ghsdGHC.HeaderText = "供应商";
            this.ghsdGHC.Name = "ghsdGHC";
            // 
            // tHSLDataGridViewTextBoxColumn
            // 
            this.tHSLDataGridViewTextBoxColumn.DataPropertyName = "THSL";
            this.tHSLDataGridViewTextBoxColumn.HeaderText = "退货数量";
            this.tHSLDataGridViewTextBoxColumn.Name = "tHSLDataGridViewTextBoxColumn";
            // 
            // sumPriceDataGridViewTextBoxColumn
            // 
            this.sumPriceDataGridViewTextBoxColumn.DataPropertyName = "SumPrice";
            this.sumPriceDataGridViewTextBoxColumn.HeaderText = "金额";
            this.sumPriceDataGridViewTextBoxColumn.Name = "sumPriceDataGridViewTextBoxColumn";
            // 
            // label43
            // 
            this.label43.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label43.AutoSize = true;
            this.label43.Location = new System.Drawing.Point(10, 615);
            this.label43.Name = "label43";
            this.label43.Size = new System.Drawing.Size(52, 12);
            this.label43.TabIndex = 17;
            this.label43.Text = "明细条数：";
            // 
            // textBox79
            // 
            this.textBox79.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox79.Location = new System.Drawing.Point(76, 611);
            this.textBox79.Name = "textBox79";
            this.textBox79.ReadOnly = true;
            this.textBox79.Size = new System.Drawing.Size(70, 21);
            this.textBox79.TabIndex = 18;
            // 
            // label44
            // 
            this.label44.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label44.AutoSize = true;
            this.label44.Location = new System.Drawing.Point(160, 615);
            this.label44.Name = "label44";
            this.label44.Size = new System.Drawing.Size(52, 12);
            this.label44.TabIndex = 19;
            this.label44.Text = "退货数量：";
            // 
            // textBox82
            // 
            this.textBox82.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox82.Location = new System.Drawing.Point(226, 611);
            this.textBox82.Name = "textBox82";
            this.textBox82.ReadOnly = true;
            this.textBox82.Size = new System.Drawing.Size(80, 21);
            this.textBox82.TabIndex = 20;
            // 
            // label45
            // 
            this.label45.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label45.AutoSize = true;
            this.label45.Location = new System.Drawing.Point(320, 615);
            this.label45.Name = "label45";
            this.label45.Size = new System.Drawing.Size(52, 12);
            this.label45.TabIndex = 21;
            this.label45.Text = "金额合计：";
            // 
            // textBox81
            // 
            this.textBox81.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox81.Location = new System.Drawing.Point(386, 611);
            this.textBox81.Name = "textBox81";
            this.textBox81.ReadOnly = true;
            this.textBox81.Size = new System.Drawing.Size(90, 21);
            this.textBox81.TabIndex = 22;
            // 
            // KunCunYiDong
            // 
            this.KunCunYiDong.Controls.Add(this.label46);
            this.KunCunYiDong.Controls.Add(this.comboBox7);
            this.KunCunYiDong.Controls.Add(this.label47);
            this.KunCunYiDong.Controls.Add(this.dateTimePicker9);
            this.KunCunYiDong.Controls.Add(this.label48);
            this.KunCunYiDong.Controls.Add(this.dateTimePicker8);
            this.KunCunYiDong.Controls.Add(this.label49);
            this.KunCunYiDong.Controls.Add(this.textBox26);
            this.KunCunYiDong.Controls.Add(this.button51);
            this.KunCunYiDong.Controls.Add(this.button56);
            this.KunCunYiDong.Controls.Add(this.dataGridView9);
            this.KunCunYiDong.Controls.Add(this.label50);
            this.KunCunYiDong.Controls.Add(this.textBox73);
            this.KunCunYiDong.Controls.Add(this.label51);
            this.KunCunYiDong.Controls.Add(this.textBox72);
            this.KunCunYiDong.Dock = System.Windows.Forms.DockStyle.Fill;
            this.KunCunYiDong.Location = new System.Drawing.Point(0, 0);
            this.KunCunYiDong.Name = "KunCunYiDong";
            this.KunCunYiDong.Size = new System.Drawing.Size(834, 645);
            this.KunCunYiDong.TabIndex = 8;
            this.KunCunYiDong.Visible = false;
            // 
            // label46
            // 
            this.label46.AutoSize = true;
            this.label46.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label46.Location = new System.Drawing.Point(10, 8);
            this.label46.Name = "label46";
            this.label46.Size = new System.Drawing.Size(124, 29);
            this.label46.TabIndex = 0;
            this.label46.Text = "库存异动";
            // 
            // comboBox7
            // 
            this.comboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox7.FormattingEnabled = true;
            this.comboBox7.Items.AddRange(new object[] {
            "显示当天",
            "显示昨天",
            "显示当月",
            "显示上月",
            "显示当年",
            "显示全部"});
            this.comboBox7.Location = new System.Drawing.Point(10, 52);
            this.comboBox7.Name = "comboBox7";
            this.comboBox7.Size = new System.Drawing.Size(100, 20);
            this.comboBox7.TabIndex = 1;
            this.comboBox7.SelectedIndexChanged += new System.EventHandler(this.comboBox7_SelectedIndexChanged);
            // 
            // label47
            // 
            this.label47.AutoSize = true;
            this.label47.Location = new System.Drawing.Point(120, 56);
            this.label47.Name = "label47";
            this.label47.Size = new System.Drawing.Size(20, 12);
            this.label47.TabIndex = 2;
            this.label47.Text = "从";
            // 
            // dateTimePicker9
            // 
            this.dateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker9.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker9.Name = "dateTimePicker9";
            this.dateTimePicker9.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker9.TabIndex = 3;
            // 
            // label48
            // 
            this.label48.AutoSize = true;
            this.label48.Location = new System.Drawing.Point(256, 56);
            this.label48.Name = "label48";
            this.label48.Size = new System.Drawing.Size(20, 12);
            this.label48.TabIndex = 4;
            this.label48.Text = "到";
            // 
            // dateTimePicker8
            // 
            this.dateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker8.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker8.Name = "dateTimePicker8";
            this.dateTimePicker8.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker8.TabIndex = 5;
            // 
            // label49
            // 
            this.label49.AutoSize = true;
            this.label49.Location = new System.Drawing.Point(396, 56);
            this.label49.Name = "label49";
            this.label49.Size = new System.Drawing.Size(36, 12);
            this.label49.TabIndex = 6;
            this.label49.Text = "商品：";
            // 
            // textBox26
            // 
            this.textBox26.Location = new System.Drawing.Point(436, 52);
            this.textBox26.Name = "textBox26";
            this.textBox26.Size = new System.Drawing.Size(120, 21);
            this.textBox26.TabIndex = 7;
            // 
            // button51
            // 
            this.button51.Location = new System.Drawing.Point(566, 51);
            this.button51.Name = "button51";
            this.button51.Size = new System.Drawing.Size(60, 23);
            this.button51.TabIndex = 8;
            this.button51.Text = "查询";
            this.button51.UseVisualStyleBackColor = true;
            this.button51.Click += new System.EventHandler(this.button51_Click);
            // 
            // button56
            // 
            this.button56.Location = new System.Drawing.Point(636, 51);
            this.button56.Name = "button56";
            this.button56.Size = new System.Drawing.Size(60, 23);
            this.button56.TabIndex = 9;
            this.button56.Text = "删除";
            this.button56.UseVisualStyleBackColor = true;
            this.button56.Click += new System.EventHandler(this.button56_Click);
            // 
            // dataGridView9
            // 
            this.dataGridView9.AllowUserToAddRows = false;
            this.dataGridView9.AllowUserToDeleteRows = false;
            this.dataGridView9.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView9.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.goodNameDataGridViewTextBoxColumn,
                        this.dataGridViewTextBoxColumn54,
                        this.dataGridViewTextBoxColumn62,
                        this.SL,
                        this.GoodID,
                        this.kcydBDLX,
                        this.kcydRq,
                        this.kcydRemark});
            this.dataGridView9.AutoGenerateColumns = false;
            this.dataGridView9.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView9.Location = new System.Drawing.Point(10, 84);
            this.dataGridView9.Name = "dataGridView9";
            this.dataGridView9.ReadOnly = true;
            this.dataGridView9.RowTemplate.Height = 23;
            this.dataGridView9.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView9.Size = new System.Drawing.Size(814, 521);
            this.dataGridView9.TabIndex = 10;
            this.dataGridView9.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView9_CellClick);
            this.dataGridView9.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.dataGridView9_CellPainting);
            // 
            // kcydBDLX
            // 
            this.kcydBDLX.DataPropertyName = "BDLX";
            this.kcydBDLX.HeaderText = "异动类别";
            this.kcydBDLX.Name = "kcydBDLX";
            // 
            // kcydRq
            // 
            this.kcydRq.DataPropertyName = "rq";
            this.kcydRq.HeaderText = "日期";
            this.kcydRq.Name = "kcydRq";
            // 
            // kcydRemark
            // 
            this.kcydRemark.DataPropertyName = "MyRemark";
            this.kcydRemark.HeaderText = "备注";
            this.kcydRemark.Name = "kcydRemark";
            // 
            // goodNameDataGridViewTextBoxColumn
            // 
            this.goodNameDataGridViewTextBoxColumn.DataPropertyName = "GoodName";
            this.goodNameDataGridViewTextBoxColumn.HeaderText = "名称";
            this.goodNameDataGridViewTextBoxColumn.Name = "goodNameDataGridViewTextBoxColumn";
            // 
            // dataGridViewTextBoxColumn54
            // 
            this.dataGridViewTextBoxColumn54.DataPropertyName = "GoodID";
            this.dataGridViewTextBoxColumn54.HeaderText = "商品编号";
            this.dataGridViewTextBoxColumn54.Name = "dataGridViewTextBoxColumn54";
            // 
            // dataGridViewTextBoxColumn62
            // 
            this.dataGridViewTextBoxColumn62.DataPropertyName = "KCSL";
            this.dataGridViewTextBoxColumn62.HeaderText = "库存";
            this.dataGridViewTextBoxColumn62.Name = "dataGridViewTextBoxColumn62";
            // 
            // SL
            // 
            this.SL.DataPropertyName = "SL";
            this.SL.HeaderText = "异动数量";
            this.SL.Name = "SL";
            // 
            // GoodID
            // 
            this.GoodID.DataPropertyName = "GoodID";
            this.GoodID.HeaderText = "GoodID";
            this.GoodID.Name = "GoodID";
            this.GoodID.Visible = false;
            // 
            // label50
            // 
            this.label50.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label50.AutoSize = true;
            this.label50.Location = new System.Drawing.Point(10, 615);
            this.label50.Name = "label50";
            this.label50.Size = new System.Drawing.Size(52, 12);
            this.label50.TabIndex = 11;
            this.label50.Text = "库存合计：";
            // 
            // textBox73
            // 
            this.textBox73.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox73.Location = new System.Drawing.Point(76, 611);
            this.textBox73.Name = "textBox73";
            this.textBox73.ReadOnly = true;
            this.textBox73.Size = new System.Drawing.Size(100, 21);
            this.textBox73.TabIndex = 12;
            // 
            // label51
            // 
            this.label51.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label51.AutoSize = true;
            this.label51.Location = new System.Drawing.Point(190, 615);
            this.label51.Name = "label51";
            this.label51.Size = new System.Drawing.Size(68, 12);
            this.label51.TabIndex = 13;
            this.label51.Text = "异动数量合计：";
            // 
            // textBox72
            // 
            this.textBox72.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox72.Location = new System.Drawing.Point(280, 611);
            this.textBox72.Name = "textBox72";
            this.textBox72.ReadOnly = true;
            this.textBox72.Size = new System.Drawing.Size(100, 21);
            this.textBox72.TabIndex = 14;
            // 
            // dangqiankucun
            // 
            this.dangqiankucun.Controls.Add(this.label52);
            this.dangqiankucun.Controls.Add(this.dataGridView10);
            this.dangqiankucun.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dangqiankucun.Location = new System.Drawing.Point(0, 0);
            this.dangqiankucun.Name = "dangqiankucun";
            this.dangqiankucun.Size = new System.Drawing.Size(834, 645);
            this.dangqiankucun.TabIndex = 9;
            this.dangqiankucun.Visible = false;
            // 
            // label52
            // 
            this.label52.AutoSize = true;
            this.label52.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label52.Location = new System.Drawing.Point(10, 8);
            this.label52.Name = "label52";
            this.label52.Size = new System.Drawing.Size(124, 29);
            this.label52.TabIndex = 0;
            this.label52.Text = "当前库存";
            // 
            // dataGridView10
            // 
            this.dataGridView10.AllowUserToAddRows = false;
            this.dataGridView10.AllowUserToDeleteRows = false;
            this.dataGridView10.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView10.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.dqkcGoodID,
                        this.dqkcGoodName,
                        this.dqkcBarCode,
                        this.dqkcMC,
                        this.dqkcOutPrice,
                        this.dataGridViewTextBoxColumn82,
                        this.XSSL,
                        this.dqkcOutMen});
            this.dataGridView10.AutoGenerateColumns = false;
            this.dataGridView10.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView10.Location = new System.Drawing.Point(10, 52);
            this.dataGridView10.Name = "dataGridView10";
            this.dataGridView10.ReadOnly = true;
            this.dataGridView10.RowTemplate.Height = 23;
            this.dataGridView10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView10.Size = new System.Drawing.Size(814, 583);
            this.dataGridView10.TabIndex = 1;
            this.dataGridView10.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.dataGridView10_CellPainting);
            this.dataGridView10.Sorted += new System.EventHandler(this.dataGridView10_Sorted);
            // 
            // dqkcGoodID
            // 
            this.dqkcGoodID.DataPropertyName = "GoodID";
            this.dqkcGoodID.HeaderText = "商品编号";
            this.dqkcGoodID.Name = "dqkcGoodID";
            // 
            // dqkcGoodName
            // 
            this.dqkcGoodName.DataPropertyName = "GoodName";
            this.dqkcGoodName.HeaderText = "名称";
            this.dqkcGoodName.Name = "dqkcGoodName";
            // 
            // dqkcBarCode
            // 
            this.dqkcBarCode.DataPropertyName = "GoodBarCode";
            this.dqkcBarCode.HeaderText = "条形码";
            this.dqkcBarCode.Name = "dqkcBarCode";
            // 
            // dqkcMC
            // 
            this.dqkcMC.DataPropertyName = "MC";
            this.dqkcMC.HeaderText = "类别";
            this.dqkcMC.Name = "dqkcMC";
            // 
            // dqkcOutPrice
            // 
            this.dqkcOutPrice.DataPropertyName = "OutPrice";
            this.dqkcOutPrice.HeaderText = "售价";
            this.dqkcOutPrice.Name = "dqkcOutPrice";
            // 
            // dqkcOutMen
            // 
            this.dqkcOutMen.DataPropertyName = "OutMen";
            this.dqkcOutMen.HeaderText = "库存金额";
            this.dqkcOutMen.Name = "dqkcOutMen";
            // 
            // dataGridViewTextBoxColumn82
            // 
            this.dataGridViewTextBoxColumn82.DataPropertyName = "KCSL";
            this.dataGridViewTextBoxColumn82.HeaderText = "库存";
            this.dataGridViewTextBoxColumn82.Name = "dataGridViewTextBoxColumn82";
            // 
            // XSSL
            // 
            this.XSSL.DataPropertyName = "XSSL";
            this.XSSL.HeaderText = "可售数量";
            this.XSSL.Name = "XSSL";
            // 
            // tuihuopaihangbang
            // 
            this.tuihuopaihangbang.Controls.Add(this.label53);
            this.tuihuopaihangbang.Controls.Add(this.comboBox3);
            this.tuihuopaihangbang.Controls.Add(this.label54);
            this.tuihuopaihangbang.Controls.Add(this.dateTimePicker13);
            this.tuihuopaihangbang.Controls.Add(this.label55);
            this.tuihuopaihangbang.Controls.Add(this.dateTimePicker12);
            this.tuihuopaihangbang.Controls.Add(this.label56);
            this.tuihuopaihangbang.Controls.Add(this.textBox33);
            this.tuihuopaihangbang.Controls.Add(this.button40);
            this.tuihuopaihangbang.Controls.Add(this.dataGridView7);
            this.tuihuopaihangbang.Controls.Add(this.label57);
            this.tuihuopaihangbang.Controls.Add(this.textBox13);
            this.tuihuopaihangbang.Controls.Add(this.label59);
            this.tuihuopaihangbang.Controls.Add(this.textBox20);
            this.tuihuopaihangbang.Controls.Add(this.label60);
            this.tuihuopaihangbang.Controls.Add(this.textBox19);
            this.tuihuopaihangbang.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tuihuopaihangbang.Location = new System.Drawing.Point(0, 0);
            this.tuihuopaihangbang.Name = "tuihuopaihangbang";
            this.tuihuopaihangbang.Size = new System.Drawing.Size(834, 645);
            this.tuihuopaihangbang.TabIndex = 10;
            this.tuihuopaihangbang.Visible = false;
            // 
            // label53
            // 
            this.label53.AutoSize = true;
            this.label53.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label53.Location = new System.Drawing.Point(10, 8);
            this.label53.Name = "label53";
            this.label53.Size = new System.Drawing.Size(184, 29);
            this.label53.TabIndex = 0;
            this.label53.Text = "商品退货排行";
            // 
            // comboBox3
            // 
            this.comboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox3.FormattingEnabled = true;
            this.comboBox3.Items.AddRange(new object[] {
            "显示当天",
            "显示昨天",
            "显示当月",
            "显示上月",
            "显示当年",
            "显示全部"});
            this.comboBox3.Location = new System.Drawing.Point(10, 52);
            this.comboBox3.Name = "comboBox3";
            this.comboBox3.Size = new System.Drawing.Size(100, 20);
            this.comboBox3.TabIndex = 1;
            this.comboBox3.SelectedIndexChanged += new System.EventHandler(this.comboBox3_SelectedIndexChanged);
            // 
            // label54
            // 
            this.label54.AutoSize = true;
            this.label54.Location = new System.Drawing.Point(120, 56);
            this.label54.Name = "label54";
            this.label54.Size = new System.Drawing.Size(20, 12);
            this.label54.TabIndex = 2;
            this.label54.Text = "从";
            // 
            // dateTimePicker13
            // 
            this.dateTimePicker13.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker13.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker13.Name = "dateTimePicker13";
            this.dateTimePicker13.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker13.TabIndex = 3;
            // 
            // label55
            // 
            this.label55.AutoSize = true;
            this.label55.Location = new System.Drawing.Point(256, 56);
            this.label55.Name = "label55";
            this.label55.Size = new System.Drawing.Size(20, 12);
            this.label55.TabIndex = 4;
            this.label55.Text = "到";
            // 
            // dateTimePicker12
            // 
            this.dateTimePicker12.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker12.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker12.Name = "dateTimePicker12";
            this.dateTimePicker12.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker12.TabIndex = 5;
            // 
            // label56
            // 
            this.label56.AutoSize = true;
            this.label56.Location = new System.Drawing.Point(396, 56);
            this.label56.Name = "label56";
            this.label56.Size = new System.Drawing.Size(60, 12);
            this.label56.TabIndex = 6;
            this.label56.Text = "名称/条码：";
            // 
            // textBox33
            // 
            this.textBox33.Location = new System.Drawing.Point(470, 52);
            this.textBox33.Name = "textBox33";
            this.textBox33.Size = new System.Drawing.Size(120, 21);
            this.textBox33.TabIndex = 7;
            // 
            // button40
            // 
            this.button40.Location = new System.Drawing.Point(600, 51);
            this.button40.Name = "button40";
            this.button40.Size = new System.Drawing.Size(60, 23);
            this.button40.TabIndex = 8;
            this.button40.Text = "查询";
            this.button40.UseVisualStyleBackColor = true;
            this.button40.Click += new System.EventHandler(this.button40_Click);
            // 
            // dataGridView7
            // 
            this.dataGridView7.AllowUserToAddRows = false;
            this.dataGridView7.AllowUserToDeleteRows = false;
            this.dataGridView7.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView7.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.slDataGridViewTextBoxColumn4,
                        this.tolMoneyDataGridViewTextBoxColumn5});
            this.dataGridView7.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView7.Location = new System.Drawing.Point(10, 84);
            this.dataGridView7.Name = "dataGridView7";
            this.dataGridView7.ReadOnly = true;
            this.dataGridView7.RowTemplate.Height = 23;
            this.dataGridView7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView7.Size = new System.Drawing.Size(814, 521);
            this.dataGridView7.TabIndex = 9;
            // 
            // slDataGridViewTextBoxColumn4
            // 
            this.slDataGridViewTextBoxColumn4.DataPropertyName = "Sl";
            this.slDataGridViewTextBoxColumn4.HeaderText = "退货数量";
            this.slDataGridViewTextBoxColumn4.Name = "slDataGridViewTextBoxColumn4";
            // 
            // tolMoneyDataGridViewTextBoxColumn5
            // 
            this.tolMoneyDataGridViewTextBoxColumn5.DataPropertyName = "TolMoney";
            this.tolMoneyDataGridViewTextBoxColumn5.HeaderText = "退货金额";
            this.tolMoneyDataGridViewTextBoxColumn5.Name = "tolMoneyDataGridViewTextBoxColumn5";
            // 
            // label57
            // 
            this.label57.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label57.AutoSize = true;
            this.label57.Location = new System.Drawing.Point(10, 615);
            this.label57.Name = "label57";
            this.label57.Size = new System.Drawing.Size(52, 12);
            this.label57.TabIndex = 10;
            this.label57.Text = "退货笔数：";
            // 
            // textBox13
            // 
            this.textBox13.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox13.Location = new System.Drawing.Point(76, 611);
            this.textBox13.Name = "textBox13";
            this.textBox13.ReadOnly = true;
            this.textBox13.Size = new System.Drawing.Size(70, 21);
            this.textBox13.TabIndex = 11;
            // 
            // label59
            // 
            this.label59.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label59.AutoSize = true;
            this.label59.Location = new System.Drawing.Point(160, 615);
            this.label59.Name = "label59";
            this.label59.Size = new System.Drawing.Size(52, 12);
            this.label59.TabIndex = 12;
            this.label59.Text = "数量合计：";
            // 
            // textBox20
            // 
            this.textBox20.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox20.Location = new System.Drawing.Point(226, 611);
            this.textBox20.Name = "textBox20";
            this.textBox20.ReadOnly = true;
            this.textBox20.Size = new System.Drawing.Size(90, 21);
            this.textBox20.TabIndex = 13;
            // 
            // label60
            // 
            this.label60.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label60.AutoSize = true;
            this.label60.Location = new System.Drawing.Point(330, 615);
            this.label60.Name = "label60";
            this.label60.Size = new System.Drawing.Size(52, 12);
            this.label60.TabIndex = 14;
            this.label60.Text = "金额合计：";
            // 
            // textBox19
            // 
            this.textBox19.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox19.Location = new System.Drawing.Point(396, 611);
            this.textBox19.Name = "textBox19";
            this.textBox19.ReadOnly = true;
            this.textBox19.Size = new System.Drawing.Size(100, 21);
            this.textBox19.TabIndex = 15;
            // 
            // huiyuanxiaofeitongji
            // 
            this.huiyuanxiaofeitongji.Controls.Add(this.label61);
            this.huiyuanxiaofeitongji.Controls.Add(this.label62);
            this.huiyuanxiaofeitongji.Controls.Add(this.dateTimePicker25);
            this.huiyuanxiaofeitongji.Controls.Add(this.label63);
            this.huiyuanxiaofeitongji.Controls.Add(this.dateTimePicker24);
            this.huiyuanxiaofeitongji.Controls.Add(this.label64);
            this.huiyuanxiaofeitongji.Controls.Add(this.textBox25);
            this.huiyuanxiaofeitongji.Controls.Add(this.button62);
            this.huiyuanxiaofeitongji.Controls.Add(this.dataGridView11);
            this.huiyuanxiaofeitongji.Controls.Add(this.label65);
            this.huiyuanxiaofeitongji.Controls.Add(this.textBox28);
            this.huiyuanxiaofeitongji.Controls.Add(this.dataGridView23);
            this.huiyuanxiaofeitongji.Controls.Add(this.label66);
            this.huiyuanxiaofeitongji.Controls.Add(this.textBox43);
            this.huiyuanxiaofeitongji.Controls.Add(this.label67);
            this.huiyuanxiaofeitongji.Controls.Add(this.textBox93);
            this.huiyuanxiaofeitongji.Dock = System.Windows.Forms.DockStyle.Fill;
            this.huiyuanxiaofeitongji.Location = new System.Drawing.Point(0, 0);
            this.huiyuanxiaofeitongji.Name = "huiyuanxiaofeitongji";
            this.huiyuanxiaofeitongji.Size = new System.Drawing.Size(834, 645);
            this.huiyuanxiaofeitongji.TabIndex = 11;
            this.huiyuanxiaofeitongji.Visible = false;
            // 
            // label61
            // 
            this.label61.AutoSize = true;
            this.label61.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label61.Location = new System.Drawing.Point(10, 8);
            this.label61.Name = "label61";
            this.label61.Size = new System.Drawing.Size(184, 29);
            this.label61.TabIndex = 0;
            this.label61.Text = "会员消费排行";
            // 
            // label62
            // 
            this.label62.AutoSize = true;
            this.label62.Location = new System.Drawing.Point(10, 56);
            this.label62.Name = "label62";
            this.label62.Size = new System.Drawing.Size(20, 12);
            this.label62.TabIndex = 1;
            this.label62.Text = "从";
            // 
            // dateTimePicker25
            // 
            this.dateTimePicker25.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker25.Location = new System.Drawing.Point(30, 52);
            this.dateTimePicker25.Name = "dateTimePicker25";
            this.dateTimePicker25.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker25.TabIndex = 2;
            // 
            // label63
            // 
            this.label63.AutoSize = true;
            this.label63.Location = new System.Drawing.Point(146, 56);
            this.label63.Name = "label63";
            this.label63.Size = new System.Drawing.Size(20, 12);
            this.label63.TabIndex = 3;
            this.label63.Text = "到";
            // 
            // dateTimePicker24
            // 
            this.dateTimePicker24.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker24.Location = new System.Drawing.Point(166, 52);
            this.dateTimePicker24.Name = "dateTimePicker24";
            this.dateTimePicker24.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker24.TabIndex = 4;
            // 
            // label64
            // 
            this.label64.AutoSize = true;
            this.label64.Location = new System.Drawing.Point(286, 56);
            this.label64.Name = "label64";
            this.label64.Size = new System.Drawing.Size(84, 12);
            this.label64.TabIndex = 5;
            this.label64.Text = "卡号/姓名/电话：";
            // 
            // textBox25
            // 
            this.textBox25.Location = new System.Drawing.Point(390, 52);
            this.textBox25.Name = "textBox25";
            this.textBox25.Size = new System.Drawing.Size(120, 21);
            this.textBox25.TabIndex = 6;
            // 
            // button62
            // 
            this.button62.Location = new System.Drawing.Point(520, 51);
            this.button62.Name = "button62";
            this.button62.Size = new System.Drawing.Size(60, 23);
            this.button62.TabIndex = 7;
            this.button62.Text = "查询";
            this.button62.UseVisualStyleBackColor = true;
            this.button62.Click += new System.EventHandler(this.button62_Click);
            // 
            // dataGridView11
            // 
            this.dataGridView11.AllowUserToAddRows = false;
            this.dataGridView11.AllowUserToDeleteRows = false;
            this.dataGridView11.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView11.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.Column49});
            this.dataGridView11.ContextMenuStrip = this.contextMenuStrip15;
            this.dataGridView11.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView11.Location = new System.Drawing.Point(10, 84);
            this.dataGridView11.Name = "dataGridView11";
            this.dataGridView11.ReadOnly = true;
            this.dataGridView11.RowTemplate.Height = 23;
            this.dataGridView11.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView11.Size = new System.Drawing.Size(814, 250);
            this.dataGridView11.TabIndex = 8;
            this.dataGridView11.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView11_CellClick);
            // 
            // Column49
            // 
            this.Column49.DataPropertyName = "会员卡号";
            this.Column49.HeaderText = "会员卡号";
            this.Column49.Name = "Column49";
            // 
            // label65
            // 
            this.label65.AutoSize = true;
            this.label65.Location = new System.Drawing.Point(10, 344);
            this.label65.Name = "label65";
            this.label65.Size = new System.Drawing.Size(68, 12);
            this.label65.TabIndex = 9;
            this.label65.Text = "销售总额合计：";
            // 
            // textBox28
            // 
            this.textBox28.Location = new System.Drawing.Point(100, 340);
            this.textBox28.Name = "textBox28";
            this.textBox28.ReadOnly = true;
            this.textBox28.Size = new System.Drawing.Size(100, 21);
            this.textBox28.TabIndex = 10;
            // 
            // dataGridView23
            // 
            this.dataGridView23.AllowUserToAddRows = false;
            this.dataGridView23.AllowUserToDeleteRows = false;
            this.dataGridView23.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView23.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView23.ContextMenuStrip = this.contextMenuStrip15;
            this.dataGridView23.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView23.Location = new System.Drawing.Point(10, 368);
            this.dataGridView23.Name = "dataGridView23";
            this.dataGridView23.ReadOnly = true;
            this.dataGridView23.RowTemplate.Height = 23;
            this.dataGridView23.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView23.Size = new System.Drawing.Size(814, 237);
            this.dataGridView23.TabIndex = 11;
            this.dataGridView23.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.dataGridView23_CellPainting);
            // 
            // label66
            // 
            this.label66.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label66.AutoSize = true;
            this.label66.Location = new System.Drawing.Point(10, 615);
            this.label66.Name = "label66";
            this.label66.Size = new System.Drawing.Size(52, 12);
            this.label66.TabIndex = 12;
            this.label66.Text = "消费金额：";
            // 
            // textBox43
            // 
            this.textBox43.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox43.Location = new System.Drawing.Point(76, 611);
            this.textBox43.Name = "textBox43";
            this.textBox43.ReadOnly = true;
            this.textBox43.Size = new System.Drawing.Size(100, 21);
            this.textBox43.TabIndex = 13;
            // 
            // label67
            // 
            this.label67.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label67.AutoSize = true;
            this.label67.Location = new System.Drawing.Point(190, 615);
            this.label67.Name = "label67";
            this.label67.Size = new System.Drawing.Size(52, 12);
            this.label67.TabIndex = 14;
            this.label67.Text = "消费数量：";
            // 
            // textBox93
            // 
            this.textBox93.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox93.Location = new System.Drawing.Point(256, 611);
            this.textBox93.Name = "textBox93";
            this.textBox93.ReadOnly = true;
            this.textBox93.Size = new System.Drawing.Size(100, 21);
            this.textBox93.TabIndex = 15;
            // 
            // yuangongyejipaihangbang
            // 
            this.yuangongyejipaihangbang.Controls.Add(this.label68);
            this.yuangongyejipaihangbang.Controls.Add(this.comboBox13);
            this.yuangongyejipaihangbang.Controls.Add(this.label69);
            this.yuangongyejipaihangbang.Controls.Add(this.dateTimePicker15);
            this.yuangongyejipaihangbang.Controls.Add(this.label70);
            this.yuangongyejipaihangbang.Controls.Add(this.dateTimePicker14);
            this.yuangongyejipaihangbang.Controls.Add(this.button69);
            this.yuangongyejipaihangbang.Controls.Add(this.dataGridView14);
            this.yuangongyejipaihangbang.Controls.Add(this.label71);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox71);
            this.yuangongyejipaihangbang.Controls.Add(this.label72);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox42);
            this.yuangongyejipaihangbang.Controls.Add(this.label73);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox40);
            this.yuangongyejipaihangbang.Controls.Add(this.label74);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox41);
            this.yuangongyejipaihangbang.Controls.Add(this.label75);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox39);
            this.yuangongyejipaihangbang.Controls.Add(this.dataGridView20);
            this.yuangongyejipaihangbang.Controls.Add(this.label76);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox84);
            this.yuangongyejipaihangbang.Controls.Add(this.label77);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox80);
            this.yuangongyejipaihangbang.Controls.Add(this.label78);
            this.yuangongyejipaihangbang.Controls.Add(this.textBox91);
            this.yuangongyejipaihangbang.Dock = System.Windows.Forms.DockStyle.Fill;
            this.yuangongyejipaihangbang.Location = new System.Drawing.Point(0, 0);
            this.yuangongyejipaihangbang.Name = "yuangongyejipaihangbang";
            this.yuangongyejipaihangbang.Size = new System.Drawing.Size(834, 645);
            this.yuangongyejipaihangbang.TabIndex = 12;
            this.yuangongyejipaihangbang.Visible = false;
            // 
            // label68
            // 
            this.label68.AutoSize = true;
            this.label68.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label68.Location = new System.Drawing.Point(10, 8);
            this.label68.Name = "label68";
            this.label68.Size = new System.Drawing.Size(184, 29);
            this.label68.TabIndex = 0;
            this.label68.Text = "员工业绩排行";
            // 
            // comboBox13
            // 
            this.comboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox13.FormattingEnabled = true;
            this.comboBox13.Items.AddRange(new object[] {
            "显示当天",
            "显示昨天",
            "显示当月",
            "显示上月",
            "显示当年",
            "显示全部"});
            this.comboBox13.Location = new System.Drawing.Point(10, 52);
            this.comboBox13.Name = "comboBox13";
            this.comboBox13.Size = new System.Drawing.Size(100, 20);
            this.comboBox13.TabIndex = 1;
            this.comboBox13.SelectedIndexChanged += new System.EventHandler(this.comboBox13_SelectedIndexChanged);
            // 
            // label69
            // 
            this.label69.AutoSize = true;
            this.label69.Location = new System.Drawing.Point(120, 56);
            this.label69.Name = "label69";
            this.label69.Size = new System.Drawing.Size(20, 12);
            this.label69.TabIndex = 2;
            this.label69.Text = "从";
            // 
            // dateTimePicker15
            // 
            this.dateTimePicker15.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker15.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker15.Name = "dateTimePicker15";
            this.dateTimePicker15.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker15.TabIndex = 3;
            // 
            // label70
            // 
            this.label70.AutoSize = true;
            this.label70.Location = new System.Drawing.Point(256, 56);
            this.label70.Name = "label70";
            this.label70.Size = new System.Drawing.Size(20, 12);
            this.label70.TabIndex = 4;
            this.label70.Text = "到";
            // 
            // dateTimePicker14
            // 
            this.dateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker14.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker14.Name = "dateTimePicker14";
            this.dateTimePicker14.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker14.TabIndex = 5;
            // 
            // button69
            // 
            this.button69.Location = new System.Drawing.Point(396, 51);
            this.button69.Name = "button69";
            this.button69.Size = new System.Drawing.Size(60, 23);
            this.button69.TabIndex = 6;
            this.button69.Text = "查询";
            this.button69.UseVisualStyleBackColor = true;
            this.button69.Click += new System.EventHandler(this.button69_Click);
            // 
            // dataGridView14
            // 
            this.dataGridView14.AllowUserToAddRows = false;
            this.dataGridView14.AllowUserToDeleteRows = false;
            this.dataGridView14.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView14.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.Column67});
            this.dataGridView14.ContextMenuStrip = this.contextMenuStrip16;
            this.dataGridView14.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView14.Location = new System.Drawing.Point(10, 84);
            this.dataGridView14.Name = "dataGridView14";
            this.dataGridView14.ReadOnly = true;
            this.dataGridView14.RowTemplate.Height = 23;
            this.dataGridView14.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView14.Size = new System.Drawing.Size(814, 220);
            this.dataGridView14.TabIndex = 7;
            this.dataGridView14.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView14_CellClick);
            // 
            // Column67
            // 
            this.Column67.DataPropertyName = "YWY";
            this.Column67.HeaderText = "营业员";
            this.Column67.Name = "Column67";
            // 
            // label71
            // 
            this.label71.AutoSize = true;
            this.label71.Location = new System.Drawing.Point(10, 314);
            this.label71.Name = "label71";
            this.label71.Size = new System.Drawing.Size(36, 12);
            this.label71.TabIndex = 8;
            this.label71.Text = "笔数：";
            // 
            // textBox71
            // 
            this.textBox71.Location = new System.Drawing.Point(50, 310);
            this.textBox71.Name = "textBox71";
            this.textBox71.ReadOnly = true;
            this.textBox71.Size = new System.Drawing.Size(60, 21);
            this.textBox71.TabIndex = 9;
            // 
            // label72
            // 
            this.label72.AutoSize = true;
            this.label72.Location = new System.Drawing.Point(120, 314);
            this.label72.Name = "label72";
            this.label72.Size = new System.Drawing.Size(36, 12);
            this.label72.TabIndex = 10;
            this.label72.Text = "数量：";
            // 
            // textBox42
            // 
            this.textBox42.Location = new System.Drawing.Point(160, 310);
            this.textBox42.Name = "textBox42";
            this.textBox42.ReadOnly = true;
            this.textBox42.Size = new System.Drawing.Size(80, 21);
            this.textBox42.TabIndex = 11;
            // 
            // label73
            // 
            this.label73.AutoSize = true;
            this.label73.Location = new System.Drawing.Point(250, 314);
            this.label73.Name = "label73";
            this.label73.Size = new System.Drawing.Size(52, 12);
            this.label73.TabIndex = 12;
            this.label73.Text = "销售金额：";
            // 
            // textBox40
            // 
            this.textBox40.Location = new System.Drawing.Point(316, 310);
            this.textBox40.Name = "textBox40";
            this.textBox40.ReadOnly = true;
            this.textBox40.Size = new System.Drawing.Size(90, 21);
            this.textBox40.TabIndex = 13;
            // 
            // label74
            // 
            this.label74.AutoSize = true;
            this.label74.Location = new System.Drawing.Point(416, 314);
            this.label74.Name = "label74";
            this.label74.Size = new System.Drawing.Size(36, 12);
            this.label74.TabIndex = 14;
            this.label74.Text = "成本：";
            // 
            // textBox41
            // 
            this.textBox41.Location = new System.Drawing.Point(456, 310);
            this.textBox41.Name = "textBox41";
            this.textBox41.ReadOnly = true;
            this.textBox41.Size = new System.Drawing.Size(90, 21);
            this.textBox41.TabIndex = 15;
            // 
            // label75
            // 
            this.label75.AutoSize = true;
            this.label75.Location = new System.Drawing.Point(556, 314);
            this.label75.Name = "label75";
            this.label75.Size = new System.Drawing.Size(44, 12);
            this.label75.TabIndex = 16;
            this.label75.Text = "毛利润：";
            // 
            // textBox39
            // 
            this.textBox39.Location = new System.Drawing.Point(608, 310);
            this.textBox39.Name = "textBox39";
            this.textBox39.ReadOnly = true;
            this.textBox39.Size = new System.Drawing.Size(90, 21);
            this.textBox39.TabIndex = 17;
            // 
            // dataGridView20
            // 
            this.dataGridView20.AllowUserToAddRows = false;
            this.dataGridView20.AllowUserToDeleteRows = false;
            this.dataGridView20.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView20.ContextMenuStrip = this.contextMenuStrip16;
            this.dataGridView20.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView20.Location = new System.Drawing.Point(10, 338);
            this.dataGridView20.Name = "dataGridView20";
            this.dataGridView20.ReadOnly = true;
            this.dataGridView20.RowTemplate.Height = 23;
            this.dataGridView20.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView20.Size = new System.Drawing.Size(814, 267);
            this.dataGridView20.TabIndex = 18;
            this.dataGridView20.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.dataGridView20_CellPainting);
            // 
            // label76
            // 
            this.label76.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label76.AutoSize = true;
            this.label76.Location = new System.Drawing.Point(10, 615);
            this.label76.Name = "label76";
            this.label76.Size = new System.Drawing.Size(52, 12);
            this.label76.TabIndex = 19;
            this.label76.Text = "明细数量：";
            // 
            // textBox84
            // 
            this.textBox84.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox84.Location = new System.Drawing.Point(76, 611);
            this.textBox84.Name = "textBox84";
            this.textBox84.ReadOnly = true;
            this.textBox84.Size = new System.Drawing.Size(80, 21);
            this.textBox84.TabIndex = 20;
            // 
            // label77
            // 
            this.label77.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label77.AutoSize = true;
            this.label77.Location = new System.Drawing.Point(170, 615);
            this.label77.Name = "label77";
            this.label77.Size = new System.Drawing.Size(52, 12);
            this.label77.TabIndex = 21;
            this.label77.Text = "销售金额：";
            // 
            // textBox80
            // 
            this.textBox80.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox80.Location = new System.Drawing.Point(236, 611);
            this.textBox80.Name = "textBox80";
            this.textBox80.ReadOnly = true;
            this.textBox80.Size = new System.Drawing.Size(90, 21);
            this.textBox80.TabIndex = 22;
            // 
            // label78
            // 
            this.label78.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label78.AutoSize = true;
            this.label78.Location = new System.Drawing.Point(340, 615);
            this.label78.Name = "label78";
            this.label78.Size = new System.Drawing.Size(52, 12);
            this.label78.TabIndex = 23;
            this.label78.Text = "折后金额：";
            // 
            // textBox91
            // 
            this.textBox91.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox91.Location = new System.Drawing.Point(406, 611);
            this.textBox91.Name = "textBox91";
            this.textBox91.ReadOnly = true;
            this.textBox91.Size = new System.Drawing.Size(90, 21);
            this.textBox91.TabIndex = 24;
            // 
            // xiaoshouribaobiao
            // 
            this.xiaoshouribaobiao.Controls.Add(this.label79);
            this.xiaoshouribaobiao.Controls.Add(this.label80);
            this.xiaoshouribaobiao.Controls.Add(this.dateTimePicker17);
            this.xiaoshouribaobiao.Controls.Add(this.label81);
            this.xiaoshouribaobiao.Controls.Add(this.dateTimePicker16);
            this.xiaoshouribaobiao.Controls.Add(this.button43);
            this.xiaoshouribaobiao.Controls.Add(this.dataGridView15);
            this.xiaoshouribaobiao.Controls.Add(this.label82);
            this.xiaoshouribaobiao.Controls.Add(this.textBox37);
            this.xiaoshouribaobiao.Controls.Add(this.label83);
            this.xiaoshouribaobiao.Controls.Add(this.textBox44);
            this.xiaoshouribaobiao.Controls.Add(this.label84);
            this.xiaoshouribaobiao.Controls.Add(this.textBox38);
            this.xiaoshouribaobiao.Controls.Add(this.label85);
            this.xiaoshouribaobiao.Controls.Add(this.textBox76);
            this.xiaoshouribaobiao.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xiaoshouribaobiao.Location = new System.Drawing.Point(0, 0);
            this.xiaoshouribaobiao.Name = "xiaoshouribaobiao";
            this.xiaoshouribaobiao.Size = new System.Drawing.Size(834, 645);
            this.xiaoshouribaobiao.TabIndex = 13;
            this.xiaoshouribaobiao.Visible = false;
            // 
            // label79
            // 
            this.label79.AutoSize = true;
            this.label79.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label79.Location = new System.Drawing.Point(10, 8);
            this.label79.Name = "label79";
            this.label79.Size = new System.Drawing.Size(154, 29);
            this.label79.TabIndex = 0;
            this.label79.Text = "日销售统计";
            // 
            // label80
            // 
            this.label80.AutoSize = true;
            this.label80.Location = new System.Drawing.Point(10, 56);
            this.label80.Name = "label80";
            this.label80.Size = new System.Drawing.Size(20, 12);
            this.label80.TabIndex = 1;
            this.label80.Text = "从";
            // 
            // dateTimePicker17
            // 
            this.dateTimePicker17.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker17.Location = new System.Drawing.Point(30, 52);
            this.dateTimePicker17.Name = "dateTimePicker17";
            this.dateTimePicker17.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker17.TabIndex = 2;
            // 
            // label81
            // 
            this.label81.AutoSize = true;
            this.label81.Location = new System.Drawing.Point(146, 56);
            this.label81.Name = "label81";
            this.label81.Size = new System.Drawing.Size(20, 12);
            this.label81.TabIndex = 3;
            this.label81.Text = "到";
            // 
            // dateTimePicker16
            // 
            this.dateTimePicker16.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker16.Location = new System.Drawing.Point(166, 52);
            this.dateTimePicker16.Name = "dateTimePicker16";
            this.dateTimePicker16.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker16.TabIndex = 4;
            // 
            // button43
            // 
            this.button43.Location = new System.Drawing.Point(286, 51);
            this.button43.Name = "button43";
            this.button43.Size = new System.Drawing.Size(60, 23);
            this.button43.TabIndex = 5;
            this.button43.Text = "统计";
            this.button43.UseVisualStyleBackColor = true;
            this.button43.Click += new System.EventHandler(this.button43_Click);
            // 
            // dataGridView15
            // 
            this.dataGridView15.AllowUserToAddRows = false;
            this.dataGridView15.AllowUserToDeleteRows = false;
            this.dataGridView15.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView15.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView15.Location = new System.Drawing.Point(10, 84);
            this.dataGridView15.Name = "dataGridView15";
            this.dataGridView15.ReadOnly = true;
            this.dataGridView15.RowTemplate.Height = 23;
            this.dataGridView15.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView15.Size = new System.Drawing.Size(814, 521);
            this.dataGridView15.TabIndex = 6;
            // 
            // label82
            // 
            this.label82.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label82.AutoSize = true;
            this.label82.Location = new System.Drawing.Point(10, 615);
            this.label82.Name = "label82";
            this.label82.Size = new System.Drawing.Size(36, 12);
            this.label82.TabIndex = 7;
            this.label82.Text = "天数：";
            // 
            // textBox37
            // 
            this.textBox37.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox37.Location = new System.Drawing.Point(50, 611);
            this.textBox37.Name = "textBox37";
            this.textBox37.ReadOnly = true;
            this.textBox37.Size = new System.Drawing.Size(60, 21);
            this.textBox37.TabIndex = 8;
            // 
            // label83
            // 
            this.label83.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label83.AutoSize = true;
            this.label83.Location = new System.Drawing.Point(120, 615);
            this.label83.Name = "label83";
            this.label83.Size = new System.Drawing.Size(52, 12);
            this.label83.TabIndex = 9;
            this.label83.Text = "销售数量：";
            // 
            // textBox44
            // 
            this.textBox44.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox44.Location = new System.Drawing.Point(186, 611);
            this.textBox44.Name = "textBox44";
            this.textBox44.ReadOnly = true;
            this.textBox44.Size = new System.Drawing.Size(90, 21);
            this.textBox44.TabIndex = 10;
            // 
            // label84
            // 
            this.label84.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label84.AutoSize = true;
            this.label84.Location = new System.Drawing.Point(290, 615);
            this.label84.Name = "label84";
            this.label84.Size = new System.Drawing.Size(52, 12);
            this.label84.TabIndex = 11;
            this.label84.Text = "销售金额：";
            // 
            // textBox38
            // 
            this.textBox38.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox38.Location = new System.Drawing.Point(356, 611);
            this.textBox38.Name = "textBox38";
            this.textBox38.ReadOnly = true;
            this.textBox38.Size = new System.Drawing.Size(100, 21);
            this.textBox38.TabIndex = 12;
            // 
            // label85
            // 
            this.label85.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label85.AutoSize = true;
            this.label85.Location = new System.Drawing.Point(470, 615);
            this.label85.Name = "label85";
            this.label85.Size = new System.Drawing.Size(44, 12);
            this.label85.TabIndex = 13;
            this.label85.Text = "毛利润：";
            // 
            // textBox76
            // 
            this.textBox76.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox76.Location = new System.Drawing.Point(522, 611);
            this.textBox76.Name = "textBox76";
            this.textBox76.ReadOnly = true;
            this.textBox76.Size = new System.Drawing.Size(100, 21);
            this.textBox76.TabIndex = 14;
            // 
            // shangpinxiaoshoupaihang
            // 
            this.shangpinxiaoshoupaihang.Controls.Add(this.label86);
            this.shangpinxiaoshoupaihang.Controls.Add(this.comboBox8);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label87);
            this.shangpinxiaoshoupaihang.Controls.Add(this.dateTimePicker11);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label88);
            this.shangpinxiaoshoupaihang.Controls.Add(this.dateTimePicker10);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label89);
            this.shangpinxiaoshoupaihang.Controls.Add(this.treeComboBox1);
            this.shangpinxiaoshoupaihang.Controls.Add(this.button37);
            this.shangpinxiaoshoupaihang.Controls.Add(this.dataGridView22);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label90);
            this.shangpinxiaoshoupaihang.Controls.Add(this.textBox29);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label91);
            this.shangpinxiaoshoupaihang.Controls.Add(this.textBox31);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label92);
            this.shangpinxiaoshoupaihang.Controls.Add(this.textBox30);
            this.shangpinxiaoshoupaihang.Controls.Add(this.label93);
            this.shangpinxiaoshoupaihang.Controls.Add(this.textBox78);
            this.shangpinxiaoshoupaihang.Controls.Add(this.dataGridView24);
            this.shangpinxiaoshoupaihang.Dock = System.Windows.Forms.DockStyle.Fill;
            this.shangpinxiaoshoupaihang.Location = new System.Drawing.Point(0, 0);
            this.shangpinxiaoshoupaihang.Name = "shangpinxiaoshoupaihang";
            this.shangpinxiaoshoupaihang.Size = new System.Drawing.Size(834, 645);
            this.shangpinxiaoshoupaihang.TabIndex = 14;
            this.shangpinxiaoshoupaihang.Visible = false;
            // 
            // label86
            // 
            this.label86.AutoSize = true;
            this.label86.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label86.Location = new System.Drawing.Point(10, 8);
            this.label86.Name = "label86";
            this.label86.Size = new System.Drawing.Size(184, 29);
            this.label86.TabIndex = 0;
            this.label86.Text = "商品销售排行";
            // 
            // comboBox8
            // 
            this.comboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBox8.FormattingEnabled = true;
            this.comboBox8.Items.AddRange(new object[] {
            "显示当天",
            "显示昨天",
            "显示当月",
            "显示上月",
            "显示当年",
            "显示全部"});
            this.comboBox8.Location = new System.Drawing.Point(10, 52);
            this.comboBox8.Name = "comboBox8";
            this.comboBox8.Size = new System.Drawing.Size(100, 20);
            this.comboBox8.TabIndex = 1;
            this.comboBox8.SelectedIndexChanged += new System.EventHandler(this.comboBox8_SelectedIndexChanged);
            // 
            // label87
            // 
            this.label87.AutoSize = true;
            this.label87.Location = new System.Drawing.Point(120, 56);
            this.label87.Name = "label87";
            this.label87.Size = new System.Drawing.Size(20, 12);
            this.label87.TabIndex = 2;
            this.label87.Text = "从";
            // 
            // dateTimePicker11
            // 
            this.dateTimePicker11.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker11.Location = new System.Drawing.Point(140, 52);
            this.dateTimePicker11.Name = "dateTimePicker11";
            this.dateTimePicker11.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker11.TabIndex = 3;
            // 
            // label88
            // 
            this.label88.AutoSize = true;
            this.label88.Location = new System.Drawing.Point(256, 56);
            this.label88.Name = "label88";
            this.label88.Size = new System.Drawing.Size(20, 12);
            this.label88.TabIndex = 4;
            this.label88.Text = "到";
            // 
            // dateTimePicker10
            // 
            this.dateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker10.Location = new System.Drawing.Point(276, 52);
            this.dateTimePicker10.Name = "dateTimePicker10";
            this.dateTimePicker10.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker10.TabIndex = 5;
            // 
            // label89
            // 
            this.label89.AutoSize = true;
            this.label89.Location = new System.Drawing.Point(396, 56);
            this.label89.Name = "label89";
            this.label89.Size = new System.Drawing.Size(60, 12);
            this.label89.TabIndex = 6;
            this.label89.Text = "类别/商品：";
            // 
            // treeComboBox1
            // 
            this.treeComboBox1.Location = new System.Drawing.Point(470, 52);
            this.treeComboBox1.Name = "treeComboBox1";
            this.treeComboBox1.Size = new System.Drawing.Size(160, 22);
            this.treeComboBox1.TabIndex = 7;
            this.treeComboBox1.NxKeyUp += new System.Windows.Forms.KeyEventHandler(this.treeComboBox1_NxKeyUp);
            this.treeComboBox1.NxValeEvent += new TreeComboBox.ValeChangedEventHandler(this.treeComboBox1_NxValeEvent);
            // 
            // button37
            // 
            this.button37.Location = new System.Drawing.Point(640, 51);
            this.button37.Name = "button37";
            this.button37.Size = new System.Drawing.Size(60, 23);
            this.button37.TabIndex = 8;
            this.button37.Text = "查询";
            this.button37.UseVisualStyleBackColor = true;
            this.button37.Click += new System.EventHandler(this.button37_Click);
            // 
            // dataGridView22
            // 
            this.dataGridView22.AllowUserToAddRows = false;
            this.dataGridView22.AllowUserToDeleteRows = false;
            this.dataGridView22.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView22.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                        this.goodIDDataGridViewTextBoxColumn4});
            this.dataGridView22.ContextMenuStrip = this.contextMenuStrip17;
            this.dataGridView22.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView22.Location = new System.Drawing.Point(10, 84);
            this.dataGridView22.Name = "dataGridView22";
            this.dataGridView22.ReadOnly = true;
            this.dataGridView22.RowTemplate.Height = 23;
            this.dataGridView22.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView22.Size = new System.Drawing.Size(814, 230);
            this.dataGridView22.TabIndex = 9;
            this.dataGridView22.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView22_CellClick);
            // 
            // goodIDDataGridViewTextBoxColumn4
            // 
            this.goodIDDataGridViewTextBoxColumn4.DataPropertyName = "GoodID";
            this.goodIDDataGridViewTextBoxColumn4.HeaderText = "商品编号";
            this.goodIDDataGridViewTextBoxColumn4.Name = "goodIDDataGridViewTextBoxColumn4";
            // 
            // label90
            // 
            this.label90.AutoSize = true;
            this.label90.Location = new System.Drawing.Point(10, 324);
            this.label90.Name = "label90";
            this.label90.Size = new System.Drawing.Size(36, 12);
            this.label90.TabIndex = 10;
            this.label90.Text = "笔数：";
            // 
            // textBox29
            // 
            this.textBox29.Location = new System.Drawing.Point(50, 320);
            this.textBox29.Name = "textBox29";
            this.textBox29.ReadOnly = true;
            this.textBox29.Size = new System.Drawing.Size(60, 21);
            this.textBox29.TabIndex = 11;
            // 
            // label91
            // 
            this.label91.AutoSize = true;
            this.label91.Location = new System.Drawing.Point(120, 324);
            this.label91.Name = "label91";
            this.label91.Size = new System.Drawing.Size(36, 12);
            this.label91.TabIndex = 12;
            this.label91.Text = "数量：";
            // 
            // textBox31
            // 
            this.textBox31.Location = new System.Drawing.Point(160, 320);
            this.textBox31.Name = "textBox31";
            this.textBox31.ReadOnly = true;
            this.textBox31.Size = new System.Drawing.Size(80, 21);
            this.textBox31.TabIndex = 13;
            // 
            // label92
            // 
            this.label92.AutoSize = true;
            this.label92.Location = new System.Drawing.Point(250, 324);
            this.label92.Name = "label92";
            this.label92.Size = new System.Drawing.Size(52, 12);
            this.label92.TabIndex = 14;
            this.label92.Text = "销售金额：";
            // 
            // textBox30
            // 
            this.textBox30.Location = new System.Drawing.Point(316, 320);
            this.textBox30.Name = "textBox30";
            this.textBox30.ReadOnly = true;
            this.textBox30.Size = new System.Drawing.Size(100, 21);
            this.textBox30.TabIndex = 15;
            // 
            // label93
            // 
            this.label93.AutoSize = true;
            this.label93.Location = new System.Drawing.Point(426, 324);
            this.label93.Name = "label93";
            this.label93.Size = new System.Drawing.Size(44, 12);
            this.label93.TabIndex = 16;
            this.label93.Text = "毛利润：";
            // 
            // textBox78
            // 
            this.textBox78.Location = new System.Drawing.Point(478, 320);
            this.textBox78.Name = "textBox78";
            this.textBox78.ReadOnly = true;
            this.textBox78.Size = new System.Drawing.Size(100, 21);
            this.textBox78.TabIndex = 17;
            // 
            // dataGridView24
            // 
            this.dataGridView24.AllowUserToAddRows = false;
            this.dataGridView24.AllowUserToDeleteRows = false;
            this.dataGridView24.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView24.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView24.ContextMenuStrip = this.contextMenuStrip17;
            this.dataGridView24.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView24.Location = new System.Drawing.Point(10, 348);
            this.dataGridView24.Name = "dataGridView24";
            this.dataGridView24.ReadOnly = true;
            this.dataGridView24.RowTemplate.Height = 23;
            this.dataGridView24.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView24.Size = new System.Drawing.Size(814, 287);
            this.dataGridView24.TabIndex = 18;
            // 
            // xiaoshouyuebaobiao
            // 
            this.xiaoshouyuebaobiao.Controls.Add(this.label95);
            this.xiaoshouyuebaobiao.Controls.Add(this.label111);
            this.xiaoshouyuebaobiao.Controls.Add(this.dateTimePicker33);
            this.xiaoshouyuebaobiao.Controls.Add(this.label112);
            this.xiaoshouyuebaobiao.Controls.Add(this.dateTimePicker32);
            this.xiaoshouyuebaobiao.Controls.Add(this.button111);
            this.xiaoshouyuebaobiao.Controls.Add(this.dataGridView31);
            this.xiaoshouyuebaobiao.Controls.Add(this.label113);
            this.xiaoshouyuebaobiao.Controls.Add(this.dataGridView32);
            this.xiaoshouyuebaobiao.Controls.Add(this.label114);
            this.xiaoshouyuebaobiao.Controls.Add(this.textBox111);
            this.xiaoshouyuebaobiao.Controls.Add(this.label115);
            this.xiaoshouyuebaobiao.Controls.Add(this.textBox112);
            this.xiaoshouyuebaobiao.Controls.Add(this.label116);
            this.xiaoshouyuebaobiao.Controls.Add(this.textBox113);
            this.xiaoshouyuebaobiao.Controls.Add(this.label117);
            this.xiaoshouyuebaobiao.Controls.Add(this.textBox114);
            this.xiaoshouyuebaobiao.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xiaoshouyuebaobiao.Location = new System.Drawing.Point(0, 0);
            this.xiaoshouyuebaobiao.Name = "xiaoshouyuebaobiao";
            this.xiaoshouyuebaobiao.Size = new System.Drawing.Size(834, 645);
            this.xiaoshouyuebaobiao.TabIndex = 15;
            this.xiaoshouyuebaobiao.Visible = false;
            // 
            // label95
            // 
            this.label95.AutoSize = true;
            this.label95.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label95.Location = new System.Drawing.Point(10, 8);
            this.label95.Name = "label95";
            this.label95.Size = new System.Drawing.Size(154, 29);
            this.label95.TabIndex = 0;
            this.label95.Text = "月销售统计";
            // 
            // label111
            // 
            this.label111.AutoSize = true;
            this.label111.Location = new System.Drawing.Point(10, 56);
            this.label111.Name = "label111";
            this.label111.Size = new System.Drawing.Size(20, 12);
            this.label111.TabIndex = 1;
            this.label111.Text = "从";
            // 
            // dateTimePicker33
            // 
            this.dateTimePicker33.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker33.Location = new System.Drawing.Point(30, 52);
            this.dateTimePicker33.Name = "dateTimePicker33";
            this.dateTimePicker33.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker33.TabIndex = 2;
            // 
            // label112
            // 
            this.label112.AutoSize = true;
            this.label112.Location = new System.Drawing.Point(146, 56);
            this.label112.Name = "label112";
            this.label112.Size = new System.Drawing.Size(20, 12);
            this.label112.TabIndex = 3;
            this.label112.Text = "到";
            // 
            // dateTimePicker32
            // 
            this.dateTimePicker32.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker32.Location = new System.Drawing.Point(166, 52);
            this.dateTimePicker32.Name = "dateTimePicker32";
            this.dateTimePicker32.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker32.TabIndex = 4;
            // 
            // button111
            // 
            this.button111.Location = new System.Drawing.Point(286, 51);
            this.button111.Name = "button111";
            this.button111.Size = new System.Drawing.Size(60, 23);
            this.button111.TabIndex = 5;
            this.button111.Text = "统计";
            this.button111.UseVisualStyleBackColor = true;
            this.button111.Click += new System.EventHandler(this.button111_Click);
            // 
            // dataGridView31
            // 
            this.dataGridView31.AllowUserToAddRows = false;
            this.dataGridView31.AllowUserToDeleteRows = false;
            this.dataGridView31.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView31.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView31.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView31.Location = new System.Drawing.Point(10, 84);
            this.dataGridView31.Name = "dataGridView31";
            this.dataGridView31.ReadOnly = true;
            this.dataGridView31.RowTemplate.Height = 23;
            this.dataGridView31.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView31.Size = new System.Drawing.Size(814, 250);
            this.dataGridView31.TabIndex = 6;
            this.dataGridView31.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView31_CellClick);
            // 
            // label113
            // 
            this.label113.AutoSize = true;
            this.label113.Location = new System.Drawing.Point(10, 344);
            this.label113.Name = "label113";
            this.label113.Size = new System.Drawing.Size(64, 12);
            this.label113.TabIndex = 7;
            this.label113.Text = "各日明细：";
            // 
            // dataGridView32
            // 
            this.dataGridView32.AllowUserToAddRows = false;
            this.dataGridView32.AllowUserToDeleteRows = false;
            this.dataGridView32.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView32.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView32.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView32.Location = new System.Drawing.Point(10, 364);
            this.dataGridView32.Name = "dataGridView32";
            this.dataGridView32.ReadOnly = true;
            this.dataGridView32.RowTemplate.Height = 23;
            this.dataGridView32.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView32.Size = new System.Drawing.Size(814, 241);
            this.dataGridView32.TabIndex = 8;
            // 
            // label114
            // 
            this.label114.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label114.AutoSize = true;
            this.label114.Location = new System.Drawing.Point(10, 615);
            this.label114.Name = "label114";
            this.label114.Size = new System.Drawing.Size(36, 12);
            this.label114.TabIndex = 9;
            this.label114.Text = "月数：";
            // 
            // textBox111
            // 
            this.textBox111.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox111.Location = new System.Drawing.Point(50, 611);
            this.textBox111.Name = "textBox111";
            this.textBox111.ReadOnly = true;
            this.textBox111.Size = new System.Drawing.Size(60, 21);
            this.textBox111.TabIndex = 10;
            // 
            // label115
            // 
            this.label115.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label115.AutoSize = true;
            this.label115.Location = new System.Drawing.Point(120, 615);
            this.label115.Name = "label115";
            this.label115.Size = new System.Drawing.Size(52, 12);
            this.label115.TabIndex = 11;
            this.label115.Text = "销售数量：";
            // 
            // textBox112
            // 
            this.textBox112.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox112.Location = new System.Drawing.Point(186, 611);
            this.textBox112.Name = "textBox112";
            this.textBox112.ReadOnly = true;
            this.textBox112.Size = new System.Drawing.Size(90, 21);
            this.textBox112.TabIndex = 12;
            // 
            // label116
            // 
            this.label116.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label116.AutoSize = true;
            this.label116.Location = new System.Drawing.Point(290, 615);
            this.label116.Name = "label116";
            this.label116.Size = new System.Drawing.Size(52, 12);
            this.label116.TabIndex = 13;
            this.label116.Text = "销售金额：";
            // 
            // textBox113
            // 
            this.textBox113.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox113.Location = new System.Drawing.Point(356, 611);
            this.textBox113.Name = "textBox113";
            this.textBox113.ReadOnly = true;
            this.textBox113.Size = new System.Drawing.Size(100, 21);
            this.textBox113.TabIndex = 14;
            // 
            // label117
            // 
            this.label117.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label117.AutoSize = true;
            this.label117.Location = new System.Drawing.Point(470, 615);
            this.label117.Name = "label117";
            this.label117.Size = new System.Drawing.Size(44, 12);
            this.label117.TabIndex = 15;
            this.label117.Text = "毛利润：";
            // 
            // textBox114
            // 
            this.textBox114.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox114.Location = new System.Drawing.Point(522, 611);
            this.textBox114.Name = "textBox114";
            this.textBox114.ReadOnly = true;
            this.textBox114.Size = new System.Drawing.Size(100, 21);
            this.textBox114.TabIndex = 16;
            // 
            // xiaoshounianbaobiao
            // 
            this.xiaoshounianbaobiao.Controls.Add(this.label96);
            this.xiaoshounianbaobiao.Controls.Add(this.label121);
            this.xiaoshounianbaobiao.Controls.Add(this.dateTimePicker35);
            this.xiaoshounianbaobiao.Controls.Add(this.label122);
            this.xiaoshounianbaobiao.Controls.Add(this.dateTimePicker34);
            this.xiaoshounianbaobiao.Controls.Add(this.button112);
            this.xiaoshounianbaobiao.Controls.Add(this.dataGridView33);
            this.xiaoshounianbaobiao.Controls.Add(this.label123);
            this.xiaoshounianbaobiao.Controls.Add(this.dataGridView34);
            this.xiaoshounianbaobiao.Controls.Add(this.label124);
            this.xiaoshounianbaobiao.Controls.Add(this.textBox115);
            this.xiaoshounianbaobiao.Controls.Add(this.label125);
            this.xiaoshounianbaobiao.Controls.Add(this.textBox116);
            this.xiaoshounianbaobiao.Controls.Add(this.label126);
            this.xiaoshounianbaobiao.Controls.Add(this.textBox117);
            this.xiaoshounianbaobiao.Controls.Add(this.label127);
            this.xiaoshounianbaobiao.Controls.Add(this.textBox118);
            this.xiaoshounianbaobiao.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xiaoshounianbaobiao.Location = new System.Drawing.Point(0, 0);
            this.xiaoshounianbaobiao.Name = "xiaoshounianbaobiao";
            this.xiaoshounianbaobiao.Size = new System.Drawing.Size(834, 645);
            this.xiaoshounianbaobiao.TabIndex = 16;
            this.xiaoshounianbaobiao.Visible = false;
            // 
            // label96
            // 
            this.label96.AutoSize = true;
            this.label96.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label96.Location = new System.Drawing.Point(10, 8);
            this.label96.Name = "label96";
            this.label96.Size = new System.Drawing.Size(154, 29);
            this.label96.TabIndex = 0;
            this.label96.Text = "年销售统计";
            // 
            // label121
            // 
            this.label121.AutoSize = true;
            this.label121.Location = new System.Drawing.Point(10, 56);
            this.label121.Name = "label121";
            this.label121.Size = new System.Drawing.Size(20, 12);
            this.label121.TabIndex = 1;
            this.label121.Text = "从";
            // 
            // dateTimePicker35
            // 
            this.dateTimePicker35.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker35.Location = new System.Drawing.Point(30, 52);
            this.dateTimePicker35.Name = "dateTimePicker35";
            this.dateTimePicker35.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker35.TabIndex = 2;
            // 
            // label122
            // 
            this.label122.AutoSize = true;
            this.label122.Location = new System.Drawing.Point(146, 56);
            this.label122.Name = "label122";
            this.label122.Size = new System.Drawing.Size(20, 12);
            this.label122.TabIndex = 3;
            this.label122.Text = "到";
            // 
            // dateTimePicker34
            // 
            this.dateTimePicker34.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker34.Location = new System.Drawing.Point(166, 52);
            this.dateTimePicker34.Name = "dateTimePicker34";
            this.dateTimePicker34.Size = new System.Drawing.Size(110, 21);
            this.dateTimePicker34.TabIndex = 4;
            // 
            // button112
            // 
            this.button112.Location = new System.Drawing.Point(286, 51);
            this.button112.Name = "button112";
            this.button112.Size = new System.Drawing.Size(60, 23);
            this.button112.TabIndex = 5;
            this.button112.Text = "统计";
            this.button112.UseVisualStyleBackColor = true;
            this.button112.Click += new System.EventHandler(this.button112_Click);
            // 
            // dataGridView33
            // 
            this.dataGridView33.AllowUserToAddRows = false;
            this.dataGridView33.AllowUserToDeleteRows = false;
            this.dataGridView33.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView33.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView33.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView33.Location = new System.Drawing.Point(10, 84);
            this.dataGridView33.Name = "dataGridView33";
            this.dataGridView33.ReadOnly = true;
            this.dataGridView33.RowTemplate.Height = 23;
            this.dataGridView33.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView33.Size = new System.Drawing.Size(814, 250);
            this.dataGridView33.TabIndex = 6;
            this.dataGridView33.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView33_CellClick);
            // 
            // label123
            // 
            this.label123.AutoSize = true;
            this.label123.Location = new System.Drawing.Point(10, 344);
            this.label123.Name = "label123";
            this.label123.Size = new System.Drawing.Size(64, 12);
            this.label123.TabIndex = 7;
            this.label123.Text = "各月明细：";
            // 
            // dataGridView34
            // 
            this.dataGridView34.AllowUserToAddRows = false;
            this.dataGridView34.AllowUserToDeleteRows = false;
            this.dataGridView34.BackgroundColor = System.Drawing.SystemColors.Window;
            this.dataGridView34.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView34.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridView34.Location = new System.Drawing.Point(10, 364);
            this.dataGridView34.Name = "dataGridView34";
            this.dataGridView34.ReadOnly = true;
            this.dataGridView34.RowTemplate.Height = 23;
            this.dataGridView34.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView34.Size = new System.Drawing.Size(814, 241);
            this.dataGridView34.TabIndex = 8;
            // 
            // label124
            // 
            this.label124.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label124.AutoSize = true;
            this.label124.Location = new System.Drawing.Point(10, 615);
            this.label124.Name = "label124";
            this.label124.Size = new System.Drawing.Size(36, 12);
            this.label124.TabIndex = 9;
            this.label124.Text = "年数：";
            // 
            // textBox115
            // 
            this.textBox115.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox115.Location = new System.Drawing.Point(50, 611);
            this.textBox115.Name = "textBox115";
            this.textBox115.ReadOnly = true;
            this.textBox115.Size = new System.Drawing.Size(60, 21);
            this.textBox115.TabIndex = 10;
            // 
            // label125
            // 
            this.label125.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label125.AutoSize = true;
            this.label125.Location = new System.Drawing.Point(120, 615);
            this.label125.Name = "label125";
            this.label125.Size = new System.Drawing.Size(52, 12);
            this.label125.TabIndex = 11;
            this.label125.Text = "销售数量：";
            // 
            // textBox116
            // 
            this.textBox116.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox116.Location = new System.Drawing.Point(186, 611);
            this.textBox116.Name = "textBox116";
            this.textBox116.ReadOnly = true;
            this.textBox116.Size = new System.Drawing.Size(90, 21);
            this.textBox116.TabIndex = 12;
            // 
            // label126
            // 
            this.label126.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label126.AutoSize = true;
            this.label126.Location = new System.Drawing.Point(290, 615);
            this.label126.Name = "label126";
            this.label126.Size = new System.Drawing.Size(52, 12);
            this.label126.TabIndex = 13;
            this.label126.Text = "销售金额：";
            // 
            // textBox117
            // 
            this.textBox117.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox117.Location = new System.Drawing.Point(356, 611);
            this.textBox117.Name = "textBox117";
            this.textBox117.ReadOnly = true;
            this.textBox117.Size = new System.Drawing.Size(100, 21);
            this.textBox117.TabIndex = 14;
            // 
            // label127
            // 
            this.label127.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.label127.AutoSize = true;
            this.label127.Location = new System.Drawing.Point(470, 615);
            this.label127.Name = "label127";
            this.label127.Size = new System.Drawing.Size(44, 12);
            this.label127.TabIndex = 15;
            this.label127.Text = "毛利润：";
            // 
            // textBox118
            // 
            this.textBox118.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.textBox118.Location = new System.Drawing.Point(522, 611);
            this.textBox118.Name = "textBox118";
            this.textBox118.ReadOnly = true;
            this.textBox118.Size = new System.Drawing.Size(100, 21);
            this.textBox118.TabIndex = 16;
            // 
            // chuxiaoduanxin
            // 
            this.chuxiaoduanxin.Controls.Add(this.label97);
            this.nxMessage1 = new shopmanager.NxFrom.NxMessage();
            this.nxMessage1.TopLevel = false;
            this.nxMessage1.Location = new System.Drawing.Point(0, 45);
            this.nxMessage1.Name = "nxMessage1";
            this.nxMessage1.Visible = true;
            this.chuxiaoduanxin.Controls.Add(this.nxMessage1);
            this.chuxiaoduanxin.Dock = System.Windows.Forms.DockStyle.Fill;
            this.chuxiaoduanxin.Location = new System.Drawing.Point(0, 0);
            this.chuxiaoduanxin.Name = "chuxiaoduanxin";
            this.chuxiaoduanxin.Size = new System.Drawing.Size(834, 645);
            this.chuxiaoduanxin.TabIndex = 17;
            this.chuxiaoduanxin.Visible = false;
            // 
            // label97
            // 
            this.label97.AutoSize = true;
            this.label97.Font = new System.Drawing.Font("宋体", 21.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.label97.Location = new System.Drawing.Point(10, 8);
            this.label97.Name = "label97";
            this.label97.Size = new System.Drawing.Size(124, 29);
            this.label97.TabIndex = 0;
            this.label97.Text = "促销短信";
            // 
            // statusStrip1
            // 
            this.statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.toolStripStatusLabel6,
                        this.toolStripStatusLabel7,
                        this.toolStripStatusLabel24,
                        this.toolStripStatusLabel25,
                        this.toolStripStatusLabel31,
                        this.toolStripStatusLabel5,
                        this.toolStripStatusLabel8,
                        this.toolStripStatusLabel11,
                        this.toolStripStatusLabel12,
                        this.toolStripStatusLabel17,
                        this.toolStripStatusLabel20,
                        this.toolStripStatusLabel21});
            this.statusStrip1.Location = new System.Drawing.Point(3, 675);
            this.statusStrip1.Name = "statusStrip1";
            this.statusStrip1.Size = new System.Drawing.Size(1018, 22);
            this.statusStrip1.SizingGrip = false;
            this.statusStrip1.TabIndex = 4;
            this.statusStrip1.Text = "statusStrip1";
            // 
            // toolStripStatusLabel6
            // 
            this.toolStripStatusLabel6.Name = "toolStripStatusLabel6";
            this.toolStripStatusLabel6.Size = new System.Drawing.Size(48, 17);
            this.toolStripStatusLabel6.Text = "操作员：";
            // 
            // toolStripStatusLabel7
            // 
            this.toolStripStatusLabel7.Name = "toolStripStatusLabel7";
            this.toolStripStatusLabel7.Size = new System.Drawing.Size(16, 17);
            this.toolStripStatusLabel7.Text = "";
            // 
            // toolStripStatusLabel24
            // 
            this.toolStripStatusLabel24.Name = "toolStripStatusLabel24";
            this.toolStripStatusLabel24.Size = new System.Drawing.Size(56, 17);
            this.toolStripStatusLabel24.Text = "当前时间：";
            // 
            // toolStripStatusLabel25
            // 
            this.toolStripStatusLabel25.Name = "toolStripStatusLabel25";
            this.toolStripStatusLabel25.Size = new System.Drawing.Size(16, 17);
            this.toolStripStatusLabel25.Text = "";
            // 
            // toolStripStatusLabel31
            // 
            this.toolStripStatusLabel31.Name = "toolStripStatusLabel31";
            this.toolStripStatusLabel31.Size = new System.Drawing.Size(32, 17);
            this.toolStripStatusLabel31.Text = "版本";
            // 
            // toolStripStatusLabel5
            // 
            this.toolStripStatusLabel5.Name = "toolStripStatusLabel5";
            this.toolStripStatusLabel5.Spring = true;
            this.toolStripStatusLabel5.Size = new System.Drawing.Size(16, 17);
            this.toolStripStatusLabel5.Text = "";
            // 
            // toolStripStatusLabel8
            // 
            this.toolStripStatusLabel8.Name = "toolStripStatusLabel8";
            this.toolStripStatusLabel8.Size = new System.Drawing.Size(48, 17);
            this.toolStripStatusLabel8.Text = "官方网站";
            this.toolStripStatusLabel8.Click += new System.EventHandler(this.toolStripStatusLabel8_Click);
            this.toolStripStatusLabel8.MouseEnter += new System.EventHandler(this.toolStripStatusLabel8_MouseEnter);
            this.toolStripStatusLabel8.MouseLeave += new System.EventHandler(this.toolStripStatusLabel8_MouseLeave);
            // 
            // toolStripStatusLabel11
            // 
            this.toolStripStatusLabel11.Name = "toolStripStatusLabel11";
            this.toolStripStatusLabel11.Size = new System.Drawing.Size(48, 17);
            this.toolStripStatusLabel11.Text = "销售咨询";
            this.toolStripStatusLabel11.Click += new System.EventHandler(this.toolStripStatusLabel11_Click);
            // 
            // toolStripStatusLabel12
            // 
            this.toolStripStatusLabel12.Name = "toolStripStatusLabel12";
            this.toolStripStatusLabel12.Size = new System.Drawing.Size(48, 17);
            this.toolStripStatusLabel12.Text = "技术支持";
            this.toolStripStatusLabel12.Click += new System.EventHandler(this.toolStripStatusLabel12_Click);
            // 
            // toolStripStatusLabel17
            // 
            this.toolStripStatusLabel17.Name = "toolStripStatusLabel17";
            this.toolStripStatusLabel17.Size = new System.Drawing.Size(48, 17);
            this.toolStripStatusLabel17.Text = "更换皮肤";
            this.toolStripStatusLabel17.Click += new System.EventHandler(this.NxSelectSkin);
            this.toolStripStatusLabel17.MouseEnter += new System.EventHandler(this.toolStripStatusLabel17_MouseEnter);
            this.toolStripStatusLabel17.MouseLeave += new System.EventHandler(this.toolStripStatusLabel17_MouseLeave);
            // 
            // toolStripStatusLabel20
            // 
            this.toolStripStatusLabel20.Name = "toolStripStatusLabel20";
            this.toolStripStatusLabel20.Size = new System.Drawing.Size(56, 17);
            this.toolStripStatusLabel20.Text = "登录用户：";
            // 
            // toolStripStatusLabel21
            // 
            this.toolStripStatusLabel21.Name = "toolStripStatusLabel21";
            this.toolStripStatusLabel21.Size = new System.Drawing.Size(16, 17);
            this.toolStripStatusLabel21.Text = "";
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.toolStripMenuItem19,
                        this.赠品ToolStripMenuItem,
                        this.toolStripMenuItem20,
                        this.toolStripMenuItem25});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.Size = new System.Drawing.Size(149, 92);
            // 
            // toolStripMenuItem19
            // 
            this.toolStripMenuItem19.Name = "toolStripMenuItem19";
            this.toolStripMenuItem19.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem19.Text = "修改";
            this.toolStripMenuItem19.Click += new System.EventHandler(this.toolStripMenuItem19_Click);
            // 
            // 赠品ToolStripMenuItem
            // 
            this.赠品ToolStripMenuItem.Name = "赠品ToolStripMenuItem";
            this.赠品ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.赠品ToolStripMenuItem.Text = "赠品";
            this.赠品ToolStripMenuItem.Click += new System.EventHandler(this.赠品ToolStripMenuItem_Click);
            // 
            // toolStripMenuItem20
            // 
            this.toolStripMenuItem20.Name = "toolStripMenuItem20";
            this.toolStripMenuItem20.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem20.Text = "移除商品";
            this.toolStripMenuItem20.Click += new System.EventHandler(this.toolStripMenuItem20_Click);
            // 
            // toolStripMenuItem25
            // 
            this.toolStripMenuItem25.Name = "toolStripMenuItem25";
            this.toolStripMenuItem25.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem25.Text = "清空商品";
            this.toolStripMenuItem25.Click += new System.EventHandler(this.toolStripMenuItem25_Click);
            // 
            // contextMenuStrip2
            // 
            this.contextMenuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.修改ToolStripMenuItem,
                        this.删除ToolStripMenuItem});
            this.contextMenuStrip2.Name = "contextMenuStrip2";
            this.contextMenuStrip2.Size = new System.Drawing.Size(149, 48);
            // 
            // 修改ToolStripMenuItem
            // 
            this.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem";
            this.修改ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.修改ToolStripMenuItem.Text = "修改";
            this.修改ToolStripMenuItem.Click += new System.EventHandler(this.修改ToolStripMenuItem_Click);
            // 
            // 删除ToolStripMenuItem
            // 
            this.删除ToolStripMenuItem.Name = "删除ToolStripMenuItem";
            this.删除ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.删除ToolStripMenuItem.Text = "删除";
            this.删除ToolStripMenuItem.Click += new System.EventHandler(this.删除ToolStripMenuItem_Click);
            // 
            // contextMenuStrip3
            // 
            this.contextMenuStrip3.Name = "contextMenuStrip3";
            this.contextMenuStrip3.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip4
            // 
            this.contextMenuStrip4.Name = "contextMenuStrip4";
            this.contextMenuStrip4.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip5
            // 
            this.contextMenuStrip5.Name = "contextMenuStrip5";
            this.contextMenuStrip5.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip6
            // 
            this.contextMenuStrip6.Name = "contextMenuStrip6";
            this.contextMenuStrip6.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip7
            // 
            this.contextMenuStrip7.Name = "contextMenuStrip7";
            this.contextMenuStrip7.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip8
            // 
            this.contextMenuStrip8.Name = "contextMenuStrip8";
            this.contextMenuStrip8.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip9
            // 
            this.contextMenuStrip9.Name = "contextMenuStrip9";
            this.contextMenuStrip9.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip10
            // 
            this.contextMenuStrip10.Name = "contextMenuStrip10";
            this.contextMenuStrip10.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip11
            // 
            this.contextMenuStrip11.Name = "contextMenuStrip11";
            this.contextMenuStrip11.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip12
            // 
            this.contextMenuStrip12.Name = "contextMenuStrip12";
            this.contextMenuStrip12.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip13
            // 
            this.contextMenuStrip13.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.删除销售单ToolStripMenuItem});
            this.contextMenuStrip13.Name = "contextMenuStrip13";
            this.contextMenuStrip13.Size = new System.Drawing.Size(149, 26);
            // 
            // 删除销售单ToolStripMenuItem
            // 
            this.删除销售单ToolStripMenuItem.Name = "删除销售单ToolStripMenuItem";
            this.删除销售单ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.删除销售单ToolStripMenuItem.Text = "删除销售单";
            this.删除销售单ToolStripMenuItem.Click += new System.EventHandler(this.imageButton53_Click);
            // 
            // contextMenuStrip14
            // 
            this.contextMenuStrip14.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.toolStripMenuItem21,
                        this.toolStripMenuItem22,
                        this.toolStripMenuItem23,
                        this.toolStripMenuItem24});
            this.contextMenuStrip14.Name = "contextMenuStrip14";
            this.contextMenuStrip14.Size = new System.Drawing.Size(149, 92);
            // 
            // toolStripMenuItem21
            // 
            this.toolStripMenuItem21.Name = "toolStripMenuItem21";
            this.toolStripMenuItem21.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem21.Text = "打印退货单";
            this.toolStripMenuItem21.Click += new System.EventHandler(this.toolStripMenuItem21_Click);
            // 
            // toolStripMenuItem22
            // 
            this.toolStripMenuItem22.Name = "toolStripMenuItem22";
            this.toolStripMenuItem22.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem22.Text = "打印退货明细";
            this.toolStripMenuItem22.Click += new System.EventHandler(this.toolStripMenuItem22_Click);
            // 
            // toolStripMenuItem23
            // 
            this.toolStripMenuItem23.Name = "toolStripMenuItem23";
            this.toolStripMenuItem23.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem23.Text = "导出退货单";
            this.toolStripMenuItem23.Click += new System.EventHandler(this.toolStripMenuItem23_Click);
            // 
            // toolStripMenuItem24
            // 
            this.toolStripMenuItem24.Name = "toolStripMenuItem24";
            this.toolStripMenuItem24.Size = new System.Drawing.Size(148, 22);
            this.toolStripMenuItem24.Text = "导出退货明细";
            this.toolStripMenuItem24.Click += new System.EventHandler(this.toolStripMenuItem24_Click);
            // 
            // contextMenuStrip15
            // 
            this.contextMenuStrip15.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.打印主表ToolStripMenuItem,
                        this.打印副表ToolStripMenuItem1,
                        this.导出主表ToolStripMenuItem,
                        this.导出副表ToolStripMenuItem});
            this.contextMenuStrip15.Name = "contextMenuStrip15";
            this.contextMenuStrip15.Size = new System.Drawing.Size(149, 92);
            // 
            // 打印主表ToolStripMenuItem
            // 
            this.打印主表ToolStripMenuItem.Name = "打印主表ToolStripMenuItem";
            this.打印主表ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.打印主表ToolStripMenuItem.Text = "打印主表";
            this.打印主表ToolStripMenuItem.Click += new System.EventHandler(this.打印主表ToolStripMenuItem_Click);
            // 
            // 打印副表ToolStripMenuItem1
            // 
            this.打印副表ToolStripMenuItem1.Name = "打印副表ToolStripMenuItem1";
            this.打印副表ToolStripMenuItem1.Size = new System.Drawing.Size(148, 22);
            this.打印副表ToolStripMenuItem1.Text = "打印副表";
            this.打印副表ToolStripMenuItem1.Click += new System.EventHandler(this.打印副表ToolStripMenuItem1_Click);
            // 
            // 导出主表ToolStripMenuItem
            // 
            this.导出主表ToolStripMenuItem.Name = "导出主表ToolStripMenuItem";
            this.导出主表ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.导出主表ToolStripMenuItem.Text = "导出主表";
            this.导出主表ToolStripMenuItem.Click += new System.EventHandler(this.导出主表ToolStripMenuItem_Click);
            // 
            // 导出副表ToolStripMenuItem
            // 
            this.导出副表ToolStripMenuItem.Name = "导出副表ToolStripMenuItem";
            this.导出副表ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.导出副表ToolStripMenuItem.Text = "导出副表";
            this.导出副表ToolStripMenuItem.Click += new System.EventHandler(this.导出副表ToolStripMenuItem_Click);
            // 
            // contextMenuStrip16
            // 
            this.contextMenuStrip16.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.打印主表ToolStripMenuItem1,
                        this.打印副表ToolStripMenuItem2,
                        this.导出主表ToolStripMenuItem1,
                        this.导出副表ToolStripMenuItem1});
            this.contextMenuStrip16.Name = "contextMenuStrip16";
            this.contextMenuStrip16.Size = new System.Drawing.Size(149, 92);
            // 
            // 打印主表ToolStripMenuItem1
            // 
            this.打印主表ToolStripMenuItem1.Name = "打印主表ToolStripMenuItem1";
            this.打印主表ToolStripMenuItem1.Size = new System.Drawing.Size(148, 22);
            this.打印主表ToolStripMenuItem1.Text = "打印主表";
            this.打印主表ToolStripMenuItem1.Click += new System.EventHandler(this.打印主表ToolStripMenuItem1_Click);
            // 
            // 打印副表ToolStripMenuItem2
            // 
            this.打印副表ToolStripMenuItem2.Name = "打印副表ToolStripMenuItem2";
            this.打印副表ToolStripMenuItem2.Size = new System.Drawing.Size(148, 22);
            this.打印副表ToolStripMenuItem2.Text = "打印副表";
            this.打印副表ToolStripMenuItem2.Click += new System.EventHandler(this.打印副表ToolStripMenuItem2_Click);
            // 
            // 导出主表ToolStripMenuItem1
            // 
            this.导出主表ToolStripMenuItem1.Name = "导出主表ToolStripMenuItem1";
            this.导出主表ToolStripMenuItem1.Size = new System.Drawing.Size(148, 22);
            this.导出主表ToolStripMenuItem1.Text = "导出主表";
            this.导出主表ToolStripMenuItem1.Click += new System.EventHandler(this.导出主表ToolStripMenuItem1_Click);
            // 
            // 导出副表ToolStripMenuItem1
            // 
            this.导出副表ToolStripMenuItem1.Name = "导出副表ToolStripMenuItem1";
            this.导出副表ToolStripMenuItem1.Size = new System.Drawing.Size(148, 22);
            this.导出副表ToolStripMenuItem1.Text = "导出副表";
            this.导出副表ToolStripMenuItem1.Click += new System.EventHandler(this.导出副表ToolStripMenuItem1_Click);
            // 
            // contextMenuStrip17
            // 
            this.contextMenuStrip17.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                        this.打印主表ToolStripMenuItem2,
                        this.打印副表ToolStripMenuItem3,
                        this.导出主表ToolStripMenuItem2,
                        this.到出副表ToolStripMenuItem});
            this.contextMenuStrip17.Name = "contextMenuStrip17";
            this.contextMenuStrip17.Size = new System.Drawing.Size(149, 92);
            // 
            // 打印主表ToolStripMenuItem2
            // 
            this.打印主表ToolStripMenuItem2.Name = "打印主表ToolStripMenuItem2";
            this.打印主表ToolStripMenuItem2.Size = new System.Drawing.Size(148, 22);
            this.打印主表ToolStripMenuItem2.Text = "打印主表";
            this.打印主表ToolStripMenuItem2.Click += new System.EventHandler(this.打印主表ToolStripMenuItem2_Click);
            // 
            // 打印副表ToolStripMenuItem3
            // 
            this.打印副表ToolStripMenuItem3.Name = "打印副表ToolStripMenuItem3";
            this.打印副表ToolStripMenuItem3.Size = new System.Drawing.Size(148, 22);
            this.打印副表ToolStripMenuItem3.Text = "打印副表";
            this.打印副表ToolStripMenuItem3.Click += new System.EventHandler(this.打印副表ToolStripMenuItem3_Click);
            // 
            // 导出主表ToolStripMenuItem2
            // 
            this.导出主表ToolStripMenuItem2.Name = "导出主表ToolStripMenuItem2";
            this.导出主表ToolStripMenuItem2.Size = new System.Drawing.Size(148, 22);
            this.导出主表ToolStripMenuItem2.Text = "导出主表";
            this.导出主表ToolStripMenuItem2.Click += new System.EventHandler(this.导出主表ToolStripMenuItem2_Click);
            // 
            // 到出副表ToolStripMenuItem
            // 
            this.到出副表ToolStripMenuItem.Name = "到出副表ToolStripMenuItem";
            this.到出副表ToolStripMenuItem.Size = new System.Drawing.Size(148, 22);
            this.到出副表ToolStripMenuItem.Text = "导出副表";
            this.到出副表ToolStripMenuItem.Click += new System.EventHandler(this.到出副表ToolStripMenuItem_Click);
            // 
            // contextMenuStrip18
            // 
            this.contextMenuStrip18.Name = "contextMenuStrip18";
            this.contextMenuStrip18.Size = new System.Drawing.Size(149, 4);
            // 
            // contextMenuStrip19
            // 
            this.contextMenuStrip19.Name = "contextMenuStrip19";
            this.contextMenuStrip19.Size = new System.Drawing.Size(149, 4);
            // 
            // XSRIBiaoBIao
            // 
            this.XSRIBiaoBIao.Name = "XSRIBiaoBIao";
            this.XSRIBiaoBIao.Size = new System.Drawing.Size(149, 4);
            // 
            // timer1
            // 
            this.timer1.Interval = 1000;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // timer3
            // 
            this.timer3.Interval = 1000;
            this.timer3.Tick += new System.EventHandler(this.timer3_Tick);
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            // 
            // backgroundWorker2
            // 
            this.backgroundWorker2.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker2_DoWork);
            // 
            // backgroundWorker3
            // 
            this.backgroundWorker3.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker3_DoWork);
            this.backgroundWorker3.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker3_RunWorkerCompleted);
            // 
            // NxBackMingX
            // 
            this.NxBackMingX.DoWork += new System.ComponentModel.DoWorkEventHandler(this.NxBackMingX_DoWork);
            // 
            // notifyIcon1
            // 
            this.notifyIcon1.Visible = true;
            // 
            // Form1
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1024, 700);
            this.Controls.Add(this.pictureBox10);
            this.Controls.Add(this.pictureBox9);
            this.Controls.Add(this.pictureBox6);
            this.Controls.Add(this.splitContainer1);
            this.Controls.Add(this.statusStrip1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "Form1";
            this.Padding = new System.Windows.Forms.Padding(3, 30, 3, 3);
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Form1";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form1_FormClosing);
            this.Load += new System.EventHandler(this.Form1_Load);
            this.Paint += new System.Windows.Forms.PaintEventHandler(this.Form1_Paint);
            this.Resize += new System.EventHandler(this.Form1_Resize_1);
            this.SizeChanged += new System.EventHandler(this.Form1_SizeChanged);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).EndInit();
            this.splitContainer1.Panel1.ResumeLayout(false);
            this.splitContainer1.Panel2.ResumeLayout(false);
            this.splitContainer1.ResumeLayout(false);
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.xPanderPanelList1.ResumeLayout(false);
            this.xPanderPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.QX_SPXS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_XSTH)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_MRMX)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox30)).EndInit();
            this.xPanderPanel3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.QX_HYZL)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_LPZS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_CXSX)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox29)).EndInit();
            this.xPanderPanel4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.QX_SPZL)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_CGJH)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox34)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_DQKC)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_KCYD)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox31)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox32)).EndInit();
            this.QX_TJCX.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox15)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox13)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox14)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox16)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox17)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox18)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox19)).EndInit();
            this.QX_XTSZ.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox25)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox20)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox21)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox24)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox33)).EndInit();
            this.xPanderPanel7.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox26)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox27)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox28)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox12)).EndInit();
            this.xPanderPanel8.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox35)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.QX_SJ)).EndInit();
            this.panel14.ResumeLayout(false);
            this.panel14.PerformLayout();
            this.xiaoshou.ResumeLayout(false);
            this.xiaoshou.PerformLayout();
            this.meirimingxiVIEW.ResumeLayout(false);
            this.meirimingxiVIEW.PerformLayout();
            this.huiyuanziliao.ResumeLayout(false);
            this.huiyuanziliao.PerformLayout();
            this.lipingzengshong.ResumeLayout(false);
            this.lipingzengshong.PerformLayout();
            this.shangpinziliao.ResumeLayout(false);
            this.shangpinziliao.PerformLayout();
            this.caigoujinghuo.ResumeLayout(false);
            this.caigoujinghuo.PerformLayout();
            this.panel15.ResumeLayout(false);
            this.panel15.PerformLayout();
            this.KunCunYiDong.ResumeLayout(false);
            this.KunCunYiDong.PerformLayout();
            this.dangqiankucun.ResumeLayout(false);
            this.dangqiankucun.PerformLayout();
            this.tuihuopaihangbang.ResumeLayout(false);
            this.tuihuopaihangbang.PerformLayout();
            this.huiyuanxiaofeitongji.ResumeLayout(false);
            this.huiyuanxiaofeitongji.PerformLayout();
            this.yuangongyejipaihangbang.ResumeLayout(false);
            this.yuangongyejipaihangbang.PerformLayout();
            this.xiaoshouribaobiao.ResumeLayout(false);
            this.xiaoshouribaobiao.PerformLayout();
            this.shangpinxiaoshoupaihang.ResumeLayout(false);
            this.shangpinxiaoshoupaihang.PerformLayout();
            this.xiaoshouyuebaobiao.ResumeLayout(false);
            this.xiaoshouyuebaobiao.PerformLayout();
            this.xiaoshounianbaobiao.ResumeLayout(false);
            this.xiaoshounianbaobiao.PerformLayout();
            this.chuxiaoduanxin.ResumeLayout(false);
            this.chuxiaoduanxin.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox4)).EndInit();
            this.tableLayoutPanel12.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView21)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox23)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.vipViewDataGridView)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView19)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gHS_DDataGridView)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView11)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView23)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView14)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView20)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView15)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView31)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView32)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView33)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView34)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView22)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView24)).EndInit();
            this.contextMenuStrip1.ResumeLayout(false);
            this.contextMenuStrip2.ResumeLayout(false);
            this.contextMenuStrip13.ResumeLayout(false);
            this.contextMenuStrip14.ResumeLayout(false);
            this.contextMenuStrip15.ResumeLayout(false);
            this.contextMenuStrip16.ResumeLayout(false);
            this.contextMenuStrip17.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.DataGridView dataGridView1;
        private System.Windows.Forms.TextBox textBox75;
        private System.Windows.Forms.TextBox textBox21;
        private System.Windows.Forms.DataGridViewTextBoxColumn 折扣;
        private System.Windows.Forms.DataGridViewCheckBoxColumn 会员折扣;
        private System.Windows.Forms.ComboBox comboBox14;
        private System.Windows.Forms.TextBox textBox74;
        private System.Windows.Forms.CheckBox checkBox2;
        private System.Windows.Forms.PictureBox pictureBox10;
        private System.Windows.Forms.PictureBox pictureBox9;
        private System.Windows.Forms.PictureBox pictureBox6;
        private System.Windows.Forms.SplitContainer splitContainer1;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel6;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel7;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel24;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel25;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel31;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel5;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel8;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel11;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel12;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel17;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel20;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel21;
        private BSE.Windows.Forms.XPanderPanelList xPanderPanelList1;
        private BSE.Windows.Forms.XPanderPanel xPanderPanel2;
        private System.Windows.Forms.PictureBox QX_SPXS;
        private System.Windows.Forms.PictureBox QX_XSTH;
        private System.Windows.Forms.PictureBox QX_MRMX;
        private System.Windows.Forms.PictureBox pictureBox30;
        private BSE.Windows.Forms.XPanderPanel xPanderPanel3;
        private System.Windows.Forms.PictureBox QX_HYZL;
        private System.Windows.Forms.PictureBox QX_LPZS;
        private System.Windows.Forms.PictureBox QX_CXSX;
        private System.Windows.Forms.PictureBox pictureBox29;
        private BSE.Windows.Forms.XPanderPanel xPanderPanel4;
        private System.Windows.Forms.PictureBox QX_SPZL;
        private System.Windows.Forms.PictureBox QX_CGJH;
        private System.Windows.Forms.PictureBox pictureBox34;
        private System.Windows.Forms.PictureBox QX_DQKC;
        private System.Windows.Forms.PictureBox QX_KCYD;
        private System.Windows.Forms.PictureBox pictureBox31;
        private System.Windows.Forms.PictureBox pictureBox32;
        private BSE.Windows.Forms.XPanderPanel QX_TJCX;
        private System.Windows.Forms.PictureBox pictureBox15;
        private System.Windows.Forms.PictureBox pictureBox13;
        private System.Windows.Forms.PictureBox pictureBox14;
        private System.Windows.Forms.PictureBox pictureBox16;
        private System.Windows.Forms.PictureBox pictureBox17;
        private System.Windows.Forms.PictureBox pictureBox18;
        private System.Windows.Forms.PictureBox pictureBox19;
        private BSE.Windows.Forms.XPanderPanel QX_XTSZ;
        private System.Windows.Forms.PictureBox pictureBox25;
        private System.Windows.Forms.PictureBox pictureBox20;
        private System.Windows.Forms.PictureBox pictureBox21;
        private System.Windows.Forms.PictureBox pictureBox24;
        private System.Windows.Forms.PictureBox pictureBox33;
        private BSE.Windows.Forms.XPanderPanel xPanderPanel7;
        private System.Windows.Forms.PictureBox pictureBox26;
        private System.Windows.Forms.PictureBox pictureBox27;
        private System.Windows.Forms.PictureBox pictureBox28;
        private System.Windows.Forms.PictureBox pictureBox12;
        private BSE.Windows.Forms.XPanderPanel xPanderPanel8;
        private System.Windows.Forms.PictureBox pictureBox35;
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.PictureBox QX_SJ;
        private System.Windows.Forms.Panel panel14;
        private System.Windows.Forms.Panel xiaoshou;
        private System.Windows.Forms.Panel meirimingxiVIEW;
        private System.Windows.Forms.Panel huiyuanziliao;
        private System.Windows.Forms.Panel lipingzengshong;
        private System.Windows.Forms.Panel shangpinziliao;
        private System.Windows.Forms.Panel caigoujinghuo;
        private System.Windows.Forms.Panel panel15;
        private System.Windows.Forms.Panel KunCunYiDong;
        private System.Windows.Forms.Panel dangqiankucun;
        private System.Windows.Forms.Panel tuihuopaihangbang;
        private System.Windows.Forms.Panel huiyuanxiaofeitongji;
        private System.Windows.Forms.Panel yuangongyejipaihangbang;
        private System.Windows.Forms.Panel xiaoshouribaobiao;
        private System.Windows.Forms.Panel shangpinxiaoshoupaihang;
        private System.Windows.Forms.Panel xiaoshouyuebaobiao;
        private System.Windows.Forms.Panel xiaoshounianbaobiao;
        private System.Windows.Forms.Panel chuxiaoduanxin;
        private shopmanager.NxFrom.NxMessage nxMessage1;
        private System.Windows.Forms.Label label11;
        private LT.WinForm.ImageButton.ImageButton imageButton71;
        private LT.WinForm.ImageButton.ImageButton imageButton67;
        private LT.WinForm.ImageButton.ImageButton imageButtonUpdate;
        private System.Windows.Forms.WebBrowser webBrowser4;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.DateTimePicker dateTimePicker1;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.ComboBox comboBox1;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox textBox2;
        private System.Windows.Forms.PictureBox pictureBox5;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox textBox1;
        private System.Windows.Forms.PictureBox pictureBox4;
        private LT.WinForm.ImageButton.ImageButton imageButton68;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label58;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.CheckBox checkBox1;
        private System.Windows.Forms.CheckBox pos58aigoCheckBox;
        private System.Windows.Forms.ComboBox comboBox17;
        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel12;
        private System.Windows.Forms.DataGridView dataGridView21;
        private System.Windows.Forms.DataGridViewTextBoxColumn 商品编号;
        private System.Windows.Forms.DataGridViewTextBoxColumn 名称;
        private System.Windows.Forms.DataGridViewTextBoxColumn 数量;
        private System.Windows.Forms.DataGridViewTextBoxColumn 原价;
        private System.Windows.Forms.DataGridViewCheckBoxColumn 赠送积分;
        private System.Windows.Forms.DataGridViewTextBoxColumn 售价;
        private System.Windows.Forms.DataGridViewTextBoxColumn 售价小计;
        private System.Windows.Forms.DataGridViewTextBoxColumn 销售人员;
        private System.Windows.Forms.DataGridViewTextBoxColumn 销售人员ID;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn2;
        private System.Windows.Forms.DataGridViewTextBoxColumn 库存数量;
        private System.Windows.Forms.DataGridViewTextBoxColumn 赠送商品;
        private System.Windows.Forms.DataGridViewTextBoxColumn goodBarCodeDataGridViewTextBoxColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn goodIDDataGridViewTextBoxColumn21;
        private System.Windows.Forms.DataGridViewTextBoxColumn goodNameDataGridViewTextBoxColumn21;
        private System.Windows.Forms.DataGridViewTextBoxColumn outPriceDataGridViewTextBoxColumn21;
        private System.Windows.Forms.DataGridViewTextBoxColumn xSSLDataGridViewTextBoxColumn21;
        private System.Windows.Forms.DataGridViewTextBoxColumn myRemarkDataGridViewTextBoxColumn21;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label94;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label149;
        private System.Windows.Forms.PictureBox pictureBox23;
        private LT.WinForm.ImageButton.ImageButton imageButton10;
        private System.Windows.Forms.Label label18;
        private LT.WinForm.ImageButton.ImageButton imageButton53;
        private System.Windows.Forms.DataGridView dataGridView2;
        private System.Windows.Forms.DataGridViewTextBoxColumn mIDDataGridViewTextBoxColumn;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.DataGridView dataGridView3;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.TextBox textBox18;
        private System.Windows.Forms.Button button34;
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.Button button2;
        private System.Windows.Forms.Button button19;
        private System.Windows.Forms.Button button22;
        private LT.WinForm.ImageButton.ImageButton imageButton66;
        private System.Windows.Forms.DataGridView vipViewDataGridView;
        private System.Windows.Forms.DataGridViewTextBoxColumn Column4;
        private System.Windows.Forms.DataGridViewTextBoxColumn CardNO;
        private System.Windows.Forms.DataGridViewTextBoxColumn VipName;
        private System.Windows.Forms.DataGridViewTextBoxColumn MC;
        private System.Windows.Forms.DataGridViewTextBoxColumn CardPoint;
        private System.Windows.Forms.DataGridViewTextBoxColumn StartDate;
        private System.Windows.Forms.DataGridViewTextBoxColumn TolMoney;
        private System.Windows.Forms.DataGridViewTextBoxColumn TolCount;
        private System.Windows.Forms.DataGridViewTextBoxColumn VipSex;
        private System.Windows.Forms.DataGridViewTextBoxColumn VipTel;
        private System.Windows.Forms.DataGridViewTextBoxColumn VipAddress;
        private System.Windows.Forms.DataGridViewTextBoxColumn MyRemark;
        private System.Windows.Forms.DataGridViewTextBoxColumn brithday;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.ComboBox comboBox4;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.DateTimePicker dateTimePicker5;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.DateTimePicker dateTimePicker4;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.TextBox textBox17;
        private System.Windows.Forms.Button button28;
        private System.Windows.Forms.Button button33;
        private System.Windows.Forms.Button button32;
        private System.Windows.Forms.DataGridView dataGridView6;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn25;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsCardNO;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsVipName;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsTolPoint;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsTolCount;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsTolMoney;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsOpDate;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsOpWorker;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpzsMyRemark;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxGoodID;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxGoodName;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxMC;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxCostPrice;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxOutPrice;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxSL;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxtolMoney;
        private System.Windows.Forms.DataGridViewTextBoxColumn lpmxKCSL;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.TextBox textBox16;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.TextBox textBox15;
        private System.Windows.Forms.DataGridView dataGridView5;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.TextBox textBox14;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.TextBox textBox12;
        private System.Windows.Forms.Label label30;
        private LT.WinForm.ImageButton.ImageButton imageButton39;
        private System.Windows.Forms.TreeView treeView1;
        private System.Windows.Forms.DataGridView dataGridView4;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn1;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlGoodName;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlBarCode;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlMC;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlInPrice;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlPinYin;
        private System.Windows.Forms.DataGridViewTextBoxColumn spzlRemark;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn6;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn24;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn23;
        private System.Windows.Forms.DataGridViewTextBoxColumn GoodsID;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.ComboBox comboBox6;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.DateTimePicker dateTimePicker6;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.DateTimePicker dateTimePicker7;
        private System.Windows.Forms.Label label34;
        private TreeComboBox.TreeComboBox treeComboBox2;
        private System.Windows.Forms.Button button50;
        private LT.WinForm.ImageButton.ImageButton imageButton70;
        private LT.WinForm.ImageButton.ImageButton imageButtonJinHuo;
        private System.Windows.Forms.DataGridView dataGridView8;
        private System.Windows.Forms.DataGridViewTextBoxColumn Column26;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhPCBH;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhRq;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhGoodID;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhGoodName;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhSPLBMC;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhGHS;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhShouJia;
        private System.Windows.Forms.DataGridViewTextBoxColumn cgjhRemark;
        private System.Windows.Forms.DataGridViewTextBoxColumn Column28;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.TextBox textBox22;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.TextBox textBox23;
        private System.Windows.Forms.Label label37;
        private System.Windows.Forms.ComboBox comboBox5;
        private System.Windows.Forms.Label label38;
        private System.Windows.Forms.DateTimePicker dateTimePicker23;
        private System.Windows.Forms.Label label39;
        private System.Windows.Forms.DateTimePicker dateTimePicker22;
        private LT.WinForm.ImageButton.ImageButton imageButton40;
        private LT.WinForm.ImageButton.ImageButton imageButton72;
        private LT.WinForm.ImageButton.ImageButton imageButton69;
        private System.Windows.Forms.DataGridView dataGridView19;
        private System.Windows.Forms.DataGridViewTextBoxColumn mIDDataGridViewTextBoxColumn4;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsmRq;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsmOpWorker;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsmRamark;
        private System.Windows.Forms.DataGridViewTextBoxColumn sLDataGridViewTextBoxColumn5;
        private System.Windows.Forms.DataGridViewTextBoxColumn moneyDataGridViewTextBoxColumn;
        private System.Windows.Forms.Label label40;
        private System.Windows.Forms.TextBox textBox83;
        private System.Windows.Forms.Label label41;
        private System.Windows.Forms.TextBox textBox86;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.TextBox textBox85;
        private System.Windows.Forms.DataGridView gHS_DDataGridView;
        private System.Windows.Forms.DataGridViewTextBoxColumn tHSLDataGridViewTextBoxColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsdGoodID;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsdGoodName;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsdInPrice;
        private System.Windows.Forms.DataGridViewTextBoxColumn ghsdGHC;
        private System.Windows.Forms.DataGridViewTextBoxColumn sumPriceDataGridViewTextBoxColumn;
        private System.Windows.Forms.Label label43;
        private System.Windows.Forms.TextBox textBox79;
        private System.Windows.Forms.Label label44;
        private System.Windows.Forms.TextBox textBox82;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.TextBox textBox81;
        private System.Windows.Forms.Label label46;
        private System.Windows.Forms.ComboBox comboBox7;
        private System.Windows.Forms.Label label47;
        private System.Windows.Forms.DateTimePicker dateTimePicker9;
        private System.Windows.Forms.Label label48;
        private System.Windows.Forms.DateTimePicker dateTimePicker8;
        private System.Windows.Forms.Label label49;
        private System.Windows.Forms.TextBox textBox26;
        private System.Windows.Forms.Button button51;
        private System.Windows.Forms.Button button56;
        private System.Windows.Forms.DataGridView dataGridView9;
        private System.Windows.Forms.DataGridViewTextBoxColumn goodNameDataGridViewTextBoxColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn kcydBDLX;
        private System.Windows.Forms.DataGridViewTextBoxColumn kcydRq;
        private System.Windows.Forms.DataGridViewTextBoxColumn kcydRemark;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn54;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn62;
        private System.Windows.Forms.DataGridViewTextBoxColumn SL;
        private System.Windows.Forms.DataGridViewTextBoxColumn GoodID;
        private System.Windows.Forms.Label label50;
        private System.Windows.Forms.TextBox textBox73;
        private System.Windows.Forms.Label label51;
        private System.Windows.Forms.TextBox textBox72;
        private System.Windows.Forms.Label label52;
        private System.Windows.Forms.DataGridView dataGridView10;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn82;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcGoodID;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcGoodName;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcBarCode;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcMC;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcOutPrice;
        private System.Windows.Forms.DataGridViewTextBoxColumn dqkcOutMen;
        private System.Windows.Forms.DataGridViewTextBoxColumn XSSL;
        private System.Windows.Forms.Label label53;
        private System.Windows.Forms.ComboBox comboBox3;
        private System.Windows.Forms.Label label54;
        private System.Windows.Forms.DateTimePicker dateTimePicker13;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.DateTimePicker dateTimePicker12;
        private System.Windows.Forms.Label label56;
        private System.Windows.Forms.TextBox textBox33;
        private System.Windows.Forms.Button button40;
        private System.Windows.Forms.DataGridView dataGridView7;
        private System.Windows.Forms.DataGridViewTextBoxColumn slDataGridViewTextBoxColumn4;
        private System.Windows.Forms.DataGridViewTextBoxColumn tolMoneyDataGridViewTextBoxColumn5;
        private System.Windows.Forms.Label label57;
        private System.Windows.Forms.TextBox textBox13;
        private System.Windows.Forms.Label label59;
        private System.Windows.Forms.TextBox textBox20;
        private System.Windows.Forms.Label label60;
        private System.Windows.Forms.TextBox textBox19;
        private System.Windows.Forms.Label label61;
        private System.Windows.Forms.Label label62;
        private System.Windows.Forms.DateTimePicker dateTimePicker25;
        private System.Windows.Forms.Label label63;
        private System.Windows.Forms.DateTimePicker dateTimePicker24;
        private System.Windows.Forms.Label label64;
        private System.Windows.Forms.TextBox textBox25;
        private System.Windows.Forms.Button button62;
        private System.Windows.Forms.DataGridView dataGridView11;
        private System.Windows.Forms.DataGridViewTextBoxColumn Column49;
        private System.Windows.Forms.Label label65;
        private System.Windows.Forms.TextBox textBox28;
        private System.Windows.Forms.DataGridView dataGridView23;
        private System.Windows.Forms.Label label66;
        private System.Windows.Forms.TextBox textBox43;
        private System.Windows.Forms.Label label67;
        private System.Windows.Forms.TextBox textBox93;
        private System.Windows.Forms.Label label68;
        private System.Windows.Forms.ComboBox comboBox13;
        private System.Windows.Forms.Label label69;
        private System.Windows.Forms.DateTimePicker dateTimePicker15;
        private System.Windows.Forms.Label label70;
        private System.Windows.Forms.DateTimePicker dateTimePicker14;
        private System.Windows.Forms.Button button69;
        private System.Windows.Forms.DataGridView dataGridView14;
        private System.Windows.Forms.DataGridViewTextBoxColumn Column67;
        private System.Windows.Forms.Label label71;
        private System.Windows.Forms.TextBox textBox71;
        private System.Windows.Forms.Label label72;
        private System.Windows.Forms.TextBox textBox42;
        private System.Windows.Forms.Label label73;
        private System.Windows.Forms.TextBox textBox40;
        private System.Windows.Forms.Label label74;
        private System.Windows.Forms.TextBox textBox41;
        private System.Windows.Forms.Label label75;
        private System.Windows.Forms.TextBox textBox39;
        private System.Windows.Forms.DataGridView dataGridView20;
        private System.Windows.Forms.Label label76;
        private System.Windows.Forms.TextBox textBox84;
        private System.Windows.Forms.Label label77;
        private System.Windows.Forms.TextBox textBox80;
        private System.Windows.Forms.Label label78;
        private System.Windows.Forms.TextBox textBox91;
        private System.Windows.Forms.Label label79;
        private System.Windows.Forms.Label label80;
        private System.Windows.Forms.DateTimePicker dateTimePicker17;
        private System.Windows.Forms.Label label81;
        private System.Windows.Forms.DateTimePicker dateTimePicker16;
        private System.Windows.Forms.Button button43;
        private System.Windows.Forms.DataGridView dataGridView15;
        private System.Windows.Forms.Label label82;
        private System.Windows.Forms.TextBox textBox37;
        private System.Windows.Forms.Label label83;
        private System.Windows.Forms.TextBox textBox44;
        private System.Windows.Forms.Label label84;
        private System.Windows.Forms.TextBox textBox38;
        private System.Windows.Forms.Label label85;
        private System.Windows.Forms.TextBox textBox76;
        private System.Windows.Forms.Label label86;
        private System.Windows.Forms.ComboBox comboBox8;
        private System.Windows.Forms.Label label87;
        private System.Windows.Forms.DateTimePicker dateTimePicker11;
        private System.Windows.Forms.Label label88;
        private System.Windows.Forms.DateTimePicker dateTimePicker10;
        private System.Windows.Forms.Label label89;
        private TreeComboBox.TreeComboBox treeComboBox1;
        private System.Windows.Forms.Button button37;
        private System.Windows.Forms.DataGridView dataGridView22;
        private System.Windows.Forms.DataGridViewTextBoxColumn goodIDDataGridViewTextBoxColumn4;
        private System.Windows.Forms.Label label90;
        private System.Windows.Forms.TextBox textBox29;
        private System.Windows.Forms.Label label91;
        private System.Windows.Forms.TextBox textBox31;
        private System.Windows.Forms.Label label92;
        private System.Windows.Forms.TextBox textBox30;
        private System.Windows.Forms.Label label93;
        private System.Windows.Forms.TextBox textBox78;
        private System.Windows.Forms.DataGridView dataGridView24;
        private System.Windows.Forms.Label label95;
        private System.Windows.Forms.Label label96;
        private System.Windows.Forms.Label label111;
        private System.Windows.Forms.DateTimePicker dateTimePicker33;
        private System.Windows.Forms.Label label112;
        private System.Windows.Forms.DateTimePicker dateTimePicker32;
        private System.Windows.Forms.Button button111;
        private System.Windows.Forms.DataGridView dataGridView31;
        private System.Windows.Forms.Label label113;
        private System.Windows.Forms.DataGridView dataGridView32;
        private System.Windows.Forms.Label label114;
        private System.Windows.Forms.TextBox textBox111;
        private System.Windows.Forms.Label label115;
        private System.Windows.Forms.TextBox textBox112;
        private System.Windows.Forms.Label label116;
        private System.Windows.Forms.TextBox textBox113;
        private System.Windows.Forms.Label label117;
        private System.Windows.Forms.TextBox textBox114;
        private System.Windows.Forms.Label label121;
        private System.Windows.Forms.DateTimePicker dateTimePicker35;
        private System.Windows.Forms.Label label122;
        private System.Windows.Forms.DateTimePicker dateTimePicker34;
        private System.Windows.Forms.Button button112;
        private System.Windows.Forms.DataGridView dataGridView33;
        private System.Windows.Forms.Label label123;
        private System.Windows.Forms.DataGridView dataGridView34;
        private System.Windows.Forms.Label label124;
        private System.Windows.Forms.TextBox textBox115;
        private System.Windows.Forms.Label label125;
        private System.Windows.Forms.TextBox textBox116;
        private System.Windows.Forms.Label label126;
        private System.Windows.Forms.TextBox textBox117;
        private System.Windows.Forms.Label label127;
        private System.Windows.Forms.TextBox textBox118;
        private System.Windows.Forms.Label label97;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem19;
        private System.Windows.Forms.ToolStripMenuItem 赠品ToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem20;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem25;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
        private System.Windows.Forms.ToolStripMenuItem 修改ToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem 删除ToolStripMenuItem;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip3;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip4;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip5;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip6;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip7;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip8;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip9;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip10;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip11;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip12;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip13;
        private System.Windows.Forms.ToolStripMenuItem 删除销售单ToolStripMenuItem;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip14;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem21;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem22;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem23;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem24;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip15;
        private System.Windows.Forms.ToolStripMenuItem 打印主表ToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem 打印副表ToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem 导出主表ToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem 导出副表ToolStripMenuItem;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip16;
        private System.Windows.Forms.ToolStripMenuItem 打印主表ToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem 打印副表ToolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem 导出主表ToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem 导出副表ToolStripMenuItem1;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip17;
        private System.Windows.Forms.ToolStripMenuItem 打印主表ToolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem 打印副表ToolStripMenuItem3;
        private System.Windows.Forms.ToolStripMenuItem 导出主表ToolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem 到出副表ToolStripMenuItem;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip18;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip19;
        private System.Windows.Forms.ContextMenuStrip XSRIBiaoBIao;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Timer timer3;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.ComponentModel.BackgroundWorker backgroundWorker2;
        private System.ComponentModel.BackgroundWorker backgroundWorker3;
        private System.ComponentModel.BackgroundWorker NxBackMingX;
        private System.Windows.Forms.NotifyIcon notifyIcon1;
        private System.Windows.Forms.ToolTip toolTip1;

        #endregion
    }
}
