// Stand-in for System.Data.SqlServerCe.SqlCeEngine (SQL Server Compact) over Mono.Data.Sqlite: Upgrade and Compact
// of a database file.
namespace System.Data.SqlServerCe
{
    public class SqlCeEngine
    {
        private readonly string localConnectionString;

        public SqlCeEngine(string connectionString) { localConnectionString = connectionString; }

        /// <summary>
        /// A SQLite file has no older format to convert: the file is checked to be a sound database (a missing or
        /// damaged file raises SqlCeException) and, where the destination names another file, written there.
        /// </summary>
        public void Upgrade(string destConnectionString)
        {
            object check = Execute("PRAGMA quick_check", null);
            if (!"ok".Equals(check))
                throw new SqlCeException("The database file is damaged: " + check + " [ Data Source = " + SqlCeConnection.FilePath(localConnectionString) + " ]", null);
            string destination = SqlCeConnection.FilePath(destConnectionString);
            if (destination != "" && destination != SqlCeConnection.FilePath(localConnectionString))
                Execute("VACUUM INTO @destination", destination);
        }

        /// <summary>Compacts the file in place when the destination is Nothing or has an empty Data Source, else into that file.</summary>
        public void Compact(string connectionString)
        {
            string destination = SqlCeConnection.FilePath(connectionString);
            Execute(destination == "" ? "VACUUM" : "VACUUM INTO @destination", destination);
        }

        private object Execute(string sql, string destination)
        {
            using (var connection = new SqlCeConnection(localConnectionString))
            {
                connection.Open();
                var command = new SqlCeCommand(sql, connection);
                if (destination != null) command.Parameters.AddWithValue("@destination", destination);
                return command.ExecuteScalar();
            }
        }
    }
}
