using System;
using System.Data;

namespace shopmanager
{
    /// <summary>
    /// The statistics table of the 日销售统计 screen.
    /// </summary>
    partial class operateDatabase
    {
        /// <summary>
        /// 日销售统计：dataGridView15 的数据源。列在绑定之前就有（绑定之后才加的列，Mono 的表格不显示）
        /// </summary>
        public static DataTable RiTJ = NxRiTJ();

        static DataTable NxRiTJ()
        {
            DataTable dt = NxTable(new string[] { "销售数量:d", "销售金额:d", "成本金额:d", "毛利润:d" });
            dt.Columns.Add("日期", typeof(DateTime)).SetOrdinal(0);
            return dt;
        }
    }
}
