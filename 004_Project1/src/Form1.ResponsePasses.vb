' Moves response rows into the final table through three passes over the response table. Each pass
' matches rows against the attendance table under looser rules than the one before. A placed row
' is copied into final through Rsf, and then its response row is deleted, so later passes see only
' what earlier passes could not place. Every query and filter uses the form-level connection con4
' and escapes its values through QuoteSql. A note appended to column 9 records which fallback
' placed a row.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Stops with a message box if response or attendance is empty. Otherwise it runs the three
	''' passes in order and shows the completion message only if no branch exits early.
	''' </summary>
	Public Sub p1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles p1.Click
        Dim ans As Object
        Dim Rs, Rsp As ADOR.Recordset
        Dim Rspa As New ADOR.Recordset
        ' Every recordset whose RecordCount is tested gets a client-side cursor before Open,
        ' because a server-side dynamic cursor reports -1 instead of the row count.
        Rspa.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        Dim Rsf, Rscl As ADOR.Recordset
        Dim i As Object, strSql As Object
        Dim Rsa As New ADOR.Recordset
        Rsa.CursorLocation = ADOR.CursorLocationEnum.adUseClient

        ' Response rows are updated or deleted in place as they are handled, so this recordset is
        ' opened with optimistic locking to allow Update and Delete.
        Rsa.Open("select * from response", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        If Rsa.EOF = True Then
            MsgBox("Response table is empty.")
            Exit Sub
        End If
        Rs = New ADOR.Recordset
        Rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient

        Rs.Open("Select * from attendance", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        If Rs.EOF = True Then
            MsgBox("Attendance details are not found. Please check attendance table.")
            Exit Sub
        End If


        Rsf = New ADOR.Recordset
        ' Rsf is only used for AddNew and Update; the rows it receives all come from the copy
        ' loops below.
        Rsf.Open("Select * from final where studentid ='new'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        Rscl = New ADOR.Recordset
        Rscl.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        Rsp = New ADOR.Recordset
        Rsp.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ans = 0
        ' Pass one needs attendance to agree with the response on student ID, question paper code
        ' and OMR sheet number. Rows with a blank student ID are skipped here and in pass two.
        Do While Rsa.EOF = False
            If Not Len(Trim(Rsa.Fields(0).Value)) = 0 Then
                ' Values are trimmed and quote-escaped, so a student ID of ' AB12 ' filters as
                ' AB12. RecordCount then counts only the matching attendance rows.
                Rs.Filter = "StudentID='" & QuoteSql(Trim(Rsa.Fields(0).Value)) & "' AND Qpcode = '" & QuoteSql(Trim(Rsa.Fields(1).Value)) & "' AND OMRSheetno = '" & QuoteSql(Trim(Rsa.Fields(4).Value)) & "'"
                If Rs.RecordCount >= 1 Then
                    ' The same recordset object is reused for every row, and ADO raises an error
                    ' when Open is called on one that is already open, so it is closed first.
                    If Rscl.State = 1 Then Rscl.Close()
                    Rscl.Open("Select * from classes where class='" & QuoteSql(Rsa.Fields(5).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If Rscl.RecordCount > 0 Then
                        If Rsp.State = 1 Then Rsp.Close()
                        Rsp.Open("Select * from correctanswers where qpcode='" & QuoteSql(Rsa.Fields(1).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                        If Rsp.RecordCount > 0 Then
                            Rsf.AddNew()
                            ' Copies response columns 0 through Count-2 by position, so final must
                            ' share the response column order and the last response column is
                            ' never copied; with 11 response columns, indices 0 to 9 are copied.
                            ' Column 2 is taken from attendance column 1 instead.
                            For i = 0 To Rsa.Fields.Count - 2
                                If i = 2 Then
                                    Rsf.Fields(i).Value = Rs.Fields(1).Value
                                Else
                                    Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                End If
                            Next i
                            ' Update errors are checked inline. On failure the message shows the
                            ' error text followed by the student ID, and CancelUpdate discards the
                            ' pending row so the next AddNew starts fresh. On success the response
                            ' row is deleted so later passes no longer see it.
                            On Error Resume Next
                            Rsf.Update()
                            If Err.Number <> 0 Then
                                MsgBox(Err.Description & Rsf.Fields(0).Value)
                                Err.Clear()
                                Rsf.CancelUpdate()
                            Else
                                Rsa.Delete()
                            End If
                            ' Restores normal error raising so failures outside the Update are not
                            ' silently skipped.
                            On Error GoTo 0
                        Else
                            ' The response row stays in the table with this note in column 9, so
                            ' passes two and three still consider it.
                            Rsa.Fields(9).Value = "Correct Answers Not Found"
                            Rsa.Update()
                        End If
                    Else
                        ' Only rows with no class at all get this fallback; a class value that is
                        ' missing from classes leaves the row for later passes.
                        If IsDBNull(Rsa.Fields(5).Value) Then
                            ' Compares the first two characters: student ID AB123 and question
                            ' paper code AB7 both give AB, and only then is the class derived from
                            ' the code.
                            If Microsoft.VisualBasic.Left(Rsa.Fields(0).Value, 2) = Microsoft.VisualBasic.Left(Rsa.Fields(1).Value, 2) Then
                                Rsf.AddNew()
                                For i = 0 To Rsa.Fields.Count - 2
                                    If i = 2 Then
                                        Rsf.Fields(i).Value = Rs.Fields(1).Value
                                    Else
                                        Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                    End If
                                Next i
                                If Rspa.State = 1 Then Rspa.Close()
                                ' The class is found by the two-character code prefix in the
                                ' qpshort column, and the first class returned fills column 5 of
                                ' the new row.
                                Rspa.Open("select class from classes where qpshort='" & QuoteSql(Microsoft.VisualBasic.Left(Rsa.Fields(1).Value, 2)) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                If Rspa.RecordCount > 0 Then
                                    Rsf.Fields(5).Value = Rspa.Fields(0).Value
                                    Rsf.Fields(9).Value = Rsf.Fields(9).Value & "Class not available result processed on Qpcode."
                                    On Error Resume Next
                                    Rsf.Update()
                                    If Err.Number <> 0 Then
                                        MsgBox(Err.Description & Rsf.Fields(0).Value)
                                        Err.Clear()
                                        Rsf.CancelUpdate()
                                    Else
                                        Rsa.Delete()
                                    End If
                                    On Error GoTo 0
                                Else
                                    MsgBox("Please update classes table")
                                    ' Ends the whole handler, so the rest of pass one and all of
                                    ' passes two and three are skipped and no completion message
                                    ' appears.
                                    Exit Sub

                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Clears the filter before moving on, so Rs is unfiltered between rows.
            Rs.Filter = ""
            Rsa.MoveNext()
        Loop
        ' Pass two restarts from the first remaining response row and matches on student ID and
        ' OMR sheet number only, so a row whose question paper code disagrees with attendance can
        ' still be placed.
        Rsa.MoveFirst()
        Do While Rsa.EOF = False
            If Not Len(Trim(Rsa.Fields(0).Value)) = 0 Then
                Rs.Filter = "StudentID='" & QuoteSql(Trim(Rsa.Fields(0).Value)) & "' AND OMRSheetno = '" & QuoteSql(Trim(Rsa.Fields(4).Value)) & "'"
                If Rs.RecordCount >= 1 Then
                    If Rscl.State = 1 Then Rscl.Close()
                    Rscl.Open("Select * from classes where class='" & QuoteSql(Rsa.Fields(5).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If Rscl.RecordCount > 0 Then
                        If Rsp.State = 1 Then Rsp.Close()
                        ' Answers are looked up first for the attendance code (attendance column
                        ' 3). The response code is tried only when the prefix check below fails or
                        ' no answers exist for the attendance code.
                        Rsp.Open("Select * from correctanswers where qpcode='" & QuoteSql(Rs.Fields(3).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                        If Rsp.RecordCount > 0 Then
                            ' When the student ID prefix matches the attendance code, the
                            ' attendance code is trusted and written into column 1 of the final
                            ' row.
                            If Microsoft.VisualBasic.Left(Rsa.Fields(0).Value, 2) = Microsoft.VisualBasic.Left(Rs.Fields(3).Value, 2) Then
                                Rsf.AddNew()
                                For i = 0 To Rsa.Fields.Count - 2
                                    If i = 2 Then
                                        Rsf.Fields(i).Value = Rs.Fields(1).Value
                                    ElseIf i = 1 Then
                                        Rsf.Fields(i).Value = Rs.Fields(3).Value
                                    Else
                                        Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                    End If
                                Next i
                                Rsf.Fields(9).Value = Rsf.Fields(9).Value & "Qpcode on OMR wrong. Result Processed on attendance QPcode."
                                On Error Resume Next
                                Rsf.Update()
                                If Err.Number <> 0 Then
                                    MsgBox(Err.Description & Rsf.Fields(0).Value)
                                    Err.Clear()
                                    Rsf.CancelUpdate()
                                Else
                                    Rsa.Delete()
                                End If
                                On Error GoTo 0
                            Else
                                ' Otherwise the response code is tried, and it is accepted only if
                                ' its prefix matches the student ID. When neither code fits, the
                                ' response row is left untouched.
                                If Rsp.State = 1 Then Rsp.Close()
                                Rsp.Open("Select * from correctanswers where qpcode='" & QuoteSql(Rsa.Fields(1).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                                If Rsp.RecordCount > 0 Then
                                    If Microsoft.VisualBasic.Left(Rsa.Fields(0).Value, 2) = Microsoft.VisualBasic.Left(Rsa.Fields(1).Value, 2) Then
                                        Rsf.AddNew()
                                        For i = 0 To Rsa.Fields.Count - 2
                                            If i = 2 Then
                                                Rsf.Fields(i).Value = Rs.Fields(1).Value
                                            Else
                                                Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                            End If
                                        Next i
                                        Rsf.Fields(9).Value = Rsf.Fields(9).Value & "Qpcode on Attendance is wrong. Result Processed on OMR QPcode."
                                        On Error Resume Next
                                        Rsf.Update()
                                        If Err.Number <> 0 Then
                                            MsgBox(Err.Description & Rsf.Fields(0).Value)
                                            Err.Clear()
                                            Rsf.CancelUpdate()
                                        Else
                                            Rsa.Delete()
                                        End If
                                        On Error GoTo 0
                                    End If
                                End If
                            End If
                        Else
                            ' Same fallback as above, reached when the attendance code has no
                            ' correctanswers row at all.
                            If Rsp.State = 1 Then Rsp.Close()
                            Rsp.Open("Select * from correctanswers where qpcode='" & QuoteSql(Rsa.Fields(1).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                            If Rsp.RecordCount > 0 Then
                                If Microsoft.VisualBasic.Left(Rsa.Fields(0).Value, 2) = Microsoft.VisualBasic.Left(Rsa.Fields(1).Value, 2) Then
                                    Rsf.AddNew()
                                    For i = 0 To Rsa.Fields.Count - 2
                                        If i = 2 Then
                                            Rsf.Fields(i).Value = Rs.Fields(1).Value
                                        Else
                                            Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                        End If
                                    Next i
                                    Rsf.Fields(9).Value = Rsf.Fields(9).Value & "Qpcode on Attendance is wrong. Result Processed on OMR QPcode."
                                    On Error Resume Next
                                    Rsf.Update()
                                    If Err.Number <> 0 Then
                                        MsgBox(Err.Description & Rsf.Fields(0).Value)
                                        Err.Clear()
                                        Rsf.CancelUpdate()
                                    Else
                                        Rsa.Delete()
                                    End If
                                    On Error GoTo 0
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Rs.Filter = ""
            Rsa.MoveNext()
        Loop
        ' Attendance is closed and reopened unfiltered before pass three, and the empty check is
        ' repeated.
        strSql = "select * from attendance "
        If Rs.State = 1 Then Rs.Close()
        Rs.Open(strSql, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If Rs.EOF = True Then
            MsgBox("Attendance details are not found. Please check attendance table.")
            Exit Sub
        End If

        ' Requery re-runs the response query, so rows deleted in passes one and two are gone and
        ' the cursor is back at the first row.
        Rsa.Requery()
        Do While Rsa.EOF = False
            ' Pass three ignores the response student ID and code. It matches on OMR sheet number
            ' plus the response name trimmed and upper-cased, so ' abc ' becomes ABC. Unlike the
            ' earlier passes, it also runs for rows with a blank student ID.
            Rs.Filter = "OMRSheetno = '" & QuoteSql(Trim(Rsa.Fields(4).Value)) & "' AND Name = '" & QuoteSql(UCase(Trim(Rsa.Fields(2).Value))) & "'"
            If Rs.RecordCount >= 1 Then
                If Rscl.State = 1 Then Rscl.Close()
                Rscl.Open("Select * from classes where class='" & QuoteSql(Rsa.Fields(5).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                If Rscl.RecordCount > 0 Then
                    If Rsp.State = 1 Then Rsp.Close()
                    Rsp.Open("Select * from correctanswers where qpcode='" & QuoteSql(Rs.Fields(3).Value) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If Rsp.RecordCount > 0 Then
                        ' Both values here come from attendance: its student ID (column 0) prefix
                        ' must match its own code (column 3). Columns 0 and 1 of the final row
                        ' then come from attendance, while column 2 keeps the response value.
                        If Microsoft.VisualBasic.Left(Rs.Fields(0).Value, 2) = Microsoft.VisualBasic.Left(Rs.Fields(3).Value, 2) Then
                            Rsf.AddNew()
                            For i = 0 To Rsa.Fields.Count - 2
                                If i = 0 Then
                                    Rsf.Fields(i).Value = Rs.Fields(0).Value
                                ElseIf i = 1 Then
                                    Rsf.Fields(i).Value = Rs.Fields(3).Value
                                Else
                                    Rsf.Fields(i).Value = Rsa.Fields(i).Value
                                End If
                            Next i
                            
                            Rsf.Fields(9).Value = Rsf.Fields(9).Value & "Qpcode and SID Mismatch. Result processed on Attendance data with Name verification."
                            On Error Resume Next
                            Rsf.Update()
                            If Err.Number <> 0 Then
                                MsgBox(Err.Description & Rsf.Fields(0).Value)
                                Err.Clear()
                                Rsf.CancelUpdate()
                            Else
                                Rsa.Delete()
                            End If
                            On Error GoTo 0
                        End If
                    End If
                End If
            End If

            Rs.Filter = ""
            Rsa.MoveNext()
        Loop

        MsgBox("PASS1 ....Completed  ....... ")
    End Sub
	
	
	''' <summary>
	''' Doubles each single quote so a value cannot end a quoted SQL literal early; O'Brien becomes
	''' O''Brien. Concatenating with an empty string first turns the value into text, so Nothing
	''' becomes an empty string.
	''' </summary>
	Private Function QuoteSql(ByVal value As Object) As String
		Return Replace("" & value, "'", "''")
	End Function
	
	
	''' <summary>
	''' Has no body, so clicking p2 does nothing.
	''' </summary>
	Public Sub p2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles p2.Click
	End Sub
	
	
	''' <summary>
	''' Has no body, so clicking p3 does nothing.
	''' </summary>
	Public Sub p3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles p3.Click
	End Sub
	
	
	Public Sub pa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pa.Click
		' Show opens Form12 through its default instance without blocking, so this form stays
		' usable.
		Form12.Show()
	End Sub
	
	
	''' <summary>
	''' Has no body, so clicking pat does nothing.
	''' </summary>
	Public Sub pat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pat.Click
	End Sub
End Class
