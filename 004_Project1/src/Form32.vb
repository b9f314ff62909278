' Shows a report limited to student IDs that start with Form26's Text1 entry; loading only
' rescales the form, so the report is bound and shown only when rpt_stud runs.
Option Strict Off
Option Explicit On
Friend Class Form32
    Inherits System.Windows.Forms.Form

    Private Report As New studreport3

    Sub rpt_stud()
        Cursor.Current = Cursors.WaitCursor

        ' Quotes are doubled so an entry like O'B stays one quoted literal.
        Report.RecordSelectionFormula = "{newreport2.StudentID} startswith '" & Replace(UCase(Trim(Form26.Text1.Text)), "'", "''") & "'"
        CRViewer91.ReportSource = Report
        CRViewer91.Show()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Form32_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Change_Resolution(Me, True)
    End Sub

    Private Sub Form32_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Form1.formback(Me, e)

    End Sub
End Class
