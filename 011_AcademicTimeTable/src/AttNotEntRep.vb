' Shows a Crystal report filtered by centre code and date range. On load the centre combo box is
' filled from arr after CentreCodes runs, and the viewer is hidden. The calendars copy their dates
' into text boxes, which Proceed only checks for being non-empty, while the filter reads the
' calendar values. Proceed acts only when CentreChecking returns 1.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class AttNotEntRep
    ''' <summary>
    ''' One report instance serves the form, so each Proceed click reconfigures and refreshes the
    ''' same object.
    ''' </summary>
    Dim report27 As New CrystalReport27
    Private Sub AttNotEntRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        Dim first As Int32 = 0, Count As Int32
        For Count = first To UBound(arr)
            cmbCC.Items.Add(arr(Count))
        Next
        Me.CRViewer91.Visible = False
        Me.PBox1.Visible = False
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim lnvar5 As Int32
        lnvar5 = CentreChecking(cmbCC.Text)
        ' Any other result ends the click silently.
        If lnvar5 = 1 Then
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
                Me.PBox1.Visible = True
                report27.Refresh()
                report27.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "report_user", "<password>")
                ' Doubling single quotes keeps a code such as O'X from ending the formula's string
                ' literal early.
                Dim centre As String = Replace(cmbCC.Text, "'", "''")
                ' Both dates are inclusive, and centre "AB" matches "AB" exactly or any code
                ' containing it, such as "XAB1".
                report27.RecordSelectionFormula = "({AttNotEnt.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {AttNotEnt.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) AND ({AttNotEnt.CentCode}='" & centre & "' or {AttNotEnt.CentCode} like '*" & centre & "*')"
                CRViewer91.ReportSource = report27
                Me.CRViewer91.RefreshReport()
                Me.PBox1.Visible = False
                Me.CRViewer91.Visible = True
                Me.CRViewer91.Show()
            Else
                Me.PBox1.Visible = False
                MsgBox("Please enter CentreCode(s), Start Date and End Date")
            End If
        End If
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub AttNotEntRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
