' Saves the seating plan shown in the board grid for the test date and centre chosen on the form.
' The click handler first lets checkvalues veto the save. It then asks sp_getsetno for a set
' number, keyed by the date and the first three characters of the centre, and adds one to it. Each
' grid row is then sent on its own to sp_insertseatingplan with the date, centre and that set
' number, and a connection is opened and closed around every call. Any database error shows a
' message box and ends the handler at once.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Net.Mail

Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs) Handles btnsave.Click

        ' Nothing happens, not even a message, unless the grid has at least one row and both the
        ' date and centre boxes hold text; And evaluates all three tests every time.
        If board.Rows.Count >= 1 And cmbtdate.Text <> "" And cmbtest.Text <> "" Then


            ' checkvalues returns text, and any result containing "Error" anywhere is shown as it
            ' is, so nothing reaches the database.
            Dim result = checkvalues()
            If InStr(result, "Error") > 0 Then
                MsgBox(result.ToString)
                Return
            End If

            ' cmd and da are declared Object, so their members are bound late at run time; both
            ' are reused for the lookup and then for every insert.
            Dim cmd As Object
            Dim dt As New DataTable
            cmd = New SqlCommand("sp_getsetno")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Clear()

            Dim p_tdate As Object = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
            p_tdate.Direction = ParameterDirection.Input
            ' The date box text must parse as a date or Convert.ToDateTime throws before any query
            ' runs; the yyyy-MM-dd form is always ten characters, matching the parameter size.
            p_tdate.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
            cmd.Parameters.Add(p_tdate)

            Dim p_tcentre As Object = New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
            p_tcentre.Direction = ParameterDirection.Input
            ' Only the first three characters of the centre text are sent, so that text must be at
            ' least three characters long or Substring throws.
            p_tcentre.Value = cmbtest.Text.ToString.Substring(0, 3)
            cmd.Parameters.Add(p_tcentre)

            Dim da As Object
            Dim p() As SqlParameter


            da = New SqlDataAdapter(cmd)
            cmd.Connection = OpenConnection()

            Try
                ' A failure here is shown to the user and the save stops.
                da.Fill(dt)
            Catch ex As Exception
                dt.Columns.Add("desc", Type.GetType("System.String"))
                dt.Rows.Add("Error " & ex.ToString)
                ' The connection is closed before the modal message box, so it is not held while
                ' the user reads the error.
                newreg.CloseConnection(cmd.Connection)
                MsgBox("Error " & ex.Message)
                Return
            End Try

            newreg.CloseConnection(cmd.Connection)

            Dim setno As Object = 0

            ' The set number is the first column of the first returned row plus one, so a returned
            ' 4 gives set 5; if the procedure returns no rows, 0 + 1 makes it set 1.
            If dt.Rows.Count > 0 Then
                setno = dt.Rows(0).Item(0) + 1
            Else
                setno = setno + 1

            End If


            Dim i As Object = 0
            Dim cnt As Object = 0

            ' There is one stored-procedure call per grid row, in grid order, with no transaction
            ' in this method. If the third row fails, the first two have already been sent and the
            ' handler returns without the Saved message.
            For i = 0 To board.Rows.Count - 1
                ' A fresh DataTable and command for each row mean every call starts with an empty
                ' result and an empty parameter set.
                dt = New DataTable
                cmd = New SqlCommand("sp_insertseatingplan")
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Clear()

                ' The array holds 21 parameters, indexes 0 to 20. Grid columns 0 to 15 feed p(0)
                ' to p(15), p(16) to p(18) come from the form and the set number, and grid columns
                ' 16 and 17 feed p(19) and p(20), so parameter and column indexes differ after 15.
                p = New SqlParameter(20) {}

                p(0) = New SqlParameter("@slno", SqlDbType.Int)
                p(0).Direction = ParameterDirection.Input
                ' Column 0 has no Nothing check; Trim turns the cell into text, which the Int
                ' parameter converts when the command runs, e.g. " 7 " becomes 7.
                p(0).Value = Trim(board.Item(0, i).Value)
                cmd.Parameters.Add(p(0))

                p(1) = New SqlParameter("@capacity", SqlDbType.Int)
                p(1).Direction = ParameterDirection.Input
                ' An empty cell (Nothing) becomes DBNull so the procedure receives SQL NULL; the
                ' same pattern repeats for the columns below.
                If IsNothing(board.Item(1, i).Value) Then
                    p(1).Value = DBNull.Value
                Else
                    p(1).Value = Trim(board.Item(1, i).Value)
                End If
                cmd.Parameters.Add(p(1))

                ' The room name is converted with ToString before trimming and may run to 250
                ' characters.
                p(2) = New SqlParameter("@roomname", SqlDbType.NVarChar, 250)
                p(2).Direction = ParameterDirection.Input
                If IsNothing(board.Item(2, i).Value) Then
                    p(2).Value = DBNull.Value
                Else
                    p(2).Value = Trim(board.Item(2, i).Value.ToString)
                End If
                cmd.Parameters.Add(p(2))

                ' The class5 to class13 parameters read grid columns 3 to 11 in order, one integer
                ' each per row.
                p(3) = New SqlParameter("@class5", SqlDbType.Int)
                p(3).Direction = ParameterDirection.Input
                If IsNothing(board.Item(3, i).Value) Then
                    p(3).Value = DBNull.Value
                Else
                    p(3).Value = Trim(board.Item(3, i).Value)
                End If
                cmd.Parameters.Add(p(3))

                p(4) = New SqlParameter("@class6", SqlDbType.Int)
                p(4).Direction = ParameterDirection.Input
                If IsNothing(board.Item(4, i).Value) Then
                    p(4).Value = DBNull.Value
                Else
                    p(4).Value = Trim(board.Item(4, i).Value)
                End If
                cmd.Parameters.Add(p(4))

                p(5) = New SqlParameter("@class7", SqlDbType.Int)
                p(5).Direction = ParameterDirection.Input
                If IsNothing(board.Item(5, i).Value) Then
                    p(5).Value = DBNull.Value
                Else
                    p(5).Value = Trim(board.Item(5, i).Value)
                End If
                cmd.Parameters.Add(p(5))

                p(6) = New SqlParameter("@class8", SqlDbType.Int)
                p(6).Direction = ParameterDirection.Input
                If IsNothing(board.Item(6, i).Value) Then
                    p(6).Value = DBNull.Value
                Else
                    p(6).Value = Trim(board.Item(6, i).Value)
                End If
                cmd.Parameters.Add(p(6))

                p(7) = New SqlParameter("@class9", SqlDbType.Int)
                p(7).Direction = ParameterDirection.Input
                If IsNothing(board.Item(7, i).Value) Then
                    p(7).Value = DBNull.Value
                Else
                    p(7).Value = Trim(board.Item(7, i).Value)
                End If
                cmd.Parameters.Add(p(7))

                p(8) = New SqlParameter("@class10", SqlDbType.Int)
                p(8).Direction = ParameterDirection.Input
                If IsNothing(board.Item(8, i).Value) Then
                    p(8).Value = DBNull.Value
                Else
                    p(8).Value = Trim(board.Item(8, i).Value)
                End If
                cmd.Parameters.Add(p(8))

                p(9) = New SqlParameter("@class11", SqlDbType.Int)
                p(9).Direction = ParameterDirection.Input
                If IsNothing(board.Item(9, i).Value) Then
                    p(9).Value = DBNull.Value
                Else
                    p(9).Value = Trim(board.Item(9, i).Value)
                End If
                cmd.Parameters.Add(p(9))

                p(10) = New SqlParameter("@class12", SqlDbType.Int)
                p(10).Direction = ParameterDirection.Input
                If IsNothing(board.Item(10, i).Value) Then
                    p(10).Value = DBNull.Value
                Else
                    p(10).Value = Trim(board.Item(10, i).Value)
                End If
                cmd.Parameters.Add(p(10))

                p(11) = New SqlParameter("@class13", SqlDbType.Int)
                p(11).Direction = ParameterDirection.Input
                If IsNothing(board.Item(11, i).Value) Then
                    p(11).Value = DBNull.Value
                Else
                    p(11).Value = Trim(board.Item(11, i).Value)
                End If
                cmd.Parameters.Add(p(11))

                p(12) = New SqlParameter("@allocated", SqlDbType.Int)
                p(12).Direction = ParameterDirection.Input
                ' The allocated and remaining cells may hold DBNull as well as Nothing, and both
                ' map to NULL; Or evaluates both tests, which is harmless because neither one
                ' throws.
                If IsNothing(board.Item(12, i).Value) Or IsDBNull(board.Item(12, i).Value) Then
                    p(12).Value = DBNull.Value
                Else
                    p(12).Value = Trim(board.Item(12, i).Value)
                End If
                cmd.Parameters.Add(p(12))

                p(13) = New SqlParameter("@remaining", SqlDbType.Int)
                p(13).Direction = ParameterDirection.Input
                If IsNothing(board.Item(13, i).Value) Or IsDBNull(board.Item(13, i).Value) Then
                    p(13).Value = DBNull.Value
                Else
                    p(13).Value = Trim(board.Item(13, i).Value)
                End If
                cmd.Parameters.Add(p(13))

                ' The pref and pattern cells are sent as trimmed text of up to 100 characters.
                p(14) = New SqlParameter("@pref", SqlDbType.NVarChar, 100)
                p(14).Direction = ParameterDirection.Input
                If IsNothing(board.Item(14, i).Value) Then
                    p(14).Value = DBNull.Value
                Else
                    p(14).Value = Trim(board.Item(14, i).Value.ToString)
                End If
                cmd.Parameters.Add(p(14))

                p(15) = New SqlParameter("@pattern", SqlDbType.NVarChar, 100)
                p(15).Direction = ParameterDirection.Input
                If IsNothing(board.Item(15, i).Value) Then
                    p(15).Value = DBNull.Value
                Else
                    p(15).Value = Trim(board.Item(15, i).Value.ToString)
                End If
                cmd.Parameters.Add(p(15))


                ' Date and centre are read again from the combo boxes for each row, so every row
                ' in one save carries the same date and centre; this time the centre text is
                ' trimmed before its first three characters are taken.
                p(16) = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
                p(16).Direction = ParameterDirection.Input
                p(16).Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
                cmd.Parameters.Add(p(16))

                p(17) = New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
                p(17).Direction = ParameterDirection.Input
                p(17).Value = Trim(cmbtest.Text).ToString.Substring(0, 3)
                cmd.Parameters.Add(p(17))

                p(18) = New SqlParameter("@setno", SqlDbType.Int)
                p(18).Direction = ParameterDirection.Input
                ' Every row shares the one set number computed before the loop, so all rows saved
                ' by one click carry the same set number.
                p(18).Value = setno
                cmd.Parameters.Add(p(18))

                ' The two omr values come from grid columns 16 and 17 as trimmed text of up to 15
                ' characters.
                p(19) = New SqlParameter("@omr1", SqlDbType.NVarChar, 15)
                p(19).Direction = ParameterDirection.Input
                If IsNothing(board.Item(16, i).Value) Then
                    p(19).Value = DBNull.Value
                Else
                    p(19).Value = Trim(board.Item(16, i).Value.ToString)
                End If
                cmd.Parameters.Add(p(19))

                p(20) = New SqlParameter("@omr2", SqlDbType.NVarChar, 15)
                p(20).Direction = ParameterDirection.Input
                If IsNothing(board.Item(17, i).Value) Then
                    p(20).Value = DBNull.Value
                Else
                    p(20).Value = Trim(board.Item(17, i).Value.ToString)
                End If
                cmd.Parameters.Add(p(20))

                ' Fill executes the insert procedure; each row gets its own connection from
                ' OpenConnection, which is closed after the call or in the catch.
                da = New SqlDataAdapter(cmd)
                cmd.Connection = OpenConnection()

                Try
                    da.Fill(dt)
                Catch ex As Exception
                    ' A failure on any row shows the message and leaves the remaining rows unsent.
                    dt.Columns.Add("desc", Type.GetType("System.String"))
                    dt.Rows.Add("Error " & ex.ToString)
                    newreg.CloseConnection(cmd.Connection)
                    MsgBox("Error " & ex.Message)
                    Return
                End Try

                newreg.CloseConnection(cmd.Connection)
            Next

            ' This message appears only after every row's call has succeeded, because any failure
            ' returns earlier.
            MsgBox("Saved.")

        End If
    End Sub


End Class
