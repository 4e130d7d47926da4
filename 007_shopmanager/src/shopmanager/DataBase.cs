/*
 * Every call goes to an Access file in the program's Data folder and opens its own Jet OLE DB
 * connection. Parameter values bind by position to the ? marks in the statement. Queries fill a
 * fresh table along with its key schema. UpdateDataTable builds its write commands from a select
 * statement and logs any failure. SelectDataTable123 reuses SelectDataTable only to test whether a
 * statement runs.
 */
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
        /// <summary>
        /// The path is rebuilt from the startup folder on each read, so every call reaches the same
        /// file wherever the program is launched from.
        /// </summary>
        static string ConnectionString
        {
            get { return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\\Data\\EvvevanData.mdb"; }
        }

        /// <summary>
        /// 查询，返回带主键和自动编号信息的表；没有语句时为空表。values 按顺序作为语句中 ? 参数的值
        /// </summary>
        public static DataTable SelectDataTable(string sql, params object[] values)
        {
            DataTable dt = new DataTable();
            // Whitespace-only text counts as empty, but a null sql throws at Trim.
            if (sql.Trim() == "")
            {
                return dt;
            }
            using (OleDbDataAdapter da = new OleDbDataAdapter(sql, ConnectionString))
            {
                // OleDb ignores parameter names and binds by position, so for "a=? and b=?" the
                // values must be passed as (a, b).
                foreach (object v in values)
                {
                    da.SelectCommand.Parameters.Add(new OleDbParameter("?", v));
                }
                // AddWithKey gives dt its primary key and auto-number column settings.
                da.MissingSchemaAction = MissingSchemaAction.AddWithKey;
                // Fill opens and closes the connection itself.
                da.Fill(dt);
            }
            return dt;
        }

        /// <summary>
        /// 执行增删改及建表语句，返回受影响的行数。values 按顺序作为语句中 ? 参数的值
        /// </summary>
        public static int execnonsql(string sql, params object[] values)
        {
            using (OleDbConnection conn = new OleDbConnection(ConnectionString))
            using (OleDbCommand cmd = new OleDbCommand(sql, conn))
            {
                foreach (object v in values)
                {
                    cmd.Parameters.AddWithValue("?", v);
                }
                // The using blocks close the connection even when execution throws.
                conn.Open();
                return cmd.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// 把表中新增、修改、删除的行按查询语句（含主键）写回数据库。values 按顺序作为查询语句中 ? 参数的值
        /// </summary>
        public static bool UpdateDataTable(string sql, DataTable dt, params object[] values)
        {
            try
            {
                // The command builder derives insert, update and delete commands from sql, which
                // must select from a single table and include its primary key.
                using (OleDbConnection conn = new OleDbConnection(ConnectionString))
                using (OleDbDataAdapter da = new OleDbDataAdapter(sql, conn))
                using (OleDbCommandBuilder cb = new OleDbCommandBuilder(da))
                {
                    foreach (object v in values)
                    {
                        da.SelectCommand.Parameters.Add(new OleDbParameter("?", v));
                    }
                    // Each added, changed or deleted row is sent to the database. Any error,
                    // including a concurrency conflict, is logged under the current user and
                    // returned as false.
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
            // Any exception, such as a missing table, a missing column or bad syntax, gives false,
            // and the filled table is discarded.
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
