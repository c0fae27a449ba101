// Stand-in for System.Data.SqlServerCe.SqlCeDataAdapter (SQL Server Compact) over Mono.Data.Sqlite: fills a
// DataTable from a SELECT, with the column types that the tables declare.
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public class SqlCeDataAdapter : IDisposable
    {
        public SqlCeDataAdapter(string selectCommandText, SqlCeConnection selectConnection)
        {
            SelectCommand = new SqlCeCommand(selectCommandText, selectConnection);
        }

        public SqlCeDataAdapter(string selectCommandText, string selectConnectionString)
            : this(selectCommandText, new SqlCeConnection(selectConnectionString)) { }

        public SqlCeCommand SelectCommand { get; }

        /// <summary>Releases nothing of its own: the connection stays its owner's, as SQL CE's adapter leaves it.</summary>
        public void Dispose() { }

        /// <summary>Adds the result's columns that the table lacks and its rows; opens and closes the connection if it was closed.</summary>
        public int Fill(DataTable dataTable)
        {
            SqlCeConnection connection = SelectCommand.Connection;
            bool wasClosed = connection.State != ConnectionState.Open;
            if (wasClosed) connection.Open();
            try { return SelectCommand.Run(command => Load(command, dataTable)); }
            finally { if (wasClosed) connection.Close(); }
        }

        /// <summary>
        /// Column types come from the declared types (BIT -> Boolean, INT -> Int32, FLOAT -> Double, NVARCHAR -> String,
        /// IMAGE -> Byte[]). The values are read a second time through "+column", which SQLite hands back as stored, and
        /// converted to those types, so that text such as 'True' in a BIT column reads as True, as SQL CE would store it.
        /// </summary>
        private static int Load(SqliteCommand command, DataTable dataTable)
        {
            var names = new List<string>();
            using (SqliteDataReader schema = command.ExecuteReader(CommandBehavior.SchemaOnly))
                for (int i = 0; i < schema.FieldCount; i++)
                {
                    names.Add(schema.GetName(i));
                    if (!dataTable.Columns.Contains(names[i])) dataTable.Columns.Add(names[i], schema.GetFieldType(i));
                }
            command.CommandText = "SELECT " + string.Join(", ", names.Select(name => "+[" + name + "]")) + " FROM (" + command.CommandText.TrimEnd(' ', ';') + ")";
            int count = 0;
            using (SqliteDataReader reader = command.ExecuteReader())
                for (; reader.Read(); count++)
                {
                    DataRow row = dataTable.NewRow();
                    for (int i = 0; i < names.Count; i++)
                        row[names[i]] = reader.IsDBNull(i) ? DBNull.Value : Convert.ChangeType(reader.GetValue(i), dataTable.Columns[names[i]].DataType, CultureInfo.InvariantCulture);
                    dataTable.Rows.Add(row);
                }
            return count;
        }
    }
}
