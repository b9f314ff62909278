// Stand-in part of the Crystal Reports stand-in: what a report shows in place of its (absent)
// layout. The record selection formula is turned into a T-SQL WHERE clause with parameters; the
// tables it names are read through SqlClient with the connection the code set (each table joined to
// the first one before it that shares columns, on those columns); the rows, the formula field texts
// and the parameter values are the report's content, which the viewer shows, Export writes and
// PrintToPrinter prints.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal class ReportContent
    {
        public string Title;
        public readonly List<string> Header = new List<string>();
        public DataTable Rows;
        public string Error;
        public readonly List<ReportContent> Subreports = new List<ReportContent>();
    }

    internal static class ReportData
    {
        public static ReportContent Read(ReportDocument report)
        {
            var c = new ReportContent { Title = report.Title };
            foreach (var f in report.DataDefinition.FormulaFields.Items)
                c.Header.Add(f.Name + ": " + f.Text);
            foreach (var p in report.ParameterFields.Items)
                c.Header.Add(p.Name + ": " + string.Join(", ", p.CurrentValues.Items));
            try
            {
                // Unlike a real report, whose tables come from its layout, only the tables named
                // by fields in the selection formula are read; with an empty formula, or one
                // naming no field, no query runs and Rows stays null.
                var q = SelectionFormula.Translate(report.RecordSelectionFormula);
                if (q.Tables.Count > 0) c.Rows = Query(Connection(report), q);
            }
            catch (Exception ex)
            {
                c.Error = ex.Message;
            }
            foreach (var sub in report.Subreports.Items) c.Subreports.Add(Read(sub));
            return c;
        }

        /// <summary>The connection the code set on the report, or on the report it belongs to.</summary>
        private static ConnectionInfo Connection(ReportDocument report)
        {
            for (var r = report; r != null; r = r.Parent)
            {
                var ci = r.DataSourceConnections.Get(0);
                if (!string.IsNullOrEmpty(ci.Server)) return ci;
            }
            throw new InvalidOperationException("No database connection was set for this report.");
        }

        private static DataTable Query(ConnectionInfo ci, SelectionQuery q)
        {
            var cs = new SqlConnectionStringBuilder
            {
                DataSource = ci.Server, InitialCatalog = ci.Database ?? "",
                UserID = ci.User ?? "", Password = ci.Password ?? ""
            };
            using (var con = new SqlConnection(cs.ConnectionString))
            {
                con.Open();
                var where = new List<string>();
                var seen = new List<KeyValuePair<string, string>>();
                foreach (var t in q.Tables)
                {
                    // A table is linked to the first table before it that shares a column with it (a
                    // report's lookup tables each link to its main table, not to one another).
                    var cols = Columns(con, t);
                    // Tables are joined on the column names they share, not on links defined in a
                    // report layout. For example, with {Orders.x} before {Customers.y} and
                    // CustomerID in both, the WHERE gets [Orders].[CustomerID] =
                    // [Customers].[CustomerID]. A table that shares no column with an earlier one
                    // is cross-joined.
                    var link = seen.FirstOrDefault(s => cols.Contains(s.Value, StringComparer.OrdinalIgnoreCase)).Key;
                    foreach (var col in cols)
                    {
                        if (link != null && seen.Any(s => s.Key == link && string.Equals(s.Value, col, StringComparison.OrdinalIgnoreCase)))
                            where.Add(SelectionFormula.Name(link) + "." + SelectionFormula.Name(col) + " = " + SelectionFormula.Name(t) + "." + SelectionFormula.Name(col));
                        seen.Add(new KeyValuePair<string, string>(t, col));
                    }
                }
                if (q.Where != null) where.Add("(" + q.Where + ")");
                var sql = "SELECT * FROM " + string.Join(", ", q.Tables.Select(SelectionFormula.Name))
                          + (where.Count > 0 ? " WHERE " + string.Join(" AND ", where) : "");
                using (var cmd = new SqlCommand(sql, con))
                {
                    for (int i = 0; i < q.Values.Count; i++) cmd.Parameters.AddWithValue("@p" + i, q.Values[i]);
                    var table = new DataTable();
                    new SqlDataAdapter(cmd).Fill(table);
                    return table;
                }
            }
        }

        private static List<string> Columns(SqlConnection con, string table)
        {
            using (var cmd = new SqlCommand("SELECT * FROM " + SelectionFormula.Name(table) + " WHERE 1 = 0", con))
            using (var r = cmd.ExecuteReader())
                return Enumerable.Range(0, r.FieldCount).Select(r.GetName).ToList();
        }

        /// <summary>The content as lines of tab-separated text, headed by the title and header.</summary>
        public static IEnumerable<string> Lines(ReportContent c)
        {
            yield return c.Title;
            foreach (var h in c.Header) yield return h;
            if (c.Error != null) yield return c.Error;
            if (c.Rows != null)
            {
                yield return string.Join("\t", c.Rows.Columns.Cast<DataColumn>().Select(col => col.ColumnName));
                foreach (DataRow row in c.Rows.Rows)
                    yield return string.Join("\t", row.ItemArray.Select(Text));
            }
            foreach (var s in c.Subreports)
                foreach (var line in Lines(s)) yield return line;
        }

        private static string Text(object v) => v is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss") : Convert.ToString(v);

        public static void WriteText(ReportContent c, string file)
        {
            File.WriteAllLines(file, Lines(c));
        }

        public static void WritePdf(ReportContent c, string file)
        {
            using (var fs = new FileStream(file, FileMode.Create))
            {
                var doc = new iTextSharp.text.Document(iTextSharp.text.PageSize.A4.Rotate(), 20, 20, 20, 20);
                iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs);
                doc.Open();
                AddPdf(doc, c);
                doc.Close();
            }
        }

        private static void AddPdf(iTextSharp.text.Document doc, ReportContent c)
        {
            var font = iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 8);
            doc.Add(new iTextSharp.text.Paragraph(c.Title, iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA_BOLD, 12)));
            foreach (var h in c.Header) doc.Add(new iTextSharp.text.Paragraph(h, font));
            if (c.Error != null) doc.Add(new iTextSharp.text.Paragraph(c.Error, font));
            // The PDF is one plain table per report on landscape A4, not the report's layout; a
            // Rows with no columns adds no table.
            if (c.Rows != null && c.Rows.Columns.Count > 0)
            {
                var table = new iTextSharp.text.pdf.PdfPTable(c.Rows.Columns.Count) { WidthPercentage = 100 };
                foreach (DataColumn col in c.Rows.Columns) table.AddCell(new iTextSharp.text.Phrase(col.ColumnName, font));
                foreach (DataRow row in c.Rows.Rows)
                    foreach (var v in row.ItemArray) table.AddCell(new iTextSharp.text.Phrase(Text(v), font));
                doc.Add(table);
            }
            foreach (var s in c.Subreports) AddPdf(doc, s);
        }

        /// <summary>Prints the content's lines on the default printer; a machine with no printer
        /// installed has nothing to print to, and nothing is printed.</summary>
        public static void Print(ReportDocument report, int copies, bool collated)
        {
            if (PrinterSettings.InstalledPrinters.Count == 0) return;
            var lines = Lines(Read(report)).ToList();
            var m = report.PrintOptions.PageMargins;
            var doc = new PrintDocument();
            doc.PrinterSettings.Copies = (short)Math.Max(1, copies);
            doc.PrinterSettings.Collate = collated;
            if (m.leftMargin + m.topMargin + m.rightMargin + m.bottomMargin > 0)
                doc.DefaultPageSettings.Margins = new Margins(m.leftMargin * 100 / 1440, m.rightMargin * 100 / 1440, m.topMargin * 100 / 1440, m.bottomMargin * 100 / 1440);
            int next = 0;
            using (var font = new Font(FontFamily.GenericMonospace, 8))
            {
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, h = font.GetHeight(e.Graphics);
                    // Each page takes as many whole lines as fit between the margins, in a
                    // monospace font with tabs drawn as two spaces, instead of the report's
                    // formatted pages. The value of next carries over to the following PrintPage
                    // call.
                    while (next < lines.Count && y + h <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++].Replace("\t", "  "), font, Brushes.Black, e.MarginBounds.Left, y);
                        y += h;
                    }
                    e.HasMorePages = next < lines.Count;
                };
                doc.Print();
            }
        }
    }

    internal class SelectionQuery
    {
        public readonly List<string> Tables = new List<string>();
        public readonly List<object> Values = new List<object>();
        public string Where;
    }

    /// <summary>Turns the selection formula forms the parts write into T-SQL: fields {table.column},
    /// strings '...' and "...", numbers, dates #yyyy-MM-dd# and date (y, m, d), the comparisons
    /// = &lt;&gt; &lt; &gt; &lt;= &gt;=, like (with * and ?), startswith, in [...], and, or, not and
    /// parentheses. Literals become parameters @p0, @p1, ...</summary>
    internal class SelectionFormula
    {
        private readonly List<string> tokens = new List<string>();
        private readonly SelectionQuery q = new SelectionQuery();
        private int pos;

        public static SelectionQuery Translate(string formula)
        {
            var f = new SelectionFormula(formula ?? "");
            if (f.tokens.Count == 0) return f.q;
            f.q.Where = f.Or();
            if (f.pos < f.tokens.Count) throw f.Error();
            return f.q;
        }

        public static string Name(string name) => "[" + name.Replace("]", "]]") + "]";

        private SelectionFormula(string s)
        {
            int i = 0;
            while (i < s.Length)
            {
                char ch = s[i];
                if (char.IsWhiteSpace(ch)) { i++; continue; }
                int start = i;
                if (ch == '{') { i = s.IndexOf('}', i); if (i < 0) throw new FormatException("Unclosed field in formula: " + s); i++; }
                else if (ch == '\'' || ch == '"')
                {
                    i++;
                    while (true)
                    {
                        if (i >= s.Length) throw new FormatException("Unclosed string in formula: " + s);
                        if (s[i] == ch) { if (i + 1 < s.Length && s[i + 1] == ch) i += 2; else { i++; break; } }
                        else i++;
                    }
                }
                else if (ch == '#') { i = s.IndexOf('#', i + 1); if (i < 0) throw new FormatException("Unclosed date in formula: " + s); i++; }
                else if (char.IsDigit(ch)) { while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++; }
                else if (char.IsLetter(ch)) { while (i < s.Length && char.IsLetter(s[i])) i++; }
                else if ((ch == '<' || ch == '>') && i + 1 < s.Length && (s[i + 1] == '=' || (ch == '<' && s[i + 1] == '>'))) i += 2;
                else i++;
                tokens.Add(s.Substring(start, i - start));
            }
        }

        private string Peek => pos < tokens.Count ? tokens[pos] : "";
        private bool Is(string word) => string.Equals(Peek, word, StringComparison.OrdinalIgnoreCase);
        private FormatException Error() => new FormatException("Formula not understood at '" + Peek + "': " + string.Join(" ", tokens));

        private void Expect(string t) { if (!Is(t)) throw Error(); pos++; }

        private string Or()
        {
            var s = And();
            while (Is("or")) { pos++; s += " OR " + And(); }
            return s;
        }

        private string And()
        {
            var s = Not();
            while (Is("and")) { pos++; s += " AND " + Not(); }
            return s;
        }

        private string Not()
        {
            if (Is("not")) { pos++; return "NOT " + Not(); }
            return Comparison();
        }

        private string Comparison()
        {
            var left = Operand(out bool leftIsField);
            var op = Peek;
            switch (op.ToLowerInvariant())
            {
                case "=": case "<>": case "<": case ">": case "<=": case ">=":
                    pos++;
                    return left + " " + op + " " + Operand(out _);
                case "like":
                    pos++;
                    return left + " LIKE " + Param(Literal().ToString().Replace('*', '%').Replace('?', '_'));
                case "startswith":
                    pos++;
                    var prefix = Literal().ToString();
                    return "LEFT(" + left + ", " + prefix.Length + ") = " + Param(prefix);
                case "in":
                    pos++;
                    Expect("[");
                    var items = new List<string> { Param(Literal()) };
                    while (Is(",")) { pos++; items.Add(Param(Literal())); }
                    Expect("]");
                    return left + " IN (" + string.Join(", ", items) + ")";
                default:
                    return leftIsField ? left + " = 1" : left;
            }
        }

        private string Operand(out bool isField)
        {
            isField = false;
            var t = Peek;
            if (t.StartsWith("{"))
            {
                pos++;
                var parts = t.Trim('{', '}').Split('.');
                if (parts.Length < 2) throw Error();
                if (!q.Tables.Contains(parts[0], StringComparer.OrdinalIgnoreCase)) q.Tables.Add(parts[0]);
                isField = true;
                return Name(parts[0]) + "." + Name(parts[parts.Length - 1]);
            }
            if (t == "(")
            {
                pos++;
                var inner = Or();
                Expect(")");
                return "(" + inner + ")";
            }
            return Param(Literal());
        }

        private object Literal()
        {
            var t = Peek;
            if (t.Length == 0) throw Error();
            pos++;
            char c = t[0];
            if (c == '\'' || c == '"') return t.Substring(1, t.Length - 2).Replace(new string(c, 2), c.ToString());
            if (c == '#') return DateTime.Parse(t.Trim('#'), CultureInfo.InvariantCulture);
            if (char.IsDigit(c)) return decimal.Parse(t, CultureInfo.InvariantCulture);
            if (t.Equals("true", StringComparison.OrdinalIgnoreCase)) return true;
            if (t.Equals("false", StringComparison.OrdinalIgnoreCase)) return false;
            if (t.Equals("date", StringComparison.OrdinalIgnoreCase) || t.Equals("datetime", StringComparison.OrdinalIgnoreCase))
            {
                Expect("(");
                var n = new List<int>();
                while (char.IsDigit(Peek.FirstOrDefault())) { n.Add(int.Parse(Peek, CultureInfo.InvariantCulture)); pos++; if (Is(",")) pos++; }
                Expect(")");
                if (n.Count < 3) throw Error();
                while (n.Count < 6) n.Add(0);
                return new DateTime(n[0], n[1], n[2], n[3], n[4], n[5]);
            }
            pos--;
            throw Error();
        }

        private string Param(object value)
        {
            q.Values.Add(value);
            return "@p" + (q.Values.Count - 1);
        }
    }
}
