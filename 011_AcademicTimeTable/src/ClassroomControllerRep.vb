Imports System.Data.SqlClient
Public Class ClassRoomControllerRep
    Dim Report5 As New CrystalReport5
    Private Sub ClassRoomControllerRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Change_Resolution(Me, True)
        Call CentreCodes() ' This is a function to fill the Centre Codes into the combobox
        ' Copies each entry of arr, from index 0 to its upper bound, into the centre code combo
        ' box; arr is expected to be filled by the CentreCodes call just above.
        For c As Integer = 0 To UBound(arr)
            cmbCC.Items.Add(arr(c))
        Next
        ' The viewer and the picture box stay hidden until a report is run.
        CRViewer91.Visible = False
        PBox1.Visible = False

    End Sub
    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The text box only shows the chosen date; the report filter reads Calendar1.Value
        ' directly, and cmdProceed checks only that this text is not empty.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")

    End Sub
    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub
    Public Sub Datewise()

        ' Function to display the Timetable Data Date-Wise

        PBox1.Visible = True
        Report5.Refresh()
        ' The report's first two data sources are bound by position, index 0 to the TimeTable
        ' database and index 1 to Sovereign, so the report must keep them in that order.
        Report5.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
        Report5.DataSourceConnections.Item(1).SetConnection(My.Settings.SqlServerHost, "Sovereign", "<db-user>", "<db-password>")
        ' Selects rows whose date is between the two calendar dates, both ends included, and drops
        ' rows whose IfCancelled is 'Yes', 'Y' or '1'. A centre matches exactly or as a substring
        ' through like '*text*', so "A1" also matches "XA12". Single quotes are doubled so that
        ' the combo text stays inside the formula's string literal.
        Report5.RecordSelectionFormula = "({TimeTable.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {TimeTable.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) AND ({TimeTable.IfCancelled}<>'Yes' AND {TimeTable.IfCancelled}<>'Y' AND {TimeTable.IfCancelled}<>'1') AND ({TimeTable.CentCode}='" & cmbCC.Text.Replace("'", "''") & "' or {TimeTable.CentCode} like '*" & cmbCC.Text.Replace("'", "''") & "*')"
        CRViewer91.ReportSource = Report5
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' Function to proceed
        Dim CCF As Integer
        CCF = CentreChecking(cmbCC.Text) ' Checking for the CentreCode validity
        ' Any value other than 1 ends the click silently, with no message.
        If CCF = 1 Then
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
                Datewise() ' Date-Wise calling function
            Else
                PBox1.Visible = False
                MsgBox("Please Check your CentreCode, Start Date and End Date", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    Private Sub ClassRoomControllerRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub

   
End Class
