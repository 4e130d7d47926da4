/*
 * Runs several tabs of the shop's main window: the cart grid, checkout through the modal Pos
 * dialog, and the staff, member, product-ranking and purchase report grids with their totals,
 * printing and Excel export. Most report handlers follow one pattern: clear a shared DataTable
 * held by operateDatabase or by this form, refill it from a query or from an in-memory table
 * filtered by the selected master row, bind it to a detail grid and write running sums into text
 * boxes. The cart lives in operateDatabase.XiaoDataTable. Setshujjh adds products to it or raises
 * their quantity, and clicks on dataGridView1 cells change discounts, gift points and the
 * salesperson before xiaoshu, setshuju1 or NxXiaoShu runs again. Two timers refresh the status bar
 * and the receipt number and start the message dialogs, and the hover handlers swap button images
 * taken from the current skin file.
 */
using System;
using System.Windows.Forms;
using System.Data;
using DataBase;
using System.Data.OleDb;
using System.Data.OleDb;
using ADODB;
using Encrypt;
using System.Drawing;
using print;
using System.Data.SqlClient;
using NxGetResources;
using GetSet;
using LoadQX;
using GetData;
using journal;
using System.ComponentModel;
namespace shopmanager
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Because the field is static, every Form1 instance shares it. It records which purchase
        /// query CaiGouJinHuo ran last: 0 for a preset period from comboBox6, 1 for the date range
        /// with the text typed into treeComboBox2, and 2 for the date range with the tag of the
        /// picked tree node. The handlers set it and then pass it in, so inside CaiGouJinHuo the
        /// parameter of the same name hides the field.
        /// </summary>
        static Int32 CaiGouJinHuoid = 1;
        /// <summary>
        /// Shows the lines of the document selected in dataGridView19 in gHS_DDataGridView. It then
        /// counts those lines into textBox79 and sums their tHSL and sumPrice cells into textBox82
        /// and textBox81.
        /// </summary>
        private void dataGridView19_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Any failure jumps to the empty catch before the three boxes are written, so they
            // keep the previous click's figures. Two examples are a missing first selected row and
            // a cell that can't be converted to decimal.
            try
            {

                int sl = 0;
                decimal xshj = 0;
                decimal cbhj = 0;
                if (dataGridView19.SelectedRows.Count >= 0)
                {
                    // The detail rows are fetched by the mID cell of the first selected row. The
                    // grid is rebound before the loop below reads its rows.
                    gHS_DDataGridView.DataSource = operateDatabase.GetGHS_D(dataGridView19.SelectedRows[0].Cells["mIDDataGridViewTextBoxColumn4"].Value.ToString());


                }

                // The sums come from the rows the grid shows, not from the returned table. For two
                // lines with tHSL 3 and 2 and sumPrice 30 and 12, the boxes read 2, 5 and 42.
                foreach (DataGridViewRow item in gHS_DDataGridView.Rows)
                {
                    sl++;
                    xshj += Convert.ToDecimal(item.Cells["tHSLDataGridViewTextBoxColumn"].Value.ToString());
                    cbhj += Convert.ToDecimal(item.Cells["sumPriceDataGridViewTextBoxColumn"].Value.ToString());
                }
                textBox79.Text = sl.ToString();
                textBox82.Text = xshj.ToString();
                textBox81.Text = cbhj.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// The print handlers hand a grid to a new Printer, and the export handlers hand it to
        /// MyExcel. This pair covers the master grid dataGridView19 and its detail grid
        /// gHS_DDataGridView.
        /// </summary>
        private void toolStripMenuItem21_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView19);
        }

        private void toolStripMenuItem22_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(gHS_DDataGridView);
        }

        /// <summary>
        /// Export for dataGridView19 and its detail grid goes through MyExcel.OutExcel, while the
        /// report tabs further down export through MyExcel.SetExcel.
        /// </summary>
        private void toolStripMenuItem23_Click(object sender, EventArgs e)
        {
            MyExcel.OutExcel(dataGridView19);
        }

        private void toolStripMenuItem24_Click(object sender, EventArgs e)
        {
            MyExcel.OutExcel(gHS_DDataGridView);
        }

        private void imageButton72_Click(object sender, EventArgs e)
        {
            // ShowDialog blocks until the 采购退货 form closes. A form shown modally is only hidden
            // when it closes, not disposed, so Dispose releases it here.
            采购退货 xx = new 采购退货();
            xx.ShowDialog();
            xx.Dispose();
        }

        private void imageButton10_Click_1(object sender, EventArgs e)
        {
            // The main window handle is published before Pos opens, so other forms can reach this
            // window. After the modal checkout dialog closes, the totals are worked out again (Pos
            // empties the cart) and the detail worker starts.
            GetSet.GetSet.MainHwnd = this.Handle;
            // Pos receives the controls of this window themselves, not copies of their values,
            // together with the window's back color.
            Pos pos = new Pos(label5, textBox1, label2, label3,label58,this.BackColor, checkBox1, dateTimePicker1, comboBox14);

            pos.ShowDialog();
            pos.Dispose();
            xiaoshu();
            NxBackMingX.RunWorkerAsync();
        }

        /// <summary>
        /// Calls xiaoshu whenever the cart grid gains rows, whatever added them. This comes on top
        /// of the explicit calls to xiaoshu elsewhere in this file.
        /// </summary>
        private void dataGridView1_RowsAdded(object sender, DataGridViewRowsAddedEventArgs e)
        {
            xiaoshu();
        }

        private void pictureBox23_MouseEnter(object sender, EventArgs e)
        {
            // Each of the three pictureBox23 handlers first calls NxDispose with the sender. It
            // then loads an image by key from the skin file named in NxPiFuFileName: max2 while
            // the pointer is over the box and max otherwise. The cast to Image assumes the lookup
            // returns an image for that key.
            NxDispose(sender);
            pictureBox23.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "max2");
            // The tooltip with the full-screen sale text appears at once, at offset 0 from the
            // picture box, and MouseLeave hides it again.
            toolTip1.Show("全屏销售", pictureBox23, 0);
        }

        private void pictureBox23_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);

            pictureBox23.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "max");
            toolTip1.Hide(pictureBox23);
        }

        /// <summary>
        /// After a button release the image falls back to max even if the pointer is still over the
        /// box. The next MouseEnter brings max2 back.
        /// </summary>
        private void pictureBox23_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox23.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "max");
        }

        /// <summary>
        /// Takes the same steps as imageButton10_Click_1: it publishes the handle, passes the same
        /// Pos arguments and does the same follow-up after the dialog closes.
        /// </summary>
        private void pictureBox23_Click_1(object sender, EventArgs e)
        {
            GetSet.GetSet.MainHwnd = this.Handle;
            Pos pos = new Pos(label5, textBox1, label2, label3, label58, this.BackColor, checkBox1, dateTimePicker1, comboBox14);
            pos.ShowDialog();
            pos.Dispose();
            // As with imageButton10, the totals are worked out again before the worker starts.
            xiaoshu();
            NxBackMingX.RunWorkerAsync();
        }

        /// <summary>
        /// Adds the product selected in the lookup grid dataGridView21 to
        /// operateDatabase.XiaoDataTable, or opens the product picker when the barcode lookup
        /// returns nothing. It then collapses tableLayoutPanel12 back to the barcode-entry layout.
        /// A double click on the grid runs it, and so does Enter while the first panel row is 60
        /// high.
        /// </summary>
        private void Setshujjh()
        {
            if (dataGridView21.SelectedRows.Count > 0)
            {

                // The lookup uses the barcode cell of the first selected row. dd is not a local
                // variable, so the result stays on the form after this method returns.
                dd = operateDatabase.AddXiaoShouDataGridView(
        dataGridView21.SelectedRows[0].Cells["goodBarCodeDataGridViewTextBoxColumn"]
        .Value.ToString());
                // Stock is checked only when the _KunCun setting is on and the lookup returned
                // rows, and the check uses the first returned row.
                if (GetSet.GetSet._KunCun)
                {
                    if (dd.Rows.Count != 0)
                    {
                        // GoodID is parsed to an integer before it goes into the filter, so an ID
                        // stored as 0012 is looked up as '12'. Text that isn't a whole number
                        // makes Convert.ToInt32 throw here.
                        DataRow[] dd1 = operateDatabase.XiaoDataTable.Select("商品编号 ='" + Convert.ToInt32(dd.Rows[0]["GoodID"].ToString()) + "'");
                        if (dd1.Length == 0)
                        {
                            // If the product is not yet in the cart, it can be chosen only when
                            // its stock XSSL is above zero. Otherwise the warning shows, the
                            // barcode box is cleared and nothing is added.
                            if (Convert.ToDecimal(dd.Rows[0]["XSSL"].ToString()) <= 0)
                            {
                                MessageBox.Show(dd.Rows[0]["GoodName"].ToString() + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                textBox2.Text = "";
                                return;
                            }
                        }
                        else
                        {
                            // If the product is already in the cart, stock minus the quantity of
                            // the first matching cart row must stay above zero. With XSSL 5 and 4
                            // in the cart one more can be added. With 5 already in the cart the
                            // warning shows instead.
                            if (Convert.ToDecimal(dd.Rows[0]["XSSL"].ToString()) - Convert.ToDecimal(dd1[0]["数量"]) <= 0)
                            {
                                MessageBox.Show(dd.Rows[0]["GoodName"].ToString() + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                textBox2.Text = "";
                                return;
                            }
                        }
                    }
                }
                // When nothing matched, the 商品选择 dialog opens with the typed barcode, the
                // salesperson's name, mode 1 and the salesperson ID. The ID is empty when
                // comboBox1 has no selected value. xiaoshu runs after the dialog closes.
                if (dd.Rows.Count <= 0)
                {
                    string xx = "";
                    if (comboBox1.SelectedValue != null)
                    {
                        xx = comboBox1.SelectedValue.ToString();
                    }
                    商品选择 goodselect = new 商品选择(textBox2.Text.Trim(), comboBox1.Text, 1, xx);
                    goodselect.ShowDialog();
                    goodselect.Dispose();
                    xiaoshu();
                    textBox2.Text = "";
                }
                else
                {

                    // Each returned row either raises an existing cart row with the same product
                    // number or becomes a new cart row with quantity 1.
                    foreach (DataRow item in dd.Rows)
                    {
                        DataRow[] d1 = operateDatabase.XiaoDataTable.Select("商品编号 ='" + item["GoodID"].ToString() + "'");

                        if (d1.Length > 0)
                        {

                            int sl = 0;
                            int coun = d1.Length;
                            foreach (DataRow item2 in d1)
                            {
                                sl++;
                                // Only the last row among those matching the product gets the
                                // increase, and it is increased by one. Two matching rows of
                                // quantity 1 and 1 become 1 and 2.
                                if (sl == coun)
                                {
                                    item2["数量"] = Convert.ToDecimal(item2["数量"]) + 1;
                                    if (item2["赠品说明"].ToString() != "赠送商品")
                                    {

                                        // The subtotal is quantity times discount times unit
                                        // price, rounded to the number of places in _XSW. For
                                        // example, 3 at 9.99 with discount 0.85 gives 25.4745,
                                        // which is stored as 25.47 with two places. Rows whose
                                        // 赠品说明 is 赠送商品 get the higher quantity but keep their
                                        // subtotal.
                                        item2["售价小计"] = Math.Round(Convert.ToDecimal(item2["数量"]) * Convert.ToDecimal(item2["折扣"]) * Convert.ToDecimal(item2["售价"])
                                            , Convert.ToInt32(GetSet.GetSet._XSW));
                                    }
                                }
                            }

                            // Moves on to the next row from the lookup, so later rows from the
                            // same lookup are still handled.
                            continue;
                        }
                        else
                        {
                            // A new cart row takes the product number, name, purchase price, sale
                            // price and MyRemark from the lookup row. It also takes the discount
                            // selected in comboBox14, with member discount off and gift points on.
                            // XSSL is copied in as the row's stock figure.
                            DataRow row = operateDatabase.XiaoDataTable.NewRow();
                            row["商品编号"] = item["GoodID"].ToString();
                            row["名称"] = item["GoodName"].ToString();
                            row["数量"] = 1;
                            row["原价"] = item["InPrice"].ToString();
                            row["折扣"] = comboBox14.SelectedValue.ToString();
                            row["会员折扣"] = false;
                            row["赠送积分"] = true;
                            row["售价"] = item["OutPrice"].ToString();
                            row["售价小计"] = VierText(item["OutPrice"].ToString());
                            row["MyRemark"] = item["MyRemark"].ToString();
                            row["销售人员"] = comboBox1.Text.ToString();
                            // The name is written from whatever comboBox1 shows, but the ID falls
                            // back to an empty string when nothing is selected. A typed name can
                            // therefore sit next to an empty ID.
                            if (comboBox1.SelectedValue != null)
                            {
                                row["销售人员ID"] = comboBox1.SelectedValue.ToString();
                            }
                            else
                            {
                                row["销售人员ID"] = "";
                            }
                            row["库存数量"] = item["XSSL"];

                            row["赠品说明"] = "";
                            operateDatabase.XiaoDataTable.Rows.Add(row);

                        }

                    }
                    xiaoshu();
                    textBox2.Text = "";

                }
                // Both branches end the same way: the first row of tableLayoutPanel12 gets height
                // 99.9, the second 0.1, and the label7 prompt goes back to the barcode text.
                tableLayoutPanel12.RowStyles[0].Height = 99.9f;
                tableLayoutPanel12.RowStyles[1].Height = 0.1f;
                label7.Text = "条码+回车：";
            }
            else
            {
                tableLayoutPanel12.RowStyles[0].Height = 99.9f;
                tableLayoutPanel12.RowStyles[1].Height = 0.1f;
                label7.Text = "条码+回车：";
            }
        }

        private void dataGridView21_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            Setshujjh();
        }
        /// <summary>
        /// Painting for this grid, dataGridView20 and dataGridView23 is handed to the shared
        /// operateDatabase.CellPainting.
        /// </summary>
        private void dataGridView21_CellPainting_1(object sender, DataGridViewCellPaintingEventArgs e)
        {

            operateDatabase.CellPainting(sender, e);

        }

        /// <summary>
        /// Leaving the lookup grid restores the same collapsed layout and prompt as the end of
        /// Setshujjh. It then puts focus back in the barcode box textBox2, so the next scan lands
        /// there.
        /// </summary>
        private void dataGridView21_Leave(object sender, EventArgs e)
        {
            tableLayoutPanel12.RowStyles[0].Height = 99.9f;
            tableLayoutPanel12.RowStyles[1].Height = 0.1f;
            label7.Text = "条码+回车：";
            textBox2.Focus();
        }

        private void dataGridView21_PreviewKeyDown(object sender, PreviewKeyDownEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {

                // Enter acts only while the first row's height is exactly 60. That differs from
                // the 99.9 these handlers set, so Enter does nothing in this grid once the layout
                // has been collapsed.
                if (tableLayoutPanel12.RowStyles[0].Height == 60)
                {

                    Setshujjh();
                    textBox2.Focus();
                }


            }

        }
        #region  员工统计
        /// <summary>
        /// Copies every line in WorkDt whose YWY equals the Column67 cell of the selected staff row
        /// into operateDatabase.YGTJ. It binds that table to dataGridView20 and totals quantity,
        /// sales amount and myPrice. YGTJ is cleared first, so repeated clicks don't pile up rows.
        /// </summary>
        private void dataGridView14_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            operateDatabase.YGTJ.Rows.Clear();
            decimal sl = 0;
            decimal zkje = 0;
            decimal xsje = 0;
            // The filter uses DataTable expression syntax with the staff name between single
            // quotes. With no selected row the SelectedRows indexer throws, and this handler has
            // no catch.
            foreach (DataRow item in WorkDt.Select("YWY ='" + dataGridView14.SelectedRows[0].Cells["Column67"].Value.ToString() + "'"))
            {
                DataRow row = operateDatabase.YGTJ.NewRow();
                row["销售单"] = item["M_ID"];
                row["商品编号"] = item["GoodID"];
                row["商品名称"] = item["GoodName"];
                row["商品规格"] = item["MyRemark"];
                row["售价"] = item["OutPrice"];
                row["数量"] = item["Sl"];
                row["折扣"] = item["GoodAigo"];
                row["销售金额"] = item["TolMoney"];
                operateDatabase.YGTJ.Rows.Add(row);
                sl += Convert.ToDecimal(item["Sl"]);
                xsje += Convert.ToDecimal(item["TolMoney"]);
                // textBox91 receives the sum of myPrice over the same lines that feed the quantity
                // and sales totals.
                zkje += Convert.ToDecimal(item["myPrice"]);
            }
            dataGridView20.DataSource = operateDatabase.YGTJ;
            textBox80.Text = xsje.ToString();
            textBox91.Text = zkje.ToString();
            textBox84.Text = sl.ToString();
        }
        private void dataGridView20_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }
        #endregion
        /// <summary>
        /// Collects the purchase lines of the member selected in dataGridView11 into
        /// operateDatabase.HYTJ for dataGridView23. The amount total goes to textBox43 and the
        /// quantity total to textBox93. Nothing happens without a selected row.
        /// </summary>
        private void dataGridView11_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (dataGridView11.SelectedRows.Count > 0)
            {
                operateDatabase.HYTJ.Rows.Clear();
                decimal xfje = 0;
                decimal xfsl = 0;
                // Receipts are matched to the member by comparing the CardNO text with the
                // selected Column49 cell, scanning all of T_XiaoFei_MDt.
                foreach (DataRow item in T_XiaoFei_MDt.Rows)
                {
                    if (item["CardNO"].ToString() == dataGridView11.SelectedRows[0].Cells["Column49"].Value.ToString())
                    {

                        // Each matching receipt runs its own query on XiaoFeiView. Single quotes
                        // in the M_ID are doubled so the value stays inside the SQL string
                        // literal.
                        DataTable dt = DataBase.DataBase.SelectDataTable("select * from XiaoFeiView where M_ID='" + item["M_ID"].ToString().Replace("'", "''") + "'");
                        // The receipt's lines are added once for each Vipal entry equal to their
                        // M_ID. A receipt whose ID is missing from Vipal adds nothing, and an ID
                        // listed twice adds its lines twice.
                        foreach (string str in Vipal)
                        {
                            foreach (DataRow ite in dt.Select("M_ID='" + str + "'"))
                            {
                                DataRow row = operateDatabase.HYTJ.NewRow();
                                row["销售单"] = str;
                                row["商品编号"] = ite["GoodID"];
                                row["商品名称"] = ite["GoodName"];
                                row["商品规格"] = ite["MyRemark"];
                                row["折扣"] = ite["GoodAigo"];
                                row["消费数量"] = ite["Sl"];
                                row["单价"] = ite["OutPrice"];
                                row["消费金额"] = ite["TolMoney"];
                                xfje += Convert.ToDecimal(ite["TolMoney"]);
                                xfsl += Convert.ToDecimal(ite["Sl"]);
                                operateDatabase.HYTJ.Rows.Add(row);
                            }
                        }
                    }
                }
                dataGridView23.DataSource = operateDatabase.HYTJ;
                textBox43.Text = xfje.ToString();
                textBox93.Text = xfsl.ToString();
            }
        }





        /// <summary>
        /// These menu items export or print the member report (dataGridView11 and its detail
        /// dataGridView23) and then the staff report (dataGridView14 and its detail
        /// dataGridView20), using MyExcel.SetExcel and Printer.
        /// </summary>
        private void 导出主表ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView11);

        }

        private void 导出副表ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView23);
        }

        private void 打印主表ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView11);
        }

        private void 打印副表ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView23);
        }

        private void dataGridView23_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {


            operateDatabase.CellPainting(sender, e);
        }

        private void 打印主表ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView14);
        }

        private void 打印副表ToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView20);
        }

        private void 导出主表ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView14);
        }

        private void 导出副表ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView20);
        }

        /// <summary>
        /// Picking a node in treeComboBox1 runs the ranking query by the node's Tag with mode 1.
        /// Pressing Enter in the box, or clicking button37, runs it by the trimmed typed text with
        /// mode 0. On every path, operateDatabase's FristTime and NextTime are set from
        /// dateTimePicker11 and dateTimePicker10 just before the query.
        /// </summary>
        private void treeComboBox1_NxValeEvent(object sender, TreeComboBox.ValeChangedEventArgs e)
        {
            operateDatabase.FristTime = dateTimePicker11.Value;
            operateDatabase.NextTime = dateTimePicker10.Value;
            NxXiaoPDt =
                 operateDatabase.GetXiaoFeiPaiHang(
                e.Node.Tag.ToString(), 1, treeComboBox1.NxTV);
            // On a null result the method returns before rebinding, so dataGridView22 keeps
            // showing the previous result.
            if (NxXiaoPDt == null)
            {

                return;
            }
            // The grid shows what SumByGood returns for the rows. NxXiaoPDt keeps the unsummarized
            // rows, which dataGridView22_CellClick filters by GoodID.
            dataGridView22.DataSource = SumByGood(NxXiaoPDt);
        }

        private void treeComboBox1_NxKeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {

                operateDatabase.FristTime = dateTimePicker11.Value;
                operateDatabase.NextTime = dateTimePicker10.Value;
                NxXiaoPDt = operateDatabase.GetXiaoFeiPaiHang(treeComboBox1.NxText.Trim(), 0,treeComboBox1.NxTV);
                if (NxXiaoPDt == null)
                {

                    return;
                }
                dataGridView22.DataSource = SumByGood(NxXiaoPDt);
            }

        }

        private void button37_Click(object sender, EventArgs e)
        {
            operateDatabase.FristTime = dateTimePicker11.Value;
            operateDatabase.NextTime = dateTimePicker10.Value;
            NxXiaoPDt = operateDatabase.GetXiaoFeiPaiHang(treeComboBox1.NxText.Trim(), 0, treeComboBox1.NxTV);
            if (NxXiaoPDt == null)
            {

                return;
            }
            dataGridView22.DataSource = SumByGood(NxXiaoPDt);


        }

        /// <summary>
        /// Lists the sale lines behind each selected ranking row into NxMinXI and shows them in
        /// dataGridView24. The columns are created on the first call, when the table has none, and
        /// reused after that. Only the rows are cleared on each call.
        /// </summary>
        private void dataGridView22_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (dataGridView22.SelectedRows.Count > 0)
            {
                if (NxMinXI.Columns.Count == 0)
                {
                    NxMinXI.Columns.Add("销售单");
                    NxMinXI.Columns.Add("条码");
                    NxMinXI.Columns.Add("名称");
                    NxMinXI.Columns.Add("规格");
                    NxMinXI.Columns.Add("销售数量");
                    // The price and the three money columns are typed decimal, so they compare as
                    // numbers. Columns added by name alone are string columns.
                    NxMinXI.Columns.Add(new DataColumn("售价", typeof(decimal)));
                    NxMinXI.Columns.Add("折扣");
                    NxMinXI.Columns.Add(new DataColumn("成本合计", typeof(decimal)));

                    NxMinXI.Columns.Add(new DataColumn("销售合计", typeof(decimal)));
                    NxMinXI.Columns.Add(new DataColumn("毛利润", typeof(decimal)));
                    NxMinXI.Columns.Add("毛利率");
                    NxMinXI.Columns.Add("操作员");
                    NxMinXI.Columns.Add("时间");
                    NxMinXI.Columns.Add("备注");
                }
                NxMinXI.Rows.Clear();

                foreach (DataGridViewRow item in dataGridView22.SelectedRows)
                {

                    // The GoodID cell goes into the filter without quotes, so the expression reads
                    // it as a numeric literal.
                    foreach (DataRow ite in NxXiaoPDt.Select("GoodID=" + item.Cells["goodIDDataGridViewTextBoxColumn4"].Value.ToString()))
                    {
                        // A line that fails to convert shows its exception message and is skipped,
                        // and the loop carries on with the next line.
                        try
                        {
                            DataRow row = NxMinXI.NewRow();
                            row["销售单"] = ite["M_ID"];
                            row["条码"] = ite["GoodBarCode"];
                            row["名称"] = ite["GoodName"];
                            row["规格"] = ite["MyRemark"];
                            row["销售数量"] = ite["Sl"];
                            row["售价"] = ite["OutPrice"];
                            row["折扣"] = ite["GoodAigo"];
                            // This column is the cost total, taken from ChenBen, the same cost
                            // that the gross margin below uses.
                            row["成本合计"] = Convert.ToDecimal(ite["ChenBen"]);
                            row["销售合计"] = ite["myPrice"];
                            row["毛利润"] = ite["MaoLiRun"];

                            // A zero sales total gives a margin of 0 instead of a division by
                            // zero.
                            if (Convert.ToDecimal(ite["myPrice"]) == 0)
                            {
                                row["毛利率"] = 0;
                            }
                            else
                            {
                                // The margin is (sales − cost) / sales, rounded to two places and
                                // then scaled into percent text. Sales 30 and cost 20 give 10/30,
                                // which rounds to 0.33 and is shown as 33.00%.
                                row["毛利率"] = Math.Round((Convert.ToDecimal(ite["myPrice"]) - Convert.ToDecimal(ite["ChenBen"])) / Convert.ToDecimal(ite["myPrice"]), 2) * 100 + "%";
                            }
                            row["操作员"] = ite["YWY"];
                            // The time column holds the long date form of OpDate in the current
                            // culture, so the time of day is not shown.
                            row["时间"] = Convert.ToDateTime(ite["OpDate"]).ToLongDateString();
                            row["备注"] = ite["Remark"];
                            NxMinXI.Rows.Add(row);
                        }
                        catch (Exception es)
                        {

                            MessageBox.Show(es.Message);
                        }
                    }




                }
                dataGridView24.DataSource = NxMinXI;
            }
        }

        /// <summary>
        /// Picking a node in treeComboBox2 selects mode 2. Pressing Enter in it or clicking
        /// button50 selects mode 1, and changing comboBox6 selects mode 0. Each handler stores the
        /// mode in the static field before it reloads.
        /// </summary>
        private void treeComboBox2_NxValeEvent(object sender, TreeComboBox.ValeChangedEventArgs e)
        {
            CaiGouJinHuoid = 2;
            CaiGouJinHuo(CaiGouJinHuoid);
        }

        private void treeComboBox2_NxKeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {

                CaiGouJinHuoid = 1;
                CaiGouJinHuo(CaiGouJinHuoid);
            }

        }



        private void button50_Click(object sender, EventArgs e)
        {
            CaiGouJinHuoid = 1;
            CaiGouJinHuo(CaiGouJinHuoid);
        }

        private void comboBox6_SelectedIndexChanged(object sender, EventArgs e)
        {
            CaiGouJinHuoid = 0;
            CaiGouJinHuo(CaiGouJinHuoid);
        }
        /// <summary>
        /// Reloads the purchase grid dataGridView8 from the query chosen by the mode and totals two
        /// of its columns. The previous table is emptied and dropped before the new one is bound.
        /// </summary>
        private void CaiGouJinHuo(Int32 CaiGouJinHuoid)
        {
            try
            {

                if (JinHuotable != null)
                {
                    JinHuotable.Rows.Clear();
                    JinHuotable = null;
                }
                if (CaiGouJinHuoid == 0)
                {
                    // The preset texts in comboBox6 map to SelectDate values. Any other text falls
                    // back to today, as 查询当天 does.
                    switch (comboBox6.Text)
                    {
                        case "查询当天":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.today);
                            break;
                        case "查询昨天":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.yesterday);
                            break;
                        case "查询当月":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.thismonth);
                            break;
                        case "查询上月":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.lastMouth);
                            break;
                        case "查询今年":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.thisyear);
                            break;
                        case "查询所有":
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.allDate);
                            break;
                        default:
                            dataGridView8.DataSource = JinHuotable = operateDatabase.SetJinHuoView(SelectDate.today);
                            break;
                    }
                }
                else if (CaiGouJinHuoid == 1) dataGridView8.DataSource = JinHuotable = operateDatabase
                  .GetJinHuoView(dateTimePicker6.Value, dateTimePicker7.Value, treeComboBox2.NxText.Trim(), 3);

                else if (CaiGouJinHuoid == 2)
                {
                    dataGridView8.DataSource = JinHuotable = operateDatabase
                       .GetJinHuoView(dateTimePicker6.Value, dateTimePicker7.Value, treeComboBox2.NxTag.ToString(), 1);
                }
                // Column26 is summed into textBox23 and Column28 into textBox22. A row whose cell
                // is empty or not a number is skipped by the inner catch rather than ending the
                // loop.
                decimal xsje = 0;
                decimal cbsl = 0;
                foreach (DataGridViewRow item in dataGridView8.Rows)
                {
                    try
                    {
                        cbsl += Convert.ToDecimal(item.Cells["Column26"].Value.ToString());
                        xsje += Convert.ToDecimal(item.Cells["Column28"].Value.ToString());
                    }
                    catch { }
                }
                textBox22.Text = xsje.ToString();
                textBox23.Text = cbsl.ToString();

            }
            catch (Exception de)
            {
                // Any other failure is written to the journal with the current user name instead
                // of being shown.
                journal.journal._journal(de.Message, GetSet.GetSet.UserName);
            }

        }

        private void 打印主表ToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView22);
        }

        private void 打印副表ToolStripMenuItem3_Click(object sender, EventArgs e)
        {
            Printer print = new Printer();
            print.StartPrint(dataGridView24);
        }

        private void 导出主表ToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView22);
        }

        private void 到出副表ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            MyExcel.SetExcel(dataGridView24);
        }

        /// <summary>
        /// pictureBox35 opens the NxLiuYanBan form modally. NxSelectSkin opens SetSkin with this
        /// window's handle, and each form is disposed once it closes.
        /// </summary>
        private void pictureBox35_Click(object sender, EventArgs e)
        {
            shopmanager.NxFrom.NxLiuYanBan ny = new shopmanager.NxFrom.NxLiuYanBan();
            ny.ShowDialog();
            ny.Dispose();
        }
        private void NxSelectSkin(object sender, EventArgs e)
        {
            shopmanager.NxFrom.SetSkin xs = new shopmanager.NxFrom.SetSkin(this.Handle);
            xs.ShowDialog();
            xs.Dispose();

        }
        /// <summary>
        /// The pictureBox35 image keys are idea on press, idea1 on enter and idea3 on leave, and
        /// each swap comes after NxDispose.
        /// </summary>
        private void pictureBox35_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox35.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "idea");
        }

        private void pictureBox35_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox35.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "idea1");
        }

        private void pictureBox35_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox35.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "idea3");
        }

        /// <summary>
        /// On each tick the status bar shows the clock and the user name. The handler starts
        /// backgroundWorker2 when a send time has come, and it may open the received-message popup.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            toolStripStatusLabel25.Text = DateTime.Now.ToString();
            toolStripStatusLabel7.Text = GetSet.GetSet.UserName;
            
            toolStripStatusLabel21.Text = GetSet.GetSet.UserName;
            if (GetSet.GetSet.SendMessageTime)
            {
                if (GetSet.GetSet.SendMessagebox != null)
                {
                    if (GetSet.GetSet.SendMessagebox.Items.Count > 0)
                    {
                        // The worker starts only when SendMessageTime is set, SendMessagebox
                        // exists and has items, and SendTime is now or in the past. The check
                        // repeats on every tick while those hold.
                        if (GetSet.GetSet.SendTime <= DateTime.Now)
                        {
                            try
                            {
                                // RunWorkerAsync throws InvalidOperationException while the worker
                                // is still running. The empty catch lets later ticks pass while an
                                // earlier StartMessage dialog is still open.
                                backgroundWorker2.RunWorkerAsync();
                            }
                            catch { }
                        }
                    }
                }
            }
            // The received-message popup opens at most once, because messagePending is set to false
            // after the first time. It needs both LoadRadom and RecMsg to be non-null and non-empty.
            if (GetSet.GetSet.LoadRadom != null)
            {
                if (messagePending)
                {
                    if(GetSet.GetSet.LoadRadom != "")
                    {
                        if(messagePending)
                        {
                            if (GetSet.GetSet.RecMsg != null)
                            {
                                if (GetSet.GetSet.RecMsg != "")
                                {
                                    this.StarMessageRec();
                                    messagePending = false;
                                }
                            }
                        }
                    }
                }
            }
        }


        private void backgroundWorker2_DoWork(object sender, DoWorkEventArgs e)
        {
            // The dialog is shown from the worker's DoWork call, which does not return, and the
            // worker stays busy, until the dialog is closed.
            shopmanager.NxFrom.StartMessage xs = new shopmanager.NxFrom.StartMessage();
            xs.ShowDialog();
            xs.Dispose();
        }

        /// <summary>
        /// pictureBox1 uses image keys _0041 on press, _041 on enter and _41 on leave, with no
        /// NxDispose call before the swap.
        /// </summary>
        private void pictureBox1_MouseDown_1(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            pictureBox1.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0041");
 
        }

        private void pictureBox1_MouseEnter_1(object sender, EventArgs e)
        {
            pictureBox1.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_041");
     
        }

        private void pictureBox1_MouseLeave_1(object sender, EventArgs e)
        {
            pictureBox1.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_41");
    
        }

        /// <summary>
        /// Opens NxXSYH modally and disposes it after it closes.
        /// </summary>
        private void pictureBox1_Click_1(object sender, EventArgs e)
        {
            shopmanager.NxFrom.NxXSYH ny = new shopmanager.NxFrom.NxXSYH();
            ny.ShowDialog();
            ny.Dispose();
        }

        private void Form1_SizeChanged(object sender, EventArgs e)
        {
            
        }

        /// <summary>
        /// Opens NxKuChun modally. The image handlers named for pictureBox2 below change QX_SJ's
        /// image instead, with keys _042, _42 and _0042.
        /// </summary>
        private void pictureBox2_Click_1(object sender, EventArgs e)
        {
            shopmanager.NxFrom.NxKuChun ny = new shopmanager.NxFrom.NxKuChun();
            ny.ShowDialog();
            ny.Dispose();
        }

        private void pictureBox2_MouseEnter_1(object sender, EventArgs e)
        {
            QX_SJ.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_042");
        }

        private void pictureBox2_MouseLeave_1(object sender, EventArgs e)
        {
            QX_SJ.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_42");
        }

        private void pictureBox2_MouseDown_1(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            QX_SJ.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0042");
        }

        /// <summary>
        /// Rewrites label5 on every tick with the current value of operateDatabase.XS_D after the
        /// receipt prefix.
        /// </summary>
        private void timer3_Tick(object sender, EventArgs e)
        {
            label5.Text = "销售单：" + operateDatabase.XS_D;
        }

        /// <summary>
        /// Marks the selected cart row as a gift: discount 1, subtotal 0, and the 赠送商品 cell set to
        /// that same text. xiaoshu then runs, and any failure is swallowed.
        /// </summary>
        private void 赠品ToolStripMenuItem_Click(object sender, EventArgs e)
        {

            try
            {
                if (dataGridView1.SelectedRows.Count > 0)
                {
                    dataGridView1.SelectedRows[0].Cells["折扣"].Value = 1;
                    dataGridView1.SelectedRows[0].Cells["售价小计"].Value = 0;
                    dataGridView1.SelectedRows[0].Cells["赠送商品"].Value = "赠送商品";
                    xiaoshu();
                }
            }
            catch { }
        }
      
        /// <summary>
        /// 在销售单上选的营业员写回那一行（Selectindex）
        /// </summary>
        private void comboBox17_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The write-back happens only while the drop-down is visible, has a selection, and
            // Selectindex is below the row count. Selectindex comes from the click that opened the
            // drop-down, so a row removed since then can't be written past the end.
            if (comboBox17.Visible && comboBox17.SelectedIndex != -1 && Selectindex < dataGridView1.Rows.Count)
            {
                // The cast requires the drop-down's items to be DataRowView objects with
                // WorkerName and WorkerID columns.
                DataRowView worker = (DataRowView)comboBox17.SelectedItem;
                dataGridView1.Rows[Selectindex].Cells["销售人员"].Value = worker["WorkerName"].ToString();
                dataGridView1.Rows[Selectindex].Cells["销售人员ID"].Value = worker["WorkerID"].ToString();
            }
        }

        /// <summary>
        /// Handles left clicks on cart cells. The salesperson column opens the drop-down over the
        /// cell, the member-discount and gift-points columns toggle, and any other column opens 修改.
        /// A right click selects the row. Any exception is swallowed.
        /// </summary>
        private void dataGridView1_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {

            try
            {
                if (e.Button == MouseButtons.Left)
                {
                    try
                    {

                        // A click on the header row, index -1, is ignored before indexRow is
                        // updated.
                        if (e.RowIndex == -1)
                        {
                            return;
                        }
                        indexRow = e.RowIndex;
                        // The column is recognized by its header text 营业员, but the drop-down's
                        // geometry and starting text come from the column named 销售人员.
                        if (dataGridView1.Columns[e.ColumnIndex].HeaderText == "营业员")
                        {
                            Selectindex = e.RowIndex;
                            comboBox17.Show();
                            // The cell rectangle is relative to the grid. The drop-down is shifted
                            // 6 to the right and down by tableLayoutPanel12's top plus 4, and it
                            // takes the cell's size.
                            this.comboBox17.Location = new System.Drawing.Point(this.dataGridView1
                                .GetCellDisplayRectangle(this.dataGridView1.Columns["销售人员"].Index, e.RowIndex, false).Location.X + 6,
                                this.dataGridView1.GetCellDisplayRectangle(this.dataGridView1.Columns["销售人员"].Index, e.RowIndex, false).Location.Y + tableLayoutPanel12.Location.Y + 4);
                            this.comboBox17.Size = this.dataGridView1.GetCellDisplayRectangle(this.dataGridView1.Columns["销售人员"].Index, e.RowIndex, false).Size;
                            comboBox17.Text = (string)dataGridView1.Rows[e.RowIndex].Cells["销售人员"].Value;
                            return;
                        }
                        if (this.dataGridView1.Columns["会员折扣"].Index == e.ColumnIndex)
                        {
                            DataGridViewRow cells12 = dataGridView1.Rows[e.RowIndex];
                            // Turning the member discount off restores comboBox14's discount.
                            // Turning it on uses the VIP discount alone, or multiplies it by
                            // comboBox14's value when checkBox2 is checked: 0.9 and 0.95 give
                            // 0.855. setshuju1 then runs and the handler returns.
                            if ((bool)dataGridView1.Rows[e.RowIndex].Cells["会员折扣"].Value)
                            {
                                dataGridView1.Rows[e.RowIndex].Cells["会员折扣"].Value = false;
                                cells12.Cells["折扣"].Value = comboBox14.SelectedValue.ToString();


                            }
                            else
                            {
                                dataGridView1.Rows[e.RowIndex].Cells["会员折扣"].Value = true;
                                if (checkBox2.Checked)
                                {
                                    cells12.Cells["折扣"].Value = (Convert.ToDecimal(comboBox14.SelectedValue.ToString()) *
                                        Convert.ToDecimal(GetSet.GetSet._VIpAigo)).ToString();
                                }
                                else
                                {

                                    cells12.Cells["折扣"].Value = GetSet.GetSet._VIpAigo;
                                }
                            }
                            setshuju1();
                            return;
                        }
                        if (this.dataGridView1.Columns["赠送积分"].Index == e.ColumnIndex)
                        {
                            DataGridViewRow cells12 = dataGridView1.Rows[e.RowIndex];
                            // The gift-points flag is flipped, then xiaoshu runs again.
                            bool bool1 = (bool)dataGridView1.Rows[e.RowIndex].Cells["赠送积分"].Value;
                            if (bool1 == true)
                            {
                                bool1 = false;
                                dataGridView1.Rows[e.RowIndex].Cells["赠送积分"].Value = bool1;
                            }
                            else
                            {
                                bool1 = true;
                                dataGridView1.Rows[e.RowIndex].Cells["赠送积分"].Value = bool1;
                            }
                            xiaoshu();

                        }
                        else
                        {
                            // Any other column hides the drop-down and opens 修改 with the selected
                            // row and its index. NxXiaoShu runs after the dialog closes.
                            comboBox17.Hide();
                            修改 xg = new 修改(dataGridView1.SelectedRows[0],
                                dataGridView1.SelectedRows[0].Index);
                            xg.ShowDialog();
                            xg.Dispose();
                            NxXiaoShu();
                        }




                    }
                    catch { }
                }
                else if (e.Button == MouseButtons.Right)
                {
                    // A right click on the header row gives index -1, so the indexer throws and
                    // the outer catch swallows it.
                    dataGridView1.Rows[e.RowIndex].Selected = true;
                }
            }
            catch { }


        }
      
    }
}
