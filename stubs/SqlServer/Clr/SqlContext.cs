// Stand-in for SqlContext and SqlPipe (Microsoft.SqlServer.Server) of SQL Server's CLR host.
// Compiled into the procedure's assembly (ALVITRO). The SQL Server stand-in sets Host on the
// thread that runs the procedure; ExecuteAndSend runs the command on the stand-in's database and
// sends its results to the client that called the procedure.
using System;

namespace Microsoft.SqlServer.Server
{
    public static class SqlContext
    {
        [ThreadStatic] public static Action<string, string[], object[]> Host;
        public static SqlPipe Pipe { get { return Host == null ? null : new SqlPipe(); } }
    }

    public class SqlPipe
    {
        public void ExecuteAndSend(System.Data.SqlClient.SqlCommand command)
        {
            var p = command.Parameters;
            SqlContext.Host(command.CommandText, p.ConvertAll(x => x.ParameterName).ToArray(), p.ConvertAll(x => x.Value).ToArray());
        }
    }
}
