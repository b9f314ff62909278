''' <summary>
''' Shows an absentee report for a date range and a single code that may be either a batch code or
''' an enrollment number. Picking dates in the calendars fills the date boxes. Proceed checks that
''' all three boxes are filled. Datewise then connects the report, builds its filter and binds it to
''' the viewer, with PBox1 shown while this runs.
''' </summary>
Public Class AbsenteeRepPTM
    Dim Report38 As New CrystalReport38

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Public Sub Datewise()
        CRViewer91.Visible = False
        PBox1.Visible = True
        Report38.Refresh()
        Report38.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<DB_USER>", "<DB_PASSWORD>")
        ' Doubling single quotes stops a quote in the code from ending the quoted literal in the
        ' formula.
        Dim code As String = Replace(txtBC.Text, "'", "''")
        ' Dates come from the calendars, not the text boxes, and both ends are inclusive; a code
        ' of B1 matches rows whose BatchCode or EnrollNo equals B1.
        Report38.RecordSelectionFormula = "{AbsentView1.Dates} >= #" + Format(Calendar1.Value, "yyyy-MM-dd") + "# And {AbsentView1.Dates} <= #" + Format(Calendar2.Value, "yyyy-MM-dd") + "# AND ({AbsentView1.BatchCode}='" + code + "' OR {AbsentView1.EnrollNo}='" + code + "')"
        CRViewer91.ReportSource = Report38
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' Hiding both first means an earlier report is not left on screen when validation fails.
        CRViewer91.Visible = False
        PBox1.Visible = False
        ' The date boxes stay empty until a calendar value changes, so both dates must be picked.
        If txtSD.Text <> "" And txtED.Text <> "" And txtBC.Text <> "" Then
            Datewise()
        Else
            MsgBox("Please check BatchCode/EnrollmentNo, Start Date and End Date")
        End If
    End Sub

    Private Sub AbsenteeRepPTM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub AbsenteeRepPTM_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
