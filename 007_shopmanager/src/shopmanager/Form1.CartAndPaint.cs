using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using Microsoft.Win32;
using System.IO;
using System.Security.Principal;
using NxGetResources;//访问系统软件配置配置详情的类 
using LoadQX;//权限加载相关的类 
using System.Resources;
using System.Net.NetworkInformation;
using shopmanager.NxFrom;
using ADODB;
using Encrypt;
namespace shopmanager
{
    public partial class Form1 : Form
    {
        public static string NxSelectVale;
        public static bool NxPaint = false;
        PrintFrom NxPrintFrom = new PrintFrom();

        #region 表格内右键菜单事件
        private void dataGridView1_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            try
            {
                // A header click gives RowIndex -1, and the catch swallows the indexer error.
                dataGridView1.Rows[e.RowIndex].Selected = true;
            }
            catch
            {

            }
        }

        private void toolStripMenuItem19_Click(object sender, EventArgs e)
        {

            if (dataGridView1.SelectedRows.Count > 0)
            {
                try
                {
                    修改 pr = new 修改(this.dataGridView1.SelectedRows[0], this.dataGridView1.SelectedRows[0].Index);
                    pr.ShowDialog();
                    pr.Dispose();
                    NxXiaoShu();
                }
                catch (Exception ove) { journal.journal._journal(ove.Message, GetSet.GetSet.UserName); }
            }
        }




        #endregion
        int selectIndex = -1;
        private void comboBox14_SelectedIndexChanged(object sender, EventArgs e)
        {
            try
            {
                switch (comboBox14.Text)
                {
                    case "不打折":
                        // Remembers the last real discount choice so the separator, custom and
                        // management entries can snap back to it.
                        selectIndex = comboBox14.SelectedIndex;
                        NxZhekou((decimal)1);
                        NxSelectVale = null;
                        try
                        {
                            // The choice is saved to NxConfig in the startup folder, overwriting
                            // it. A failed write is ignored so the discount still applies.
                            using (StreamWriter sw = new StreamWriter(System.Windows.Forms.Application.StartupPath + @"\NxConfig", false, System.Text.Encoding.UTF8))
                            {
                                sw.Write(comboBox14.Text);
                                sw.Close();
                                sw.Dispose();
                            }
                        }
                        catch { }
                        break;
                    // The separator is not a choice. Going back to the previous entry re-enters
                    // this handler and reapplies that discount; with no earlier choice it falls
                    // back to 不打折.
                    case "---------------------":
                        NxSelectVale = null;
                        if (selectIndex != -1)
                        {
                            comboBox14.SelectedIndex = selectIndex;
                        }
                        else
                        {
                            comboBox14.Text = "不打折";
                        }
                        break;
                    case "自定义折扣":
                        // The box is restored before the dialog opens, so the list never stays on
                        // this command entry.
                        if (selectIndex != -1)
                        {
                            comboBox14.SelectedIndex = selectIndex;
                        }
                        else
                        {
                            comboBox14.Text = "不打折";
                        }
                        统一折扣 nx = new 统一折扣(dataGridView1, comboBox14);
                        nx.ShowDialog();
                        nx.Dispose();
                        Userxiaoshu();
                        break;
                    case "折扣管理":
                        NxSelectVale = null;
                        if (selectIndex != -1)
                        {
                            comboBox14.SelectedIndex = selectIndex;
                        }
                        else
                        {
                            comboBox14.Text = "不打折";
                        }
                        NxZheKou zheKou = new NxZheKou();
                        zheKou.ShowDialog();
                        zheKou.Dispose();
                        operateDatabase.NxCom = comboBox14;
                        try
                        { if (File.Exists(System.Windows.Forms.Application.StartupPath + @"\NxConfig"))
                        {
                            // Here the file is rewritten only if it already exists, so this entry
                            // never creates it.
                            using (StreamWriter sw = new StreamWriter(System.Windows.Forms.Application.StartupPath + @"\NxConfig", false, System.Text.Encoding.UTF8))
                            {
                                sw.Write(comboBox14.Text);
                                sw.Close();
                                sw.Dispose();
                            }
                        }
                        }
                        catch { }
                        break;
                    default:
                        try
                        {
                            using (StreamWriter sw = new StreamWriter(System.Windows.Forms.Application.StartupPath + @"\NxConfig", false, System.Text.Encoding.UTF8))
                            {
                                sw.Write(comboBox14.Text);
                                sw.Close();
                                sw.Dispose();
                            }
                        }
                        catch { }
                        NxSelectVale = null;
                        // SelectedValue must convert to a decimal. If it does not, the outer catch
                        // leaves the old discounts in place, and the choice has already been
                        // saved.
                        NxZhekou(Convert.ToDecimal(comboBox14.SelectedValue.ToString()));
                        selectIndex = comboBox14.SelectedIndex;
                        break;
                }


            }
            catch
            { }
        }
        /// <summary>
        /// 给不同的商品设置不同的折扣
        /// </summary>
        /// <param name="nxzhekou"></param>
        private void NxZhekou(decimal nxzhekou)
        {
            // Each member item takes the member rate, times the selected list value when checkBox2
            // is ticked, so 0.9 and 0.8 give 0.72. Other items take the rate passed in. A null
            // 会员折扣 cell makes the cast throw.
            foreach (DataRow io in operateDatabase.XiaoDataTable.Rows)
            {
                if ((bool)(io["会员折扣"]) == true)
                {
                    if (checkBox2.Checked == true)
                    {
                        io["折扣"] = (Convert.ToDecimal(GetSet.GetSet._VIpAigo) * Convert.ToDecimal(comboBox14.SelectedValue.ToString()));
                    }
                    else
                    {
                        io["折扣"] = GetSet.GetSet._VIpAigo;
                    }

                }
                else
                {
                    io["折扣"] = nxzhekou;
                }
            }
            xiaoshu();
        }
        #region textBox75_TextChanged 应付金额 单独的现金支付后应补金额

        private void textBox75_TextChanged(object sender, EventArgs e)
        {
            // Amount still to pay is textBox75 plus textBox21, with a blank box counting as zero:
            // 120 and 30.5 give 150.5.
            if (this.textBox75.Text.Trim() == "" && this.textBox21.Text.Trim() == "")
            {
                this.textBox74.Text = "0";
            }
            else if (this.textBox75.Text.Trim() == "")
            {
                this.textBox74.Text = this.textBox21.Text;
            }
            else if (this.textBox21.Text.Trim() == "")
            {
                this.textBox74.Text = this.textBox75.Text;
            }
            else
            {
                decimal nxA, nxB;
                if (decimal.TryParse(this.textBox75.Text, out nxA) && decimal.TryParse(this.textBox21.Text, out nxB))
                {
                    this.textBox74.Text = (nxA + nxB).ToString();
                }
            }
        }

        #endregion


        #region Form1_Paint 设置创建边框  创建圆角

        private void Form1_Paint(object sender, PaintEventArgs e)
        {
            try
            {
                this.BackColor = NxPrintFrom.NxPrint(this, e.Graphics, GetSet.GetSet.NxTop, (Bitmap)GetSet.GetSet.NxBackGrongImg, GetSet.GetSet.NxMainBorderStype, new System.Drawing.Point(200, 200), GetSet.GetSet.LogoImg, GetSet.GetSet.Software,GetSet.GetSet._Title);
            }
            catch
            {
            }
            // Resize sets this flag and a paint clears it.
            if (NxPaint)
            {
                NxPaint = false;
            }

        }

        #endregion


        private void Form1_Resize_1(object sender, EventArgs e)
        {
            NxPaint = true;
        }
        private void toolStripMenuItem20_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("你确定要移除该商品吗！", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
            if (result == DialogResult.OK)
            {
                try
                {
                    foreach (DataGridViewRow nx in this.dataGridView1.SelectedRows)
                    {
                        // The line is taken out of the cart table the grid is bound to (Mono's grid would drop only its own row).
                        operateDatabase.XiaoDataTable.Rows.Remove(((DataRowView)nx.DataBoundItem).Row);
                        // Totals are recomputed after each removed row.
                        xiaoshu();
                    }
                }
                catch { }
            }
        }

        private void toolStripMenuItem25_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("你确定要清空所有商品吗！", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
            if (result == DialogResult.OK)
            {
                try
                {
                    operateDatabase.XiaoDataTable.Rows.Clear();
                    // The grid is bound again to the emptied table before the totals are
                    // recomputed.
                    this.dataGridView1.DataSource = operateDatabase.XiaoDataTable;
                    xiaoshu();
                }
                catch (Exception nx)
                {
                    MessageBox.Show(nx.Message);
                }
            }


        }

        private void label2_TextChanged(object sender, EventArgs e)
        {
            // A label showing only the bare prefix means no member is loaded, so the member option
            // is cleared and locked.
            if (label2.Text.Trim() == "姓名：")
            {
                checkBox2.Checked = false;
                checkBox2.Enabled = false;
            }
            else
            {
                checkBox2.Enabled = true;
            }
        }

        private void checkBox2_CheckedChanged(object sender, EventArgs e)
        {
            if (checkBox2.Checked == true)
            {
                foreach (DataGridViewRow io in this.dataGridView1.Rows)
                {
                    if ((bool)(io.Cells["会员折扣"].Value) == true)
                    {
                        // Ticked: member rows get the list value times the member rate. Unticked:
                        // member rows get the member rate alone and the rest get the list value.
                        io.Cells["折扣"].Value = (Convert.ToDecimal(comboBox14.SelectedValue.ToString()) * Convert.ToDecimal(GetSet.GetSet._VIpAigo)).ToString();
                    }
                }
            }
            else
            {
                foreach (DataGridViewRow io in this.dataGridView1.Rows)
                {
                    if ((bool)(io.Cells["会员折扣"].Value) == true)
                    {
                        io.Cells["折扣"].Value = GetSet.GetSet._VIpAigo;
                    }
                    else
                    {
                        io.Cells["折扣"].Value = comboBox14.SelectedValue.ToString();
                    }
                }
            }
            setshuju1();
        }
    }
}
