// Stand-in for System.Data.OleDb.OleDbDataAdapter (Jet): fills a DataSet from SQLite through
// Mono.Data.Sqlite. Columns declared BOOLEAN (Access Yes/No) arrive as System.Boolean. Only the
// members the program calls.
using System.Data;
using Mono.Data.Sqlite;

namespace OleDb
{
    public class OleDbDataAdapter
    {
        public OleDbDataAdapter()
        {
        }

        public OleDbDataAdapter(string selectCommandText, OleDbConnection selectConnection)
        {
            SelectCommand = new OleDbCommand(selectCommandText, selectConnection);
        }

        public OleDbCommand SelectCommand { get; set; }

        public int Fill(DataSet dataSet, string srcTable)
        {
            using (SqliteCommand cmd = SelectCommand.ToSqlite())
            using (var adapter = new SqliteDataAdapter(cmd))
                return adapter.Fill(dataSet, srcTable);
        }
    }
}
