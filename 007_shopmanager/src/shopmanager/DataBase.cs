extern alias JetStandIn;
using System;
using System.Data;
using System.Windows.Forms;
using JetStandIn::System.Data.OleDb;

namespace DataBase
{
    /// <summary>
    /// 数据访问：程序目录下 Data\EvvevanData.mdb（Access），经 OleDb 的 Jet 4.0 连接
    /// </summary>
    public static class DataBase
    {
        static string ConnectionString
        {
            get { return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\\Data\\EvvevanData.mdb"; }
        }

        /// <summary>
        /// 查询，返回带主键和自动编号信息的表；没有语句时为空表
        /// </summary>
        public static DataTable SelectDataTable(string sql)
        {
            DataTable dt = new DataTable();
            if (sql.Trim() == "")
            {
                return dt;
            }
            using (OleDbDataAdapter da = new OleDbDataAdapter(sql, ConnectionString))
            {
                da.MissingSchemaAction = MissingSchemaAction.AddWithKey;
                da.Fill(dt);
            }
            return dt;
        }

        /// <summary>
        /// 执行增删改及建表语句，返回受影响的行数
        /// </summary>
        public static int execnonsql(string sql)
        {
            using (OleDbConnection conn = new OleDbConnection(ConnectionString))
            using (OleDbCommand cmd = new OleDbCommand(sql, conn))
            {
                conn.Open();
                return cmd.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// 把表中新增、修改、删除的行按查询语句（含主键）写回数据库
        /// </summary>
        public static bool UpdateDataTable(string sql, DataTable dt)
        {
            try
            {
                using (OleDbConnection conn = new OleDbConnection(ConnectionString))
                using (OleDbDataAdapter da = new OleDbDataAdapter(sql, conn))
                using (OleDbCommandBuilder cb = new OleDbCommandBuilder(da))
                {
                    da.Update(dt);
                }
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }

        /// <summary>
        /// 试查询：语句能执行（表和列都在）为 true
        /// </summary>
        public static bool SelectDataTable123(string sql)
        {
            try
            {
                SelectDataTable(sql);
                return true;
            }
            catch
            {
                return false;
            }
        }
    }
}
