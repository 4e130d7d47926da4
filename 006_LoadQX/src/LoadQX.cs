/*
 * Applies a skin and per-user permissions to a WinForms window whose pages are the child controls
 * of a container and whose navigation is an XPanderPanelList of panels holding PictureBox icons.
 * Skin values (images and "R,G,B" colour strings) come from NxGetResources for the file named in
 * GetSet.NxPiFuFileName, and NxGetColor parses the colour strings. Currency columns in grids are
 * reformatted to the decimal count in GetSet._XSW. QX stores the worker ID and skins everything;
 * unless the user is the fixed name 管理员, it then loads that worker's T_User rows and enables or
 * disables icons and ImageButtons by name. NxSkin and NxXSW re-run the skin or decimal pass later,
 * and all shared state lives in the static GetSet fields.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.Data;
using DataBase;
using NxGetResources;
using BSE.Windows.Forms;
using GetSet;

namespace LoadQX
{
    public  static class LoadQX
    {
        /// <summary>
        /// 设置换小数位
        /// </summary>
        /// <param name="con"></param>
        /// <param name="oldxsw"></param>
        public static void SetXSW(Control Con, string oldxsw)
        {
            // Walks the whole subtree: each child is checked, then descended into if it has
            // children, so grids nested at any depth are reached.
            foreach (Control co in Con.Controls)
            {
                // The match is on the exact runtime type name, so a class derived from
                // DataGridView under another name is skipped.
                if (co.GetType().Name == "DataGridView")
                {
                    DataGridView dgv = co as DataGridView;
                    foreach (DataGridViewColumn dgvc in dgv.Columns)
                    {
                        // Only columns whose format is exactly "C" plus the old count change. For
                        // example, with oldxsw "2" and _XSW "3", "C2" becomes "C3", while "N2" or
                        // "C4" stay as they are.
                        if (dgvc.DefaultCellStyle.Format == "C" + oldxsw)
                        {
                            dgvc.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
                        }
                    }
                }

                if (co.Controls.Count > 0)
                {
                    SetXSW(co, oldxsw);
                }
            }
        }

        public static void QX(XPanderPanelList XPL, string str,Control con)
        {
            try
            {
                // This must be set first, because NxSetColor, called below for each panel, queries
                // T_User by GetSet.WorkerID.
                GetSet.GetSet.WorkerID = str;

                // First pass over each page: hide it and make it fill its container, then skin its
                // direct children.
                foreach (Control co in con.Controls)
                {
                    co.Visible = false;
                    co.Dock = DockStyle.Fill;
                    foreach (Control co1 in co.Controls)
                    {
                        // ImageButton is recognised by its full type name string before the cast.
                        if (co1.GetType().ToString() == "LT.WinForm.ImageButton.ImageButton")
                        {
                            LT.WinForm.ImageButton.ImageButton NxIb = (LT.WinForm.ImageButton.ImageButton)co1;

                            NxIb.ButtonImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseImage");
                            NxIb.MouseClickImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseOverImage");
                            NxIb.MouseOverImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseClickImage");
                            // Only the fixed name forces buttons on here. For other users, buttons
                            // keep their designer state until the permission rows below change
                            // some of them.
                            if (GetSet.GetSet.UserName.Trim() == "管理员")
                            {
                                NxIb.Enabled = true;
                            }
                        }
                        if (co1.GetType().Name == "Label")
                        {
                            Label lab = co1 as Label;
                            // Only labels with a font size of exactly 21.75 get the title
                            // navigation colour.
                            if (lab.Font.Size == 21.75)
                            {
                                lab.ForeColor = NxGetColor(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "titlenavcolor").ToString());
                            }
                        }
                        if (co1.GetType().Name == "DateTimePicker")
                        {
                            DateTimePicker dtp = co1 as DateTimePicker;
                            dtp.ShowUpDown = true;
                            dtp.CalendarTitleBackColor = NxGetColor(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "calendarbg").ToString());
                            // Only the picker named dateTimePicker1 has its Enabled state tied to
                            // GetSet.NxSetDateTime.
                            if (dtp.Name=="dateTimePicker1")
                            {
                                dtp.Enabled= GetSet.GetSet.NxSetDateTime;
                            }
                           
                        }
                       

                        if (co1.GetType().Name == "DataGridView")
                        {
                            DataGridView dgv = co1 as DataGridView;
                            foreach (DataGridViewColumn dgvc in dgv.Columns)
                            {
                                // Direct grid children are matched on "C2" here; the SetXSW call
                                // below covers deeper descendants of co1, also treating "2" as the
                                // old count.
                                if (dgvc.DefaultCellStyle.Format == "C2")
                                {
                                    dgvc.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
                                }
                            }
                        }
                        // SetXSW loops over co1's children, not co1 itself, so together with the
                        // checks above the whole subtree of each page is covered.
                        SetXSW(co1, "2");
                    }


                }

                // Each navigation panel gets its colours and, inside NxSetColor, its own icon
                // permissions.
                foreach (XPanderPanel xp in XPL.Controls)
                {
                    NxSetColor(xp);
                }




                // This user returns here with skinning done; NxSetColor has already enabled every
                // icon for this user without a query.
                if (GetSet.GetSet.UserName.Trim() == "管理员")
                {
                    return;
                }




                // Rows are read below for QX_Header (a control name), QX (the enabled flag) and
                // QX_State, which selects whether the row targets panel icons (true) or page
                // ImageButtons (false).
                DataTable dt = DataBase.DataBase.SelectDataTable("select * from T_User where WorkerID = " + NxSqlValue(GetSet.GetSet.WorkerID));


                // No rows means the worker is not in T_User: the user is warned, the application
                // is asked to exit, and the method returns so no permissions are applied.
                if (dt.Rows.Count <= 0)
                {
                    MessageBox.Show("对不起你无权操作本系统，本系统即将关闭！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    Application.Exit();
                    return;
                }



                // Concatenating a bool yields the filter "QX_State=True".
                foreach (DataRow dr in dt.Select("QX_State=" + true))
                {
                    string NxFindstr = dr["QX_Header"].ToString().Trim();
                    // The cast needs a non-null boolean; a DBNull value throws, and the catch
                    // below then stops the remaining rows.
                    var NxQx = (bool)dr["QX"];

                    foreach (Control c in XPL.Controls)
                    {
                        // These three headers also set the global flags QX_JG, QX_ZK and NxXs. The
                        // assignment repeats once per panel with the same value.
                        if (NxFindstr == "QX_JG")
                        {
                            GetSet.GetSet.QX_JG = (bool)dr["QX"];
                        }
                        else if (NxFindstr == "QX_ZK")
                        {
                            GetSet.GetSet.QX_ZK = (bool)dr["QX"];
                        }
                        else if (NxFindstr == "QX_NxXS")
                        {
                            GetSet.GetSet.NxXs = (bool)dr["QX"];
                        }

                        // Every child of a panel is cast to PictureBox, and the loop stops at the
                        // first icon whose trimmed name matches the header.
                        foreach (Control NxCon in ((XPanderPanel)c).Controls)
                        {
                            var NxPicCo = (PictureBox)NxCon;
                            if (NxPicCo.Name.Trim() == NxFindstr)
                            {
                                NxPicCo.Enabled = NxQx;
                                // A disallowed icon is disabled and also gets the prohibition mark
                                // drawn onto its image; both branches leave the search.
                                if (!NxQx)
                                {
                                    SetPictureBoxImage(NxPicCo);
                                    break;
                                }
                                break;
                            }
                        }
                    }
                }

                // Second pass: rows with QX_State false target ImageButtons on the pages, using
                // the filter "QX_State =False".
                foreach (DataRow dr in dt.Select("QX_State =" + false))
                {
                    bool  findstr = false;
                    string NxFindstr = dr["QX_Header"].ToString().Trim();
                    var NxQx = (bool)dr["QX"];
                    foreach (Control co in con.Controls)
                    {
                        foreach(Control co1 in co.Controls)
                        {
                            // Each page visited is hidden and set to fill again, as in the first
                            // pass.
                            co.Visible = false;
                            co.Dock = DockStyle.Fill;
                            if (co1.GetType().ToString() == "LT.WinForm.ImageButton.ImageButton")
                            {
                                LT.WinForm.ImageButton.ImageButton NxIb = (LT.WinForm.ImageButton.ImageButton)co1;
                                // The button name is compared untrimmed against the trimmed
                                // header. The first match gets Enabled = QX, and findstr then also
                                // ends the page loop, so each row changes at most one button.
                                if (NxIb.Name.ToString() == NxFindstr)
                                {
                                    NxIb.Enabled = NxQx;
                                    findstr = true;
                                    break;
                                }
                            }
                        }

                        if (findstr)
                        {
                            findstr = false;
                            break;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception shows its message and skips the remaining steps; controls already
                // changed keep their new state.
                MessageBox.Show(ex.Message);
            }
        }


        /// <summary>
        /// 修改界面皮肤
        /// </summary>
        /// <param name="XPL"></param>
        public static void NxSkin(XPanderPanelList XPL, Control con)
        {
            // Same per-page skinning as QX, but pages are not hidden, buttons are not forced on
            // for the fixed name, and ShowUpDown is left alone.
            foreach (Control co in con.Controls)
            {
                foreach (Control co1 in co.Controls)
                {
                    if (co1.GetType().ToString() == "LT.WinForm.ImageButton.ImageButton")
                    {
                        LT.WinForm.ImageButton.ImageButton NxIb = (LT.WinForm.ImageButton.ImageButton)co1;

                        NxIb.ButtonImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseImage");
                        NxIb.MouseClickImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseOverImage");
                        NxIb.MouseOverImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "MouseClickImage");
                    }
                    if (co1.GetType().Name == "Label")
                    {
                        Label lab = co1 as Label;
                        if (lab.Font.Size == 21.75)
                        {
                            lab.ForeColor = NxGetColor(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "titlenavcolor").ToString());
                        }
                    }
                    if (co1.GetType().Name == "DateTimePicker")
                    {
                        DateTimePicker dtp = co1 as DateTimePicker;

                        dtp.CalendarTitleBackColor = NxGetColor(NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "calendarbg").ToString());
                        if (dtp.Name == "dateTimePicker1")
                        {
                            dtp.Enabled = GetSet.GetSet.NxSetDateTime;
                        }
                    }


                    if (co1.GetType().Name == "DataGridView")
                    {
                        DataGridView dgv = co1 as DataGridView;
                        foreach (DataGridViewColumn dgvc in dgv.Columns)
                        {
                            if (dgvc.DefaultCellStyle.Format == "C2")
                            {
                                dgvc.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
                            }
                        }
                    }
                    // Passing the current _XSW as the old count rewrites deeper columns already at
                    // "C" plus _XSW to the same value; only direct grid columns still at "C2"
                    // actually change.
                    SetXSW(co1, GetSet.GetSet._XSW);
                }
            }

            foreach (Control xp in XPL.Controls)
            {
                // Every control in XPL is cast to XPanderPanel; any other type throws here, and
                // this method has no catch.
                XPanderPanel NxXp = (XPanderPanel)xp;
                NxSetColor(NxXp);
            }
        }


        /// <summary>
        /// 更换小数位
        /// </summary>
        /// <param name="con"></param>
        /// <param name="oldxsw"></param>
        public static void NxXSW(Control con, String oldxsw)
        {
            // Direct grid columns are moved from "C2", and deeper ones from "C" plus oldxsw, to
            // the current _XSW. The caller passes the count in effect before _XSW changed: with
            // oldxsw "2" and _XSW "4", "C2" becomes "C4".
            foreach (Control co in con.Controls)
            {
                foreach (Control co1 in co.Controls)
                {
                    if (co1.GetType().Name == "DataGridView")
                    {
                        DataGridView dgv = co1 as DataGridView;
                        foreach (DataGridViewColumn dgvc in dgv.Columns)
                        {
                            if (dgvc.DefaultCellStyle.Format == "C2")
                            {
                                dgvc.DefaultCellStyle.Format = "C" + GetSet.GetSet._XSW;
                            }
                        }
                    }
                    SetXSW(co1, oldxsw);

                }
            }
        }


        /// <summary>
        /// 子控件铺满容器
        /// </summary>
        /// <param name="con"></param>
        public static void NxSkin(Control con)
        {
            // Each direct child is moved to the origin and docked to fill; docking then governs
            // its bounds at layout time.
            foreach (Control co in con.Controls)
            {
                co.Location = new System.Drawing.Point(0, 0);
                co.Dock = DockStyle.Fill;
            }
        }

        /// <summary>
        /// 文字转换颜色
        /// </summary>
        /// <param name="str"></param>
        /// <returns></returns>
        public static Color NxGetColor(String str)
        {
            // Parses "R,G,B". For example, with "147,96,92": R is the text before the first comma
            // (147), the rest after that comma is "96,92", G is 96, and B is 92.
            try
            {
                String NxStr = "";
                // Without a comma IndexOf returns -1 and Remove throws, so a malformed or null
                // string falls to the catch.
                int R = Convert.ToInt32(str.Remove(str.IndexOf(",")));

                NxStr = str.Remove(0, str.IndexOf(","));
                NxStr = NxStr.Remove(0, 1);

                int G = Convert.ToInt32(NxStr.Remove(NxStr.IndexOf(",")));

                NxStr = NxStr.Remove(0, NxStr.IndexOf(","));
                NxStr = NxStr.Remove(0, 1);


                int B = Convert.ToInt32(NxStr);


                // The digit-count check lets values such as "300" or "-5" through; Color.FromArgb
                // then throws for anything outside 0 to 255, and the catch returns Color.Empty.
                if (R.ToString().Length <= 3 && G.ToString().Length <= 3 && B.ToString().Length <= 3)
                {
                    return Color.FromArgb(R, G, B);
                }
                else
                {
                    return Color.Empty;
                }

            }
            catch
            {
                // Any parse failure yields Color.Empty instead of an exception, so a missing skin
                // entry leaves that colour empty.
                return Color.Empty;
            }
        }

        /// <summary>
        /// 设置界面皮肤
        /// </summary>
        /// <param name="NxXp"></param>
        private static void NxSetColor(XPanderPanel NxXp)
        {
            // Each value is cast to String before parsing; a non-string resource value throws here
            // and is left to the caller's handler.
            NxXp.CustomColors.BackColor = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BackColor"));
            NxXp.CustomColors.BorderColor = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "BorderColor"));
            NxXp.CustomColors.CaptionCheckedGradientBegin = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionCheckedGradientBegin"));
            NxXp.CustomColors.CaptionCheckedGradientEnd = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionCheckedGradientEnd"));
            NxXp.CustomColors.CaptionCheckedGradientMiddle = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionCheckedGradientMiddle"));
            NxXp.CustomColors.CaptionGradientBegin = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionGradientBegin"));
            NxXp.CustomColors.CaptionGradientEnd = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionGradientEnd"));
            NxXp.CustomColors.CaptionGradientMiddle = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionGradientMiddle"));
            NxXp.CustomColors.CaptionPressedGradientBegin = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionPressedGradientBegin"));
            NxXp.CustomColors.CaptionPressedGradientEnd = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionPressedGradientEnd"));
            NxXp.CustomColors.CaptionPressedGradientMiddle = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionPressedGradientMiddle"));
            NxXp.CustomColors.CaptionSelectedGradientBegin = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionSelectedGradientBegin"));
            NxXp.CustomColors.CaptionSelectedGradientEnd = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionSelectedGradientEnd"));
            NxXp.CustomColors.CaptionSelectedGradientMiddle = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "CaptionSelectedGradientMiddle"));
            NxXp.CustomColors.FlatCaptionGradientBegin = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "FlatCaptionGradientBegin"));
            NxXp.CustomColors.FlatCaptionGradientEnd = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "FlatCaptionGradientEnd"));
            NxXp.CustomColors.InnerBorderColor = NxGetColor((String)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "InnerBorderColor"));



            // For the fixed name, every icon in the panel is enabled and the permission query is
            // skipped.
            if (GetSet.GetSet.UserName.Trim() == "管理员")
            {
                foreach (Control c in NxXp.Controls)
                {
                    var NxPicCo = (PictureBox)c;
                    NxPicCo.Enabled = true;
                }
                return;
            }

            // This runs once per panel, so QX issues one query per panel plus its own.
            DataTable dt = DataBase.DataBase.SelectDataTable("select * from T_User where WorkerID = " + NxSqlValue(GetSet.GetSet.WorkerID));

            // Only QX_State true rows apply to panel icons; a match sets Enabled from QX, and a
            // disallowed icon is marked.
            foreach (DataRow dr in dt.Select("QX_State=" + true))
            {
                string NxFindstr = dr["QX_Header"].ToString().Trim();
                var NxQx = (bool)dr["QX"];

                foreach (Control c in NxXp.Controls)
                {
                    var NxPicCo = (PictureBox)c;
                    if (NxPicCo.Name.Trim() == NxFindstr)
                    {
                        NxPicCo.Enabled = NxQx;
                        if (!NxQx)
                        {
                            SetPictureBoxImage(NxPicCo);
                            break;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// SQL 值：数字原样使用，其它文字加引号并转义
        /// </summary>
        /// <param name="value"></param>
        /// <returns></returns>
        private static string NxSqlValue(string value)
        {
            long n;
            // Null or empty values are returned unchanged, and whole numbers go in bare: "1024"
            // gives 1024, while ab'c gives 'ab''c' with the quote doubled.
            if (string.IsNullOrEmpty(value) || long.TryParse(value, out n))
            {
                return value;
            }
            return "'" + value.Replace("'", "''") + "'";
        }

        /// <summary>
        /// 没有权限时在图标上画禁止符号
        /// </summary>
        /// <param name="pb"></param>
        private static void SetPictureBoxImage(PictureBox pb)
        {
            // Draws straight onto the PictureBox's existing Image, so a null image throws, and
            // each call adds another mark to the same bitmap.
            Image Ig = pb.Image;
            Size s = Ig.Size;
            Graphics g = Graphics.FromImage(Ig);
            //初始化笔

            var p = new Pen(Color.FromArgb(147, 96, 92), 6);

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality;
            // A circle of diameter 24, centred horizontally and 4 pixels from the top. For a
            // 48-pixel-wide image it spans x 12 to 36.
            g.DrawEllipse(p, s.Width / 2 - 12, 4, 24, 24);
            // The diagonal runs from (w/2-10, h/2-12) to (w/2+7, h/2+1); on a 48x48 image that is
            // (14,12) to (31,25).
            g.DrawLine(p, new Point(s.Width / 2 - 10, s.Height / 2 - 12), new Point(s.Width / 2 + 7, s.Height / 2 + 1));
            // Releases the Graphics object obtained from the image.
            g.Dispose();
        }


    }
}
