' Shows the pergraph3 Crystal report in an embedded viewer, filtered by a chosen test type and
' either a student id or a batch code. On load it fills the test type list from the testtype table
' and the batch list from distinct batch codes, both read through the shared connection con1.
' Clicking Command3 points the report at eval.mdb in the application folder, builds a selection
' formula and views it. One report instance is kept in a field and reused for every click.
Option Strict Off
Option Explicit On
Friend Class Form40
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' Created once with the form; each click overwrites its connection and selection formula
	''' before showing it.
	''' </summary>
	Dim Report As New pergraph3
	
Private Sub Command2_Click()
Report.DataSourceConnections.Item(0).SetConnection(My.Application.Info.DirectoryPath & "\eval.mdb", "", "", "<db-password>")
' Doubling each apostrophe keeps typed values inside the quoted literals, so O'Neil is written as
' O''Neil.
Report.RecordSelectionFormula = "{pq2.testtype} startswith '" & Replace(Trim(tt.Text), "'", "''") & "' and {pq2.studentid} = '" & Replace(Trim(Text1.Text), "'", "''") & "'"
CRViewer91.ReportSource = Report
CRViewer91.EnableExportButton = True
CRViewer91.ViewReport()
System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
End Sub

Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
    Report.DataSourceConnections.Item(0).SetConnection(My.Application.Info.DirectoryPath & "\eval.mdb", "", "", "<db-password>")

    ' A student id takes priority; the batch code is used only when the trimmed student id is
    ' empty, so Text1 "  " with bc "B1" filters on batchcode = 'B1'.
    If Trim(Text1.Text) <> "" Then
        Report.RecordSelectionFormula = "{pq2.testtype} startswith '" & Replace(Trim(tt.Text), "'", "''") & "' and {pq2.studentid} = '" & Replace(Trim(Text1.Text), "'", "''") & "'"
    Else
        Report.RecordSelectionFormula = "{pq2.testtype} startswith '" & Replace(Trim(tt.Text), "'", "''") & "' and {pq2.batchcode} = '" & Replace(Trim(bc.Text), "'", "''") & "'"
    End If

    CRViewer91.ReportSource = Report
    CRViewer91.EnableExportButton = True
    CRViewer91.ViewReport()
    ' Restores the normal pointer once the viewer has been given the report.
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
End Sub

Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
	Me.Close()
End Sub

Private Sub Form40_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Form1.Change_Resolution(Me, True)
    Dim r As New ADOR.Recordset
    r.Open("Select * from testtype", con1, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
    Do Until r.EOF
        ' Null rows are skipped so the lists hold no empty entries; test types are trimmed, batch
        ' codes are added as read.
        If Not IsDBNull(r.Fields(0).Value) Then
            tt.Items.Add(Trim(r.Fields(0).Value))
        End If

        r.MoveNext()
    Loop
    r.Close()
    Dim r2 As New ADOR.Recordset
    r2.Open("Select distinct batchcode from batchassociation", con1, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
    Do Until r2.EOF
        If Not IsDBNull(r2.Fields(0).Value) Then
            bc.Items.Add(r2.Fields(0).Value)
        End If

        r2.MoveNext()
    Loop
    r2.Close()
End Sub

Private Sub Form40_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    Form1.formback(Me, e)
End Sub
End Class
