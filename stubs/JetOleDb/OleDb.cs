// Stand-in for System.Data.OleDb with the Microsoft Jet 4.0 OLE DB provider (Windows only; Mono's
// OleDb classes throw, even from their finalizers). It offers only what the program's DBModule calls
// and hands the work to SQLite (System.Data.SQLite) on the same file. Like Jet, Open does not create
// a missing file. Parameters are positional ("?") as in OLE DB; their names are ignored. The
// database password is not applied: the SQLite used here has no encryption.
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SQLite;

namespace JetOleDb
{
    public class OleDbConnection
    {
        internal readonly SQLiteConnection Inner;

        // connectionString as DBModule builds it: Provider=...;Data Source=path;...
        public OleDbConnection(string connectionString)
        {
            var given = new DbConnectionStringBuilder { ConnectionString = connectionString };
            var sqlite = new SQLiteConnectionStringBuilder { DataSource = (string)given["Data Source"], FailIfMissing = true };
            Inner = new SQLiteConnection(sqlite.ConnectionString);
        }

        public void Open() { Inner.Open(); }

        public void Close() { Inner.Close(); }
    }

    public class OleDbCommand
    {
        readonly SQLiteCommand inner;

        public OleDbCommand(string commandText, OleDbConnection connection)
        {
            inner = new SQLiteCommand(commandText, connection == null ? null : connection.Inner);
        }

        public OleDbParameterCollection Parameters { get; } = new OleDbParameterCollection();

        public OleDbDataReader ExecuteReader()
        {
            inner.Parameters.Clear();
            foreach (object value in Parameters.Values) inner.Parameters.Add(new SQLiteParameter { Value = value });
            return new OleDbDataReader(inner.ExecuteReader());
        }
    }

    public class OleDbParameterCollection
    {
        internal readonly List<object> Values = new List<object>();

        public void AddWithValue(string parameterName, object value) { Values.Add(value); }
    }

    public class OleDbDataReader
    {
        readonly SQLiteDataReader inner;

        internal OleDbDataReader(SQLiteDataReader inner) { this.inner = inner; }

        public bool Read() { return inner.Read(); }

        public object this[int ordinal] { get { return inner[ordinal]; } }

        public void Close() { inner.Close(); }
    }
}
