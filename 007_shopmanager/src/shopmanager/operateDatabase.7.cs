using System;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// The members only Form1 uses: the cart and statistics tables, the skinned grid headers and context menus, and the
    /// queries of the member, purchase, supplier-return and stock-movement screens.
    /// </summary>
    partial class operateDatabase
    {
        /// <summary>
        /// 销售单（购物车）：dataGridView1 的数据源
        /// </summary>
        public static DataTable XiaoDataTable = NxTable(new string[] { "商品编号", "名称", "数量:d", "原价:d", "折扣:d", "会员折扣:b", "赠送积分:b",
            "售价:d", "售价小计:d", "销售人员", "销售人员ID", "MyRemark", "库存数量:d", "赠品说明" });

        /// <summary>
        /// 选中的会员（会员管理与刷卡填入）
        /// </summary>
        public static DataTable Vip = NxTable(new string[] { "ID", "CardNO", "VipName", "MC", "CardPoint", "VIpAigo" });

        /// <summary>
        /// 员工业绩明细
        /// </summary>
        public static DataTable YGTJ = NxTable(new string[] { "销售单", "商品编号", "商品名称", "商品规格", "售价", "数量", "折扣", "销售金额" });

        /// <summary>
        /// 会员消费明细
        /// </summary>
        public static DataTable HYTJ = NxTable(new string[] { "销售单", "商品编号", "商品名称", "商品规格", "折扣", "消费数量", "单价", "消费金额" });

        /// <summary>
        /// Columns named "name:d" are decimal, "name:b" bool, the rest text.
        /// </summary>
        static DataTable NxTable(string[] columns)
        {
            DataTable dt = new DataTable();
            foreach (string c in columns)
            {
                string[] s = c.Split(':');
                dt.Columns.Add(s[0], s.Length == 1 ? typeof(string) : s[1] == "d" ? typeof(decimal) : typeof(bool));
            }
            return dt;
        }

        /// <summary>
        /// 金额按小数位（_XSW）取舍
        /// </summary>
        public static decimal NxXS(decimal d)
        {
            return Math.Round(d, Convert.ToInt32(GetSet.GetSet._XSW));
        }

        /// <summary>
        /// 表头按皮肤颜色（DataGridViewColumnBegin/Middle/End）从上到下渐变绘制
        /// </summary>
        public static void CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex != -1 || e.CellBounds.Width <= 0 || e.CellBounds.Height <= 0 || GetSet.GetSet.DataGridViewColumnBegin.IsEmpty)
            {
                return;
            }
            using (LinearGradientBrush b = new LinearGradientBrush(e.CellBounds, GetSet.GetSet.DataGridViewColumnBegin, GetSet.GetSet.DataGridViewColumnEnd, LinearGradientMode.Vertical))
            {
                ColorBlend cb = new ColorBlend(3);
                cb.Colors = new Color[] { GetSet.GetSet.DataGridViewColumnBegin, GetSet.GetSet.DataGridViewColumnMiddle, GetSet.GetSet.DataGridViewColumnEnd };
                cb.Positions = new float[] { 0f, 0.5f, 1f };
                b.InterpolationColors = cb;
                e.Graphics.FillRectangle(b, e.CellBounds);
            }
            e.Paint(e.CellBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.Background);
            e.Handled = true;
        }

        /// <summary>
        /// 右键菜单按皮肤颜色绘制
        /// </summary>
        public static void SetMenuStrip(ContextMenuStrip NxMenu)
        {
            NxMenu.RenderMode = ToolStripRenderMode.Professional;
            NxMenu.Renderer = new ToolStripProfessionalRenderer(new NxMenuColor());
        }

        class NxMenuColor : ProfessionalColorTable
        {
            public override Color ImageMarginGradientBegin { get { return GetSet.GetSet.DataGridViewColumnBegin; } }
            public override Color ImageMarginGradientMiddle { get { return GetSet.GetSet.DataGridViewColumnMiddle; } }
            public override Color ImageMarginGradientEnd { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
            public override Color MenuItemSelected { get { return GetSet.GetSet.DataGridViewColumnMiddle; } }
            public override Color MenuItemBorder { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
            public override Color MenuBorder { get { return GetSet.GetSet.DataGridViewColumnEnd; } }
        }

        /// <summary>
        /// 日期段条件，两个参数：起止日期（只取日期部分）
        /// </summary>
        static string NxDates(string column)
        {
            return "((" + column + ")>=?) and ((" + column + ")<=?)";
        }

        /// <summary>
        /// 会员资料：卡号、姓名、拼音或电话含有 Text 的会员（空为全部）
        /// </summary>
        public static DataTable GetVipTable(string Text)
        {
            string t = "%" + Text + "%";
            return DataBase.DataBase.SelectDataTable("select * from VipView where (CardNO like ?) or (VipName like ?) or (pinying like ?) or (VipTel like ?)", t, t, t, t);
        }

        /// <summary>
        /// 删除会员（会员资料界面，按 XH）
        /// </summary>
        public static void DeleteT_T_kc_KCYD(string XH)
        {
            DataBase.DataBase.execnonsql("delete from T_JCZL_Vip where XH = ?", Convert.ToInt64(XH));
        }

        /// <summary>
        /// 采购进货：日期范围内，i=1 按类别（Text 为类别 ID），i=3 按商品名称、编号或批次
        /// </summary>
        public static DataTable GetJinHuoView(DateTime frist, DateTime next, string Text, int i)
        {
            string sql = "SELECT * FROM JinHuoView WHERE " + NxDates("rq");
            if (i == 1)
            {
                sql += " and ((SPLBID = ?) or (parentID = ?))";
                return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date, Convert.ToInt64(Text), Convert.ToInt64(Text));
            }
            else if (i == 3)
            {
                string t = "%" + Text + "%";
                sql += " and ((GoodName like ?) or (GoodID like ?) or (PCBH like ?))";
                return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date, t, t, t);
            }
            return DataBase.DataBase.SelectDataTable(sql, frist.Date, next.Date);
        }

        /// <summary>
        /// 采购退货单（FristTime 到 NextTime）
        /// </summary>
        public static DataTable GetGHS_M()
        {
            return DataBase.DataBase.SelectDataTable("SELECT * FROM GHS_M WHERE " + NxDates("rq"), FristTime.Date, NextTime.Date);
        }

        /// <summary>
        /// 采购退货单明细
        /// </summary>
        public static DataTable GetGHS_D(string M_ID)
        {
            return DataBase.DataBase.SelectDataTable("SELECT * FROM GHS_D WHERE M_ID = ?", M_ID);
        }

        /// <summary>
        /// 库存异动：日期范围内，商品名称、编号或条码含有 Text
        /// </summary>
        public static DataTable GetKunCunYD(DateTime frist, DateTime next, string Text)
        {
            string t = "%" + Text + "%";
            return DataBase.DataBase.SelectDataTable("SELECT * FROM SelectKunYD WHERE " + NxDates("rq")
                + " and ((GoodName like ?) or (GoodID like ?) or (GoodBarCode like ?))", frist.Date, next.Date, t, t, t);
        }

        /// <summary>
        /// 删除一条库存异动，成功返回 true
        /// </summary>
        public static bool DeleteYD(DataGridViewRow dgvr)
        {
            try
            {
                DataBase.DataBase.execnonsql("delete from T_kc_KCYD where ID = ?", ((DataRowView)dgvr.DataBoundItem)["ID"].ToString());
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }
    }
}
