/*
 * Event handlers for the main shop form: grid painting and sorting, window dragging from picture
 * boxes, status-bar links, skin image swaps, member lookup and reset, sales-order and goods
 * deletion, panel switching, backup and the purchase statistics summary. Most handlers read or
 * write the static settings in GetSet.GetSet and call the shared operateDatabase object or
 * DataBase.DataBase for data. Failures are usually logged through journal.journal._journal under
 * the current user, often followed by a warning box, and some are silently swallowed. Some
 * handlers depend on earlier ones: the goods grid's mouse-down selects the row that the
 * context-menu edit and delete actions then read from SelectedRows, and a panel's Click records
 * the panel that the expanding handler keeps open.
 */
#pragma warning disable 1591

namespace shopmanager
{
    using BSE.Windows.Forms;
    using Encrypt;
    using shopmanager.NxFrom;
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Diagnostics;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using System.Drawing.Imaging;
    using System.Drawing.Printing;
    using System.IO;
    using System.Text;
    using System.Windows.Forms;

    public partial class Form1 : Form
    {
        /// <summary>
        /// Four grids share operateDatabase.CellPainting, so a change there changes the painting of
        /// all of them together.
        /// </summary>
        private void dataGridView10_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }
        private void vipViewDataGridView_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }


    

 
        private void dataGridView9_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }
 
        private void dataGridView21_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            operateDatabase.CellPainting(sender, e);
        }
  

        /// <summary>
        /// Only acts when moveor is set and the form is not maximized. Mouse capture is released
        /// before the WM_SYSCOMMAND message so the window manager can take over the drag, and the
        /// command value decides what the drag does.
        /// </summary>
        private void pictureBox10_MouseDown_1(object sender, MouseEventArgs e)
        {
            if (moveor && (base.WindowState != FormWindowState.Maximized))
            {

                ReleaseCapture();
                SendMessage(base.Handle, WM_SYSCOMMAND, 0xf008, 0);
                ReleaseCapture();
            }
        }

        /// <summary>
        /// Same drag hand-off as pictureBox10, with a different system command value.
        /// </summary>
        private void pictureBox9_MouseDown_1(object sender, MouseEventArgs e)
        {
            if (moveor && (base.WindowState != FormWindowState.Maximized))
            {

                ReleaseCapture();
                SendMessage(base.Handle, WM_SYSCOMMAND, 0xf002, 0);
                ReleaseCapture();
            }
        }

        /// <summary>
        /// Same drag hand-off as pictureBox10, with a different system command value.
        /// </summary>
        private void pictureBox6_MouseDown_1(object sender, MouseEventArgs e)
        {
            if (moveor && (base.WindowState != FormWindowState.Maximized))
            {

                ReleaseCapture();
                SendMessage(base.Handle, WM_SYSCOMMAND, 0xf006, 0);
                ReleaseCapture();
            }
        }

        private void QX_CXSX_Click(object sender, EventArgs e)
        {
            // Modal dialog; it is disposed as soon as ShowDialog returns.
            NxMessage NxMessage = new NxMessage();
            NxMessage.ShowDialog();
            NxMessage.Dispose();
        }

        private void toolStripStatusLabel11_Click(object sender, EventArgs e)
        {

            // The address opens in the default browser; a failure is logged under the current user.
            try
            {

                NxFrom.GetShopUrl.NxOpen("http://wpa.qq.com/msgrd?V=0&Uin=" + GetSet.GetSet.Setxiaoshou);

            }
            catch (Exception ex)
            {

               journal.journal._journal(ex.Message,GetSet.GetSet.UserName);
            }
        }

        /// <summary>
        /// Same as toolStripStatusLabel11, but builds the address from the Setjishu setting instead
        /// of Setxiaoshou.
        /// </summary>
        private void toolStripStatusLabel12_Click(object sender, EventArgs e)
        {
            try
            {

                NxFrom.GetShopUrl.NxOpen("http://wpa.qq.com/msgrd?V=0&Uin=" + GetSet.GetSet.Setjishu);
                
            }
            catch (Exception ex)
            {

               journal.journal._journal(ex.Message,GetSet.GetSet.UserName);

            }

        }
        private void 修改ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                // Opens the edit form for the first selected row only, because the loop returns
                // after one pass. With nothing selected, nothing happens.
                if (this.dataGridView4.SelectedRows.Count > 0)
                {

                    foreach (DataGridViewRow dgvr in this.dataGridView4.SelectedRows)
                    {

                        // The row is passed along with its goods ID, so the edit form can work on
                        // the grid row directly.
                        商品资料修改 NxForm712 = new 商品资料修改(dgvr.Cells["dataGridViewTextBoxColumn1"].Value.ToString(), dgvr);
                        NxForm712.ShowDialog();
                        NxForm712.Dispose();
                        return;

                    }
                }
            }
            catch (Exception ex)
            {

              // Any failure, for example a null ID cell, is logged and shown as a generic warning.
              journal.journal._journal(ex.Message,GetSet.GetSet.UserName);
              MessageBox.Show("非法操作", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void 删除ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                // Cancel, or closing the box, leaves the data unchanged.
                if (DialogResult.OK == MessageBox.Show("一旦删除将不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk))
                {
                    foreach (DataGridViewRow dgvr in this.dataGridView4.SelectedRows)
                    {


                        // The row is removed by its GoodsID cell. Only a successful removal is
                        // written to the stock movement table.
                        if (operateDatabase.DelectShuJu(dgvr.Cells["GoodsID"].Value.ToString()))
                        {

                            // The movement quantity is always negative: a stock cell of 5 or of -5
                            // both give "-5". The current sales quantity comes from goodXSSL, and
                            // the cost and price come from the row.
                            operateDatabase.InsertT_T_kc_KCYD("商品资料删除", dgvr.Cells["dataGridViewTextBoxColumn1"].Value.ToString(), "-" + Math.Abs(Convert.ToDecimal(dgvr.Cells["dataGridViewTextBoxColumn23"].Value)).ToString(), System.DateTime.Now, "商品资料删除", operateDatabase.goodXSSL(dgvr.Cells["dataGridViewTextBoxColumn1"].Value.ToString()), dgvr.Cells["dataGridViewTextBoxColumn6"].Value.ToString(), dgvr.Cells["dataGridViewTextBoxColumn24"].Value.ToString());


                        }
                        else
                        {
                            MessageBox.Show("删除出错", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);

                        }

                    }

                    // Reloads the goods list at the current page id. The reload is skipped when no
                    // rows are selected any more.
                    if (this.dataGridView4.SelectedRows.Count > 0)
                    {

                        shangpingziliao(shangpingziliaoid);

                    }
                   
                }
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message,GetSet.GetSet.UserName);
                MessageBox.Show("非法操作", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void imageButton66_Click(object sender, EventArgs e)
        {
            会员等级管理2 NxForm711 = new 会员等级管理2();
            NxForm711.ShowDialog();
            NxForm711.Dispose();
        }

        /// <summary>
        /// Header clicks carry row index -1 and are ignored. Selecting the row here means a
        /// right-click also selects it, so the context-menu edit, delete and price-adjust actions
        /// act on the clicked row.
        /// </summary>
        private void dataGridView4_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {

            if (e.RowIndex != -1)
            {
                // Remembers the clicked row index in ZLindex for use elsewhere on the form.
                ZLindex = e.RowIndex;


                this.dataGridView4.Rows[e.RowIndex].Selected = true;
            }
        }

        /// <summary>
        /// The hand cursor makes the link-like status labels look clickable. The matching
        /// MouseLeave handler restores the default cursor.
        /// </summary>
        private void toolStripStatusLabel8_MouseEnter(object sender, EventArgs e)
        {
            this.Cursor = Cursors.Hand;
        }

        private void toolStripStatusLabel8_MouseLeave(object sender, EventArgs e)
        {
            this.Cursor = Cursors.Default;
        }

        private void toolStripStatusLabel17_MouseEnter(object sender, EventArgs e)
        {
            this.Cursor = Cursors.Hand;
        }

        private void toolStripStatusLabel17_MouseLeave(object sender, EventArgs e)
        {
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Opens the configured company address. Any failure is ignored without logging.
        /// </summary>
        private void toolStripStatusLabel8_Click(object sender, EventArgs e)
        {
            try
            {
                NxFrom.GetShopUrl.NxOpen(GetSet.GetSet.SetCompayUrl);
            }
            catch
            {
            }
        }




        /// <summary>
        /// Deletes the selected sales orders and gives back the quantities they took. For each
        /// order, the stock side is corrected first and the order tables are deleted afterwards.
        /// </summary>
        private void imageButton53_Click(object sender, EventArgs e)
        {
            if (DialogResult.Cancel == MessageBox.Show("一旦删除将不可恢复", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk))
            {

                return;
            }
            if (this.dataGridView2.SelectedRows.Count > 0)
            {
                DataGridViewRow dvrsb = null;

                foreach (DataGridViewRow dgvr in this.dataGridView2.SelectedRows)
                {

                    #region

                    try
                    {

                        // The detail lines must be read before T_XiaoFei_D is deleted further
                        // down, because the quantities to give back come only from them.
                        DataTable DataTable = DataBase.DataBase.SelectDataTable("select * from T_XiaoFei_D where M_ID ='" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().Replace("'", "''") + "'");
                        foreach (DataRow DataRow in DataTable.Rows)
                        {
                          try
                          {

                            decimal XSSP = new decimal(0);

                            string Str = "";
                            // NxUserKuChun chooses the column that is adjusted: KCSL when it is
                            // set, XSSL when it is not. The same flag is checked again for the
                            // update, so the column that is read is also the column that is
                            // written.
                            if (GetSet.GetSet.NxUserKuChun)
                            {

                                // Rows[0] assumes the good still exists. If it has been removed,
                                // the exception skips stock correction for this line only, and
                                // the catch below logs and reports it.
                                XSSP = Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select  * from T_JCZL_Goods where GoodID ='" + DataRow["GoodID"].ToString().Replace("'", "''") + "'").Rows[0]["KCSL"].ToString());
                                // Str keeps the value before the change, for the movement record.
                                Str = XSSP.ToString();

                            }
                            else
                            {

                                XSSP = Convert.ToDecimal(DataBase.DataBase.SelectDataTable("select  * from T_JCZL_Goods where GoodID ='" + DataRow["GoodID"].ToString().Replace("'", "''") + "'").Rows[0]["XSSL"].ToString());
                                Str = XSSP.ToString();
                            }

                            StringBuilder sb = new StringBuilder();

                            // The line quantity is added back. For example, KCSL 10 and Sl 3 are
                            // written back as 13, and the movement record stores "10" as before
                            // and "13" as after.
                            XSSP += Convert.ToDecimal(DataRow["Sl"].ToString());
                            if (GetSet.GetSet.NxUserKuChun)
                            {
                                sb.Append("update T_JCZL_Goods set KCSL = " + XSSP + " where GoodID='" + DataRow["GoodID"].ToString().Replace("'", "''") + "'");
                                DataBase.DataBase.execnonsql(sb.ToString());
                            }
                            else
                            {
                                sb.Append("update T_JCZL_Goods set XSSL = " + XSSP + " where GoodID='" + DataRow["GoodID"].ToString().Replace("'", "''") + "'");
                                DataBase.DataBase.execnonsql(sb.ToString());
                            }
                            operateDatabase.InsertT_T_kc_KCYD("销售单删除", DataRow["GoodID"].ToString(), Str, System.DateTime.Now, " 销售单删除 销售单：" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString(), XSSP.ToString(), DataRow["CostPrice"].ToString(), DataRow["OutPrice"].ToString());

                          }
                          catch (Exception ex)
                          {
                              journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                              MessageBox.Show("库存更新出错：" + DataRow["GoodID"].ToString(), "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                          }
                        }

                    }
                    catch (Exception ex)
                    {
                        // A failure to read an order's detail lines is reported, but the deletes
                        // below still run for that order.
                        journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                        MessageBox.Show("库存更新出错", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    }

                    // Member consumption rows are deleted before the plain sales rows, and each
                    // detail table before its master, all keyed by the same M_ID.
                    DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_D WHERE M_ID='" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().Replace("'", "''") + "' ");
                    DataBase.DataBase.execnonsql("DELETE FROM T_VIP_XiaoFei_M WHERE M_ID='" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().Replace("'", "''") + "' ");
                    DataBase.DataBase.execnonsql("DELETE FROM T_XiaoFei_D WHERE M_ID='" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().Replace("'", "''") + "' ");
                    DataBase.DataBase.execnonsql("DELETE FROM T_XiaoFei_M WHERE M_ID='" + dgvr.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().Replace("'", "''") + "' ");
                    
                    // dvrsb ends up holding the last row processed in the loop.
                    dvrsb = dgvr;
                    #endregion
                    journal.journal._journal("删除了销售单", GetSet.GetSet.UserName);

                }
                if (dvrsb != null)
                {
                    // The grid is bound, so the row goes from its DataView (Mono's Rows.Remove on a bound grid drops
                    // a different grid row and leaves the data as it was).
                    ((DataRowView)dvrsb.DataBoundItem).Delete();
                }
            }
        }

        /// <summary>
        /// Does nothing when _FilePath is null or empty. The file name includes only the long date
        /// string, so two backups on the same day target the same name.
        /// </summary>
        private void savebak()
        {

            if ((GetSet.GetSet._FilePath != "") && (GetSet.GetSet._FilePath != null))
            {


                try
                {
                    if (Directory.Exists(GetSet.GetSet._FilePath))
                    {
                        // The configured folder is used only if it already exists. Otherwise the
                        // backup goes to BackBase under the startup folder.
                        MD5.DESEncrypt(GetSet.GetSet._FilePath + "\\" + "开心店铺数据库备份" + System.DateTime.Now.ToLongDateString() + "（提示你：请妥善保管）.bck");

                    }
                    else
                    {
                        if (!Directory.Exists(Application.StartupPath + @"\BackBase"))
                        {

                            // BackBase is created on first use.
                            Directory.CreateDirectory(Application.StartupPath + @"\BackBase");
                        }

                        MD5.DESEncrypt(Application.StartupPath + @"\BackBase\" + "开心店铺数据库备份" + System.DateTime.Now.ToLongDateString() + "（提示你：请妥善保管）.bck");

                    }
                }
                catch (Exception ex)
                {
                    // A bad path or any failure during the call is logged and reported as a failed
                    // backup.
                    journal.journal._journal(ex.Message,GetSet.GetSet.UserName);
                    MessageBox.Show("对不起访问路径有误！数据库备份失败", "错误", MessageBoxButtons.OK, MessageBoxIcon.Warning);





                }
            }
        }

        /// <summary>
        /// Sorting restyles the rows, so the low-stock highlight is applied again after each sort.
        /// </summary>
        private void dataGridView10_Sorted(object sender, EventArgs e)
        {

            foreach (DataGridViewRow xsmx in this.dataGridView10.Rows)
            {

                try
                {
                    // A row is highlighted when Alarm is at least column 82 plus XSSL. For
                    // example, with Alarm 5, a value of 3 and XSSL 1, the total 4 is not above 5,
                    // so the row is highlighted. Rows whose cells do not convert are skipped by
                    // the empty catch.
                    if (Convert.ToDecimal(GetSet.GetSet.Alarm) >= Convert.ToDecimal(xsmx.Cells["dataGridViewTextBoxColumn82"].Value) + Convert.ToDecimal(xsmx.Cells["XSSL"].Value))
                    {

                        // The configured colour NxKunColor is used only when NxKuCunColor is
                        // non-empty. Otherwise the row text is blue.
                        if (GetSet.GetSet.NxKuCunColor != null)
                        {
                            if (GetSet.GetSet.NxKuCunColor != "")
                            {

                                xsmx.DefaultCellStyle.ForeColor = GetSet.GetSet.NxKunColor;
                            }
                            else
                            {


                                xsmx.DefaultCellStyle.ForeColor = Color.Blue;

                            }
                        }
                        else
                        {


                            xsmx.DefaultCellStyle.ForeColor = Color.Blue;

                        }
                        // Highlighted rows are also shown in bold, whichever colour is used.
                        xsmx.DefaultCellStyle.Font = new System.Drawing.Font("宋体", 9.0f, System.Drawing.FontStyle.Bold);
                    }

                }
                catch
                { 

                }

            }

        }
        /// <summary>
        /// After sorting, order rows whose M_ID contains "XT" are shown in red again. Rows with a
        /// null ID are skipped by the catch.
        /// </summary>
        private void dataGridView2_Sorted(object sender, EventArgs e)
        {
           
            foreach (DataGridViewRow xsmx in this.dataGridView2.Rows)
            {

                try
                {
                    try
                    {

                        if (xsmx.Cells["mIDDataGridViewTextBoxColumn"].Value.ToString().IndexOf("XT") != -1)
                        {
                            xsmx.DefaultCellStyle.ForeColor = Color.Red;
                        }
                    }
                    catch
                    { 
                    
                    }

                }
                catch
                {

                }

            }
        }
        private void dataGridView4_Sorted(object sender, EventArgs e)
        {


        }

 

        /// <summary>
        /// Runs on the UI thread after the background worker ends. The steps go in order, so if the
        /// advertisement address fails to parse as a Uri, the version and company labels are
        /// already set and the error is swallowed.
        /// </summary>
        private void backgroundWorker3_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

       
            try
            {
                // An empty VerSion leaves the version label's current text unchanged.
                if (VerSion != "")
                {
                    toolStripStatusLabel31.Text = VerSion;
                }
             
                toolStripStatusLabel8.Text = GetSet.GetSet.SetCompayUrl;
                webBrowser4.Url = new Uri(GetSet.GetSet.SoftwareGuangGao);

            }
            catch
            {
            }
        }

        

        /// <summary>
        /// Same action as clicking the company status label.
        /// </summary>
        private void imageButton67_Click(object sender, EventArgs e)
        {
            try
            {
                NxFrom.GetShopUrl.NxOpen(GetSet.GetSet.SetCompayUrl);
            }
            catch
            {
            }

        }





        private void imageButton68_Click(object sender, EventArgs e)
        {
            try
            {
                // Starts the updater from the working folder with intptr's string form as its only
                // argument. A missing executable is ignored.
                Process.Start("fenledorUpdate.exe", intptr.ToString());
            }
            catch
            {


            }

        }

        /// <summary>
        /// Shows the GetShopUrl form without blocking. Failures are ignored.
        /// </summary>
        private void StarMessageRec()
        {

            try
            {
                NxFrom.GetShopUrl GetShopUrl = new NxFrom.GetShopUrl();
                GetShopUrl.Show();
            }
            catch { 

            }
        }

        /// <summary>
        /// Each skinned picture box has three images: mouse down, enter and leave. Each state loads
        /// a different resource key from the current skin file NxPiFuFileName.
        /// </summary>
        private void pictureBox12_MouseDown_1(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox12.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0028");
        }

        /// <summary>
        /// Disposes the image being replaced so repeated hovering does not pile up undisposed
        /// images. The sender must be a PictureBox, because the as-cast gives null for any other
        /// control and the Image access then throws.
        /// </summary>
        private void NxDispose(object sender)
        {
            PictureBox PictureBox = sender as PictureBox;
            if (PictureBox.Image != null)
            {
                PictureBox.Image.Dispose();
            }
        }

        private void pictureBox12_MouseEnter_1(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox12.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_028");
        }

        private void pictureBox12_MouseLeave_1(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox12.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_28");
        }

        private void imageButton68_Click_1(object sender, EventArgs e)
        {
            deleVip();


        }

        /// <summary>
        /// Clears the current member from the sale and returns each line's price to non-member
        /// terms. When label2 is empty no member is loaded, and only the combo box is hidden.
        /// </summary>
        private void deleVip()
        {
            comboBox17.Hide();
            if (label2.Text != "")
            {


                DialogResult dr = MessageBox.Show("你确定重置该会员", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                if (dr == DialogResult.OK)
                {
                    vipID = "";
                    textBox1.Tag = null;
                    textBox1.Text = "";
                    label2.Text = "姓名：";
                    label3.Text = "等级：";
                    label58.Text = "积分：";
                    GetSet.GetSet.Pos58aigo = false;
                    GetSet.GetSet.Pos58aigo = false;
                    try
                    {
                        this.dataGridView1.Columns["会员折扣"].Visible = false;
                        this.dataGridView1.Columns["赠送积分"].Visible = false;
                    }
                    catch
                    { 
                    
                    }
                    // Lines that had a member discount get the discount selected in comboBox14
                    // back. Every line loses its bonus-points flag.
                    foreach (DataGridViewRow DataGridViewRow in this.dataGridView1.Rows)
                    {
                        if ((bool)DataGridViewRow.Cells["会员折扣"].Value)
                        {
                            DataGridViewRow.Cells["折扣"].Value = this.comboBox14.SelectedValue.ToString();

        
                            DataGridViewRow.Cells["会员折扣"].Value = false;
                        }
                        DataGridViewRow.Cells["赠送积分"].Value = false;
                    }

                    // setshuju1 recomputes the sale after the discounts are reset, and _VIpAigo is
                    // cleared only after that call.
                    setshuju1();
                    GetSet.GetSet._VIpAigo = "";
                }
            }


        }

        private void imageButton70_Click(object sender, EventArgs e)
        {
            // Only the first selected purchase row is edited. Afterwards the purchase list is
            // reloaded at CaiGouJinHuoid so any changes show.
            if (dataGridView8.SelectedRows.Count > 0)
            {
                进货单修改 NxForm74 = new 进货单修改(dataGridView8.SelectedRows[0]);
                NxForm74.ShowDialog();
                NxForm74.Dispose();
                CaiGouJinHuo(CaiGouJinHuoid);
            }
            else
            {
                MessageBox.Show("请选择补录行！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);


            }
        }

        /// <summary>
        /// 进货：新的进货批次（进货单修改，不带进货行）
        /// </summary>
        private void imageButtonJinHuo_Click(object sender, EventArgs e)
        {
            // Passing null opens the same form for a new entry. The list is reloaded afterwards,
            // as for an edit.
            进货单修改 NxForm = new 进货单修改(null);
            NxForm.ShowDialog();
            NxForm.Dispose();
            CaiGouJinHuo(CaiGouJinHuoid);
        }

        private void imageButton71_Click(object sender, EventArgs e)
        {
            DialogResult dr = MessageBox.Show("你确定要切换用户", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
            if (dr == DialogResult.OK)
            {
                // Nxdr shows the login dialog owned by this window. Only OK switches the user.
                // Later journal entries use GetSet.GetSet.UserName, so they are logged under the
                // new user.
                if (NxSetUser.Nxdr(this.Handle) == DialogResult.OK)
                {
                    this.comboBox1.Text = NxSetUser.UserName;
                    GetSet.GetSet.UserName = NxSetUser.UserName;
                }
            }


        }

        private void pos58aigoCheckBox_CheckedChanged(object sender, EventArgs e)
        {
            xiaoshu();
        }

        private void textBox1_KeyUp(object sender, KeyEventArgs e)
        {
        
      
                // Only Enter triggers the lookup.
                if (e.KeyCode == Keys.Return)
                {

                    // Every card match is added to operateDatabase.Vip and written into the UI and
                    // settings, so with several matches the last one decides what is shown. With
                    // no match the labels keep their previous values.
                    foreach (DataRow DataRow in operateDatabase.Select_Huiyuan_CardNO(textBox1.Text.Trim()).Rows)
                    {
                        DataRow DataRow1 = operateDatabase.Vip.NewRow();
                        DataRow1["ID"] = DataRow["XH"].ToString();
                        DataRow1["VipName"] = DataRow["VipName"].ToString();
                        DataRow1["MC"] = DataRow["MC"].ToString();
                        DataRow1["CardPoint"] = DataRow["CardPoint"].ToString();
                        DataRow1["VIpAigo"] = DataRow["VIpAigo"].ToString();
                        DataRow1["CardNO"] = DataRow["CardNO"].ToString();
                        operateDatabase._HyKH = DataRow["CardNO"].ToString();
                        operateDatabase.Vip.Rows.Add(DataRow1);
                        vipID = DataRow["XH"].ToString();
                        textBox1.Tag = DataRow["XH"].ToString();
                        textBox1.Text = DataRow["CardNO"].ToString();

                        label2.Text = "姓名：" + DataRow["VipName"].ToString();
                        label3.Text = "等级：" + DataRow["MC"].ToString();
                        label58.Text = "积分：" + DataRow["CardPoint"].ToString();
                        GetSet.GetSet.Pos58aigo = true;
                        comboBox17.Hide();
                        // setshuju applies the member's VIpAigo value to the sale before the same
                        // value is stored in the global setting.
                        setshuju(DataRow["VIpAigo"].ToString());
                        GetSet.GetSet._VIpAigo = DataRow["VIpAigo"].ToString();
                        this.dataGridView1.Columns["会员折扣"].Visible = true;
                        this.dataGridView1.Columns["赠送积分"].Visible = true;

                    }

                    // Runs whether or not a card was found.
                    setsss();

                }
        }

        /// <summary>
        /// Each panel's Click only records which panel was chosen, and xPanderPanel1_PanelExpanding
        /// reads that choice.
        /// </summary>
        private void xPanderPanel8_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.xPanderPanel8;
        }

        private void xPanderPanel2_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.xPanderPanel2;
        }
        private void xPanderPanel3_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.xPanderPanel3;
        }
        private void xPanderPanel4_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.xPanderPanel4;
        }
        private void QX_TJCX_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.QX_TJCX;
        }
        private void QX_XTSZ_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.QX_XTSZ;
        }
        private void xPanderPanel7_Click(object sender, EventArgs e)
        {
            XPanderPanelindex = this.xPanderPanel7;
        }
        /// <summary>
        /// Keeps only the panel recorded in XPanderPanelindex expanded and collapses all the
        /// others. If no panel matches, all of them collapse and panel14 stays as it was.
        /// </summary>
        private void xPanderPanel1_PanelExpanding(object sender, XPanderStateChangeEventArgs e)
        {
            foreach (XPanderPanel XPanderPanel in this.xPanderPanelList1.Controls)
            {
                if (XPanderPanel == XPanderPanelindex)
                {
                    HidPanel();
                    this.panel14.Show();
                    // panel14 is placed at the origin and then docked to fill, after HidPanel has
                    // hidden the other content panels.
                    this.panel14.Location = new Point(0, 0);
                    this.panel14.Dock = DockStyle.Fill;
                    XPanderPanel.Expand = true;
                }
                else
                {
                    XPanderPanel.Expand = false;
                }
            }
        }

        private void pictureBox29_Click(object sender, EventArgs e)
        {
            // The modal form is disposed as soon as ShowDialog returns.
            短信购买 buy = new 短信购买();
            buy.ShowDialog();
            buy.Dispose();
        }

        private void pictureBox29_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox29.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0027");

        }

        private void pictureBox29_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox29.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_271");

        }

        private void pictureBox29_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox29.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_027");

        }

        private void treeView1_NodeMouseClick(object sender, TreeNodeMouseClickEventArgs e)
        {
            // Choosing a category resets the page id to 0, so the goods list restarts at its first
            // page for that category.
            this.selectedCategory = e.Node;
            this.shangpingziliaoid = 0;
            this.shangpingziliao(this.shangpingziliaoid);
        }

        private void pictureBox30_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox30.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0030");
        }

        private void pictureBox30_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox30.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_030");
        }

        private void pictureBox30_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox30.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_30");
        }

        private void pictureBox30_Click(object sender, EventArgs e)
        {
            换货 NxForm73 = new 换货();
            NxForm73.ShowDialog();
            NxForm73.Dispose();
            // The exchange dialog may change operateDatabase.XS_D, so the sales order label is
            // refreshed after it closes.
            this.label5.Text = "销售单：" + operateDatabase.XS_D;
        }









        private void imageButton39_Click(object sender, EventArgs e)
        {

            // Only the first selected row gets a price-adjust dialog, because the loop returns
            // after one pass.
            foreach (DataGridViewRow DataGridViewRow in this.dataGridView4.SelectedRows)
            {
                调价 diaojia = new 调价(DataGridViewRow);
                diaojia.ShowDialog();
                diaojia.Dispose();
                return;
            }

        }

        private void pictureBox31_Click(object sender, EventArgs e)
        {
            新增类别 NxForm75 = new 新增类别();
            NxForm75.ShowDialog();
            NxForm75.Dispose();
            // Reloads the form's data so the new category appears.
            this.LoadData();
        }

        private void pictureBox31_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox31.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0032");
        }

        private void pictureBox31_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox31.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_032");
        }

        private void pictureBox31_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox31.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_32");
        }

        private void pictureBox32_Click(object sender, EventArgs e)
        {
            // The supplier form receives the current permission value quanxian.
            添加供应商 NxForm76 = new 添加供应商(quanxian);
            NxForm76.ShowDialog();
            NxForm76.Dispose();
        }

        private void pictureBox32_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox32.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0034");
        }

        private void pictureBox32_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox32.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_034");
        }

        private void pictureBox32_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox32.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_34");
        }

        private void pictureBox33_Click(object sender, EventArgs e)
        {
            运行日志 NxForm77 = new 运行日志();
            NxForm77.ShowDialog();
            NxForm77.Dispose();
        }

        private void pictureBox33_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox33.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0036");
        }

        private void pictureBox33_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox33.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_036");
        }

        private void pictureBox33_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox33.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_36");
        }

        private void pictureBox34_Click(object sender, EventArgs e)
        {
            // Does nothing while panel15 is visible. Otherwise it switches the data view to the
            // purchase-return mode.
            if (this.panel15.Visible)
            {
                return;
            }
            this.SetShuJU("采购退货");
        }

        private void pictureBox34_MouseDown(object sender, MouseEventArgs e)
        {
            NxDispose(sender);
            pictureBox34.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0037");
        }

        private void pictureBox34_MouseEnter(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox34.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_037");
        }

        private void pictureBox34_MouseLeave(object sender, EventArgs e)
        {
            NxDispose(sender);
            pictureBox34.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_37");
        }

        private void imageButton53_Click_1(object sender, EventArgs e)
        {
            // Opens the menu directly below the button by using the button's height as the
            // vertical offset.
            this.contextMenuStrip13.Show(this.imageButton53, new Point(0, this.imageButton53.Height));
        }

        private void imageButton69_Click(object sender, EventArgs e)
        {

            this.contextMenuStrip14.Show(this.imageButton69, new Point(0, this.imageButton69.Height));
        }

        private void comboBox5_SelectedIndexChanged(object sender, EventArgs e)
        {

            // Each listed text selects a date range in operateDatabase. Any other text falls back
            // to today. The statistics reload afterwards in every case.
            switch (comboBox5.Text)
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
            loadTongji();
        }

        private void imageButton40_Click(object sender, EventArgs e)
        {
            // dateTimePicker23 gives the start and dateTimePicker22 gives the end of a custom
            // range, and both replace the preset range.
            operateDatabase.FristTime = this.dateTimePicker23.Value;
            operateDatabase.NextTime = this.dateTimePicker22.Value;
            loadTongji();
        }

        /// <summary>
        /// Binds the supplier summary, then counts the rows and adds up their quantity and amount.
        /// For example, rows with quantities 2 and 3 and amounts 10.5 and 4 show a count of 2, a
        /// quantity of 5 and an amount of 14.5.
        /// </summary>
        private void loadTongji()
        { 
            
            this.dataGridView19.DataSource = operateDatabase.GetGHS_M();

            int TSDS = 0;
            decimal SLHJ = new decimal(0);
            decimal JEHJ = new decimal(0);
            foreach (DataGridViewRow DataGridViewRow in this.dataGridView19.Rows)
            {
                TSDS++;
                SLHJ += Convert.ToDecimal(DataGridViewRow.Cells["sLDataGridViewTextBoxColumn5"].Value.ToString());
                JEHJ += Convert.ToDecimal(DataGridViewRow.Cells["moneyDataGridViewTextBoxColumn"].Value.ToString());
            }
            this.textBox83.Text = TSDS.ToString();
            this.textBox86.Text = SLHJ.ToString();
            this.textBox85.Text = JEHJ.ToString();
        }
    }




}
