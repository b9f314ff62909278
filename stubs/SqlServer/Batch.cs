// Part of the SQL Server stand-in: runs a T-SQL batch statement by statement. Control flow (IF, WHILE,
// BEGIN..END), USE, DECLARE and EXEC are carried out here; every other statement is translated to
// MariaDB's dialect (Translator) and run.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn
{
    partial class Session
    {
        static readonly Regex SessionSet = new Regex(@"\bSET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\s*;?", RegexOptions.IgnoreCase);

        public void RunBatch(string text, List<Param> ps, bool scoped = false)
        {
            var pars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            foreach (var p in ps)
                if (p.Output) Command("SET " + OutVar(p.Name) + " = " + Literal(p.Value)).ExecuteNonQuery();
                else pars["@" + p.Name.TrimStart('@')] = p.Value;
            // SqlClient's browse and schema-only options arrive around the command text: they take effect in order.
            // Set inside sp_executesql (scoped), they end with it, as SQL Server's SET options do.
            bool fmt = fmtOnly, browse = noBrowse;
            try
            {
                int at = 0;
                foreach (Match m in SessionSet.Matches(text))
                {
                    RunText(text.Substring(at, m.Index - at), pars);
                    bool on = m.Groups[2].Value.Equals("ON", StringComparison.OrdinalIgnoreCase);
                    if (m.Groups[1].Value.Equals("FMTONLY", StringComparison.OrdinalIgnoreCase)) fmtOnly = on; else noBrowse = on;
                    at = m.Index + m.Length;
                }
                RunText(text.Substring(at), pars);
            }
            finally { if (scoped) { fmtOnly = fmt; noBrowse = browse; } }
        }

        void RunText(string text, Dictionary<string, object> pars)
        {
            if (text.Trim() == "") return;
            if (Environment.GetEnvironmentVariable("SQLSERVER_TRACE") != null) Console.WriteLine("< " + text + (noBrowse ? " [browse]" : "") + (fmtOnly ? " [fmtonly]" : ""));
            var parser = new TSql160Parser(true);
            var script = parser.Parse(new StringReader(text), out var errors) as TSqlScript;
            if (errors.Count > 0 || script == null)
            {
                // Not T-SQL that the parser knows: hand on the text with its names and literals translated.
                var tokens = parser.GetTokenStream(new StringReader(text), out _);
                // Text the parser rejects is run anyway instead of raising SQL Server's syntax
                // error, so whether it fails is left to MariaDB.
                Exec(new Translator(this, pars).Plain(tokens));
                return;
            }
            foreach (var b in script.Batches)
                foreach (var s in b.Statements) Run(s, pars);
        }

        bool Truth(TSqlStatement s, BooleanExpression e, Dictionary<string, object> pars) =>
            Convert.ToInt32(Scalar("SELECT CASE WHEN " + new Translator(this, pars).Translate(e, s.FirstTokenIndex + 1) + " THEN 1 ELSE 0 END")) == 1;

        void Run(TSqlStatement s, Dictionary<string, object> pars)
        {
            switch (s)
            {
                case IfStatement i:
                    if (Truth(i, i.Predicate, pars)) Run(i.ThenStatement, pars);
                    else if (i.ElseStatement != null) Run(i.ElseStatement, pars);
                    return;
                case WhileStatement w:
                    // The loop stops quietly after 1,000,000 passes even while the predicate still
                    // holds, where SQL Server repeats until the predicate fails.
                    for (int guard = 0; guard < 1000000 && Truth(w, w.Predicate, pars); guard++) Run(w.Statement, pars);
                    return;
                case BeginEndBlockStatement b:
                    foreach (var x in b.StatementList.Statements) Run(x, pars);
                    return;
                case UseStatement u:
                    UseDatabase(u.DatabaseName.Value, true);
                    return;
                case DeclareVariableStatement d:
                    foreach (var v in d.Declarations)
                        Command("SET " + v.VariableName.Value + " = " + (v.Value == null ? "NULL" : new Translator(this, pars).Translate(v.Value))).ExecuteNonQuery();
                    return;
                case PrintStatement p:
                    tw.Info(0, Convert.ToString(Scalar("SELECT " + new Translator(this, pars).Translate(p.Expression))), 0);
                    return;
                case ExecuteStatement e:
                    ExecStatement(e, pars);
                    return;
                // MariaDB's START TRANSACTION commits a transaction already open, where a nested
                // BEGIN TRANSACTION in SQL Server only raises @@TRANCOUNT.
                case BeginTransactionStatement _: Exec("START TRANSACTION"); return;
                case CommitTransactionStatement _: Exec("COMMIT"); return;
                case RollbackTransactionStatement _: Exec("ROLLBACK"); return;
                // RETURN ends only this statement; the statements after it in the batch still run,
                // unlike SQL Server, where RETURN leaves the batch or procedure at once.
                case ReturnStatement _: return;
                case SetVariableStatement _: break;
                default:
                    // Statements whose type name starts with Set, such as SET IDENTITY_INSERT, and
                    // SET commands are dropped without effect, where SQL Server applies them.
                    if (s.GetType().Name.StartsWith("Set") || s is SetCommandStatement) return; // session options
                    break;
            }
            if (fmtOnly && !(s is SelectStatement)) return;
            var t = new Translator(this, pars);
            var sql = t.Translate(s);
            foreach (var f in t.Functions) Materialize(f);
            foreach (var a in t.AdHoc) OpenDataSource(a);
            try { Exec(sql, !t.Discard); }
            catch (MySqlConnector.MySqlException me) when (me.Number == 1288 && s is DeleteStatement d
                && d.DeleteSpecification.FromClause == null && d.DeleteSpecification.Target is NamedTableReference n)
            {
                // SQL Server deletes through a view whose filter reads its own table (MariaDB refuses): the
                // rows of the view's table that the view and the WHERE select are deleted by the table's key.
                var db = n.SchemaObject.DatabaseIdentifier?.Value ?? Db;
                var def = Command("SELECT view_definition FROM information_schema.views WHERE table_schema='" + db + "' AND table_name='" + n.SchemaObject.BaseIdentifier.Value + "'").ExecuteScalar() as string;
                var from = Regex.Match(def ?? "", @"\bfrom\s+(`[^`]+`\.`[^`]+`)", RegexOptions.IgnoreCase);
                if (!from.Success) throw;
                var key = Command("SELECT column_name FROM information_schema.key_column_usage WHERE constraint_name='PRIMARY' AND CONCAT('`', table_schema, '`.`', table_name, '`')='" + from.Groups[1].Value + "'").ExecuteScalar() as string;
                if (key == null) throw;
                Exec("DELETE FROM " + from.Groups[1].Value + " WHERE `" + key + "` IN (SELECT `" + key + "` FROM (SELECT `" + key + "` FROM "
                     + Regex.Replace(sql, @"^\s*DELETE\s+FROM\s+", "", RegexOptions.IgnoreCase) + ") x)", !t.Discard);
            }
        }

        void ExecStatement(ExecuteStatement e, Dictionary<string, object> pars)
        {
            var spec = e.ExecuteSpecification;
            if (spec.ExecutableEntity is ExecutableStringList sl)
            {
                var parts = sl.Strings.Select(x => new Translator(this, pars).Translate(x));
                RunBatch(Convert.ToString(Scalar("SELECT CONCAT(" + string.Join(", ", parts) + ")")), new List<Param>());
                return;
            }
            var pr = (ExecutableProcedureReference)spec.ExecutableEntity;
            var n = pr.ProcedureReference.ProcedureReference.Name;
            var name = string.Join(".", new[] { n.DatabaseIdentifier, n.SchemaIdentifier, n.BaseIdentifier }.Select(x => x?.Value ?? ""));
            var args = pr.Parameters.Select(p => (p.Variable?.Name,
                p.IsOutput && p.ParameterValue is VariableReference vr ? vr.Name : null,
                new Translator(this, pars).Translate(p.ParameterValue))).ToList();
            int status = Call(name, args);
            if (spec.Variable != null) Command("SET " + spec.Variable.Name + " = " + status).ExecuteNonQuery();
        }

        // A table-valued function is a MariaDB procedure of the same name that selects its rows: they are
        // copied into a temporary table that the statement reads in the function's place.
        void Materialize(Translator.FunctionCallRef f)
        {
            var exists = Command("SELECT COUNT(*) FROM information_schema.routines WHERE routine_schema=@d AND routine_name=@p AND routine_type='PROCEDURE'");
            exists.Parameters.AddWithValue("@d", f.Db ?? Db);
            exists.Parameters.AddWithValue("@p", f.Name);
            if (Convert.ToInt32(exists.ExecuteScalar()) == 0) throw new SqlError(208, "Invalid object name '" + f.Name + "'.");
            Command("DROP TEMPORARY TABLE IF EXISTS `" + f.Temp + "`").ExecuteNonQuery();
            var rows = new List<object[]>();
            string create;
            using (var r = Command("CALL `" + (f.Db ?? Db) + "`.`" + f.Name + "`(" + string.Join(", ", f.Args) + ")").ExecuteReader())
            {
                var cols = new List<string>();
                var schema = r.GetSchemaTable();
                for (int i = 0; i < r.FieldCount; i++) cols.Add("`" + r.GetName(i) + "` " + SqlType(r.GetFieldType(i), schema.Rows[i]));
                create = "CREATE TEMPORARY TABLE `" + f.Temp + "` (" + string.Join(", ", cols) + ")";
                while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); rows.Add(v); }
                while (r.NextResult()) { }
            }
            Command(create).ExecuteNonQuery();
            foreach (var v in rows)
                Command("INSERT INTO `" + f.Temp + "` VALUES (" + string.Join(", ", v.Select(Literal)) + ")").ExecuteNonQuery();
        }

        static string SqlType(Type t, System.Data.DataRow col) =>
            t == typeof(bool) ? "TINYINT(1)" : t == typeof(int) || t == typeof(short) || t == typeof(sbyte) || t == typeof(byte) ? "INT" :
            t == typeof(long) || t == typeof(uint) || t == typeof(ulong) ? "BIGINT" : t == typeof(decimal) ? "DECIMAL(" + col["NumericPrecision"] + "," + col["NumericScale"] + ")" :
            t == typeof(double) || t == typeof(float) ? "DOUBLE" : t == typeof(DateTime) ? "DATETIME(6)" : t == typeof(TimeSpan) ? "TIME" :
            t == typeof(byte[]) ? "LONGBLOB" : "LONGTEXT";
    }
}
