''' <summary>
''' Shows a Crystal Reports report limited to the paper whose ID is typed in FilterOn.txtID, after
''' pointing the report's first data connection at the TimeTable database on the configured server.
''' </summary>
Public Class PaperValid
    Dim report2 As New CrystalReport2
    Private Sub PaperValidationtProformaRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CrystalReportViewer1.ReportSource = Nothing
        report2.DataSourceConnections.Item(0).SetConnection(My.Settings.TimeTableServer, "TimeTable", "appuser", "<password>")
        report2.RecordSelectionFormula = "{Papers.ID}=" & FilterOn.txtID.Text & ""
        CrystalReportViewer1.ReportSource = report2
        CrystalReportViewer1.RefreshReport()
        CrystalReportViewer1.Show()

    End Sub
End Class
