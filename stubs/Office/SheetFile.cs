// Stand-in helper: reads and writes the workbook files that Excel and the Jet/ACE Excel driver
// would. Reading goes through ExcelDataReader (.xls, .xlsx, .csv); writing through ClosedXML
// (Open XML workbook, whatever the extension says) or plain CSV where the path ends in .csv.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using ClosedXML.Excel;
using ExcelDataReader;

namespace OfficeStandIn
{
    /// <summary>One sheet: its name and its rows of cell values (null for an empty cell).</summary>
    public sealed class SheetData
    {
        public string Name;
        public List<object[]> Rows = new List<object[]>();
        public SheetData(string name) { Name = name; }
    }

    public static class SheetFile
    {
        public static List<SheetData> Read(string path)
        {
            var sheets = new List<SheetData>();
            using (var stream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = IsCsv(path) ? ExcelReaderFactory.CreateCsvReader(stream) : ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    var sheet = new SheetData(string.IsNullOrEmpty(reader.Name) ? "Sheet" + (sheets.Count + 1) : reader.Name);
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        for (int i = 0; i < row.Length; i++) row[i] = reader.GetValue(i);
                        sheet.Rows.Add(row);
                    }
                    sheets.Add(sheet);
                } while (reader.NextResult());
            }
            return sheets;
        }

        public static void Write(string path, IList<SheetData> sheets)
        {
            var dir = Path.GetDirectoryName(Path.GetFullPath(path));
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            if (IsCsv(path))
            {
                var text = new StringBuilder();
                foreach (var row in sheets.Count > 0 ? sheets[0].Rows : new List<object[]>())
                    text.AppendLine(string.Join(",", row.Select(CsvField)));
                File.WriteAllText(path, text.ToString());
                return;
            }
            // The file is rebuilt from the sheet values alone, so formatting, formulas and
            // anything else the workbook held are lost, where Excel or the Jet driver would update
            // the existing workbook.
            using (var book = new XLWorkbook())
            {
                foreach (var sheet in sheets)
                {
                    var ws = book.AddWorksheet(sheet.Name);
                    for (int r = 0; r < sheet.Rows.Count; r++)
                        for (int c = 0; c < sheet.Rows[r].Length; c++)
                            SetCell(ws.Cell(r + 1, c + 1), sheet.Rows[r][c]);
                }
                if (sheets.Count == 0) book.AddWorksheet("Sheet1");
                using (var file = File.Create(path)) book.SaveAs(file);
            }
        }

        static void SetCell(IXLCell cell, object v)
        {
            if (v == null || v is DBNull) return;
            if (v is DateTime d) cell.Value = d;
            else if (v is bool b) cell.Value = b;
            else if (v is string s) cell.Value = s;
            else if (v is IConvertible && IsNumber(v)) cell.Value = Convert.ToDouble(v, CultureInfo.InvariantCulture);
            else cell.Value = Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        static bool IsNumber(object v)
        {
            switch (Type.GetTypeCode(v.GetType()))
            {
                case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16:
                case TypeCode.Int32: case TypeCode.UInt32: case TypeCode.Int64: case TypeCode.UInt64:
                case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                    return true;
            }
            return false;
        }

        static string CsvField(object v)
        {
            var s = v == null || v is DBNull ? "" : Convert.ToString(v, CultureInfo.InvariantCulture);
            return s.IndexOfAny(new[] { ',', '"', '\n', '\r' }) >= 0 ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
        }

        static bool IsCsv(string path) => string.Equals(Path.GetExtension(path), ".csv", StringComparison.OrdinalIgnoreCase);
    }
}
