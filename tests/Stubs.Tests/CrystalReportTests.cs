using System.Data;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Windows.Forms;
using MySqlConnector;
using Xunit;

namespace Stubs.Tests
{
    public class CrystalReportTests
    {
        // The rows live in MariaDB; the report reads them through the SQL Server stand-in.
        private const string MariaDb = "Server=127.0.0.1;Port=3307;User ID=sa;Password=sa";

        private class AttendanceReport : ReportClass
        {
            public override string ResourceName { get => "AttendanceReport.rpt"; set { } }
        }

        [Fact]
        public void ViewerShowsTheRowsTheSelectionFormulaSelects()
        {
            using (var con = new MySqlConnection(MariaDb))
            {
                con.Open();
                new MySqlCommand(@"CREATE DATABASE IF NOT EXISTS stubs_tests;
                    CREATE OR REPLACE TABLE stubs_tests.attrep (Id int, Dates datetime, CentCode varchar(10), BatchCode varchar(10), StudentId varchar(10));
                    CREATE OR REPLACE TABLE stubs_tests.students (StudentId varchar(10), Name varchar(20));
                    INSERT INTO stubs_tests.attrep VALUES
                      (1, '2024-01-05', '12', 'B1', 'S10'), (2, '2024-01-06', 'X12Y', 'B2', 'S11'),
                      (3, '2024-02-01', '12', 'B1', 'S10'), (4, '2024-01-07', '13', 'B1', 'S10'),
                      (5, '2024-01-08', '12', 'B3', 'S10'), (6, '2024-01-09', '12', 'B1', 'S20');
                    INSERT INTO stubs_tests.students VALUES ('S10', 'Asha'), ('S11', 'Ravi'), ('S20', 'Mina');", con).ExecuteNonQuery();
            }
            var report = new AttendanceReport();
            report.Refresh();
            report.DataSourceConnections[0].SetConnection("127.0.0.1", "stubs_tests", "sa", "sa");
            report.RecordSelectionFormula = "({attrep.Dates} >= #2024-01-01# And {attrep.Dates} <= #2024-01-31#) AND " +
                "({attrep.CentCode}='12' or {attrep.CentCode} like '*12*') and {attrep.BatchCode} in [\"B1\",\"B2\"] " +
                "and {students.StudentId} startswith 'S1'";
            report.DataDefinition.FormulaFields["stat"].Text = "\"Provisional\"";

            var viewer = new CrystalReportViewer { ReportSource = report };

            Assert.Contains("stat: \"Provisional\"", viewer.Controls.OfType<Label>().Single().Text);
            var rows = (DataTable)viewer.Controls.OfType<DataGridView>().Single().DataSource;
            Assert.Equal(new[] { "1 Asha", "2 Ravi" },
                rows.Rows.Cast<DataRow>().Select(r => r["Id"] + " " + r["Name"]).OrderBy(s => s));
        }
    }
}
