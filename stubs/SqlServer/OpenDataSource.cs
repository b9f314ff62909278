// Part of the SQL Server stand-in: OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0', 'Data Source=<file>;...')...table,
// an Access file read by the server itself. As in the OLE DB stand-in (stubs/Office's Jet), an .mdb file is a
// SQLite database file (Mono's SQLite provider); the table's rows are copied into a temporary MariaDB table,
// which the statement reads in the ad hoc name's place. A path on a drive (C:\eval.mdb) is the server
// machine's drive: the folder drives/C of the services' data (SERVICES_DATA, else .services beside services.sh).
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    partial class Translator
    {
        public class AdHocRef { public string Provider, InitString, Table, Temp; }

        public readonly List<AdHocRef> AdHoc = new List<AdHocRef>();

        partial class Collector
        {
            public override void Visit(AdHocTableReference a)
            {
                var name = a.Object.SchemaObjectName;
                var r = new AdHocRef
                {
                    Provider = a.DataSource.ProviderName.Value, InitString = a.DataSource.InitString.Value,
                    Table = name.BaseIdentifier.Value, Temp = "adhoc_" + name.BaseIdentifier.Value + "_" + t.AdHoc.Count
                };
                t.AdHoc.Add(r);
                t.Add(a, () => Q(r.Temp) + " AS " + Q(a.Alias?.Value ?? r.Table));
            }
        }
    }

    partial class Session
    {
        void OpenDataSource(Translator.AdHocRef a)
        {
            // Only Jet and ACE are accepted; any other provider gets the not-registered error even
            // where SQL Server would have it installed.
            if (!Regex.IsMatch(a.Provider, @"^Microsoft\.(Jet|ACE)\.OLEDB", RegexOptions.IgnoreCase))
                throw new SqlError(7403, "The OLE DB provider \"" + a.Provider + "\" has not been registered.");
            var b = new DbConnectionStringBuilder { ConnectionString = a.InitString };
            var path = b.TryGetValue("Data Source", out var ds) ? Convert.ToString(ds) : "";
            var drive = Regex.Match(path, @"^([A-Za-z]):[\\/](.*)$");
            if (drive.Success)
                path = Path.Combine(ServicesData(), "drives", drive.Groups[1].Value.ToUpperInvariant(), drive.Groups[2].Value.Replace('\\', '/'));
            if (!File.Exists(path))
                throw new SqlError(7303, "Cannot initialize the data source object of OLE DB provider \"" + a.Provider + "\": " + path + " not found.");
            var rows = new List<object[]>();
            string create;
            using (var cn = new SqliteConnection("Data Source=" + path))
            {
                cn.Open();
                using (var cmd = cn.CreateCommand())
                {
                    cmd.CommandText = "SELECT * FROM [" + a.Table.Replace("]", "]]") + "]";
                    using (var r = cmd.ExecuteReader())
                    {
                        var cols = new List<string>();
                        for (int i = 0; i < r.FieldCount; i++) cols.Add("`" + r.GetName(i).Replace("`", "``") + "` " + JetType(r.GetFieldType(i)));
                        create = "CREATE TEMPORARY TABLE `" + a.Temp + "` (" + string.Join(", ", cols) + ")";
                        while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); rows.Add(v); }
                    }
                }
            }
            // The rows are copied, so an INSERT, UPDATE or DELETE through the ad hoc name changes
            // only this temporary table and not the file, unlike SQL Server, which writes to the
            // provider's table.
            Command("DROP TEMPORARY TABLE IF EXISTS `" + a.Temp + "`").ExecuteNonQuery();
            Command(create).ExecuteNonQuery();
            foreach (var v in rows)
                Command("INSERT INTO `" + a.Temp + "` VALUES (" + string.Join(", ", v.Select(Literal)) + ")").ExecuteNonQuery();
        }

        static string JetType(Type t) =>
            t == typeof(bool) ? "TINYINT(1)" : t == typeof(int) || t == typeof(short) || t == typeof(byte) || t == typeof(long) ? "BIGINT" :
            t == typeof(double) || t == typeof(float) || t == typeof(decimal) ? "DOUBLE" : t == typeof(DateTime) ? "DATETIME(6)" :
            t == typeof(byte[]) ? "LONGBLOB" : "LONGTEXT";

        static string ServicesData()
        {
            var env = Environment.GetEnvironmentVariable("SERVICES_DATA");
            if (!string.IsNullOrEmpty(env)) return env;
            var dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (dir.Parent != null && !File.Exists(Path.Combine(dir.FullName, "services.sh"))) dir = dir.Parent;
            return Path.Combine(dir.FullName, ".services");
        }
    }
}
