// Stand-in for System.Data.SqlServerCe.SqlCeException (SQL Server Compact): the error raised when the database
// file cannot be opened or a statement fails.
using System;

namespace System.Data.SqlServerCe
{
    public class SqlCeException : Exception
    {
        internal SqlCeException(string message, Exception innerException) : base(message, innerException) { }
    }
}
