/*
 * Swaps the images on the side-menu picture boxes as the mouse presses, enters and leaves them,
 * opens report and settings screens from menu clicks, and adds scanned products to the current
 * sale. Every image handler follows one pattern: dispose the box's current image, then load a new
 * one from the skin file named by GetSet.GetSet.NxPiFuFileName, with a different key for each
 * event. Menu clicks pass a Chinese screen name to SetShuJU. Report buttons first check whether
 * their panel is already visible. The barcode handler reads product rows through operateDatabase
 * and appends or updates lines in operateDatabase.XiaoDataTable, the shared sale table. It then
 * resizes tableLayoutPanel12 to show either the sale grid or a list of candidate products.
 */
using GetSet;
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Drawing;
using DataBase;
using System.Net.NetworkInformation;

namespace shopmanager
{
    public partial class Form1 : Form
    {

        /// <summary>
        /// 退货查询权限
        /// </summary>
        private void pictureBox2_MouseDown(object sender, MouseEventArgs e)
        {
            // Disposing the current image before replacing it frees its GDI+ resources at once
            // instead of waiting for collection. The disposed object is unusable afterwards, so it
            // must not also be shown by another control.
            if (QX_XSTH.Image != null)
                QX_XSTH.Image.Dispose();
            // Only a press changes this box's image; this file has no enter or leave handler for
            // QX_XSTH, so the pressed image stays until other code replaces it.
            QX_XSTH.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_002");
        }
        /// <summary>
        /// 每日明细统计权限
        /// </summary>
        private void pictureBox3_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_MRMX.Image != null)
                QX_MRMX.Image.Dispose();
            // Same dispose-then-load pattern as above, with key "_003" for the daily-detail box.
            QX_MRMX.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_003");
        }
        /// <summary>
        /// 商品设置权限
        /// </summary>
        private void pictureBox9_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_SPZL.Image != null)
                QX_SPZL.Image.Dispose();
            // The keys do not follow the order of the box numbers: pictureBox9 drives QX_SPZL with
            // "_006", while pictureBox8 below uses "_004".
            QX_SPZL.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_006");
        }
        /// <summary>
        /// 供货单位管理权限
        /// </summary>
        private void pictureBox6_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_CGJH.Image != null)
                QX_CGJH.Image.Dispose();
            QX_CGJH.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_007");
        }
        /// <summary>
        /// 会员登记权限
        /// </summary>
        private void pictureBox8_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_HYZL.Image != null)
                QX_HYZL.Image.Dispose();
            // Again only a press is handled here, so QX_HYZL keeps the loaded image until
            // something else changes it.
            QX_HYZL.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_004");
        }
        /// <summary>
        /// 类别设置权限
        /// </summary>
        private void pictureBox7_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_LPZS.Image != null)
                QX_LPZS.Image.Dispose();
            QX_LPZS.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_005");
        }
        /// <summary>
        /// 当前库存
        /// </summary>
        private void pictureBox10_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_DQKC.Image != null)
                QX_DQKC.Image.Dispose();
            // Press-only handler for QX_DQKC, keyed "_008".
            QX_DQKC.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_008");
        }
        /// <summary>
        /// 库存预定
        /// </summary>
        private void pictureBox11_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_KCYD.Image != null)
                QX_KCYD.Image.Dispose();
            // pictureBox11 is the first box in this file with all three events. Press uses "_009",
            // enter "_09" and leave "_9", so whichever event fired last decides the image shown.
            QX_KCYD.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_009");
        }

        /// <summary>
        /// When the pointer enters after a press, this replaces the pressed image with the enter
        /// image.
        /// </summary>
        private void pictureBox11_MouseEnter(object sender, EventArgs e)
        {
            if (QX_KCYD.Image != null)
                QX_KCYD.Image.Dispose();
            QX_KCYD.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_09");
        }

        private void pictureBox11_MouseLeave(object sender, EventArgs e)
        {
            // Leaving also disposes whatever image is current, whether it was set by press or by
            // enter.
            if (QX_KCYD.Image != null)
                QX_KCYD.Image.Dispose();
            QX_KCYD.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_9");
        }


        /// <summary>
        /// 查询商品
        /// </summary>
        private void pictureBox12_MouseDown(object sender, MouseEventArgs e)
        {
            if (QX_CXSX.Image != null)
                QX_CXSX.Image.Dispose();
            // QX_CXSX follows the same three-key scheme: "_0023" on press, "_023" on enter, "_23"
            // on leave.
            QX_CXSX.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0023");
        }
        private void pictureBox12_MouseEnter(object sender, EventArgs e)
        {
            if (QX_CXSX.Image != null)
                QX_CXSX.Image.Dispose();
            QX_CXSX.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_023");
        }

        private void pictureBox12_MouseLeave(object sender, EventArgs e)
        {
            if (QX_CXSX.Image != null)
                QX_CXSX.Image.Dispose();
            QX_CXSX.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_23");
        }

        /// <summary>
        /// From pictureBox13 on, each handler changes the image of the box that raised the event,
        /// not a separate QX_ control.
        /// </summary>
        private void pictureBox13_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox13.Image != null)
                pictureBox13.Image.Dispose();
            // Press key for pictureBox13. Its number matches the pattern of the enter and leave
            // keys below ("_011", "_11"), not the box number.
            pictureBox13.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0011");
        }

        private void pictureBox13_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox13.Image != null)
                pictureBox13.Image.Dispose();
            pictureBox13.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_011");
        }

        private void pictureBox13_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox13.Image != null)
                pictureBox13.Image.Dispose();
            pictureBox13.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_11");
        }

        private void pictureBox14_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox14.Image != null)
                pictureBox14.Image.Dispose();
            // pictureBox14 uses the 12 series of keys: "_0012", "_012" and "_12".
            pictureBox14.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0012");
        }

        private void pictureBox14_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox14.Image != null)
                pictureBox14.Image.Dispose();
            pictureBox14.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_012");
        }

        private void pictureBox14_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox14.Image != null)
                pictureBox14.Image.Dispose();
            pictureBox14.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_12");
        }

        private void pictureBox15_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox15.Image != null)
                pictureBox15.Image.Dispose();
            // pictureBox15 uses the 10 series, so box numbers and key numbers are not aligned here
            // either.
            pictureBox15.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0010");
        }

        private void pictureBox15_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox15.Image != null)
                pictureBox15.Image.Dispose();
            pictureBox15.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_010");
        }

        private void pictureBox15_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox15.Image != null)
                pictureBox15.Image.Dispose();
            pictureBox15.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_10");
        }

        private void pictureBox17_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox17.Image != null)
                pictureBox17.Image.Dispose();
            // pictureBox17 uses the 14 series of keys.
            pictureBox17.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0014");
        }

        private void pictureBox17_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox17.Image != null)
                pictureBox17.Image.Dispose();
            pictureBox17.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_014");
        }

        private void pictureBox17_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox17.Image != null)
                pictureBox17.Image.Dispose();
            pictureBox17.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_14");
        }

        /// <summary>
        /// pictureBox16's handlers are declared leave first, then press, then enter. Declaration
        /// order has no effect; only the event that fires picks the key, here the 13 series.
        /// </summary>
        private void pictureBox16_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox16.Image != null)
                pictureBox16.Image.Dispose();
            pictureBox16.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_13");
        }

        private void pictureBox16_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox16.Image != null)
                pictureBox16.Image.Dispose();
            pictureBox16.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0013");
        }

        private void pictureBox16_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox16.Image != null)
                pictureBox16.Image.Dispose();
            pictureBox16.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_013");
        }

        private void pictureBox18_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox18.Image != null)
                pictureBox18.Image.Dispose();
            // pictureBox18 uses the 15 series of keys.
            pictureBox18.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0015");
        }

        private void pictureBox18_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox18.Image != null)
                pictureBox18.Image.Dispose();
            pictureBox18.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_015");
        }

        private void pictureBox18_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox18.Image != null)
                pictureBox18.Image.Dispose();
            pictureBox18.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_15");
        }

        private void pictureBox19_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox19.Image != null)
                pictureBox19.Image.Dispose();
            // pictureBox19 uses the 16 series of keys.
            pictureBox19.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0016");
        }

        private void pictureBox19_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox19.Image != null)
                pictureBox19.Image.Dispose();
            pictureBox19.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_016");
        }

        private void pictureBox19_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox19.Image != null)
                pictureBox19.Image.Dispose();
            pictureBox19.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_16");
        }

        private void pictureBox25_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox25.Image != null)
                pictureBox25.Image.Dispose();
            // pictureBox25 uses the 17 series of keys, although its number is higher than the
            // boxes around it.
            pictureBox25.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0017");
        }

        private void pictureBox25_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox25.Image != null)
                pictureBox25.Image.Dispose();
            pictureBox25.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_017");
        }

        private void pictureBox25_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox25.Image != null)
                pictureBox25.Image.Dispose();
            pictureBox25.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_17");
        }

        private void pictureBox20_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox20.Image != null)
                pictureBox20.Image.Dispose();
            // pictureBox20 uses the 18 series of keys.
            pictureBox20.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0018");
        }

        private void pictureBox20_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox20.Image != null)
                pictureBox20.Image.Dispose();
            pictureBox20.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_018");
        }

        private void pictureBox20_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox20.Image != null)
                pictureBox20.Image.Dispose();
            pictureBox20.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_18");
        }

        private void pictureBox21_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox21.Image != null)
                pictureBox21.Image.Dispose();
            // pictureBox21 uses the 19 series of keys.
            pictureBox21.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0019");
        }

        private void pictureBox21_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox21.Image != null)
                pictureBox21.Image.Dispose();
            pictureBox21.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_019");
        }

        private void pictureBox21_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox21.Image != null)
                pictureBox21.Image.Dispose();
            pictureBox21.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_19");
        }

        private void pictureBox24_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox24.Image != null)
                pictureBox24.Image.Dispose();
            // pictureBox24 uses the 22 series of keys.
            pictureBox24.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0022");
        }

        private void pictureBox24_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox24.Image != null)
                pictureBox24.Image.Dispose();
            pictureBox24.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_022");

        }

        private void pictureBox24_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox24.Image != null)
                pictureBox24.Image.Dispose();
            pictureBox24.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_22");
        }

        private void pictureBox26_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox26.Image != null)
                pictureBox26.Image.Dispose();
            // pictureBox26 uses the 24 series of keys. Its leave handler is declared before its
            // enter handler.
            pictureBox26.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0024");
        }

        private void pictureBox26_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox26.Image != null)
                pictureBox26.Image.Dispose();
            pictureBox26.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_24");
        }

        private void pictureBox26_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox26.Image != null)
                pictureBox26.Image.Dispose();
            pictureBox26.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_024");
        }

        private void pictureBox27_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox27.Image != null)
                pictureBox27.Image.Dispose();
            // pictureBox27 uses the 25 series of keys.
            pictureBox27.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0025");
        }

        private void pictureBox27_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox27.Image != null)
                pictureBox27.Image.Dispose();
            pictureBox27.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_025");
        }

        private void pictureBox27_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox27.Image != null)
                pictureBox27.Image.Dispose();
            pictureBox27.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_25");
        }

        private void pictureBox28_MouseDown(object sender, MouseEventArgs e)
        {
            if (pictureBox28.Image != null)
                pictureBox28.Image.Dispose();
            // pictureBox28 uses the 26 series of keys. It is the last image triple in the file.
            pictureBox28.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_0026");
        }

        private void pictureBox28_MouseEnter(object sender, EventArgs e)
        {
            if (pictureBox28.Image != null)
                pictureBox28.Image.Dispose();
            pictureBox28.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_026");
        }

        private void pictureBox28_MouseLeave(object sender, EventArgs e)
        {
            if (pictureBox28.Image != null)
                pictureBox28.Image.Dispose();
            pictureBox28.Image = NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "_26");
        }


        #region  退货排行榜
        /// <summary>
        /// 商品退货排行
        /// </summary>
        private void pictureBox13_Click(object sender, EventArgs e)
        {
            // If the returns ranking panel is already visible, the click does nothing. This avoids
            // calling SetShuJU again for a screen that is already open.
            if (tuihuopaihangbang.Visible)
                return;
            SetShuJU("商品退货排行");
        }
        #endregion

        #region  会员消费排行
        /// <summary>
        /// 会员消费排行
        /// </summary>
        private void pictureBox14_Click(object sender, EventArgs e)
        {
            // Same guard for the member spending panel: SetShuJU runs only when the panel is
            // hidden.
            if (huiyuanxiaofeitongji.Visible)
                return;
            SetShuJU("会员消费排行");
        }
        #endregion

        #region  商品销售排行
        /// <summary>
        /// 商品销售排行
        /// </summary>
        private void pictureBox15_Click(object sender, EventArgs e)
        {
            // Same guard for the product sales ranking panel.
            if (shangpinxiaoshoupaihang.Visible)
                return;
            SetShuJU("商品销售排行");
        }
        #endregion

        #region 日销售统计
        /// <summary>
        /// 日销售统计
        /// </summary>
        private void pictureBox17_Click(object sender, EventArgs e)
        {
            // Same guard for the daily sales report panel.
            if (xiaoshouribaobiao.Visible)
                return;
            SetShuJU("日销售统计");
        }
        #endregion

        #region  员工业绩排行
        /// <summary>
        /// 员工业绩排行
        /// </summary>
        private void pictureBox16_Click(object sender, EventArgs e)
        {
            // Same guard for the staff performance ranking panel.
            if (yuangongyejipaihangbang.Visible)
                return;
            SetShuJU("员工业绩排行");
        }
        #endregion

        #region 月销售统计
        /// <summary>
        /// 月销售统计
        /// </summary>
        private void pictureBox18_Click(object sender, EventArgs e)
        {
            // Same guard for the monthly sales report panel.
            if (xiaoshouyuebaobiao.Visible)
                return;
            SetShuJU("月销售统计");
        }
        #endregion

        #region 年销售统计
        /// <summary>
        /// 年销售统计
        /// </summary>
        private void pictureBox19_Click(object sender, EventArgs e)
        {
            // Same guard for the yearly sales report panel.
            if (xiaoshounianbaobiao.Visible)
                return;
            SetShuJU("年销售统计");
        }
        #endregion

        #region 基本设定
        /// <summary>
        /// 基本设定
        /// </summary>
        private void pictureBox25_Click(object sender, EventArgs e)
        {
            // The shared MainHwnd is set to this form's handle before SetShuJU runs, so any code
            // that reads it during that call sees this window.
            GetSet.GetSet.MainHwnd = this.Handle;
            SetShuJU("基本设定");
            // SetText runs after SetShuJU, so the menus and title are rebuilt from whatever _Title
            // and menu settings hold once that call returns.
            SetText();
            // Two cases depend on the NxSetDateTime flag. When it is false and no handle is
            // stored, NxDateTime(true) is called. When it is true and a handle is stored, message
            // 9998 is posted to that handle. Other combinations do nothing.
            if (!GetSet.GetSet.NxSetDateTime)
            {
                if (GetSet.GetSet.MyNxMainHandle == IntPtr.Zero)
                {
                    // This runs only while MyNxMainHandle is zero, so a second click does not call
                    // it again once a handle has been stored.
                    NxFrom.SetTime.NxDateTime(true);
                }
            }
            else
            {
                if (GetSet.GetSet.MyNxMainHandle != IntPtr.Zero)
                {
                    // PostMessage queues the message and returns without waiting for the target
                    // window to handle it.
                    PostMessage(GetSet.GetSet.MyNxMainHandle, 9998, IntPtr.Zero, IntPtr.Zero);
                    // The stored handle is cleared right after posting, so the message is sent at
                    // most once per stored handle.
                    GetSet.GetSet.MyNxMainHandle = IntPtr.Zero;
                }
            }
        }
        /// <summary>
        /// Re-applies operateDatabase.SetMenuStrip to each context menu strip listed here, then
        /// refreshes the window title and tray text. A new strip is not affected unless it is added
        /// to this list.
        /// </summary>
        private void SetText()
        {
            operateDatabase.SetMenuStrip(contextMenuStrip2);
            operateDatabase.SetMenuStrip(contextMenuStrip3);
            operateDatabase.SetMenuStrip(contextMenuStrip4);
            operateDatabase.SetMenuStrip(contextMenuStrip5);
            operateDatabase.SetMenuStrip(contextMenuStrip6);
            operateDatabase.SetMenuStrip(contextMenuStrip7);
            operateDatabase.SetMenuStrip(contextMenuStrip8);
            operateDatabase.SetMenuStrip(contextMenuStrip9);
            operateDatabase.SetMenuStrip(contextMenuStrip10);
            operateDatabase.SetMenuStrip(contextMenuStrip12);
            operateDatabase.SetMenuStrip(XSRIBiaoBIao);
            operateDatabase.SetMenuStrip(contextMenuStrip13);
            operateDatabase.SetMenuStrip(contextMenuStrip14);
            operateDatabase.SetMenuStrip(contextMenuStrip16);
            operateDatabase.SetMenuStrip(contextMenuStrip15);
            operateDatabase.SetMenuStrip(contextMenuStrip17);
            operateDatabase.SetMenuStrip(contextMenuStrip18);
            operateDatabase.SetMenuStrip(contextMenuStrip1);
            operateDatabase.SetMenuStrip(contextMenuStrip19);
            operateDatabase.SetMenuStrip(contextMenuStrip11);
            // The null-coalescing operator means that a null _Title leaves both the caption and
            // the tray tooltip empty instead of passing null.
            this.Text = GetSet.GetSet._Title??"";
            notifyIcon1.Text = GetSet.GetSet._Title??"";
            // Invalidate queues a repaint of the form, so drawing that depends on the new settings
            // is redone.
            this.Invalidate();
        }
        #endregion

        #region  员工管理
        /// <summary>
        /// 员工管理
        /// </summary>
        private void pictureBox20_Click(object sender, EventArgs e)
        {
            // Unlike the report buttons, this and the following menu clicks have no visibility
            // guard, so SetShuJU runs on every click.
            SetShuJU("员工管理");
        }
        #endregion

        #region 收支管理
        /// <summary>
        /// 收支管理
        /// </summary>
        private void pictureBox21_Click(object sender, EventArgs e)
        {
            SetShuJU("收支管理");
        }
        #endregion

        #region  系统初始化
        /// <summary>
        /// 系统初始化
        /// </summary>
        private void pictureBox23_Click(object sender, EventArgs e)
        {
            // As with basic settings, MainHwnd is set before SetShuJU so code that runs during
            // initialization reads this window's handle.
            GetSet.GetSet.MainHwnd = this.Handle;
            SetShuJU("系统初始化");
        }
        #endregion

        #region  备份与还原
        /// <summary>
        /// 备份与还原
        /// </summary>
        private void pictureBox24_Click(object sender, EventArgs e)
        {
            // The screen name passed here is "备份及还原", which differs from the region title "备份与还原".
            // SetShuJU receives the string shown in the code.
            SetShuJU("备份及还原");
        }
        #endregion

        /// <summary>
        /// Opens the product picker for the current input, then resets the sale area to its scan
        /// layout.
        /// </summary>
        private void pictureBox5_Click(object sender, EventArgs e)
        {
            // The picker receives the trimmed text from textBox2, the salesperson text from
            // comboBox1, and the values 1 and "".
            商品选择 g = new 商品选择(textBox2.Text.Trim(),comboBox1.Text, 1, "");
            // ShowDialog blocks until the picker closes, so xiaoshu and the layout reset run only
            // afterwards.
            g.ShowDialog();
            g.Dispose();
            xiaoshu();

            // Row 0 takes 99.9% and row 1 takes 0.1%, which hides the candidate list under the
            // sale grid. The non-zero 0.1 matches the value the scan handler sets and later
            // compares against.
            tableLayoutPanel12.RowStyles[0].Height = 99.9f;
            tableLayoutPanel12.RowStyles[1].Height = 0.1f;

            // Restores the prompt that the not-found branch of the scan handler replaces with
            // "商品编码：".
            label7.Text = "条码+回车：";

        }           
        /// <summary>
        /// Parses Text as a decimal, passes it through operateDatabase.NxXS, and returns the result
        /// as a string. Text that is not a number makes Convert.ToDecimal throw; in the scan
        /// handler that exception is caught and logged.
        /// </summary>
        private string VierText(string Text)
        {
            return operateDatabase.NxXS(Convert.ToDecimal(Text)).ToString();
        }


        /// <summary>
        /// On Enter, looks up the typed code. When rows are found, it either increments an existing
        /// sale line or appends a new one. When nothing is found, it shows a list of candidates in
        /// dataGridView21. Any exception is logged, and the sale table stays as it was at the point
        /// of failure.
        /// </summary>
        private void textBox2_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                if (e.KeyCode == Keys.Return)
                {
                    // An empty box does nothing. Note that whitespace alone passes this check,
                    // because trimming only happens in the lookup call below.
                    if (textBox2.Text == "")
                        return;
                    // dd is a field, so the rows from this lookup stay available to other code
                    // after the handler returns.
                    dd = operateDatabase.AddXiaoShouDataGridView(textBox2.Text.Trim());
                    // The stock check runs only when _KunCun is set and the lookup returned at
                    // least one row. It checks only the first returned row.
                    if (GetSet.GetSet._KunCun)
                    {
                        if (dd.Rows.Count != 0)
                        {
                            // Finds the sale lines for the first returned product, matching 商品编号
                            // against GoodID after converting it to an integer.
                            DataRow[] DD = operateDatabase.XiaoDataTable.Select("商品编号 ='" + Convert.ToInt32(dd.Rows[0]["GoodID"].ToString()) + "'");
                            if (DD.Length == 0)
                            {
                                // For a product not yet on the sale, the stock XSSL must be above
                                // zero. For a product already on the sale, XSSL minus the 数量 of
                                // its first matching line must be above zero. Example: stock 5
                                // with 5 already on the sale gives 0, so the scan is refused.
                                // Stock 5 with 4 on the sale gives 1, so it is allowed.
                                if (Convert.ToDecimal(dd.Rows[0]["XSSL"].ToString()) <= 0)
                                {
                                    MessageBox.Show(dd.Rows[0]["GoodName"].ToString() + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                    textBox2.Text = "";
                                    return;
                                }
                            }
                            else
                                if (Convert.ToDecimal(dd.Rows[0]["XSSL"].ToString()) - Convert.ToInt32(DD[0]["数量"]) <= 0)
                                {
                                    // On refusal, the input is cleared and the handler returns
                                    // before any line is added or changed.
                                    MessageBox.Show(dd.Rows[0]["GoodName"].ToString() + "  数量不足,无法选择", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                                    textBox2.Text = "";
                                    return;
                                }
                        }
                    }
                    // No product matched the code, so the candidate list is shown below the grid.
                    if (dd.Rows.Count <= 0)
                    {
                        // Shows the second control in the layout and sets the rows to a 60/40
                        // split. Because row 0 is no longer 99.9, focus later goes to
                        // dataGridView21.
                        tableLayoutPanel12.Controls[1].Show();
                        tableLayoutPanel12.RowStyles[1].SizeType = SizeType.Percent;
                        tableLayoutPanel12.RowStyles[1].Height = 40f;
                        tableLayoutPanel12.RowStyles[0].Height = 60f;

                        DataTable dd2;
                        // The candidate lookup also uses the trimmed input, which is read before
                        // the box is cleared on the following lines.
                        dd2 = operateDatabase.AddXiaoShouDataGridViewFrist(textBox2.Text.Trim());
                        label7.Text = "商品编码：";
                        dataGridView21.DataSource = dd2;
                        textBox2.Text = "";
                    }
                    else
                    {

                        // Collapses the candidate row back to 0.1%. Row 0 set to 99.9 is the value
                        // the focus check at the end tests.
                        tableLayoutPanel12.RowStyles[1].Height = 0.1f;
                        tableLayoutPanel12.RowStyles[0].Height = 99.9f;

                        foreach (DataRow ae in dd.Rows)
                        {
                            DataRow[] DR;
                            // Here GoodID is compared as its raw string, while the stock check
                            // above compared it after converting it to an integer.
                            DR = operateDatabase.XiaoDataTable.Select("商品编号 ='" + ae["GoodID"].ToString() + "'");
                            // The product already has lines on the sale. Only the last matching
                            // line is updated, by adding one. Example: one existing line with
                            // quantity 2 becomes 3.
                            if (DR.Length > 0)
                            {
                                // Ind counts the matching lines as they are visited. The line
                                // whose count equals DR.Length is the last match, and only that
                                // line is changed.
                                int Ind = 0;
                                int i1 = DR.Length;
                                foreach (DataRow b in DR)
                                {
                                    Ind++;
                                    
                                        if (Ind == i1)
                                        {
                                            // The quantity grows by exactly one per scan, whatever
                                            // quantity the lookup row carries.
                                            b["数量"] = Convert.ToDecimal(b["数量"]) + 1;

                                            // Lines marked as gifts ("赠送商品") keep their subtotal
                                            // unchanged when their quantity grows.
                                            if (b["赠品说明"].ToString() != "赠送商品")
                                            {
                                                // The subtotal is quantity × discount × price,
                                                // rounded to _XSW decimal places. Example: 3 × 0.9 ×
                                                // 10.00 with _XSW = 2 gives 27.00.
                                                b["售价小计"] = Math.Round(Convert.ToDecimal(b["数量"]) * Convert.ToDecimal(b["折扣"]) * Convert.ToDecimal(b["售价"]), Convert.ToInt32(GetSet.GetSet._XSW));
                                            }
                                        }
                                    
                                }
                                // Moves on to the next lookup result, so further rows for the
                                // same scan are still handled.
                                continue;
                            }
                            else
                            {
                                // A new sale line starts with quantity 1, no member discount,
                                // points enabled, and an empty gift note.
                                DataRow dr = operateDatabase.XiaoDataTable.NewRow();
                                dr["商品编号"] = ae["GoodID"].ToString();
                                dr["名称"] = ae["GoodName"].ToString();
                                dr["数量"] = 1;
                                dr["原价"] = ae["InPrice"].ToString();
                                // The discount is taken from comboBox14's selected value at the
                                // time of the scan. Later changes to that combo do not affect
                                // lines already added.
                                dr["折扣"] = comboBox14.SelectedValue.ToString();
                                dr["会员折扣"] = false;
                                dr["赠送积分"] = true;
                                dr["售价"] = ae["OutPrice"].ToString();
                                // The first subtotal is the sale price passed through VierText,
                                // with no discount applied. A later increment recomputes it
                                // including the discount.
                                dr["售价小计"] = VierText(ae["OutPrice"].ToString());
                                dr["销售人员"] = comboBox1.Text.ToString();
                                dr["MyRemark"] = ae["MyRemark"].ToString();
                                // Without a selected salesperson, the ID is stored as an empty
                                // string while the name still comes from comboBox1's text.
                                if (comboBox1.SelectedValue != null)
                                {
                                    dr["销售人员ID"] = comboBox1.SelectedValue.ToString();
                                }
                                else
                                {
                                    dr["销售人员ID"] = "";
                                }
                                // The stock quantity is copied onto the line. The stock check
                                // above reads XSSL from the lookup again on each scan, not from
                                // this column.
                                dr["库存数量"] = ae["XSSL"];
                                dr["赠品说明"] = "";
                                operateDatabase.XiaoDataTable.Rows.Add(dr);
                            }
                        }
                        // xiaoshu runs once after all returned rows have been merged, not once per
                        // row.
                        xiaoshu();
                        textBox2.Text = "";
                    }
                    // Clears the input on every path that reaches here, including the not-found
                    // path, so the next scan starts empty.
                    textBox2.Text = "";

                    // The row height shows which branch ran: 99.9 means the sale grid is active
                    // and scanning continues in textBox2, otherwise the candidate grid receives
                    // focus.
                    if (tableLayoutPanel12.RowStyles[0].Height == 99.9f)
                    {
                        textBox2.Focus();
                    }
                    else
                    {
                        dataGridView21.Focus();
                    }
                    
                }
            }
            catch (Exception ee)
            {
                // Exceptions from parsing, lookups or missing columns are written to the journal
                // with the current user name instead of being shown. Sale lines changed before the
                // failure stay changed.
                journal.journal._journal(ee.Message, GetSet.GetSet.UserName);
            }
        }
    }
}
