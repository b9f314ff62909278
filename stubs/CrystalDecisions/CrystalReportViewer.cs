// Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer, of the Crystal Reports
// stand-in (see Engine.cs): a UserControl showing the report's title, its formula field and
// parameter values, and its rows in a DataGridView (each subreport's below).
using System.ComponentModel;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        private object reportSource;

        public CrystalReportViewer()
        {
            AutoScroll = true;
        }

        /// <summary>The report shown; setting it shows the report's rows as read now.</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object ReportSource
        {
            get { return reportSource; }
            set { reportSource = value; RefreshReport(); }
        }

        public int ActiveViewIndex { get; set; } = -1;
        public bool DisplayGroupTree { get; set; } = true;
        public string SelectionFormula { get; set; } = "";
        public string ViewTimeSelectionFormula { get; set; } = "";

        public void RefreshReport()
        {
            SuspendLayout();
            while (Controls.Count > 0) Controls[0].Dispose();
            if (reportSource is ReportDocument report) Add(ReportData.Read(report));
            ResumeLayout();
        }

        public void PrintReport()
        {
            if (reportSource is ReportDocument report) report.PrintToPrinter(1, false, 0, 0);
        }

        /// <summary>Adds a report's title, header lines and rows, then its subreports, top down.</summary>
        private void Add(ReportContent c)
        {
            var lines = new System.Collections.Generic.List<string> { c.Title };
            lines.AddRange(c.Header);
            if (c.Error != null) lines.Add(c.Error);
            var label = new Label { Text = string.Join("\r\n", lines), AutoSize = true, Dock = DockStyle.Top };
            Controls.Add(label);
            label.BringToFront();
            if (c.Rows != null)
            {
                var grid = new DataGridView
                {
                    ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                    RowHeadersVisible = false, Dock = DockStyle.Top, DataSource = c.Rows,
                    Height = System.Math.Max(Height - label.PreferredHeight, 120)
                };
                Controls.Add(grid);
                grid.BringToFront();
            }
            foreach (var s in c.Subreports) Add(s);
        }
    }
}
