/*
 * Runs the main form's query and report screens: stock movements, members, gift records, sales
 * ranking, returns ranking, member spending, salesperson performance, and daily, monthly and
 * yearly sales totals. Most handlers first set a date range. Some copy two date pickers into
 * operateDatabase.FristTime and NextTime, and others pass a SelectDate preset to operateDatabase.
 * The handler then binds the returned DataTable to a grid and sums chosen columns into text boxes.
 * The fields kuncunyidongid and giftQueryMode record whether the last load used the picker range
 * (0) or a combo-box preset (non-zero), so a refresh after an add or delete repeats the same kind
 * of query. SumByGood, workyeji and Vipdt regroup raw rows into form-level tables that are cleared
 * and refilled on each call.
 */
namespace shopmanager
{
	using System;
	using System.Collections;
	using System.Data;
	using System.Drawing;
	using System.Windows.Forms;
	using DataBase;
	using GetSet;

	public partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Deletes the selected stock-movement rows after a confirmation whose default button is
		/// Cancel. Each row goes to operateDatabase.DeleteYD. A row that deletes is removed from
		/// the grid, and a row that fails is counted in i. The grid is reloaded only when no row
		/// failed. After any failure the remaining rows stay on screen and the message reports how
		/// many failed.
		/// </summary>
		private void button56_Click(object sender, System.EventArgs e)//删除
		{
			if (System.Windows.Forms.MessageBox.Show("你确定要删除吗？\n一旦删除不可恢复数据！", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.OK)
			{
				if (this.dataGridView9.SelectedRows.Count > 0)
				{
					// Deleting is refused while a goods record with the GoodID of any selected row
					// still exists, so the goods record must be removed first. Quotes are doubled
					// to keep the SQL literal intact.
					foreach (System.Windows.Forms.DataGridViewRow selected in this.dataGridView9.SelectedRows)
						if (DataBase.SelectDataTable(String.Concat(new string[] {
							"select top 1 * from T_JCZL_Goods where GoodID='",
							selected.Cells[this.dataGridViewTextBoxColumn54.Index].Value.ToString().Replace("'", "''"),
							"'"
						})).Rows.Count > 0)
						{
							System.Windows.Forms.MessageBox.Show("请先删除商品资料","提示",MessageBoxButtons.OK,MessageBoxIcon.Warning);
							return;
						}
					// Counts rows that DeleteYD reported as not deleted. For example, three
					// selected rows with one failure end with i = 1, and the message says 1 row.
					int i = 0;
					foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView9.SelectedRows)
					{
						if (operateDatabase.DeleteYD(row))
						{
							this.dataGridView9.Rows.Remove(row);
							continue;
						}
						i++;
					}
					if (i == 0)
					{
						// Reloads using the last query kind: 0 reruns the picker range and text
						// filter, and any other value reruns the comboBox7 preset.
						this.kuncunyidong(this.kuncunyidongid);
						System.Windows.Forms.MessageBox.Show("删除成功", "提示", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
						journal.journal._journal("删除了库存异动", GetSet.UserName);
						return;
					}
					System.Windows.Forms.MessageBox.Show("删除失败累计" + i + "行", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				}
			}
		}
		private void dataGridView9_CellClick( object sender, System.Windows.Forms.DataGridViewCellEventArgs e )
		{
			try
			{
				// A header click gives RowIndex -1 and the indexer throws, as does a null GoodID
				// cell. The exception is logged and GoodId keeps its previous value.
				this.GoodId = this.dataGridView9.Rows[e.RowIndex].Cells["GoodID"].Value.ToString();
			}
			catch ( System.Exception ex )
			{
				journal.journal._journal( ex.Message, GetSet.UserName );
			}
		}

		/// <summary>
		/// Loads the stock-movement grid. With i equal to 0 it queries the range from
		/// dateTimePicker9 to dateTimePicker8, filtered by the trimmed textBox26 text, and computes
		/// the totals itself. With any other i, comboBox7's text picks a SelectDate preset and
		/// loakuncunyidong binds the rows and fills the same two total boxes.
		/// </summary>
		private void kuncunyidong( int i)
		{
		    if (i == 0)
		    {
		        this.dataGridView9.DataSource = operateDatabase.GetKunCunYD(this.dateTimePicker9.Value, this.dateTimePicker8.Value, this.textBox26.Text.Trim());
		        decimal d = 0.0M;
		        decimal d1 = 0.0M;
		        foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView9.Rows)
		        {
		            try
		            {
		                // A row turns red when its SL text contains a minus sign, which marks a
		                // negative quantity. A null cell throws here, and the empty catch skips
		                // the colouring for that row.
		                if (row.Cells["SL"].Value.ToString().IndexOf("-") != -1)
		                {
		                    row.DefaultCellStyle.ForeColor = System.Drawing.Color.Red;
		                }
		            }
		            catch
		            {
		            }
		            // Each total has its own try, so a cell that fails to convert is skipped
		            // without affecting the other column. For example, SL values 5, -2 and an
		            // empty string give textBox72 = 3.
		            try
		            {
		                d += Convert.ToDecimal(row.Cells["dataGridViewTextBoxColumn62"].Value);
		            }
		            catch
		            {
		            }
		            try
		            {
		                d1 += Convert.ToDecimal(row.Cells["SL"].Value);
		            }
		            catch
		            {
		            }
		        }
		        this.textBox73.Text = d.ToString();
		        this.textBox72.Text = d1.ToString();
		    }
		    else
		    {
		        // Any text that matches none of the six labels falls to the default branch and
		        // loads today's movements.
		        switch (this.comboBox7.Text)
		        {
		            case "显示当天":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.today));
		                break;
		            case "显示昨天":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.yesterday));
		                break;
		            case "显示当月":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.thismonth));
		                break;
		            case "显示上月":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.lastMouth));
		                break;
		            case "显示当年":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.thisyear));
		                break;
		            case "显示全部":
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.allDate));
		                break;
		            default:
		                this.loakuncunyidong(operateDatabase.SetKuCunYD(SelectDate.today));
		                break;
		        }
		    }
		}

		private void comboBox7_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Any non-zero value selects the preset branch. Storing 5 makes reloads after a delete
			// keep using comboBox7.
			this.kuncunyidongid = 5;
			this.kuncunyidong(this.kuncunyidongid);
		}

		/// <summary>
		/// Binds dtl and sums the third and fourth cells, by position, into textBox73 and
		/// textBox72. Both sums share one try. A row whose third cell fails to convert adds to
		/// neither total, while a row whose fourth cell fails still adds its third.
		/// </summary>
		private void loakuncunyidong( System.Data.DataTable dtl)
		{
		    this.dataGridView9.DataSource = dtl;
		    decimal d = 0.0M;
		    decimal d2 = 0.0M;
		    foreach (System.Windows.Forms.DataGridViewRow row2 in this.dataGridView9.Rows)
		    {
		        try
		        {
		            d += Convert.ToDecimal(row2.Cells[2].Value);
		            d2 += Convert.ToDecimal(row2.Cells[3].Value);
		        }
		        catch
		        {
		        }
		        try
		        {
		            if (row2.Cells["SL"].Value.ToString().IndexOf("-") != -1)
		            {
		                row2.DefaultCellStyle.ForeColor = System.Drawing.Color.Red;
		            }
		        }
		        catch
		        {
		        }
		    }
		    this.textBox73.Text = d.ToString();
		    this.textBox72.Text = d2.ToString();
		}

		private void button51_Click(object sender, System.EventArgs e)
		{
			// 0 selects the picker-range branch of kuncunyidong, and later delete refreshes reuse
			// that choice.
			this.kuncunyidongid = 0;
			this.kuncunyidong(this.kuncunyidongid);
		}
		//add
		private void button1_Click(object sender, System.EventArgs e)
		{
			// Opens the add-member dialog modally. After it closes, the member list is reloaded
			// with the textBox18 filter, whatever the dialog returned.
			添加会员 form = new 添加会员();
			form.ShowDialog();
			form.Dispose();
			this.vipSet();
		}   //修改按钮
		private void button2_Click(object sender, System.EventArgs e)
		{
			try
			{
				if (this.vipViewDataGridView.SelectedRows.Count > 0)
				{
					// operateDatabase._VipXH is set from the Column4 cell before the edit dialog
					// opens. The other cells of the first selected row go to the dialog's
					// constructor. A null cell or an unparsable StartDate or brithday throws, the
					// empty catch swallows it, and no dialog appears.
					operateDatabase._VipXH = this.vipViewDataGridView.SelectedRows[0].Cells[this.Column4.Index].Value.ToString();
					会员修改 form = new 会员修改(this.vipViewDataGridView.SelectedRows[0].Cells["CardNO"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["VipName"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["MC"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["CardPoint"].Value.ToString(), Convert.ToDateTime(this.vipViewDataGridView.SelectedRows[0].Cells["StartDate"].Value.ToString()), this.vipViewDataGridView.SelectedRows[0].Cells["TolMoney"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["TolCount"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["VipSex"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["VipTel"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["VipAddress"].Value.ToString(), this.vipViewDataGridView.SelectedRows[0].Cells["MyRemark"].Value.ToString(), Convert.ToDateTime(this.vipViewDataGridView.SelectedRows[0].Cells["brithday"].Value), this.vipViewDataGridView.SelectedRows[0]);
					form.ShowDialog();
					form.Dispose();
				}
			}
			catch
			{
			}
		}
		private void vipViewDataGridView_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				// Stores the clicked row index for button19's delete check. A header click stores
				// -1, which that check rejects.
				this.selectVIPIndex = e.RowIndex;
			}
			catch (System.Exception _Exception)
			{
				journal.journal._journal(_Exception.Message, GetSet.UserName);
				this.selectVIPIndex = -5;
			}
		}
		private void button19_Click(object sender, System.EventArgs e)
		{
		    // Only a non-negative index is used. A header click gives -1 and is ignored.
		    // The selected row is deleted, and nothing once the list holds none.
		    if (this.selectVIPIndex >= 0 && this.vipViewDataGridView.SelectedRows.Count > 0)
		    {
		        if (System.Windows.Forms.MessageBox.Show("一旦删除不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) == DialogResult.OK)
		        {
		            // The member key is read from the Column4 cell of the first selected row and
		            // passed to operateDatabase.DeleteT_T_kc_KCYD. The grid is then rebound with
		            // the textBox18 filter, the deletion is logged, and vipSet rebinds it once
		            // more with the same filter.
		            operateDatabase.DeleteT_T_kc_KCYD(this.vipViewDataGridView.SelectedRows[0].Cells["Column4"].Value.ToString());
		            this.vipViewDataGridView.DataSource = operateDatabase.GetVipTable(this.textBox18.Text.Trim());
		            journal.journal._journal("删除了会员资料", GetSet.UserName);
		            this.vipSet();
		        }
		    }
		}
		private void button22_Click(object sender, System.EventArgs e)
		{
		    // Opens the replacement-card dialog modally and rebinds the member list with the
		    // textBox18 filter once it closes.
		    补办新卡 form = new 补办新卡();
		    form.ShowDialog();
		    form.Dispose();
		    this.vipViewDataGridView.DataSource = operateDatabase.GetVipTable(this.textBox18.Text.Trim());
		}
		private void button34_Click(object sender, System.EventArgs e)
		{
			this.vipSet();
		}
		private void vipSet()
		{
			// Shared member-list loader. The trimmed textBox18 text is the only filter passed to
			// GetVipTable.
			this.vipViewDataGridView.DataSource = operateDatabase.GetVipTable(this.textBox18.Text.Trim());
		}
		private void button33_Click(object sender, System.EventArgs e)
		{
			添加赠送礼品 form = new 添加赠送礼品();
			form.ShowDialog();
			form.Dispose();
			// Refreshes with the current giftQueryMode, so the list keeps its picker-range or
			// preset view after a gift is added.
			this.zengsong(this.giftQueryMode);
		}
		private void comboBox4_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// 5 selects the comboBox4 preset path, and later refreshes in zengsong reuse this.giftQueryMode.
			this.giftQueryMode = 5;
			this.zengsong(this.giftQueryMode);
		}
		private void dataGridView6_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
			    // Stores the clicked gift row's key in deleteVip, which button32 later deletes,
			    // and loads that record's detail lines into dataGridView5. A header click throws,
			    // is logged, and leaves deleteVip and the detail grid as they were.
			    this.deleteVip = this.dataGridView6.Rows[e.RowIndex].Cells[this.dataGridViewTextBoxColumn25.Index].Value.ToString();
			    this.dataGridView5.DataSource = operateDatabase.SetVipXXCosd(this.deleteVip);
			    int num = 0;
			    decimal d = 0.0M;
			    decimal d2 = 0.0M;
			    foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView5.Rows)
			    {
			        try
			        {
			            num++;
			            // Cell 5 is summed into textBox12 and cell 3 into textBox14. Both
			            // conversions share one try, so a row whose cell 5 fails adds nothing to
			            // either total.
			            d += Convert.ToDecimal(row.Cells[5].Value);
			            d2 += Convert.ToDecimal(row.Cells[3].Value);
			        }
			        catch
			        {
			        }
			    }
			    this.textBox14.Text = d2.ToString();
			    this.textBox12.Text = d.ToString();
			}
			catch ( System.Exception ex )
			{
				journal.journal._journal(ex.Message, GetSet.UserName);
			}
		}

		/// <summary>
		/// Loads gift records into dataGridView6, then writes the row count to textBox16 and the
		/// sum of the fourth cell to textBox15. With i equal to 0 it uses the range from
		/// dateTimePicker5 to dateTimePicker4 and the untrimmed textBox17 text. Any other i uses
		/// comboBox4's text. The outer catch swallows every exception, leaving the grid and boxes
		/// as far as they got.
		/// </summary>
		private void zengsong( int i )
		{
		    try
		    {
		        if (i == 0)
		        {
		            this.dataGridView6.DataSource = ( operateDatabase.GetVipSelect(this.dateTimePicker5.Value,this.dateTimePicker4.Value,this.textBox17.Text));
		            int num = 0;
		            decimal d = 0.0M;
		            foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView6.Rows)
		            {
		                try
		                {
		                    // num is incremented before the conversion, so rows whose amount fails
		                    // still count. For example, amounts 10, 20 and an empty string give a
		                    // count of 3 and a total of 30.
		                    num++;
		                    d += Convert.ToDecimal(row.Cells[3].Value);
		                }
		                catch
		                {
		                }
		            }
		            this.textBox16.Text = num.ToString();
		            this.textBox15.Text = d.ToString();
		        }
		        else
		        {
		            // There is no default branch here. Text matching none of the six labels leaves
		            // the previous DataSource bound, and the count and sum below are recomputed
		            // from it.
		            switch (this.comboBox4.Text)
		            {
		                case "查询当天":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.today);
		                    break;
		                case "查询昨天":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.yesterday);
		                    break;
		                case "查询当月":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.thismonth);
		                    break;
		                case "查询上月":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.lastMouth);
		                    break;
		                case "查询今年":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.thisyear);
		                    break;
		                case "查询所有":
		                    this.dataGridView6.DataSource = operateDatabase.SetVipSelect(SelectDate.allDate);
		                    break;
		            }
		            int num2 = 0;
		            decimal d2 = 0.0M;
		            foreach (System.Windows.Forms.DataGridViewRow row2 in this.dataGridView6.Rows)
		            {
		                try
		                {
		                    num2++;
		                    d2 += Convert.ToDecimal(row2.Cells[3].Value);
		                }
		                catch
		                {
		                }
		            }
		            this.textBox16.Text = num2.ToString();
		            this.textBox15.Text = d2.ToString();
		        }
		    }
		    catch
		    {
		    }
		}
		private void button28_Click(object sender, System.EventArgs e)
		{
			// 0 selects the picker-range branch, and later add and delete refreshes reuse it.
			this.giftQueryMode = 0;
			this.zengsong(this.giftQueryMode);
		}
		private void button32_Click(object sender, System.EventArgs e)
		{
			// Deletes the gift record whose key the last dataGridView6 click stored. deleteVip
			// keeps that value afterwards. The list is then refreshed in the current mode, and the
			// detail grid is unbound because its record is gone.
			if ((System.Windows.Forms.MessageBox.Show("你确定要删除，一旦删除将不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)) == DialogResult.OK)
			{
				operateDatabase.DeleteVip(this.deleteVip);
				this.zengsong(this.giftQueryMode);
				this.dataGridView5.DataSource = null;
				journal.journal._journal("删除了商品赠送", GetSet.UserName);
			}
		}
		private void comboBox8_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Sales ranking. The chosen preset, or today as the fallback, is handed to
			// operateDatabase.GetDateTime before GetXiaoFeiPaiHang runs with an empty key, 2 and
			// the tree combo's NxTV. The raw rows are kept in NxXiaoPDt and grouped per good by
			// SumByGood.
			switch (this.comboBox8.Text)
			{
				case "显示当天":
					operateDatabase.GetDateTime(SelectDate.today);
					break;
				case "显示昨天":
					operateDatabase.GetDateTime(SelectDate.yesterday);
					break;
				case "显示当月":
					operateDatabase.GetDateTime(SelectDate.thismonth);
					break;
				case "显示上月":
					operateDatabase.GetDateTime(SelectDate.lastMouth);
					break;
				case "显示当年":
					operateDatabase.GetDateTime(SelectDate.thisyear);
					break;
				case "显示全部":
					operateDatabase.GetDateTime(SelectDate.allDate);
					break;
				default:
					operateDatabase.GetDateTime(SelectDate.today);
					break;
			}
			this.NxXiaoPDt = operateDatabase.GetXiaoFeiPaiHang("", 2, this.treeComboBox1.NxTV);
			this.dataGridView22.DataSource = this.SumByGood(this.NxXiaoPDt);
		}
		/// <summary>
		/// Groups sale rows by GoodID into the form-level newdt. Its rows are cleared on every
		/// call, but its columns are built only on the first call, so the same table instance is
		/// returned and bound each time. The first pass collects distinct GoodIDs in first-seen
		/// order. The second pass selects each ID's rows and adds one summary row. Totals go to
		/// textBox31 (quantity), textBox29 (source rows), textBox30 (sales) and textBox78 (gross
		/// profit).
		/// </summary>
		private System.Data.DataTable SumByGood( System.Data.DataTable dt)
		{
			this.newdt.Rows.Clear();
			ArrayList list = new ArrayList();
			foreach (System.Data.DataRow row in dt.Rows)
			{
				if (!list.Contains(row["GoodID"].ToString()))
				{
					list.Add(row["GoodID"].ToString());
				}
			}
			if (this.newdt.Columns.Count == 0)
			{
				this.newdt.Columns.Clear();
				this.newdt.Columns.Add("GoodID");
				this.newdt.Columns.Add("GoodName");
				this.newdt.Columns.Add("MyRemark");
				this.newdt.Columns.Add("Sl");
				this.newdt.Columns.Add(new System.Data.DataColumn("OutPrice", typeof(decimal)));
				this.newdt.Columns.Add(new System.Data.DataColumn("myPrice", typeof(decimal)));
				this.newdt.Columns.Add(new System.Data.DataColumn("InPrice", typeof(decimal)));
				this.newdt.Columns.Add(new System.Data.DataColumn("ChenBen", typeof(decimal)));
				this.newdt.Columns.Add("GoodLB");
				this.newdt.Columns.Add("MC");
				this.newdt.Columns.Add("OpDate");
				this.newdt.Columns.Add("YWY");
				this.newdt.Columns.Add(new System.Data.DataColumn("MaoLiRun", typeof(decimal)));
				this.newdt.Columns.Add("MaoLiLu");
				this.newdt.Columns.Add("M_ID");
			}
			decimal num = 0M;
			decimal num3 = 0M;
			decimal num4 = 0M;
			decimal num5 = 0M;
			decimal num6 = 0M;
			decimal num7 = 0M;
			string str = null;
			string str2 = null;
			string str3 = null;
			string str4 = null;
			string str5 = null;
			string str6 = null;
			string str7 = null;
			string str8 = null;
			decimal num8 = 0M;
			decimal num9 = 0M; int num10 = 0;
			decimal num11 = 0M;
			decimal num12 = 0M;
			foreach (string str9 in list)
			{
				// Per-good values are reset for each ID. Sl and myPrice are summed over the good's
				// rows, while the text fields, InPrice and OutPrice keep the last matching row's
				// value.
				num = 0M;
				num3 = 0M;
				num4 = 0M;
				num5 = 0M;
				num6 = 0M;
				num7 = 0M;
				str = null;
				str2 = null;
				str3 = null;
				str4 = null;
				str5 = null;
				str6 = null;
				str7 = null;
				str8 = null;
				// Quotes are doubled so an ID containing an apostrophe stays a valid
				// DataTable.Select filter literal.
				foreach (System.Data.DataRow row2 in dt.Select("GoodID='" + str9.Replace("'", "''") + "'"))
				{
					// num10 is never reset per good, so it ends as the number of source rows
					// across all goods.
					num10++;
					str8 = row2["YWY"].ToString();
					str7 = row2["OpDate"].ToString();
					str5 = row2["GoodLB"].ToString();
					str4 = row2["MyRemark"].ToString();
					str = row2["GoodID"].ToString();
					str6 = row2["M_ID"].ToString();
					str2 = row2["GoodName"].ToString();
					str3 = row2["MC"].ToString();
					try
					{
						num += Convert.ToDecimal(row2["Sl"]);
					}
					catch
					{
					}
					try
					{
						Convert.ToDecimal(row2["KCSL"]);
					}
					catch
					{
					}
					try
					{
						// The ChenBen read here is replaced after the loop by summed quantity
						// times InPrice.
						num5 = Convert.ToDecimal(row2["ChenBen"]);
					}
					catch
					{
					}
					try
					{
						num6 += Convert.ToDecimal(row2["myPrice"]);
					}
					catch
					{
					}
					try
					{
						num3 = Convert.ToDecimal(row2["InPrice"]);
					}
					catch
					{
					}
					try
					{
						num4 = Convert.ToDecimal(row2["OutPrice"]);
					}
					catch
					{
					}
				}
				// Cost is the summed quantity times the last InPrice, and profit is the summed
				// myPrice minus cost. Both are rounded to GetSet._XSW decimal places. For example,
				// Sl 3, InPrice 2 and a myPrice total of 10 give ChenBen 6 and MaoLiRun 4.
				num5 = Math.Round((decimal)(num * num3), Convert.ToInt32(GetSet._XSW));
				num7 = Math.Round((decimal)(num6 - num5), Convert.ToInt32(GetSet._XSW));
				// The margin percentage is profit over sales times 100, rounded to a whole number,
				// so 4 / 10 gives 40%. Zero sales gives 0% and avoids dividing by zero.
				if (num6 != 0)
				{
					num9 = Math.Round((decimal)((num7 / num6) * 100M), 0);
				}
				else
				{
					num9 = 0;
				}
				System.Data.DataRow row = this.newdt.NewRow();
				row["GoodID"] = str;
				row["GoodName"] = str2;
				row["MyRemark"] = str4;
				row["Sl"] = num;
				row["OutPrice"] = num4;
				row["myPrice"] = num6;
				row["InPrice"] = num3;
				row["ChenBen"] = num5;
				row["GoodLB"] = str5;
				row["MC"] = str3;
				row["OpDate"] = str7;
				row["YWY"] = str8;
				row["MaoLiRun"] = num7;
				row["MaoLiLu"] = num9 + "%";
				row["M_ID"] = str6;
				this.newdt.Rows.Add(row);
				num11 += num;
				num8 += num6;
				num12 += num7;
				num = 0M;
				num6 = 0M;
			}
			this.textBox31.Text = num11.ToString();
			this.textBox29.Text = num10.ToString();
			this.textBox30.Text = num8.ToString();
			this.textBox78.Text = num12.ToString();
			return this.newdt;
		}
		private void comboBox3_SelectedIndexChanged(object sender, System.EventArgs e)
		{
		    // Returns ranking for a preset. GetDateTime receives the preset, or today as the
		    // fallback, before GetTuiHuoPaiHang runs with an empty key. The totals are row count,
		    // quantity and amount.
		    switch (this.comboBox3.Text)
		    {
		        case "显示当天":
		            operateDatabase.GetDateTime(SelectDate.today);
		            break;
		        case "显示昨天":
		            operateDatabase.GetDateTime(SelectDate.yesterday);
		            break;
		        case "显示当月":
		            operateDatabase.GetDateTime(SelectDate.thismonth);
		            break;
		        case "显示上月":
		            operateDatabase.GetDateTime(SelectDate.lastMouth);
		            break;
		        case "显示当年":
		            operateDatabase.GetDateTime(SelectDate.thisyear);
		            break;
		        case "显示全部":
		            operateDatabase.GetDateTime(SelectDate.allDate);
		            break;
		        default:
		            operateDatabase.GetDateTime(SelectDate.today);
		            break;
		    }
		    this.dataGridView7.DataSource = operateDatabase.GetTuiHuoPaiHang("");
		    int num = 0;
		    decimal d = 0.0M;
		    decimal d2 = 0.0M;
		    foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView7.Rows)
		    {
		        try
		        {
		            // num++ sits between the two conversions. A row whose quantity fails adds
		            // nothing and is not counted. A row whose money fails is still counted and
		            // keeps its quantity.
		            d += Convert.ToDecimal(row.Cells["slDataGridViewTextBoxColumn4"].Value.ToString());
		            num++;
		            d2 += Convert.ToDecimal(row.Cells["tolMoneyDataGridViewTextBoxColumn5"].Value.ToString());
		        }
		        catch
		        {
		        }
		    }
		    this.textBox13.Text = num.ToString();
		    this.textBox20.Text = d.ToString();
		    this.textBox19.Text = d2.ToString();
		}

		private void button40_Click(object sender, System.EventArgs e)
		{
		    // Same returns ranking, but the range comes straight from dateTimePicker13 and
		    // dateTimePicker12 and the key from the trimmed textBox33 text.
		    operateDatabase.FristTime = this.dateTimePicker13.Value;
		    operateDatabase.NextTime = this.dateTimePicker12.Value;
		    this.dataGridView7.DataSource = operateDatabase.GetTuiHuoPaiHang(this.textBox33.Text.Trim());
		    int num = 0;
		    decimal d = 0.0M;
		    decimal d2 = 0.0M;
		    foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView7.Rows)
		    {
		        try
		        {
		            d += Convert.ToDecimal(row.Cells["slDataGridViewTextBoxColumn4"].Value.ToString());
		            num++;
		            d2 += Convert.ToDecimal(row.Cells["tolMoneyDataGridViewTextBoxColumn5"].Value.ToString());
		        }
		        catch
		        {
		        }
		    }
		    this.textBox13.Text = num.ToString();
		    this.textBox20.Text = d.ToString();
		    this.textBox19.Text = d2.ToString();
		}
		/// <summary>
		/// Builds the member-spending table in the form-level vip table, whose columns are created
		/// once and whose rows are cleared each call. Vipal is emptied and then collects every
		/// matched sale M_ID. T_XiaoFei_MDt is refilled from the sales header table for the current
		/// FristTime to NextTime range.
		/// </summary>
		private System.Data.DataTable Vipdt( System.Data.DataTable dt)
		{
			if (vip.Columns.Count <= 0)
			{
				vip.Columns.Add(new System.Data.DataColumn("会员卡号"));
				vip.Columns.Add(new System.Data.DataColumn("会员姓名"));
				vip.Columns.Add(new System.Data.DataColumn("性别"));
				vip.Columns.Add(new System.Data.DataColumn("积分"));
				vip.Columns.Add(new System.Data.DataColumn("销售总额", typeof(decimal)));
				vip.Columns.Add(new System.Data.DataColumn("消费次数", typeof(decimal)));
				vip.Columns.Add(new System.Data.DataColumn("办卡日期", typeof(System.DateTime)));
			}
			vip.Rows.Clear();
			this.Vipal.Clear();
			if (this.T_XiaoFei_MDt != null)
			{
				this.T_XiaoFei_MDt.Rows.Clear();
			}
			// Dates are written as #month/day/year# literals from the shared FristTime and
			// NextTime. Only M_IDs containing XS are selected.
			this.T_XiaoFei_MDt = DataBase.SelectDataTable(string.Concat(new object[] {
				"select M_ID,TolMoney,TolPoint,tolCount,CardNO from T_VIP_XiaoFei_M where  M_ID like'%XS%' and((OpDate>=#",
				operateDatabase.FristTime.Month,
				"/",
				operateDatabase.FristTime.Day,
				"/",
				operateDatabase.FristTime.Year,
				"#) and (OpDate<=#",
				operateDatabase.NextTime.Month,
				"/",
				operateDatabase.NextTime.Day,
				"/",
				operateDatabase.NextTime.Year,
				"#));"
			}));
			foreach (System.Data.DataRow row in dt.Rows)
			{
				System.Data.DataRow row2 = vip.NewRow();
				decimal num = 0M;
				decimal num2 = 0M;
				decimal num3 = 0M;
				// Each member's CardNO, with quotes doubled, selects that member's sales.
				// Convert.ToDecimal throws on a DBNull point, money or count, and the exception
				// leaves this method for the caller to handle.
				this.T_XiaoFei_MVip = this.T_XiaoFei_MDt.Select("CardNO='" + row["CardNO"].ToString().Replace("'", "''") + "'");
				foreach (System.Data.DataRow row3 in this.T_XiaoFei_MVip)
				{
					this.Vipal.Add(row3["M_ID"].ToString());
					num += Convert.ToDecimal(row3["TolPoint"]);
					num2 += Convert.ToDecimal(row3["TolMoney"]);
					num3 += Convert.ToDecimal(row3["tolCount"]);
				}
				// Members whose points sum to zero are omitted. A member with no matching sales
				// gets 0 and does not appear. Two sales worth 3 and 2 points give 5, and that
				// member is listed.
				if (num != 0)
				{
					row2["会员卡号"] = row["CardNO"];
					row2["会员姓名"] = row["VipName"];
					row2["性别"] = row["VipSex"];
					row2["办卡日期"] = Convert.ToDateTime(row["StartDate"]).ToShortDateString();
					row2["积分"] = num;
					row2["销售总额"] = num2;
					row2["消费次数"] = num3;
					vip.Rows.Add(row2);
				}
			}
			return vip;
		}
		private void button62_Click(object sender, System.EventArgs e)
		{
			try
			{
				// The range comes from dateTimePicker25 and dateTimePicker24, and the member
				// filter from the trimmed textBox25 text. The fifth column, the sales total, is
				// summed into textBox28. Any exception from the query or Vipdt is swallowed,
				// leaving textBox28 unchanged.
				operateDatabase.FristTime = this.dateTimePicker25.Value;
				operateDatabase.NextTime = this.dateTimePicker24.Value;
				this.VipXFDt = operateDatabase.GetVipTJView(this.textBox25.Text.Trim());
				this.dataGridView11.DataSource = this.Vipdt(this.VipXFDt);
				decimal num = 0M;
				foreach (System.Windows.Forms.DataGridViewRow row in this.dataGridView11.Rows)
				{
					try
					{
						try
						{
							num += Convert.ToDecimal(row.Cells[4].Value.ToString());
						}
						catch
						{
						}
					}
					catch
					{
					}
				}
				this.textBox28.Text = num.ToString();
			}
			catch
			{
			}
		}
		private void button69_Click(object sender, System.EventArgs e)
		{
			// Salesperson performance for the range between dateTimePicker15 and dateTimePicker14.
			// The raw rows are kept in WorkDt before workyeji groups them.
			operateDatabase.FristTime = this.dateTimePicker15.Value;
			operateDatabase.NextTime = this.dateTimePicker14.Value;
			this.WorkDt = operateDatabase.GetWorkerData();
			this.dataGridView14.DataSource = this.workyeji(this.WorkDt);
		}
		/// <summary>
		/// Groups sale rows per salesperson into the form-level newwork table. Names come from a
		/// copy of operateDatabase.WorkerDataTable, not from dt, so rows whose YWY matches no
		/// listed name are not counted. If that worker table is empty, the method returns null
		/// before updating any total box. For example, rows (Sl 2, TolMoney 30, InPrice 10) and (Sl
		/// 1, TolMoney 12, InPrice 8) give quantity 3, sales 42, cost 28 and profit 14.
		/// </summary>
		private System.Data.DataTable workyeji( System.Data.DataTable dt)
		{
			this.newwork.Rows.Clear();
			if (this.newwork.Columns.Count == 0)
			{
				this.newwork.Columns.Clear();
				this.newwork.Columns.Add(new System.Data.DataColumn("YWY"));
				this.newwork.Columns.Add(new System.Data.DataColumn("ShuLiang"));
				this.newwork.Columns.Add(new System.Data.DataColumn("XS_Money", typeof(decimal)));
				this.newwork.Columns.Add(new System.Data.DataColumn("ChengBenSum", typeof(decimal)));
				this.newwork.Columns.Add(new System.Data.DataColumn("MaoLiRun", typeof(decimal)));
			}
			ArrayList list = new ArrayList();
			System.Data.DataTable table = operateDatabase.WorkerDataTable.Copy();
			if (table.Rows.Count == 0)
			{
				return null;
			}
			foreach (System.Data.DataRow row in table.Rows)
			{
				if (!list.Contains(row["WorkerName"].ToString()))
				{
					list.Add(row["WorkerName"].ToString());
				}
			}
			System.Data.DataRow[] dr;
			System.Data.DataRow row2;
			decimal num = 0M;
			decimal num2 = 0M;
			decimal num3 = 0M;
			decimal num4 = 0M;
			decimal num5 = 0M;
			decimal num6 = 0M;
			decimal num7 = 0M;
			decimal num8 = 0M;
			int num9 = 0;
			foreach (string str in list)
			{
				// Quotes in the worker name are doubled so the Select filter stays valid.
				dr = dt.Select("YWY ='" + str.Replace("'", "''") + "'");
				foreach (System.Data.DataRow row3 in dr)
				{
					num9++;
					try
					{
						row3["YWY"].ToString();
					}
					catch
					{
					}
					// Quantity and money are converted in separate tries, so a bad Sl cell still
					// lets TolMoney add. The cost try multiplies InPrice by Sl, so it fails
					// whenever either one is bad.
					try
					{
						num += Convert.ToDecimal(row3["Sl"].ToString());
						num3 += Convert.ToDecimal(row3["Sl"].ToString());
					}
					catch
					{
					}
					try
					{
						num2 += Convert.ToDecimal(row3["TolMoney"].ToString());
						num4 += Convert.ToDecimal(row3["TolMoney"].ToString());
					}
					catch
					{
					}
					try
					{
						Convert.ToDecimal(row3["InPrice"].ToString());
					}
					catch
					{
					}
					try
					{
						num5 += Convert.ToDecimal(row3["InPrice"].ToString()) * Convert.ToDecimal(row3["Sl"].ToString());
						num6 += Convert.ToDecimal(row3["InPrice"].ToString()) * Convert.ToDecimal(row3["Sl"].ToString());
					}
					catch
					{
					}
				}
				// Per-worker profit is sales minus cost. num8 collects it for the grand total,
				// while num3, num4 and num6 already hold the overall quantity, sales and cost.
				num7 = num2 - num5;
				num8 += num7;
				row2 = this.newwork.NewRow();
				row2["YWY"] = str;
				row2["ShuLiang"] = num;
				row2["XS_Money"] = num2;
				row2["ChengBenSum"] = num5;
				row2["MaoLiRun"] = num7;
				num = 0M;
				num2 = 0M;
				num5 = 0M;
				this.newwork.Rows.Add(row2);
			}
			this.textBox42.Text = num3.ToString();
			this.textBox41.Text = num6.ToString();
			this.textBox40.Text = num4.ToString();
			this.textBox39.Text = num8.ToString();
			// num9 counts every matched source row across all workers.
			this.textBox71.Text = num9.ToString();
			return this.newwork;
		}
		private void comboBox13_SelectedIndexChanged(object sender, System.EventArgs e)
		{
		    // Same six presets with today as the fallback. GetDateTime runs before GetWorkerData
		    // reloads the performance grid.
		    switch (this.comboBox13.Text)
		    {
		        case "显示当天":
		            operateDatabase.GetDateTime(SelectDate.today);
		            break;
		        case "显示昨天":
		            operateDatabase.GetDateTime(SelectDate.yesterday);
		            break;
		        case "显示当月":
		            operateDatabase.GetDateTime(SelectDate.thismonth);
		            break;
		        case "显示上月":
		            operateDatabase.GetDateTime(SelectDate.lastMouth);
		            break;
		        case "显示当年":
		            operateDatabase.GetDateTime(SelectDate.thisyear);
		            break;
		        case "显示全部":
		            operateDatabase.GetDateTime(SelectDate.allDate);
		            break;
		        default:
		            operateDatabase.GetDateTime(SelectDate.today);
		            break;
		    }
		    this.WorkDt = operateDatabase.GetWorkerData();
		    this.dataGridView14.DataSource = this.workyeji(this.WorkDt);
		}

		private void button43_Click(object sender, System.EventArgs e)
		{
			// Daily statistics go into the shared operateDatabase.RiTJ table. The grid is bound
			// first, then the rows are cleared and refilled. The columns are created only when the
			// table has none.
			this.dataGridView15.DataSource = operateDatabase.RiTJ;
			operateDatabase.FristTime = this.dateTimePicker17.Value;
			operateDatabase.NextTime = this.dateTimePicker16.Value;
			operateDatabase.RiTJ.Rows.Clear();
			if (operateDatabase.RiTJ.Columns.Count == 0)
			{
				operateDatabase.RiTJ.Columns.Add(new System.Data.DataColumn("日期", typeof(System.DateTime)));
				operateDatabase.RiTJ.Columns.Add(new System.Data.DataColumn("销售数量", typeof(decimal)));
				operateDatabase.RiTJ.Columns.Add(new System.Data.DataColumn("销售金额", typeof(decimal)));
				operateDatabase.RiTJ.Columns.Add(new System.Data.DataColumn("成本金额", typeof(decimal)));
				operateDatabase.RiTJ.Columns.Add(new System.Data.DataColumn("毛利润", typeof(decimal)));
			}
			System.Data.DataTable dataVerverDay = operateDatabase.GetDataVerverDay();
			int num = 0;
			decimal num2 = 0M;
			decimal num3 = 0M;
			decimal num4 = 0M;
			foreach (System.Data.DataRow row in dataVerverDay.Rows)
			{
				try
				{
					System.Data.DataRow row2 = operateDatabase.RiTJ.NewRow();
					row2["日期"] = Convert.ToDateTime(row["OpDate"]).ToShortDateString();
					row2["销售数量"] = row["shuliang"];
					// Sales and cost are rounded to GetSet._XSW places, and profit is taken from
					// the rounded values. With _XSW 2, Shoujia 10.456 and Jingjia 7.2 give 10.46,
					// 7.20 and profit 3.26.
					row2["销售金额"] = Math.Round(Convert.ToDecimal(row["Shoujia"]), Convert.ToInt32(GetSet._XSW));
					row2["成本金额"] = Math.Round(Convert.ToDecimal(row["Jingjia"]), Convert.ToInt32(GetSet._XSW));
					row2["毛利润"] = Math.Round((decimal)(Convert.ToDecimal(row2["销售金额"]) - Convert.ToDecimal(row2["成本金额"])), Convert.ToInt32(GetSet._XSW));
					// The row is added before the totals are updated. If shuliang is null, the row
					// still shows and counts and its profit is summed, but the quantity conversion
					// throws and is logged, and its sales are not added to textBox38.
					operateDatabase.RiTJ.Rows.Add(row2);
					num4 += Math.Round((decimal)(Convert.ToDecimal(row2["销售金额"]) - Convert.ToDecimal(row2["成本金额"])), Convert.ToInt32(GetSet._XSW));
					num++;
					num2 += Convert.ToDecimal(row2["销售数量"]);
					num3 += Math.Round(Convert.ToDecimal(row2["销售金额"]), Convert.ToInt32(GetSet._XSW));
				}
				catch (System.Exception _Exception)
				{
					journal.journal._journal(_Exception.Message, GetSet.UserName);
				}
			}
			this.textBox37.Text = num.ToString();
			this.textBox44.Text = num2.ToString();
			this.textBox38.Text = num3.ToString();
			this.textBox76.Text = num4.ToString();
		}
		/// <summary>
		/// 月/年销售统计：每行（月份、年份、日期）的销售数量、销售金额、成本金额和毛利润，同日销售统计按小数位取舍；
		/// 有 tb 时合计写入（行数、销售数量、销售金额、毛利润）
		/// </summary>
		private System.Data.DataTable NxTongJi(System.Data.DataTable dt, string key, string title, params TextBox[] tb)
		{
			System.Data.DataTable tj = new System.Data.DataTable();
			tj.Columns.Add(title);
			foreach (string c in new string[] { "销售数量", "销售金额", "成本金额", "毛利润" })
			{
				tj.Columns.Add(c, typeof(decimal));
			}
			decimal sl = 0M, je = 0M, ml = 0M;
			foreach (System.Data.DataRow row in dt.Rows)
			{
				try
				{
					// The per-period sums are read from the Sl之总计, myPrice之总计 and CostPrice之总计
					// columns of the given table. Sales and cost are rounded per row before profit
					// and the totals are taken.
					decimal s = Math.Round(Convert.ToDecimal(row["myPrice之总计"]), Convert.ToInt32(GetSet._XSW));
					decimal c = Math.Round(Convert.ToDecimal(row["CostPrice之总计"]), Convert.ToInt32(GetSet._XSW));
					// DateTime keys are shown as short dates, and other keys such as a month or
					// year text are passed through unchanged.
					tj.Rows.Add(row[key] is DateTime ? ((DateTime)row[key]).ToShortDateString() : row[key], row["Sl之总计"], s, c, s - c);
					sl += Convert.ToDecimal(row["Sl之总计"]);
					je += s;
					ml += s - c;
				}
				catch (System.Exception _Exception)
				{
					journal.journal._journal(_Exception.Message, GetSet.UserName);
				}
			}
			// tb is either empty, which skips the totals, or holds at least four boxes in the
			// order row count, quantity, sales, profit.
			if (tb.Length > 0)
			{
				tb[0].Text = tj.Rows.Count.ToString();
				tb[1].Text = sl.ToString();
				tb[2].Text = je.ToString();
				tb[3].Text = ml.ToString();
			}
			return tj;
		}
		private void button111_Click(object sender, System.EventArgs e)
		{
			// Monthly statistics use the range between dateTimePicker33 and dateTimePicker32, and
			// their totals go to textBox111 to textBox114.
			operateDatabase.FristTime = this.dateTimePicker33.Value;
			operateDatabase.NextTime = this.dateTimePicker32.Value;
			this.dataGridView31.DataSource = this.NxTongJi(operateDatabase.GetDataVerverMouth(), "MyDate", "月份", this.textBox111, this.textBox112, this.textBox113, this.textBox114);
		}
		private void dataGridView31_CellClick(object sender, DataGridViewCellEventArgs e)
		{
			if (this.dataGridView31.SelectedRows.Count > 0)
			{
				// The selected month cell gets "-01" appended so the text parses as the first day
				// of that month. GetMTJMouth's rows, keyed by OpDate, fill the daily breakdown
				// without total boxes.
				this.dataGridView32.DataSource = this.NxTongJi(operateDatabase.GetMTJMouth(Convert.ToDateTime(this.dataGridView31.SelectedRows[0].Cells[0].Value + "-01")), "OpDate", "日期");
			}
		}
		private void button112_Click(object sender, System.EventArgs e)
		{
			// Yearly statistics use the range between dateTimePicker35 and dateTimePicker34, and
			// their totals go to textBox115 to textBox118.
			operateDatabase.FristTime = this.dateTimePicker35.Value;
			operateDatabase.NextTime = this.dateTimePicker34.Value;
			this.dataGridView33.DataSource = this.NxTongJi(operateDatabase.GetDataVerverNian(), "MyDate", "年份", this.textBox115, this.textBox116, this.textBox117, this.textBox118);
		}
		private void dataGridView33_CellClick(object sender, DataGridViewCellEventArgs e)
		{
			if (this.dataGridView33.SelectedRows.Count > 0)
			{
				// The selected year cell is parsed as an integer and becomes 1 January of that
				// year. GetMTJNian's rows, keyed by MyDate, fill the monthly breakdown without
				// total boxes.
				this.dataGridView34.DataSource = this.NxTongJi(operateDatabase.GetMTJNian(new DateTime(Convert.ToInt32(this.dataGridView33.SelectedRows[0].Cells[0].Value), 1, 1)), "MyDate", "月份");
			}
		}
	}
}
