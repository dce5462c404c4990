// Stand-in for SQL Server: a TDS endpoint on 127.0.0.1 for Mono's System.Data.SqlClient, serving the
// one database ASPNETKIT from a SQLite file (Mono.Data.Sqlite). Any SQL login is accepted (user and
// password are not checked; integrated security is not). The code's SQL runs as SQLite takes it, with
// GETDATE() and NEWID() added and foreign keys enforced; the stored procedures are the SQL CLR
// procedures of ALVITRO.dll.
//   mono SqlServer.exe [port, 1433] [database file, ASPNETKIT.db beside the exe] [script, ASPNETKIT.sql beside the exe]
// A database file that does not exist yet is created from the script.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Threading;
using Mono.Data.Sqlite;

namespace SqlServer
{
    [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
    class GetDate : SqliteFunction
    {
        public override object Invoke(object[] args) { return DateTime.Now.ToString(Program.DateFormat, CultureInfo.InvariantCulture); }
    }

    [SqliteFunction(Name = "NEWID", Arguments = 0, FuncType = FunctionType.Scalar)]
    class NewId : SqliteFunction
    {
        public override object Invoke(object[] args) { return Guid.NewGuid().ToString(); }
    }

    static class Program
    {
        // Dates are stored as text in this form; uniqueidentifiers as their lower-case string form.
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";
        public static SqliteConnection Db;
        public static Assembly Clr;
        // Columns declared money or decimal: an expression naming one is sent as money.
        public static Regex MoneyColumns;

        static void Main(string[] args)
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            int port = args.Length > 0 ? int.Parse(args[0]) : 1433;
            string file = Path.GetFullPath(args.Length > 1 ? args[1] : Path.Combine(dir, "ASPNETKIT.db"));
            string script = args.Length > 2 ? args[2] : Path.Combine(dir, "ASPNETKIT.sql");
            SqliteFunction.RegisterFunction(typeof(GetDate));
            SqliteFunction.RegisterFunction(typeof(NewId));
            bool create = !File.Exists(file);
            Db = new SqliteConnection("Data Source=" + file);
            Db.Open();
            using (var c = new SqliteCommand("PRAGMA foreign_keys = ON", Db)) c.ExecuteNonQuery();
            if (create)
                try { using (var c = new SqliteCommand(File.ReadAllText(script), Db)) c.ExecuteNonQuery(); }
                catch { Db.Close(); File.Delete(file); throw; }
            using (var c = new SqliteCommand("SELECT DISTINCT p.name FROM sqlite_master m JOIN pragma_table_info(m.name) p " +
                "WHERE m.type = 'table' AND (p.type LIKE '%money%' OR p.type LIKE '%dec%' OR p.type LIKE '%numeric%')", Db))
            using (var r = c.ExecuteReader())
            {
                var names = new List<string>();
                while (r.Read()) names.Add(Regex.Escape(r.GetString(0)));
                if (names.Count > 0) MoneyColumns = new Regex(@"\b(" + string.Join("|", names) + @")\b", RegexOptions.IgnoreCase);
            }
            Clr = Assembly.LoadFrom(Path.Combine(dir, "ALVITRO.dll"));
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in on 127.0.0.1:{0}, database ASPNETKIT in {1}", port, file);
            for (;;)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => new Session(client).Run()) { IsBackground = true }.Start();
            }
        }
    }
}
