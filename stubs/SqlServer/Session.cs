// Stand-in for SQL Server (see Program.cs): one client connection speaking TDS 7.2. It answers
// PRELOGIN (no encryption), LOGIN7, SQL batches, RPC requests (sp_executesql and the CLR stored
// procedures), attention and transaction manager requests, with result sets, row counts, errors and,
// in browse mode (the key information that SqlCommandBuilder asks for), base table and key columns.
// A session's transaction runs on the shared database; other sessions wait until it ends.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlTypes;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Xml;
using Mono.Data.Sqlite;

namespace SqlServer
{
    /// <summary>
    /// Answers one client connection as SQL Server would: Run reads one TDS message at a time, runs
    /// its SQL on the shared SQLite database and builds the reply in a buffer before Send splits it
    /// into packets of the negotiated size. Lock, Owner and Descriptor are static, so a transaction
    /// opened by any session is seen by every other one.
    /// </summary>
    class SqlError : Exception
    {
        public readonly int Number;
        public SqlError(int number, string message) : base(message) { Number = number; }
    }

    class Session
    {
        static readonly object Lock = new object();
        static Session Owner;
        static long Descriptor;
        // Japanese_CI_AS (LCID 0x0411, code page 932): the collation of every character column.
        static readonly byte[] Collation = { 0x11, 0x04, 0xD0, 0x00, 0x00 };
        static readonly Encoding Ansi = Encoding.GetEncoding(932);
        static readonly DateTime Base = new DateTime(1900, 1, 1);
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        const RegexOptions IC = RegexOptions.IgnoreCase;

        readonly TcpClient client;
        readonly Stream net;
        int packetSize = 4096;
        bool noCount, fmtOnly, browse;
        MemoryStream buf;
        BinaryWriter w;

        public Session(TcpClient c) { client = c; client.NoDelay = true; net = c.GetStream(); }

        public void Run()
        {
            try
            {
                for (;;)
                {
                    int type;
                    byte[] m = Receive(out type);
                    if (m == null) break;
                    buf = new MemoryStream();
                    w = new BinaryWriter(buf);
                    // While one session has a transaction open, every other session's request
                    // waits here, reads included, until that session commits, rolls back or
                    // disconnects; SQL Server instead lets sessions run side by side and blocks
                    // only on conflicting locks.
                    lock (Lock)
                        try
                        {
                            while (Owner != null && Owner != this) Monitor.Wait(Lock);
                            switch (type)
                            {
                                case 0x12: PreLogin(); break;
                                case 0x10: Login(m); break;
                                case 0x01: Batch(m); break;
                                case 0x03: Rpc(m); break;
                                // An attention is only acknowledged with the DONE attention flag
                                // and nothing is cancelled, because each request has already run
                                // to its end before the next message is read; SQL Server stops the
                                // running request.
                                case 0x06: Done(0xFD, 0x20, 0, 0); break;
                                case 0x0E: Transaction(m); break;
                                default: throw new SqlError(50000, "Unsupported request type " + type);
                            }
                        }
                        catch (Exception e) { Error(e); Done(0xFD, 2, 0, 0); }
                    Send(buf.ToArray());
                }
            }
            catch (Exception) { } // the client has gone
            finally
            {
                lock (Lock) if (Owner == this) End("ROLLBACK");
                client.Close();
            }
        }

        byte[] Receive(out int type)
        {
            var body = new MemoryStream();
            var h = new byte[8];
            type = 0;
            do
            {
                if (!Fill(h)) return null;
                type = h[0];
                var b = new byte[(h[2] << 8 | h[3]) - 8];
                if (!Fill(b)) return null;
                body.Write(b, 0, b.Length);
            } while ((h[1] & 1) == 0);
            return body.ToArray();
        }

        bool Fill(byte[] b)
        {
            for (int o = 0, n; o < b.Length; o += n)
                if ((n = net.Read(b, o, b.Length - o)) <= 0) return false;
            return true;
        }

        void Send(byte[] d)
        {
            var packets = new MemoryStream();
            byte id = 1;
            int o = 0;
            do
            {
                int n = Math.Min(packetSize - 8, d.Length - o);
                packets.Write(new byte[] { 4, (byte)(o + n == d.Length ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0, id++, 0 }, 0, 8);
                packets.Write(d, o, n);
                o += n;
            } while (o < d.Length);
            packets.WriteTo(net);
        }

        static void BVar(BinaryWriter b, string s) { b.Write((byte)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }
        static void UsVar(BinaryWriter b, string s) { b.Write((ushort)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }
        static string Str(BinaryReader r, int chars) { return Encoding.Unicode.GetString(r.ReadBytes(chars * 2)); }

        void Token(byte token, Action<BinaryWriter> body)
        {
            var ms = new MemoryStream();
            body(new BinaryWriter(ms));
            w.Write(token);
            w.Write((ushort)ms.Length);
            w.Write(ms.ToArray());
        }

        void Done(byte token, int status, int command, long count)
        {
            w.Write(token);
            w.Write((ushort)status);
            w.Write((ushort)command);
            w.Write(count);
        }

        void Error(Exception e)
        {
            var s = e as SqlError;
            string message = e is SqliteException ? e.Message.Split('\n').Last().Trim() : e.Message;
            // Every error goes out with state 1, severity 16 and, unless it is a SqlError, number
            // 50000, whereas SQL Server reports each error's own number, state and severity.
            Token(0xAA, b => { b.Write(s != null ? s.Number : 50000); b.Write((byte)1); b.Write((byte)16); UsVar(b, message); BVar(b, "SqlServer"); BVar(b, ""); b.Write(1); });
        }

        void PreLogin()
        {
            // VERSION, ENCRYPTION, INSTOPT, THREADID, MARS, then their data: 10.50.1600, not supported, 0, -, off
            byte[] lengths = { 6, 1, 1, 0, 1 };
            // Encryption is always answered as not supported, so a client that requires encryption
            // cannot connect, whereas SQL Server can negotiate it.
            for (int i = 0, off = 26; i < lengths.Length; off += lengths[i++])
                w.Write(new byte[] { (byte)i, (byte)(off >> 8), (byte)off, 0, lengths[i] });
            w.Write(new byte[] { 0xFF, 10, 50, 0x06, 0x40, 0, 0, 2, 0, 0 });
        }

        void Login(byte[] m)
        {
            // The login's user name and password are never read, so any SQL login succeeds, unlike
            // SQL Server, which checks them.
            packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)));
            Token(0xE3, b => { b.Write((byte)1); BVar(b, "ASPNETKIT"); BVar(b, "master"); });
            Token(0xE3, b => { b.Write((byte)7); b.Write((byte)5); b.Write(Collation); b.Write((byte)0); });
            Token(0xAD, b => { b.Write((byte)1); b.Write(new byte[] { 0x72, 0x09, 0, 2 }); BVar(b, "Microsoft SQL Server"); b.Write(new byte[] { 10, 50, 0x06, 0x40 }); });
            Token(0xE3, b => { b.Write((byte)4); BVar(b, packetSize.ToString(Inv)); BVar(b, "4096"); });
            Done(0xFD, 0, 0, 0);
        }

        void Batch(byte[] m)
        {
            int headers = BitConverter.ToInt32(m, 0);
            try
            {
                Execute(Encoding.Unicode.GetString(m, headers, m.Length - headers), new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), 0xFD);
                Done(0xFD, 0, 0, 0);
            }
            catch (Exception e) { Error(e); Done(0xFD, 2, 0, 0); }
        }

        // Begin (5), commit (7) or roll back (8) a transaction, with the ENVCHANGE that tells the
        // client its descriptor.
        void Transaction(byte[] m)
        {
            // Only begin, commit and roll back are handled, and a transaction name or isolation
            // level in the request is ignored; save points and distributed transactions, which SQL
            // Server supports, get error 50000.
            int request = BitConverter.ToUInt16(m, BitConverter.ToInt32(m, 0));
            if (request == 5)
            {
                using (var c = new SqliteCommand("BEGIN", Program.Db)) c.ExecuteNonQuery();
                Owner = this;
                long id = ++Descriptor;
                Token(0xE3, b => { b.Write((byte)8); b.Write((byte)8); b.Write(id); b.Write((byte)0); });
            }
            else if (request == 7 || request == 8)
            {
                if (Owner != this) throw new SqlError(3902, "The transaction request has no corresponding BEGIN TRANSACTION.");
                End(request == 7 ? "COMMIT" : "ROLLBACK");
                Token(0xE3, b => { b.Write((byte)(request == 7 ? 9 : 10)); b.Write((byte)0); b.Write((byte)8); b.Write(Descriptor); });
            }
            else throw new SqlError(50000, "Unsupported transaction request " + request);
            Done(0xFD, 0, 0, 0);
        }

        void End(string sql)
        {
            Owner = null;
            Monitor.PulseAll(Lock);
            using (var c = new SqliteCommand(sql, Program.Db)) c.ExecuteNonQuery();
        }

        void Rpc(byte[] m)
        {
            var r = new BinaryReader(new MemoryStream(m));
            r.ReadBytes(r.ReadInt32() - 4);
            while (r.BaseStream.Position < m.Length)
            {
                int n = r.ReadUInt16();
                // Of the procedures SQL Server accepts by number, only sp_executesql (10) is
                // recognised here; any other number gives an empty name, which then fails as a
                // missing procedure.
                string name = n == 0xFFFF ? (r.ReadUInt16() == 10 ? "sp_executesql" : "") : Str(r, n);
                r.ReadUInt16();
                var ps = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                string stmt = null;
                while (r.BaseStream.Position < m.Length && m[r.BaseStream.Position] != 0xFF && m[r.BaseStream.Position] != 0x80)
                {
                    string pn = Str(r, r.ReadByte());
                    r.ReadByte();
                    object v = Param(r);
                    if (stmt == null) stmt = v as string;
                    ps[pn] = v;
                }
                if (r.BaseStream.Position < m.Length) r.ReadByte();
                int more = r.BaseStream.Position < m.Length ? 1 : 0;
                try
                {
                    if (name == "sp_executesql") Execute(stmt, ps, 0xFF);
                    else Procedure(name, ps);
                    w.Write((byte)0x79);
                    w.Write(0);
                    Done(0xFE, more, 0, 0);
                }
                catch (Exception e) { Error(e); Done(0xFE, 2 | more, 0, 0); }
            }
        }

        object Param(BinaryReader r)
        {
            byte t = r.ReadByte();
            char k;
            int len;
            int f = Array.IndexOf(new byte[] { 0x30, 0x34, 0x38, 0x7F, 0x32, 0x3B, 0x3E, 0x7A, 0x3C, 0x3A, 0x3D }, t);
            int nt = Array.IndexOf(new byte[] { 0x26, 0x68, 0x6D, 0x6E, 0x6F, 0x24 }, t);
            if (f >= 0) { k = "iiiibffmmdd"[f]; len = new[] { 1, 2, 4, 8, 1, 4, 8, 4, 8, 4, 8 }[f]; }
            else if (nt >= 0) { k = "ibfmdg"[nt]; r.ReadByte(); len = r.ReadByte(); }
            else if (t == 0x6A || t == 0x6C)
            {
                r.ReadBytes(2);
                byte scale = r.ReadByte();
                len = r.ReadByte();
                if (len == 0) return DBNull.Value;
                bool negative = r.ReadByte() == 0;
                var b = r.ReadBytes(len - 1);
                Array.Resize(ref b, 16);
                return new decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), negative, scale);
            }
            else if (t == 0xF1)
            {
                if (r.ReadByte() != 0) { Str(r, r.ReadByte()); Str(r, r.ReadByte()); Str(r, r.ReadUInt16()); }
                var b = Plp(r);
                return b == null ? (object)DBNull.Value : Encoding.Unicode.GetString(b).TrimStart('\uFEFF');
            }
            else if (t == 0x63 || t == 0x23 || t == 0x22)
            {
                r.ReadInt32();
                if (t != 0x22) r.ReadBytes(5);
                int l = r.ReadInt32();
                return l < 0 ? DBNull.Value : Chars(t, r.ReadBytes(l));
            }
            else if (Array.IndexOf(new byte[] { 0xE7, 0xEF, 0xA7, 0xAF, 0xA5, 0xAD }, t) >= 0)
            {
                int max = r.ReadUInt16();
                if (t != 0xA5 && t != 0xAD) r.ReadBytes(5);
                int l = max == 0xFFFF ? 0 : r.ReadUInt16();
                var b = max == 0xFFFF ? Plp(r) : l == 0xFFFF ? null : r.ReadBytes(l);
                return b == null ? DBNull.Value : Chars(t, b);
            }
            else throw new SqlError(50000, "Unsupported parameter type " + t);
            if (len == 0) return DBNull.Value;
            switch (k)
            {
                case 'i': return len == 1 ? r.ReadByte() : len == 2 ? r.ReadInt16() : len == 4 ? r.ReadInt32() : r.ReadInt64();
                case 'b': return r.ReadByte() != 0;
                case 'f': return len == 4 ? r.ReadSingle() : r.ReadDouble();
                case 'm': return (len == 4 ? r.ReadInt32() : (long)r.ReadInt32() << 32 | r.ReadUInt32()) / 10000m;
                case 'd': return len == 4 ? Base.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16()) : Base.AddDays(r.ReadInt32()).AddMilliseconds(Math.Round(r.ReadUInt32() / 0.3));
                default: return new Guid(r.ReadBytes(16));
            }
        }

        static object Chars(byte t, byte[] b)
        {
            if (t == 0xE7 || t == 0xEF || t == 0x63) return Encoding.Unicode.GetString(b);
            if (t == 0xA7 || t == 0xAF || t == 0x23) return Ansi.GetString(b);
            return b;
        }

        static byte[] Plp(BinaryReader r)
        {
            if (r.ReadUInt64() == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            for (int n; (n = r.ReadInt32()) > 0; ) ms.Write(r.ReadBytes(n), 0, n);
            return ms.ToArray();
        }

        // A CLR stored procedure of ALVITRO.dll: its context connection runs on this session.
        void Procedure(string name, Dictionary<string, object> ps)
        {
            string proc = name.Split('.').Last().Trim('[', ']');
            MethodInfo mi = Program.Clr.GetTypes().SelectMany(t => t.GetMethods(BindingFlags.Public | BindingFlags.Static))
                .FirstOrDefault(x => string.Equals(x.Name, proc, StringComparison.OrdinalIgnoreCase) && x.GetCustomAttributes(false).Any(a => a.GetType().Name == "SqlProcedureAttribute"));
            if (mi == null) throw new SqlError(2812, "Could not find stored procedure '" + name + "'.");
            object[] args = mi.GetParameters().Select(p =>
            {
                object v;
                if (!ps.TryGetValue("@" + p.Name, out v)) throw new SqlError(201, "Procedure or function '" + proc + "' expects parameter '@" + p.Name + "', which was not supplied.");
                if (p.ParameterType == typeof(SqlXml)) return v is DBNull ? SqlXml.Null : new SqlXml(XmlReader.Create(new StringReader((string)v)));
                return v is DBNull ? null : Convert.ChangeType(v, p.ParameterType, Inv);
            }).ToArray();
            FieldInfo host = mi.DeclaringType.Assembly.GetType("Microsoft.SqlServer.Server.SqlContext").GetField("Host");
            host.SetValue(null, (Action<string, string[], object[]>)((sql, names, values) =>
            {
                var d = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                for (int i = 0; i < names.Length; i++) d[names[i]] = values[i] ?? DBNull.Value;
                Execute(sql, d, 0xFF);
            }));
            try { mi.Invoke(null, args); }
            catch (TargetInvocationException e) { throw e.InnerException; }
            finally { host.SetValue(null, null); }
        }

        // Runs each statement of a batch on SQLite and writes its result set or row count.
        void Execute(string sql, Dictionary<string, object> ps, byte done)
        {
            foreach (string part in Split(sql))
            {
                string s = part.Trim();
                Match set = Regex.Match(s, @"^SET\s+(\w+)\s+(ON|OFF)$", IC);
                if (set.Success)
                {
                    bool on = set.Groups[2].Value.ToUpperInvariant() == "ON";
                    // SET options other than these three are accepted and silently ignored, rather
                    // than applied as in SQL Server.
                    switch (set.Groups[1].Value.ToUpperInvariant())
                    {
                        case "NOCOUNT": noCount = on; break;
                        case "FMTONLY": fmtOnly = on; break;
                        case "NO_BROWSETABLE": browse = on; break;
                    }
                    continue;
                }
                if (s.Length == 0) continue;
                s = Regex.Replace(s, @"^INSERT\s+(?!INTO\b)", "INSERT INTO ", IC);
                int command = Array.IndexOf(new[] { "SELECT", "", "INSERT", "DELETE", "UPDATE" }, s.Split((char[])null, 2)[0].ToUpperInvariant());
                command = command < 0 ? 0 : 0xC1 + command;
                if (fmtOnly && command != 0xC1) continue;
                using (var c = new SqliteCommand(s, Program.Db))
                {
                    foreach (Match p in Regex.Matches(Regex.Replace(s, "'[^']*'", ""), @"(?<![@\w])@\w+"))
                    {
                        object v;
                        if (c.Parameters.Contains(p.Value)) continue;
                        if (!ps.TryGetValue(p.Value, out v)) throw new SqlError(137, "Must declare the scalar variable \"" + p.Value + "\".");
                        c.Parameters.Add(new SqliteParameter(p.Value, ToSqlite(v)));
                    }
                    using (var r = c.ExecuteReader())
                        if (r.FieldCount > 0) Result(r, s, done);
                        else Done(done, command == 0 || noCount ? 1 : 0x11, command, Math.Max(0, r.RecordsAffected));
                }
            }
        }

        static List<string> Split(string sql)
        {
            // The client appends its SET options to the command text without a semicolon.
            sql = Regex.Replace(sql, @"\bSET\s+(NOCOUNT|FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\b", ";$0;", IC);
            var list = new List<string>();
            var sb = new StringBuilder();
            char quote = '\0';
            foreach (char ch in sql)
            {
                if (quote != '\0') { if (ch == quote) quote = '\0'; }
                else if (ch == '\'' || ch == '"') quote = ch;
                else if (ch == '[') quote = ']';
                else if (ch == ';') { list.Add(sb.ToString()); sb.Clear(); continue; }
                sb.Append(ch);
            }
            list.Add(sb.ToString());
            return list;
        }

        static object ToSqlite(object v)
        {
            if (v is Guid) return v.ToString();
            if (v is DateTime) return ((DateTime)v).ToString(Program.DateFormat, Inv);
            if (v is decimal) return (double)(decimal)v;
            if (v is bool) return (bool)v ? 1L : 0L;
            return v;
        }

        void Result(SqliteDataReader r, string sql, byte done)
        {
            int n = r.FieldCount;
            var rows = new List<object[]>();
            while (!fmtOnly && r.Read())
            {
                var v = new object[n];
                r.GetValues(v);
                rows.Add(v);
            }
            var m = Regex.Match(sql, @"^SELECT\s+(.*?)(\bFROM\b|$)", IC | RegexOptions.Singleline);
            var items = new List<string>();
            for (int i = 0, depth = 0, start = 0; i <= m.Groups[1].Length; i++)
            {
                char ch = i < m.Groups[1].Length ? m.Groups[1].Value[i] : ',';
                depth += ch == '(' ? 1 : ch == ')' ? -1 : 0;
                if (ch == ',' && depth == 0) { items.Add(m.Groups[1].Value.Substring(start, i - start)); start = i + 1; }
            }
            var kinds = new char[n];
            w.Write((byte)0x81);
            w.Write((ushort)n);
            for (int i = 0; i < n; i++)
            {
                kinds[i] = Kind(r.GetDataTypeName(i), i < items.Count ? items[i] : "", rows.Select(x => x[i]).Where(x => !(x is DBNull)).ToList());
                w.Write(0);
                w.Write((ushort)0x09); // nullable, updatability unknown
                // Every character column is described as nvarchar(8000) in one fixed collation,
                // and Value cuts each string to 8000 bytes, whereas SQL Server sends the column's
                // declared type, collation and full value.
                if (kinds[i] == 's') { w.Write((byte)0xE7); w.Write((ushort)8000); w.Write(Collation); }
                else { w.Write(TdsType(kinds[i])); w.Write(Length(kinds[i])); }
                BVar(w, r.GetName(i));
            }
            if (browse) BrowseInfo(r.GetSchemaTable());
            foreach (var row in rows)
            {
                w.Write((byte)0xD1);
                for (int i = 0; i < n; i++) Value(kinds[i], row[i]);
            }
            Done(done, noCount ? 1 : 0x11, 0xC1, rows.Count);
        }

        /// <summary>
        /// Column types are guessed from the SQLite declared type, then from money column names,
        /// then from the values, where SQL Server sends exact metadata; an expression column with
        /// no rows or mixed values comes out as text.
        /// </summary>
        static char Kind(string decl, string item, List<object> values)
        {
            string d = (decl ?? "").ToLowerInvariant();
            if (d.Contains("uniqueidentifier")) return 'g';
            if (d.Contains("date") || d.Contains("time")) return 'd';
            if (d.Contains("money") || d.Contains("dec") || d.Contains("numeric")) return 'm';
            if (d.Contains("float") || d.Contains("real") || d.Contains("double")) return 'f';
            if (d == "bit") return 'b';
            if (d.Contains("int")) return d.Contains("bigint") ? 'l' : 'i';
            if (d.Length > 0) return 's';
            if (Program.MoneyColumns != null && Program.MoneyColumns.IsMatch(item)) return 'm';
            if (values.Count > 0 && values.All(x => x is long)) return values.All(x => (long)x == (int)(long)x) ? 'i' : 'l';
            if (values.Count > 0 && values.All(x => x is long || x is double)) return 'f';
            return 's';
        }

        static byte TdsType(char k) { return (byte)(k == 'g' ? 0x24 : k == 'd' ? 0x6F : k == 'm' ? 0x6E : k == 'f' ? 0x6D : k == 'b' ? 0x68 : 0x26); }
        static byte Length(char k) { return (byte)(k == 'g' ? 16 : k == 'b' ? 1 : k == 'i' ? 4 : 8); }

        void Value(char k, object v)
        {
            if (v is DBNull)
            {
                if (k == 's') w.Write((ushort)0xFFFF); else w.Write((byte)0);
                return;
            }
            if (k != 's') w.Write(Length(k));
            switch (k)
            {
                case 's':
                    var b = Encoding.Unicode.GetBytes(v is DateTime ? ((DateTime)v).ToString(Program.DateFormat, Inv) : Convert.ToString(v, Inv));
                    int len = Math.Min(b.Length, 8000);
                    w.Write((ushort)len);
                    w.Write(b, 0, len);
                    break;
                case 'i': w.Write(Convert.ToInt32(v, Inv)); break;
                case 'l': w.Write(Convert.ToInt64(v, Inv)); break;
                case 'b': w.Write(Convert.ToBoolean(v, Inv)); break;
                case 'f': w.Write(Convert.ToDouble(v, Inv)); break;
                case 'm':
                    long c = (long)Math.Round(Convert.ToDecimal(v, Inv) * 10000);
                    w.Write((int)(c >> 32));
                    w.Write((uint)c);
                    break;
                case 'd':
                    DateTime t = v is DateTime ? (DateTime)v : DateTime.Parse(v.ToString(), Inv);
                    w.Write((t.Date - Base).Days);
                    w.Write((uint)Math.Min(25919999, Math.Round(t.TimeOfDay.Ticks * 0.00003)));
                    break;
                default: w.Write((v is Guid ? (Guid)v : new Guid(v.ToString())).ToByteArray()); break;
            }
        }

        // TABNAME and COLINFO: the base table, base column and key flag of each column.
        void BrowseInfo(DataTable schema)
        {
            var cols = schema.Rows.Cast<DataRow>().ToList();
            var tables = cols.Select(c => c["BaseTableName"] as string).Where(t => !string.IsNullOrEmpty(t)).Distinct().ToList();
            Token(0xA4, b => { foreach (string t in tables) { b.Write((byte)1); UsVar(b, t); } });
            Token(0xA5, b =>
            {
                for (int i = 0; i < cols.Count; i++)
                {
                    int t = tables.IndexOf(cols[i]["BaseTableName"] as string) + 1;
                    string column = cols[i]["BaseColumnName"] as string;
                    bool renamed = t > 0 && column != (string)cols[i]["ColumnName"];
                    b.Write((byte)(i + 1));
                    b.Write((byte)t);
                    b.Write((byte)((t == 0 ? 0x04 : 0) | (true.Equals(cols[i]["IsKey"]) ? 0x08 : 0) | (renamed ? 0x20 : 0)));
                    if (renamed) BVar(b, column);
                }
            });
        }
    }
}
