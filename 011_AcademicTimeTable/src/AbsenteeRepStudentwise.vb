''' <summary>
''' Shows a Crystal report of absences for one batch code or enrollment number between two picked
''' dates. Each calendar copies its date into a text box. cmdProceed checks that those boxes and the
''' code box are filled, then Datewise connects the report, sets its record filter and loads it into
''' the viewer, which stays hidden until then.
''' </summary>
Public Class AbsenteeRepStudentwise
    Dim Report14 As New CrystalReport14

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Sub Datewise()
        CRViewer91.Visible = False
        PBox1.Visible = True
        Report14.Refresh()
        Report14.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "DB_USER", "DB_PASSWORD")
        ' The same text is matched against both BatchCode and EnrollNo, so one box serves either
        ' search. Single quotes are doubled so the value stays inside the formula string. The date
        ' bounds come from the calendars, not the text boxes.
        Report14.RecordSelectionFormula = "{AbsentView1.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {AbsentView1.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "# AND ({AbsentView1.BatchCode}='" & txtBC.Text.Replace("'", "''") & "' OR {AbsentView1.EnrollNo}='" & txtBC.Text.Replace("'", "''") & "')"
        CRViewer91.ReportSource = Report14
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        CRViewer91.Visible = False
        PBox1.Visible = False
        If txtSD.Text <> "" And txtED.Text <> "" And txtBC.Text <> "" Then
            Datewise()
        Else
            MsgBox("Please check BatchCode/EnrollmentNo, Start Date and End Date")
        End If
    End Sub

    Private Sub AbsenteeRepStudentwise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub AbsenteeRepStudentwise_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
