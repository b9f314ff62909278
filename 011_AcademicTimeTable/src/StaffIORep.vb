' Shows a Crystal report filtered by centre code and date range. On load the centre combo is
' filled from arr after CentreCodes runs, and the viewer and picture box stay hidden. The two
' calendars copy their dates into the start and end text boxes. The Proceed click validates and
' parses those boxes, builds the report's selection formula from them, and binds the report to the
' viewer. Report23 is kept across clicks, so each run overwrites its connection and filter.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class StaffIORep

    Dim Report23 As New CrystalReport23


    Private Sub StaffIORep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        ' UBound gives the last index, so an array of n items adds n entries, indexes 0 through
        ' n-1.
        For i As Integer = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim exists As Integer
        ' Only a result of 1 lets the report run; any other value ends the click with the form
        ' unchanged.
        exists = CentreChecking(cmbCC.Text)
        If exists = 1 Then
            ' The text boxes are filled when a calendar value changes, or typed into.
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
                Dim sd, ed As Date
                If Not Date.TryParse(txtSD.Text, sd) Or Not Date.TryParse(txtED.Text, ed) Then
                    MsgBox("Please enter a valid Start Date and End Date")
                    Exit Sub
                End If
                CRViewer91.Visible = False
                ' PBox1 is visible only while the report is refreshed, then swapped for the
                ' viewer.
                PBox1.Visible = True
                Report23.Refresh()
                ' The host comes from application settings; the database name and login are fixed
                ' here.
                Report23.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "admuser", "<db-password>")

                ' The filter reads the dates shown in the text boxes, so a typed date is
                ' used. Single quotes are doubled to keep the centre code inside the formula's
                ' string literal, and a centre matches exactly or as a substring.
                Report23.RecordSelectionFormula = "({Attr4.Dates} >= #" & Format(sd, "yyyy-MM-dd") & "# And {Attr4.Dates} <= #" & Format(ed, "yyyy-MM-dd") & "#)" _
                                                    & " AND ({Attr4.CCentre}='" & Replace(cmbCC.Text, "'", "''") & "' or {Attr4.CCentre} like '*" & Replace(cmbCC.Text, "'", "''") & "*')"

                ' The filter above writes dates as yyyy-MM-dd, so the report gets year-month-day
                ' order whatever form the text boxes showed.
                CRViewer91.ReportSource = Report23
                CRViewer91.RefreshReport()
                PBox1.Visible = False
                CRViewer91.Visible = True
                CRViewer91.Show()
            Else
                CRViewer91.Visible = False
                PBox1.Visible = False
                MsgBox("Please enter CentreCode, Start Date and End Date")
            End If
        End If
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' dd-MMM-yyyy writes the month as a name; the Proceed click later reads this text back
        ' with Date.TryParse.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub StaffIORep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Background drawing is handed to formback on every repaint.
        formback(Me, e)
    End Sub

    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged

    End Sub
End Class
