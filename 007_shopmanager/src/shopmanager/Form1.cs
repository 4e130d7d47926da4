/*
 * Runs the main window of the shop program. A DefWndProc override handles numeric custom window
 * messages: it reloads skin resources and button images, reapplies menu rights, refreshes grids,
 * records window handles, or backs up and exits. Sidebar picture boxes swap their images on hover
 * and press, and on click they pass a screen name to SetShuJU, which hides the panels in the
 * right-hand pane and shows one, or opens a modal dialog. Cart totals are recomputed from the cart
 * table or grid rows into three labels and payableTotal. Form1_Load binds the cart, worker lists
 * and discount combo, then starts tree loading, a version lookup and two timers, and a close by
 * the user is turned into message 9999.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.IO;
using BSE.Windows.Forms;

namespace shopmanager
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Custom message numbers are checked before default processing. The two if blocks are
        /// separate from the switch, so 7979 and 7975 also fall to its default branch and still
        /// reach base.DefWndProc after their own work.
        /// </summary>
        protected override void DefWndProc(ref Message m)
        {
            // Skin change: the stored skin name becomes the active resource file first, because
            // SkinValue and NxSetImageButtom both read GetSet.GetSet.NxPiFuFileName; doing this
            // later would reload the old skin's images.
            if (m.Msg == 7979)
            {
                try
                {
                    GetSet.GetSet.NxPiFuFileName = GetSet.GetSet.NxSkin;
                    ApplySkinResources();
                    NxSetImageButtom();
                    LoadQX.LoadQX.NxSkin(xPanderPanelList1, (Control)splitContainer1.Panel2);
                    SetText();
                    // Grid redraw comes after every skin value and colour has been stored, so the
                    // visible grids repaint with the new settings.
                    RedrawVisiblePanels();
                    GC.Collect();
                }
                catch (Exception ex)
                {
                    // A failure while reskinning is logged under the current user name and the
                    // whole application ends.
                    journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                    Application.Exit();
                }
            }
            // Reapplies the current skin without changing NxPiFuFileName, reloads the menu rights
            // for NxFrom.NxSetUser.WorkerID (also kept in quanxian), then fills the right pane
            // with panel14.
            if (m.Msg == 7975)
            {
                try
                {
                    ApplySkinResources();
                    NxSetImageButtom();
                    quanxian = NxFrom.NxSetUser.WorkerID;
                    LoadQX.LoadQX.QX(xPanderPanelList1, NxFrom.NxSetUser.WorkerID, (Control)splitContainer1.Panel2);
                    SetText();
                    RedrawVisiblePanels();
                    // Unlike ShowPanel, HidPanel is not called here, so panel14 is made visible
                    // and docked without the other pane panels being hidden first.
                    panel14.Visible = true;
                    panel14.Location = new Point(0, 0);
                    panel14.Dock = DockStyle.Fill;
                    GC.Collect();
                }
                catch (Exception ex)
                {
                    journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                    Application.Exit();
                }
            }

            switch (m.Msg)
            {
                // The sender's WParam is kept as a handle in GetSet.GetSet._intptr, the window
                // stops being TopMost and moveor is set; failures are logged and also shown in
                // full.
                case 9966:
                    try
                    {
                        GetSet.GetSet._intptr = m.WParam;
                        TopMost = false;
                        moveor = true;
                    }
                    catch (Exception ex)
                    {
                        journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                        MessageBox.Show(ex.ToString());
                    }
                    break;
                case 7887:
                    // The WParam of this message is stored globally as Myintptr for use elsewhere.
                    GetSet.GetSet.Myintptr = m.WParam;
                    break;
                // Form1_FormClosing sends this message on a user close, so savebak runs before
                // Application.Exit every time the user closes the window.
                case 9999:
                    savebak();
                    Application.Exit();
                    break;
                case 9988:
                    // The WParam becomes Chuxiao, the window that SetShuJU later signals with the
                    // same number 9988 when the SMS panel is shown.
                    Chuxiao = m.WParam;
                    break;
                case 6657:
                    dateTimePicker1.Value = DateTime.Now;
                    // PostMessage only queues 8853 for Pos.NsHand and returns at once, so this
                    // handler doesn't wait for that window.
                    PostMessage(Pos.NsHand, 8853, IntPtr.Zero, IntPtr.Zero);
                    break;
                case 9991:
                    try
                    {
                        // Clears dataGridView11 and reloads the member grid filtered by the
                        // trimmed text of textBox18; any error is ignored and leaves the grids as
                        // they are.
                        dataGridView11.DataSource = null;
                        vipViewDataGridView.DataSource = operateDatabase.GetVipTable(textBox18.Text.Trim());
                    }
                    catch
                    {
                    }
                    break;
                case 9992:
                    try
                    {
                        // Passing a null category reloads the goods and stock grids unfiltered,
                        // then the category tree restarts on backgroundWorker1, today's daily
                        // detail reloads and the lines of selectedOrder are fetched again.
                        dataGridView4.DataSource = operateDatabase.SetXiaoShouDataGridView(null);
                        dataGridView14.DataSource = null;
                        dataGridView10.DataSource = operateDatabase.SetXiaoShouDataGridView(null);
                        GetSet.GetSet.bgW1 = backgroundWorker1;
                        GetSet.GetSet.StarbgW1();
                        SetTable(SelectDate.today);
                        dataGridView3.DataSource = (selectedOrderLines = operateDatabase.SetSHuJU(selectedOrder));
                    }
                    catch
                    {
                    }
                    GC.Collect();
                    // After the refresh, a new shopmanager.Load object gets setform called, and
                    // then this form is disposed through base.Dispose.
                    shopmanager.Load load = new shopmanager.Load();
                    load.setform();
                    base.Dispose();
                    GC.Collect();
                    break;
                case 9993:
                    WindowState = FormWindowState.Minimized;
                    break;
                case 9994:
                    try
                    {
                        // Reloads today's purchases and the return ranking, with an empty string
                        // passed as the ranking filter.
                        dataGridView8.DataSource = operateDatabase.SetJinHuoView(SelectDate.today);
                        dataGridView7.DataSource = operateDatabase.GetTuiHuoPaiHang("");
                    }
                    catch
                    {
                    }
                    break;
                default:
                    // Every message not handled above gets default window processing.
                    base.DefWndProc(ref m);
                    break;
            }
        }

        private static object SkinValue(string key)
        {
            // Looks up one named resource in the current skin file. Callers cast or convert the
            // returned object for each key, so a key that holds a value of another type throws at
            // the call site.
            return NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, key);
        }

        private void ApplySkinResources()
        {
            // Every value comes from the skin file named in NxPiFuFileName, which must already be
            // set. Title offset, images, both border margin sets, print title colours and grid
            // header colours go into shared static state.
            GetSet.GetSet.NxTop = Convert.ToInt32(SkinValue("Titleposition"));
            GetSet.GetSet.NxBackGrongImg = (Image)SkinValue("Main");
            GetSet.GetSet.BackGrongImg = (Image)SkinValue("MainChlide");
            GetSet.GetSet.LogoImg = (Image)SkinValue("Logo");
            // BorderStype takes its margins in the order top, down, left, right, matching the four
            // keys read here.
            GetSet.GetSet.NxBorderStype = new BorderStype(
                Convert.ToInt32(SkinValue("BorderStype_Top")),
                Convert.ToInt32(SkinValue("BorderStype_Down")),
                Convert.ToInt32(SkinValue("BorderStype_Left")),
                Convert.ToInt32(SkinValue("BorderStype_Right")));
            PrintFrom.TitleColor_top = SkinValue("TitleColor_top").ToString();
            PrintFrom.TitleColor_end = SkinValue("TitleColor_end").ToString();
            GetSet.GetSet.NxMainBorderStype = new NxMainBorderStype(
                Convert.ToInt32(SkinValue("NxMainBorderStype_Top")),
                Convert.ToInt32(SkinValue("NxMainBorderStype_Down")),
                Convert.ToInt32(SkinValue("NxMainBorderStype_Left")),
                Convert.ToInt32(SkinValue("NxMainBorderStype_Right")));
            // Grid header colours are stored as text in the skin and turned into Color values
            // through LoadQX.LoadQX.NxGetColor.
            GetSet.GetSet.DataGridViewColumnBegin = NxGetColor(SkinValue("DataGridViewColumnBegin").ToString());
            GetSet.GetSet.DataGridViewColumnMiddle = NxGetColor(SkinValue("DataGridViewColumnMiddle").ToString());
            GetSet.GetSet.DataGridViewColumnEnd = NxGetColor(SkinValue("DataGridViewColumnEnd").ToString());
        }

        private void RedrawVisiblePanels()
        {
            // Refreshes grids only inside panels that are currently visible in the right pane.
            // Each child of Panel2 is cast to Panel, so a child of another type throws, and the
            // DefWndProc callers catch that, log it and exit.
            foreach (Control control in splitContainer1.Panel2.Controls)
            {
                Panel panel = (Panel)control;
                if (panel.Visible)
                {
                    HuiZHiDV(panel);
                }
            }
        }

        private void ShowPanel(Control panel)
        {
            // HidPanel hides the pane panels and closes both tree drop-downs first, so the chosen
            // panel replaces whatever was shown; Location is reset before Dock is set to Fill.
            HidPanel();
            panel.Visible = true;
            panel.Location = new Point(0, 0);
            panel.Dock = DockStyle.Fill;
        }

        private void SetShuJU(string name)
        {
            try
            {
                // Screen names from the sidebar either show a right-pane panel or open a modal
                // dialog that is disposed as soon as it closes. A name matching no case does
                // nothing, and any exception ends the routing silently.
                switch (name)
                {
                    case "采购退货":
                        ShowPanel(panel15);
                        break;
                    case "员工管理":
                        员工管理 staffForm = new 员工管理();
                        staffForm.ShowDialog();
                        staffForm.Dispose();
                        break;
                    case "收支管理":
                        收支管理 accountsForm = new 收支管理();
                        accountsForm.ShowDialog();
                        accountsForm.Dispose();
                        break;
                    case "用户与权限":
                        用户权限 rightsForm = new 用户权限();
                        rightsForm.ShowDialog();
                        rightsForm.Dispose();
                        break;
                    case "备份及还原":
                        // The main window handle is stored globally and also passed to the backup
                        // dialog.
                        GetSet.GetSet.MainHwnd = this.Handle;
                        beifenyuhuanyuan backupForm = new beifenyuhuanyuan(this.Handle);
                        backupForm.ShowDialog();
                        backupForm.Dispose();
                        break;
                    case "基本设定":
                        // After the settings dialog closes, the date picker lock, the discount
                        // combo binding and the stock-field visibility are reapplied from the
                        // values it stored in GetSet.GetSet.
                        dataGridView1.Tag = null;
                        基本设定 settingsForm = new 基本设定(this);
                        settingsForm.ShowDialog();
                        settingsForm.Dispose();
                        dateTimePicker1.Enabled = GetSet.GetSet.NxSetDateTime;
                        operateDatabase.NxCom = comboBox14;
                        textBox75.Visible = GetSet.GetSet.NxUserKuChun;
                        label94.Visible = GetSet.GetSet.NxUserKuChun;
                        textBox74.Enabled = GetSet.GetSet.NxUserKuChun;
                        label149.Enabled = GetSet.GetSet.NxUserKuChun;
                        // The stock grid is only repainted when its panel is the one showing.
                        if (dangqiankucun.Visible)
                        {
                            dataGridView10.Refresh();
                        }
                        // When no member discount ratio is held in _VIpAigo, which
                        // pictureBox4_Click sets on choosing a member, the points and
                        // member-discount columns of the cart are hidden again.
                        if (string.IsNullOrEmpty(GetSet.GetSet._VIpAigo))
                        {
                            foreach (DataGridViewColumn column in dataGridView1.Columns)
                            {
                                if (column.HeaderText == "赠送积分")
                                {
                                    column.Visible = false;
                                }
                                else if (column.HeaderText == "会员折扣")
                                {
                                    column.Visible = false;
                                }
                            }
                        }
                        break;
                    case "年销售统计":
                        ShowPanel(xiaoshounianbaobiao);
                        break;
                    case "月销售统计":
                        ShowPanel(xiaoshouyuebaobiao);
                        break;
                    case "促销短信":
                        ShowPanel(chuxiaoduanxin);
                        // Chuxiao stays IntPtr.Zero until a window registers itself with message
                        // 9988; SendMessage then waits until that window has handled 9988.
                        if (Chuxiao != IntPtr.Zero)
                        {
                            SendMessage(Chuxiao, 9988, IntPtr.Zero, IntPtr.Zero);
                        }
                        break;
                    case "日销售统计":
                        ShowPanel(xiaoshouribaobiao);
                        break;
                    case "员工业绩排行":
                        ShowPanel(yuangongyejipaihangbang);
                        break;
                    case "商品销售":
                        ShowPanel(xiaoshou);
                        break;
                    case "销售退货":
                        销售退换货 returnForm = new 销售退换货(comboBox1.Text, comboBox1);
                        returnForm.ShowDialog();
                        // Disposed at once: under Mono a closed form left to the finalizer lays out its date
                        // picker with freed fonts when the message boxes it owned are collected.
                        returnForm.Dispose();
                        break;
                    case "每日明细":
                        ShowPanel(meirimingxiVIEW);
                        break;
                    case "会员资料":
                        ShowPanel(huiyuanziliao);
                        break;
                    case "礼品赠送":
                        ShowPanel(lipingzengshong);
                        break;
                    case "商品资料":
                        ShowPanel(shangpinziliao);
                        break;
                    case "采购进货":
                        ShowPanel(caigoujinghuo);
                        break;
                    case "库存异动":
                        ShowPanel(KunCunYiDong);
                        break;
                    case "当前库存":
                        ShowPanel(dangqiankucun);
                        // Stock reloads for the first root of treeView1, or for a null category
                        // when the tree is empty. The Sorted handler is then called directly, as
                        // SetTable does for dataGridView2, so the work it does after a sort also
                        // runs after the rebind.
                        dataGridView10.DataSource = operateDatabase.SetXiaoShouDataGridView(treeView1.Nodes.Count > 0 ? treeView1.Nodes[0] : null);
                        dataGridView10_Sorted(dataGridView10, EventArgs.Empty);
                        break;
                    case "会员消费排行":
                        ShowPanel(huiyuanxiaofeitongji);
                        break;
                    case "商品销售排行":
                        ShowPanel(shangpinxiaoshoupaihang);
                        break;
                    case "商品退货排行":
                        ShowPanel(tuihuopaihangbang);
                        break;
                }
                // Collection also runs after the dialog routes, once each modal form has been
                // disposed.
                GC.Collect();
            }
            catch
            {
            }
        }

        private void HidPanel()
        {
            // Both tree drop-downs are closed along with the panels. A pane child that isn't a
            // Panel fails the cast, is logged and skipped, so the loop still reaches the remaining
            // children.
            treeComboBox1.NxShow(false);
            treeComboBox2.NxShow(false);
            foreach (Control control in splitContainer1.Panel2.Controls)
            {
                try
                {
                    Panel panel = (Panel)control;
                    if (panel.Visible)
                    {
                        panel.Visible = false;
                    }
                }
                catch (Exception ex)
                {
                    journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                }
            }
        }

        private void pictureBox4_Click(object sender, EventArgs e)
        {
            // Opens the member picker in mode 1; when it closes, operateDatabase.Vip holds the
            // chosen member rows and is read below.
            会员管理 memberForm = new 会员管理(1);
            memberForm.ShowDialog();
            memberForm.Dispose();
            // With an empty Vip table nothing on the form changes.
            if (operateDatabase.Vip.Rows.Count != 0)
            {
                foreach (DataRow row in operateDatabase.Vip.Rows)
                {
                    // For each member row, the worker combo comboBox17 is hidden, the card, name,
                    // level and points are shown, and the member columns are made visible before
                    // the discounts are rescaled.
                    comboBox17.Hide();
                    vipID = row["ID"].ToString();
                    textBox1.Tag = vipID;
                    textBox1.Text = row["CardNO"].ToString();
                    label2.Text = "姓名：" + row["VipName"].ToString();
                    label3.Text = "等级：" + row["MC"].ToString();
                    label58.Text = "积分：" + row["CardPoint"].ToString();
                    GetSet.GetSet.Pos58aigo = true;
                    dataGridView1.Columns["会员折扣"].Visible = true;
                    dataGridView1.Columns["赠送积分"].Visible = true;
                    // setshuju runs before _VIpAigo is overwritten, because it divides by the
                    // previous ratio still held there; swapping these two lines would divide by
                    // the new ratio instead.
                    setshuju(row["VIpAigo"].ToString());
                    GetSet.GetSet._VIpAigo = row["VIpAigo"].ToString();
                }
                // Once a member is attached, the points box is ticked on every cart row.
                setsss();
            }
        }

        private void setsss()
        {
            foreach (DataGridViewRow row in (IEnumerable)dataGridView1.Rows)
            {
                // Every row is ticked, including rows added before the member was chosen.
                row.Cells["赠送积分"].Value = true;
            }
        }

        private void setshuju(string _VIpAigo)
        {
            // Rescales each cart row's discount from the old member ratio in
            // GetSet.GetSet._VIpAigo to the new ratio, then recomputes subtotals and totals.
            // Example: discount 0.9, no earlier ratio, new ratio 0.8 gives 0.72; switching later
            // to ratio 0.95 gives 0.72 × 0.95 / 0.8 = 0.855.
            decimal total = new decimal(0);
            decimal originalTotal = new decimal(0);
            decimal quantity = new decimal(0);
            foreach (DataGridViewRow row in (IEnumerable)dataGridView1.Rows)
            {
                try
                {
                    // A row whose member-discount box is not ticked gets the discount chosen in
                    // comboBox14 instead. An exception anywhere in a row skips the rest of that
                    // row, so that row may be left partly counted.
                    if ((bool)row.Cells["会员折扣"].Value)
                    {
                        if (GetSet.GetSet._VIpAigo == "")
                        {
                            row.Cells["折扣"].Value = Convert.ToDecimal(row.Cells["折扣"].Value) * Convert.ToDecimal(_VIpAigo);
                        }
                        else
                        {
                            row.Cells["折扣"].Value = Convert.ToDecimal(row.Cells["折扣"].Value) * Convert.ToDecimal(_VIpAigo) / Convert.ToDecimal(GetSet.GetSet._VIpAigo);
                        }
                    }
                    else
                    {
                        row.Cells["折扣"].Value = comboBox14.SelectedValue.ToString();
                    }
                    // Gift rows add nothing to the payable total but still count in the
                    // original-price total and the quantity. Example: price 20, discount 0.8,
                    // quantity 3 gives a subtotal of 48, and a gift row at price 10, quantity 1
                    // adds 10 to the original total and 1 to the quantity only.
                    if (row.Cells["赠送商品"].Value.ToString() != "赠送商品")
                    {
                        row.Cells["售价小计"].Value = VierText((Convert.ToDecimal(row.Cells["售价"].Value) * Convert.ToDecimal(row.Cells["折扣"].Value) * Convert.ToDecimal(row.Cells["数量"].Value)).ToString());
                        total += Convert.ToDecimal(row.Cells["售价小计"].Value);
                    }
                    originalTotal += Convert.ToDecimal(row.Cells["售价"].Value) * Convert.ToDecimal(row.Cells["数量"].Value);
                    quantity += Convert.ToDecimal(row.Cells["数量"].Value);
                }
                catch
                {
                }
            }
            label9.Text = "数量:" + quantity.ToString();
            label8.Text = "合计:" + total + "元";
            label10.Text = "原价合计:" + originalTotal.ToString() + "元";
            // payableTotal keeps the payable total as text for use outside this method.
            payableTotal = total.ToString();
        }

        private void setshuju1()
        {
            // Same totals as setshuju without touching the discounts. There is no per-row catch
            // here, so one unreadable cell stops the whole recalculation before any label is
            // updated.
            decimal total = new decimal(0);
            decimal originalTotal = new decimal(0);
            decimal quantity = new decimal(0);
            foreach (DataGridViewRow row in (IEnumerable)dataGridView1.Rows)
            {
                if (row.Cells["赠送商品"].Value.ToString() != "赠送商品")
                {
                    row.Cells["售价小计"].Value = VierText((Convert.ToDecimal(row.Cells["售价"].Value) * Convert.ToDecimal(row.Cells["折扣"].Value) * Convert.ToDecimal(row.Cells["数量"].Value)).ToString());
                    total += Convert.ToDecimal(row.Cells["售价小计"].Value);
                }
                originalTotal += Convert.ToDecimal(row.Cells["售价"].Value) * Convert.ToDecimal(row.Cells["数量"].Value);
                quantity += Convert.ToDecimal(row.Cells["数量"].Value);
            }
            label9.Text = "数量:" + quantity.ToString();
            label8.Text = "应付:" + total + "元";
            label10.Text = "原价合计:" + originalTotal.ToString() + "元";
            payableTotal = total.ToString();
        }

        private void pictureBox4_MouseDown(object sender, MouseEventArgs e)
        {
            // Pressing and releasing swap between the more3 and more1 skin images. The outgoing
            // image is disposed first so each swap releases its GDI+ resources.
            if (pictureBox4.Image != null)
            {
                pictureBox4.Image.Dispose();
            }
            pictureBox4.Image = (Image)SkinValue("more3");
        }

        private void pictureBox4_MouseUp(object sender, MouseEventArgs e)
        {
            if (pictureBox4.Image != null)
            {
                pictureBox4.Image.Dispose();
            }
            pictureBox4.Image = (Image)SkinValue("more1");
        }

        private void pictureBox5_MouseDown(object sender, MouseEventArgs e)
        {
            // pictureBox5 uses the same pressed and released image pair as pictureBox4.
            if (pictureBox5.Image != null)
            {
                pictureBox5.Image.Dispose();
            }
            pictureBox5.Image = (Image)SkinValue("more3");
        }

        private void pictureBox5_MouseUp(object sender, MouseEventArgs e)
        {
            if (pictureBox5.Image != null)
            {
                pictureBox5.Image.Dispose();
            }
            pictureBox5.Image = (Image)SkinValue("more1");
        }

        private void pictureBox1_MouseEnter(object sender, EventArgs e)
        {
            // The Enter and Leave handlers for each sidebar button swap between a hover key with a
            // leading zero (_01 here) and the resting key (_1), and the resting key matches the
            // one NxButtomImage assigns to that control.
            if (QX_SPXS.Image != null)
            {
                QX_SPXS.Image.Dispose();
            }
            QX_SPXS.Image = (Image)SkinValue("_01");
        }

        private void pictureBox1_MouseLeave(object sender, EventArgs e)
        {
            if (QX_SPXS.Image != null)
            {
                QX_SPXS.Image.Dispose();
            }
            QX_SPXS.Image = (Image)SkinValue("_1");
        }

        private void pictureBox2_MouseEnter(object sender, EventArgs e)
        {
            // Hover image _02 and resting image _2, on QX_XSTH.
            if (QX_XSTH.Image != null)
            {
                QX_XSTH.Image.Dispose();
            }
            QX_XSTH.Image = (Image)SkinValue("_02");
        }

        private void pictureBox2_MouseLeave(object sender, EventArgs e)
        {
            if (QX_XSTH.Image != null)
            {
                QX_XSTH.Image.Dispose();
            }
            QX_XSTH.Image = (Image)SkinValue("_2");
        }

        private void pictureBox3_MouseEnter(object sender, EventArgs e)
        {
            // Hover image _03 and resting image _3, on QX_MRMX.
            if (QX_MRMX.Image != null)
            {
                QX_MRMX.Image.Dispose();
            }
            QX_MRMX.Image = (Image)SkinValue("_03");
        }

        private void pictureBox3_MouseLeave(object sender, EventArgs e)
        {
            if (QX_MRMX.Image != null)
            {
                QX_MRMX.Image.Dispose();
            }
            QX_MRMX.Image = (Image)SkinValue("_3");
        }

        private void pictureBox9_MouseEnter(object sender, EventArgs e)
        {
            // The handler named for pictureBox9 works on QX_SPZL, with hover image _06 and resting
            // image _6.
            if (QX_SPZL.Image != null)
            {
                QX_SPZL.Image.Dispose();
            }
            QX_SPZL.Image = (Image)SkinValue("_06");
        }

        private void pictureBox9_MouseLeave(object sender, EventArgs e)
        {
            if (QX_SPZL.Image != null)
            {
                QX_SPZL.Image.Dispose();
            }
            QX_SPZL.Image = (Image)SkinValue("_6");
        }

        private void pictureBox6_MouseEnter(object sender, EventArgs e)
        {
            // The handler named for pictureBox6 works on QX_CGJH, with images _07 and _7.
            if (QX_CGJH.Image != null)
            {
                QX_CGJH.Image.Dispose();
            }
            QX_CGJH.Image = (Image)SkinValue("_07");
        }

        private void pictureBox6_MouseLeave(object sender, EventArgs e)
        {
            if (QX_CGJH.Image != null)
            {
                QX_CGJH.Image.Dispose();
            }
            QX_CGJH.Image = (Image)SkinValue("_7");
        }

        private void pictureBox10_MouseEnter(object sender, EventArgs e)
        {
            // The handler named for pictureBox10 works on QX_DQKC, with images _08 and _8.
            if (QX_DQKC.Image != null)
            {
                QX_DQKC.Image.Dispose();
            }
            QX_DQKC.Image = (Image)SkinValue("_08");
        }

        private void pictureBox10_MouseLeave(object sender, EventArgs e)
        {
            if (QX_DQKC.Image != null)
            {
                QX_DQKC.Image.Dispose();
            }
            QX_DQKC.Image = (Image)SkinValue("_8");
        }

        private void pictureBox8_MouseEnter(object sender, EventArgs e)
        {
            // The handler named for pictureBox8 works on QX_HYZL, with images _04 and _4.
            if (QX_HYZL.Image != null)
            {
                QX_HYZL.Image.Dispose();
            }
            QX_HYZL.Image = (Image)SkinValue("_04");
        }

        private void pictureBox8_MouseLeave(object sender, EventArgs e)
        {
            if (QX_HYZL.Image != null)
            {
                QX_HYZL.Image.Dispose();
            }
            QX_HYZL.Image = (Image)SkinValue("_4");
        }

        private void pictureBox7_MouseEnter(object sender, EventArgs e)
        {
            // The handler named for pictureBox7 works on QX_LPZS, with images _05 and _5.
            if (QX_LPZS.Image != null)
            {
                QX_LPZS.Image.Dispose();
            }
            QX_LPZS.Image = (Image)SkinValue("_05");
        }

        private void pictureBox7_MouseLeave(object sender, EventArgs e)
        {
            if (QX_LPZS.Image != null)
            {
                QX_LPZS.Image.Dispose();
            }
            QX_LPZS.Image = (Image)SkinValue("_5");
        }

        private void pictureBox9_Click(object sender, EventArgs e)
        {
            // If the target panel is already visible the click returns early, which skips HidPanel
            // and any reload the route performs.
            if (shangpinziliao.Visible)
            {
                return;
            }
            SetShuJU("商品资料");
        }

        private void pictureBox6_Click(object sender, EventArgs e)
        {
            if (caigoujinghuo.Visible)
            {
                return;
            }
            SetShuJU("采购进货");
        }

        private void pictureBox10_Click(object sender, EventArgs e)
        {
            // Returning early here also skips the stock-grid reload that the 当前库存 route does on
            // every show.
            if (dangqiankucun.Visible)
            {
                return;
            }
            SetShuJU("当前库存");
        }

        private void pictureBox1_Click(object sender, EventArgs e)
        {
            if (xiaoshou.Visible)
            {
                return;
            }
            SetShuJU("商品销售");
        }

        private void pictureBox2_Click(object sender, EventArgs e)
        {
            // The return dialog has no panel of its own, so there is no visibility check and it
            // opens on every click.
            SetShuJU("销售退货");
            GC.Collect();
        }

        private void pictureBox3_Click(object sender, EventArgs e)
        {
            if (meirimingxiVIEW.Visible)
            {
                return;
            }
            SetShuJU("每日明细");
        }

        private void pictureBox11_Click(object sender, EventArgs e)
        {
            if (KunCunYiDong.Visible)
            {
                return;
            }
            SetShuJU("库存异动");
        }

        private void pictureBox8_Click(object sender, EventArgs e)
        {
            if (huiyuanziliao.Visible)
            {
                return;
            }
            SetShuJU("会员资料");
        }

        private void pictureBox7_Click(object sender, EventArgs e)
        {
            if (lipingzengshong.Visible)
            {
                return;
            }
            SetShuJU("礼品赠送");
        }

        private void pictureBox1_MouseDown(object sender, MouseEventArgs e)
        {
            // Pressing QX_SPXS shows the _001 image, and pictureBox1_MouseLeave later restores the
            // resting _1.
            if (QX_SPXS.Image != null)
            {
                QX_SPXS.Image.Dispose();
            }
            QX_SPXS.Image = (Image)SkinValue("_001");
        }

        // Constructor and Load handler, the state the other pieces share, the cart totals, the screen
        // loaders, the background workers, and the window calls (user32 stand-in).
        IntPtr Chuxiao = IntPtr.Zero;           // 促销短信窗口（消息 9988 送来）
        IntPtr intptr;                          // 本窗口，交给升级程序
        bool moveor;                            // 消息 9966 后可以拖动边框改变大小
        bool messagePending = true;             // 收到的消息只弹出一次
        string VerSion = "";                    // 版本（backgroundWorker3）
        string quanxian;                        // 当前职员 ID
        string vipID;                           // 当前会员 XH
        string payableTotal;                    // 应付合计
        string GoodId;                          // 库存异动选中的商品
        string deleteVip;                       // 礼品赠送选中的单号
        string selectedOrder;                   // 每日明细选中的销售单
        DataTable dd;                           // 条码查到的商品
        DataTable selectedOrderLines;           // 每日明细的销售单明细
        DataTable JinHuotable;                  // 采购进货
        DataTable NxXiaoPDt;                    // 商品销售排行（明细）
        DataTable NxMinXI = new DataTable();    // 商品销售排行的副表
        DataTable newdt = new DataTable();      // 商品销售排行（汇总）
        DataTable newwork = new DataTable();    // 员工业绩排行
        DataTable WorkDt;                       // 员工业绩（明细）
        DataTable vip = new DataTable();        // 会员消费排行
        DataTable VipXFDt;                      // 会员消费（会员）
        DataTable T_XiaoFei_MDt;                // 会员消费（销售单）
        DataRow[] T_XiaoFei_MVip;               // 一个会员的销售单
        ArrayList Vipal = new ArrayList();      // 会员消费排行的销售单号
        TreeNode selectedCategory;              // 商品资料选中的类别
        XPanderPanel XPanderPanelindex;         // 最后点击的菜单组
        int giftQueryMode;                      // 礼品赠送的查询方式
        int kuncunyidongid;                     // 库存异动的查询方式
        int shangpingziliaoid;                  // 商品资料的查询方式
        int selectVIPIndex = -1;                // 会员资料选中的行
        int ZLindex;                            // 商品资料选中的行
        int indexRow;                           // 销售单选中的行
        int Selectindex;                        // 销售单中改营业员的行

        public Form1()
        {
            InitializeComponent();
            // 右上角的关闭按钮（关闭经 Form1_FormClosing 走消息 9999）；主窗体保留自己标题栏的边距
            Padding NxPadding = this.Padding;
            // NxImageButton can change the form's Padding, so the designer value is saved before
            // the call and put back after it.
            NxTreeView.NxImageButton(this);
            this.Padding = NxPadding;
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            intptr = this.Handle;
            string NxLast = "不打折";
            try
            {
                // 上次选的折扣，在绑定折扣表之前读（绑定时会把第一行写进 NxConfig）；没有时不打折
                if (File.Exists(Application.StartupPath + @"\NxConfig"))
                {
                    NxLast = File.ReadAllText(Application.StartupPath + @"\NxConfig", System.Text.Encoding.UTF8);
                }
            }
            catch { }
            operateDatabase.NxCom = comboBox14;
            comboBox14.Text = NxLast;
            // The cart grid is bound to the shared XiaoDataTable that xiaoshu totals. The member
            // columns start hidden until pictureBox4_Click shows them.
            dataGridView1.DataSource = operateDatabase.XiaoDataTable;
            dataGridView1.Columns["会员折扣"].Visible = false;
            dataGridView1.Columns["赠送积分"].Visible = false;
            operateDatabase.WorkerDataTable = operateDatabase.WorkerDt();
            comboBox1.DataSource = operateDatabase.WorkerDataTable;
            comboBox1.DisplayMember = comboBox17.DisplayMember = "WorkerName";
            comboBox1.ValueMember = comboBox17.ValueMember = "WorkerID";
            // comboBox17 gets its own WorkerDt() table. Binding both combos to one DataTable in
            // the same binding context would make them share one current position, so picking in
            // one would move the other.
            comboBox17.DataSource = operateDatabase.WorkerDt();
            // Text is set after DataSource so the current user is selected by display name among
            // the bound workers.
            comboBox1.Text = GetSet.GetSet.UserName;
            textBox75.Visible = GetSet.GetSet.NxUserKuChun;
            label94.Visible = GetSet.GetSet.NxUserKuChun;
            textBox74.Enabled = GetSet.GetSet.NxUserKuChun;
            label149.Enabled = GetSet.GetSet.NxUserKuChun;
            // The tree view and worker are stored globally before LoadData, which starts the tree
            // load through GetSet.GetSet.StarbgW1 rather than on backgroundWorker1 directly.
            GetSet.GetSet._Tv = treeView1;
            GetSet.GetSet.bgW1 = backgroundWorker1;
            LoadData();
            SetTable(SelectDate.today);
            // The vendor lookup runs on its own worker so the window finishes loading without
            // waiting for it.
            backgroundWorker3.RunWorkerAsync();
            timer1.Start();
            timer3.Start();
        }

        /// <summary>
        /// Leaving the program goes through message 9999 (backup, then exit).
        /// </summary>
        private void Form1_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Only user closes are cancelled and redirected. Application.Exit in the 9999 handler
            // closes with a different reason, so it passes through without starting the cycle
            // again.
            if (e.CloseReason == CloseReason.UserClosing)
            {
                e.Cancel = true;
                SendMessage(this.Handle, 9999, IntPtr.Zero, IntPtr.Zero);
            }
        }

        /// <summary>
        /// 销售单合计：非赠品行的售价小计 = 售价 × 折扣 × 数量（按小数位），再合计数量、应付和原价
        /// </summary>
        private void xiaoshu()
        {
            decimal total = 0, originalTotal = 0, quantity = 0;
            foreach (DataRow row in operateDatabase.XiaoDataTable.Rows)
            {
                // Deleted rows are skipped because reading fields of a deleted DataRow throws.
                if (row.RowState == DataRowState.Deleted)
                {
                    continue;
                }
                try
                {
                    if (row["赠品说明"].ToString() != "赠送商品")
                    {
                        // Example: price 12.5 × discount 0.8 × quantity 2 = 20, which NxXS then
                        // formats to the configured decimal places before it is added to the
                        // payable total.
                        row["售价小计"] = operateDatabase.NxXS(Convert.ToDecimal(row["售价"]) * Convert.ToDecimal(row["折扣"]) * Convert.ToDecimal(row["数量"]));
                        total += Convert.ToDecimal(row["售价小计"]);
                    }
                    originalTotal += Convert.ToDecimal(row["售价"]) * Convert.ToDecimal(row["数量"]);
                    quantity += Convert.ToDecimal(row["数量"]);
                }
                catch { }
            }
            label9.Text = "数量:" + quantity.ToString();
            label8.Text = "应付:" + total + "元";
            label10.Text = "原价合计:" + originalTotal.ToString() + "元";
            payableTotal = total.ToString();
        }

        /// <summary>
        /// 修改一行之后重算
        /// </summary>
        private void NxXiaoShu()
        {
            xiaoshu();
        }

        /// <summary>
        /// 自定义折扣之后重算
        /// </summary>
        private void Userxiaoshu()
        {
            xiaoshu();
        }

        /// <summary>
        /// 商品资料：选中类别（及其下级）的商品
        /// </summary>
        private void shangpingziliao(int id)
        {
            dataGridView4.DataSource = operateDatabase.SetXiaoShouDataGridView(selectedCategory);
        }

        /// <summary>
        /// 重新加载类别树：两个类别下拉框，商品资料的 treeView1（backgroundWorker1）
        /// </summary>
        private void LoadData()
        {
            // Each category drop-down is cleared and gets a fresh root node from
            // NxTreeView.SetTreeNodeText.
            foreach (TreeComboBox.TreeComboBox t in new TreeComboBox.TreeComboBox[] { treeComboBox1, treeComboBox2 })
            {
                t.Nodes.Clear();
                t.NxTV.Nodes.Add(NxTreeView.SetTreeNodeText());
            }
            // The tree reload is only started when backgroundWorker1 is idle, so a reload already
            // running isn't started a second time.
            if (!backgroundWorker1.IsBusy)
            {
                GetSet.GetSet.StarbgW1();
            }
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            // Clearing is marshalled to the UI thread with Invoke because controls can't be
            // touched from the worker thread; SetTreeS then runs on the worker thread.
            treeView1.Invoke(new MethodInvoker(treeView1.Nodes.Clear));
            operateDatabase.SetTreeS();
        }

        /// <summary>
        /// 从厂商服务器取版本、官网、销售与技术联系号码和公告地址
        /// </summary>
        private void backgroundWorker3_DoWork(object sender, DoWorkEventArgs e)
        {
            // The version string goes both into VerSion and into GetSet.GetSet.Software.
            VerSion = GetSet.GetSet.Software = VendorServer.VendorServer.Get("版本");
            GetSet.GetSet.SetCompayUrl = VendorServer.VendorServer.Get("官网");
            GetSet.GetSet.Setxiaoshou = VendorServer.VendorServer.Get("销售");
            GetSet.GetSet.Setjishu = VendorServer.VendorServer.Get("技术");
            GetSet.GetSet.SoftwareGuangGao = VendorServer.VendorServer.Get("公告");
        }

        /// <summary>
        /// 收银之后刷新当天的每日明细
        /// </summary>
        private void NxBackMingX_DoWork(object sender, DoWorkEventArgs e)
        {
            // Invoke makes the worker thread wait until SetTable has finished on the UI thread.
            this.Invoke(new MethodInvoker(delegate { SetTable(SelectDate.today); }));
        }

        /// <summary>
        /// 每日明细：所选时段的销售单，退货单（XT）红字
        /// </summary>
        private void SetTable(SelectDate Date)
        {
            dataGridView2.DataSource = operateDatabase.SetMeiRiXiaoShouView(Date);
            // The Sorted handler is called directly so the row styling it applies after a sort is
            // applied to the freshly bound rows as well.
            dataGridView2_Sorted(dataGridView2, EventArgs.Empty);
        }

        /// <summary>
        /// 每日明细：点中的销售单的明细
        /// </summary>
        private void dataGridView2_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (dataGridView2.SelectedRows.Count > 0)
            {
                // The order ID is read from the mIDDataGridViewTextBoxColumn cell of the first
                // selected row. Its lines are kept in selectedOrderLines, and message 9992 reloads
                // them the same way.
                selectedOrder = dataGridView2.SelectedRows[0].Cells["mIDDataGridViewTextBoxColumn"].Value.ToString();
                dataGridView3.DataSource = (selectedOrderLines = operateDatabase.SetSHuJU(selectedOrder));
            }
        }

        /// <summary>
        /// 侧栏按钮的图片（静止状态）
        /// </summary>
        static readonly string[] NxButtomImage = { "QX_SPXS:_1", "QX_XSTH:_2", "QX_MRMX:_3", "QX_HYZL:_4", "QX_LPZS:_5", "QX_SPZL:_6",
            "QX_CGJH:_7", "QX_DQKC:_8", "QX_KCYD:_9", "pictureBox15:_10", "pictureBox13:_11", "pictureBox14:_12", "pictureBox16:_13",
            "pictureBox17:_14", "pictureBox18:_15", "pictureBox19:_16", "pictureBox25:_17", "pictureBox20:_18", "pictureBox21:_19",
            "pictureBox24:_22", "QX_CXSX:_23", "pictureBox26:_24", "pictureBox27:_25", "pictureBox28:_26", "pictureBox29:_271",
            "pictureBox12:_28", "pictureBox30:_30", "pictureBox31:_32", "pictureBox32:_34", "pictureBox33:_36", "pictureBox34:_37",
            "pictureBox35:idea3", "pictureBox1:_41", "QX_SJ:_42", "pictureBox4:more1", "pictureBox5:more1", "pictureBox23:max" };

        private void NxSetImageButtom()
        {
            // Each NxButtomImage entry is "control name:skin key". Controls.Find searches nested
            // children, so a name found nowhere is skipped, and a match that isn't a PictureBox
            // fails the cast. Example: "QX_SPXS:_1" loads key _1 from the current skin into
            // QX_SPXS.
            foreach (string s in NxButtomImage)
            {
                string[] NxKey = s.Split(':');
                foreach (Control c in Controls.Find(NxKey[0], true))
                {
                    PictureBox pb = (PictureBox)c;
                    if (pb.Image != null)
                    {
                        pb.Image.Dispose();
                    }
                    pb.Image = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, NxKey[1]);
                }
            }
        }

        /// <summary>
        /// 换皮肤之后重画界面上的表格
        /// </summary>
        private void HuiZHiDV(Panel NxPanel)
        {
            // Recursion only follows children that are Panel or a Panel subclass, so a grid inside
            // another kind of container, such as a GroupBox, isn't refreshed.
            foreach (Control c in NxPanel.Controls)
            {
                if (c is DataGridView)
                {
                    c.Refresh();
                }
                else if (c is Panel)
                {
                    HuiZHiDV((Panel)c);
                }
            }
        }

        private Color NxGetColor(string str)
        {
            // Text-to-colour conversion is delegated to LoadQX.LoadQX.NxGetColor, the same
            // conversion used for the grid header colours.
            return LoadQX.LoadQX.NxGetColor(str);
        }

        // user32 stand-in (stubs/User32)
        const int WM_SYSCOMMAND = User32.User32.WM_SYSCOMMAND;
        /// <summary>
        /// SendMessage blocks until the target window has handled the message, while PostMessage
        /// only queues it; the DefWndProc handlers rely on this difference.
        /// </summary>
        static IntPtr SendMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam) { return User32.User32.SendMessage(hWnd, Msg, wParam, lParam); }
        static int SendMessage(IntPtr hWnd, int Msg, int wParam, int lParam) { return User32.User32.SendMessage(hWnd, Msg, wParam, lParam); }
        static bool PostMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam) { return User32.User32.PostMessage(hWnd, Msg, wParam, lParam); }
        static bool ReleaseCapture() { return User32.User32.ReleaseCapture(); }
    }
}
