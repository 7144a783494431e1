// Stand-in for Microsoft SQL Server Compact 4.0 (System.Data.SqlServerCe), which is Windows-only.
// It offers only what BraraNix.DBControl's SqlCeController calls and hands the work to SQLite
// (System.Data.SQLite) on the same file. Like SQL CE, Open does not create a missing file.
// The password is not applied: the SQLite used here has no encryption.
using System.Data.Common;
using System.Data.SQLite;

namespace System.Data.SqlServerCe
{
    public class SqlCeConnection
    {
        internal readonly SQLiteConnection Inner;

        // connectionString as SqlCeController builds it: DataSource="path"; Password='pw'
        public SqlCeConnection(string connectionString)
        {
            var given = new DbConnectionStringBuilder { ConnectionString = connectionString };
            var sqlite = new SQLiteConnectionStringBuilder { DataSource = (string)given["DataSource"], FailIfMissing = true };
            Inner = new SQLiteConnection(sqlite.ConnectionString);
        }

        public ConnectionState State { get { return Inner.State; } }

        public void Open() { Inner.Open(); }

        public void Close() { Inner.Close(); }
    }

    public class SqlCeCommand
    {
        readonly SQLiteCommand inner;

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            inner = new SQLiteCommand(commandText, connection.Inner);
        }

        public SQLiteParameterCollection Parameters { get { return inner.Parameters; } }

        public int ExecuteNonQuery() { return inner.ExecuteNonQuery(); }
    }
}
