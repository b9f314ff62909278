// Part of the SQL Server stand-in: one client connection. Login, SQL batches, RPC calls (stored
// procedures, sp_executesql, sp_prepexec/sp_execute) and transactions, each handed on to MariaDB.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using MySqlConnector;

namespace SqlServerStandIn
{
    /// <summary>
    /// Serves one client connection. Run reads TDS messages from TdsStream and dispatches prelogin,
    /// login, SQL batches, RPC calls, transaction requests and attentions, answering each through
    /// the shared TokenWriter and Send. Login opens the session's own MariaDB connection, which
    /// later commands use together with the current transaction. Exec turns MariaDB result sets
    /// into column metadata, rows and done tokens, with Columns mapping MariaDB field types to TDS
    /// column kinds, and TableColumns caches information_schema column types per session.
    /// </summary>
    class SqlError : Exception
    {
        public int Number;
        public SqlError(int number, string msg) : base(msg) { Number = number; }
    }

    class Param
    {
        public string Name;
        public bool Output;
        public object Value;
        public Column Type;
    }

    partial class Session
    {
        readonly TcpClient client;
        TdsStream ts;
        readonly TokenWriter tw = new TokenWriter();
        public MySqlConnection My;
        MySqlTransaction tran;
        string tranName = "";
        public string Db = "", LoginDb = "";
        bool noBrowse, fmtOnly;
        public long LastCount;
        long tranId;
        int doneToken = 0xFD;
        readonly Dictionary<int, string> prepared = new Dictionary<int, string>();
        readonly Dictionary<string, Dictionary<string, string>> columns = new Dictionary<string, Dictionary<string, string>>();
        readonly XpCmdShell shell = new XpCmdShell();

        public Session(TcpClient c) { client = c; }

        public void Run()
        {
            try
            {
                ts = new TdsStream(client.GetStream());
                while (true)
                {
                    int type = ts.Read(out var data);
                    if (type < 0) break;
                    if (ts.Reset && My != null) ResetState();
                    switch (type)
                    {
                        case 0x12: PreLogin(); break;
                        case 0x10: Login(data); break;
                        case 0x01: Batch(data); break;
                        case 0x03: Rpc(data); break;
                        case 0x0E: Transaction(data); break;
                        // Messages are handled one at a time, so an attention is read only after
                        // the running request has finished and nothing is cancelled; SQL Server
                        // stops the running request.
                        case 0x06: tw.Done(0xFD, 0x20, 0, 0); Send(); break;
                    }
                }
            }
            catch (IOException) { }
            catch (Exception e) { Console.WriteLine(e); }
            finally { My?.Dispose(); client.Close(); }
        }

        void Send() => ts.Send(4, tw.Take());

        void PreLogin()
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
            var opts = new[] { (0, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }),
                               (3, new byte[0]), (4, new byte[] { 0 }) };
            var ms = new MemoryStream();
            int off = opts.Length * 5 + 1;
            foreach (var (t, v) in opts)
            {
                ms.WriteByte((byte)t); ms.WriteByte((byte)(off >> 8)); ms.WriteByte((byte)off);
                ms.WriteByte((byte)(v.Length >> 8)); ms.WriteByte((byte)v.Length); off += v.Length;
            }
            ms.WriteByte(0xFF);
            foreach (var (_, v) in opts) ms.Write(v, 0, v.Length);
            ts.Send(4, ms.ToArray());
        }

        void Login(byte[] b)
        {
            string Str(int at) => Encoding.Unicode.GetString(b, BitConverter.ToUInt16(b, at), BitConverter.ToUInt16(b, at + 2) * 2);
            int size = BitConverter.ToInt32(b, 8);
            var db = Str(68);
            try
            {
                // The user name and password in the login packet are not read, so every client
                // connects with the credentials in the MariaDb setting; SQL Server checks the
                // login.
                My = new MySqlConnection(Program.MariaDb + ";AllowUserVariables=True;ConvertZeroDateTime=True;GuidFormat=None;" +
                                         "Pooling=False;SslMode=None;CharacterSet=utf8mb4;IgnoreCommandTransaction=True");
                My.Open();
                new MySqlCommand("SET SESSION sql_mode='NO_ENGINE_SUBSTITUTION,NO_BACKSLASH_ESCAPES'", My).ExecuteNonQuery();
                UseDatabase(db == "" ? "master" : db, false);
                LoginDb = Db;
            }
            catch (Exception e)
            {
                tw.Info(e is SqlError se ? se.Number : 18456, e.Message + " Login failed.", 14);
                tw.Done(0xFD, 2, 0, 0); Send();
                return;
            }
            if (size >= 512 && size <= 32767) ts.PacketSize = size;
            tw.EnvString(1, Db, "master");
            tw.Info(5701, "Changed database context to '" + Db + "'.", 0);
            tw.EnvCollation();
            tw.EnvString(2, "us_english", "");
            tw.EnvString(4, ts.PacketSize.ToString(), "4096");
            tw.LoginAck();
            tw.Done(0xFD, 0, 0, 0);
            Send();
        }

        void UseDatabase(string db, bool tell)
        {
            var exists = new MySqlCommand("SELECT COUNT(*) FROM information_schema.schemata WHERE schema_name=@d", My);
            exists.Parameters.AddWithValue("@d", db);
            if (Convert.ToInt32(exists.ExecuteScalar()) == 0)
            {
                if (db.Equals("master", StringComparison.OrdinalIgnoreCase)) { Db = "master"; return; }
                throw new SqlError(4060, "Cannot open database \"" + db + "\" requested by the login.");
            }
            var old = Db;
            My.ChangeDatabase(db);
            Db = db;
            if (tell) { tw.EnvString(1, db, old); tw.Info(5701, "Changed database context to '" + db + "'.", 0); }
        }

        void ResetState()
        {
            if (tran != null) { tran.Rollback(); tran = null; }
            noBrowse = fmtOnly = false;
            if (Db != LoginDb) try { UseDatabase(LoginDb, false); } catch (SqlError) { }
        }

        static int SkipHeaders(byte[] b) => b.Length >= 4 ? BitConverter.ToInt32(b, 0) : 0;

        void Batch(byte[] b)
        {
            int at = SkipHeaders(b);
            var text = Encoding.Unicode.GetString(b, at, b.Length - at);
            doneToken = 0xFD;
            try { RunBatch(text, new List<Param>()); }
            catch (Exception e) { Error(e); }
            tw.Done(0xFD, 0, 0, 0);
            Send();
        }

        void Error(Exception e)
        {
            int number = 50000;
            if (e is SqlError se) number = se.Number;
            else if (e is MySqlException me)
                number = me.Number == 1062 ? 2627 : me.Number == 1146 ? 208 : me.Number == 1054 ? 207 : me.Number == 1064 ? 102 : 50000;
            else Console.WriteLine(e);
            // Only four MariaDB error numbers are mapped to SQL Server ones (duplicate key,
            // unknown table, unknown column and syntax error); all others become 50000. The
            // message text is MariaDB's own.
            tw.Info(number, e.Message, 16);
            tw.Done(doneToken, 2, 0, 0);
        }

        void Transaction(byte[] b)
        {
            int at = SkipHeaders(b);
            int req = BitConverter.ToUInt16(b, at);
            var old = BitConverter.GetBytes(tranId);
            try
            {
                if (req == 5)
                {
                    // The isolation level in the request is not read, so the transaction starts at
                    // MariaDB's default level; SQL Server applies the level that was asked for.
                    tran = My.BeginTransaction();
                    tranName = Encoding.Unicode.GetString(b, at + 4, b[at + 3]);
                    tranId++;
                    tw.EnvBytes(8, BitConverter.GetBytes(tranId), new byte[0]);
                }
                else if (req == 7 || req == 8)
                {
                    string name = "";
                    if (b.Length > at + 2) { int n = b[at + 2]; name = Encoding.Unicode.GetString(b, at + 3, n); }
                    // The name given at the begin rolls back the whole transaction, as SQL Server does.
                    if (req == 8 && name != "" && name != tranName) { new MySqlCommand("ROLLBACK TO SAVEPOINT `" + name + "`", My, tran).ExecuteNonQuery(); }
                    else
                    {
                        if (req == 7) tran?.Commit(); else tran?.Rollback();
                        tran = null;
                        tw.EnvBytes(req == 7 ? 9 : 10, new byte[0], old);
                    }
                }
                else if (req == 9)
                {
                    int n = b[at + 2];
                    new MySqlCommand("SAVEPOINT `" + Encoding.Unicode.GetString(b, at + 3, n * 2) + "`", My, tran).ExecuteNonQuery();
                }
                tw.Done(0xFD, 0, 0, 0);
            }
            catch (Exception e) { doneToken = 0xFD; Error(e); }
            Send();
        }

        public MySqlCommand Command(string sql)
        {
            if (Environment.GetEnvironmentVariable("SQLSERVER_TRACE") != null) Console.WriteLine(": " + sql);
            return new MySqlCommand(sql, My, tran) { CommandTimeout = 0 };
        }

        // Runs MariaDB SQL, sending its result sets and row count to the client.
        public void Exec(string sql, bool results = true)
        {
            using (var r = Command(sql).ExecuteReader())
            {
                do
                {
                    if (r.FieldCount == 0) continue;
                    var cols = Columns(r, out var tables);
                    var rows = new List<object[]>();
                    while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); rows.Add(v); }
                    if (!fmtOnly) rows = shell.Result(cols, rows);
                    LastCount = rows.Count;
                    if (!results) continue;
                    Narrow(cols, rows);
                    tw.ColMetadata(cols);
                    if (noBrowse && tables.Count > 0) tw.KeyInfo(tables, cols);
                    if (!fmtOnly) foreach (var v in rows) tw.Row(cols, v);
                    tw.Done(doneToken, 0x11, 0xC1, fmtOnly ? 0 : rows.Count);
                } while (r.NextResult());
                if (r.RecordsAffected >= 0 && r.FieldCount == 0)
                {
                    LastCount = r.RecordsAffected;
                    if (results) tw.Done(doneToken, 0x11, 0xC5, r.RecordsAffected);
                }
            }
        }

        List<Column> Columns(MySqlDataReader r, out List<string[]> tables)
        {
            var schema = r.GetSchemaTable();
            tables = new List<string[]>();
            var cols = new List<Column>();
            for (int i = 0; i < r.FieldCount; i++)
            {
                var row = schema.Rows[i];
                var c = new Column { Name = r.GetName(i) };
                var t = r.GetFieldType(i);
                var typeName = r.GetDataTypeName(i).ToUpperInvariant();
                int size = row["ColumnSize"] is DBNull ? 0 : Convert.ToInt32(row["ColumnSize"]);
                string baseTable = row["BaseTableName"] as string, baseDb = row["BaseSchemaName"] as string;
                if (t == typeof(bool) || (typeName == "BIT" && size <= 1)) c.Kind = ColKind.Bit;
                else if (t == typeof(sbyte) || t == typeof(byte)) c.Size = 1;
                else if (t == typeof(short)) c.Size = 2;
                else if (t == typeof(int) || t == typeof(ushort)) c.Size = 4;
                else if (t == typeof(long) || t == typeof(uint) || t == typeof(ulong)) c.Size = string.IsNullOrEmpty(baseTable) ? 9 : 8;
                else if (t == typeof(decimal))
                {
                    c.Kind = ColKind.Decimal;
                    c.Scale = (byte)(row["NumericScale"] is DBNull ? 0 : Convert.ToInt32(row["NumericScale"]));
                    int precision = row["NumericPrecision"] is DBNull ? 0 : Convert.ToInt32(row["NumericPrecision"]);
                    c.Precision = (byte)(precision > c.Scale && precision <= 38 ? precision : 38);
                    if (c.Scale == 0 && string.IsNullOrEmpty(baseTable)) { c.Kind = ColKind.Int; c.Size = 9; }
                }
                else if (t == typeof(float) || t == typeof(double)) c.Kind = ColKind.Float;
                else if (t == typeof(DateTime) || t == typeof(DateTimeOffset)) c.Kind = ColKind.DateTime;
                else if (t == typeof(TimeSpan)) c.Kind = ColKind.Time;
                else if (t == typeof(Guid)) c.Kind = ColKind.Guid;
                else if (t == typeof(byte[])) c.Kind = ColKind.VarBinaryMax;
                else { c.Kind = size > 0 && size <= 4000 ? ColKind.NVarChar : ColKind.NVarCharMax; c.Size = Math.Max(size, 1); }
                if (!string.IsNullOrEmpty(baseTable))
                {
                    var key = new[] { baseDb ?? Db, "dbo", baseTable };
                    int ix = tables.FindIndex(x => x[0] == key[0] && x[2] == key[2]);
                    if (ix < 0) { tables.Add(key); ix = tables.Count - 1; }
                    c.Table = ix + 1;
                    c.BaseColumn = row["BaseColumnName"] as string;
                    c.Key = row["IsKey"] is bool k && k;
                    c.Identity = row["IsAutoIncrement"] is bool a && a;
                    c.Nullable = !(row["AllowDBNull"] is bool n && !n);
                }
                cols.Add(c);
            }
            return cols;
        }

        // Counts and sums of whole numbers come back as int, as SQL Server gives them, when they fit.
        static void Narrow(List<Column> cols, List<object[]> rows)
        {
            for (int i = 0; i < cols.Count; i++)
            {
                if (cols[i].Kind != ColKind.Int || cols[i].Size != 9) continue;
                bool fits = rows.All(v => v[i] is DBNull || Math.Abs(Convert.ToDecimal(v[i])) <= int.MaxValue);
                cols[i].Size = fits ? 4 : 8;
            }
        }

        public object Scalar(string sql) => Command(sql).ExecuteScalar();

        // Column types of a table (lower-case name -> data_type), cached per session.
        public Dictionary<string, string> TableColumns(string db, string table)
        {
            var key = (db ?? Db) + "." + table.ToLowerInvariant();
            if (columns.TryGetValue(key, out var d)) return d;
            d = new Dictionary<string, string>();
            var cmd = Command("SELECT column_name, data_type FROM information_schema.columns WHERE table_schema=@d AND table_name=@t ORDER BY ordinal_position");
            cmd.Parameters.AddWithValue("@d", db ?? Db);
            cmd.Parameters.AddWithValue("@t", table);
            using (var r = cmd.ExecuteReader()) while (r.Read()) d[r.GetString(0).ToLowerInvariant()] = r.GetString(1).ToLowerInvariant();
            if (d.Count > 0) columns[key] = d;
            return d;
        }
    }
}
