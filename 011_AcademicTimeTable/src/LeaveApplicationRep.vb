''' <summary>
''' Form that reports leave applications for one centre and date range. On load, the centre combo
''' box is filled from arr after CentreCodes runs. The display button first validates the centre
''' with CentreChecking. It then queries LeaveApps through mastersql and reads the result from
''' dsMaster. The Crystal report is bound only when rows exist; otherwise a message is shown.
''' Painting is handed to formback.
''' </summary>
Public Class LeaveApplicationRep
    ''' <summary>
    ''' One report instance serves every click, and its selection formula is replaced each time.
    ''' </summary>
    Dim Report1 As CrystalReport1 = New CrystalReport1
    Dim Str As String

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        Dim CheckCtr As Integer
        ' Only a result of 1 continues; any other value ends the click silently.
        CheckCtr = CentreChecking(cmbCC.Text)
        If CheckCtr = 1 Then
            If cmbCC.Text <> "" Then
                ' Dates are compared as yyyyMMdd text, so only leaves starting on or after DF and
                ' ending on or before DT match.
                Str = "Select * from LeaveApps where CentCode='" & Replace(cmbCC.Text, "'", "''") & "' and DatF >= '" & Format(DF.Value, "yyyyMMdd") & "' and DatT <= '" & Format(DT.Value, "yyyyMMdd") & "'"
                mastersql(Str, "BatchDetails")
                Me.CRViewer91.Visible = False
                Me.PBox1.Visible = True
                ' This count covers only the chosen date range, matching the selection formula.
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    Report1.Refresh()
                    Report1.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")

                    ' Repeats the SQL filter so the report prints the same rows that were counted.
                    Report1.RecordSelectionFormula = "{LeaveApps.CentCode} = '" & cmbCC.Text & "' AND {LeaveApps.DatF} >= #" + Format(DF.Value, "yyyy-MM-dd") + "# AND {LeaveApps.DatT} <= #" + Format(DT.Value, "yyyy-MM-dd") + "#"
                    Me.CRViewer91.ReportSource = Report1
                    Me.CRViewer91.RefreshReport()
                    Me.PBox1.Visible = False
                    Me.CRViewer91.Visible = True
                    Me.CRViewer91.Show()
                Else
                    Me.CRViewer91.Visible = False
                    Me.PBox1.Visible = False

                    MsgBox("Sorry, No Leave Applications is available for the above parameters")
                    Me.CRViewer91.Visible = False
                    cmbCC.Focus()
                End If
            Else
                Me.CRViewer91.Visible = False
                Me.PBox1.Visible = False
                MsgBox("Please check your centrecode")
            End If


        End If
    End Sub

    Private Sub LeaveApplicationRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        Dim LoopCtr As Integer
        CentreCodes()
        ' Adds every element of arr, which CentreCodes fills.
        For LoopCtr = 0 To UBound(arr)
            cmbCC.Items.Add(arr(LoopCtr))
        Next
        Me.CRViewer91.Visible = False
        Me.PBox1.Visible = False
    End Sub

    Private Sub LeaveApplicationRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
