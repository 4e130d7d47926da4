/*
 * A borderless dialog that adds or renames one name value (column MC) in one of four lookup
 * tables, chosen by the NxManager and NxDataType pair given to the constructor. The constructor
 * keeps the caller's grid and, when editing, the grid row; that row's second cell prefills the
 * text box. Load sets the title and label text from the same pair, and Paint draws the custom
 * frame with that title through PrintFrom. Confirm builds one SQL statement, rejects duplicate
 * names on add, runs it, and then either updates the edited row and closes, or reloads the table
 * into the caller's grid so another name can be entered.
 */
using System;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using DataBase;

namespace shopmanager.NxFrom
{
    public class NxData : Form
    {
        /// <summary>
        /// Selects the table: NxDW, NxCL, NxCM or NxGG map to T_DanWei, T_Color, T_ChiCun and
        /// T_GuiGe in both Load and Confirm.
        /// </summary>
        private NxManager NxManang;
        private NxDataType dataType;
        /// <summary>
        /// The row being edited, or null; Confirm uses cell 0 as the ID and cell 1 as the name.
        /// </summary>
        private DataGridViewRow dvgr;
        /// <summary>
        /// The caller's grid; it is rebound to the full table after each insert made with no row.
        /// </summary>
        private DataGridView DVG;
        private System.ComponentModel.IContainer components;
        private Button button1;
        private Button button4;
        private TextBox textBox1;
        private Label label1;
        private PrintFrom NxPrintFrom = new PrintFrom();
        /// <summary>
        /// Empty until Load sets it, so any Paint before Load draws no title.
        /// </summary>
        private string strTitle = "";
        public NxData(NxManager NxManang, NxDataType dataType, DataGridViewRow dvgr, DataGridView DVG)
        {
            InitializeComponent();
            NxPrintFrom.SetMessage(this, false, GetSet.GetSet.NxPiFuFileName);
            // Double buffering with all painting in WM_PAINT lets the custom background draw
            // without flicker.
            this.SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            NxTreeView.NxImageButton(this);
            this.NxManang = NxManang; this.dataType = dataType; this.dvgr = dvgr; this.DVG = DVG;
            if (this.dvgr != null)
            {
                this.textBox1.Text = this.dvgr.Cells[1].Value.ToString();
            }
        }

        private void NxData_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                // Any exception while drawing is swallowed, so a failed draw leaves the previous
                // back colour in place.
                this.BackColor = NxPrintFrom.Print(sender, e.Graphics, (Bitmap)GetSet.GetSet.BackGrongImg, GetSet.GetSet.NxBorderStype, new Point(100, 100), GetSet.GetSet.LogoImg, strTitle, "  ");
            }
            catch { }
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // Whitespace-only input counts as empty, because the text is trimmed first.
            if (this.textBox1.Text.Trim() == "")
            {
                MessageBox.Show("不能为空", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            StringBuilder sbInsert = new StringBuilder();
            StringBuilder sbBast = new StringBuilder();
            // Single quotes are doubled for the SQL literal, so a name typed as O'Neil is sent as
            // O''Neil.
            string strName = textBox1.Text.Trim().Replace("'", "''");

            #region 单位
            // Only add branches check for an existing equal name and fill sbBast with the reload
            // query; edit branches run the update without a duplicate check. If no pair matches,
            // sbInsert stays empty.
            if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxDW)
            {
                sbInsert.AppendFormat("INSERT INTO T_DanWei (MC)VALUES('{0}')", strName);
                sbBast.Append("select * from T_DanWei");
                // The check reuses the escaped name, so it compares against the stored text
                // exactly as the insert would write it.
                if (DataBase.DataBase.SelectDataTable("select top 1 * from T_DanWei where MC='" + strName + "' ").Rows.Count > 0)
                {
                    MessageBox.Show("存在相同数据", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxDW)
            {
                sbInsert.AppendFormat("update T_DanWei set MC ='{0}' where ID={1}", strName, dvgr.Cells[0].Value.ToString());
            }
            #endregion
            #region 颜色
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxCL)
            {
                sbInsert.AppendFormat("INSERT INTO T_Color (MC)VALUES('{0}')", strName);
                sbBast.Append("select * from T_Color");
                if (DataBase.DataBase.SelectDataTable("select top 1 * from T_Color where MC='" + strName + "' ").Rows.Count > 0)
                {
                    MessageBox.Show("存在相同数据", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxCL)
            {
                sbInsert.AppendFormat("update T_Color set MC ='{0}' where ID={1}", strName, dvgr.Cells[0].Value.ToString());
            }
            #endregion
            #region 尺码
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxCM)
            {
                sbInsert.AppendFormat("INSERT INTO T_ChiCun (MC)VALUES('{0}')", strName);
                sbBast.Append("select * from T_ChiCun");
                if (DataBase.DataBase.SelectDataTable("select top 1 * from T_ChiCun where MC='" + strName + "' ").Rows.Count > 0)
                {
                    MessageBox.Show("存在相同数据", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxCM)
            {
                sbInsert.AppendFormat("update T_ChiCun set MC ='{0}' where ID={1}", strName, dvgr.Cells[0].Value.ToString());
            }
            #endregion
            #region 规格
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxGG)
            {
                sbInsert.AppendFormat("INSERT INTO T_GuiGe  (MC)VALUES('{0}')", strName);
                sbBast.Append("select * from T_GuiGe");
                if (DataBase.DataBase.SelectDataTable("select top 1 * from T_GuiGe where MC='" + strName + "' ").Rows.Count > 0)
                {
                    MessageBox.Show("存在相同数据", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxGG)
            {
                sbInsert.AppendFormat("update T_GuiGe set MC ='{0}' where ID={1}", strName, dvgr.Cells[0].Value.ToString());
            }
            #endregion
            // The path taken after the statement runs depends on whether a row was passed, not on
            // dataType.
            if (dvgr != null)
            {
                DataBase.DataBase.execnonsql(sbInsert.ToString());
                // The grid cell gets the trimmed, unescaped text, so it shows O'Neil while the
                // database was sent O''Neil.
                this.dvgr.Cells[1].Value = this.textBox1.Text.Trim();
                this.Close();
            }
            else
            {
                DataBase.DataBase.execnonsql(sbInsert.ToString());
                // Replacing DataSource with a fresh select shows the new row with its
                // database-assigned ID, which the grid could not know otherwise.
                this.DVG.DataSource = DataBase.DataBase.SelectDataTable(sbBast.ToString());
                // Clearing and refocusing the box leaves the dialog open for the next entry,
                // unlike the edit path, which closes.
                this.textBox1.Text = "";
                this.textBox1.Focus();
            }
        }

        private void NxData_Load(object sender, EventArgs e)
        {
            if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxDW)
            {
                this.strTitle = "计量单位添加";
                this.label1.Text = "单位添加：";
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxDW)
            {
                this.strTitle = "计量单位修改";
                this.label1.Text = "单位修改：";
            }
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxCL)
            {
                this.strTitle = "颜色添加";
                this.label1.Text = "添加颜色：";
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxCL)
            {
                this.strTitle = "颜色修改";
                this.label1.Text = "修改颜色：";
            }
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxCM)
            {
                this.strTitle = "尺码添加";
                this.label1.Text = "添加尺码：";
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxCM)
            {
                this.strTitle = "尺码修改";
                this.label1.Text = "修改尺码：";
            }
            else if (dataType == NxDataType.NxAdd && NxManang == NxManager.NxGG)
            {
                this.strTitle = "规格添加";
                this.label1.Text = "添加规格：";
            }
            else if (dataType == NxDataType.NxEdit && NxManang == NxManager.NxGG)
            {
                this.strTitle = "规格修改";
                this.label1.Text = "修改规格：";
            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Deletes one row by ID from the named table; both arguments are joined into the statement
        /// text exactly as given.
        /// </summary>
        public static void NxDele(string TableName, string ID)
        {
            DataBase.DataBase.execnonsql("DELETE FROM " + TableName + " where id =" + ID);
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
        /// With ControlBox off and no border, Cancel is the only on-form way to close, and
        /// AcceptButton makes Enter run Confirm.
        /// </summary>
        private void InitializeComponent()
        {
            this.button1 = new Button();
            this.button4 = new Button();
            this.textBox1 = new TextBox();
            this.label1 = new Label();
            this.SuspendLayout();
            // 
            // button1
            // 
            this.button1.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.button1.FlatStyle = FlatStyle.Flat;
            this.button1.Location = new Point(87, 104);
            this.button1.Name = "button1";
            this.button1.Size = new Size(75, 23);
            this.button1.TabIndex = 1;
            this.button1.Text = "确 定";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new EventHandler(this.button1_Click);
            // 
            // button4
            // 
            this.button4.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.button4.FlatStyle = FlatStyle.Flat;
            this.button4.Location = new Point(168, 104);
            this.button4.Name = "button4";
            this.button4.Size = new Size(75, 23);
            this.button4.TabIndex = 2;
            this.button4.Text = "取 消";
            this.button4.UseVisualStyleBackColor = true;
            this.button4.Click += new EventHandler(this.button4_Click);
            // 
            // textBox1
            // 
            this.textBox1.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.textBox1.Location = new Point(84, 64);
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new Size(163, 21);
            this.textBox1.TabIndex = 0;
            // 
            // label1
            // 
            this.label1.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.label1.AutoSize = true;
            this.label1.Location = new Point(17, 68);
            this.label1.Name = "label1";
            this.label1.Size = new Size(65, 12);
            this.label1.TabIndex = 7;
            this.label1.Text = "新建名称：";
            // 
            // NxData
            // 
            this.AcceptButton = this.button1;
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(255, 135);
            this.ControlBox = false;
            this.Controls.Add(this.textBox1);
            this.Controls.Add(this.button4);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.label1);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "NxData";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "NxColor";
            this.Load += new EventHandler(this.NxData_Load);
            this.Paint += new PaintEventHandler(this.NxData_Paint);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
