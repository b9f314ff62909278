''' <summary>
''' Shows a classroom load report for one centre over a date range in an embedded report viewer. On
''' load, the centre combo is filled from arr after CentreCodes runs. Calendar picks are copied into
''' the text boxes. Proceed then builds a selection formula and displays the report.
''' </summary>
Public Class ClassRoomLoadRep
    Dim Report31 As New CrystalReport31

    Private Sub ClassRoomLoadRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        Call CentreCodes()
        For i = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim Checker As Integer
        Checker = CentreChecking(cmbCC.Text)
        ' When CentreChecking returns anything but 1, the click does nothing and shows no message.
        If Checker = 1 Then
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then

                CRViewer91.Visible = False
                PBox1.Visible = True
                Report31.Refresh()
                Report31.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db_user>", "<db_password>")
                Report31.DataSourceConnections.Item(1).SetConnection(My.Settings.SqlServerHost, "Sovereign", "<db_user>", "<db_password>")
                ' Doubling apostrophes keeps a code such as O'K inside the formula's quoted
                ' literal as O''K.
                Dim CentreText As String = Replace(cmbCC.Text, "'", "''")
                ' Dates come from the calendars; the text boxes are only checked for being empty.
                ' Rows marked cancelled as Yes, Y or 1 are dropped, and a centre matches exactly
                ' or as a substring.
                Report31.RecordSelectionFormula = "({TimeTable.Dates} >= #" + Format(Calendar1.Value, "yyyy-MM-dd") + "# And {TimeTable.Dates} <= #" + Format(Calendar2.Value, "yyyy-MM-dd") + "#) AND ({TimeTable.IfCancelled}<>'Yes' AND {TimeTable.IfCancelled}<>'Y' AND {TimeTable.IfCancelled}<>'1') AND ({TimeTable.CentCode}='" & CentreText & "' or {TimeTable.CentCode} like '*" & CentreText & "*')"
                CRViewer91.ReportSource = Report31
                CRViewer91.RefreshReport()
                PBox1.Visible = False
                CRViewer91.Visible = True
                CRViewer91.Show()

            Else
                PBox1.Visible = False
                MsgBox("Please check your CentreCode, Start Date and End Date")
            End If
        End If
    End Sub
    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub
    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")

    End Sub

    Private Sub ClassRoomLoadRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
