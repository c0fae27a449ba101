// Stand-in for System.Data.SqlServerCe.SqlCeConnection (SQL Server Compact) over a Mono.Data.Sqlite connection.
// "Data Source=<path>" names the SQLite file; the password is not an encryption key here and is ignored.
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public class SqlCeConnection : IDisposable
    {
        internal readonly SqliteConnection Inner = new SqliteConnection();

        public SqlCeConnection(string connectionString) { ConnectionString = connectionString; }

        /// <summary>The SQL CE connection string as given; the SQLite one is made from its Data Source on Open.</summary>
        public string ConnectionString { get; set; }

        public ConnectionState State { get { return Inner.State; } }

        /// <summary>Opens the file; like SQL CE, a missing file is an error rather than a new empty database.</summary>
        public void Open()
        {
            Inner.ConnectionString = new SqliteConnectionStringBuilder { DataSource = FilePath(ConnectionString), FailIfMissing = true }.ConnectionString;
            try { Inner.Open(); }
            catch (SqliteException ex) { throw new SqlCeException(ex.Message + " [ Data Source = " + FilePath(ConnectionString) + " ]", ex); }
        }

        public void Close() { Inner.Close(); }

        public void Dispose() { Inner.Dispose(); }

        /// <summary>The Data Source of a connection string, with '\' turned into this system's separator; where no file has
        /// that name, the one whose name differs only in letter case (SQL CE's files lie on a case-blind file system).</summary>
        internal static string FilePath(string connectionString)
        {
            var builder = new DbConnectionStringBuilder { ConnectionString = connectionString ?? "" };
            object source;
            string path = builder.TryGetValue("Data Source", out source) ? Convert.ToString(source).Replace('\\', Path.DirectorySeparatorChar) : "";
            string folder = path == "" || File.Exists(path) ? null : Path.GetDirectoryName(Path.GetFullPath(path));
            if (folder == null || !Directory.Exists(folder)) return path;
            foreach (string file in Directory.GetFiles(folder))
                if (string.Equals(Path.GetFileName(file), Path.GetFileName(path), StringComparison.OrdinalIgnoreCase)) return file;
            return path;
        }
    }
}
