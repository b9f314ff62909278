' Re-marks stored answer sheets for the question-paper code the user types in. It first checks
' that the schedule's adjacent subjects differ and that answer rows, a marking scheme and a key
' exist. It then walks each row of final, opens the student's marks row and rewrites up to 225
' question marks in it. The shape of each question's key in CorrectAnswers picks the rule: an
' asterisk, an exact match, space-separated alternatives, comma-separated parts scored one by one,
' or a semicolon target with a percentage tolerance. The MarkingScheme row whose FromQn..ToQn
' range covers the question supplies the marks, and all queries share the connection con4.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every working variable is a late-bound Object, so comparisons and arithmetic are resolved at
    ''' run time. An unassigned one such as t3 compares like zero on its first use.
    ''' </summary>
    Public Sub feq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles feq.Click
        Dim qrs As Object
        Dim i, j, k As Object
        Dim tr1 As ADOR.Recordset
        Dim qrProg, i1, j1, k1, tmarks, l1, l2, i3, i4 As Object
        Dim i2, Status, t3 As Object
        Dim qry, correct As Object
        Dim x, Z As Object
        Dim starttot, endtot, start, m, A1 As Object
        Dim r, endw As Object
        Dim noc, Tpercent, abc As Object
        Dim per As Object
        Dim ABC1, toMarks, AWhereClause, ab As Object
        Dim g As Object
        Dim roww As Object
        Dim Val1, Val2, Val3, count1, s, scount As Object
        Dim tab(4) As Object
        Dim wq(4) As Object
        Dim sm(4) As Object
        Dim qcount(4) As Object
        ' per1 holds the target and the tolerance percentage parsed from a semicolon key. Only its
        ' first two slots are used.
        Dim per1(5) As Object

        ' InputBox returns an empty string both for a blank entry and for Cancel, so either one
        ' skips the whole run.
        ABC1 = InputBox("Enter the Qp Code to Revaluation.", "Re Evaluation", "")
        If ABC1 <> "" Then
            Dim rc As New ADOR.Recordset
            rc.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' The code is trimmed, upper-cased and has its quotes doubled before going into the
            ' query. The trailing % makes it a prefix, so "AB" also selects "AB1" and "AB2".
            rc.Open("select subject1,subject2,subject3,subject4,subject5,subject6  from testschedulesv where qpcode like '" & Replace(UCase(Trim(ABC1)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

            ' With no schedule row the subject check is skipped and the run carries on.
            If rc.EOF Then
            Else
                ' Only neighbouring subjects are compared, and a null on either side skips that
                ' pair. For example, subject 1 equal to subject 3 is not caught here.
                If Not IsDBNull(rc.Fields(0).Value) AndAlso Not IsDBNull(rc.Fields(1).Value) AndAlso rc.Fields(0).Value = rc.Fields(1).Value Then
                    MsgBox("Subject 1 and Subject 2 are same. Can not finalise")
                    Exit Sub
                ElseIf Not IsDBNull(rc.Fields(1).Value) AndAlso Not IsDBNull(rc.Fields(2).Value) AndAlso rc.Fields(1).Value = rc.Fields(2).Value Then
                    MsgBox("Subject 2 and Subject 3 are same. Can not finalise")
                    Exit Sub
                ElseIf Not IsDBNull(rc.Fields(2).Value) AndAlso Not IsDBNull(rc.Fields(3).Value) AndAlso rc.Fields(2).Value = rc.Fields(3).Value Then
                    MsgBox("Subject 3 and Subject 4 are same. Can not finalise")
                    Exit Sub
                ElseIf Not IsDBNull(rc.Fields(3).Value) AndAlso Not IsDBNull(rc.Fields(4).Value) AndAlso rc.Fields(3).Value = rc.Fields(4).Value Then
                    MsgBox("Subject 4 and Subject 5 are same. Can not finalise")
                    Exit Sub
                ElseIf Not IsDBNull(rc.Fields(4).Value) AndAlso Not IsDBNull(rc.Fields(5).Value) AndAlso rc.Fields(4).Value = rc.Fields(5).Value Then
                    MsgBox("Subject 5 and Subject 6 are same. Can not finalise")
                    Exit Sub
                End If
            End If
            Dim rs2 As New ADOR.Recordset
            rs2.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' Each final row carries its own full code in field 1, and later lookups use that code
            ' rather than the typed prefix.
            rs2.Open("Select * from final where qpcode like '" & Replace(UCase(Trim(ABC1)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs2.EOF Then
                MsgBox("No Data to evaluate")
                Exit Sub
            End If
            Dim rs1 As New ADOR.Recordset
            rs1.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' Only the first distinct code found here feeds the key check below. Each row is
            ' checked again later against its own code.
            rs1.Open("Select distinct qpcode from MarkingScheme where Qpcode like '" & Replace(UCase(Trim(ABC1)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs1.EOF Then
                MsgBox("No Marking Scheme is available.")
                Exit Sub
            End If

            Dim rsm As New ADOR.Recordset

            ' LIKE without a wildcard matches the code as it stands. This only confirms that a key
            ' exists before any row is touched.
            rsm.Open("Select * from CorrectAnswers where qpcode like '" & Replace(rs1.Fields(0).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rsm.EOF Then
                MsgBox("Correct Answers table is empty.")
                Exit Sub
            End If

            Dim rsmarks As New ADOR.Recordset
            ProgressBar1.Visible = True

            ProgressBar1.Minimum = 0
            ' The client-side cursor set above lets RecordCount report the full row count before
            ' iteration, so each row advances the bar by one.
            ProgressBar1.Maximum = rs2.RecordCount
            ProgressBar1.Value = 0
            If Not rs2.EOF Then
                rs2.MoveFirst()
            End If

            Do While Not rs2.EOF
                ' The empty loop only spends time before each row, and no data depends on it.
                For i = 0 To 400000
                Next

                ' The guard keeps Value from passing Maximum and raising an error.
                If ProgressBar1.Value < ProgressBar1.Maximum Then
                    ProgressBar1.Value = ProgressBar1.Value + 1
                End If
                If rsmarks.State = 1 Then rsmarks.Close()
                ' The marks row is found by final's field 0 as studentid and its trimmed field 1
                ' as qpcode. The recordset is closed first because it is reopened for every row.
                rsmarks.Open("Select * from marks where studentid ='" & Replace(rs2.Fields(0).Value & "", "'", "''") & "' and qpcode= '" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)


                ' A missing marks row is only reported. The code updates existing marks rows and
                ' never inserts one.
                If Not rsmarks.EOF Then
                    If rs1.State = 1 Then rs1.Close()


                    ' The scheme and key are reopened with this row's exact code, since the typed
                    ' prefix may cover several codes.
                    rs1.Open("Select * from MarkingScheme where Qpcode='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                    If rs1.EOF Then
                        MsgBox("Error in finding Qpcode in MarkingScheme.")
                        Exit Sub
                    End If
                    If rsm.State = 1 Then rsm.Close()
                    rsm.Open("Select * from CorrectAnswers where Qpcode='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If rsm.EOF Then
                        MsgBox("Error in finding the Correct answers for the Qpcode")
                        Exit Sub
                    End If
                    Dim rsx As New ADOR.Recordset
                    ' The studeval row is matched on the same id as enrollmentno. When there is
                    ' none, the marks row keeps its field 1 as it was.
                    rsx.Open("Select * from studeval where enrollmentno = '" & Replace(rs2.Fields(0).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                    If rsx.EOF Then
                    Else
                        rsmarks.Fields(1).Value = rsx.Fields(4).Value
                    End If
                    rsx.Close()
                    ' Question i reads its key from rsm field i and the answer from final field
                    ' 11+i, and writes the mark to marks field 3+i. For question 1 that is key
                    ' field 1, answer field 12 and mark field 4.
                    For i = 1 To 225
                        ' A null key leaves that question's stored mark untouched.
                        If Not IsDBNull(rsm.Fields(i).Value) Then
                            ' The asterisk test comes before any look at the answer, so a null or
                            ' blank answer still gets the mark.
                            If Trim(rsm.Fields(i).Value) = "*" Then
                                If rs1.State = 1 Then rs1.Close()
                                ' This picks the scheme row whose range covers the question; for
                                ' example, i=12 matches FromQn 11, ToQn 20. Field 3 is the mark
                                ' given on a match and field 4 the mark otherwise.
                                qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                                rsmarks.Fields(3 + i).Value = rs1.Fields(3).Value


                            Else

                                ' A null answer skips the question and keeps its stored mark. An
                                ' answer that is blank after Trim is set to 0 instead.
                                If IsDBNull(rs2.Fields(11 + i).Value) Then
                                    GoTo 3
                                End If
                                If Trim(rs2.Fields(11 + i).Value) = "" Then
                                    rsmarks.Fields(3 + i).Value = 0
                                    GoTo 3
                                End If
                                ' The positions of space, comma and semicolon in the key choose
                                ' the rule. "A" gives all zeros, "A B" i1=2, "A,B,C,D" j1=2 and
                                ' "50;10" k1=3.
                                If Not IsDBNull(rsm.Fields(i).Value) Then i1 = InStr(1, Trim(rsm.Fields(i).Value), " ")
                                If Not IsDBNull(rsm.Fields(i).Value) Then j1 = InStr(1, Trim(rsm.Fields(i).Value), ",")
                                If Not IsDBNull(rsm.Fields(i).Value) Then k1 = InStr(1, Trim(rsm.Fields(i).Value), ";")

                                ' The same three variables are then reused to classify scheme
                                ' fields 3 and 4 in turn. If a field is null, the earlier
                                ' positions carry over unchanged.
                                If i1 = 0 And j1 = 0 And k1 = 0 Then

                                    If rs1.State = 1 Then rs1.Close()
                                    qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                    rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                    ' A plain key is marked only when both scheme fields are plain
                                    ' too. A single separator in either field leaves the mark
                                    ' unchanged, and a mix of separators stops the run.
                                    If Not IsDBNull(rs1.Fields(3).Value) Then i1 = InStr(1, Trim(rs1.Fields(3).Value), " ")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then j1 = InStr(1, Trim(rs1.Fields(3).Value), ",")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then k1 = InStr(1, Trim(rs1.Fields(3).Value), ";")
                                    If i1 = 0 And j1 = 0 And k1 = 0 Then
                                        If rs1.State = 1 Then rs1.Close()
                                        qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                        rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rs1.Fields(4).Value) Then i1 = InStr(1, Trim(rs1.Fields(4).Value), " ")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then j1 = InStr(1, Trim(rs1.Fields(4).Value), ",")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then k1 = InStr(1, Trim(rs1.Fields(4).Value), ";")
                                        If i1 = 0 And j1 = 0 And k1 = 0 Then
                                            ' The comparison is upper-cased and trimmed, so "b "
                                            ' matches a key of "B".
                                            If UCase(Trim(rs2.Fields(11 + i).Value)) = UCase(Trim(rsm.Fields(i).Value)) Then
                                                rsmarks.Fields(3 + i).Value = rs1.Fields(3).Value
                                            Else
                                                rsmarks.Fields(3 + i).Value = rs1.Fields(4).Value
                                            End If
                                        ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                        Else
                                            ' Exit Sub ends the whole run, and marks rows already
                                            ' updated for earlier students stay saved.
                                            MsgBox("Error in Marking Scheme. Please check.")
                                            Exit Sub
                                        End If
                                    ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                    Else
                                        MsgBox("Error in Marking Scheme. Please check.")
                                        Exit Sub
                                    End If
                                ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                    ' A space-only key lists alternatives, and a match with any
                                    ' one of them earns field 3. Both scheme fields must again be
                                    ' plain.
                                    If rs1.State = 1 Then rs1.Close()
                                    qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                    rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                    If Not IsDBNull(rs1.Fields(3).Value) Then i1 = InStr(1, Trim(rs1.Fields(3).Value), " ")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then j1 = InStr(1, Trim(rs1.Fields(3).Value), ",")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then k1 = InStr(1, Trim(rs1.Fields(3).Value), ";")
                                    If i1 = 0 And j1 = 0 And k1 = 0 Then
                                        If rs1.State = 1 Then rs1.Close()
                                        qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                        rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rs1.Fields(4).Value) Then i1 = InStr(1, Trim(rs1.Fields(4).Value), " ")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then j1 = InStr(1, Trim(rs1.Fields(4).Value), ",")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then k1 = InStr(1, Trim(rs1.Fields(4).Value), ";")
                                        If i1 = 0 And j1 = 0 And k1 = 0 Then
                                            ' l1 is where the next alternative starts in the key.
                                            ' It starts at 1 for each question.
                                            l1 = 1
                                            count1 = 0
                                            Do
                                                ' i2 is the next space at or after l1, and zero
                                                ' means the alternative from l1 is the last one.
                                                If Not IsDBNull(rsm.Fields(i).Value) Then i2 = InStr(l1, UCase(Trim(rsm.Fields(i).Value)), " ")
                                                ' Mid with the key's full length as its length
                                                ' simply takes the rest of the key from l1.
                                                If i2 = 0 Then
                                                    If UCase(Trim(rs2.Fields(11 + i).Value)) = Mid(UCase(Trim(rsm.Fields(i).Value)), l1, Len(Trim(rsm.Fields(i).Value))) Then
                                                        rsmarks.Fields(3 + i).Value = rs1.Fields(3).Value
                                                        t3 = 5
                                                    End If
                                                    Exit Do
                                                End If
                                                ' Trace for key "A B" and answer "b": i2=2 and "A"
                                                ' fails, so l1 becomes 3. Then i2=0, and "B" matches
                                                ' at the last alternative, giving field 3.
                                                If UCase(Trim(rs2.Fields(11 + i).Value)) = Mid(UCase(Trim(rsm.Fields(i).Value)), l1, i2 - l1) Then
                                                    rsmarks.Fields(3 + i).Value = rs1.Fields(3).Value
                                                    t3 = 5
                                                    Exit Do
                                                End If
                                                count1 = count1 + 1
                                                l1 = i2 + 1
                                            Loop
                                            ' t3 is set to 5 only on a match, so any other outcome
                                            ' gives field 4.
                                            If t3 <> 5 Then
                                                rsmarks.Fields(3 + i).Value = rs1.Fields(4).Value
                                            End If
                                            ' t3 is cleared here so the next question does not
                                            ' inherit this question's match.
                                            t3 = 0
                                        ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                        Else
                                            MsgBox("Error in Marking Scheme. Please check.")
                                            Exit Sub
                                        End If
                                    ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                    Else
                                        MsgBox("Error in Marking Scheme. Please check.")
                                        Exit Sub
                                    End If
                                ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then
                                    ' A comma key is scored part by part only when scheme fields 3
                                    ' and 4 also hold comma lists. Other separator mixes leave the
                                    ' mark unchanged or stop the run.
                                    If rs1.State = 1 Then rs1.Close()
                                    qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                    rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                    If Not IsDBNull(rs1.Fields(3).Value) Then i1 = InStr(1, Trim(rs1.Fields(3).Value), " ")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then j1 = InStr(1, Trim(rs1.Fields(3).Value), ",")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then k1 = InStr(1, Trim(rs1.Fields(3).Value), ";")
                                    If i1 = 0 And j1 = 0 And k1 = 0 Then

                                    ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then
                                        If rs1.State = 1 Then rs1.Close()
                                        qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                        rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rs1.Fields(4).Value) Then i1 = InStr(1, Trim(rs1.Fields(4).Value), " ")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then j1 = InStr(1, Trim(rs1.Fields(4).Value), ",")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then k1 = InStr(1, Trim(rs1.Fields(4).Value), ";")
                                        If i1 = 0 And j1 = 0 And k1 = 0 Then

                                        ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then
                                            ' An exact match of the whole answer gets the first
                                            ' entry of field 3. For "4,1,1,1,1" that is 4.
                                            If UCase(Trim(rs2.Fields(11 + i).Value)) = UCase(Trim(rsm.Fields(i).Value)) Then
                                                rsmarks.Fields(3 + i).Value = Val(Mid(UCase(Trim(rs1.Fields(3).Value)), 1, InStr(1, UCase(Trim(rs1.Fields(3).Value)), ",") - 1))
                                            Else
                                                qrProg = 0
                                                s = 0
                                                ' Trailing commas are appended so that every part,
                                                ' including the last, ends in a comma for InStr to
                                                ' find. A short answer reads its missing parts as
                                                ' empty. The key needs at least four parts, and
                                                ' fields 3 and 4 each need at least five entries.
                                                ' Fewer gives Mid a negative length.
                                                Status = rs2.Fields(11 + i).Value & ",,,,"
                                                correct = rsm.Fields(i).Value & ","
                                                i3 = rs1.Fields(3).Value & ","
                                                i4 = rs1.Fields(4).Value & ","
                                                x = 1
                                                Z = 1
                                                A1 = 1
                                                endtot = 1
                                                A1 = InStr(1, i3, ",") + 1
                                                endtot = InStr(1, i4, ",") + 1
                                                ' Exactly four parts are compared, and any key parts
                                                ' past the fourth are ignored. A1 and endtot start
                                                ' after the first comma, so parts use entries 2 to 5
                                                ' of fields 3 and 4. Entry 1 is kept for the
                                                ' full-match and all-wrong cases.
                                                For start = 1 To 4
                                                    ' Trace for key "A,B,C,D", answer "A,X,C,D", field 3
                                                    ' "4,1,1,1,1" and field 4 "0,0,0,0,0". Parts 1, 3
                                                    ' and 4 add 1 each, part 2 adds 0, s ends at 1, and
                                                    ' the mark is 3.
                                                    If Mid(UCase(Trim(Status)), x, InStr(x, UCase(Trim(Status)), ",") - x) = Mid(UCase(Trim(correct)), Z, InStr(Z, UCase(Trim(correct)), ",") - Z) Then
                                                        qrProg = qrProg + Val(Mid(i3, A1, InStr(A1, i3, ",") - A1))
                                                    Else
                                                        qrProg = qrProg + Val(Mid(i4, endtot, InStr(endtot, i4, ",") - endtot))
                                                        s = s + 1
                                                    End If
                                                    ' Each pointer moves just past its current comma, so
                                                    ' the four pointers stay on the same part number.
                                                    x = InStr(x, UCase(Trim(Status)), ",") + 1
                                                    Z = InStr(Z, UCase(Trim(correct)), ",") + 1
                                                    A1 = InStr(A1, i3, ",") + 1
                                                    endtot = InStr(endtot, i4, ",") + 1
                                                Next start
                                                ' When all four parts miss, the first entry of field
                                                ' 4 replaces the summed part marks.
                                                If s = 4 Then
                                                    qrProg = Val(Mid(i4, 1, InStr(1, i4, ",") - 1))
                                                End If
                                                ' Val turns the late-bound sum into a number before
                                                ' it is stored.
                                                rsmarks.Fields(3 + i).Value = Val(qrProg)

                                            End If
                                        ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                        Else
                                            MsgBox("Error in Marking Scheme. Please check.")
                                            Exit Sub
                                        End If

                                    ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                    Else
                                        MsgBox("Error in Marking Scheme. Please check.")
                                        Exit Sub
                                    End If
                                ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then
                                    ' A semicolon key is a numeric target with a tolerance. Scheme
                                    ' fields 3 and 4 must both be plain values.
                                    If rs1.State = 1 Then rs1.Close()
                                    qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                    rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                    If Not IsDBNull(rs1.Fields(3).Value) Then i1 = InStr(1, Trim(rs1.Fields(3).Value), " ")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then j1 = InStr(1, Trim(rs1.Fields(3).Value), ",")
                                    If Not IsDBNull(rs1.Fields(3).Value) Then k1 = InStr(1, Trim(rs1.Fields(3).Value), ";")

                                    If i1 = 0 And j1 = 0 And k1 = 0 Then
                                        If rs1.State = 1 Then rs1.Close()
                                        qrs = "select * from MarkingScheme where " & i & " >= FromQn  AND " & i & "<= ToQn AND Qpcode ='" & Replace(Trim(rs2.Fields(1).Value), "'", "''") & "'"
                                        rs1.Open(qrs, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                        If Not IsDBNull(rs1.Fields(4).Value) Then i1 = InStr(1, Trim(rs1.Fields(4).Value), " ")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then j1 = InStr(1, Trim(rs1.Fields(4).Value), ",")
                                        If Not IsDBNull(rs1.Fields(4).Value) Then k1 = InStr(1, Trim(rs1.Fields(4).Value), ";")

                                        If i1 = 0 And j1 = 0 And k1 = 0 Then
                                            ' Text before the semicolon is the target. Val reads
                                            ' leading digits, so "50;10" gives 50.
                                            per1(0) = Val(Mid(rsm.Fields(i).Value, 1, InStr(1, rsm.Fields(i).Value, ";") - 1))
                                            ' Up to ten characters after the semicolon give the
                                            ' tolerance percentage, 10 in "50;10".
                                            per1(1) = Val(Mid(rsm.Fields(i).Value, InStr(1, rsm.Fields(i).Value, ";") + 1, 10))
                                            ' Val of the answer is tested inclusively against
                                            ' target times one minus and one plus the percentage.
                                            ' "50;10" accepts 45 to 55, and a non-numeric answer
                                            ' reads as 0.
                                            If Val(UCase(Trim(rs2.Fields(11 + i).Value))) >= per1(0) * (1 - per1(1) / 100) And Val(UCase(Trim(rs2.Fields(11 + i).Value))) <= per1(0) * (1 + per1(1) / 100) Then
                                                rsmarks.Fields(3 + i).Value = rs1.Fields(3).Value
                                            Else
                                                rsmarks.Fields(3 + i).Value = rs1.Fields(4).Value
                                            End If
                                        ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                        ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                        Else
                                            MsgBox("Error in Marking Scheme. Correct Answers. Please check.")
                                            Exit Sub
                                        End If
                                    ElseIf i1 > 0 And j1 = 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 > 0 And k1 = 0 Then

                                    ElseIf i1 = 0 And j1 = 0 And k1 > 0 Then

                                    Else
                                        MsgBox("Error in Marking Scheme. Please check.")
                                        Exit Sub
                                    End If
                                Else
                                    ' A key mixing two or more kinds of separator, such as "A, B",
                                    ' stops the run here.
                                    MsgBox("Error in correct Answers. Please check.")
                                    Exit Sub
                                End If
                            End If
                        End If
3:
                    Next i
                    ' The row is written once, after all 225 questions, together with the studeval
                    ' value copied earlier. A run stopped before this point leaves the current
                    ' student's changes unsaved.
                    rsmarks.Update()
                Else
                    ' The loop carries on with the next final row after this message.
                    MsgBox(" Student ID not found " & rs2.Fields(0).Value & " for Qp code " & rs2.Fields(1).Value)
                End If

                ' MoveNext runs whether or not a marks row was found, so every final row is
                ' visited once.
                rs2.MoveNext()
            Loop
            ' The bar is hidden and the completion message shown only when the loop ends normally.
            ' The early exits above return before reaching here.
            ProgressBar1.Visible = False
            MsgBox(" Re Evaluation Completed. ")
        End If

    End Sub

End Class
