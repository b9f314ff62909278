' Validates the payment-detail grid dgdetails1 through three separate checks that each report a
' status instead of throwing. checkvalidity walks every row across columns 5 to 10. It compares
' the entered amount and mode with the expected values in columns 1 and 2, rewrites date and
' instrument-number cells in place, and returns the first error message or "0". checkvalidity2
' returns a numeric code for date rules that depend on the payment mode. checkvalidity3 asks the
' database whether this enrollment still has payments without a receipt number.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    Private Function checkvalidity()
        For r As Integer = 0 To dgdetails1.RowCount - 1
            For c As Integer = 5 To 10
                Select Case c

                    Case 5
                        ' ecount is reset for each cell so a fault in one column never carries
                        ' into the next; any fault returns at once, so only the first bad cell is
                        ' reported, with a one-based row and the zero-based column index.
                        ecount = 0
                        If IsDBNull(dgdetails1(5, r).Value) Or dgdetails1(5, r).Value = "" Then
                            ecount = ecount + 1
                        End If


                        ' The entered amount may differ from the expected amount in column 1 by at
                        ' most 5 either way: expected 1000 accepts 995 to 1005, while 1006 gives a
                        ' difference of 6 and fails.
                        If Val(dgdetails1(5, r).Value) > Val(dgdetails1(1, r).Value) Then
                            If Val(dgdetails1(5, r).Value) - Val(dgdetails1(1, r).Value) > 5 Then
                                ecount = ecount + 1
                            End If
                        Else

                            If Val(dgdetails1(1, r).Value) - Val(dgdetails1(5, r).Value) > 5 Then
                                ecount = ecount + 1
                            End If

                        End If


                        If ecount <> 0 Then
                            Return "check Amount in Row = " & r + 1 & ", col= " & c
                        End If
                    Case 6
                        ecount = 0
                        If IsDBNull(dgdetails1(6, r).Value) Or dgdetails1(6, r).Value = "" Then
                            ecount = ecount + 1
                        End If


                        If Convert.ToString(dgdetails1(6, r).Value) <> "" Then

                            ' A mode equal to the expected mode in column 2 passes; otherwise only
                            ' certain substitutions are tolerated.
                            If dgdetails1(6, r).Value.ToString = dgdetails1(2, r).Value.ToString Then
                            Else
                                ' CDC entered where DD was expected is accepted only if some row
                                ' in the whole grid has DD or NEFT as its mode; this case reports
                                ' its own message instead of using ecount.
                                If dgdetails1(2, r).Value.ToString = "DD" And dgdetails1(6, r).Value.ToString = "CDC" Then
                                    Dim ddcount As Object = 0
                                    For rr As Object = 0 To dgdetails1.RowCount - 1
                                        If Convert.ToString(dgdetails1(6, rr).Value) = "DD" Or Convert.ToString(dgdetails1(6, rr).Value) = "NEFT" Then
                                            ddcount = ddcount + 1
                                        End If
                                    Next
                                    If ddcount = 0 Then
                                        Return "Atleast one DD should be collected."
                                    End If

                                Else

                                    ' DD expected may be replaced only by NEFT, and CDC expected
                                    ' only by DD; any other mismatch for these modes is an error.
                                    If dgdetails1(2, r).Value.ToString = "DD" And dgdetails1(6, r).Value.ToString <> "NEFT" Then
                                        ecount = ecount + 1
                                    ElseIf dgdetails1(2, r).Value.ToString = "CDC" And dgdetails1(6, r).Value.ToString <> dgdetails1(2, r).Value.ToString And dgdetails1(6, r).Value.ToString <> "DD" Then

                                        ecount = ecount + 1

                                    ElseIf dgdetails1(2, r).Value.ToString = "PDC" And dgdetails1(6, r).Value.ToString <> dgdetails1(2, r).Value.ToString Then

                                    End If

                                End If

                            End If
                        End If

                        If ecount <> 0 Then
                            Return "check Mode in Row = " & r + 1 & ", col= " & c
                        End If
                    Case 7
                        ecount = 0
                        If IsDBNull(dgdetails1(7, r).Value) Or dgdetails1(7, r).Value = "" Then
                            ecount = ecount + 1
                        End If

                        If Convert.ToString(dgdetails1(7, r).Value) <> "" Then
                            ' An unparsable date turns the row header dark red as well as failing
                            ' the row.
                            If Not IsDate(dgdetails1(7, r).Value) Then
                                dgdetails1.Rows(r).HeaderCell.Style.BackColor = Color.DarkRed
                                ecount = ecount + 1
                            Else
                                Dim dt1 As Date
                                dt1 = Convert.ToDateTime(dgdetails1(7, r).Value)
                                ' A valid date is written back as yyyy-MM-dd, so the grid holds
                                ' one uniform format after this check.
                                dgdetails1(7, r).Value = dt1.ToString("yyyy-MM-dd")
                            End If
                        End If

                        If ecount <> 0 Then
                            Return "check Date/Date format in Row = " & r + 1 & ", col= " & c
                        End If
                    Case 8
                        ecount = 0
                        If IsDBNull(dgdetails1(8, r).Value) Or dgdetails1(8, r).Value = "" Then
                            ecount = ecount + 1
                        End If


                        If dgdetails1(8, r).Value.ToString <> "" Then
                            ' Instrument numbers longer than 6 characters are cut to their last 6,
                            ' for example "00123456" becomes "123456".
                            If Len(dgdetails1(8, r).Value.ToString) > 6 Then
                                Dim ll As Object = Len(dgdetails1(8, r).Value.ToString)
                                dgdetails1(8, r).Value = dgdetails1(8, r).Value.ToString.Substring(ll - 6)

                            Else

                                ' Values shorter than 6 characters fail, and values of exactly 6
                                ' must be numeric.
                                If Len(dgdetails1(8, r).Value.ToString) <> 6 Then
                                    ecount = ecount + 1

                                Else
                                    If Not IsNumeric(dgdetails1(8, r).Value.ToString) Then
                                        ecount = ecount + 1
                                    End If
                                End If
                            End If


                        End If

                        If ecount <> 0 Then
                            Return "check Instrument No. in Row = " & r + 1 & ", col= " & c
                        End If
                    Case 9
                        ecount = 0
                        If IsDBNull(dgdetails1(9, r).Value) Or dgdetails1(9, r).Value = "" Then
                            ecount = ecount + 1
                        End If


                        If ecount <> 0 Then
                            Return "check Drawn from  in Row = " & r + 1 & ", col= " & c
                        End If
                    Case 10
                        ecount = 0
                        If IsDBNull(dgdetails1(10, r).Value) Or dgdetails1(10, r).Value = "" Then
                            ecount = ecount + 1
                        End If


                        If ecount <> 0 Then
                            Return "check clearing type in Row = " & r + 1 & ", col= " & c
                        End If
                End Select
            Next
        Next


        ' "0" is the success value that callers must test for, since errors are returned as text.
        Return "0"
    End Function

    ''' <summary>
    ''' Returns 0 when all rows pass, 1 for a DD, CDC, NEFT or WALLET row dated after today, 3 for a
    ''' PDC dated today or earlier that differs from the column 3 date, 4 for a PDC dated more than
    ''' 4 years ahead, and 5 for any other mode; the first failing row stops the scan.
    ''' </summary>
    Private Function checkvalidity2() As String
        Dim rr
        Dim p1 As Object = 0
        For rr = 0 To dgdetails1.RowCount - 1
            ' The mode is trimmed and upper-cased here, so " dd " counts as DD, unlike in
            ' checkvalidity, which compares exactly.
            Dim pcheck As String = UCase(Trim(dgdetails1(6, rr).Value))
            If pcheck = "DD" Or pcheck = "CDC" Or pcheck = "NEFT" Or pcheck = "WALLET" Then
                If Convert.ToDateTime(dgdetails1(7, rr).Value) > Today Then
                    p1 = 1
                    Exit For
                End If
            ElseIf pcheck = "PDC" Then
                If Convert.ToDateTime(dgdetails1(7, rr).Value) <= Today And Convert.ToDateTime(dgdetails1(7, rr).Value) <> Convert.ToDateTime(dgdetails1(3, rr).Value) Then
                    p1 = 3
                    Exit For
                Else
                    Dim y1 As Object = Year(Today)
                    Dim y2 As Object = Year(Convert.ToDateTime(dgdetails1(7, rr).Value))
                    ' Only calendar years are compared: with a current year of 10 and a cheque
                    ' year of 15, the difference 5 exceeds 4 and gives code 4, while a cheque year
                    ' of 14 passes.
                    If y2 - y1 > 4 Then
                        p1 = 4
                        Exit For
                    End If
                End If
            Else

                p1 = 5
                Exit For
            End If
        Next
        Return p1
    End Function

    Private Function checkvalidity3()
        Dim c As Object = 0
        ' Single quotes in eno are doubled before being placed in the SQL text; the query counts
        ' payments for the enrollment whose receiptno is null or empty.
        tempsql("Select count(*) from payments where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(receiptno,'')=''", "insid")
        ' The count is read from the first cell of dsMaster2's first table right after the query,
        ' and the function returns 1 when any such payment exists, otherwise 0.
        If dsMaster2.Tables(0).Rows(0)(0) > 0 Then
            c = c + 1
        End If
        Return c
    End Function

End Class
