Imports MySql.Data.MySqlClient
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss records what Button4_Click found: 1 for one ticked row, 2 for several. rowval is the
    ''' index of the last ticked row. ex reads both and uses rowval's row as the template for every
    ''' new row.
    ''' </summary>
    Dim ss As Object
    Dim rowval As Object
    Dim rowcnt As Object

    ''' <summary>
    ''' The ticked rows (column 0) must share one fee category (column 1). Their amounts are
    ''' totalled into splitm, and their due dates are sorted and paired with tax-inclusive totals in
    ''' splitm.da. The user then gives a split count and the split form opens. Nothing happens if no
    ''' row is ticked.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i, j
        Dim datesplit()
        Dim datestr As Object
        Dim feeca As Object
        Dim tmining As Object
        ' mixedmode becomes 1 only when the ticked rows differ in their column 4 mode. ex then
        ' picks DD or PDC for each new row from its date.
        splitm.mixedmode = 0

        modified = 1
        Button7.Visible = False
        Dim k As Object

        Dim c As Object
        Dim d As Object

        c = 0
        d = 0


        splitm.amtbefore = 0
        splitm.amtbefore_tax = 0
        datestr = ""
        feeca = ""
        tmining = ""

        For i = 0 To dgdetails.RowCount - 1
            If dgdetails.Item(0, i).Value = True Then
                c = c + 1
                rowval = i

                splitm.amtbefore = splitm.amtbefore + dgdetails.Item(5, i).Value
                ' Column 6 is a percentage added on top of column 5. For example, 1000 at 18 adds
                ' 1000 to amtbefore and 1180 to amtbefore_tax.
                splitm.amtbefore_tax = splitm.amtbefore_tax + (dgdetails.Item(5, i).Value + (dgdetails.Item(5, i).Value * (dgdetails.Item(6, i).Value / 100)))
                feeca = dgdetails.Item(1, i).Value
                tmining = dgdetails.Item(4, i).Value
            End If
        Next
        If c = 1 Then
            ss = 1
            If IsDate(dgdetails.Item(3, rowval).Value) Then
                If InStr(datestr, dgdetails.Item(3, rowval).Value) = 0 Then 'if date not already selected add it
                    datestr = dgdetails.Item(3, rowval).Value
                End If
            Else
                If InStr(datestr, Convert.ToDateTime(Today).ToString("yyyy-MM-dd")) = 0 Then  'if date not already selected add it
                    datestr = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
                End If
            End If
        ElseIf c > 1 Then
            ss = 2
            For i = 0 To dgdetails.RowCount - 1
                If dgdetails.Item(0, i).Value = True Then
                    ' Each row is compared with the category of the last ticked row. On a mismatch
                    ' that row gets column 10 set to 1 and a white background, and the click ends
                    ' before any dates are listed.
                    If feeca = dgdetails.Item(1, i).Value Then
                    Else
                        dgdetails.Item(10, rowval).Value = 1
                        dgdetails.Rows(rowval).DefaultCellStyle.BackColor = Color.White
                        MsgBox("feecategory not matching.")
                        Exit Sub
                    End If
                    If tmining = dgdetails.Item(4, i).Value Then
                    Else
                        splitm.mixedmode = 1
                    End If

                    If IsDate(dgdetails.Item(3, i).Value) Then
                        If InStr(datestr, dgdetails.Item(3, i).Value) = 0 Then 'if date not already selected add it
                            datestr = datestr & "," & dgdetails.Item(3, i).Value
                        End If
                    Else
                        If InStr(datestr, Convert.ToDateTime(Today).ToString("yyyy-MM-dd")) = 0 Then  'if date not already selected add it
                            datestr = datestr & "," & Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
                        End If
                    End If
                    datestr = datestr.ToString.TrimStart(",")
                End If

            Next

        Else
            Exit Sub
        End If

        datesplit = datestr.ToString.Split(",")
        ' A plain string sort, which puts yyyy-MM-dd dates in date order.
        Array.Sort(datesplit)  'sort the array dates
        For i = 0 To datesplit.Length - 1
            splitm.da(i, 0) = datesplit(i).ToString
        Next
        splitm.len1 = datesplit.Length

        For i = 0 To datesplit.Length - 1
            splitm.da(i, 1) = CStr(0)  'initialissimg amount to 0 paise
        Next
        ' Each amount goes to the slot whose date string equals the row's column 3 text exactly.
        ' Rows due on the same day share one total.
        For i = 0 To dgdetails.RowCount - 1
            If dgdetails.Item(0, i).Value = True Then
                j = 0
                For j = 0 To datesplit.Length - 1
                    If splitm.da(j, 0) = dgdetails.Item(3, i).Value Then
                        splitm.da(j, 1) = Val(splitm.da(j, 1)) + dgdetails.Item(5, i).Value + (dgdetails.Item(5, i).Value * (dgdetails.Item(6, i).Value / 100))

                    End If

                Next

            End If

        Next

        ' Val turns a cancelled or non-numeric answer into 0, and the split form is then not
        ' opened.
        k = InputBox("How many splits?", "Please enter the number of splits", 1)

        If Val(k) > 0 Then
            splitm.given = 0
            splitm.sal = k
            ' The loop runs from 0 to k inclusive, so k = 3 fills slots 0 to 3. Only the
            ' single-row case writes here, giving every slot that row's date. With several rows
            ' the sorted dates stay as they are.
            For d = 0 To Val(k)

                If c = 1 Then
                    If IsDate(dgdetails.Item(3, rowval).Value) Then
                        splitm.da(d, 0) = Convert.ToDateTime(dgdetails.Item(3, rowval).Value).ToString("yyyy-MM-dd")
                    Else
                        splitm.da(d, 0) = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
                    End If

                Else

                End If
            Next
            splitm.given = 0

            My.Forms.split.Show()
        End If

    End Sub


    ''' <summary>
    ''' Runs only when splitm.given is 1. Ticked rows lose their feeduesM entries and are marked
    ''' with column 10 = 0 and a pink background. Then xy rows are appended from the rowval
    ''' template, using dates from splitm.da and amounts from splitm.sa. refreshdg runs in every
    ''' case.
    ''' </summary>
    Public Sub ex(ByVal xy)
        Dim i, j As Object
        Dim str As Object

        If splitm.given = 1 Then

            j = 0
            ' When several rows are merged, a new group id becomes their clubid in feeduesn, and j
            ' takes that id. For one row, j is the row's own column 8 clubid. New rows store j in
            ' column 9.
            If ss > 1 Then
                mergegpid = mergegpid + 1
                j = mergegpid
                For i = 0 To dgdetails.RowCount - 1
                    If dgdetails.Item(0, i).Value = 1 Or dgdetails.Item(0, i).Value = True Then
                        tempsql("update feeduesn set clubid=" & mergegpid & " where eno='" & sqlText(eno) & "' and clubid=" & dgdetails.Item(8, i).Value, "xx")
                        tempsql("delete from feeduesM where eno='" & sqlText(eno) & "' and clubid=" & dgdetails.Item(8, i).Value, "xx")

                    End If
                Next
            Else
                For i = 0 To dgdetails.RowCount - 1
                    If dgdetails.Item(0, i).Value = 1 Or dgdetails.Item(0, i).Value = True Then
                        tempsql("delete from feeduesM where eno='" & sqlText(eno) & "' and clubid=" & dgdetails.Item(8, i).Value, "xx")
                        j = dgdetails.Item(8, i).Value
                    End If
                Next
            End If
            str = ""
            For i = 0 To dgdetails.RowCount - 1
                If dgdetails.Item(0, i).Value = True Then
                    dgdetails.Item(10, i).Value = 0
                    dgdetails.Rows(i).DefaultCellStyle.BackColor = Color.Pink
                    str = str & dgdetails.Item(8, i).Value & ","
                    rowval = i

                End If

            Next
            str = str.ToString.TrimEnd(",")

            For i = 0 To Val(xy) - 1
                mergegpid = mergegpid + 1
                dgdetails.RowCount = dgdetails.RowCount + 1
                rowcnt = dgdetails.RowCount - 1
                dgdetails.Item(1, rowcnt).Value = dgdetails.Item(1, rowval).Value
                dgdetails.Item(2, rowcnt).Value = dgdetails.Item(2, rowval).Value
                dgdetails.Item(3, rowcnt).Value = splitm.da(i, 0)
                If splitm.mixedmode = 1 Then
                    ' The day count from today decides the mode: a due date 10 days ahead or fewer
                    ' (or in the past) gives DD, and a later one gives PDC. For example, 5 days
                    ' gives DD and 30 gives PDC.
                    If DateDiff(DateInterval.DayOfYear, Today, Convert.ToDateTime(splitm.da(i, 0))) <= 10 Then
                        dgdetails.Item(4, rowcnt).Value = "DD"
                    ElseIf DateDiff(DateInterval.DayOfYear, Today, Convert.ToDateTime(splitm.da(i, 0))) > 10 Then
                        dgdetails.Item(4, rowcnt).Value = "PDC"
                    End If
                Else
                    dgdetails.Item(4, rowcnt).Value = dgdetails.Item(4, rowval).Value
                End If
                ' splitm.sa holds amounts that include tax, so column 5 gets the base amount: 1180
                ' at 18 gives 1000.
                dgdetails.Item(5, rowcnt).Value = Math.Round(splitm.sa(i) / (1 + (dgdetails.Item(6, rowval).Value / 100)), 0)

                dgdetails.Item(6, rowcnt).Value = dgdetails.Item(6, rowval).Value
                dgdetails.Item(7, rowcnt).Value = dgdetails.Item(7, rowval).Value
                dgdetails.Item(8, rowcnt).Value = mergegpid
                dgdetails.Item(9, rowcnt).Value = j
                dgdetails.Item(10, rowcnt).Value = 1
                dgdetails.Item(11, rowcnt).Value = Math.Round(CDec(splitm.sa(i)), 0)

                ' New rows take a fresh clubid, not j, so this delete leaves rows inserted on
                ' earlier passes in place.
                tempsql("delete from feeduesM where eno='" & sqlText(eno) & "' and clubid=" & j, "xx")
                ' A split due today is stored with the text On Admission as its due date.
                If Convert.ToDateTime(splitm.da(i, 0)) = Today Then


                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid) values('" & sqlText(eno) & "','" & sqlText(dgdetails.Item(5, rowcnt).Value) & "','" & sqlText(dgdetails.Item(6, rowcnt).Value) & "','" & "On Admission" & "','" & sqlText(dgdetails.Item(4, rowcnt).Value) & "','" & sqlText(dgdetails.Item(1, rowcnt).Value) & "','" & sqlText(dgdetails.Item(2, rowcnt).Value) & "','" & sqlText(dgdetails.Item(8, rowcnt).Value) & "','" & sqlText(dgdetails.Item(9, rowcnt).Value) & "')", "fd")

                Else
                    tempsql("Insert into  feeduesM (eno,amt,st,duedate,mode,feecategory,favour,clubid,splitid) values('" & sqlText(eno) & "','" & sqlText(dgdetails.Item(5, rowcnt).Value) & "','" & sqlText(dgdetails.Item(6, rowcnt).Value) & "','" & sqlText(dgdetails.Item(3, rowcnt).Value) & "','" & sqlText(dgdetails.Item(4, rowcnt).Value) & "','" & sqlText(dgdetails.Item(1, rowcnt).Value) & "','" & sqlText(dgdetails.Item(2, rowcnt).Value) & "','" & sqlText(dgdetails.Item(8, rowcnt).Value) & "','" & sqlText(dgdetails.Item(9, rowcnt).Value) & "')", "fd")

                End If

            Next

            splitm.given = 0
        End If
        refreshdg()
    End Sub

End Class
