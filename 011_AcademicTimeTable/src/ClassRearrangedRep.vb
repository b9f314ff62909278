''' <summary>
''' Form that shows a Crystal report of rearranged timetable entries for a chosen centre code and
''' date range. On load it runs CentreCodes and fills the centre combo from arr. On Display it
''' continues only when CentreChecking returns 1. It then queries TimeTableReArr through mastersql
''' and binds report4 to the viewer only when dsMaster's first table has rows; the picture box is
''' shown while the report loads.
''' </summary>
Public Class ClassRearrangedRep
    Dim report4 As New CrystalReport4
    Dim Str As String
    Private Sub cmdDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        Dim result As Integer
        ' Only a result of 1 continues; any other value ends the handler with no message.
        result = CentreChecking(cmbCC.Text)
        If result = 1 Then
            If cmbCC.Text <> "" Then
                Str = "Select * from TimeTableReArr where CentCode='" & cmbCC.Text.Replace("'", "''") & "'"
                mastersql(Str, "BatchDetails")
                CRViewer91.Visible = False
                PBox1.Visible = True
                ' This row check filters on centre code alone, while the DF and DT date range is
                ' applied only by the report's selection formula, so a report can still come out
                ' empty.
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    report4.Refresh()
                    report4.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
                    ' Both bounds are inclusive, so setting both pickers to the same day selects
                    ' just that day's rows.
                    report4.RecordSelectionFormula = "{TimeTableReArr.CentCode} = '" & cmbCC.Text & "' AND {TimeTableReArr.Dates} >= #" & Format(DF.Value, "yyyy-MM-dd") & "# AND {TimeTableReArr.Dates} <= #" & Format(DT.Value, "yyyy-MM-dd") & "#"
                    CRViewer91.ReportSource = report4
                    CRViewer91.RefreshReport()
                    PBox1.Visible = False
                    CRViewer91.Visible = True
                    CRViewer91.Show()
                Else
                    CRViewer91.Visible = False
                    PBox1.Visible = False
                    MsgBox("Sorry, No ReArranged Class schedule is available for the above parameters")
                    CRViewer91.Visible = False
                    cmbCC.Focus()
                End If
            Else
                CRViewer91.Visible = False
                PBox1.Visible = False
                MsgBox("Please check your centrecode")
            End If
        End If
    End Sub

    Private Sub ClassRearrangedRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        ' UBound gives the last index, so every element of arr from 0 upward is added.
        For i As Integer = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub ClassRearrangedRep_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

End Class
