' Validates the timetable form's seven per-day slot grids and seven per-day batch grids, using
' form-level clearance flags to record whether each check passed. checkslot reads each slot row as
' "from-to" text, checks that it is present, well-formed, ordered and not overlapping the previous
' row, and adds its length in minutes to hrsweek. Button2 and Button3 first set their flag False
' and set it True only after every day has been scanned without an early Exit Sub. Button4 only
' resets the faculty flag.
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    Dim slotclearence
    Dim batchclearence
    Dim facultyclearence
    Public Shared slots

    Private Sub checkslot()
        Dim slotgrid = Nothing
        hrsweek = 0
        For dayslot = 1 To 7
            Select Case dayslot
                Case 1
                    slotgrid = dgslot1
                Case 2
                    slotgrid = dgslot2
                Case 3
                    slotgrid = dgslot3
                Case 4
                    slotgrid = dgslot4
                Case 5
                    slotgrid = dgslot5
                Case 6
                    slotgrid = dgslot6
                Case 7
                    slotgrid = dgslot7
            End Select
            ' formtime starts as "00:00" for each day and acts as a first-row marker, so the first
            ' row takes the Else branch and skips the overlap test because it has no previous
            ' slot.
            Dim bkhrs As DateTime = Convert.ToDateTime("00:00:00")
            Dim formtime As Object = bkhrs.ToString("HH:mm")
            Dim totime
            Dim prevfrom
            Dim prevto
            For countrows = 0 To slotgrid.RowCount - 1
                If slotgrid.Item(0, countrows).Value = "" Then
                    MsgBox("Please check " & (countrows + 1).ToString & " row of " & dayslot.ToString & " day slots. It can not be empty")
                    Exit Sub
                End If
                If InStr(slotgrid.Item(0, countrows).Value, "-") = 0 Then
                    MsgBox("Please check " & (countrows + 1).ToString & " row of " & dayslot.ToString & " day slots. The format is fromhrs-tohrs")
                    Exit Sub
                End If
                If InStr(slotgrid.Item(0, countrows).Value, "-") > 0 Then
                    If formtime <> Convert.ToDateTime("00:00").ToString("HH:mm") Then
                        prevfrom = formtime
                        ' The row text is split at the first dash. For "09:00-10:00", InStr
                        ' returns 6, so the from part is Substring(0, 5) = "09:00" and the to part
                        ' is Substring(6) = "10:00".
                        formtime = slotgrid.Item(0, countrows).Value.ToString.Substring(0, InStr(slotgrid.Item(0, countrows).Value, "-") - 1)
                        prevto = totime
                        totime = slotgrid.Item(0, countrows).Value.ToString.Substring(InStr(slotgrid.Item(0, countrows).Value, "-"))
                        ' This compares the previous row's end with this row's start as text. With
                        ' "09:00-10:00" followed by "09:30-11:00", "10:00" > "09:30", so the day
                        ' is reported as overlapping.
                        If prevto > formtime Then
                            MsgBox("There are overlaping slots in " & dayslot.ToString & " day slots.")
                            Exit Sub
                        End If
                    Else
                        formtime = slotgrid.Item(0, countrows).Value.ToString.Substring(0, InStr(slotgrid.Item(0, countrows).Value, "-") - 1)
                        totime = slotgrid.Item(0, countrows).Value.ToString.Substring(InStr(slotgrid.Item(0, countrows).Value, "-"))
                    End If
                    If Not IsDate(formtime) Then
                        MsgBox("Please check " & (countrows + 1).ToString & " row of " & dayslot.ToString & " day slots. From date is not valid.")
                        Exit Sub
                    End If
                    If Not IsDate(totime) Then
                        MsgBox("Please check " & (countrows + 1).ToString & " row of " & dayslot.ToString & " day slots. To date is not valid.")
                        Exit Sub
                    End If
                    ' A row such as "11:00-10:00" fails here because the from time sorts after the
                    ' to time.
                    If formtime > totime Then
                        MsgBox("Please check " & (countrows + 1).ToString & " row of " & dayslot.ToString & " day slots. From time is more than to time.")
                        Exit Sub
                    End If
                Else
                End If
                ' DateDiff counts whole minutes, so "09:00-10:00" adds 60. hrsweek is reset once
                ' per run and totals all rows of all seven days.
                hrsweek = hrsweek + DateDiff(DateInterval.Minute, formtime, totime)
            Next
        Next
        slotclearence = True
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The flag is cleared first, so any Exit Sub inside checkslot leaves the slots marked as
        ' not cleared.
        slotclearence = False
        checkslot()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        batchclearence = False
        Dim batchgrid = Nothing
        For days = 1 To 7
            Select Case days
                Case 1
                    batchgrid = dgbatch1
                Case 2
                    batchgrid = dgbatch2
                Case 3
                    batchgrid = dgbatch3
                Case 4
                    batchgrid = dgbatch4
                Case 5
                    batchgrid = dgbatch5
                Case 6
                    batchgrid = dgbatch6
                Case 7
                    batchgrid = dgbatch7
            End Select
            Dim block = 0
            Dim slots = 0
            ' Each column is one batch, identified by its header text, and each row is a slot. The
            ' counters restart for every column, so the messages report per batch per day.
            For count1 = 0 To batchgrid.ColumnCount - 1
                block = 0
                slots = 0
                For count2 = 0 To batchgrid.rowCount - 1
                    ' "Block" cells count as free slots and only raise a warning before the scan
                    ' continues. An empty cell counts as unallocated and stops the whole check
                    ' with the flag still False.
                    If batchgrid.Item(count1, count2).Value = "Block" Then
                        block = block + 1
                    ElseIf batchgrid.Item(count1, count2).Value = "" Then
                        slots = slots + 1
                    End If
                Next
                If slots > 0 Then
                    MsgBox("There are some slots which are not allocated in the batch " & batchgrid.columns(count1).HeaderText & " on day " & days.ToString, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf block > 0 Then
                    MsgBox("There are " & block & " slots FREE in the batch " & batchgrid.columns(count1).HeaderText & " on day " & days.ToString, MsgBoxStyle.OkOnly)
                End If
            Next
        Next
        ' The flag is reached only when no batch on any day has an empty cell; "Block" warnings do
        ' not prevent it.
        batchclearence = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The flag is cleared here, and nothing in this handler sets it back to True.
        facultyclearence = False
    End Sub

End Class
