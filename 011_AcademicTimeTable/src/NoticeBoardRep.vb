' Lets the user pick one or more centre codes and a date range, then shows a Crystal Report of
' timetable entries matching them. On load the centre combo is filled from arr after CentreCodes
' runs, and the viewer starts hidden. Changing either calendar or clicking the combo hides the
' viewer again, so a report from earlier inputs is not left on screen. cmdProceed validates the
' inputs and then calls Datewise, which builds the filter and shows the report.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Public Class NoticeBoardRep
    Dim Report11 As New CrystalReport11
    Dim cc1 As String
    Private Sub NoticeBoardRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        Call CentreCodes()
        For i = 0 To UBound(arr)

            Me.cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        lblComma.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
        PBox1.Visible = False
        CRViewer91.Visible = False
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
        PBox1.Visible = False
        CRViewer91.Visible = False
    End Sub

    Sub Datewise()
        PBox1.Visible = True
        cc1 = "{TimeTable.CentCode} LIKE "
        ' Apostrophes are doubled so a code cannot end the formula's string literal early. The
        ' text is then split on commas, so "AB, CD" yields "{TimeTable.CentCode} LIKE '*AB*' OR
        ' {TimeTable.CentCode} LIKE  '*CD*'".
        Dim splitword1() = Split(Replace(Trim(cmbCC.Text), "'", "''"), ",")
        If UBound(splitword1) = 0 Then
            cc1 = cc1 & "'*" & Trim(splitword1(0)) & "*'"
        Else
            For j = 0 To UBound(splitword1)
                If j = UBound(splitword1) Then
                    cc1 = cc1 & "'*" & Trim(splitword1(j)) & "*'"
                Else
                    cc1 = cc1 & "'*" & Trim(splitword1(j)) & "*' OR {TimeTable.CentCode} LIKE  "
                End If
            Next
        End If
        Report11.Refresh()
        Report11.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "admuser", "<password>")
        Report11.DataSourceConnections.Item(1).SetConnection(My.Settings.SqlServerHost, "Sovereign", "admuser", "<password>")
        ' The date bounds come from the calendars, not the text boxes, which is why cmdProceed
        ' copies parsed text into the calendars first. The whole combo text is also matched,
        ' exactly or as a substring, alongside the per-code terms. Cancelled rows and the three
        ' excluded descriptions are dropped.
        Report11.RecordSelectionFormula = "({TimeTable.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {TimeTable.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) AND {TimeTable.IfCancelled}<>'Yes' AND ((" & cc1 & ") or {TimeTable.CentCode}='" & Replace(cmbCC.Text, "'", "''") & "' or {TimeTable.CentCode} like '*" & Replace(cmbCC.Text, "'", "''") & "*') AND {TimeTable.Descriptions}<>'Invigilation' AND  {TimeTable.Descriptions}<>'No Class'  AND {TimeTable.Descriptions}<>'Weekly Off' "
        CRViewer91.ReportSource = Report11
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' ccheck stays 1 only while every code passes CentreChecking. After the first failure, the
        ' remaining codes are not checked.
        Dim ccheck As Integer = 1
        Dim splitword() = Split(cmbCC.Text, ",")
        For i = 0 To splitword.Length - 1
            If ccheck = 1 Then ccheck = CentreChecking(splitword(i))
        Next
        If (ccheck = 1) Then
            If ((txtSD.Text <> "") And (txtED.Text <> "") And (cmbCC.Text <> "")) Then
                ' Dates typed into the text boxes are taken, as FollowupRep3 does.
                Dim sd, ed As Date
                ' Text that does not parse leaves that calendar unchanged, so the report uses the
                ' calendar's current date.
                If Date.TryParse(txtSD.Text, sd) Then Calendar1.Value = sd
                If Date.TryParse(txtED.Text, ed) Then Calendar2.Value = ed
                Call Datewise()
            Else
                MsgBox("Please enter CentreCode(s), Start Date and End Date")
            End If
        End If
    End Sub

    Private Sub cmbCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        PBox1.Visible = False
        CRViewer91.Visible = False
    End Sub

    Private Sub cmbCC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.GotFocus
        lblComma.Visible = True
    End Sub

    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus
        lblComma.Visible = False
    End Sub
    Private Sub NoticeBoardRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
