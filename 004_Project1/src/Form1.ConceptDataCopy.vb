' Copies conceptdata rows one student at a time from con4 into the connection string in
' My.Settings.WebSolrenor, replacing that student's existing rows there, and advances ProgressBar1
' once per student. The other handlers open forms, and db_Click fills Form6's text1 list with
' distinct batch codes from con4 before showing it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	Private Sub cf_Click()
		Dim Response
		Response = MsgBox("This option may take a long time to finish. Are you sure to continue?", MsgBoxStyle.OKCancel, "WARNING")
		Dim i, j, k
        If Response = MsgBoxResult.Ok Then
            Dim rs As New ADOR.Recordset
            rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' A client-side cursor makes RecordCount an actual count, so it can serve as the
            ' progress bar maximum.
            rs.Open("Select distinct studentid from conceptdata order by studentid", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                MsgBox("No data available to copy.")
            Else
                ProgressBar1.Visible = True
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = rs.RecordCount
                Dim rsold As New ADOR.Recordset
                rsold.CursorLocation = ADOR.CursorLocationEnum.adUseClient
                rsold.Open("Select * from conceptdata where studentid='111111111'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                Dim rsnew As New ADOR.Recordset
                rsnew.CursorLocation = ADOR.CursorLocationEnum.adUseClient
                Do While rs.EOF <> True
                    If rsnew.State = ADOR.ObjectStateEnum.adStateOpen Then rsnew.Close()
                    ' The target rows for this student are deleted first, so the copy replaces
                    ' them rather than adding to them. Appending "" turns a null ID into an empty
                    ' string, and doubling quotes keeps an ID such as O'Neil inside the SQL
                    ' literal as O''Neil.
                    rsnew.Open("Delete from conceptdata where studentid='" & Replace(rs.Fields(0).Value & "", "'", "''") & "'", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                    rsnew.Open("select * from conceptdata where studentid='" & Replace(rs.Fields(0).Value & "", "'", "''") & "'", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                    If rsold.State = ADOR.ObjectStateEnum.adStateOpen Then rsold.Close()
                    rsold.Open("Select * from conceptdata where studentid='" & Replace(rs.Fields(0).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    ' The loop is bounded by RecordCount, which is valid because rsold uses a
                    ' client cursor.
                    For i = 0 To rsold.RecordCount - 1
                        rsnew.AddNew()
                        ' Fields are copied by position, so both tables need the same column
                        ' order.
                        For j = 0 To rsold.Fields.Count - 1
                            rsnew.Fields(j).Value = rsold.Fields(j).Value
                        Next
                        rsnew.Update()
                        rsold.MoveNext()
                    Next
                    ' The empty loop only spends time between students.
                    For k = 0 To 400000
                    Next
                    ' The bar stops one step short of Maximum. With 3 students the value goes 0,
                    ' 1, 2 and then stays at 2, because 2 + 1 < 3 is false.
                    If ProgressBar1.Value + 1 < ProgressBar1.Maximum Then
                        ProgressBar1.Value = ProgressBar1.Value + 1
                    End If
                    rs.MoveNext()
                Loop
                If rsold.State = ADOR.ObjectStateEnum.adStateOpen Then rsold.Close()
                If rsnew.State = ADOR.ObjectStateEnum.adStateOpen Then rsnew.Close()
                ProgressBar1.Visible = False
                MsgBox("Completed.")
            End If
            rs.Close()
        End If

    End Sub
    Private Sub Command3_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs)

    End Sub

    Private Sub cqp_Click()
    End Sub

    Private Sub Command4_Click()
    End Sub

    Public Sub crp_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles crp.Click
        Form19.Show()
    End Sub

    Public Sub ctb_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles ctb.Click
        Form10.Show()
    End Sub

    Public Sub db_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs)
        BD = True
        Dim rs As New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' An empty table only produces a warning. The list is still cleared and Form6 is still
        ' shown, with no items in it.
        If rs.EOF Then
            MsgBox("Batch Association Table is Empty.")
        End If

        Form6.text1.Items.Clear()

        Do While rs.EOF <> True
            ' Null batch codes are skipped so that only real codes appear in the list.
            If Not IsDBNull(rs.Fields(0).Value) Then Form6.text1.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop

        rs.Close()
        Form6.Show()
    End Sub

End Class
