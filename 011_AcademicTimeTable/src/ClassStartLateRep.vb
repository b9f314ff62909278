Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Shows a Crystal Report of TimeTable rows for one centre code between the dates in DF and DT. On
''' load, CentreCodes runs before arr is copied into the combo, and the viewer and PBox1 start
''' hidden. On display, a SQL query first counts the matching rows, and Report6 is bound and
''' filtered only when some exist, so an empty range shows a message instead.
''' </summary>
Public Class ClassStartLateRep
    ''' <summary>
    ''' One report instance serves every click; its connection and selection formula are set again
    ''' each time.
    ''' </summary>
    Dim Report6 As New CrystalReport6
    Dim Str As String
    Private Sub ClassStartLateRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        For i As Integer = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        If cmbCC.Text <> "" Then
            ' Quotes in the centre code are doubled to stay inside the SQL literal; both date
            ' bounds are inclusive, so the same day in DF and DT selects that day.
            Str = "Select * from TimeTable where CentCode='" & cmbCC.Text.Replace("'", "''") & "' and Dates>='" & Format(DF.Value, "yyyy-MM-dd") _
                  & "' AND Dates<='" & Format(DT.Value, "yyyy-MM-dd") & "'"
            Mastersql(Str, "TimeTable")
            CRViewer91.Visible = False
            PBox1.Visible = True
            ' Reads the rows that Mastersql just loaded for this query.
            If dsMaster.Tables(0).Rows.Count > 0 Then
                Report6.Refresh()
                Report6.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<DB_USER>", "<DB_PASSWORD>")
                ' Repeats the SQL filter in Crystal syntax, with dates in # literals, so the
                ' report shows the rows that were counted.
                Report6.RecordSelectionFormula = "{TimeTable.CentCode} = '" & cmbCC.Text & "' AND {TimeTable.Dates} >= #" & Format(DF.Value, "yyyy-MM-dd") & "# AND {TimeTable.Dates} <= #" & Format(DT.Value, "yyyy-MM-dd") & "#"
                CRViewer91.ReportSource = Report6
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
    End Sub

    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged
    End Sub

    Private Sub ClassStartLateRep_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
