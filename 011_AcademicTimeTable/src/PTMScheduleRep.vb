' Shows a Crystal report of FPTM records for one centre code and a date range. Loading fills the
' centre combo box from arr and hides the viewer. The two calendars copy their dates into the text
' boxes. Proceed checks the centre with CentreChecking, then sets the report's connection and
' selection formula and shows it in the viewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Public Class PTMScheduleRep

    'Instantiate the report otherwise RecordSelection will give TypeError at run time
    Dim Report20 As New CrystalReport20

    Private Sub PTMScheduleRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainModule.Change_Resolution(Me, True)
        Call CentreCodes()
        Dim StringCounter As Integer

        ' UBound gives the last index, so every element of arr from index 0 onward is added.
        For StringCounter = 0 To UBound(arr)
            cmbCC.Items.Add(arr(StringCounter))
        Next

        CRViewer91.Visible = False
        PBox1.Visible = False

    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim mn As Integer
        ' Any result other than 1 leaves the form unchanged and shows no message.
        mn = CentreChecking(cmbCC.Text)
        If mn = 1 Then
            ' The text boxes only show that a date was picked, because the formula below reads
            ' Calendar1 and Calendar2 directly.
            If (txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "") Then
                CRViewer91.Visible = False
                PBox1.Visible = True

                Report20.Refresh()

                Report20.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
                ' Single quotes in the centre code are doubled so the code stays inside its
                ' literal. For example, "AB" selects codes equal to AB or containing AB, with both
                ' dates inclusive.
                Report20.RecordSelectionFormula = "{FPTM.MeetDat} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {FPTM.MeetDat} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "# AND ({FPTM.CentCode}='" & Replace(cmbCC.Text, "'", "''") & "' or {FPTM.CentCode} like '*" & Replace(cmbCC.Text, "'", "''") & "*')"
                CRViewer91.ReportSource = Report20
                CRViewer91.RefreshReport()
                PBox1.Visible = False

                CRViewer91.Visible = True
                CRViewer91.Show()
            Else
                CRViewer91.Visible = False
                PBox1.Visible = False
                MsgBox("Please enter your CentreCode, Start Date and End Date.")
            End If
        End If
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        Me.txtSD.Text = Format(Me.Calendar1.Value, "dd-MMM-yyyy")
    End Sub


    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        Me.txtED.Text = Format(Me.Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub PTMScheduleRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)

    End Sub

End Class
