' Moves answer rows for one question paper from the response table into the final table, once that
' paper's schedule, correct answers and marking scheme exist. Command1_Click reads the batch code
' from Text1 and the paper code from Text2, and opens recordsets over the shared connection con4.
' It checks each prerequisite, then copies each response row whose student appears in studeval and
' deletes the copied source row. At the end it reports how many response rows remain and works out
' how many final rows were added, measured against a count held on Form1. The other handlers close
' the form and pass layout and painting to Form1.
Option Strict Off
Option Explicit On
Imports ADOR
Friend Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound counts filled at the end of Command1_Click. TransCnt is the final-table row count
    ''' after the run minus Form1.before_final_cnt.
    ''' </summary>
    Dim After_Final_Cnt, TransCnt As Object
    Dim res_count As Integer

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so user text can sit inside a quoted SQL or Filter literal, e.g.
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Closes each given recordset whose State is 1 (open) and skips Nothing entries and ones never
    ''' opened. This lets every exit path pass its whole list without tracking which opens ran.
    ''' </summary>
    Private Shared Sub CloseRecordsets(ByVal ParamArray sets() As ADOR.Recordset)
        For Each rs As ADOR.Recordset In sets
            If rs IsNot Nothing AndAlso rs.State = 1 Then rs.Close()
        Next
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        ' Both the batch code and the paper code must be non-blank after trimming before any table
        ' is opened.
        If IsDBNull(Text1.Text) = True Or Trim(Text1.Text) = "" Or IsDBNull(Text2.Text) = True Or Trim(Text2.Text) = "" Then

            MsgBox("Sorry, No sufficient information is given for processing.")
            Exit Sub

        End If
        Dim rseresp As New ADOR.Recordset
        Dim j, i, totrec, exitrec, k, l, tot As Object
        Dim rsesel, rseins, rscalculate, rseinsert, rsefinalcount, rsest As New ADOR.Recordset
        Dim stn As String
        ' The paper code is used as a LIKE prefix, so a code of 1234 also matches 12345 rows. If
        ' no response rows match, there is nothing to move.
        rseresp.Open("select * from response where qpcode like '" + SqlText(Trim(Text2.Text)) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rseresp.EOF = True Then
            MsgBox("Response table is empty.")
            CloseRecordsets(rseresp)
            Exit Sub
        End If
        totrec = rseresp.RecordCount
        ' Client-side cursors are set on the recordsets whose Filter and RecordCount are read
        ' later, so those counts come from rows held locally.
        rsesel.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rsesel.Open("select * from studeval", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rsesel.EOF = True Then
            MsgBox("student details are not found. Please check cTable.")
            CloseRecordsets(rseresp, rsesel)
            Exit Sub
        End If

        ' The final table is opened for the same paper-code prefix and receives the copied rows
        ' through AddNew and Update.
        rseinsert.Open("Select * from final where qpcode like '" + SqlText(Trim(Text2.Text)) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        rseins.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rseins.Open("Select * from CorrectAnswers where qpcode like '" + SqlText(Trim(Text2.Text)) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rseins.EOF = True Then
            MsgBox("Correct Answers are not found. Please check.")
            CloseRecordsets(rseresp, rsesel, rseinsert, rseins)
            Exit Sub
        End If
        Dim rsems As New ADOR.Recordset
        rsems.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rsems.Open("Select * from MarkingScheme where qpcode like '" + SqlText(Trim(Text2.Text)) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rsems.EOF = True Then
            MsgBox("Marking Schemes are not found. Please check.")
            CloseRecordsets(rseresp, rsesel, rseinsert, rseins, rsems)
            Exit Sub
        End If
        Dim rses As New ADOR.Recordset
        rses.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' Test schedules are matched on only the first six characters of the paper code, while the
        ' other tables use the whole trimmed code.
        rses.Open("Select * from testschedules where qpcode like '" + SqlText(Microsoft.VisualBasic.Left(Trim(Text2.Text), 6)) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rses.EOF = True Then
            MsgBox("Test Schedules are not found. Please check.")
            CloseRecordsets(rseresp, rsesel, rseinsert, rseins, rsems, rses)
            Exit Sub
        End If
        Dim rseba As New ADOR.Recordset
        rseba.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' k encodes which boxes are filled: 1 for a filled batch box or 2 for an empty one, plus 4
        ' for a filled paper code or 3 for an empty one. With both filled, as the check at the top
        ' requires, k ends at 5.
        k = 0
        If IsDBNull(Text1.Text) = True Or Trim(Text1.Text) = "" Then

            MsgBox("Batch Code / Batch Lot is empty.", MsgBoxStyle.Information)
            k = k + 2
        Else
            k = k + 1
            If rseba.State = 1 Then
                rseba.Close()
            End If

            rseba.Open("Select * from batchassociation where batchcode like '" + SqlText(UCase(Trim(Text1.Text))) + "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            ' A batch-code prefix with no batchassociation rows stops the run here.
            If rseba.RecordCount = 0 Then
                MsgBox(" Batch Details not available.")
                CloseRecordsets(rseresp, rsesel, rseinsert, rseins, rsems, rses, rseba)
                Exit Sub
            End If
        End If

        If IsDBNull(Text2.Text) = True Or Trim(Text2.Text) = "" Then
            MsgBox("Question Paper Code is Empty.", MsgBoxStyle.Information)
            k = k + 3
        Else
            k = k + 4
            ' j adds 1 for a schedule, 2 for correct answers and 3 for a marking scheme, so only a
            ' sum of 6 means all three were found. Any lower sum closes the recordsets and exits
            ' with a message.
            j = 0
            ' The schedule filter compares Qpcode as a number. For 123456XY, the first six
            ' characters give 123456.
            rses.Filter = "Qpcode=" + CStr(Val(Microsoft.VisualBasic.Left(Trim(Text2.Text), 6)))
            If rses.RecordCount > 0 Then
                j = j + 1

            End If
            rseins.Filter = "Qpcode like '" + SqlText(Trim(Text2.Text)) + "%'"
            If rseins.RecordCount > 0 Then
                j = j + 2

            End If
            rsems.Filter = "Qpcode like '" + SqlText(Trim(Text2.Text)) + "%'"
            If rsems.RecordCount > 0 Then
                j = j + 3

            End If


            ' Recordsets are closed once here, before the Select Case, because every case below
            ' exits the procedure.
            If j < 6 Then CloseRecordsets(rseresp, rsesel, rseinsert, rseins, rsems, rses, rseba)
            Select Case j
                Case 0
                    MsgBox("Sorry No Schedule, Marking Schem or Correct Answers is available")
                    Exit Sub
                Case 1
                    MsgBox("Only Schedule is available, Please enter correct answers and Marking scheme and then try.")
                    Exit Sub
                Case 2
                    MsgBox("Only correct Answer is available, Please enter Schedule and Marking scheme and then try.")
                    Exit Sub
                Case 3
                    MsgBox("Only Marking Scheme is available, Please enter Schedule and correct answers and then try.")
                    Exit Sub
                Case 4
                    MsgBox("Correct Answer is not available, Please enter it first.")
                    Exit Sub
                Case 5
                    MsgBox("Schedule is not available, Please enter it first.")
                    Exit Sub
            End Select
        End If

        ' The wait label is shown before the copy loops so the user sees progress text during the
        ' long run.
        Label4.Text = "Please wait ....... It will take some time to process all records ...."
        Label4.Visible = True
        If k = 0 Then Exit Sub

        ' With both boxes filled, k is 1 + 4 = 5, which selects this loop.
        If k = 6 Or k = 5 Then
            If Not rseresp.BOF Then rseresp.MoveFirst()
            If Not rsesel.BOF Then rsesel.MoveFirst()
            While rseresp.EOF = False
                ' Narrows studeval to the student whose enrollment number is the response row's
                ' first field. A row with no such student stays in response.
                rsesel.Filter = "enrollmentno='" & rseresp.Fields(0).Value & "'"
                If rsesel.RecordCount > 0 Then

                    rseinsert.AddNew()
                    ' Columns are copied by position up to Count - 2, so the last response column
                    ' is not copied. Column 2 takes studeval's fifth field instead, and other
                    ' non-null values have their spaces removed.
                    For i = 0 To rseresp.Fields.Count - 2
                        If i = 2 Then
                            rseinsert.Fields(i).Value = rsesel.Fields(4).Value

                        ElseIf IsDBNull(rseresp.Fields(i).Value) = False Then
                            rseinsert.Fields(i).Value = Replace(rseresp.Fields(i).Value, " ", "")

                        End If
                    Next
                    rseinsert.Update()
                    ' Deleting the copied source row means the response count read after the loops
                    ' covers only rows that were not moved.
                    rseresp.Delete()

                End If
                ' Clears the filter so the next lookup searches all of studeval again.
                rsesel.Filter = ""

                rseresp.MoveNext()
            End While
        End If
        If k = 4 Then

            If Not rseba.BOF Then rseba.MoveFirst()
            If Not rseresp.BOF Then rseresp.MoveFirst()
            While rseresp.EOF = False
                ' This variant checks batch membership by eno. It also requires the row's second
                ' field to equal the typed paper code, ignoring case.
                rseba.Filter = "eno='" & rseresp.Fields(0).Value & "'"
                If rseba.RecordCount > 0 Then
                    If UCase(Trim(Text2.Text)) = UCase(rseresp.Fields(1)) Then
                        rseinsert.AddNew()
                        For i = 0 To rseresp.Fields.Count - 2
                            If i = 2 Then
                                rseinsert.Fields(i).Value = rsesel.Fields(4).Value
                            ElseIf IsDBNull(rseresp.Fields(i).Value) = False Then
                                rseinsert.Fields(i).Value = Replace(rseresp.Fields(i).Value, " ", "")
                            End If
                        Next
                        rseinsert.Update()
                        rseresp.Delete()
                        rseresp.Update()

                    End If
                End If
                rseba.Filter = ""

                rseresp.MoveNext()

            End While
        End If
        If k = 7 Then

            If Not rseresp.BOF Then
                rseresp.MoveFirst()
            End If
            While rseresp.EOF = False
                rses.Filter = ""
                rseins.Filter = ""
                rsems.Filter = ""
                j = 0
                ' The three prerequisite checks are repeated for each response row, and a row is
                ' copied only when j again reaches 6.
                rses.Filter = "Qpcode=" + CStr(Val(Microsoft.VisualBasic.Left(Trim(Text2.Text), 6)))
                If rses.RecordCount > 0 Then
                    j = j + 1
                End If
                rseins.Filter = "Qpcode like '" + Trim(Text2.Text) + "%'"
                If rseins.RecordCount > 0 Then
                    j = j + 2

                End If
                rsems.Filter = "Qpcode like '" + Trim(Text2.Text) + "%'"
                If rsems.RecordCount > 0 Then
                    j = j + 3

                End If
                If j = 6 Then
                    rseinsert.AddNew()
                    For i = 0 To rseresp.Fields.Count - 2
                        If IsDBNull(rseresp.Fields(i).Value) = False Then

                            rseinsert.Fields(i).Value = Replace(rseresp.Fields(i).Value, " ", "")
                        End If
                    Next
                    ' With errors resumed, a failed Update leaves the source row in place instead
                    ' of deleting it. This error mode stays in effect for the rest of the
                    ' procedure.
                    On Error Resume Next
                    rseinsert.Update()

                    If Err.Number <> 0 Then

                    Else
                        rseresp.Delete()
                    End If
                End If
                rseresp.MoveNext()
            End While
        End If
        If k = 6 Then

            If Not rseresp.BOF Then
                rseresp.MoveFirst()
            End If
            rseresp.Filter = ""
            ' Here response itself is filtered by paper code, and a row is copied only while
            ' marking scheme rows exist.
            rseresp.Filter = "Qpcode like'" + Trim(Text2.Text) + "%'"
            While rseresp.EOF = False
                rseresp.Filter = ""
                rseresp.Filter = "Qpcode like '" + Trim(Text2.Text) + "%'"
                If rsems.RecordCount > 0 Then
                    rseinsert.AddNew()
                    For i = 0 To rseresp.Fields.Count - 2
                        If IsDBNull(rseresp.Fields(i).Value) = False Then
                            rseinsert.Fields(i).Value = Replace(rseresp.Fields(i).Value, " ", "")
                        End If
                    Next
                    On Error Resume Next
                    rseinsert.Update()

                    If Err.Number <> 0 Then
                        ' Clearing the error keeps the next row's check from seeing this row's
                        ' failure.
                        Err.Clear()
                    Else
                        rseresp.Delete()
                    End If
                End If
                rseresp.MoveNext()
            End While
        End If

        MsgBox("PASS Process Completed ...")

        ' Both totals come from fresh count queries after the loops, so they include every insert
        ' and delete made above.
        rsefinalcount.Open("select count(*) from final", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        After_Final_Cnt = Val(rsefinalcount.Fields(0).Value)
        rscalculate.Open("select count(*) from response", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        tot = Val(rscalculate.Fields(0).Value)
        ' Chooses singular or plural text: a count of 1 shows "1 Record is Pending", and 3 shows
        ' "3 Records are Pending".
        If tot = 1 Then
            stn = " Record is Pending"
        Else
            stn = " Records are Pending"
        End If
        ' For example, 120 final rows now and a before_final_cnt of 100 give 20.
        TransCnt = (After_Final_Cnt - Form1.before_final_cnt)
        MsgBox(tot & stn)
        ' Closes the recordsets opened along the completed path before the wait label is hidden.
        CloseRecordsets(rseresp, rsesel, rseins, rscalculate, rseinsert, rsefinalcount, rsest, rsems, rses, rseba)
        Label4.Visible = False

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hands the form to Form1.Change_Resolution on load, and painting likewise goes through
        ' Form1.formback.
        Form1.Change_Resolution(Me, True)
    End Sub

    Private Sub Form15_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Form1.formback(Me, e)
    End Sub
End Class
