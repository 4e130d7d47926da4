/*
 * Lets the user buy SMS messages by count. The price label is the spin box value times the unit
 * price from SmsBilling. The buy button places an order and stores its number and count in fields.
 * The confirm button asks SmsBilling whether that stored order is paid. Confirm starts disabled
 * and is enabled only by placing an order, so IsPaid always receives an order number. Each order
 * and each successful purchase is journaled under the current user name.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 短信购买：按条数向计费服务下单，付款后点「确认付款」，计费服务确认已付款才算购买成功。
    /// </summary>
    public class 短信购买 : Form
    {
        private Label label1;
        private Label label2;
        private Label label3;
        private NumericUpDown numericUpDown1;
        private Button button1;
        private Button button2;
        private Button button4;
        private PrintFrom NxPrintFrom = new PrintFrom();
        private string NxOrder;
        /// <summary>
        /// Captured when the order is placed, so the success message reports the ordered count even
        /// if the spin box is changed afterwards.
        /// </summary>
        private int NxCount;

        public 短信购买()
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            // Called directly with null arguments so label2 shows the price for the initial value
            // of 1000 before any change event fires.
            numericUpDown1_ValueChanged(null, null);
        }

        private decimal NxMoney
        {
            // For example, 1000 messages at a unit price of 0.05 gives 50.00.
            get { return numericUpDown1.Value * SmsBilling.SmsBilling.DanJia; }
        }

        private void numericUpDown1_ValueChanged(object sender, EventArgs e)
        {
            label2.Text = "金额：" + NxMoney.ToString("0.00") + "元（每条" + SmsBilling.SmsBilling.DanJia + "元）";
        }

        /// <summary>
        /// 下单
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            NxCount = (int)numericUpDown1.Value;
            // Buying again replaces the stored order number, so confirm checks only the latest
            // order.
            NxOrder = SmsBilling.SmsBilling.Order(NxCount, NxMoney);
            label3.Text = "订单号：" + NxOrder + "，请付款" + NxMoney.ToString("0.00") + "元后点「确认付款」";
            button2.Enabled = true;
            journal.journal._journal("短信购买下单：" + NxOrder, GetSet.GetSet.UserName);
        }

        /// <summary>
        /// 确认付款：未付款的订单不算购买
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            if (SmsBilling.SmsBilling.IsPaid(NxOrder))
            {
                label3.Text = "购买成功，已充值" + NxCount + "条短信";
                // Disabled after success so the same paid order is not credited twice; a new order
                // enables it again.
                button2.Enabled = false;
                journal.journal._journal("短信购买成功：" + NxOrder, GetSet.GetSet.UserName);
            }
            else
            {
                label3.Text = "订单" + NxOrder + "尚未付款，购买未成功";
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void 短信购买_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, "短信购买", "  ");
            }
            catch { }
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.numericUpDown1 = new NumericUpDown();
            this.button1 = new Button();
            this.button2 = new Button();
            this.button4 = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDown1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1, label2, label3
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = Color.Transparent;
            this.label1.Location = new Point(20, 50);
            this.label1.Name = "label1";
            this.label1.Text = "购买条数：";
            this.label2.AutoSize = true;
            this.label2.BackColor = Color.Transparent;
            this.label2.Location = new Point(20, 82);
            this.label2.Name = "label2";
            this.label3.BackColor = Color.Transparent;
            this.label3.ForeColor = Color.Blue;
            this.label3.Location = new Point(20, 108);
            this.label3.Name = "label3";
            this.label3.Size = new Size(320, 36);
            // 
            // numericUpDown1
            // 
            this.numericUpDown1.Increment = 100;
            this.numericUpDown1.Location = new Point(92, 46);
            this.numericUpDown1.Maximum = 100000;
            this.numericUpDown1.Minimum = 100;
            this.numericUpDown1.Name = "numericUpDown1";
            this.numericUpDown1.Size = new Size(100, 21);
            this.numericUpDown1.TabIndex = 0;
            this.numericUpDown1.Value = 1000;
            this.numericUpDown1.ValueChanged += new EventHandler(this.numericUpDown1_ValueChanged);
            // 
            // button1
            // 
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(103, 152);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "购 买";
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button2
            // 
            this.button2.Enabled = false;
            this.button2.FlatStyle = FlatStyle.Flat;
            this.button2.Location = new Point(184, 152);
            this.button2.Name = "button2";
            this.button2.Size = new Size(75, 23);
            this.button2.TabIndex = 2;
            this.button2.Text = "确认付款";
            this.button2.Click += new EventHandler(this.button2_Click);
            // 
            // button4
            // 
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(265, 152);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 3;
            this.button4.Text = "关 闭";
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // 短信购买
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(360, 190);
            this.ControlBox = false;
            this.Controls.AddRange(new Control[] { this.label1, this.label2, this.label3, this.numericUpDown1, this.button1, this.button2,
                this.button4 });
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "短信购买";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "短信购买";
            this.Paint += new PaintEventHandler(this.短信购买_Paint);
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDown1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
