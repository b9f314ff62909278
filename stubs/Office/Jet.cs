// Stand-in helper: the Jet/ACE OLE DB providers for the OLE DB stand-in (stubs/OleDb) and the
// recordset stand-in. An Excel workbook (Extended Properties=Excel ...) is loaded sheet by sheet
// into an in-memory SQLite database (table "Sheet1$" for the sheet Sheet1) and written back to
// the file after each change; an .mdb file is opened as a SQLite database file, the plainest
// working form of an Access file here. SQL goes through Mono's SQLite provider.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace OfficeStandIn
{
    public sealed class JetDatabase : IDisposable
    {
        public static DbProviderFactory Factory => SqliteFactory.Instance;

        public readonly DbConnection Connection;
        public readonly string FilePath;
        public readonly bool IsWorkbook;
        readonly bool header;

        /// <summary>True for a Jet or ACE connection string (an Access file or an Excel workbook).</summary>
        public static bool IsJet(string connectionString) =>
            Regex.IsMatch(connectionString ?? "", @"Provider\s*=\s*Microsoft\.(Jet|ACE)\.OLEDB", RegexOptions.IgnoreCase);

        public static JetDatabase Open(string connectionString) => new JetDatabase(connectionString);

        JetDatabase(string connectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
            FilePath = b.TryGetValue("Data Source", out var ds) ? Convert.ToString(ds) : "";
            var ext = b.TryGetValue("Extended Properties", out var ep) ? Convert.ToString(ep) : "";
            IsWorkbook = ext.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
                || Regex.IsMatch(FilePath, @"\.(xls|xlsx|xlsm|csv)$", RegexOptions.IgnoreCase);
            header = !Regex.IsMatch(ext, @"HDR\s*=\s*No", RegexOptions.IgnoreCase);
            Connection = new SqliteConnection("Data Source=" + (IsWorkbook ? ":memory:" : FilePath));
            Connection.Open();
            // File.Exists takes the path as written; the open below maps it as Mono's MONO_IOMAP does (a
            // backslash is then the alternative separator), so the check maps it the same way.
            if (IsWorkbook && File.Exists(FilePath.Replace(Path.AltDirectorySeparatorChar, Path.DirectorySeparatorChar)))
                foreach (var sheet in SheetFile.Read(FilePath)) Load(sheet);
        }

        void Load(SheetData sheet)
        {
            int width = sheet.Rows.Count == 0 ? 0 : sheet.Rows.Max(r => r.Length);
            if (width == 0) return;
            var names = new List<string>();
            for (int c = 0; c < width; c++)
            {
                var n = header && sheet.Rows.Count > 0 && c < sheet.Rows[0].Length ? Convert.ToString(sheet.Rows[0][c], CultureInfo.InvariantCulture) : "";
                if (string.IsNullOrWhiteSpace(n) || names.Contains(n, StringComparer.OrdinalIgnoreCase)) n = "F" + (c + 1);
                names.Add(n.Replace("]", ")"));
            }
            var data = sheet.Rows.Skip(header ? 1 : 0).ToList();
            var types = new string[width];
            for (int c = 0; c < width; c++)
            {
                var vals = data.Select(r => c < r.Length ? r[c] : null).Where(v => v != null && !(v is DBNull)).ToList();
                types[c] = vals.Count > 0 && vals.All(v => v is double) ? "double"
                    : vals.Count > 0 && vals.All(v => v is DateTime) ? "datetime" : "text";
            }
            var table = "[" + sheet.Name + "$]";
            Execute("CREATE TABLE " + table + " (" + string.Join(", ", names.Select((n, i) => "[" + n + "] " + types[i])) + ")");
            using (var tx = Connection.BeginTransaction())
            using (var cmd = Connection.CreateCommand())
            {
                cmd.Transaction = tx;
                cmd.CommandText = "INSERT INTO " + table + " VALUES (" + string.Join(", ", names.Select(n => "?")) + ")";
                foreach (var row in data)
                {
                    cmd.Parameters.Clear();
                    for (int c = 0; c < width; c++)
                    {
                        var v = c < row.Length ? row[c] : null;
                        if (types[c] == "text" && v is double d) v = d.ToString(CultureInfo.InvariantCulture);
                        var p = cmd.CreateParameter();
                        p.Value = v ?? DBNull.Value;
                        cmd.Parameters.Add(p);
                    }
                    cmd.ExecuteNonQuery();
                }
                tx.Commit();
            }
        }

        void Execute(string sql)
        {
            using (var cmd = Connection.CreateCommand()) { cmd.CommandText = sql; cmd.ExecuteNonQuery(); }
        }

        /// <summary>Writes every table back to the workbook file (nothing to do for an .mdb file).</summary>
        public void Save()
        {
            if (!IsWorkbook) return;
            var sheets = new List<SheetData>();
            foreach (DataRow t in GetTables().Rows)
            {
                var name = (string)t["TABLE_NAME"];
                var sheet = new SheetData(name.TrimEnd('$'));
                using (var cmd = Connection.CreateCommand())
                {
                    cmd.CommandText = "SELECT * FROM [" + name + "]";
                    using (var r = cmd.ExecuteReader())
                    {
                        if (header) sheet.Rows.Add(Enumerable.Range(0, r.FieldCount).Select(i => (object)r.GetName(i)).ToArray());
                        while (r.Read())
                        {
                            var row = new object[r.FieldCount];
                            r.GetValues(row);
                            sheet.Rows.Add(row);
                        }
                    }
                }
                sheets.Add(sheet);
            }
            SheetFile.Write(FilePath, sheets);
        }

        /// <summary>The tables (sheets, named "Sheet1$") as OLE DB's schema rowset of tables lists them.</summary>
        public DataTable GetTables()
        {
            var t = new DataTable("Tables");
            foreach (var c in new[] { "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE" }) t.Columns.Add(c);
            using (var cmd = Connection.CreateCommand())
            {
                cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' ORDER BY rowid";
                using (var r = cmd.ExecuteReader())
                    while (r.Read()) t.Rows.Add(null, null, r.GetString(0), "TABLE");
            }
            return t;
        }

        /// <summary>Jet SQL to SQLite: TOP n becomes LIMIT n; CREATE TABLE on a workbook names the sheet's table.</summary>
        public string Translate(string sql)
        {
            var top = Regex.Match(sql, @"^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase);
            if (top.Success) sql = top.Groups[1].Value + sql.Substring(top.Length) + " LIMIT " + top.Groups[2].Value;
            if (IsWorkbook)
                sql = Regex.Replace(sql, @"^(\s*create\s+table\s+)\[?([^\]\s(]+?)\$?\]?\s*\(", "$1[$2$$] (", RegexOptions.IgnoreCase);
            return sql;
        }

        public void Dispose() => Connection.Dispose();
    }
}
