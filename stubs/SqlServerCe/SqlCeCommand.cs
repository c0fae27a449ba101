// Stand-in for System.Data.SqlServerCe.SqlCeCommand and its parameter collection (SQL Server Compact) over
// Mono.Data.Sqlite. The SQL CE statements that SQLite lacks are translated here before they run.
using System.Collections.Generic;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public class SqlCeCommand
    {
        private static readonly Regex DropConstraint = new Regex(@"^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+DROP\s+CONSTRAINT\s+\[?\w+\]?\s*;?\s*$", RegexOptions.IgnoreCase);
        private static readonly Regex NumberBeforeWhere = new Regex(@"\b(\d+(\.\d+)?)(WHERE)\b", RegexOptions.IgnoreCase);

        public SqlCeCommand() { }

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            CommandText = commandText;
            Connection = connection;
        }

        public string CommandText { get; set; }
        public SqlCeConnection Connection { get; set; }
        public SqlCeParameterCollection Parameters { get; } = new SqlCeParameterCollection();

        public int ExecuteNonQuery() { return Run(command => command.ExecuteNonQuery()); }

        public object ExecuteScalar() { return Run(command => command.ExecuteScalar()); }

        /// <summary>
        /// Runs the statement as a SQLite command carrying the parameters (Booleans stored as 1/0, as BIT columns hold
        /// them); SQLite errors become SqlCeException.
        /// </summary>
        internal T Run<T>(Func<SqliteCommand, T> action)
        {
            try
            {
                Match drop = DropConstraint.Match(CommandText ?? "");
                using (SqliteTransaction transaction = drop.Success ? Connection.Inner.BeginTransaction() : null)
                using (var command = new SqliteCommand(drop.Success ? RebuildWithoutKey(drop.Groups[1].Value) : Translate(CommandText), Connection.Inner, transaction))
                {
                    foreach (var parameter in Parameters.Items)
                        command.Parameters.Add(new SqliteParameter(parameter.Name, parameter.Value is bool ? (object)((bool)parameter.Value ? 1 : 0) : parameter.Value));
                    T result = action(command);
                    if (transaction != null) transaction.Commit();
                    return result;
                }
            }
            catch (SqliteException ex) { throw new SqlCeException(ex.Message, ex); }
        }

        /// <summary>
        /// SQL CE to SQLite: INFORMATION_SCHEMA.TABLES becomes a view of sqlite_master (names compared without case, as
        /// SQL CE does), and a number glued to WHERE ("= 2WHERE") gets its space.
        /// </summary>
        private static string Translate(string sql)
        {
            sql = Regex.Replace(sql, @"INFORMATION_SCHEMA\.TABLES", "(SELECT name COLLATE NOCASE AS TABLE_NAME FROM sqlite_master WHERE type = 'table')", RegexOptions.IgnoreCase);
            return NumberBeforeWhere.Replace(sql, "$1 $3");
        }

        /// <summary>
        /// ALTER TABLE t DROP CONSTRAINT x: the code drops only primary keys, which SQLite cannot drop in place, so t is
        /// made again with each column's name, type, NOT NULL and default and without the key; a former key column can
        /// then be dropped with DROP COLUMN.
        /// </summary>
        private string RebuildWithoutKey(string table)
        {
            var columns = new List<string>();
            using (var info = new SqliteCommand("SELECT name, type, [notnull], dflt_value FROM pragma_table_info(@table)", Connection.Inner))
            {
                info.Parameters.Add(new SqliteParameter("@table", table));
                using (var reader = info.ExecuteReader())
                    while (reader.Read())
                        columns.Add("[" + reader.GetString(0) + "] " + reader.GetString(1) + (Convert.ToInt64(reader.GetValue(2)) != 0 ? " NOT NULL" : "") + (reader.IsDBNull(3) ? "" : " DEFAULT " + reader.GetValue(3)));
            }
            if (columns.Count == 0)
                throw new SqlCeException("The specified table does not exist. [ " + table + " ]", null);
            return "CREATE TABLE [" + table + "_rebuild] (" + string.Join(", ", columns) + "); INSERT INTO [" + table + "_rebuild] SELECT * FROM [" + table + "]; " +
                   "DROP TABLE [" + table + "]; ALTER TABLE [" + table + "_rebuild] RENAME TO [" + table + "];";
        }
    }

    public class SqlCeParameterCollection
    {
        internal readonly List<SqlCeParameter> Items = new List<SqlCeParameter>();

        public SqlCeParameter AddWithValue(string parameterName, object value)
        {
            var parameter = new SqlCeParameter { Name = parameterName, Value = value };
            Items.Add(parameter);
            return parameter;
        }
    }

    public class SqlCeParameter
    {
        internal string Name;
        public object Value { get; set; }
    }
}
