// Stand-in for SQL Server Compact (System.Data.SqlServerCe) as the handheld clients CFxKIT and
// CFxUI call it. The local .sdf databases are SQLite files at the paths the connection strings name
// (run with MONO_IOMAP=all for their backslashes). Remote data access and merge replication reach
// the server through the appSetting "SqlCeServer" (a SqlClient connection string to 127.0.0.1), not
// through the URLs, server names or OLE DB strings the code passes. A publication's tables are
// named by the appSetting "Publication.<name>" (semicolon separated). The INFORMATION_SCHEMA views are
// temporary views named INFORMATION_SCHEMA_<view>, which commands name as INFORMATION_SCHEMA.<view>.
using System.Collections.Generic;
using System.Configuration;
using System.Data.Common;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public enum RdaTrackOption { TrackingOff, TrackingOn, TrackingOnWithIndexes, TrackingOffWithIndexes }
    public enum SecurityType { DBAuthentication, NTAuthentication }
    public enum ExchangeType { None, Upload, BiDirectional }
    public enum AddOption { ExistingDatabase, CreateDatabase }
    public enum NetworkType { DefaultNetwork, TcpIpSockets, MultiProtocol }

    public class SqlCeError
    {
        public int HResult, NativeError;
        public string Message, Source;
        public int[] NumericErrorParameters = new int[3];
        public string[] ErrorParameters = { "", "", "" };
    }

    public class SqlCeErrorCollection : List<SqlCeError> { }

    public class SqlCeException : Exception
    {
        public SqlCeErrorCollection Errors = new SqlCeErrorCollection();
        public SqlCeException(Exception e) : base(e.Message)
        {
            Errors.Add(new SqlCeError { HResult = e.HResult, Message = e.Message, Source = e.Source,
                NativeError = e is SqlException s ? s.Number : e is SqliteException q ? (int)q.ErrorCode : 0 });
        }
        // Runs f and turns any failure into a SqlCeException, as the callers catch it.
        internal static T Wrap<T>(Func<T> f)
        {
            try { return f(); }
            catch (Exception e) when (!(e is SqlCeException)) { throw new SqlCeException(e); }
        }
    }

    public class SqlCeConnection
    {
        internal SqliteConnection Lite;
        internal string File;
        static SqlCeConnection() { SqliteFunction.RegisterFunction(typeof(NewId)); }
        public SqlCeConnection(string cs)
        {
            File = Path.GetFullPath((string)new DbConnectionStringBuilder { ConnectionString = cs }["Data Source"]);
            Lite = new SqliteConnection("Data Source=" + File + ";FailIfMissing=True");
        }
        public ConnectionState State => Lite.State;
        public void Open() => SqlCeException.Wrap(() =>
        {
            Lite.Open();
            Exec(Lite, "CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT name AS TABLE_NAME, 'TABLE' AS TABLE_TYPE FROM main.sqlite_master WHERE type = 'table'");
            return 0;
        });
        public void Close() => Lite.Close();
        public void Dispose() => Lite.Dispose();
        public SqlCeCommand CreateCommand() => new SqlCeCommand { Connection = this };
        public SqlCeTransaction BeginTransaction() => SqlCeException.Wrap(() => { Exec(Lite, "BEGIN"); return new SqlCeTransaction { Connection = this }; });
        internal static void Exec(SqliteConnection c, string sql, params object[] args)
        {
            using (var cmd = new SqliteCommand(sql, c))
            {
                foreach (var a in args) cmd.Parameters.Add(new SqliteParameter { Value = a });
                cmd.ExecuteNonQuery();
            }
        }
    }

    [SqliteFunction(Name = "NEWID", Arguments = 0, FuncType = FunctionType.Scalar)]
    class NewId : SqliteFunction
    {
        public override object Invoke(object[] args) => Guid.NewGuid().ToByteArray();
    }

    public class SqlCeParameter
    {
        public string ParameterName;
        public SqlDbType SqlDbType;
        public DbType DbType;
        public int Size;
        public object Value;
    }

    public class SqlCeParameterCollection : List<SqlCeParameter> { }

    public class SqlCeTransaction
    {
        internal SqlCeConnection Connection;
        public void Commit() => SqlCeException.Wrap(() => { SqlCeConnection.Exec(Connection.Lite, "COMMIT"); return 0; });
        public void Rollback() => SqlCeException.Wrap(() => { SqlCeConnection.Exec(Connection.Lite, "ROLLBACK"); return 0; });
    }

    public class SqlCeCommand
    {
        public string CommandText;
        public SqlCeConnection Connection;
        public SqlCeTransaction Transaction;
        public SqlCeParameterCollection Parameters = new SqlCeParameterCollection();
        public SqlCeParameter CreateParameter() => new SqlCeParameter();
        // The ? markers are positional: parameters bind in the order they were added.
        SqliteCommand Lite()
        {
            var c = new SqliteCommand(Regex.Replace(CommandText, @"\bINFORMATION_SCHEMA\.(\w+)", "INFORMATION_SCHEMA_$1", RegexOptions.IgnoreCase), Connection.Lite);
            foreach (var p in Parameters) c.Parameters.Add(new SqliteParameter { Value = p.Value ?? DBNull.Value });
            return c;
        }
        public int ExecuteNonQuery() => SqlCeException.Wrap(() => Lite().ExecuteNonQuery());
        public SqlCeDataReader ExecuteReader(CommandBehavior b = CommandBehavior.Default) =>
            SqlCeException.Wrap(() => new SqlCeDataReader(Lite().ExecuteReader(b)));
        /// <summary>
        /// Dispose does nothing in this stub, whereas the real SqlCeCommand releases the command's
        /// resources.
        /// </summary>
        public void Dispose() { }
        public object ExecuteScalar()
        {
            var r = ExecuteReader();
            return r.Read() ? r[0] : null;
        }
    }

    public class SqlCeDataReader
    {
        readonly SqliteDataReader r;
        internal SqlCeDataReader(SqliteDataReader r) { this.r = r; }
        public bool Read() => SqlCeException.Wrap(() => r.Read());
        // SQLite gives untyped integers (COUNT(*)) as 64-bit; SQL Server Compact gives int.
        public object this[int i] => r.GetValue(i) is long l && l <= int.MaxValue && l >= int.MinValue ? (int)l : r.GetValue(i);
        public bool IsDBNull(int i) => r.IsDBNull(i);
        public void Close() => r.Close();
        internal int FieldCount => r.FieldCount;
        internal string GetName(int i) => r.GetName(i);
        internal Type GetFieldType(int i) => r.GetFieldType(i) == typeof(long) ? typeof(int) : r.GetFieldType(i);
    }

    public class SqlCeDataAdapter
    {
        public SqlCeCommand SelectCommand;
        public SqlCeDataAdapter(string sql, SqlCeConnection c) { SelectCommand = new SqlCeCommand { CommandText = sql, Connection = c }; }
        public int Fill(DataTable t)
        {
            var c = SelectCommand.Connection;
            bool open = c.State == ConnectionState.Closed;
            if (open) c.Open();
            try
            {
                var r = SelectCommand.ExecuteReader();
                // Columns are always added here, so filling a DataTable that already has a column
                // of the same name throws DuplicateNameException, unlike the real Fill, which
                // reuses the existing matching columns.
                for (int i = 0; i < r.FieldCount; i++) t.Columns.Add(r.GetName(i), r.GetFieldType(i));
                int n = 0;
                for (; r.Read(); n++) t.Rows.Add(Enumerable.Range(0, r.FieldCount).Select(i => r[i]).ToArray());
                return n;
            }
            finally { if (open) c.Close(); }
        }
        /// <summary>
        /// Dispose does nothing in this stub.
        /// </summary>
        public void Dispose() { }
    }

    public class SqlCeEngine
    {
        readonly string file;
        public SqlCeEngine(string cs) { file = new SqlCeConnection(cs).File; }
        /// <summary>
        /// SqliteConnection.CreateFile creates or truncates the file, so an existing database is
        /// emptied here, whereas the real CreateDatabase throws when the file already exists.
        /// </summary>
        public void CreateDatabase() => SqlCeException.Wrap(() =>
        {
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            SqliteConnection.CreateFile(file);
            return 0;
        });
    }

    // What RDA and replication share: copying server rows into a local table with their primary
    // key, and sending the rows inserted locally since then (recorded by a trigger in __Tracking)
    // back to the server.
    static class Remote
    {
        internal static T Run<T>(string localCs, Func<SqliteConnection, SqlConnection, T> f) => SqlCeException.Wrap(() =>
        {
            var l = new SqlCeConnection(localCs);
            using (var s = new SqlConnection(ConfigurationManager.AppSettings["SqlCeServer"]))
            {
                l.Open();
                s.Open();
                try { return f(l.Lite, s); } finally { l.Close(); }
            }
        });

        internal static void Download(SqliteConnection l, SqlConnection s, string table, string sql, bool track)
        {
            using (var r = new SqlCommand(sql, s).ExecuteReader(CommandBehavior.KeyInfo))
            {
                var cols = Enumerable.Range(0, r.FieldCount).ToArray();
                var keys = r.GetSchemaTable().Rows.Cast<DataRow>().Where(k => true.Equals(k["IsKey"])).Select(k => $"[{k["ColumnName"]}]").ToList();
                SqlCeConnection.Exec(l, "BEGIN");
                SqlCeConnection.Exec(l, $"CREATE TABLE [{table}] (" + string.Join(",", cols.Select(i => $"[{r.GetName(i)}] {r.GetDataTypeName(i)}"))
                    + (keys.Count > 0 ? ", PRIMARY KEY (" + string.Join(",", keys) + ")" : "") + ")");
                var ins = new SqliteCommand($"INSERT INTO [{table}] VALUES (" + string.Join(",", cols.Select(i => "?")) + ")", l);
                foreach (var i in cols) ins.Parameters.Add(new SqliteParameter());
                while (r.Read())
                {
                    foreach (var i in cols) ins.Parameters[i].Value = r.GetValue(i);
                    ins.ExecuteNonQuery();
                }
                if (track)
                {
                    SqlCeConnection.Exec(l, "CREATE TABLE IF NOT EXISTS __Tracking (TableName nvarchar, RowID int)");
                    SqlCeConnection.Exec(l, $"CREATE TRIGGER [{table}__Insert] AFTER INSERT ON [{table}] BEGIN INSERT INTO __Tracking VALUES ('{table}', NEW.rowid); END");
                }
                SqlCeConnection.Exec(l, "COMMIT");
            }
        }

        internal static void Upload(SqliteConnection l, SqlConnection s, string table)
        {
            var rows = new List<Tuple<string, long>>();
            using (var c = new SqliteCommand("SELECT TableName, RowID FROM __Tracking WHERE TableName = ? OR ? IS NULL ORDER BY rowid", l))
            {
                c.Parameters.Add(new SqliteParameter { Value = (object)table ?? DBNull.Value });
                c.Parameters.Add(new SqliteParameter { Value = (object)table ?? DBNull.Value });
                try
                {
                    using (var r = c.ExecuteReader()) while (r.Read()) rows.Add(Tuple.Create(r.GetString(0), r.GetInt64(1)));
                }
                catch (SqliteException) { return; } // nothing tracked
            }
            foreach (var row in rows)
            {
                var ins = new SqlCommand("", s);
                var names = new List<string>();
                using (var r = new SqliteCommand($"SELECT * FROM [{row.Item1}] WHERE rowid = {row.Item2}", l).ExecuteReader())
                {
                    if (!r.Read()) continue;
                    for (int i = 0; i < r.FieldCount; i++)
                        if (!r.IsDBNull(i))
                        {
                            names.Add($"[{r.GetName(i)}]");
                            ins.Parameters.AddWithValue("@p" + i, r.GetValue(i));
                        }
                }
                ins.CommandText = $"INSERT INTO [{row.Item1}] ({string.Join(",", names)}) VALUES ({string.Join(",", ins.Parameters.Cast<SqlParameter>().Select(p => p.ParameterName))})";
                ins.ExecuteNonQuery();
                SqlCeConnection.Exec(l, "DELETE FROM __Tracking WHERE TableName = ? AND RowID = ?", row.Item1, row.Item2);
            }
        }
    }

    public class SqlCeRemoteDataAccess
    {
        readonly string local;
        public SqlCeRemoteDataAccess(string internetUrl, string localConnectionString) { local = localConnectionString; }
        /// <summary>
        /// The WithIndexes options here create no indexes beyond the primary key the server
        /// reports, and tracking records only inserts, while real RDA tracking also covers updates
        /// and deletes.
        /// </summary>
        public void Pull(string table, string sql, string oledb, RdaTrackOption track) =>
            Remote.Run(local, (l, s) => { Remote.Download(l, s, table, sql, track == RdaTrackOption.TrackingOn || track == RdaTrackOption.TrackingOnWithIndexes); return 0; });
        /// <summary>
        /// Only rows recorded in __Tracking, which are inserts, are sent, unlike the real Push,
        /// which also sends tracked updates and deletes.
        /// </summary>
        public void Push(string table, string oledb) => Remote.Run(local, (l, s) => { Remote.Upload(l, s, table); return 0; });
        public void Dispose() { }
    }

    public class SqlCeReplication
    {
        public string InternetUrl, Publisher, PublisherDatabase, Publication, SubscriberConnectionString, Subscriber;
        public string PublisherAddress, Distributor, DistributorAddress;
        public SecurityType PublisherSecurityMode, DistributorSecurityMode;
        public NetworkType PublisherNetwork, DistributorNetwork;
        public ExchangeType ExchangeType;
        public void AddSubscription(AddOption o)
        {
            // ExistingDatabase does nothing here, whereas the real AddSubscription records the
            // subscription in the existing database.
            if (o == AddOption.CreateDatabase) new SqlCeEngine(SubscriberConnectionString).CreateDatabase();
        }
        // Sends the rows inserted locally, then brings every table of the publication down again.
        public void Synchronize() => Remote.Run(SubscriberConnectionString, (l, s) =>
        {
            var tables = (ConfigurationManager.AppSettings["Publication." + Publication] ?? "").Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries);
            if (tables.Length == 0) throw new InvalidOperationException("Publication " + Publication + " is not defined.");
            if (ExchangeType == ExchangeType.BiDirectional || ExchangeType == ExchangeType.Upload) Remote.Upload(l, s, null);
            foreach (var t in tables)
            {
                // Each published table is dropped and downloaded again, so local updates and
                // deletes are lost here rather than merged as real merge replication would merge
                // them.
                SqlCeConnection.Exec(l, $"DROP TABLE IF EXISTS [{t}]");
                Remote.Download(l, s, t, $"SELECT * FROM [{t}]", true);
            }
            return 0;
        });
        /// <summary>
        /// Dispose does nothing in this stub.
        /// </summary>
        public void Dispose() { }
    }
}
