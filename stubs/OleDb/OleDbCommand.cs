// Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameterCollection and OleDbParameter (Jet):
// runs the Access SQL the program sends on SQLite. Positional "?" parameters are bound in the order
// they were added (their names are ignored, as with OleDb). Bracketed names, True/False, joins and
// HAVING are understood by SQLite as they are. Only the members the program calls.
using System;
using System.Collections.Generic;
using System.Text;
using Mono.Data.Sqlite;

namespace OleDb
{
    public class OleDbCommand
    {
        public OleDbCommand()
        {
        }

        public OleDbCommand(string cmdText)
        {
            CommandText = cmdText;
        }

        public OleDbCommand(string cmdText, OleDbConnection connection)
        {
            CommandText = cmdText;
            Connection = connection;
        }

        public string CommandText { get; set; }

        public OleDbConnection Connection { get; set; }

        public OleDbParameterCollection Parameters { get; } = new OleDbParameterCollection();

        public int ExecuteNonQuery()
        {
            using (SqliteCommand cmd = ToSqlite())
                return cmd.ExecuteNonQuery();
        }

        // Numbers each "?" outside quotes and brackets as @p0, @p1, ... and binds the parameters in order.
        internal SqliteCommand ToSqlite()
        {
            if (Connection == null || Connection.Sqlite == null)
                throw new InvalidOperationException("The command needs an open connection.");
            var sql = new StringBuilder();
            char quote = '\0';
            int n = 0;
            foreach (char c in CommandText)
            {
                if (quote != '\0')
                {
                    if (c == quote)
                        quote = '\0';
                }
                else if (c == '\'' || c == '"')
                    quote = c;
                else if (c == '[')
                    quote = ']';
                else if (c == '?')
                {
                    sql.Append("@p").Append(n++);
                    continue;
                }
                sql.Append(c);
            }
            if (n > Parameters.Count)
                throw new InvalidOperationException("No value given for one or more required parameters.");
            var cmd = new SqliteCommand(sql.ToString(), Connection.Sqlite);
            for (int i = 0; i < n; i++)
                cmd.Parameters.AddWithValue("@p" + i, Parameters[i].Value ?? DBNull.Value);
            return cmd;
        }
    }

    public class OleDbParameterCollection
    {
        private readonly List<OleDbParameter> _items = new List<OleDbParameter>();

        public int Count
        {
            get { return _items.Count; }
        }

        internal OleDbParameter this[int index]
        {
            get { return _items[index]; }
        }

        public OleDbParameter AddWithValue(string parameterName, object value)
        {
            var parameter = new OleDbParameter { ParameterName = parameterName, Value = value };
            _items.Add(parameter);
            return parameter;
        }

        public void Clear()
        {
            _items.Clear();
        }
    }

    public class OleDbParameter
    {
        public string ParameterName { get; set; }

        public object Value { get; set; }
    }
}
