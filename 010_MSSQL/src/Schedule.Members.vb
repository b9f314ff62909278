Imports System.Data.SqlClient
' The members the Schedule pieces call and the checkout does not hold, written from their callers:
' fill (the class totals of the centre and date), updateseat (seats one candidate), savecntlsheet
' (keeps the room plan in cntlsheet) and exportReg (the registration export, sNJexportR's).
Partial Public Class Schedule

    ' Classes 04 to 13, in the order of the grids' columns 0 to 9; column 10 holds the total.
    Private Shared ReadOnly ClassCodes() As String = {"04", "05", "06", "07", "08", "09", "10", "11", "12", "13"}

    Private ReadOnly Property exportReg() As sNJexportR
        Get
            Return My.Forms.sNJexportR
        End Get
    End Property

    Private Function Scalar(ByVal sqlst As String, ByVal ParamArray values() As Object) As Object
        connectMasterDatabase()
        Dim cmd As New SqlCommand(sqlst, conMaster)
        For n = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & n, values(n))
        Next
        Return cmd.ExecuteScalar()
    End Function

    ' dg2: the candidates (live 1 or null) of each class at centre tccode on date td still without a
    ' room; dgfoot: the same columns, no rows; dgcol: one row for the totals the room plan seats.
    Private Sub fill()
        For Each g In New DataGridView() {dg2, dgfoot, dgcol}
            g.AllowUserToAddRows = False
            g.Rows.Clear()
            g.ColumnCount = 11
            For c = 0 To 9
                g.Columns(c).HeaderText = ClassCodes(c)
            Next
            g.Columns(10).HeaderText = "Total"
        Next
        dg2.RowCount = 1
        Dim total = 0
        For c = 0 To 9
            Dim n = CInt(Scalar("select count(*) from registration where (live=1 or live is null) and testcentre=@p0 and testdate=@p1 and class=@p2 and roomno is null", tccode, td, ClassCodes(c)))
            dg2.Item(c, 0).Value = n
            total += n
        Next
        dg2.Item(10, 0).Value = total
        dgcol.RowCount = 1
    End Sub

    ' Seats the first unseated candidate (by regno) of class x in board row r's room, on the room's
    ' next seat, with the next answer-sheet number of each session when omrs holds the first one.
    Private Sub updateseat()
        Dim regno = Scalar("select min(regno) from registration where (live=1 or live is null) and testcentre=@p0 and testdate=@p1 and class=@p2 and roomno is null", tccode, td, x)
        If IsDBNull(regno) Then Exit Sub
        Dim room = CStr(board.Item(1, r).Value)
        Dim seat = CInt(Scalar("select count(*) from registration where testcentre=@p0 and testdate=@p1 and roomno=@p2", tccode, td, room)) + 1
        Dim omr1 As Object = DBNull.Value, omr2 As Object = DBNull.Value
        If Trim(omrs.Text) <> "" Then
            omr1 = CStr(Val(omrs.Text) + pomno)
            pomno += 1
            If Val(sessions.Text) = 2 Then
                omr2 = CStr(Val(omrs.Text) + Val(dg2.Item(10, 0).Value) + pomno1)
                pomno1 += 1
            End If
        End If
        Scalar("update registration set roomno=@p0, seatno=@p1, omrno=@p2, omrno1=@p3 where regno=@p4", room, CStr(seat), omr1, omr2, regno)
        If ProgressBar1.Value < ProgressBar1.Maximum Then ProgressBar1.Value += 1
    End Sub

    ' Keeps the room plan (board rows 0 to availroom - 1) of the centre and date in cntlsheet, in
    ' place of the one before; the centre's screen reads it back by position.
    Private Sub savecntlsheet()
        Scalar("delete from cntlsheet where testdate=@p0 and testcentre=@p1", td, cmbtest.Text)
        For row = 0 To CInt(Val(availroom.Text)) - 1
            Dim values As New List(Of Object) From {row + 1, td, cmbtest.Text}
            For c = 1 To 12
                values.Add(If(board.Item(c, row).Value Is Nothing, DBNull.Value, board.Item(c, row).Value))
            Next
            values.AddRange({sessions.Text, omrs.Text, tccode})
            Scalar("insert into cntlsheet values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17)", values.ToArray())
        Next
    End Sub
End Class
