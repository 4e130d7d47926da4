// Stand-in for ActiveX Data Objects (ADODB), a COM library that Mono lacks: the Connection members that
// operateDatabase.btnEditPwd uses. It runs its statement through the Jet stand-in (stubs/OleDb).
extern alias JetStandIn;
using JetStandIn::System.Data.OleDb;

namespace ADODB
{
    public enum ConnectModeEnum
    {
        adModeShareExclusive = 12
    }

    public class Connection
    {
        OleDbConnection conn;

        /// <summary>The sharing mode asked for; a connection of this stand-in is its process's own.</summary>
        public ConnectModeEnum Mode { get; set; }

        public void Open(string ConnectionString, object UserID, object Password, int Options)
        {
            conn = new OleDbConnection(ConnectionString);
            conn.Open();
        }

        /// <summary>Runs a statement; the records it affected come back in RecordsAffected (no recordset).</summary>
        public object Execute(string CommandText, out object RecordsAffected, int Options)
        {
            using (OleDbCommand cmd = new OleDbCommand(CommandText, conn))
            {
                RecordsAffected = cmd.ExecuteNonQuery();
            }
            return null;
        }

        public void Close()
        {
            conn.Close();
        }
    }
}
