' Lets a user pick a centre code and a date range, then shows a Crystal report of non-cancelled
' timetable entries for that centre. Load fills the centre list from arr, the calendars copy their
' dates into txtSD and txtED, and cmdProceed runs Datewise only after CentreChecking returns 1 and
' all three boxes hold text.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Public Class CentreHeadRep
  Dim Report2 As New CrystalReport2
  Private Sub CentreHeadRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call Change_Resolution(Me, True)
    Call CentreCodes()
    ' UBound gives the last index, so every element of arr from 0 up is added.
    For i = 0 To UBound(arr)
      cmbCC.Items.Add(arr(i))
    Next
    CRViewer91.Visible = False
    PBox1.Visible = False
  End Sub

  Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
    txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
  End Sub

  Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
    txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
  End Sub
  Sub Datewise()
    CRViewer91.Visible = False
    PBox1.Visible = True
    Report2.Refresh()
    Report2.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
    ' Dates are read from the calendars, not the text boxes, and both ends are inclusive; single
    ' quotes in the centre code are doubled so the * wildcards match it as a substring.
    Report2.RecordSelectionFormula = "({TimeTable.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {TimeTable.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#)" & _
    " AND ({TimeTable.IfCancelled}<>'Yes' AND {TimeTable.IfCancelled}<>'Y' AND {TimeTable.IfCancelled}<>'1') AND ({TimeTable.CentCode} like '*" & Replace(cmbCC.Text, "'", "''") & "*' and {StaffDetailsView.CCentre} like '*" & Replace(cmbCC.Text, "'", "''") & "*')"

    CRViewer91.ReportSource = Report2
    CRViewer91.RefreshReport()
    PBox1.Visible = False
    CRViewer91.Visible = True
    CRViewer91.Show()

  End Sub

  Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
    Dim c As Integer
    c = CentreChecking(cmbCC.Text)
    If c = 1 Then
      ' txtSD and txtED stay empty until their calendar value changes.
      If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
        Datewise()
      Else
        PBox1.Visible = False
        MsgBox("Please Check your CentreCode, Start Date and End Date")
      End If

    End If
  End Sub

    Private Sub CentreHeadRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
