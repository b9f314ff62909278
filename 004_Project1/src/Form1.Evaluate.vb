' Grades answer sheets. For every question-paper code listed in CorrectAnswers, it reads the
' matching student rows from final, looks up the key in CorrectAnswers and the question-range
' marks in MarkingScheme, and adds one marks row per student row with a mark for each of 225
' questions. All queries run over the form's con4 connection, and each code is quoted into the SQL
' text through EscapeSqlText. Codes are matched as prefixes with LIKE, so a code without its set
' suffix can cover several sets; the run then requires exactly one distinct code in MarkingScheme.
' The shape of each key entry picks the grading rule: "*" awards the right mark, a plain value
' needs an exact match, space-separated values are alternatives, comma-separated values are four
' scored parts, and "value;percent" is a numeric range. Option Strict Off lets the Object-typed
' locals and field values be compared, converted and combined at run time.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole evaluation in one pass on the click. Any Exit Sub below ends the run for all
    ''' remaining codes, not just the current one. A skipped code instead continues at label 1 with
    ''' the next distinct code.
    ''' </summary>
    Public Sub eval_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles eval.Click
        Dim rstqpcodes As ADOR.Recordset
        rstqpcodes = New ADOR.Recordset
        ' Each distinct code drives one pass of the outer loop. The full rows from final,
        ' MarkingScheme, CorrectAnswers and marks are then fetched again per code.
        rstqpcodes.Open("Select distinct qpcode from correctanswers", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        Dim rstselmarks As Object
        Dim rstcorrectans As ADOR.Recordset
        Dim qpc As ADOR.Recordset
        Dim rstqpc As ADOR.Recordset
        Dim rstmarks As ADOR.Recordset


        ' These locals are late-bound Object values. Comparisons such as arr2 = 0 and arithmetic
        ' such as arr2 - arr1 are resolved at run time on whatever the fields and InStr return.
        Dim i, j, arrwithcomma1, arrwithcomma, k, prl, tempmarksobt As Object
        Dim arr2, rr1, arr1, totmarks, ss, corpos, rightpos, wrongcnt, stuans, temp(4), str, arrline(4), temp3(4), arrline3(4) As Object
        Dim corans, rightmarks, wrongmarks, stupos, wrongpos, part, tolerance(5) As Object


        Do While Not rstqpcodes.EOF
            If Not IsDBNull(rstqpcodes.Fields(0).Value) Then
                str = rstqpcodes.Fields(0).Value
            End If

            ' A blank code skips straight to the next row of rstqpcodes. No recordset is opened
            ' for it.
            If Trim(str) <> "" Then

                qpc = New ADOR.Recordset
                ' A client-side cursor makes RecordCount exact. The progress bar maximum and the
                ' empty-set test after re-opening depend on that count. The setting stays on this
                ' object when it is reopened below.
                qpc.CursorLocation = ADOR.CursorLocationEnum.adUseClient
                ' Upper-cases and trims the code and adds a trailing %. For example, code "1234.1"
                ' becomes LIKE '1234.1%', which also matches any longer code starting with the
                ' same text.
                qpc.Open("Select * from final where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                If qpc.EOF Then
                    ' With no student rows for this code, the jump goes to the MoveNext at label
                    ' 1. Nothing is graded and no message is shown.
                    GoTo 1
                End If

                rstqpc = New ADOR.Recordset
                rstqpc.CursorLocation = ADOR.CursorLocationEnum.adUseClient

                ' Counts how many distinct marking-scheme codes share this prefix. The client
                ' cursor set above makes the RecordCount test exact.
                rstqpc.Open("Select distinct qpcode from MarkingScheme where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                ' The count must be exactly one. For example, code "1234" with schemes "1234.1"
                ' and "1234.2" gives 2, and a code with no scheme gives 0. Both show the message
                ' and move on to the next code without grading.
                If rstqpc.RecordCount <> 1 Then
                    MsgBox("No Marking Scheme or More Sets are available. Please enter Qpcode with Set(xxxx.x).")
                Else

                    ' Open on a Recordset that is still open raises an error in ADO. For that
                    ' reason every reuse of rstqpc in this method closes it first when State is 1
                    ' (open).
                    If rstqpc.State = 1 Then
                        rstqpc.Close()
                    End If
                    rstqpc.Open("Select * from MarkingScheme where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)


                    rstcorrectans = New ADOR.Recordset
                    rstcorrectans.Open("Select * from CorrectAnswers where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    ' An empty key for the prefix stops the whole run rather than skipping to the
                    ' next code.
                    If rstcorrectans.EOF Then
                        MsgBox("Correct Answers table is empty.")
                        Exit Sub
                    End If


                    rstmarks = New ADOR.Recordset
                    rstmarks.Open("Select * from marks where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                    ' Any existing marks row for the prefix counts as already evaluated. Choosing
                    ' No stops the run. Choosing Yes narrows grading to the students with no marks
                    ' row yet.
                    If Not rstmarks.EOF Then
                        prl = MsgBox("This Question Paper code is already Evaluated. Do you want to continue?", MsgBoxStyle.YesNo)
                        If prl = MsgBoxResult.No Then
                            Exit Sub
                        Else
                            If qpc.State = 1 Then
                                qpc.Close()
                            End If
                            ' Re-selects only final rows whose studentid has no marks row under
                            ' the same prefix. Students already graded are therefore never given a
                            ' second marks row by this path.
                            qpc.Open("Select final.* from final where final.Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'" & " and final.studentid NOT IN ( Select studentid from marks where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%')", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                            ' Zero new students stops the run. The message points to
                            ' re-evaluation, which happens elsewhere.
                            If qpc.RecordCount = 0 Then
                                MsgBox("There are no new records for fresh evaluation. Please try Re Evaluation.")
                                Exit Sub
                            End If
                            rstmarks.Close()
                            rstmarks.Open("Select * from  marks where Qpcode like '" & EscapeSqlText(UCase(Trim(str))) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                        End If

                    End If

                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ' One step is added per graded student row, so the bar fills as qpc is walked.
                    ProgressBar1.Maximum = qpc.RecordCount
                    ProgressBar1.Value = 0

                    If Not qpc.EOF Then
                        qpc.MoveFirst()
                    End If

                    Do While Not qpc.EOF

                        ' The empty loop only spends time between student rows. It touches no
                        ' data.
                        For i = 0 To 400000
                        Next i

                        ' Setting a ProgressBar Value above Maximum throws. The guard caps it at
                        ' the count taken before the loop.
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            ProgressBar1.Value = ProgressBar1.Value + 1
                        End If

                        If rstqpc.State = 1 Then
                            rstqpc.Close()
                        End If

                        ' Looks up the scheme by the student's own exact code from final column 1.
                        ' This is why a prefix covering one set still grades each row against its
                        ' own scheme. A missing scheme stops the run.
                        rstqpc.Open("Select * from MarkingScheme where Qpcode='" & EscapeSqlText(qpc.Fields(1).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                        If rstqpc.EOF Then
                            MsgBox("Error in finding Qpcode in MarkingScheme.")
                            Exit Sub
                        End If

                        If rstcorrectans.State = 1 Then
                            rstcorrectans.Close()
                        End If

                        ' Fetches the key row for the student's exact, trimmed code. Its column i
                        ' holds the key for question i in the loop below.
                        rstcorrectans.Open("Select * from CorrectAnswers where Qpcode='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                        If rstcorrectans.EOF Then
                            MsgBox("Error in finding the Correct answers for the Qpcode")
                            Exit Sub
                        End If

                        ' Starts a new marks row. Columns 0 to 3 copy final columns 0, 2 and 4,
                        ' plus the code from final column 1. The row is written by the Update
                        ' calls further down.
                        rstmarks.AddNew()
                        rstmarks.Fields(0).Value = qpc.Fields(0).Value
                        rstmarks.Fields(1).Value = qpc.Fields(2).Value
                        rstmarks.Fields(2).Value = qpc.Fields(4).Value
                        rstmarks.Fields(3).Value = qpc.Fields(1).Value

                        ' A row whose code is exactly "XXXX" gets zero for all 225 questions. On
                        ' this path, final column 9 goes to marks column 230 and the row is saved
                        ' at once.
                        If qpc.Fields(1).Value = "XXXX" Then
                            For i = 1 To 225
                                rstmarks.Fields(3 + i).Value = 0
                            Next
                            rstmarks.Fields(230).Value = qpc.Fields(9).Value
                            rstmarks.Update()

                        Else



                            ' Question i reads its key from CorrectAnswers column i and the
                            ' student answer from final column 11+i, and writes its mark to marks
                            ' column 3+i. For example, i = 1 uses columns 1, 12 and 4, and i = 225
                            ' uses columns 225, 236 and 228.
                            For i = 1 To 225
                                ' The "*" test comes before the blank-answer test. So a starred
                                ' question gets the scheme's right mark (column 3) even when the
                                ' student left it empty.
                                If Trim(rstcorrectans.Fields(i).Value) = "*" Then

                                    If rstqpc.State = 1 Then
                                        rstqpc.Close()
                                    End If

                                    ' Picks the MarkingScheme row whose FromQn..ToQn range covers
                                    ' question i. For example, i = 12 selects a row with FromQn 11
                                    ' and ToQn 20. The same query is rebuilt before each scheme
                                    ' lookup below.
                                    ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                    rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(3).Value

                                ElseIf IsDBNull(qpc.Fields(11 + i).Value) OrElse Trim(qpc.Fields(11 + i).Value) = "" Then
                                    ' A null or blank student answer scores 0 for every
                                    ' non-starred key shape.
                                    rstmarks.Fields(3 + i).Value = 0
                                Else
                                    If Not IsDBNull(rstcorrectans.Fields(i).Value) Then
                                        ' The key's shape is read from the first positions of a
                                        ' space, a comma and a semicolon, where 0 means absent.
                                        ' For example, "A C" gives 2,0,0, "A,B,C,D" gives 0,2,0
                                        ' and "50;10" gives 0,0,3. At most one kind may appear; a
                                        ' mix reaches the error at the end.
                                        arrwithcomma1 = InStr(1, Trim(rstcorrectans.Fields(i).Value), " ", CompareMethod.Binary)
                                    End If

                                    If Not IsDBNull(rstcorrectans.Fields(i).Value) Then
                                        j = InStr(1, Trim(rstcorrectans.Fields(i).Value), ",", CompareMethod.Binary)
                                    End If

                                    If Not IsDBNull(rstcorrectans.Fields(i).Value) Then
                                        k = InStr(1, Trim(rstcorrectans.Fields(i).Value), ";", CompareMethod.Binary)
                                    End If

                                    ' Plain key: a single value that must match exactly.
                                    If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                        If rstqpc.State = 1 Then
                                            rstqpc.Close()
                                        End If

                                        ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                        ' Right marks (column 3) are checked for the same
                                        ' separators. A plain value is required here; a null value
                                        ' leaves the flags at zero and counts as plain.
                                        rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(3).Value), " ", CompareMethod.Binary)
                                        End If


                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            j = InStr(1, Trim(rstqpc.Fields(3).Value), ",", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            k = InStr(1, Trim(rstqpc.Fields(3).Value), ";", CompareMethod.Binary)
                                        End If

                                        If arrwithcomma1 = 0 And j = 0 And k = 0 Then

                                            If rstqpc.State = 1 Then
                                                rstqpc.Close()
                                            End If
                                            ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                            ' Wrong marks (column 4) must also be plain before the
                                            ' answer is compared.
                                            rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)


                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(4).Value), " ", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                j = InStr(1, Trim(rstqpc.Fields(4).Value), ",", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                k = InStr(1, Trim(rstqpc.Fields(4).Value), ";", CompareMethod.Binary)
                                            End If

                                            If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                                ' The comparison trims both sides and ignores case.
                                                ' For example, key "b" and answer " B " score the
                                                ' right mark; anything else scores the wrong mark.
                                                If UCase(Trim(qpc.Fields(11 + i).Value)) = UCase(Trim(rstcorrectans.Fields(i).Value)) Then
                                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(3).Value
                                                Else
                                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(4).Value
                                                End If
                                            ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                                ' A single kind of separator in the wrong marks
                                                ' jumps to label 3 at the end of this branch. The
                                                ' question is then left without a mark rather than
                                                ' stopping the run.
                                                GoTo 3
                                            ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                                GoTo 3
                                            ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                                GoTo 3
                                            Else
                                                ' Mixed separators in the wrong marks stop the whole
                                                ' run. The same holds at each similar message below.
                                                MsgBox("Error in Marking Scheme Right Answers. Please check.")
                                                Exit Sub
                                            End If
3:
                                        ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                            ' A single kind of separator in the right marks jumps
                                            ' past the grading to label 4, leaving this question
                                            ' unmarked.
                                            GoTo 4
                                        ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                            GoTo 4
                                        ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                            GoTo 4
                                        Else
                                            MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
                                            Exit Sub
                                        End If
4:
                                    ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                        If rstqpc.State = 1 Then
                                            rstqpc.Close()
                                        End If

                                        ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                        rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(3).Value), " ", CompareMethod.Binary)
                                        End If


                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            j = InStr(1, Trim(rstqpc.Fields(3).Value), ",", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            k = InStr(1, Trim(rstqpc.Fields(3).Value), ";", CompareMethod.Binary)
                                        End If

                                        If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                            If rstqpc.State = 1 Then
                                                rstqpc.Close()
                                            End If
                                            ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                            rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(4).Value), " ", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                j = InStr(1, Trim(rstqpc.Fields(4).Value), ",", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                k = InStr(1, Trim(rstqpc.Fields(4).Value), ";", CompareMethod.Binary)
                                            End If

                                            ' arr1 is where the current alternative starts, and
                                            ' arr2 is the next space after it (0 when none is
                                            ' left). tempmarksobt is set to 5 as a matched flag.
                                            If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                                arr1 = 1
                                                rr1 = 0
                                                ' Walks the alternatives left to right and stops at
                                                ' the first match. For example, key "A C" with
                                                ' answer "c": arr1 = 1 and arr2 = 2 give "A" (no
                                                ' match), then arr1 = 3 and arr2 = 0 give "C", which
                                                ' matches.
                                                Do
                                                    If Not IsDBNull(rstcorrectans.Fields(i).Value) Then
                                                        arr2 = InStr(CInt(arr1), UCase(Trim(rstcorrectans.Fields(i).Value)), " ", CompareMethod.Binary)
                                                    End If

                                                    If arr2 = 0 Then
                                                        ' The last alternative runs from arr1 to the end. A
                                                        ' length of the full key's length is enough, since
                                                        ' Mid stops at the end of the string.
                                                        If UCase(Trim(qpc.Fields(11 + i).Value)) = Mid(UCase(Trim(rstcorrectans.Fields(i).Value)), CInt(arr1), Len(Trim(rstcorrectans.Fields(i).Value))) Then
                                                            rstmarks.Fields(3 + i).Value = rstqpc.Fields(3).Value
                                                            tempmarksobt = 5
                                                        End If
                                                        Exit Do
                                                    Else
                                                        ' A middle alternative spans arr2 - arr1 characters.
                                                        ' The loop then steps past the space and continues.
                                                        If UCase(Trim(qpc.Fields(11 + i).Value)) = Mid(UCase(Trim(rstcorrectans.Fields(i).Value)), CInt(arr1), CInt(arr2 - arr1)) Then
                                                            rstmarks.Fields(3 + i).Value = rstqpc.Fields(3).Value
                                                            tempmarksobt = 5
                                                            Exit Do
                                                        End If

                                                    End If
                                                    rr1 = rr1 + 1
                                                    arr1 = arr2 + 1
                                                Loop

                                                ' Without a match the flag is still unset, so the
                                                ' wrong mark is written once after the loop.
                                                If tempmarksobt <> 5 Then
                                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(4).Value
                                                End If
                                                ' Clearing the flag keeps one question's match from
                                                ' carrying over to the next question.
                                                tempmarksobt = 0
                                            ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                                GoTo 5
                                            ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                                GoTo 5
                                            ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                                GoTo 5
                                            Else
                                                MsgBox("Error in Marking Scheme. Correct Answers. Please check.")
                                                Exit Sub
                                            End If
5:
                                        ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                            GoTo 6
                                        ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                            GoTo 6
                                        ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                            GoTo 6
                                        Else
                                            MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
                                            Exit Sub
                                        End If
6:
                                    ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                        If rstqpc.State = 1 Then
                                            rstqpc.Close()
                                        End If

                                        ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                        rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(3).Value), " ", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            j = InStr(1, Trim(rstqpc.Fields(3).Value), ",", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            k = InStr(1, Trim(rstqpc.Fields(3).Value), ";", CompareMethod.Binary)
                                        End If

                                        ' A plain right-marks value lands in this empty branch.
                                        ' The question gets no mark, and nothing is reported.
                                        If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                        ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                            ' A space-only right-marks value skips to label 8 with
                                            ' no mark. A semicolon-only value at the other jump to
                                            ' 8 does the same.
                                            GoTo 8
                                        ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                            If rstqpc.State = 1 Then
                                                rstqpc.Close()
                                            End If
                                            ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                            rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(4).Value), " ", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                j = InStr(1, Trim(rstqpc.Fields(4).Value), ",", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                k = InStr(1, Trim(rstqpc.Fields(4).Value), ";", CompareMethod.Binary)
                                            End If

                                            ' Here too, a plain wrong-marks value falls into an
                                            ' empty branch and the question is left unmarked.
                                            If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                            ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                                GoTo 7
                                            ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                                ' A full match of the whole answer scores only the
                                                ' first entry of the right-marks list. For example,
                                                ' "4,1,1,1,1" gives 4.
                                                If UCase(Trim(qpc.Fields(11 + i).Value)) = UCase(Trim(rstcorrectans.Fields(i).Value)) Then
                                                    rstmarks.Fields(3 + i).Value = Val(Mid(UCase(Trim(rstqpc.Fields(3).Value)), 1, InStr(1, UCase(Trim(rstqpc.Fields(3).Value)), ",", CompareMethod.Binary) - 1))
                                                Else
                                                    totmarks = 0
                                                    wrongcnt = 0
                                                    ' Four extra commas make every one of the four parts
                                                    ' find a closing comma, even for a short answer. For
                                                    ' example, "A,B" becomes "A,B,,,,", so parts 3 and 4
                                                    ' read as empty. The key and the mark lists get one
                                                    ' comma so that their last entry also ends in one.
                                                    stuans = qpc.Fields(11 + i).Value & ",,,,"
                                                    corans = rstcorrectans.Fields(i).Value & ","
                                                    rightmarks = rstqpc.Fields(3).Value & ","
                                                    wrongmarks = rstqpc.Fields(4).Value & ","
                                                    stupos = 1
                                                    corpos = 1
                                                    rightpos = 1
                                                    wrongpos = 1
                                                    ' Both mark positions start just after the first
                                                    ' comma, at entry 2, because entry 1 belongs to the
                                                    ' whole-answer cases.
                                                    rightpos = InStr(1, rightmarks, ",", CompareMethod.Binary) + 1
                                                    wrongpos = InStr(1, wrongmarks, ",", CompareMethod.Binary) + 1
                                                    For part = 1 To 4
                                                        ' The marking lists are read in step with the answer
                                                        ' parts. Part n uses entry n+1 of the right-marks
                                                        ' and wrong-marks lists, because the first entry of
                                                        ' each list is kept for the whole-answer cases. The
                                                        ' loop always reads exactly four parts: a short
                                                        ' student answer reads its missing parts as empty,
                                                        ' but the key and every mark list must hold at
                                                        ' least four parts; with fewer, a position comes
                                                        ' back 0 and Mid gets a negative length. Example:
                                                        ' correct "A,B,C,D", student "A,B,X,Y", right marks
                                                        ' "4,1,1,1,1", wrong marks "-1,0,0,0,0" gives
                                                        ' 1+1+0+0 = 2.
                                                        If Mid(UCase(Trim(stuans)), CInt(stupos), CInt(InStr(CInt(stupos), UCase(Trim(stuans)), ",", CompareMethod.Binary) - stupos)) = Mid(UCase(Trim(corans)), CInt(corpos), CInt(InStr(CInt(corpos), UCase(Trim(corans)), ",", CompareMethod.Binary) - corpos)) Then
                                                            totmarks = totmarks + Val(Mid(rightmarks, CInt(rightpos), CInt(InStr(CInt(rightpos), rightmarks, ",", CompareMethod.Binary) - rightpos)))
                                                        Else
                                                            totmarks = totmarks + Val(Mid(wrongmarks, CInt(wrongpos), CInt(InStr(CInt(wrongpos), wrongmarks, ",", CompareMethod.Binary) - wrongpos)))
                                                            wrongcnt = wrongcnt + 1
                                                        End If
                                                        stupos = InStr(CInt(stupos), UCase(Trim(stuans)), ",", CompareMethod.Binary) + 1
                                                        corpos = InStr(CInt(corpos), UCase(Trim(corans)), ",", CompareMethod.Binary) + 1
                                                        rightpos = InStr(CInt(rightpos), rightmarks, ",", CompareMethod.Binary) + 1
                                                        wrongpos = InStr(CInt(wrongpos), wrongmarks, ",", CompareMethod.Binary) + 1
                                                    Next
                                                    ' When all four parts are wrong, the summed total is
                                                    ' replaced by the first wrong-marks entry. For
                                                    ' example, with "-1,0,0,0,0" the score becomes -1
                                                    ' instead of 0.
                                                    If wrongcnt = 4 Then
                                                        totmarks = Val(Mid(wrongmarks, 1, InStr(1, wrongmarks, ",", CompareMethod.Binary) - 1))
                                                    End If
                                                    ' Val turns the late-bound total into a number
                                                    ' before it is stored.
                                                    rstmarks.Fields(3 + i).Value = Val(totmarks)
                                                End If
                                            ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                                GoTo 7
                                            Else
                                                MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
                                                Exit Sub
                                            End If
7:
                                        ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                            GoTo 8
                                        Else
                                            MsgBox("Error in Marking Scheme.  Wrong Answers. Please check.")
                                            Exit Sub
                                        End If
8:
                                    ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                        If rstqpc.State = 1 Then
                                            rstqpc.Close()
                                        End If

                                        ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                        rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(3).Value), " ", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            j = InStr(1, Trim(rstqpc.Fields(3).Value), ",", CompareMethod.Binary)
                                        End If

                                        If Not IsDBNull(rstqpc.Fields(3).Value) Then
                                            k = InStr(1, Trim(rstqpc.Fields(3).Value), ";", CompareMethod.Binary)
                                        End If

                                        If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                            If rstqpc.State = 1 Then
                                                rstqpc.Close()
                                            End If
                                            ss = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & EscapeSqlText(Trim(qpc.Fields(1).Value)) & "'"

                                            rstqpc.Open(ss, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                arrwithcomma1 = InStr(1, Trim(rstqpc.Fields(4).Value), " ", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                j = InStr(1, Trim(rstqpc.Fields(4).Value), ",", CompareMethod.Binary)
                                            End If

                                            If Not IsDBNull(rstqpc.Fields(4).Value) Then
                                                k = InStr(1, Trim(rstqpc.Fields(4).Value), ";", CompareMethod.Binary)
                                            End If

                                            If arrwithcomma1 = 0 And j = 0 And k = 0 Then
                                                ' The number before ';' is the target value, and up
                                                ' to ten characters after it give the percent. For
                                                ' example, "50;10" gives 50 and 10.
                                                tolerance(0) = Val(Mid(rstcorrectans.Fields(i).Value, 1, InStr(1, rstcorrectans.Fields(i).Value, ";", CompareMethod.Binary) - 1))
                                                tolerance(1) = Val(Mid(rstcorrectans.Fields(i).Value, InStr(1, rstcorrectans.Fields(i).Value, ";", CompareMethod.Binary) + 1, 10))
                                                ' Both bounds are inclusive. For example, with
                                                ' "50;10" the band is 45 to 55, so 52 and 55 earn
                                                ' the right mark and 56 earns the wrong mark. Val
                                                ' reads a non-numeric answer as 0.
                                                If Val(UCase(Trim(qpc.Fields(11 + i).Value))) >= tolerance(0) * (1 - tolerance(1) / 100) And Val(UCase(Trim(qpc.Fields(11 + i).Value))) <= tolerance(0) * (1 + tolerance(1) / 100) Then
                                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(3).Value
                                                Else
                                                    rstmarks.Fields(3 + i).Value = rstqpc.Fields(4).Value
                                                End If
                                            ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                                GoTo 9
                                            ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                                GoTo 9
                                            ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                                GoTo 9
                                            Else
                                                MsgBox("Error in Marking Scheme. Correct Answers. Please check.")
                                                Exit Sub
                                            End If
9:
                                        ElseIf arrwithcomma1 > 0 And j = 0 And k = 0 Then
                                            GoTo 10
                                        ElseIf arrwithcomma1 = 0 And j > 0 And k = 0 Then
                                            GoTo 10
                                        ElseIf arrwithcomma1 = 0 And j = 0 And k > 0 Then
                                            GoTo 10
                                        Else
                                            MsgBox("Error in Marking Scheme. Wrong Answers. Please check.")
                                            Exit Sub
                                        End If
10:
                                    Else
                                        ' A key that mixes separators stops the whole run.
                                        MsgBox("Error in correct Answers. Please check.")
                                        Exit Sub
                                    End If

                                    ' Marks column 229 receives final column 9 on every graded
                                    ' question. It is skipped when the source is null.
                                    If Not IsDBNull(qpc.Fields(9).Value) Then
                                        rstmarks.Fields(229).Value = qpc.Fields(9).Value
                                    End If
                                    ' Once this runs, it stays in force for the rest of the Sub. A
                                    ' failed Update, or any later run-time error, moves on to the
                                    ' next statement instead of stopping the evaluation.
                                    On Error Resume Next
                                    ' Saves the row added above. The row stays current, so later
                                    ' questions of the same student edit it and are saved by the
                                    ' next Update. This runs only on graded questions, not on
                                    ' starred or blank ones.
                                    rstmarks.Update()
                                End If
                            Next i
                        End If

                        ' Moves to the next student, and the next pass adds a new marks row.
                        qpc.MoveNext()
                    Loop
                    ' Reached only when all student rows of this code were processed. The
                    ' references are dropped so the next code builds fresh recordsets.
                    ProgressBar1.Visible = False
                    qpc = Nothing
                    rstqpc = Nothing
                    rstcorrectans = Nothing
                    rstselmarks = Nothing
                    rstmarks = Nothing

                End If
            End If
1:          rstqpcodes.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. Convert.ToString
    ''' turns Nothing and DBNull into an empty string. Only the quote is changed, so % and _ in a
    ''' value still act as wildcards in the LIKE queries above.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
End Class
