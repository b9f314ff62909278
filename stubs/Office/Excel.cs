// Stand-in: Microsoft.Office.Interop.Excel, Excel automation (a host program that can't be had
// here). Only the members the code calls. A workbook keeps its sheets' cells in memory;
// SaveAs writes them to the file (OfficeStandIn.SheetFile), Workbooks.Open reads one back.
// Nothing is shown on screen: Visible is only kept.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using OfficeStandIn;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlSaveAsAccessMode { xlExclusive = 3, xlNoChange = 1, xlShared = 2 }

    [ProgId("Excel.Application")]
    public class Application
    {
        public Workbooks Workbooks { get; }
        public bool Visible { get; set; }
        public bool DisplayAlerts { get; set; } = true;
        public int SheetsInNewWorkbook { get; set; } = 1;

        public Application() { Workbooks = new Workbooks(this); }

        public Workbook ActiveWorkbook => Workbooks.Active;
        public object ActiveSheet => ActiveWorkbook?.ActiveSheet;
        Worksheet Sheet => ActiveWorkbook?.Active ?? Workbooks.Add().Active;
        public Range Cells => Sheet.Cells;
        public Range Rows => Sheet.Rows;
        public Range Columns => Sheet.Columns;
        /// <summary>
        /// Always A1 of the active sheet, while in Excel ActiveCell follows the selection.
        /// </summary>
        public Range ActiveCell => Sheet.Cells[1, 1] as Range;
        public Sheets Sheets => (ActiveWorkbook ?? Workbooks.Add()).Worksheets;
        public Sheets Worksheets => Sheets;
        public Range Range(object Cell1, object Cell2 = null) => Sheet.Range(Cell1, Cell2);
        /// <summary>
        /// Does nothing, unlike Excel, where Quit closes the application.
        /// </summary>
        public void Quit() { }
    }

    public class ApplicationClass : Application { }

    public class Workbooks : IEnumerable
    {
        readonly Application app;
        readonly List<Workbook> books = new List<Workbook>();
        internal Workbook Active;
        internal Workbooks(Application app) { this.app = app; }

        public Workbook Add(object Template = null)
        {
            var book = new Workbook(app);
            for (int i = 0; i < Math.Max(1, app.SheetsInNewWorkbook); i++) book.Worksheets.Add();
            book.Active = book.Worksheets.List[0];
            books.Add(book);
            return Active = book;
        }

        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null, object Format = null,
            object Password = null, object WriteResPassword = null, object IgnoreReadOnlyRecommended = null, object Origin = null,
            object Delimiter = null, object Editable = null, object Notify = null, object Converter = null,
            object AddToMru = null, object Local = null, object CorruptLoad = null)
        {
            var book = new Workbook(app) { FullName = Filename };
            foreach (var data in SheetFile.Read(Filename))
            {
                var sheet = book.Worksheets.Add();
                sheet.Name = data.Name;
                for (int r = 0; r < data.Rows.Count; r++)
                    for (int c = 0; c < data.Rows[r].Length; c++)
                        if (data.Rows[r][c] != null) sheet.Set(r + 1, c + 1, data.Rows[r][c]);
            }
            if (book.Worksheets.Count == 0) book.Worksheets.Add();
            book.Active = book.Worksheets.List[0];
            books.Add(book);
            return Active = book;
        }

        public int Count => books.Count;
        /// <summary>
        /// Only a 1-based number works here, and a workbook name gives a FormatException, while
        /// Excel also accepts a workbook name.
        /// </summary>
        public Workbook this[object Index] => books[Convert.ToInt32(Index) - 1];
        public void Close() { books.Clear(); Active = null; }
        public IEnumerator GetEnumerator() => books.GetEnumerator();
    }

    public class Workbook
    {
        public Application Application { get; }
        public Sheets Worksheets { get; }
        public Sheets Sheets => Worksheets;
        public string FullName { get; internal set; } = "";
        public string Name => Path.GetFileName(FullName);
        internal Worksheet Active;
        internal Workbook(Application app) { Application = app; Worksheets = new Sheets(this); }

        public object ActiveSheet => Active;

        /// <summary>
        /// Only Filename is used, and format, passwords and access mode are ignored.
        /// </summary>
        public void SaveAs(object Filename = null, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlNoChange,
            object ConflictResolution = null, object AddToMru = null, object TextCodepage = null, object TextVisualLayout = null, object Local = null)
        {
            FullName = Convert.ToString(Filename);
            Save();
        }

        public void Save() => SheetFile.Write(FullName, Worksheets.List.Select(s => s.ToData()).ToList());

        /// <summary>
        /// Saves only when SaveChanges is true and keeps the workbook in Workbooks, while Excel
        /// removes a closed workbook and asks about unsaved changes when SaveChanges is omitted.
        /// </summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            if (SaveChanges is bool save && save) { if (Filename != null) FullName = Convert.ToString(Filename); Save(); }
        }
    }

    public class Sheets : IEnumerable
    {
        readonly Workbook book;
        internal readonly List<Worksheet> List = new List<Worksheet>();
        internal Sheets(Workbook book) { this.book = book; }

        public int Count => List.Count;

        /// <summary>
        /// Appends at the end and ignores its arguments, while Excel by default inserts the new
        /// sheet before the active one and activates it.
        /// </summary>
        public Worksheet Add(object Before = null, object After = null, object Count = null, object Type = null)
        {
            var sheet = new Worksheet(book, "Sheet" + (List.Count + 1));
            List.Add(sheet);
            return sheet;
        }

        /// <summary>A sheet by its 1-based number or its name.</summary>
        public object this[object Index] =>
            Index is string name ? List.First(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
                                 : List[Convert.ToInt32(Index) - 1];

        public IEnumerator GetEnumerator() => List.GetEnumerator();
    }

    public class Worksheet
    {
        internal readonly SortedDictionary<(int Row, int Col), Cell> Data = new SortedDictionary<(int, int), Cell>();
        public Workbook Parent { get; }
        public string Name { get; set; }
        internal Worksheet(Workbook book, string name) { Parent = book; Name = name; }

        public Application Application => Parent.Application;
        public Range Cells => new Range(this, 1, 1, A1.Max, A1.Max, RangeKind.Cells);
        public Range Rows => new Range(this, 1, 1, A1.Max, A1.Max, RangeKind.Rows);
        public Range Columns => new Range(this, 1, 1, A1.Max, A1.Max, RangeKind.Columns);
        /// <summary>
        /// Always starts at A1, while Excel's UsedRange starts at the first used row and column.
        /// </summary>
        public Range UsedRange => Data.Count == 0 ? new Range(this, 1, 1, 1, 1, RangeKind.Cells)
            : new Range(this, 1, 1, Data.Keys.Max(k => k.Row), Data.Keys.Max(k => k.Col), RangeKind.Cells);

        /// <summary>Range("A1"), Range("A1:C3"), Range("1:1") or Range(cell1, cell2).</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            var a = Cell1 as Range ?? A1.Parse(this, Convert.ToString(Cell1));
            if (Cell2 == null) return a;
            var b = Cell2 as Range ?? A1.Parse(this, Convert.ToString(Cell2));
            return new Range(this, a.Row, a.Column, b.LastRow, b.LastColumn, RangeKind.Cells);
        }

        public void Activate() { Parent.Active = this; Parent.Application.Workbooks.Active = Parent; }
        public void Select(object Replace = null) => Activate();
        public void Delete() => Parent.Worksheets.List.Remove(this);

        public void SaveAs(string Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, object AddToMru = null, object TextCodepage = null,
            object TextVisualLayout = null, object Local = null) => Parent.SaveAs(Filename);

        internal object Get(int r, int c) => Data.TryGetValue((r, c), out var cell) ? cell.Value : null;
        internal void Set(int r, int c, object v)
        {
            if (!Data.TryGetValue((r, c), out var cell)) Data[(r, c)] = cell = new Cell();
            cell.Value = v is DBNull ? null : v;
        }

        internal SheetData ToData()
        {
            var data = new SheetData(Name);
            if (Data.Count == 0) return data;
            int rows = Data.Keys.Max(k => k.Row), cols = Data.Keys.Max(k => k.Col);
            for (int r = 1; r <= rows; r++)
            {
                var row = new object[cols];
                for (int c = 1; c <= cols; c++) row[c - 1] = Get(r, c);
                data.Rows.Add(row);
            }
            return data;
        }
    }

    internal sealed class Cell { public object Value; }

    public enum RangeKind { Cells, Rows, Columns }

    public class Font
    {
        public object Bold { get; set; } = false;
        public object Italic { get; set; } = false;
        public object Underline { get; set; }
        public object Size { get; set; } = 11;
        public object Name { get; set; } = "Calibri";
        public object FontStyle { get; set; } = "Regular";
        public object Color { get; set; }
        public object ColorIndex { get; set; }
    }

    /// <summary>A rectangle of cells of one sheet; Cells, Rows and Columns differ in what one index picks.</summary>
    public partial class Range : IEnumerable
    {
        readonly Worksheet sheet;
        readonly RangeKind kind;
        public int Row { get; }
        public int Column { get; }
        internal int LastRow { get; }
        internal int LastColumn { get; }

        internal Range(Worksheet sheet, int row, int col, int lastRow, int lastCol, RangeKind kind)
        {
            this.sheet = sheet; Row = row; Column = col; LastRow = lastRow; LastColumn = lastCol; this.kind = kind;
        }

        static Range Parse(Worksheet sheet, string a1) => A1.Parse(sheet, a1);
        const int Max = A1.Max;
    }

    internal static class A1
    {
        internal const int Max = 1048576;

        internal static Range Parse(Worksheet sheet, string a1)
        {
            var parts = a1.Replace("$", "").Split(':');
            // A string that is not an address matches nothing, so it yields the whole sheet where
            // Excel would throw.
            var m1 = Regex.Match(parts[0], @"^([A-Za-z]*)(\d*)$");
            var m2 = Regex.Match(parts.Length > 1 ? parts[1] : parts[0], @"^([A-Za-z]*)(\d*)$");
            int r1 = m1.Groups[2].Length > 0 ? int.Parse(m1.Groups[2].Value) : 1;
            int c1 = m1.Groups[1].Length > 0 ? ColumnNumber(m1.Groups[1].Value) : 1;
            int r2 = m2.Groups[2].Length > 0 ? int.Parse(m2.Groups[2].Value) : Max;
            int c2 = m2.Groups[1].Length > 0 ? ColumnNumber(m2.Groups[1].Value) : Max;
            return new Range(sheet, r1, c1, r2, c2, RangeKind.Cells);
        }

        static int ColumnNumber(string letters) =>
            letters.ToUpperInvariant().Aggregate(0, (n, ch) => n * 26 + (ch - 'A' + 1));
    }

    public partial class Range
    {

        public Worksheet Worksheet => sheet;
        public Application Application => sheet.Application;

        /// <summary>The default member: (row, column) relative to this range, or one index: the n-th row, column or cell.</summary>
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get => At(RowIndex, ColumnIndex);
            set
            {
                var target = At(RowIndex, ColumnIndex);
                if (value is Range r) value = r.Value;
                target.Value = value;
            }
        }

        Range At(object rowIndex, object columnIndex)
        {
            if (columnIndex != null && !(columnIndex is Missing))
            {
                int r = Row + Convert.ToInt32(rowIndex) - 1, c = Column + Convert.ToInt32(columnIndex) - 1;
                return new Range(sheet, r, c, r, c, RangeKind.Cells);
            }
            if (rowIndex is string a1) return kind == RangeKind.Rows && !Regex.IsMatch(a1, "[A-Za-z]") ? Parse(sheet, "A" + a1.Replace(":", ":XFD")) .AsRows()
                                                : kind == RangeKind.Columns ? Parse(sheet, a1.Contains(":") ? a1 : a1 + ":" + a1).AsColumns() : Parse(sheet, a1);
            int n = Convert.ToInt32(rowIndex);
            switch (kind)
            {
                case RangeKind.Rows: return new Range(sheet, Row + n - 1, Column, Row + n - 1, LastColumn, RangeKind.Rows);
                case RangeKind.Columns: return new Range(sheet, Row, Column + n - 1, LastRow, Column + n - 1, RangeKind.Columns);
                default:
                    int width = LastColumn - Column + 1;
                    int rr = Row + (n - 1) / width, cc = Column + (n - 1) % width;
                    return new Range(sheet, rr, cc, rr, cc, RangeKind.Cells);
            }
        }

        Range AsRows() => new Range(sheet, Row, 1, LastRow, Max, RangeKind.Rows);
        Range AsColumns() => new Range(sheet, 1, Column, Max, LastColumn, RangeKind.Columns);

        /// <summary>The first cell's value; set fills every cell of a bounded range (an unbounded one: its first cell).</summary>
        public object Value
        {
            // Excel returns a two-dimensional array when the range has more than one cell.
            get => sheet.Get(Row, Column);
            set
            {
                if (LastRow == Max || LastColumn == Max) { sheet.Set(Row, Column, value); return; }
                for (int r = Row; r <= LastRow; r++)
                    for (int c = Column; c <= LastColumn; c++) sheet.Set(r, c, value);
            }
        }
        public object Value2 { get => Value; set => Value = value; }
        /// <summary>
        /// Ignores NumberFormat, while Excel's Text is the value as formatted on screen.
        /// </summary>
        public object Text => Convert.ToString(Value);
        /// <summary>
        /// A formula is stored as a plain value and never calculated, unlike in Excel.
        /// </summary>
        public object Formula { get => Value; set => Value = value; }
        /// <summary>
        /// These are kept only on this Range object and never reach the cells or the saved file.
        /// </summary>
        public object NumberFormat { get; set; }
        public object HorizontalAlignment { get; set; }
        public object ColumnWidth { get; set; }
        public object WrapText { get; set; }

        /// <summary>
        /// Each Range object gets its own Font, so a font is neither shared between ranges over the
        /// same cells nor saved, while in Excel the font belongs to the cells.
        /// </summary>
        readonly Font font = new Font();
        public Font Font => font;
        public Range Cells => new Range(sheet, Row, Column, LastRow, LastColumn, RangeKind.Cells);
        public Range Rows => new Range(sheet, Row, Column, LastRow, LastColumn, RangeKind.Rows);
        public Range Columns => new Range(sheet, Row, Column, LastRow, LastColumn, RangeKind.Columns);
        public Range EntireRow => AsRows();
        public Range EntireColumn => AsColumns();
        public int Count => kind == RangeKind.Rows ? LastRow - Row + 1 : kind == RangeKind.Columns ? LastColumn - Column + 1
            : (LastRow - Row + 1) * (LastColumn - Column + 1);

        /// <summary>
        /// AutoFit and Merge change nothing here.
        /// </summary>
        public object AutoFit() => true;
        public object Select() { sheet.Activate(); return true; }
        public object Activate() => Select();
        public object Merge(object Across = null) => true;

        /// <summary>Clears the cells of this range (the stand-in does not shift the cells beyond it).</summary>
        public object Delete(object Shift = null)
        {
            foreach (var key in sheet.Data.Keys.Where(k => k.Row >= Row && k.Row <= LastRow && k.Col >= Column && k.Col <= LastColumn).ToList())
                sheet.Data.Remove(key);
            return true;
        }
        public object Clear() => Delete();

        /// <summary>Writes the rows of a recordset (anything that lists its rows: IListSource, DataTable, DataView) from this cell on.</summary>
        public int CopyFromRecordset(object Data, object MaxRows = null, object MaxColumns = null)
        {
            IList rows = Data is IListSource source ? source.GetList() : Data as IList ?? (Data as DataTable)?.DefaultView;
            if (rows == null) return 0;
            int max = MaxRows == null ? int.MaxValue : Convert.ToInt32(MaxRows), n = 0;
            foreach (var item in rows)
            {
                if (n >= max) break;
                var values = item is DataRowView v ? v.Row.ItemArray : item is DataRow dr ? dr.ItemArray : new[] { item };
                for (int c = 0; c < values.Length; c++) sheet.Set(Row + n, Column + c, values[c]);
                n++;
            }
            return n;
        }

        /// <summary>
        /// Stops at the sheet's last used row and column, while Excel enumerates every cell of the
        /// range, empty ones included.
        /// </summary>
        public IEnumerator GetEnumerator()
        {
            int lastRow = Math.Min(LastRow, sheet.Data.Count == 0 ? Row : Math.Max(Row, sheet.Data.Keys.Max(k => k.Row)));
            int lastCol = Math.Min(LastColumn, sheet.Data.Count == 0 ? Column : Math.Max(Column, sheet.Data.Keys.Max(k => k.Col)));
            for (int r = Row; r <= lastRow; r++)
                for (int c = Column; c <= lastCol; c++) yield return new Range(sheet, r, c, r, c, RangeKind.Cells);
        }
    }
}
