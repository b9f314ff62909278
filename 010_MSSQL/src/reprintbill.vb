' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>Reprint of an enrolment's receipt: the enrolment, its date, its receipt numbers and the report viewer.</summary>
Public Class reprintbill
    Inherits System.Windows.Forms.Form

    Friend WithEvents Leno As New System.Windows.Forms.Label
    Friend WithEvents enroldate As New System.Windows.Forms.Label
    Friend WithEvents creceiptno As New System.Windows.Forms.ComboBox
    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Text = "Reprint Bill"
        Dim view As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        view.Controls.AddRange(New Control() {Leno, enroldate, creceiptno, CrystalReportViewer1})
        Controls.Add(view)
    End Sub
End Class
