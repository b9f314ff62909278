' Builds a per-question answer report for every student in a batch who has marks on a question
' paper, then shows it in a Crystal Reports viewer. Command1_Click clears the newreport2 staging
' table and walks each matching student. For every question it compares the correct answer, the
' student's response and the mark, and appends one staging row. The report is then filtered by
' paper and batch prefix. The two helpers escape SQL literals and close whichever recordsets are
' open on the many early exits.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Friend Class Form35
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Created once per form and reused on every click; each run resets its connection and
    ''' selection formula.
    ''' </summary>
    Dim Report As New NewBatch
	
	''' <summary>
	''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. O'Neil becomes
	''' O''Neil; appending "" turns Nothing into an empty string.
	''' </summary>
	Private Function SqlText(ByVal value As Object) As String
		Return Replace(value & "", "'", "''")
	End Function
	
	''' <summary>
	''' Skips sets that are Nothing or already closed, so callers can pass every variable even
	''' before it has been assigned.
	''' </summary>
	Private Sub CloseRecordsets(ByVal ParamArray sets() As ADOR.Recordset)
		For Each rs As ADOR.Recordset In sets
			If Not rs Is Nothing Then
				If rs.State = ADOR.ObjectStateEnum.adStateOpen Then rs.Close()
			End If
		Next
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim rscand As ADOR.Recordset
		Dim rsqp As ADOR.Recordset
		Dim rsmark As ADOR.Recordset
		Dim rsca As ADOR.Recordset
		Dim rsuserlog As ADOR.Recordset
		Dim rsrep2 As ADOR.Recordset
		Dim studid, qpcode, batch As Object
		If Trim(Text2.Text) <> "" And Trim(Combo1.Text) <> "" Then
			qpcode = Trim(Text2.Text)
			batch = Trim(Combo1.Text)
			rscand = New ADOR.Recordset
			rscand.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			' Both filters are prefix matches, so paper "A1" also picks up "A10". The client-side
			' cursor makes RecordCount reliable for the progress bar maximum.
			rscand.Open("Select DISTINCT studentid from marks where qpcode like '" & SqlText(UCase(Trim(qpcode))) & "%' and studentid IN ( Select eno from batchassociation where batchcode like '" & SqlText(UCase(Trim(batch))) & "%')", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If rscand.EOF Then
				MsgBox("No reocrds in marks table to process.")
				CloseRecordsets(rscand)
				Exit Sub
			End If
			rsrep2 = New ADOR.Recordset
			rsrep2.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			' Empties the staging table before each run, then reopens the same object as an
			' updatable set that every question row is appended to.
			rsrep2.Open("delete  from newreport2", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			rsrep2.Open("Select * from newreport2", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			Dim cnt As Object
			Dim i As Object
			Label3.Visible = True
			ProgressBar1.Visible = True
			ProgressBar1.Minimum = 0
			ProgressBar1.Maximum = rscand.RecordCount
			ProgressBar1.Value = 0
			' A missing final, marks, answer-key or scheme row aborts the whole run, leaving the
			' staging table partly filled and showing no report.
			Do While Not rscand.EOF
				studid = rscand.Fields(0).Value
				' Add some thing to slow the process down.
				For cnt = 0 To 400000
				Next cnt
				ProgressBar1.Value = ProgressBar1.Value + 1
				' For example, 3 of 8 students gives Int(37.5) = 37, and Str adds a leading space:
				' " 37 % Completed."
				Label3.Text = Str(Int(((ProgressBar1.Value * 100) / ProgressBar1.Maximum))) & " % Completed."
				Label3.Refresh()
				rsuserlog = New ADOR.Recordset
				rsuserlog.CursorLocation = ADOR.CursorLocationEnum.adUseClient
				rsuserlog.Open("Select * from final  where studentid = '" & SqlText(studid) & "' and qpcode like '" & SqlText(qpcode) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rsuserlog.EOF Then
					MsgBox("No reocrds in final table to process." & studid & " " & qpcode)
					i = 9
					CloseRecordsets(rscand, rsrep2, rsuserlog, rsmark, rsca, rsqp)
					Exit Sub
				End If
				rsmark = New ADOR.Recordset
				rsmark.CursorLocation = ADOR.CursorLocationEnum.adUseClient
				rsmark.Open("Select * from marks  where studentid = '" & SqlText(studid) & "' and qpcode like '" & SqlText(qpcode) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rsmark.EOF Then
					MsgBox("No reocrds in marks table to process.")
					CloseRecordsets(rscand, rsrep2, rsuserlog, rsmark, rsca, rsqp)
					Exit Sub
				End If
				rsca = New ADOR.Recordset
				rsca.CursorLocation = ADOR.CursorLocationEnum.adUseClient
				rsca.Open("Select * from correctanswers  where qpcode like '" & SqlText(qpcode) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rsca.EOF Then
					MsgBox("No reocrds in Correct Answers table to process.")
					CloseRecordsets(rscand, rsrep2, rsuserlog, rsmark, rsca, rsqp)
					Exit Sub
				End If
				rsqp = New ADOR.Recordset
				rsqp.CursorLocation = ADOR.CursorLocationEnum.adUseClient
				If rsqp.State = ADOR.ObjectStateEnum.adStateOpen Then rsqp.Close()
				' This first scheme query only confirms the paper has a scheme; the per-question
				' lookup happens inside the loop.
				rsqp.Open("Select * from Markingscheme where qpcode like '" & SqlText(qpcode) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rsqp.EOF Then
					MsgBox("No reocrds in Marking Scheme table to process.")
					CloseRecordsets(rscand, rsrep2, rsuserlog, rsmark, rsca, rsqp)
					Exit Sub
				End If
				If rsmark.State = ADOR.ObjectStateEnum.adStateOpen Then rsmark.Close()
				rsmark.Open("Select * from marks where studentid = '" & SqlText(studid) & "' and qpcode like '" & SqlText(qpcode) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				
				If rsmark.EOF Then
				Else
					' Question number is i - 2 (1 to 219). For i = 3, the answer is in answer-key
					' field 1, the response in final field 12 and the mark in marks field 4.
					For i = 3 To 221
						
						' Questions with no correct answer in the key are skipped entirely.
						If Not (IsDBNull(rsca.Fields(i - 2).Value) OrElse Trim(rsca.Fields(i - 2).Value) = "") Then
							' A row is skipped only when the key text, the response and a mark of
							' 0 join to "//0"; any other combination produces a row.
							If (rsca.Fields(i - 2).Value & "/" & rsuserlog.Fields(i + 9).Value & "/" & rsmark.Fields(i + 1).Value) <> "//0" Then
								rsrep2.AddNew()
								
								rsrep2.Fields(0).Value = rsmark.Fields(0).Value
								rsrep2.Fields(1).Value = rsmark.Fields(3).Value
								rsrep2.Fields(2).Value = rsmark.Fields(1).Value
								' Positive marks also go to field 7 and negative marks to field 8;
								' a zero mark fills neither.
								If rsmark.Fields(i + 1).Value > 0 Then
									rsrep2.Fields(7).Value = rsmark.Fields(i + 1).Value
								ElseIf rsmark.Fields(i + 1).Value < 0 Then 
									rsrep2.Fields(8).Value = rsmark.Fields(i + 1).Value
								End If
								
								rsrep2.Fields(3).Value = rsca.Fields(i - 2).Value & "/" & rsuserlog.Fields(i + 9).Value & "/"
								rsrep2.Fields(4).Value = rsmark.Fields(i + 1).Value
								
								If rsqp.State = ADOR.ObjectStateEnum.adStateOpen Then rsqp.Close()
								' Finds the scheme row whose fromqn to toqn range contains this
								' question, e.g. question 7 matches 1 to 10, and copies its field
								' 5 into the row when that field is not null.
								rsqp.Open("Select * from Markingscheme where qpcode like '" & SqlText(qpcode) & "%' and fromqn <=" & i - 2 & " and toqn >=" & i - 2, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
								If Not rsqp.EOF Then
									If Not IsDBNull(rsqp.Fields(5).Value) Then rsrep2.Fields(6).Value = rsqp.Fields(5).Value
								End If
								
								rsrep2.Update()
							End If
						End If
						
						' Until the handler is reset below, runtime errors no longer stop
						' execution.
						On Error Resume Next
						' Runs after every question whether or not a row was added; any error is
						' cleared and the pending edit is cancelled, so one bad row doesn't stop
						' the loop.
						rsrep2.Update()
						If Err.Number Then
							Err.Clear()
							rsrep2.CancelUpdate()
						End If
						On Error GoTo 0
					Next i
					
				End If
				' Per-student sets are closed here and recreated on the next pass.
				CloseRecordsets(rsuserlog, rsmark, rsca, rsqp)
				rscand.MoveNext()
			Loop 
			
			Label3.Visible = False
			ProgressBar1.Visible = False
			
			rsrep2.Close()
			rscand.Close()
		Else
			MsgBox("Please Enter QP Code and Batch ID ")
			Exit Sub
		End If
		' Reached only after every student has been processed.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Report.DataSourceConnections.Item(0).SetConnection(sqlcon, "academics", "admin", "YOUR_DB_PASSWORD")
		' Uses the same prefix logic as the SQL queries, with both values uppercased, so the
		' report shows exactly the rows just staged.
		Report.RecordSelectionFormula = "{newrepQ.QPcoden} startswith '" & UCase(qpcode) & "'and {newrepQ.batchcode} startswith '" & UCase(Trim(Combo1.Text)) & "'"
        CRviewer91.ReportSource = Report
		CRviewer91.Show()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Me.Close()
	End Sub
	
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form35_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Change_Resolution(Me, True)
    End Sub

    Private Sub Form35_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Form1.formback(Me, e)
    End Sub
End Class
