// Stand-in for CRAXDRT, the Crystal 9 report designer component (COM), of the Crystal Reports
// stand-in (see Engine.cs): CreateObject("CrystalRuntime.Application.9") makes an Application
// whose OpenReport gives a Report, which the viewer shows like any other report.
using System.IO;
using System.Runtime.InteropServices;
using CrystalDecisions.CrystalReports.Engine;

namespace CRAXDRT
{
    [ComVisible(true), ProgId("CrystalRuntime.Application.9")]
    public class Application
    {
        public Report OpenReport(string path)
        {
            return new Report { path = path };
        }
    }

    public class Report : ReportDocument
    {
        internal string path;

        /// <summary>No data is saved with a report here: the rows are always read afresh.</summary>
        public void DiscardSavedData() { }

        /// <summary>Printing uses the default printer; there is no setup to keep.</summary>
        public void PrinterSetup(int hWnd) { }

        internal override string Title =>
            string.IsNullOrEmpty(path) ? base.Title : Path.GetFileNameWithoutExtension(path.Replace('\\', '/'));
    }

    public class Section { }
}
