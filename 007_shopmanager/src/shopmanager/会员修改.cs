/*
 * Edits an existing member by reusing the 添加会员 form: the constructor fills its controls from the
 * passed values and locks the card number, and OnLoad selects the member's grade by name. NxSave
 * writes the form into the T_JCZL_Vip row whose XH is operateDatabase._VipXH, then copies the
 * saved values into the grid row dgvr so the list shows them without a reload.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 会员修改：会员资料中选中的会员（序号在 operateDatabase._VipXH），卡号不改（换卡用补办新卡）；保存后写回数据库，
    /// 也写回会员资料表格中的那一行。
    /// </summary>
    public class 会员修改 : 添加会员
    {
        /// <summary>
        /// Grid row that NxSave updates after a successful save.
        /// </summary>
        private DataGridViewRow NxRow;
        /// <summary>
        /// Grade name held until OnLoad can select it in comboBox1.
        /// </summary>
        private string NxMC;

        public 会员修改(string CardNO, string VipName, string MC, string CardPoint, DateTime StartDate, string TolMoney, string TolCount,
            string VipSex, string VipTel, string VipAddress, string MyRemark, DateTime brithday, DataGridViewRow dgvr)
        {
            NxRow = dgvr;
            NxTitle = "会员修改";
            this.Text = "会员修改";
            textBox1.Text = CardNO;
            textBox1.ReadOnly = true;
            textBox2.Text = VipName;
            NxMC = MC;
            textBox4.Text = CardPoint;
            dateTimePicker1.Value = StartDate;
            comboBox2.Text = VipSex;
            textBox3.Text = VipTel;
            textBox5.Text = VipAddress;
            textBox6.Text = MyRemark;
            dateTimePicker2.Value = brithday;
            label11.Text = "消费金额：" + TolMoney + "    消费次数：" + TolCount;
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // FindStringExact returns -1 when no entry matches the name, which leaves no grade
            // selected.
            comboBox1.SelectedIndex = comboBox1.FindStringExact(NxMC);
        }

        protected override bool NxSave()
        {
            if (!NxCheck(false))
            {
                return false;
            }
            // The row is reread by XH, not by card number; if it was deleted meanwhile the save
            // stops with a warning.
            string sql = "select * from T_JCZL_Vip where XH = ?";
            long XH = Convert.ToInt64(operateDatabase._VipXH);
            DataTable dt = DataBase.DataBase.SelectDataTable(sql, XH);
            if (dt.Rows.Count == 0)
            {
                MessageBox.Show("该会员已不存在", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            NxSetRow(dt.Rows[0]);
            if (!DataBase.DataBase.UpdateDataTable(sql, dt, XH))
            {
                return false;
            }
            // Only these columns and MC are copied back to the grid; TolMoney and TolCount are
            // left as they were.
            foreach (string NxColumn in new string[] { "VipName", "CardPoint", "StartDate", "VipSex", "VipTel", "VipAddress", "MyRemark", "brithday" })
            {
                NxRow.Cells[NxColumn].Value = dt.Rows[0][NxColumn];
            }
            NxRow.Cells["MC"].Value = comboBox1.Text;
            journal.journal._journal("修改会员：" + textBox1.Text + " " + textBox2.Text.Trim(), GetSet.GetSet.UserName);
            return true;
        }
    }
}
