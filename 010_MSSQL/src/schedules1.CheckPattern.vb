' Checks each room's class counts in the schedule grid against the pattern code in column 15, and
' finds count cells marked in red. Button2_Click reads each row's counts from columns 3 to 11. For
' "1:1", every positive count must equal the row average. For "1:2", the number of used classes
' must be even, and each count must be one third or two thirds of the row total. The first failure
' shows a message and ends the check. checkvalues returns a message naming the first red count
' cell, or an empty string.
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    Private Sub board_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles board.CellContentClick

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim iRoom, iClass, k, tcount
        Dim ch As String
        For iRoom = 0 To board.Rows.Count - 1
            ' Rows with a blank pattern cell are skipped, and the code is trimmed and upper-cased,
            ' so "rnd" also matches "RND".
            If Trim(board.Item(15, iRoom).Value) = "" Then Continue For

            iClass = 0
            k = 0
            tcount = 0
            ch = UCase(Trim(board.Item(15, iRoom).Value))
            Select Case ch
                Case "1:1"
                    k = 0
                    tcount = 0
                    For iClass = 3 To 11
                        ' Val turns blank or non-numeric cells into 0, so those cells don't count
                        ' as used classes.
                        If Val(board.Item(iClass, iRoom).value) > 0 Then
                            k = k + 1
                            tcount = tcount + Val(board.Item(iClass, iRoom).value)

                        End If
                    Next
                    For iClass = 3 To 11
                        If Val(board.Item(iClass, iRoom).value) > 0 Then
                            ' For example, counts 20, 20 and 20 give tcount 60 and k 3, so the
                            ' average is 20 and the row passes; counts 20 and 25 average 22.5, so
                            ' the row fails at the first count.
                            If Val(board.Item(iClass, iRoom).value) = tcount / k Then
                            Else
                                MsgBox("Allocation  in room " & (iRoom + 1).ToString & " is in-compatible for 1:1")
                                Exit Sub
                            End If
                        End If
                    Next
                Case "1:2"
                    k = 0
                    tcount = 0
                    For iClass = 3 To 11
                        If Val(board.Item(iClass, iRoom).value) > 0 Then
                            k = k + 1
                            tcount = tcount + Val(board.Item(iClass, iRoom).value)

                        End If
                    Next
                    ' An odd number of used classes fails this pattern, and Exit For leaves the
                    ' room loop, which ends the check.
                    If k Mod 2 <> 0 Then
                        MsgBox("Allocation in room " & (iRoom + 1).ToString & " is in-compatible for 1:2")
                        Exit For
                    End If

                    For iClass = 3 To 11
                        If Val(board.Item(iClass, iRoom).value) > 0 Then

                            ' For example, counts 10 and 20 give tcount 30, and 10/30 and 20/30
                            ' equal 1/3 and 2/3, so both counts pass.
                            If ((Val(board.Item(iClass, iRoom).value)) / tcount = 1 / 3) Or ((Val(board.Item(iClass, iRoom).value)) / tcount = 2 / 3) Then
                            Else
                                ' Adding 2 to the column index gives the class number shown in the
                                ' message.
                                MsgBox("Allocation at class " & (iClass + 2).ToString & " in room " & (iRoom + 1).ToString & " is in-compatible for 1:2")
                                Exit Sub
                            End If
                        End If
                    Next
                ' No Case handles any other code, so such rows also pass without a ratio check.
                Case "RND", "AUTO"
                    Continue For

            End Select
        Next


    End Sub

    Private Function checkvalues()
        Dim temp
        Dim i, j
        temp = ""
        For i = 0 To board.RowCount - 1
            For j = 3 To 11
                ' Red text marks a count error; the scan goes row by row, then column by column,
                ' and stops at the first red cell.
                If CType(board.Item(j, i).Style.ForeColor, Color) = Color.Red Then
                    temp = "Error in count of class " & (j + 2).ToString
                    Return (temp)
                End If
            Next
        Next

        ' An empty result means no cell in columns 3 to 11 has red text.
        Return (temp)
    End Function

End Class
