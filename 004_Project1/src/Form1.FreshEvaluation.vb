' Grades answer sheets for one question paper code. It first offers to empty the response table,
' then runs setup checks, then walks each matching row of final and grades up to 225 responses
' against CorrectAnswers and MarkingScheme, adding one row per student to marks. The entered code
' is matched as a prefix, so MarkingScheme must resolve it to exactly one paper; each final row is
' then graded by its own exact Qpcode. When marks already holds rows for the code, only students
' not yet in marks are graded. The recordsets are shared across these steps and reopened per row
' or per question, and a malformed key or scheme entry stops the run with a message.
Option Strict Off
Option Explicit On
Imports ADOR
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Imports excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	Private Sub FE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FE.Click
		
		
		'---------------------------------------------
		'ALL VARIABLES OF THE SUBROUTINE ARE DEFINED
		'----------------------------------------------
		
		
		
		Dim Dummyqpcode As Object
		Dim unsvsubmarks() As Object
		Dim sub0, sub1, sub2, sub3 As Object
		Dim svsubmarks() As Object
		Dim scol As Object
		Dim cca As Object
		Dim ques, ans, ast, tmp As Object
		Dim sblk2() As Object
		Dim amp() As Object
		Dim start, iii As Object
		Dim cans, anstype As Object
		Dim cc As Object
		Dim msg, msg4 As Object
		Dim rsresp, rsdum, rsmast, rscans, rsstud As ADOR.Recordset
		Dim rsmarks As ADOR.Recordset
		Dim vind() As Object
		Dim ff As Object
		Dim k As Object
		Dim cacnt, cntr As Object
		Dim ccans, busy As Object

		' The response table is emptied only after the user confirms. Answering No cancels the
		' whole evaluation, and an empty table just shows a notice and carries on.
		rsresp = New ADOR.Recordset
		rsresp.Open("Select * from response", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
		If Not rsresp.EOF Then
			msg4 = MsgBox("The response table is not empty. Do you want to delete the data?", MsgBoxStyle.YesNo)
			If msg4 = MsgBoxResult.No Then
				Exit Sub
			Else
				' Delete removes only the current row, so MoveNext is still needed to reach the
				' next one.
				Do While Not rsresp.EOF
					rsresp.Delete(ADOR.AffectEnum.adAffectCurrent)
					rsresp.MoveNext()
				Loop
			End If
		Else
			MsgBox("Response Table is Already Empty.")
		End If
		rsresp = Nothing

		
		'-----------------------------------------------------------------
		'The Question Paper code is entered to fetch all the nnecessary details of that question paper
		'-------------------------------------------------------------------
		
		Dummyqpcode = InputBox("Enter the Question Paper Code to evaluate.", "FRESH EVALUATION")
		' Single quotes are doubled because the code is spliced into every SQL string below. A
		' blank entry skips all of the evaluation.
		Dummyqpcode = Replace(Dummyqpcode, "'", "''")
		
		
		ReDim svsubmarks(4)
		ReDim unsvsubmarks(4)
		ReDim vind(4)
		ReDim amp(4)
		' sblk2 receives the target value and percentage tolerance parsed from a semicolon-style
		' answer key further down.
		ReDim sblk2(5)
		
		
		
		
		
		'-----------------------------------------------------------------
		'CONDITION CHECKS ARE MADE TO CHECK WHETHER:
		' The subjects are same
		' The entered question paper code is present in the database of answer key
		' The student table has be filled
		' The entered question paper code is already evaluated ( Check is made)
		'-------------------------------------------------------------------
		
		
		
		If Trim(Dummyqpcode) <> "" Then
			rsdum = New ADOR.Recordset
			rsdum.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			' LIKE with a trailing % matches every code that starts with the entered text, so a
			' code typed without its set suffix also matches each of its sets. If final has no
			' such rows, nothing is graded.
			rsdum.Open("Select * from final where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If rsdum.EOF Then
				MsgBox("No Data to evaluate")
				Exit Sub
			End If
			
			rstemp = New ADOR.Recordset
			rstemp.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			' Each subject is compared only with the next one, so a repeat between subjects that
			' are not neighbours is not caught here. With no schedule row, the check is skipped
			' entirely.
			rstemp.Open("select subject1,subject2,subject3,subject4,subject5,subject6  from testschedulesv where qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If Not rstemp.EOF Then
				If rstemp.Fields(0).Value.ToString = rstemp.Fields(1).Value.ToString Then
					MsgBox("Subject 1 and Subject 2 are same. Can not finalise")
					Exit Sub
				End If
				If rstemp.Fields(1).Value.ToString = rstemp.Fields(2).Value.ToString Then
					MsgBox("Subject 2 and Subject 3 are same. Can not finalise")
					Exit Sub
				End If
				If rstemp.Fields(2).Value.ToString = rstemp.Fields(3).Value.ToString Then
					MsgBox("Subject 3 and Subject 4 are same. Can not finalise")
					Exit Sub
				End If
				If rstemp.Fields(3).Value.ToString = rstemp.Fields(4).Value.ToString Then
					MsgBox("Subject 4 and Subject 5 are same. Can not finalise")
					Exit Sub
				End If
				If rstemp.Fields(4).Value.ToString = rstemp.Fields(5).Value.ToString Then
					MsgBox("Subject 5 and Subject 6 are same. Can not finalise")
					Exit Sub
				End If
			End If
			
			
			rsmast = New ADOR.Recordset
			rsmast.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			rsmast.Open("Select distinct qpcode from MarkingScheme where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			' The client cursor lets RecordCount give the real count. Exactly one distinct code
			' must come back: zero means no scheme exists, and more than one means the prefix
			' covers several sets, so the user is asked for the full set code.
			If rsmast.RecordCount <> 1 Then
				MsgBox("No Marking Scheme or More Sets are available. Please enter Qpcode with Set(xxxx.x).")
				Exit Sub
			Else
				If rsmast.State = 1 Then rsmast.Close()
				rsmast.Open("Select * from MarkingScheme where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			End If
			
			rscans = New ADOR.Recordset
			rscans.Open("Select * from CorrectAnswers where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If rscans.EOF Then
				MsgBox("Correct Answers table is empty.")
				Exit Sub
			End If
			
			rsstud = New ADOR.Recordset
			' Only the row count is read here. rsstud is reopened for each student inside the
			' loop.
			rsstud.Open("Select count(*) from studeval", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If rsstud.Fields(0).Value = 0 Then
				MsgBox("Student table is empty.")
				Exit Sub
			End If
			
			rsmarks = New ADOR.Recordset
			rsmarks.Open("Select * from marks where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			' Existing rows in marks mean this code was graded before. On Yes, rsdum is narrowed
			' to students absent from marks so that nobody is scored twice.
			If Not rsmarks.EOF Then
				msg = MsgBox("This Question Paper code is already Evaluated. Do you want to continue?", MsgBoxStyle.YesNo)
				If msg = MsgBoxResult.No Then
					Exit Sub
				End If
				If rsdum.State = 1 Then rsdum.Close()
				'copy data for fresh evaluation only those records which are not in marks
				rsdum.Open("Select final.* from final where final.Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%' and final.studentid NOT IN ( Select studentid from marks where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%')", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				' If every student in final already has a marks row, there is nothing new to add,
				' and the user is pointed to re-evaluation instead.
				If rsdum.RecordCount = 0 Then
					MsgBox("There are no new records for fresh evaluation. Please try Re Evaluation.")
					Exit Sub
				Else
					rsmarks.Close()
					rsmarks.Open("Select * from  marks where Qpcode like '" & UCase(Trim(Dummyqpcode)) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				End If
			End If
			
			'--------------------------------------------------------
			'END OF CONDITION CHECKS
			'CODE TO CALCULATE MARKS
			'---------------------------------------------------------
			ProgressBar1.Visible = True
			ProgressBar1.Minimum = 0
			' The bar advances one step per final row, using the client cursor's RecordCount. The
			' check inside the loop keeps Value from passing Maximum.
			ProgressBar1.Maximum = rsdum.RecordCount
			ProgressBar1.Value = 0
			If Not rsdum.EOF Then
				rsdum.MoveFirst()
			End If
			
			
			
			'----------------------------------------------------------------
			' from here checks from the saved record start one by one
			'-----------------------------------------------------------------
			
			Do While Not rsdum.EOF
				For k = 0 To 400000
				Next 
				If ProgressBar1.Value < ProgressBar1.Maximum Then
					ProgressBar1.Value = ProgressBar1.Value + 1
				End If
				' The scheme and answer key are looked up by the row's exact Qpcode (final field
				' 1), so each student is graded against their own set. A missing entry for any set
				' stops the whole run.
				If rsmast.State = 1 Then rsmast.Close()
				'code to check for the subject in the marking scheme
				rsmast.Open("Select * from MarkingScheme where Qpcode='" & Replace(rsdum.Fields(1).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				
				If rsmast.EOF Then
					MsgBox("Error in finding Qpcode in MarkingScheme.")
					Exit Sub
					
				End If
				
				If rscans.State = 1 Then rscans.Close()
				rscans.Open("Select * from CorrectAnswers where Qpcode='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rscans.EOF Then
					MsgBox("Error in finding the Correct answers for the Qpcode")
					Exit Sub
				End If
				
				' A new marks row is started here and saved only by Update after all 225
				' questions. Fields 0 to 3 hold the student and paper data, and question k goes to
				' field k+3.
				rsmarks.AddNew()
				
				'-------------------------------------------------------------------------------
				'IN THE MARKS TABLE, THE VALUES ARE FROM THE FINAL AND THE CORRECT ANSWERS
				'WRONG ANSWERS ARE CALCULATED USING UNSV,SV AND CORRECT ANSWERS
				'--------------------------------------------------------------------------------
				
				rsmarks.Fields(0).Value = rsdum.Fields(0).Value
				If rsstud.State = 1 Then rsstud.Close()
				' The enrollment number in final field 0 selects the student. studeval field 4
				' fills marks field 1 when a student row is found; otherwise final field 2 is
				' used.
				rsstud.Open("Select * from studeval where enrollmentno = '" & Replace(rsdum.Fields(0).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rsstud.EOF Then
					rsmarks.Fields(1).Value = rsdum.Fields(2).Value
				Else
					rsmarks.Fields(1).Value = rsstud.Fields(4).Value
				End If
				rsmarks.Fields(2).Value = rsdum.Fields(4).Value
				rsmarks.Fields(3).Value = rsdum.Fields(1).Value
				
				' For question k the key is CorrectAnswers field k, the response is final field
				' k+11, and the score goes to marks field k+3; k=1 reads final field 12 and writes
				' marks field 4. A null key leaves that marks field unset. The key's form picks
				' the rule: "*" gives full marks to all, no separator means one exact answer,
				' spaces list accepted alternatives, commas split a four-part question, and a
				' semicolon gives a numeric target with a tolerance.
				For k = 1 To 225
					If Not IsDBNull(rscans.Fields(k).Value) Then
						' if the answer column of answerkey is  * (then svmarks and unsvmarks are same)
						If Trim(rscans.Fields(k).Value) = "*" Then
							If rsmast.State = 1 Then rsmast.Close()
							' The scheme row whose FromQn to ToQn range contains k supplies the
							' marks: field 3 for a right answer and field 4 for a wrong one. The
							' same query is rebuilt in each branch below. For "*", field 3 is
							' awarded without looking at the response.
							tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
							rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
							rsmarks.Fields(k + 3).Value = rsmast.Fields(3).Value
							
						ElseIf IsDBNull(rsdum.Fields(k + 11).Value) Then
							' A null or blank response scores 0 rather than the wrong-answer mark.
							rsmarks.Fields(k + 3).Value = 0
						ElseIf Trim(rsdum.Fields(k + 11).Value) = "" Then
							rsmarks.Fields(k + 3).Value = 0
						Else
							If Not IsDBNull(rscans.Fields(k).Value) Then
								' InStr returns the 1-based position of the first space, comma or
								' semicolon, or 0 if there is none. The three results decide which
								' rule applies below.
								sub1 = InStr(1, Trim(rscans.Fields(k).Value), " ")
							End If
							If Not IsDBNull(rscans.Fields(k).Value) Then
								sub2 = InStr(1, Trim(rscans.Fields(k).Value), ",")
							End If
							If Not IsDBNull(rscans.Fields(k).Value) Then
								sub3 = InStr(1, Trim(rscans.Fields(k).Value), ";")
							End If
							
							
							' Plain single answer: both scheme fields must also be plain numbers
							' before the case-insensitive comparison awards field 3 or field 4.
							If sub1 = 0 And sub2 = 0 And sub3 = 0 Then ' NO SPACE , NO comma , no ;
								If rsmast.State = 1 Then rsmast.Close()
								tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
								rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub1 = InStr(1, Trim(rsmast.Fields(3).Value), " ")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub2 = InStr(1, Trim(rsmast.Fields(3).Value), ",")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub3 = InStr(1, Trim(rsmast.Fields(3).Value), ";")
								End If
								
								If sub1 = 0 And sub2 = 0 And sub3 = 0 Then ' NO SPACE , NO comma , no ; right ans 0
									If rsmast.State = 1 Then rsmast.Close()
									tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
									rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub1 = InStr(1, Trim(rsmast.Fields(4).Value), " ")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub2 = InStr(1, Trim(rsmast.Fields(4).Value), ",")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub3 = InStr(1, Trim(rsmast.Fields(4).Value), ";")
									End If
									If sub1 = 0 And sub2 = 0 And sub3 = 0 Then 'check if the answerkey=right ans then marks else
										If UCase(Trim(rsdum.Fields(k + 11).Value)) = UCase(Trim(rscans.Fields(k).Value)) Then
											rsmarks.Fields(k + 3).Value = rsmast.Fields(3).Value
										Else
											rsmarks.Fields(k + 3).Value = rsmast.Fields(4).Value
										End If
									Else
										' If the wrong-answer field holds exactly one kind of
										' separator, no mark is written for this question. Two or
										' more kinds stop the run.
										If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
											Else
												If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
												Else
													MsgBox("Error in Marking Scheme Right Answers. Please check.")
													Exit Sub
												End If
											End If
										End If
									End If
								Else
									' A right-answer field containing a separator likewise leaves
									' the mark unset, while mixed separators abort the run.
									If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
									Else
										If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
											Else
												MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
												Exit Sub
											End If
										End If
									End If
								End If
							ElseIf (sub1 > 0 And sub2 = 0 And sub3 = 0) Then ' If ANSKEY HAS BLANK AND WRONG HAS OTHERS
								
								' A space-separated key lists accepted answers, and both scheme
								' fields must be plain numbers for scoring.
								If rsmast.State = 1 Then rsmast.Close()
								tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
								rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub1 = InStr(1, Trim(rsmast.Fields(3).Value), " ")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub2 = InStr(1, Trim(rsmast.Fields(3).Value), ",")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub3 = InStr(1, Trim(rsmast.Fields(3).Value), ";")
								End If
								If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
									If rsmast.State = 1 Then rsmast.Close()
									tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
									rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub1 = InStr(1, Trim(rsmast.Fields(4).Value), " ")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub2 = InStr(1, Trim(rsmast.Fields(4).Value), ",")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub3 = InStr(1, Trim(rsmast.Fields(4).Value), ";")
									End If
									If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
										' scol marks where the current token starts and start the
										' next space after it. busy is set to 5 on a match so the
										' code after the loop can tell a match from no match. With
										' key "A B C" and response "B", the first pass compares
										' "A" (start=2); then scol=3 and start=4 compare "B",
										' which awards field 3.
										scol = 1
										iii = 0
										Do
											If Not IsDBNull(rscans.Fields(k).Value) Then
												start = InStr(scol, UCase(Trim(rscans.Fields(k).Value)), " ")
											End If
											' When no space remains, the rest of the key from scol
											' is the last token. Mid clips the length, so passing
											' the whole key length is enough.
											If start = 0 Then
												If UCase(Trim(rsdum.Fields(k + 11).Value)) = Mid(UCase(Trim(rscans.Fields(k).Value)), scol, Len(Trim(rscans.Fields(k).Value))) Then
													
													rsmarks.Fields(k + 3).Value = rsmast.Fields(3).Value
													busy = 5
												End If
												Exit Do
												
											ElseIf UCase(Trim(rsdum.Fields(k + 11).Value)) = Mid(UCase(Trim(rscans.Fields(k).Value)), scol, (start - scol)) Then 'check the correct answer for answerkey
												rsmarks.Fields(k + 3).Value = rsmast.Fields(3).Value
												busy = 5
												Exit Do
											Else
												iii = iii + 1
												scol = start + 1
											End If
										Loop
										' No token matched, so the wrong-answer mark applies. busy
										' is then reset so the next question starts clear.
										If busy <> 5 Then 'if the answer not found change the logic and logically program itself follows to else
											
											rsmarks.Fields(k + 3).Value = rsmast.Fields(4).Value
										End If
										busy = 0
									Else
										If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
											Else
												If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
												Else
													MsgBox("Error in Marking Scheme. Correct Answers. Please check.")
													Exit Sub
												End If
											End If
										End If
									End If
								Else
									If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
									Else
										If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
											Else
												MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
												Exit Sub
											End If
										End If
									End If
								End If
							ElseIf (sub1 = 0 And sub2 > 0 And sub3 = 0) Then ' NO SPACE BUT COMMA
								' A comma key is a multi-part question. It is scored only when
								' both scheme fields are comma lists; a plain, space-only or
								' semicolon-only field leaves the mark unset, and mixed separators
								' stop the run.
								If rsmast.State = 1 Then rsmast.Close()
								tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
								rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub1 = InStr(1, Trim(rsmast.Fields(3).Value), " ")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub2 = InStr(1, Trim(rsmast.Fields(3).Value), ",")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub3 = InStr(1, Trim(rsmast.Fields(3).Value), ";")
								End If
								If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
								Else
									If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
									Else
										If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
											If rsmast.State = 1 Then rsmast.Close()
											tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
											rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
											If Not IsDBNull(rsmast.Fields(4).Value) Then
												sub1 = InStr(1, Trim(rsmast.Fields(4).Value), " ")
											End If
											If Not IsDBNull(rsmast.Fields(4).Value) Then
												sub2 = InStr(1, Trim(rsmast.Fields(4).Value), ",")
											End If
											If Not IsDBNull(rsmast.Fields(4).Value) Then
												sub3 = InStr(1, Trim(rsmast.Fields(4).Value), ";")
											End If
											If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
											Else
												If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
												Else
													If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
														If UCase(Trim(rsdum.Fields(k + 11).Value)) = UCase(Trim(rscans.Fields(k).Value)) Then
															' A response matching the whole key exactly gets the
															' first number of the right-answer list, the part
															' before its first comma.
															rsmarks.Fields(k + 3).Value = Val(Mid(UCase(Trim(rsmast.Fields(3).Value)), 1, InStr(1, UCase(Trim(rsmast.Fields(3).Value)), ",") - 1))
														Else
															cc = 0
															cacnt = 0
															' A comma is appended to each list so the last part
															' also ends in a comma that InStr can find. A short
															' response reads its missing parts as empty.
															ans = rsdum.Fields(k + 11).Value & ",,,,"
															cans = rscans.Fields(k).Value & ","
															cca = rsmast.Fields(3).Value & ","
															ccans = rsmast.Fields(4).Value & ","
															cntr = 1
															anstype = 1
															ques = 1
															ast = 1
															' The first value of each scheme list is skipped, so
															' ques and ast start at the per-part marks, while
															' cntr and anstype start at the first part of the
															' response and key. Each pass compares one part,
															' adds that part's right or wrong mark, and counts
															' wrong parts in cacnt.
															ques = InStr(1, cca, ",") + 1
															ast = InStr(1, ccans, ",") + 1
															For ff = 1 To 4
																
																' With key "A,B,C,D", response "A,X,C,D", right list
																' "4,1,1,1,1" and wrong list
																' "-1,-0.25,-0.25,-0.25,-0.25", the total is 1 -
																' 0.25 + 1 + 1 = 2.75.
																If Mid(UCase(Trim(ans)), cntr, (InStr(cntr, UCase(Trim(ans)), ",") - cntr)) = Mid(UCase(Trim(cans)), anstype, (InStr(anstype, UCase(Trim(cans)), ",") - anstype)) Then
																	cc = cc + Val(Mid(cca, ques, InStr(ques, cca, ",") - ques))
																Else
																	cc = cc + Val(Mid(ccans, ast, InStr(ast, ccans, ",") - ast))
																	cacnt = cacnt + 1
																End If
																cntr = InStr(cntr, UCase(Trim(ans)), ",") + 1
																anstype = InStr(anstype, UCase(Trim(cans)), ",") + 1
																ques = InStr(ques, cca, ",") + 1
																ast = InStr(ast, ccans, ",") + 1
															Next 
															' When all four parts are wrong, the summed part
															' marks are replaced by the first value of the wrong
															' list, -1 in the example above.
															If cacnt = 4 Then
																cc = Val(Mid(ccans, 1, InStr(1, ccans, ",") - 1))
															End If
															rsmarks.Fields(k + 3).Value = Val(cc)
														End If
													Else
														If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
														Else
															MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
															Exit Sub
														End If
													End If
												End If
											End If
										Else
											If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
											Else
												MsgBox("Error in Marking Scheme.  Wrong Answers. Please check.")
												Exit Sub
											End If
										End If
									End If
								End If
							ElseIf (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
								' A semicolon key is a numeric answer with a tolerance, and both
								' scheme fields must be plain numbers for scoring.
								If rsmast.State = 1 Then rsmast.Close()
								tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
								rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub1 = InStr(1, Trim(rsmast.Fields(3).Value), " ")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub2 = InStr(1, Trim(rsmast.Fields(3).Value), ",")
								End If
								If Not IsDBNull(rsmast.Fields(3).Value) Then
									sub3 = InStr(1, Trim(rsmast.Fields(3).Value), ";")
								End If
								If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
									If rsmast.State = 1 Then rsmast.Close()
									tmp = "select * from MarkingScheme where " & k & " >= FromQn  AND " & k & "<= ToQn AND Qpcode ='" & Replace(Trim(rsdum.Fields(1).Value), "'", "''") & "'"
									rsmast.Open(tmp, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub1 = InStr(1, Trim(rsmast.Fields(4).Value), " ")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub2 = InStr(1, Trim(rsmast.Fields(4).Value), ",")
									End If
									If Not IsDBNull(rsmast.Fields(4).Value) Then
										sub3 = InStr(1, Trim(rsmast.Fields(4).Value), ";")
									End If
									If sub1 = 0 And sub2 = 0 And sub3 = 0 Then
										' Key "50;10" gives target 50 and 10 percent, so any
										' response whose Val lies from 45 to 55 inclusive earns
										' field 3. Val reads a non-numeric response as 0, and up
										' to ten characters after the semicolon are read as the
										' percentage.
										sblk2(0) = Val(Mid(rscans.Fields(k).Value, 1, InStr(1, rscans.Fields(k).Value, ";") - 1))
										sblk2(1) = Val(Mid(rscans.Fields(k).Value, InStr(1, rscans.Fields(k).Value, ";") + 1, 10))
										If Val(UCase(Trim(rsdum.Fields(k + 11).Value))) >= sblk2(0) * (1 - sblk2(1) / 100) And Val(UCase(Trim(rsdum.Fields(k + 11).Value))) <= sblk2(0) * (1 + sblk2(1) / 100) Then
											rsmarks.Fields(k + 3).Value = rsmast.Fields(3).Value
										Else
											rsmarks.Fields(k + 3).Value = rsmast.Fields(4).Value
										End If
									Else
										If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
											Else
												If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
												Else
													MsgBox("Error in Marking Scheme. Correct Answers. Please check.")
													Exit Sub
												End If
											End If
										End If
									End If
								Else
									If (sub1 > 0 And sub2 = 0 And sub3 = 0) Then
									Else
										If (sub1 = 0 And sub2 > 0 And sub3 = 0) Then
										Else
											If (sub1 = 0 And sub2 = 0 And sub3 > 0) Then
											Else
												MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
												Exit Sub
											End If
										End If
									End If
								End If
							Else
								' A key with two or more kinds of separator matches no rule and
								' stops the run.
								MsgBox("Error in correct Answers. Please check.")
								Exit Sub
							End If
						End If
					End If
				Next 
				' Update saves the row only after all 225 questions. An early exit above therefore
				' leaves the current student's row unsaved, while rows saved for earlier students
				' stay in marks.
				rsmarks.Update()
				rsdum.MoveNext()
			Loop 
			ProgressBar1.Visible = False
			rsdum = Nothing
			rsmast = Nothing
			rscans = Nothing
			rsstud = Nothing
			rsmarks = Nothing
			MsgBox("Fresh Evaluation Completed. ")
			
		End If
		
	End Sub
End Class
