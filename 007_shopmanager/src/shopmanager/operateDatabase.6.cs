using System;
using System.Data;

namespace shopmanager
{
    /// <summary>
    /// 查询时段
    /// </summary>
    public enum SelectDate { today, yesterday, thisweek, lastweek, thismonth, lastMouth, currentseason, thisyear, NextNian, allDate }

    partial class operateDatabase
    {
        /// <summary>
        /// 折扣表（name 名称，ZK 折扣率）
        /// </summary>
        public static DataTable NxZheKou
        {
            get { return DataBase.DataBase.SelectDataTable("select * from NxZheKou"); }
        }

        /// <summary>
        /// 销售界面商品表
        /// </summary>
        public static DataTable dtet = new DataTable();

        /// <summary>
        /// 销售排行结果
        /// </summary>
        public static DataTable NxXiaoFeiDt = new DataTable();

        /// <summary>
        /// 商品备注（属性）：Title 名称，MC 取值，Column3 可选值
        /// </summary>
        public static DataTable DataBrak = NewDataBrak();

        static DataTable NewDataBrak()
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("Title");
            dt.Columns.Add("MC");
            dt.Columns.Add("Column3");
            return dt;
        }

        /// <summary>
        /// 修改进货是否执行（库存不足时为 false）
        /// </summary>
        public static bool NxEditJinHuoD;

        /// <summary>
        /// 商品库存（按 NxUserKuChun 取 KCSL 或 XSSL），无此商品为 0
        /// </summary>
        public static string goodKunCun(string GoodID)
        {
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 KCSL,XSSL from T_JCZL_Goods where GoodID = ?", GoodID);
            return dt.Rows.Count > 0 ? dt.Rows[0][GetSet.GetSet.NxUserKuChun ? "KCSL" : "XSSL"].ToString() : "0";
        }

        /// <summary>
        /// 商品销售库存 XSSL，无此商品为 0
        /// </summary>
        public static string goodXSSL(string GoodID)
        {
            DataTable dt = DataBase.DataBase.SelectDataTable("select top 1 XSSL from T_JCZL_Goods where GoodID = ?", GoodID);
            return dt.Rows.Count > 0 ? dt.Rows[0]["XSSL"].ToString() : "0";
        }

        /// <summary>
        /// 会员赠送记录的时段SQL语句；它的日期参数放在 VipCosdDates
        /// </summary>
        static string GetVipCosd(DateTime fristdate, DateTime lastTime, int i)
        {
            if (i == 0)
            {
                VipCosdDates = new object[] { fristdate.Date };
                return "SELECT * FROM VipCostView WHERE (((OpDate)=?));";
            }
            VipCosdDates = new object[] { fristdate.Date, lastTime.Date };
            return "SELECT * FROM VipCostView WHERE (((OpDate)>=?)) and (((OpDate)<=?));";
        }

        static object[] VipCosdDates;

        /// <summary>
        /// 记录库存异动：类别 BDLX，带符号数量 SL，异动后库存 KCSL，成本价与售价（空为无）
        /// </summary>
        public static void InsertT_T_kc_KCYD(string BDLX, string GoodID, string SL, DateTime rq, string MyRemark, string KCSL, string CostPrice, string OutPrice)
        {
            DataTable lb = DataBase.DataBase.SelectDataTable("select top 1 ID from T_KC_YDLB where BDLX = ?", BDLX);
            string sql = "select * from T_kc_KCYD where ID = ''";
            DataTable dt = DataBase.DataBase.SelectDataTable(sql);
            DataRow dr = dt.NewRow();
            dr["ID"] = Guid.NewGuid().ToString();
            if (lb.Rows.Count > 0)
            {
                dr["YDLB"] = lb.Rows[0]["ID"];
            }
            dr["GoodID"] = GoodID;
            dr["SL"] = SL;
            dr["rq"] = rq.Date;
            dr["MyRemark"] = MyRemark;
            dr["KCSL"] = KCSL == "" ? (object)DBNull.Value : KCSL;
            dr["CostPrice"] = CostPrice == "" ? (object)DBNull.Value : CostPrice;
            dr["OutPrice"] = OutPrice == "" ? (object)DBNull.Value : OutPrice;
            dt.Rows.Add(dr);
            DataBase.DataBase.UpdateDataTable(sql, dt);
        }
    }
}
