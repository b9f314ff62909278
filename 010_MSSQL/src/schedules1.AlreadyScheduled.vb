' Loads the seating plan for a chosen test date and test centre from a SQL Server stored procedure
' into the board grid. It also keeps the dgstatus grid's per-column usage up to date. Button3's
' handler refreshes dgstatus through loadstatusdg, runs sp_getseatingplan and copies each result
' cell into board, one column to the left. After every copied cell it recalculates that row's
' total and balance. For board columns 3 to 11 it also recalculates the matching dgstatus column,
' reading capacity and booked figures from dgstatus rows 0 and 1.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"
#End Region

#Region "EVENTS"

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Both selections are required; otherwise only a prompt is shown and no query runs.
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            loadstatusdg()
            Panel5.Visible = False
            Dim datatable As New DataTable
            Dim cmd As New SqlCommand("sp_getseatingplan")
            cmd.CommandType = CommandType.StoredProcedure

            '--------------------------PARAMETERS---------------------------------
            cmd.Parameters.Clear()


            Dim tdate As New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
            With tdate
                .Direction = ParameterDirection.Input
                ' The date text is parsed with the current culture and sent on as yyyy-MM-dd text,
                ' so a date that can't be parsed throws here, before any query.
                .Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
                cmd.Parameters.Add(tdate)
            End With

            Dim CENT As New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
            With CENT
                .Direction = ParameterDirection.Input
                ' Only the first three characters of the centre entry are sent; text shorter than
                ' three characters throws.
                .Value = cmbtest.Text.ToString.Substring(0, 3)
                cmd.Parameters.Add(CENT)
            End With




            '---------------------------------------------------------------------------------
            Dim sd As New SqlDataAdapter(cmd)
            cmd.Connection = OpenConnection()
            ' On failure the message is shown, the connection is closed and the handler returns
            ' before board is touched, so the previous board contents remain.
            Try
                sd.Fill(datatable)
            Catch ex As Exception
                datatable.Columns.Add("desc", Type.GetType("System.String"))
                datatable.Rows.Add("Error " & ex.ToString)
                MsgBox("Error " & ex.Message)
                newreg.CloseConnection(cmd.Connection)
                Exit Sub
            End Try
            newreg.CloseConnection(cmd.Connection)
            If datatable.Rows.Count >= 1 Then
                board.Rows.Clear()
                ' One board row is added per result row. Result column 0 and the last three result
                ' columns are not copied, and result column x lands in board column x - 1.
                board.Rows.Add(datatable.Rows.Count)
                For i = 0 To datatable.Rows.Count - 1
                    For x As Integer = 1 To datatable.Columns.Count - 4
                        ' Empty or null cells are handled by column: result columns 15 and 16
                        ' become empty strings, columns 2 and 4 to 12 become Nothing so those
                        ' cells stay blank, and all others keep the raw value.
                        If datatable.Rows(i).Item(x).ToString = "" Then
                            If x = 15 Or x = 16 Then
                                board.Item(x - 1, i).value = datatable.Rows(i).Item(x).ToString
                            ElseIf x >= 4 And x <= 12 Or x = 2 Then
                                board.Item(x - 1, i).value = Nothing
                            Else
                                board.Item(x - 1, i).value = datatable.Rows(i).Item(x)
                            End If
                        Else
                            board.Item(x - 1, i).value = datatable.Rows(i).Item(x)
                        End If
                        Dim r = x - 1
                        Dim c = i
                        Select Case r
                            Case 1, 3, 4, 5, 6, 7, 8, 9, 10, 11
                                ' Board column 12 holds the row total built from columns 3 to 11,
                                ' and column 13 holds column 1 minus that total. For example, 40
                                ' with a total of 35 gives 5 in green, 0 shows blue and a negative
                                ' value red.
                                board(12, c).Value = Val(board(3, c).Value) + Val(board(4, c).Value) + Val(board(5, c).Value) + Val(board(6, c).Value) + Val(board(7, c).Value) + Val(board(8, c).Value) + Val(board(9, c).Value) + Val(board(10, c).Value + Val(board(11, c).Value))
                                board(13, c).Value = Val(board(1, c).Value) - Val(board(12, c).Value)
                                If Val(board(13, c).Value) > 0 Then
                                    board(13, c).Style.ForeColor = Color.Green
                                ElseIf Val(board(13, c).Value) = 0 Then
                                    board(13, c).Style.ForeColor = Color.RoyalBlue
                                ElseIf Val(board(13, c).Value) < 0 Then
                                    board(13, c).Style.ForeColor = Color.Red
                                Else : board(13, c).Style.ForeColor = Color.Black
                                End If
                            Case Else
                                Exit Select
                        End Select
                        Select Case r
                            Case 3, 4, 5, 6, 7, 8, 9, 10, 11
                                ' Board column r is summed over all rows and checked against the
                                ' free amount in dgstatus column r - 2, which is row 0 minus row
                                ' 1. With 50 and 10, up to 40 is allowed: a total of 30 is written
                                ' to row 2 and the column turns black, while 45 marks only the
                                ' current cell red and leaves row 2 unchanged.
                                Dim total = 0
                                For v = 0 To board.Rows.Count - 1
                                    total = total + Val(board.Item(r, v).Value)
                                Next
                                If total <= Val(dgstatus.Item(r - 2, 0).value) - Val(dgstatus.Item(r - 2, 1).value) Then
                                    dgstatus.Item(r - 2, 2).Value = total
                                    For v = 0 To board.Rows.Count - 1
                                        board.Item(r, v).Style.ForeColor = Color.Black
                                    Next
                                Else
                                    board.Item(r, c).Style.ForeColor = Color.Red
                                End If
                                ' Row 2 column 10 sums the nine tallied columns. Row 3 of each
                                ' column then gets row 0 minus rows 1 and 2, e.g. 50 - (10 + 30) =
                                ' 10.
                                dgstatus(10, 2).Value = Val(dgstatus(1, 2).Value) + Val(dgstatus(2, 2).Value) + Val(dgstatus(3, 2).Value) + Val(dgstatus(4, 2).Value) + Val(dgstatus(5, 2).Value) + Val(dgstatus(6, 2).Value) + Val(dgstatus(7, 2).Value) + Val(dgstatus(8, 2).Value) + Val(dgstatus(9, 2).Value)
                                For v = 1 To dgstatus.Columns.Count - 1
                                    dgstatus.Item(v, 3).Value = Val(dgstatus.Item(v, 0).Value) - (Val(dgstatus.Item(v, 1).Value) + Val(dgstatus.Item(v, 2).Value))
                                Next
                        End Select
                    Next
                Next
                For i = 0 To board.Rows.Count - 1
                    For x As Integer = 0 To board.Columns.Count - 1
                        If Not IsDBNull(board.Item(x, i).value) Then

                        End If
                    Next
                Next
                ' The computed total column and board column 15 are locked against editing.
                board.Columns.Item(12).ReadOnly = True
                board.Columns.Item(15).ReadOnly = True
                MsgBox("Retrieved.")
            Else
                MsgBox("There is nothing to retrieve.")
            End If
        Else
            MsgBox("Please select testdate and testcentre to proceed.")
        End If
    End Sub

#End Region


End Class
