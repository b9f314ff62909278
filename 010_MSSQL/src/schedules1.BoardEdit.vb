' Recalculates a schedule grid after a cell edit and keeps a four-row status grid in step with it.
' Editing either code column renumbers every row below it, starting from that row's prefix and
' number and adding per-row counts. Editing column 1 or columns 3 to 11 recomputes the row total
' and balance, then checks the edited column's grand total against the allowance left in the
' status grid. Typing MATRIC into column 14 fills columns 3 to 11 from the sp_matric stored
' procedure and reruns the same totals for all nine columns.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values set from code below do not raise CellEndEdit again, so every derived cell is written
    ''' directly here.
    ''' </summary>
    Private Sub board_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles board.CellEndEdit
        Dim vtc As Object = board.CurrentCell.ColumnIndex
        Dim vtj As Object = board.CurrentCell.RowIndex
        Dim vtjpref = ""
        Dim vtppref = ""
        Dim vtjlength As Integer
        Dim vtplength As Integer
        Dim vtjnum As Object = 0
        Dim vtpnum As Object = 0

        ' Splits a code such as "AB007" into prefix "AB" (every non-digit character), number 7 and
        ' digit width 3 (5 characters less 2 of prefix). Later rows keep the same prefix and zero
        ' padding. The leading "0" makes a code with no digits parse as 0 instead of failing.
        If board(16, vtj).Value <> "" Then
            vtjlength = board(16, vtj).Value.ToString.Length
            vtjnum = Integer.Parse("0" & Regex.Replace(board(16, vtj).Value.ToString, "[^\d]", ""))
            vtjpref = Regex.Replace(board(16, vtj).Value.ToString, "[\d]", "")
            vtjlength -= vtjpref.ToString.Length
        End If
        ' Same split for column 17.
        If board(17, vtj).Value <> "" Then
            vtplength = board(17, vtj).Value.ToString.Length
            vtpnum = Integer.Parse("0" & Regex.Replace(board(17, vtj).Value.ToString, "[^\d]", ""))
            vtppref = Regex.Replace(board(17, vtj).Value.ToString, "[\d]", "")
            vtplength -= vtppref.ToString.Length
        End If
        ' Both sequences are rebuilt whichever of columns 16 or 17 was edited. A number of 0
        ' leaves that column untouched.
        Select Case vtc
            Case 16, 17
                If vtjnum > 0 Then
                    ' Each following row takes the previous row's number plus that row's column
                    ' 12. For example, "AB007" with column 12 = 5 gives "AB012" on the next row.
                    ' The edited row and the rows above it keep their values.
                    For j = vtj + 1 To board.RowCount - 1
                        vtjnum += board(12, j - 1).Value
                        board(16, j).Value = vtjpref & vtjnum.ToString.PadLeft(vtjlength, "0"c)
                    Next

                End If

                If vtpnum > 0 Then

                    For k = vtj + 1 To board.RowCount - 1
                        ' Column 17 advances by the previous row's column 12 less its columns 3, 4
                        ' and 5. For example, 20 with column 12 = 8 and columns 3–5 summing to 3
                        ' gives 25.
                        vtpnum += board(12, k - 1).Value - (Val(board(3, k - 1).Value) + Val(board(4, k - 1).Value) + Val(board(5, k - 1).Value))


                        board(17, k).Value = vtppref & vtpnum.ToString.PadLeft(vtplength, "0"c)
                    Next
                End If
            Case 1, 3, 4, 5, 6, 7, 8, 9, 10, 11
                ' Column 12 is the row total of columns 3 to 11, and column 13 is column 1 minus
                ' that total. Val turns blank or non-numeric text into 0.
                board(12, vtj).Value = Val(board(3, vtj).Value) + Val(board(4, vtj).Value) + Val(board(5, vtj).Value) + Val(board(6, vtj).Value) + Val(board(7, vtj).Value) + Val(board(8, vtj).Value) + Val(board(9, vtj).Value) + Val(board(10, vtj).Value) + Val(board(11, vtj).Value)
                board(13, vtj).Value = Val(board(1, vtj).Value) - Val(board(12, vtj).Value)

                ' Green marks room left, royal blue an exact match and red an overrun.
                If Val(board(13, vtj).Value) > 0 Then
                    board(13, vtj).Style.ForeColor = Color.Green
                ElseIf Val(board(13, vtj).Value) = 0 Then
                    board(13, vtj).Style.ForeColor = Color.RoyalBlue
                ElseIf Val(board(13, vtj).Value) < 0 Then
                    board(13, vtj).Style.ForeColor = Color.Red
                Else
                    board(13, vtj).Style.ForeColor = Color.Black
                End If


                ' Column 1 only affects its own row. The check below covers columns 3 to 11, which
                ' map to status columns 1 to 9 (board column minus 2).
                If vtc = 3 Or vtc = 4 Or vtc = 5 Or vtc = 6 Or vtc = 7 Or vtc = 8 Or vtc = 9 Or vtc = 10 Or vtc = 11 Then

                    Dim summer As Object = 0
                    For j = 0 To board.Rows.Count - 1
                        summer += Val(board.Item(vtc, j).Value)
                    Next
                    ' The allowance for a column is status row 0 minus row 1. With 50 − 5 = 45, a
                    ' column total of 40 is stored in row 2 and clears red from the whole column.
                    ' A total of 46 leaves row 2 unchanged and turns only the edited cell red.
                    If summer <= Val(dgstatus.Item(vtc - 2, 0).value) - Val(dgstatus.Item(vtc - 2, 1).value) Then
                        dgstatus.Item(vtc - 2, 2).Value = summer
                        For j = 0 To board.Rows.Count - 1
                            board.Item(vtc, j).Style.ForeColor = Color.Black
                        Next
                    Else
                        board.Item(vtc, vtj).Style.ForeColor = Color.Red
                    End If


                    ' Status column 10 of row 2 is the sum of the nine stored totals.
                    dgstatus.Item(10, 2).Value = Val(dgstatus.Item(1, 2).Value) + Val(dgstatus.Item(2, 2).Value) + Val(dgstatus.Item(3, 2).Value) + Val(dgstatus.Item(4, 2).Value) + Val(dgstatus.Item(5, 2).Value) + Val(dgstatus.Item(6, 2).Value) + Val(dgstatus.Item(7, 2).Value) + Val(dgstatus.Item(8, 2).Value) + Val(dgstatus.Item(9, 2).Value)


                    ' Row 3 holds the remainder for each column: row 0 minus rows 1 and 2. With
                    ' 50, 5 and 40 it is 5.
                    For j = 1 To dgstatus.Columns.Count - 1
                        dgstatus.Item(j, 3).Value = Val(dgstatus.Item(j, 0).Value) - (Val(dgstatus.Item(j, 1).Value) + Val(dgstatus.Item(j, 2).Value))
                    Next

                End If
        End Select

        If vtc = 14 Then
            ' A blank column 14 does nothing. The match is made case-insensitive after trimming.
            If Trim(board(14, vtj).Value) = "" Then Exit Sub
            Select Case UCase(Trim(board(14, vtj).Value))
                Case "MATRIC"
                    Dim ds As New DataTable
                    Dim testcmd As New SqlClient.SqlCommand("sp_matric")
                    testcmd.CommandType = CommandType.StoredProcedure

                    testcmd.Parameters.Clear()
                    Dim testdate = New SqlClient.SqlParameter("@testdate", SqlDbType.NVarChar, 10)
                    testdate.Direction = ParameterDirection.Input
                    ' The date box text must parse as a date and is sent as yyyy-MM-dd. The test
                    ' centre is sent as the first three characters of the centre box.
                    testdate.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
                    testcmd.Parameters.Add(testdate)

                    Dim testcentre = New SqlClient.SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
                    testcentre.Direction = ParameterDirection.Input
                    testcentre.Value = cmbtest.Text.Substring(0, 3)
                    testcmd.Parameters.Add(testcentre)

                    'Open the DataBase Connection
                    Dim da As New SqlClient.SqlDataAdapter(testcmd)

                    testcmd.Connection = OpenConnection()

                    ' A failed fill becomes a one-column table whose only row starts with "Error".
                    ' The check below then shows that message and stops before any cell changes.
                    Try
                        da.Fill(ds)

                    Catch ex As Exception
                        ds.Columns.Add("desc", Type.GetType("System.String"))
                        ds.Rows.Add("Error " & ex.ToString)
                    End Try
                    newreg.CloseConnection(testcmd.Connection)

                    If ds.Rows.Count > 0 Then
                        If InStr(ds.Rows(0)(0).ToString, "Error") > 0 Then
                            MsgBox(ds.Rows(0)(0).ToString)
                            Exit Sub
                        End If
                        ' Each result row pairs a code in column 0 with a value in column 1. Codes
                        ' "05" to "13" go to board columns 3 to 11 (code minus 2), and other codes
                        ' are ignored. A later row with the same code overwrites an earlier one.
                        For i = 0 To ds.Rows.Count - 1
                            If ds.Rows(i)(0).ToString = "05" Then board(3, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "06" Then board(4, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "07" Then board(5, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "08" Then board(6, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "09" Then board(7, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "10" Then board(8, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "11" Then board(9, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "12" Then board(10, vtj).Value = ds.Rows(i)(1)
                            If ds.Rows(i)(0).ToString = "13" Then board(11, vtj).Value = ds.Rows(i)(1)
                        Next
                        ' Recomputes the row total and balance as in the edit path, but does not
                        ' recolor column 13.
                        board(12, vtj).Value = Val(board(3, vtj).Value) + Val(board(4, vtj).Value) + Val(board(5, vtj).Value) + Val(board(6, vtj).Value) + Val(board(7, vtj).Value) + Val(board(8, vtj).Value) + Val(board(9, vtj).Value) + Val(board(10, vtj).Value) + Val(board(11, vtj).Value)
                        board(13, vtj).Value = Val(board(1, vtj).Value) - Val(board(12, vtj).Value)
                        ' Checks all nine columns, since the procedure may have changed any of
                        ' them. Over-allowance cells on this row turn red, but colors set earlier
                        ' are not reset to black.
                        For c = 3 To 11
                            Dim summer As Object = 0
                            For j = 0 To board.Rows.Count - 1
                                summer += Val(board.Item(c, j).Value)
                            Next
                            If summer <= Val(dgstatus.Item(c - 2, 0).Value) - Val(dgstatus.Item(c - 2, 1).Value) Then
                                dgstatus.Item(c - 2, 2).Value = summer
                            Else
                                board.Item(c, vtj).Style.ForeColor = Color.Red
                            End If
                        Next
                        dgstatus.Item(10, 2).Value = Val(dgstatus.Item(1, 2).Value) + Val(dgstatus.Item(2, 2).Value) + Val(dgstatus.Item(3, 2).Value) + Val(dgstatus.Item(4, 2).Value) + Val(dgstatus.Item(5, 2).Value) + Val(dgstatus.Item(6, 2).Value) + Val(dgstatus.Item(7, 2).Value) + Val(dgstatus.Item(8, 2).Value) + Val(dgstatus.Item(9, 2).Value)
                        For j = 1 To dgstatus.Columns.Count - 1
                            dgstatus.Item(j, 3).Value = Val(dgstatus.Item(j, 0).Value) - (Val(dgstatus.Item(j, 1).Value) + Val(dgstatus.Item(j, 2).Value))
                        Next
                    End If
            End Select



        End If

    End Sub

End Class
