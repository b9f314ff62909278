' Merges the fee-due rows ticked in the dgdetails grid into one combined row, both on screen and
' in the database. The first ticked row becomes the reference, and each later ticked row is
' checked against it for split state, refundable value, fee category, mode and service-tax rate.
' While rows pass, their amounts are added up, the earliest due date is kept and SQL statements
' are queued. Those statements run only if at least two rows passed. A new grid row is then
' appended, and a matching feeduesM record is inserted under the new clubid. The method shares the
' form fields rowval, mergegpid, rowcnt and eno, and the helpers tempsql, sqltext and
' cancelselected.
Imports MySql.Data.MySqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml
Imports Microsoft.Office.Interop
Imports System
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Drawing.Color
Imports Color = System.Drawing.Color
Imports System.IO.StringWriter
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar

Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 after a completed merge and 1 after a refusal. Each refusal shows a message, calls
    ''' cancelselected and returns at once, so none of the queued statements run.
    ''' </summary>
    Private Function mergeins() As Integer
        Dim i As Object = 0
        ' prevdds stays "" when the reference row's column 7 is DBNull. A later row that does have
        ' a column 7 value will then differ and trigger the full-fee prompt.
        Dim prevdds As Object = ""
        Dim prevfn1 As Object = ""
        Dim prevfn2 As Object = ""
        Dim prevfn3 As Object = ""
        Dim prevfn5 As Object = ""
        Dim prevbalancedate As Object = ""
        ' mergeamt adds up column 5 of every accepted row. mergebalance adds each row's tax share,
        ' with column 6 read as a percentage of column 5.
        Dim mergeamt As Object = 0
        Dim mergebalance As Object = 0
        rowval = 0
        Dim row As Object = 0
        Dim ck As Object = 0
        Dim iAnswer As Object
        ' Collects the update and delete statements so that nothing touches the database until
        ' every ticked row has passed validation.
        Dim pendingsql As New System.Collections.Generic.List(Of String)
        ' Column 0 holds the tick. Counting ticks in ck makes the first ticked row, in grid order,
        ' the reference row.
        For iRow As Object = 0 To dgdetails.RowCount - 1
            If dgdetails.Item(0, iRow).Value = True Then
                ck += 1


                If ck = 1 Then

                    ' A non-empty column 9 marks a row that was already split, and such a row may
                    ' not take part in a merge.
                    If dgdetails.Item(9, iRow).Value.ToString <> "" Then
                        MsgBox("Already splitted record can't be merged.")
                        i = 1
                        Call cancelselected()
                        Return i
                    End If

                    ' The reference values kept here are the ones every later ticked row is
                    ' compared against.
                    If Not IsDBNull(dgdetails.Item(7, iRow).Value) Then
                        prevdds = dgdetails.Item(7, iRow).Value
                    End If
                    prevfn1 = dgdetails.Item(1, iRow).Value
                    prevfn2 = dgdetails.Item(2, iRow).Value
                    prevfn3 = dgdetails.Item(4, iRow).Value
                    prevfn5 = dgdetails.Item(6, iRow).Value
                    prevbalancedate = dgdetails.Item(3, iRow).Value
                    mergeamt = mergeamt + dgdetails.Item(5, iRow).Value
                    ' With an amount of 1000 and a rate of 18, this adds 18 / 100 * 1000 = 180.
                    mergebalance = mergebalance + ((dgdetails.Item(6, iRow).Value / 100) * dgdetails.Item(5, iRow).Value)
                    ' Both row and the form field rowval hold the reference index. Every later
                    ' refusal uses rowval to restore the reference row's flag and colour.
                    row = iRow
                    rowval = iRow

                    ' mergegpid is advanced here, before any other row is checked, so a merge
                    ' refused later still uses up a value. After a successful merge, the new value
                    ' becomes the clubid of all merged records.
                    mergegpid = mergegpid + 1

                    ' Column 10 set to 0 plus a pink background marks a row as taken into the
                    ' merge. The refusal paths set the reference row back to 1 and white.
                    dgdetails.Item(10, iRow).Value = 0
                    dgdetails.Rows(iRow).DefaultCellStyle.BackColor = Color.Pink
                ElseIf ck > 1 Then

                    If dgdetails.Item(9, iRow).Value.ToString <> "" Then

                        dgdetails.Item(10, rowval).Value = 1
                        dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                        MsgBox("Already splitted record can't be merged.")
                        Call cancelselected()

                        i = 1
                        Return i
                    End If
                    If Not IsDBNull(dgdetails.Item(7, iRow).Value) Then

                        ' Column 7 is compared only when this row has a value, so a row with
                        ' DBNull there passes whatever the reference holds. On a different value,
                        ' answering Yes accepts the row and answering No refuses the merge with
                        ' "Refundable not matching."
                        If prevdds = dgdetails.Item(7, iRow).Value Then

                        Else
                            iAnswer = MsgBox("Are you going to collect the full fee?", MsgBoxStyle.YesNo)
                            If iAnswer = vbYes Then

                            Else
                                If dgdetails.Item(9, iRow).Value.ToString <> "" Then

                                    dgdetails.Item(10, rowval).Value = 1
                                    dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                                    MsgBox("Already splitted record can't be merged.")
                                    Call cancelselected()

                                    i = 1
                                    Return i

                                Else
                                    dgdetails.Item(10, rowval).Value = 1
                                    dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                                    MsgBox("Refundable not matching.")
                                    Call cancelselected()


                                    i = 1
                                    Return i
                                End If
                            End If
                        End If
                    End If
                    ' The fee category in column 1 must equal the reference value exactly.
                    If prevfn1 <> dgdetails.Item(1, iRow).Value Then

                        If dgdetails.Item(9, iRow).Value.ToString <> "" Then

                            dgdetails.Item(10, rowval).Value = 1
                            dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                            MsgBox("Already splitted record can't be merged.")
                            i = 1
                            Call cancelselected()

                            Return i
                        Else
                            dgdetails.Item(10, rowval).Value = 1
                            dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                            MsgBox("feecategory not matching.")
                            Call cancelselected()


                            i = 1
                            Return i

                        End If
                    End If
                    ' Modes are compared after trimming. Any two different modes among DD, PDC and
                    ' CDC are accepted, and the combined mode becomes DD. For example, a PDC
                    ' reference and a CDC row give DD, and a later PDC row is then compared with
                    ' DD and passes as well. Any other difference refuses the merge.
                    If Trim(prevfn3) <> Trim(dgdetails.Item(4, iRow).Value) Then

                        If Trim(prevfn3) = "DD" And Trim(dgdetails.Item(4, iRow).Value) = "PDC" Or _
                            Trim(prevfn3) = "DD" And Trim(dgdetails.Item(4, iRow).Value) = "CDC" Then
                            prevfn3 = "DD"
                        ElseIf Trim(prevfn3) = "CDC" And Trim(dgdetails.Item(4, iRow).Value) = "DD" Or _
                            Trim(prevfn3) = "CDC" And Trim(dgdetails.Item(4, iRow).Value) = "PDC" Then
                            prevfn3 = "DD"
                        ElseIf Trim(prevfn3) = "PDC" And Trim(dgdetails.Item(4, iRow).Value) = "DD" Or _
                            Trim(prevfn3) = "PDC" And Trim(dgdetails.Item(4, iRow).Value) = "CDC" Then
                            prevfn3 = "DD"
                        Else
                            If dgdetails.Item(9, iRow).Value.ToString <> "" Then

                                dgdetails.Item(10, rowval).Value = 1
                                dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                                MsgBox("Already splitted record can't be merged.")
                                Call cancelselected()

                                i = 1
                                Return i

                            Else
                                dgdetails.Item(10, rowval).Value = 1
                                dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                                MsgBox("Mode not matching.")

                                Call cancelselected()


                                i = 1
                                Return i
                            End If

                        End If

                    End If

                    ' The service-tax rate in column 6 must match the reference value, compared
                    ' untrimmed.
                    If prevfn5 <> dgdetails.Item(6, iRow).Value Then

                        If dgdetails.Item(9, iRow).Value.ToString <> "" Then

                            dgdetails.Item(10, rowval).Value = 1
                            dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                            MsgBox("Already splitted record can't be merged.")
                            Call cancelselected()
                            i = 1
                            Return i

                        Else
                            dgdetails.Item(10, rowval).Value = 1
                            dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                            MsgBox("servicetax not matching.")
                            Call cancelselected()


                            i = 1
                            Return i
                        End If


                    End If


                    ' A column 3 value that is not a date is overwritten in the grid with today's
                    ' date before the comparison below.
                    If Not IsDate(dgdetails.Item(3, iRow).Value) Then
                        dgdetails.Item(3, iRow).Value = Today()
                    End If
                    ' Keeps the earliest due date. If the reference date is five days after this
                    ' row's date, DateDiff returns -5, and this row's date, formatted as
                    ' yyyy-MM-dd, replaces it.
                    If DateDiff(DateInterval.Day, CDate(prevbalancedate), CDate(dgdetails.Item(3, iRow).Value)) < 0 Then
                        Dim selectedduedate As DateTime = Convert.ToDateTime(dgdetails.Item(3, iRow).Value)
                        prevbalancedate = selectedduedate.ToString("yyyy-MM-dd")
                    End If

                    ' The same sums as for the reference row, applied to each further accepted
                    ' row.
                    mergeamt = mergeamt + dgdetails.Item(5, iRow).Value
                    mergebalance = mergebalance + ((dgdetails.Item(6, iRow).Value / 100) * dgdetails.Item(5, iRow).Value)

                    dgdetails.Item(10, iRow).Value = 0
                    dgdetails.Rows(iRow).DefaultCellStyle.BackColor = Color.Pink

                    ' These statements are collected for each further row and run only after every
                    ' selected row has passed its checks. Repeating the reference row's statements
                    ' matches nothing after the first pass, because its clubid has already changed.
                    pendingsql.Add("update feeduesn set clubid=" & mergegpid & " where eno='" & sqltext(eno) & "' and clubid='" & sqltext(dgdetails.Item(8, iRow).Value) & "'")
                    pendingsql.Add("update feeduesn set clubid=" & mergegpid & " where eno='" & sqltext(eno) & "' and clubid='" & sqltext(dgdetails.Item(8, rowval).Value) & "'")
                    ' After the updates, feeduesn rows under both old clubids carry mergegpid. The
                    ' separate feeduesM records for both old clubids are removed, leaving the
                    ' single record inserted below.
                    pendingsql.Add("delete from feeduesM where eno='" & sqltext(eno) & "' and clubid='" & sqltext(dgdetails.Item(8, iRow).Value) & "'")
                    pendingsql.Add("delete from feeduesM where eno='" & sqltext(eno) & "' and clubid='" & sqltext(dgdetails.Item(8, rowval).Value) & "'")

                End If
            End If
        Next
        ' Runs only when at least two rows were ticked and all of them passed. The statements go
        ' through tempsql in the order they were queued, each with the "xx" argument.
        If ck > 1 Then
            For Each pending As String In pendingsql
                tempsql(pending, "xx")
            Next

            ' Grows the grid by one row. The form field rowcnt keeps the index of that new last
            ' row.
            dgdetails.RowCount = dgdetails.RowCount + 1
            rowcnt = dgdetails.RowCount - 1
            dgdetails.Item(1, rowcnt).Value = dgdetails.Item(1, row).Value
            dgdetails.Item(2, rowcnt).Value = dgdetails.Item(2, row).Value
            ' The new row takes the earliest due date found and the mode, which may have been
            ' collapsed to DD.
            dgdetails.Item(3, rowcnt).Value = prevbalancedate
            dgdetails.Item(4, rowcnt).Value = prevfn3
            dgdetails.Item(5, rowcnt).Value = mergeamt
            dgdetails.Item(6, rowcnt).Value = dgdetails.Item(6, row).Value
            ' prevdds is rebuilt as an SQL literal: unquoted null when the reference column 7 is
            ' empty, otherwise escaped, quoted text. This lets it be joined directly as the last
            ' value of the insert.
            If dgdetails.Item(7, row).Value.ToString = "" Then
                prevdds = "null"
            Else
                prevdds = "'" & sqltext(dgdetails.Item(7, row).Value.ToString) & "'"
            End If
            dgdetails.Item(7, rowcnt).Value = dgdetails.Item(7, row).Value
            ' The new row carries the new clubid, an empty split marker and a flag of 1, unlike
            ' the merged rows, which were set to 0.
            dgdetails.Item(8, rowcnt).Value = mergegpid
            dgdetails.Item(9, rowcnt).Value = DBNull.Value
            dgdetails.Item(10, rowcnt).Value = 1
            ' Column 11 holds the total including tax, rounded to a whole number. For example,
            ' mergeamt 1500 at rate 18 gives 1500 + 1500 * 18 / 100 = 1770. Val turns non-numeric
            ' rate text into 0.
            dgdetails.Item(11, rowcnt).Value = Math.Round((mergeamt + ((mergeamt * Val(dgdetails.Item(6, row).Value)) / 100)), 0)
            ' A due date equal to today's date is stored as 'On Admission'. Any other date is
            ' stored as the text in column 3.
            If Convert.ToDateTime(dgdetails.Item(3, rowcnt).Value) = Today Then
                ' Column 9 of the new row was set to DBNull above, and its text is empty, so this
                ' test selects the insert with a null splitid.
                If dgdetails.Item(9, rowcnt).Value.ToString = "" Then
                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid,refundable) values('" & sqltext(eno) & "','" & sqltext(dgdetails.Item(5, rowcnt).Value) & "','" & sqltext(dgdetails.Item(6, rowcnt).Value) & "','On Admission','" & sqltext(dgdetails.Item(4, rowcnt).Value) & "','" & sqltext(dgdetails.Item(1, rowcnt).Value) & "','" & sqltext(dgdetails.Item(2, rowcnt).Value) & "','" & sqltext(dgdetails.Item(8, rowcnt).Value) & "',null," & prevdds & ")", "fd")
                Else
                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid,refundable) values('" & sqltext(eno) & "','" & sqltext(dgdetails.Item(5, rowcnt).Value) & "','" & sqltext(dgdetails.Item(6, rowcnt).Value) & "','On Admission','" & sqltext(dgdetails.Item(4, rowcnt).Value) & "','" & sqltext(dgdetails.Item(1, rowcnt).Value) & "','" & sqltext(dgdetails.Item(2, rowcnt).Value) & "','" & sqltext(dgdetails.Item(8, rowcnt).Value) & "','" & sqltext(dgdetails.Item(9, rowcnt).Value) & "'," & prevdds & ")", "fd")

                End If

            Else
                If dgdetails.Item(9, rowcnt).Value.ToString = "" Then
                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid,refundable) values('" & sqltext(eno) & "','" & sqltext(dgdetails.Item(5, rowcnt).Value) & "','" & sqltext(dgdetails.Item(6, rowcnt).Value) & "','" & sqltext(dgdetails.Item(3, rowcnt).Value) & "','" & sqltext(dgdetails.Item(4, rowcnt).Value) & "','" & sqltext(dgdetails.Item(1, rowcnt).Value) & "','" & sqltext(dgdetails.Item(2, rowcnt).Value) & "','" & sqltext(dgdetails.Item(8, rowcnt).Value) & "',null," & prevdds & ")", "fd")
                Else
                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid,refundable) values('" & sqltext(eno) & "','" & sqltext(dgdetails.Item(5, rowcnt).Value) & "','" & sqltext(dgdetails.Item(6, rowcnt).Value) & "','" & sqltext(dgdetails.Item(3, rowcnt).Value) & "','" & sqltext(dgdetails.Item(4, rowcnt).Value) & "','" & sqltext(dgdetails.Item(1, rowcnt).Value) & "','" & sqltext(dgdetails.Item(2, rowcnt).Value) & "','" & sqltext(dgdetails.Item(8, rowcnt).Value) & "','" & sqltext(dgdetails.Item(9, rowcnt).Value) & "'," & prevdds & ")", "fd")
                End If

            End If
        Else
            ' Fewer than two ticked rows refuses the merge. The row at index row, which is the
            ' reference or 0 when nothing was ticked, is reset to 1 and white.
            dgdetails.Item(10, row).Value = 1
            dgdetails.Rows(row).DefaultCellStyle.BackColor = Color.White
            MsgBox("Please select atleast 2 rows.")
            Call cancelselected()
            i = 1

        End If

        ' i is still 0 here only when the merge completed; every refusal path set it to 1.
        Return i
    End Function

End Class
