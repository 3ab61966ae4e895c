// Stand-in for System.Data.OleDb.OleDbConnection with the Jet provider (Microsoft.Jet.OLEDB.4.0):
// opens the file named by "Data Source=" as an SQLite database through Mono.Data.Sqlite.
// Provider and "Jet OLEDB:Database Password" are ignored. Only the members the program calls.
using System;
using System.IO;
using Mono.Data.Sqlite;

namespace OleDb
{
    public class OleDbConnection
    {
        private readonly string _dataSource;

        internal SqliteConnection Sqlite { get; private set; }

        public OleDbConnection()
        {
        }

        public OleDbConnection(string connectionString)
        {
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase))
                    _dataSource = part.Substring(eq + 1).Trim().Replace('\\', '/');
            }
        }

        // Like Jet, a missing file is an error (no empty database is created), and so is opening twice.
        public void Open()
        {
            if (Sqlite != null)
                throw new InvalidOperationException("The connection was not closed.");
            if (!File.Exists(_dataSource))
                throw new FileNotFoundException("Could not find file '" + _dataSource + "'.", _dataSource);
            var con = new SqliteConnection("Data Source=" + _dataSource + ";FailIfMissing=True");
            con.Open();
            Sqlite = con;
        }

        public void Close()
        {
            if (Sqlite == null)
                return;
            Sqlite.Dispose();
            Sqlite = null;
        }
    }
}
