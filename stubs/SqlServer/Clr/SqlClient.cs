// Stand-in for the in-process System.Data.SqlClient types that a SQL CLR procedure uses inside SQL
// Server ("context connection=true"). Compiled into the procedure's assembly (ALVITRO), where
// they take the place of System.Data's; the command runs through SqlContext.Pipe on the SQL Server
// stand-in's own database.
using System.Collections.Generic;

namespace System.Data.SqlClient
{
    public class SqlConnection : IDisposable
    {
        public SqlConnection(string connectionString) { }

        public void Open()
        {
            if (Microsoft.SqlServer.Server.SqlContext.Host == null)
                throw new InvalidOperationException("The context connection is only available inside the SQL Server stand-in.");
        }

        public SqlTransaction BeginTransaction() { return new SqlTransaction(); }

        public void Dispose() { }
    }

    // A local transaction of the procedure's session on the stand-in's database.
    public class SqlTransaction
    {
        internal SqlTransaction() { Run("BEGIN TRANSACTION"); }
        public void Commit() { Run("COMMIT TRANSACTION"); }
        public void Rollback() { Run("ROLLBACK TRANSACTION"); }
        static void Run(string sql) { Microsoft.SqlServer.Server.SqlContext.Host(sql, new string[0], new object[0]); }
    }

    public class SqlCommand
    {
        public SqlCommand(string commandText, SqlConnection connection) { CommandText = commandText; }
        public string CommandText { get; set; }
        public SqlTransaction Transaction { get; set; }
        public List<SqlParameter> Parameters { get; } = new List<SqlParameter>();
    }

    public class SqlParameter
    {
        public SqlParameter(string parameterName, object value) { ParameterName = parameterName; Value = value; }
        public string ParameterName { get; set; }
        public object Value { get; set; }
    }
}
