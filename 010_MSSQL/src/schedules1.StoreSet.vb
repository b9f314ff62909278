' Saves the seating plan shown in the board grid as one numbered set. savenow first runs
' checkvalues, then asks the sp_getsetno stored procedure about the chosen test date and centre to
' work out the next set number. It then calls sp_insertseatingplan once per grid row, sending that
' row's cells along with the shared date, centre and set number. Each procedure call opens its own
' connection through OpenConnection and closes it through newreg.CloseConnection. The result is an
' empty string on success, or text beginning with "Error", the same convention checkvalues uses.
Imports MySql.Data.MySqlClient
Imports System.IO.Path
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    Private Function savenow()
        Dim res = ""
        Dim checking = checkvalues()
        ' InStr returns a position greater than zero when the text contains "Error", so a
        ' validation failure is passed back to the caller unchanged and nothing reaches the
        ' database.
        If InStr(checking, "Error") > 0 Then
            res = checking
            Return res

        End If
        Dim cmdget
        Dim dagetset
        Dim dtgetset As DataTable

        dtgetset = New DataTable
        cmdget = New SqlCommand("sp_getsetno")
        cmdget.CommandType = CommandType.StoredProcedure
        cmdget.Parameters.Clear()
        Dim testdatep = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
        testdatep.Direction = ParameterDirection.Input
        ' Convert.ToDateTime parses the combo text with the current culture and runs outside any
        ' Try, so unparsable text throws to the caller. The date is sent as text in yyyy-MM-dd
        ' form, for example "2020-03-07".
        testdatep.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
        cmdget.Parameters.Add(testdatep)
        Dim testcentrep = New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
        testcentrep.Direction = ParameterDirection.Input
        ' The centre code is the first three characters of the combo text, so "XYZ Centre" becomes
        ' "XYZ". Text shorter than three characters makes Substring throw before any database
        ' call.
        testcentrep.Value = cmbtest.Text.ToString.Substring(0, 3)
        cmdget.Parameters.Add(testcentrep)
        dagetset = New SqlDataAdapter(cmdget)
        cmdget.Connection = OpenConnection()
        Try
            ' If Fill fails, the row added to dtgetset is never read. Only res matters, and it
            ' triggers the early return below.
            dagetset.Fill(dtgetset)
        Catch ex As Exception
            dtgetset.Columns.Add("desc", Type.GetType("System.String"))
            dtgetset.Rows.Add("Error " & ex.ToString)
            res = "Error " & ex.ToString
        End Try
        ' The connection is closed before the early return, so it is released whether or not Fill
        ' succeeded.
        newreg.CloseConnection(cmdget.Connection)
        If res <> "" Then Return res
        Dim setno = 0

        If dtgetset.Rows.Count > 0 Then
            ' The next set number is the first column of the first returned row plus one. A
            ' returned 4 gives set 5, and no rows at all gives set 1.
            setno = dtgetset.Rows(0)(0) + 1
        Else
            setno += 1


        End If

        Dim i, j
        For i = 0 To board.Rows.Count - 1

            ' A fresh table is created for every row. This is needed because the Catch adds a
            ' "desc" column, and adding that column again to the same table would throw.
            dtgetset = New DataTable
            cmdget = New SqlCommand("sp_insertseatingplan")
            cmdget.CommandType = CommandType.StoredProcedure
            cmdget.Parameters.Clear()
            ' par(20) declares 21 slots, indexes 0 to 20, one for each procedure parameter in the
            ' order listed below.
            Dim par(20) As SqlParameter
            'slno, capacity,roomname,class5,class6,class7,class8,class9,class10,class11,class12,class13,
            '@allocated,@remaining,@pref,@pattern,@testdate ,@testcentre,@setno,@omr1,@omr2

            par(0) = New SqlParameter("@slno", SqlDbType.Int)
            par(0).Direction = ParameterDirection.Input
            ' Unlike the other cells, slno is sent without a null check.
            par(0).Value = Trim(board.Item(0, i).Value)
            cmdget.Parameters.Add(par(0))

            par(1) = New SqlParameter("@capacity", SqlDbType.Int)
            par(1).Direction = ParameterDirection.Input
            If IsNothing(board.Item(1, i).Value) Then
                par(1).Value = DBNull.Value
            Else
                ' Trim turns the cell into a string. The Int parameter converts it when the
                ' command runs inside Fill, so a non-numeric cell fails there and is caught by the
                ' Catch.
                par(1).Value = Trim(board.Item(1, i).Value)
            End If
            cmdget.Parameters.Add(par(1))

            par(2) = New SqlParameter("@roomname", SqlDbType.NVarChar, 250)
            par(2).Direction = ParameterDirection.Input
            If IsNothing(board.Item(2, i).Value) Then
                par(2).Value = DBNull.Value
            Else
                par(2).Value = Trim(board.Item(2, i).Value.ToString)
            End If
            cmdget.Parameters.Add(par(2))

            par(3) = New SqlParameter("@class5", SqlDbType.Int)
            par(3).Direction = ParameterDirection.Input
            If IsNothing(board.Item(3, i).Value) Then
                par(3).Value = DBNull.Value
            Else
                par(3).Value = Trim(board.Item(3, i).Value)
            End If
            cmdget.Parameters.Add(par(3))
            par(4) = New SqlParameter("@class6", SqlDbType.Int)
            par(4).Direction = ParameterDirection.Input
            If IsNothing(board.Item(4, i).Value) Then
                par(4).Value = DBNull.Value
            Else
                par(4).Value = Trim(board.Item(4, i).Value)
            End If
            cmdget.Parameters.Add(par(4))

            par(5) = New SqlParameter("@class7", SqlDbType.Int)
            par(5).Direction = ParameterDirection.Input
            If IsNothing(board.Item(5, i).Value) Then
                par(5).Value = DBNull.Value
            Else
                par(5).Value = Trim(board.Item(5, i).Value)
            End If
            cmdget.Parameters.Add(par(5))
            par(6) = New SqlParameter("@class8", SqlDbType.Int)
            par(6).Direction = ParameterDirection.Input
            If IsNothing(board.Item(6, i).Value) Then
                par(6).Value = DBNull.Value
            Else
                par(6).Value = Trim(board.Item(6, i).Value)
            End If
            cmdget.Parameters.Add(par(6))

            par(7) = New SqlParameter("@class9", SqlDbType.Int)
            par(7).Direction = ParameterDirection.Input
            If IsNothing(board.Item(7, i).Value) Then
                par(7).Value = DBNull.Value
            Else
                par(7).Value = Trim(board.Item(7, i).Value)
            End If
            cmdget.Parameters.Add(par(7))

            par(8) = New SqlParameter("@class10", SqlDbType.Int)
            par(8).Direction = ParameterDirection.Input
            If IsNothing(board.Item(8, i).Value) Then
                par(8).Value = DBNull.Value
            Else
                par(8).Value = Trim(board.Item(8, i).Value)
            End If
            cmdget.Parameters.Add(par(8))

            par(9) = New SqlParameter("@class11", SqlDbType.Int)
            par(9).Direction = ParameterDirection.Input
            If IsNothing(board.Item(9, i).Value) Then
                par(9).Value = DBNull.Value
            Else
                par(9).Value = Trim(board.Item(9, i).Value)
            End If
            cmdget.Parameters.Add(par(9))

            par(10) = New SqlParameter("@class12", SqlDbType.Int)
            par(10).Direction = ParameterDirection.Input
            If IsNothing(board.Item(10, i).Value) Then
                par(10).Value = DBNull.Value
            Else
                par(10).Value = Trim(board.Item(10, i).Value)
            End If
            cmdget.Parameters.Add(par(10))

            par(11) = New SqlParameter("@class13", SqlDbType.Int)
            par(11).Direction = ParameterDirection.Input
            If IsNothing(board.Item(11, i).Value) Then
                par(11).Value = DBNull.Value
            Else
                par(11).Value = Trim(board.Item(11, i).Value)
            End If
            cmdget.Parameters.Add(par(11))

            par(12) = New SqlParameter("@allocated", SqlDbType.Int)
            par(12).Direction = ParameterDirection.Input
            ' The allocated and remaining cells are also tested for DBNull. Or evaluates both
            ' tests, and IsDBNull(Nothing) is False, so a Nothing cell still takes the
            ' DBNull.Value branch.
            If IsNothing(board.Item(12, i).Value) Or IsDBNull(board.Item(12, i).Value) Then
                par(12).Value = DBNull.Value
            Else
                par(12).Value = Trim(board.Item(12, i).Value)
            End If
            cmdget.Parameters.Add(par(12))

            par(13) = New SqlParameter("@remaining", SqlDbType.Int)
            par(13).Direction = ParameterDirection.Input
            If IsNothing(board.Item(13, i).Value) Or IsDBNull(board.Item(13, i).Value) Then
                par(13).Value = DBNull.Value
            Else
                par(13).Value = Trim(board.Item(13, i).Value)
            End If
            cmdget.Parameters.Add(par(13))

            par(14) = New SqlParameter("@pref", SqlDbType.NVarChar, 100)
            par(14).Direction = ParameterDirection.Input
            If IsNothing(board.Item(14, i).Value) Then
                par(14).Value = DBNull.Value
            Else
                par(14).Value = Trim(board.Item(14, i).Value.ToString)
            End If
            cmdget.Parameters.Add(par(14))

            par(15) = New SqlParameter("@pattern", SqlDbType.NVarChar, 100)
            par(15).Direction = ParameterDirection.Input
            If IsNothing(board.Item(15, i).Value) Then
                par(15).Value = DBNull.Value
            Else
                par(15).Value = Trim(board.Item(15, i).Value.ToString)
            End If
            cmdget.Parameters.Add(par(15))

            par(16) = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
            par(16).Direction = ParameterDirection.Input
            ' Date and centre are recomputed from the combos for each row in the same form as for
            ' sp_getsetno, so every row of one save carries the same date and centre.
            par(16).Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
            cmdget.Parameters.Add(par(16))
            par(17) = New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
            par(17).Direction = ParameterDirection.Input
            par(17).Value = Trim(cmbtest.Text).ToString.Substring(0, 3)
            cmdget.Parameters.Add(par(17))

            par(18) = New SqlParameter("@setno", SqlDbType.Int)
            par(18).Direction = ParameterDirection.Input
            ' Every row in this save gets the same setno, which ties the rows together as one set.
            par(18).Value = setno
            cmdget.Parameters.Add(par(18))
            par(19) = New SqlParameter("@omr1", SqlDbType.NVarChar, 15)
            par(19).Direction = ParameterDirection.Input
            ' Grid columns 16 and 17 feed parameter slots 19 and 20, because slots 16 to 18 hold
            ' the form-level date, centre and set number. From here on, column index and slot
            ' index no longer match.
            If IsNothing(board.Item(16, i).Value) Then
                par(19).Value = DBNull.Value
            Else
                par(19).Value = Trim(board.Item(16, i).Value.ToString)
            End If
            cmdget.Parameters.Add(par(19))

            par(20) = New SqlParameter("@omr2", SqlDbType.NVarChar, 15)
            par(20).Direction = ParameterDirection.Input
            If IsNothing(board.Item(17, i).Value) Then
                par(20).Value = DBNull.Value
            Else
                par(20).Value = Trim(board.Item(17, i).Value.ToString)
            End If
            cmdget.Parameters.Add(par(20))

            dagetset = New SqlDataAdapter(cmdget)
            cmdget.Connection = OpenConnection()
            Try
                ' Fill runs the insert procedure. The table receives rows only if the procedure
                ' returns any, and they are not read afterwards.
                dagetset.Fill(dtgetset)
            Catch ex As Exception
                dtgetset.Columns.Add("desc", Type.GetType("System.String"))
                dtgetset.Rows.Add("Error " & ex.ToString)
                ' A failing row does not stop the loop. Later rows are still sent, and res ends up
                ' holding the text of the most recent failure.
                res = "Error " & ex.ToString
            End Try
            ' Each row's connection is closed before the next row opens a new one.
            newreg.CloseConnection(cmdget.Connection)

        Next

        ' An empty string means the set-number lookup and every row insert completed without an
        ' exception.
        Return res

    End Function

End Class
