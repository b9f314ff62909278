using System;
using System.Data.SqlClient;
using System.IO;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using OfficeStandIn;
using Xunit;
using Excel = Microsoft.Office.Interop.Excel;
using VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support;

namespace Stubs.Tests
{
    public class OfficeTests
    {
        // An export as the screens write it (Cells(r, c) = value, SaveAs to an .xls path), then the sheet
        // read and changed through the Jet/Excel driver as the import screens do, and opened again.
        [Fact]
        public void ExportedSheetIsReadAndUpdatedThroughJet()
        {
            var path = Path.Combine(Path.GetTempPath(), "stubs-" + Guid.NewGuid().ToString("N") + ".xls");
            var app = new Excel.ApplicationClass();
            var book = app.Workbooks.Add();
            var sheet = (Excel.Worksheet)book.ActiveSheet;
            sheet.Cells[1, 1] = "studentid"; sheet.Cells[1, 2] = "passrecord";
            app.Cells[2, 1] = "S1"; app.Cells[2, 2] = 0;
            app.Cells[3, 1] = "S2"; app.Cells[3, 2] = 1;
            ((Excel.Range)app.Rows[1]).Font.Bold = true;
            sheet.Columns.AutoFit();
            book.SaveAs(path, AccessMode: Excel.XlSaveAsAccessMode.xlNoChange);
            try
            {
                using (var jet = JetDatabase.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + path + ";Extended Properties=\"Excel 8.0;HDR=Yes and IMEX=1\""))
                {
                    Assert.Equal("Sheet1$", jet.GetTables().Rows[0]["TABLE_NAME"]);
                    var cmd = jet.Connection.CreateCommand();
                    cmd.CommandText = jet.Translate("select top 1 studentid from [Sheet1$] where [passrecord]=1");
                    Assert.Equal("S2", cmd.ExecuteScalar());
                    cmd.CommandText = jet.Translate("update [Sheet1$] set passrecord=? where studentid=?");
                    foreach (var v in new object[] { 2, "S1" }) { var p = cmd.CreateParameter(); p.Value = v; cmd.Parameters.Add(p); }
                    Assert.Equal(1, cmd.ExecuteNonQuery());
                    jet.Save();
                }
                var reopened = (Excel.Worksheet)new Excel.Application().Workbooks.Open(Filename: path).ActiveSheet;
                Assert.Equal("S1", ((Excel.Range)reopened.Cells[2, 1]).Value);
                Assert.Equal(2.0, ((Excel.Range)reopened.Cells[2, 2]).Value);
            }
            finally { File.Delete(path); }
        }

        // 004 turns a date into text with "Medium Date" and reads its parts back with CDate; "dd/mm/yyyy"
        // means day/month/year in VB6, not minutes.
        [Fact]
        public void Vb6FormatKeepsVb6DateRules()
        {
            var d = new DateTime(2024, 3, 7, 10, 45, 0);
            Assert.Equal("07-Mar-24", VB6.Format(d, "Medium Date"));
            Assert.Equal(3, DateAndTime.Month(Conversions.ToDate(VB6.Format("2024-03-07", "Medium Date"))));
            Assert.Equal(d.ToString("dd/MM/yyyy"), VB6.Format(d, "dd/mm/yyyy"));
            Assert.Equal(d.ToString("HH:mm"), VB6.Format(d, "hh:mm"));
            Assert.Equal("", VB6.Format(DBNull.Value, "Medium Date"));
        }
    }
}
