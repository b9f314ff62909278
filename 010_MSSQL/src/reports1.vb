' The report window the seating screens (schedules1) show their Crystal reports in: its form is not
' in the checkout, so this is the plainest form holding its viewer.
Public Class reports1
    Inherits System.Windows.Forms.Form

    Friend CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = System.Windows.Forms.DockStyle.Fill}

    Public Sub New()
        Controls.Add(CrystalReportViewer1)
    End Sub
End Class
