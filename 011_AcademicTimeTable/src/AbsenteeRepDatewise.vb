' Shows a Crystal Reports absentee report for a date range, limited to the batches of a chosen
' centre code. On load, the centre combo box is filled from arr. The two calendars copy their
' dates into text boxes. Proceed checks the centre and both date boxes, then calls Datewise.
' Datewise loads that centre's batch codes into a hidden combo box and builds a selection formula
' from them. It then binds the shared Report3 instance to the viewer.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class AbsenteeRepDatewise
    Dim Report3 As New CrystalReport3
    Dim BatchStr As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub AbsenteeRepDatewise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()

        Dim i As Integer

        ' UBound gives the last index of arr, so every element is added in array order.
        For i = 0 To UBound(arr) Step 1
            cmbCC.Items.Add(arr(i))
        Next

        ' The viewer, the picture box and the hidden batch list start hidden; Datewise switches
        ' the viewer and picture box on and off.
        CRViewer91.Visible = False
        PBox1.Visible = False
        cmbBCHide.Visible = False

    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The text only mirrors the picker for the emptiness check in cmdProceed_Click; the report
        ' formula reads Calendar1.Value directly.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Public Sub Datewise()
        Dim RecordSelectionForm As String = ""
        Dim i, j As Integer


        If cmbCC.Text <> "" Then
            ' Single quotes are doubled so the centre code stays inside the SQL string literal.
            BatchStr = "Select distinct batchcode from batchdetails where CentCode='" & cmbCC.Text.Replace("'", "''") & "'"
            mastersql(BatchStr, "batchdetails")
            ' Clearing first keeps batches from an earlier run out of the new formula.
            cmbBCHide.Items.Clear()
            If dsMaster.Tables(0).Rows.Count > 0 Then
                CRViewer91.Visible = False
                PBox1.Visible = True
                For j = 0 To dsMaster.Tables(0).Rows.Count - 1 Step 1
                    cmbBCHide.Items.Add(dsMaster.Tables(0).Rows(j).Item(0))
                Next
            Else
                CRViewer91.Visible = False
                PBox1.Visible = False
                MsgBox("Sorry, No Batches are found in BatchDetails for your centrecode:" & cmbCC.Text)
                Exit Sub
            End If
            ' For batches A and B this yields "{AbsentView1.BatchCode}='A' OR
            ' {AbsentView1.BatchCode}='B'"; only the last item gets no trailing OR.
            For i = 0 To cmbBCHide.Items.Count - 1
                If i = cmbBCHide.Items.Count - 1 Then
                    RecordSelectionForm = RecordSelectionForm & "{AbsentView1.BatchCode}='" & cmbBCHide.Items(i) & "'"
                Else
                    RecordSelectionForm = RecordSelectionForm & "{AbsentView1.BatchCode}='" & cmbBCHide.Items(i) & "'" & " OR "
                End If
            Next
            Report3.Refresh()

            Report3.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "admuser", "<database-password>")

            ' Both date bounds are inclusive, and the batch OR-group is parenthesised so the date
            ' limits apply to every batch.
            Report3.RecordSelectionFormula = "{AbsentView1.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {AbsentView1.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "# AND (" & RecordSelectionForm & ")"
            CRViewer91.ReportSource = Report3
            CRViewer91.RefreshReport()

            PBox1.Visible = False
            CRViewer91.Visible = True
            CRViewer91.Show()
        End If
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        CRViewer91.Visible = False
        PBox1.Visible = False
        Dim cntappend As Integer
        ' Only a result of 1 continues; any other value ends the click without a message here.
        cntappend = CentreChecking(cmbCC.Text)
        If cntappend = 1 Then
            If (txtSD.Text <> "" And txtED.Text <> "") Then
                Datewise()


            Else
                MsgBox("Please enter  Start Date and End Date")
            End If
        End If
    End Sub

    Private Sub AbsenteeRepDatewise_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Drawing the form background is handed to formback on every Paint event.
        formback(Me, e)
    End Sub
End Class
