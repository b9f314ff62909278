// Part of the SQL Server stand-in: translates one T-SQL statement, parsed with ScriptDom, to MariaDB's
// dialect. The statement's tokens are written out as they are, except where a node of the tree asks for
// another text (TOP, [names], + on strings, functions, CONVERT/CAST, SELECT INTO, UPDATE ... FROM ...).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn
{
    partial class Translator
    {
        public class FunctionCallRef { public string Db, Name, Temp; public List<string> Args; }

        class Rewrite { public int First, Last; public Func<string> Render; }

        readonly Session session;
        readonly Dictionary<string, object> pars;
        IList<TSqlParserToken> toks;
        readonly Dictionary<int, List<Rewrite>> rewrites = new Dictionary<int, List<Rewrite>>();
        readonly HashSet<Rewrite> active = new HashSet<Rewrite>();
        readonly Dictionary<string, (string db, string table)> tables = new Dictionary<string, (string, string)>(StringComparer.OrdinalIgnoreCase);
        public readonly List<FunctionCallRef> Functions = new List<FunctionCallRef>();
        readonly HashSet<Identifier> plain = new HashSet<Identifier>();
        public bool Discard;

        public Translator(Session s, Dictionary<string, object> p) { session = s; pars = p; }

        public string Translate(TSqlFragment f) => Translate(f, f.FirstTokenIndex);

        // from: the first token to write (an IF's predicate starts right after IF: ScriptDom's EXISTS node leaves out its keyword)
        public string Translate(TSqlFragment f, int from)
        {
            toks = f.ScriptTokenStream;
            f.Accept(new TableCollector(this));
            f.Accept(new Collector(this));
            return Emit(from, f.LastTokenIndex).Trim();
        }

        public string Plain(IList<TSqlParserToken> tokens)
        {
            toks = tokens;
            return Emit(0, tokens.Count - 1).Trim();
        }

        void Add(TSqlFragment f, Func<string> render) => Add(f.FirstTokenIndex, f.LastTokenIndex, render);
        void Add(int first, int last, Func<string> render)
        {
            if (first < 0) return;
            if (!rewrites.TryGetValue(first, out var l)) rewrites[first] = l = new List<Rewrite>();
            l.Add(new Rewrite { First = first, Last = last, Render = render });
        }

        string Emit(TSqlFragment f) => f == null ? "" : Emit(f.FirstTokenIndex, f.LastTokenIndex);

        string Emit(int a, int b)
        {
            var sb = new System.Text.StringBuilder();
            for (int i = a; i <= b; i++)
            {
                Rewrite pick = null;
                if (rewrites.TryGetValue(i, out var l))
                    foreach (var r in l)
                        if (r.Last <= b && !active.Contains(r) && (pick == null || r.Last > pick.Last)) pick = r;
                if (pick == null) { sb.Append(Token(toks[i])); continue; }
                active.Add(pick);
                try { sb.Append(pick.Render()); }
                finally { active.Remove(pick); }
                i = pick.Last;
            }
            return sb.ToString();
        }

        string Token(TSqlParserToken t)
        {
            var s = t.Text;
            switch (t.TokenType)
            {
                case TSqlTokenType.QuotedIdentifier: return Q(s.Substring(1, s.Length - 2).Replace("]]", "]").Replace("\"\"", "\""));
                case TSqlTokenType.UnicodeStringLiteral: return s.Substring(1);
                case TSqlTokenType.Variable: return pars.TryGetValue(s, out var v) ? Session.Literal(v) : s;
                case TSqlTokenType.Identifier: return s.StartsWith("#") ? Q(s) : s;
                default: return s;
            }
        }

        static string Q(string name) => "`" + name.Replace("`", "``") + "`";
        static string Q(Identifier id) => Q(id.Value);

        // ---------- what the statement reads: tables and their column types ----------

        class TableCollector : TSqlFragmentVisitor
        {
            readonly Translator t;
            public TableCollector(Translator t) { this.t = t; }
            public override void Visit(NamedTableReference n)
            {
                var name = n.SchemaObject;
                var v = (name.DatabaseIdentifier?.Value, name.BaseIdentifier.Value);
                t.tables[n.Alias?.Value ?? name.BaseIdentifier.Value] = v;
                t.tables[name.BaseIdentifier.Value] = v;
            }
        }

        string ColumnType(ColumnReferenceExpression c)
        {
            var ids = c.MultiPartIdentifier?.Identifiers;
            if (ids == null || ids.Count == 0) return null;
            var col = ids[ids.Count - 1].Value.ToLowerInvariant();
            var candidates = ids.Count >= 2 && tables.TryGetValue(ids[ids.Count - 2].Value, out var one)
                ? new[] { one } : tables.Values.Distinct().ToArray();
            foreach (var (db, table) in candidates)
                if (session.TableColumns(db, table).TryGetValue(col, out var type)) return type;
            return null;
        }

        static readonly string[] CharTypes = { "char", "varchar", "text", "tinytext", "mediumtext", "longtext", "enum", "set" };
        static readonly string[] DateTypes = { "date", "datetime", "timestamp" };
        static readonly string[] StringFunctions = { "LEFT", "RIGHT", "SUBSTRING", "REPLACE", "LTRIM", "RTRIM", "UPPER", "LOWER", "CONCAT",
            "SPACE", "REPLICATE", "STR", "DATENAME", "CHAR", "NCHAR", "QUOTENAME", "TRIM", "REVERSE", "STUFF", "FORMAT" };

        bool IsString(ScalarExpression e)
        {
            switch (e)
            {
                case StringLiteral _: return true;
                case ParenthesisExpression p: return IsString(p.Expression);
                case BinaryExpression b: return b.BinaryExpressionType == BinaryExpressionType.Add && (IsString(b.FirstExpression) || IsString(b.SecondExpression));
                case VariableReference v: return pars.TryGetValue(v.Name, out var val) && val is string;
                case ColumnReferenceExpression c: return CharTypes.Contains(ColumnType(c));
                case ConvertCall cv: return IsCharType(cv.DataType);
                case CastCall cc: return IsCharType(cc.DataType);
                case FunctionCall f:
                    var n = f.FunctionName.Value.ToUpperInvariant();
                    return StringFunctions.Contains(n) || (n == "ISNULL" && f.Parameters.Count > 0 && IsString(f.Parameters[0]));
                case CoalesceExpression co: return co.Expressions.Any(IsString);
                case SearchedCaseExpression sc: return sc.WhenClauses.Any(w => IsString(w.ThenExpression));
                case SimpleCaseExpression sc: return sc.WhenClauses.Any(w => IsString(w.ThenExpression));
                default: return false;
            }
        }

        bool IsDate(ScalarExpression e)
        {
            switch (e)
            {
                case ColumnReferenceExpression c: return DateTypes.Contains(ColumnType(c));
                case ConvertCall cv: return IsDateType(cv.DataType);
                case CastCall cc: return IsDateType(cc.DataType);
                case FunctionCall f: return new[] { "GETDATE", "DATEADD", "GETUTCDATE", "SYSDATETIME" }.Contains(f.FunctionName.Value.ToUpperInvariant());
                default: return false;
            }
        }

        static SqlDataTypeOption TypeOf(DataTypeReference t) => t is SqlDataTypeReference s ? s.SqlDataTypeOption : SqlDataTypeOption.None;
        static bool IsCharType(DataTypeReference t) => new[] { SqlDataTypeOption.Char, SqlDataTypeOption.VarChar, SqlDataTypeOption.NChar,
            SqlDataTypeOption.NVarChar, SqlDataTypeOption.Text, SqlDataTypeOption.NText }.Contains(TypeOf(t));
        static bool IsDateType(DataTypeReference t) => new[] { SqlDataTypeOption.DateTime, SqlDataTypeOption.SmallDateTime,
            SqlDataTypeOption.DateTime2, SqlDataTypeOption.Date, SqlDataTypeOption.DateTimeOffset }.Contains(TypeOf(t));

        // Date strings in the forms the code writes (SQL Server reads 12/31/2015 month first).
        static readonly string[] DateForms = { "M/d/yyyy", "M/d/yyyy H:mm", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "M/d/yyyy h:mm tt",
            "d-MMM-yyyy", "d-MMM-yyyy hh:mm:ss tt", "d-MMM-yyyy HH:mm:ss", "dd-MMM-yyyy h:mm:ss tt", "MMM d yyyy", "MMM d yyyy h:mmtt",
            "d MMM yyyy", "yyyyMMdd", "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss" };

        /// <summary>
        /// Parsing here ignores SET DATEFORMAT and SET LANGUAGE, which SQL Server honours. A string
        /// in none of the listed forms gets no rewrite, so its token goes out unchanged for MariaDB
        /// to read.
        /// </summary>
        public static string NormalizeDate(string s)
        {
            if (DateTime.TryParseExact(s.Trim(), DateForms, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out var d))
                return "'" + d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) + "'";
            return null;
        }

        void DateLiteral(ScalarExpression value, bool isDate)
        {
            // A text parameter goes into a date column as SQL Server converts it, as a literal does.
            var text = value is StringLiteral lit ? lit.Value
                : value is VariableReference vr && pars.TryGetValue(vr.Name, out var pv) ? pv as string : null;
            if (!isDate || text == null) return;
            var n = NormalizeDate(text);
            if (n != null) Add(value, () => n);
        }

        // A text goes into a bit column as SQL Server converts it: 'True'/'False' or a number.
        void BitLiteral(ScalarExpression value, string type)
        {
            var text = value is StringLiteral lit ? lit.Value
                : value is VariableReference vr && pars.TryGetValue(vr.Name, out var pv) ? pv as string : null;
            if (type != "bit" || text == null) return;
            var n = string.Equals(text.Trim(), "true", StringComparison.OrdinalIgnoreCase) ? "1"
                : string.Equals(text.Trim(), "false", StringComparison.OrdinalIgnoreCase) ? "0"
                : decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out var d) ? (d != 0 ? "1" : "0") : null;
            if (n != null) Add(value, () => n);
        }

        void DateLiteral(ScalarExpression a, ScalarExpression b)
        {
            DateLiteral(a, IsDate(b));
            DateLiteral(b, IsDate(a));
        }

        // ---------- the rewrites ----------

        string Args(IEnumerable<ScalarExpression> ps) => string.Join(", ", ps.Select(Emit));

        static string Unit(ScalarExpression part)
        {
            var p = (part is ColumnReferenceExpression c ? c.MultiPartIdentifier.Identifiers.Last().Value
                   : part is Literal l ? l.Value : part.ToString()).ToLowerInvariant();
            switch (p)
            {
                case "yy": case "yyyy": case "year": return "YEAR";
                case "qq": case "q": case "quarter": return "QUARTER";
                case "mm": case "m": case "month": return "MONTH";
                case "dy": case "y": case "dayofyear": return "DAYOFYEAR";
                case "dd": case "d": case "day": return "DAY";
                case "wk": case "ww": case "week": return "WEEK";
                case "dw": case "w": case "weekday": return "WEEKDAY";
                case "hh": case "hour": return "HOUR";
                case "mi": case "n": case "minute": return "MINUTE";
                case "ss": case "s": case "second": return "SECOND";
                case "ms": case "millisecond": return "MILLISECOND";
                default: return p.ToUpperInvariant();
            }
        }

        string DatePart(string unit, string d)
        {
            switch (unit)
            {
                case "WEEK": return "(WEEK(" + d + ", 0) + IF(DAYOFWEEK(MAKEDATE(YEAR(" + d + "), 1)) = 1, 0, 1))";
                case "WEEKDAY": return "DAYOFWEEK(" + d + ")";
                case "MILLISECOND": return "FLOOR(MICROSECOND(" + d + ") / 1000)";
                default: return unit + "(" + d + ")";
            }
        }

        string Function(FunctionCall f)
        {
            var name = f.FunctionName.Value.ToUpperInvariant();
            var p = f.Parameters;
            string A(int i) => Emit(p[i]);
            switch (name)
            {
                case "ISNULL": return "IFNULL(" + Args(p) + ")";
                case "GETDATE": return "NOW()";
                case "GETUTCDATE": return "UTC_TIMESTAMP()";
                case "SYSDATETIME": return "NOW(6)";
                case "LEN": return "CHAR_LENGTH(RTRIM(" + A(0) + "))";
                case "DATALENGTH": return "LENGTH(" + A(0) + ")";
                case "CHARINDEX": return "LOCATE(" + Args(p) + ")";
                case "REPLICATE": return "REPEAT(" + Args(p) + ")";
                case "NEWID": return "UUID()";
                // The argument of IDENT_CURRENT is ignored, and both functions give this
                // connection's last generated id. In SQL Server, IDENT_CURRENT gives the named
                // table's last identity from any session, and SCOPE_IDENTITY gives only the one
                // from the current scope.
                case "SCOPE_IDENTITY": case "IDENT_CURRENT": return "LAST_INSERT_ID()";
                case "COUNT_BIG": return "COUNT(" + Emit(p[0].FirstTokenIndex - 1 > f.FunctionName.LastTokenIndex + 1 ? f.FunctionName.LastTokenIndex + 2 : p[0].FirstTokenIndex, f.LastTokenIndex - 1) + ")";
                // Only an optional sign, digits and one decimal point count as numeric here. SQL
                // Server's ISNUMERIC also accepts currency signs, thousands separators and
                // exponents, so ISNUMERIC('$5') and ISNUMERIC('1e5') give 1 there and 0 here.
                case "ISNUMERIC": return "(" + A(0) + " REGEXP '^[[:space:]]*[-+]?[0-9]*[.]?[0-9]+[[:space:]]*$')";
                case "DATEADD": return "DATE_ADD(" + A(2) + ", INTERVAL (" + A(1) + ") " + (Unit(p[0]) == "WEEKDAY" || Unit(p[0]) == "DAYOFYEAR" ? "DAY" : Unit(p[0])) + ")";
                case "DATEPART": return DatePart(Unit(p[0]), A(1));
                case "DATENAME":
                    var u = Unit(p[0]);
                    return u == "MONTH" ? "MONTHNAME(" + A(1) + ")" : u == "WEEKDAY" ? "DAYNAME(" + A(1) + ")" : "CAST(" + DatePart(u, A(1)) + " AS CHAR)";
                case "DATEDIFF":
                    string a = A(1), b = A(2);
                    switch (Unit(p[0]))
                    {
                        case "DAY": case "DAYOFYEAR": case "WEEKDAY": return "DATEDIFF(" + b + ", " + a + ")";
                        case "YEAR": return "(YEAR(" + b + ") - YEAR(" + a + "))";
                        case "MONTH": return "(PERIOD_DIFF(DATE_FORMAT(" + b + ", '%Y%m'), DATE_FORMAT(" + a + ", '%Y%m')))";
                        case "QUARTER": return "((YEAR(" + b + ") * 4 + QUARTER(" + b + ")) - (YEAR(" + a + ") * 4 + QUARTER(" + a + ")))";
                        case "WEEK": return "FLOOR((DATEDIFF(" + b + ", " + a + ") + DAYOFWEEK(" + a + ") - 1) / 7)";
                        // For HOUR, MINUTE, SECOND and MILLISECOND, TIMESTAMPDIFF counts whole
                        // elapsed units, whereas SQL Server counts the boundaries crossed. From
                        // 10:59 to 11:00, SQL Server's hour difference is 1, while this gives 0.
                        default: return "TIMESTAMPDIFF(" + Unit(p[0]) + ", " + a + ", " + b + ")";
                    }
            }
            if (f.CallTarget is MultiPartIdentifierCallTarget mt)
            {
                var ids = mt.MultiPartIdentifier.Identifiers;
                var prefix = ids.Count >= 2 ? Q(ids[ids.Count - 2]) + "." : "";
                return prefix + Q(f.FunctionName) + "(" + Args(p) + ")";
            }
            return null;
        }

        static readonly Dictionary<int, string> Styles = new Dictionary<int, string>
        {
            [0] = "%b %e %Y %l:%i%p", [100] = "%b %e %Y %l:%i%p", [1] = "%m/%d/%y", [101] = "%m/%d/%Y", [2] = "%y.%m.%d", [102] = "%Y.%m.%d",
            [3] = "%d/%m/%y", [103] = "%d/%m/%Y", [4] = "%d.%m.%y", [104] = "%d.%m.%Y", [5] = "%d-%m-%y", [105] = "%d-%m-%Y",
            [6] = "%d %b %y", [106] = "%d %b %Y", [7] = "%b %d, %y", [107] = "%b %d, %Y", [8] = "%H:%i:%s", [108] = "%H:%i:%s",
            [10] = "%m-%d-%y", [110] = "%m-%d-%Y", [11] = "%y/%m/%d", [111] = "%Y/%m/%d", [12] = "%y%m%d", [112] = "%Y%m%d",
            [13] = "%d %b %Y %H:%i:%s:%f", [113] = "%d %b %Y %H:%i:%s:%f", [14] = "%H:%i:%s:%f", [114] = "%H:%i:%s:%f",
            [20] = "%Y-%m-%d %H:%i:%s", [120] = "%Y-%m-%d %H:%i:%s", [21] = "%Y-%m-%d %H:%i:%s.%f", [121] = "%Y-%m-%d %H:%i:%s.%f",
            [23] = "%Y-%m-%d", [126] = "%Y-%m-%dT%H:%i:%s.%f",
        };

        string Convert(DataTypeReference type, ScalarExpression value, ScalarExpression style)
        {
            var x = value is StringLiteral lit && IsDateType(type) && NormalizeDate(lit.Value) != null ? NormalizeDate(lit.Value) : Emit(value);
            string fmt = null;
            // A style missing from the table, such as 109, gives a plain cast with no formatting,
            // whereas SQL Server formats the value with that style.
            if (style is IntegerLiteral il) Styles.TryGetValue(int.Parse(il.Value), out fmt);
            var t = TypeOf(type);
            var ps = (type as SqlDataTypeReference)?.Parameters;
            string Len(int i, string dflt) => ps != null && ps.Count > i ? ps[i].Value : dflt;
            if (IsCharType(type))
            {
                var inner = fmt != null && !IsString(value) ? "DATE_FORMAT(" + x + ", '" + fmt + "')" : "CAST(" + x + " AS CHAR)";
                var len = Len(0, "30");
                return len.Equals("max", StringComparison.OrdinalIgnoreCase) ? inner : "LEFT(" + inner + ", " + len + ")";
            }
            switch (t)
            {
                case SqlDataTypeOption.Int: case SqlDataTypeOption.BigInt: case SqlDataTypeOption.SmallInt: case SqlDataTypeOption.TinyInt:
                    return "CAST(TRUNCATE(" + x + ", 0) AS SIGNED)";
                case SqlDataTypeOption.Bit: return "(CAST(" + x + " AS SIGNED) <> 0)";
                case SqlDataTypeOption.Decimal: case SqlDataTypeOption.Numeric:
                    return "CAST(" + x + " AS DECIMAL(" + Len(0, "18") + ", " + Len(1, "0") + "))";
                case SqlDataTypeOption.Money: case SqlDataTypeOption.SmallMoney: return "CAST(" + x + " AS DECIMAL(19, 4))";
                case SqlDataTypeOption.Float: case SqlDataTypeOption.Real: return "CAST(" + x + " AS DOUBLE)";
                case SqlDataTypeOption.Date: return fmt != null && IsString(value) ? "DATE(STR_TO_DATE(" + x + ", '" + fmt + "'))" : "CAST(" + x + " AS DATE)";
                case SqlDataTypeOption.Time: return "CAST(" + x + " AS TIME)";
                case SqlDataTypeOption.DateTime: case SqlDataTypeOption.SmallDateTime: case SqlDataTypeOption.DateTime2:
                    return fmt != null && IsString(value) ? "STR_TO_DATE(" + x + ", '" + fmt + "')" : "CAST(" + x + " AS DATETIME)";
                default: return "CAST(" + x + " AS CHAR)";
            }
        }

        static string ObjectName(SchemaObjectName n) =>
            (n.DatabaseIdentifier != null && n.DatabaseIdentifier.Value != "" ? Q(n.DatabaseIdentifier) + "." : "") + Q(n.BaseIdentifier);

        int FindBack(int from, TSqlTokenType type)
        {
            for (int i = from; i >= 0; i--) if (toks[i].TokenType == type) return i;
            return -1;
        }

        partial class Collector : TSqlFragmentVisitor
        {
            readonly Translator t;
            public Collector(Translator t) { this.t = t; }

            public override void Visit(SchemaObjectName n)
            {
                if (n.BaseIdentifier != null && (n.DatabaseIdentifier != null || n.SchemaIdentifier != null || n.ServerIdentifier != null))
                    t.Add(n, () => ObjectName(n));
            }

            public override void Visit(ColumnReferenceExpression c)
            {
                var ids = c.MultiPartIdentifier?.Identifiers;
                if (ids == null || ids.Count < 3) return;
                t.Add(c, () => (ids.Count >= 4 ? Q(ids[ids.Count - 4]) + "." : "") + Q(ids[ids.Count - 2]) + "." + Q(ids[ids.Count - 1]));
            }

            public override void Visit(NamedTableReference n)
            {
                if (n.TableHints.Count == 0) return;
                int with = t.FindBack(n.TableHints[0].FirstTokenIndex, TSqlTokenType.With);
                int open = t.FindBack(n.TableHints[0].FirstTokenIndex, TSqlTokenType.LeftParenthesis);
                int last = n.TableHints.Last().LastTokenIndex + 1;
                while (last < t.toks.Count && t.toks[last].TokenType != TSqlTokenType.RightParenthesis) last++;
                // Hints such as NOLOCK or UPDLOCK are dropped together with their WITH and
                // parentheses, so the locking and index choices SQL Server makes from them do not
                // happen here.
                t.Add(with > n.SchemaObject.LastTokenIndex ? with : open, last, () => "");
            }

            public override void Visit(QuerySpecification q)
            {
                if (q.TopRowFilter == null) return;
                t.Add(q.TopRowFilter, () => "");
                // PERCENT and WITH TIES are not read, because the whole TOP clause is blanked and
                // only its expression becomes the LIMIT. TOP 10 PERCENT gives LIMIT 10, whereas
                // SQL Server returns ten percent of the rows.
                t.Add(q, () => t.Emit(q) + " LIMIT " + t.Emit(q.TopRowFilter.Expression).Trim('(', ')', ' '));
            }

            public override void Visit(SelectStatement s)
            {
                if (s.QueryExpression is QuerySpecification qs && qs.SelectElements.All(e => e is SelectSetVariable)) t.Discard = true;
                if (s.Into == null) return;
                t.Add(t.FindBack(s.Into.FirstTokenIndex, TSqlTokenType.Into), s.Into.LastTokenIndex, () => "");
                bool temp = s.Into.BaseIdentifier.Value.StartsWith("#");
                t.Add(s, () => "CREATE " + (temp ? "TEMPORARY " : "") + "TABLE " + ObjectName(s.Into) + " AS " + t.Emit(s));
            }

            public override void Visit(CreateTableStatement c)
            {
                if (c.SchemaObjectName.BaseIdentifier.Value.StartsWith("#"))
                    t.Add(c.FirstTokenIndex, c.FirstTokenIndex, () => "CREATE TEMPORARY");
            }

            public override void Visit(FunctionCall f)
            {
                t.plain.Add(f.FunctionName);
                t.Add(f, () => t.Function(f) ?? t.Emit(f));
            }

            // Names are quoted, so that words MariaDB reserves (release, key, rank...) stay names; function and type names stay as written.
            public override void Visit(Identifier id)
            {
                if (!t.plain.Contains(id)) t.Add(id, () => Q(id));
            }

            public override void ExplicitVisit(SqlDataTypeReference d) { }
            public override void ExplicitVisit(UserDataTypeReference d) { }

            public override void Visit(ConvertCall c) => t.Add(c, () => t.Convert(c.DataType, c.Parameter, c.Style));
            public override void Visit(TryConvertCall c) => t.Add(c, () => t.Convert(c.DataType, c.Parameter, c.Style));
            public override void Visit(CastCall c) => t.Add(c, () => t.Convert(c.DataType, c.Parameter, null));

            public override void Visit(BinaryExpression b)
            {
                if (b.BinaryExpressionType != BinaryExpressionType.Add) return;
                t.Add(b, () => t.IsString(b.FirstExpression) || t.IsString(b.SecondExpression)
                    ? "CONCAT(" + t.Emit(b.FirstExpression) + ", " + t.Emit(b.SecondExpression) + ")" : t.Emit(b));
            }

            public override void Visit(GlobalVariableExpression g)
            {
                switch (g.Name.ToUpperInvariant())
                {
                    case "@@IDENTITY": t.Add(g, () => "LAST_INSERT_ID()"); break;
                    case "@@ROWCOUNT": t.Add(g, () => t.session.LastCount.ToString()); break;
                    // @@ERROR is always 0 here, whereas SQL Server gives the number of the error
                    // raised by the previous statement, or 0 when it succeeded.
                    case "@@ERROR": t.Add(g, () => "0"); break;
                    case "@@SPID": t.Add(g, () => "CONNECTION_ID()"); break;
                    // @@VERSION and @@SERVERNAME come from MariaDB's version and host name, not
                    // from SQL Server's build description and instance name.
                    case "@@VERSION": t.Add(g, () => "CONCAT('Microsoft SQL Server stand-in on MariaDB ', VERSION())"); break;
                    case "@@SERVERNAME": t.Add(g, () => "@@hostname"); break;
                }
            }

            public override void Visit(SelectScalarExpression s)
            {
                if (s.ColumnName == null || s.ColumnName.FirstTokenIndex > s.Expression.FirstTokenIndex) return;
                var alias = s.ColumnName.Identifier?.Value ?? s.ColumnName.ValueExpression?.ToString() ?? s.ColumnName.Value;
                t.Add(s, () => t.Emit(s.Expression) + " AS " + Q(alias));
            }

            public override void Visit(SelectSetVariable s) =>
                t.Add(s, () => s.Variable.Name + " := " + t.Emit(s.Expression));

            public override void Visit(UpdateSpecification u)
            {
                if (u.FromClause == null && u.TopRowFilter == null) return;
                if (u.TopRowFilter != null) t.Add(u.TopRowFilter, () => "");
                t.Add(u, () =>
                {
                    var target = t.Emit(u.Target).Trim();
                    var from = u.FromClause == null ? target : string.Join(", ", u.FromClause.TableReferences.Select(t.Emit));
                    if (u.FromClause != null && !(u.Target is NamedTableReference nt && u.FromClause.TableReferences.Any(r => Names(r, nt.SchemaObject.BaseIdentifier.Value))))
                        from = target + ", " + from;
                    // SET columns named alone belong to the target: qualified, as MariaDB's join update asks.
                    var sets = u.SetClauses.Select(sc => sc is AssignmentSetClause a && a.Column?.MultiPartIdentifier.Count == 1 && u.FromClause != null
                        ? target + "." + t.Emit(sc) : t.Emit(sc));
                    return "UPDATE " + from + " SET " + string.Join(", ", sets) +
                           (u.WhereClause != null ? " " + t.Emit(u.WhereClause) : "") +
                           (u.TopRowFilter != null ? " LIMIT " + t.Emit(u.TopRowFilter.Expression).Trim('(', ')', ' ') : "");
                });
            }

            static bool Names(TableReference r, string name)
            {
                switch (r)
                {
                    case NamedTableReference n: return string.Equals(n.Alias?.Value, name, StringComparison.OrdinalIgnoreCase)
                                                       || string.Equals(n.SchemaObject.BaseIdentifier.Value, name, StringComparison.OrdinalIgnoreCase);
                    case QualifiedJoin j: return Names(j.FirstTableReference, name) || Names(j.SecondTableReference, name);
                    case UnqualifiedJoin j: return Names(j.FirstTableReference, name) || Names(j.SecondTableReference, name);
                    default: return false;
                }
            }

            public override void Visit(DeleteSpecification d)
            {
                if (d.FromClause != null)
                    t.Add(d, () => "DELETE " + t.Emit(d.Target) + " " + t.Emit(d.FromClause) + (d.WhereClause != null ? " " + t.Emit(d.WhereClause) : ""));
                else if (t.FindBack(d.Target.FirstTokenIndex, TSqlTokenType.From) < d.FirstTokenIndex)
                    t.Add(d, () => "DELETE FROM " + t.Emit(d.Target.FirstTokenIndex, d.LastTokenIndex));
            }

            public override void Visit(SchemaObjectFunctionTableReference f)
            {
                var call = new FunctionCallRef
                {
                    Db = f.SchemaObject.DatabaseIdentifier?.Value, Name = f.SchemaObject.BaseIdentifier.Value,
                    Temp = "tvf_" + f.SchemaObject.BaseIdentifier.Value + "_" + t.Functions.Count
                };
                t.Functions.Add(call);
                t.Add(f, () =>
                {
                    call.Args = f.Parameters.Select(t.Emit).ToList();
                    return Q(call.Temp) + " AS " + Q(f.Alias?.Value ?? call.Name);
                });
            }

            public override void Visit(FullTextPredicate p)
            {
                // CONTAINS and FREETEXT become a plain substring match over the columns joined
                // with spaces, without the word breaking, AND/OR/NEAR operators, prefix terms or
                // inflection of SQL Server's full-text search. Quotes and asterisks are stripped
                // from the term, so '"data*"' matches any listed column that contains data
                // anywhere.
                t.Add(p, () =>
                {
                    IEnumerable<string> cols = p.Columns.Any(c => c.ColumnType == Microsoft.SqlServer.TransactSql.ScriptDom.ColumnType.Wildcard)
                        ? t.tables.Values.Distinct().SelectMany(x => t.session.TableColumns(x.db, x.table).Where(c => CharTypes.Contains(c.Value)).Select(c => Q(c.Key)))
                        : p.Columns.Select(t.Emit);
                    var term = "REPLACE(REPLACE(" + t.Emit(p.Value) + ", '\"', ''), '*', '')";
                    return "(CONCAT_WS(' ', " + string.Join(", ", cols.DefaultIfEmpty("NULL")) + ") LIKE CONCAT('%', " + term + ", '%'))";
                });
            }

            public override void Visit(BooleanComparisonExpression b) => t.DateLiteral(b.FirstExpression, b.SecondExpression);

            // LIKE with no ESCAPE: SQL Server takes a backslash in the pattern as itself, MariaDB's LIKE
            // escapes with it (even under NO_BACKSLASH_ESCAPES), so the pattern's backslashes are doubled.
            public override void Visit(LikePredicate p)
            {
                if (p.EscapeExpression == null)
                    t.Add(p.SecondExpression, () => "REPLACE(" + t.Emit(p.SecondExpression) + ", '\\', '\\\\')");
            }

            public override void Visit(BooleanTernaryExpression b)
            {
                t.DateLiteral(b.SecondExpression, t.IsDate(b.FirstExpression));
                t.DateLiteral(b.ThirdExpression, t.IsDate(b.FirstExpression));
            }

            public override void Visit(AssignmentSetClause a)
            {
                if (a.Column != null) t.DateLiteral(a.NewValue, t.IsDate(a.Column));
                if (a.Column != null) t.BitLiteral(a.NewValue, t.ColumnType(a.Column));
            }

            public override void Visit(InsertSpecification i)
            {
                if (!(i.InsertSource is ValuesInsertSource v) || !(i.Target is NamedTableReference nt)) return;
                var cols = i.Columns.Count > 0 ? i.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant()).ToList()
                    : t.session.TableColumns(nt.SchemaObject.DatabaseIdentifier?.Value, nt.SchemaObject.BaseIdentifier.Value).Keys.ToList();
                var types = t.session.TableColumns(nt.SchemaObject.DatabaseIdentifier?.Value, nt.SchemaObject.BaseIdentifier.Value);
                foreach (var row in v.RowValues)
                    for (int k = 0; k < row.ColumnValues.Count && k < cols.Count; k++)
                    {
                        t.DateLiteral(row.ColumnValues[k], types.TryGetValue(cols[k], out var ty) && DateTypes.Contains(ty));
                        t.BitLiteral(row.ColumnValues[k], ty);
                    }
            }
        }
    }
}
