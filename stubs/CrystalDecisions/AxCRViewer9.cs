// Stand-in for AxCRVIEWER9Lib, the wrapper of the Crystal 9 ActiveX viewer, of the Crystal Reports
// stand-in (see Engine.cs). It derives from the viewer control, not AxHost (Mono cannot show an
// AxHost), and keeps the OcxState and ISupportInitialize the designer code uses.
using System.ComponentModel;
using System.Windows.Forms;
using CrystalDecisions.Windows.Forms;

namespace AxCRVIEWER9Lib
{
    public class AxCRViewer9 : CrystalReportViewer, ISupportInitialize
    {
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        public bool EnableExportButton { get; set; }

        public void ViewReport() { RefreshReport(); }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
