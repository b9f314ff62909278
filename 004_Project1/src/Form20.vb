' Shows a report in a viewer as soon as the form loads, after Form1 rescales the form; painting is
' handed to Form1.formback.
Option Strict Off
Option Explicit On
Friend Class Form20
	Inherits System.Windows.Forms.Form
	
	Private Report As New QPREPORT
	
	Private Sub Form20_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Form1.Change_Resolution(Me, True)
		' The wait cursor covers binding the report and is restored afterwards.
		Cursor.Current = Cursors.WaitCursor
		CRViewer91.ReportSource = Report
		CRViewer91.Show()
		Cursor.Current = Cursors.Default
	End Sub
	
	Private Sub Form20_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Form1.formback(Me, e)
	End Sub
End Class
