''' <summary>
''' Applies a chosen scholarship to the student open in enrollment1 by writing negative fee rows
''' into the feedues table, then rebuilds that form's two fee grids. Button1_Click takes the
''' scholarship code from the schol text and queries its definition rows with mastersql1. The query
''' uses scholarships by scholgroup when REG is True and otherschols by scholcode otherwise, and the
''' result is read from dsMaster1. Each definition's fee head is matched against the feehead column
''' of enrollment1.dgcollections, and every inserted row copies that grid row's other columns, with
''' the student number taken from enrollment1.Label1.Text. Button21 closes the form without writing
''' anything.
''' </summary>
Public Class schols
    Dim strow

    Private Sub schols_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        ' The code is everything before " / ", so the separator must follow at least one
        ' character; without it nothing is written, but the grids are still rebuilt and the form
        ' still closes.
        If Me.schol.Text.IndexOf(" / ") > 0 Then

            ' Example: for "S01 / Merit", IndexOf returns 3 and Mid(text, 1, 3) yields "S01".
            SCHOLCODE = Mid(Me.schol.Text, 1, Me.schol.Text.IndexOf(" / "))

            If REG = True Then
                ' Single quotes are doubled so the code stays inside one SQL string literal.
                mastersql1("select * from scholarships where scholgroup='" & Replace(SCHOLCODE, "'", "''") & "'", "Schols")
            Else
                mastersql1("select * from otherschols where scholcode='" & Replace(SCHOLCODE, "'", "''") & "'", "Schols")
            End If


            ' j records that a NET deduction was already written in the single-definition path, so
            ' the flat amount is added once even when several grid rows match the fee head.
            Dim j = 0
            ' Exactly one definition row is handled here with separate PER and NET branches; more
            ' than one row goes to the loop further down, and zero rows writes nothing.
            If dsMaster1.Tables(0).Rows.Count = 1 Then

                ' Item(3) is the fee head text to match; when it is null, this scholarship applies
                ' to no grid row.
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0).Item(3)) Then
                    Dim i, rws, cnt
                    i = 0
                    rws = 0
                    cnt = enrollment1.dgcollections.RowCount
                    ' The condition re-reads RowCount on each pass. A row matches when its feehead
                    ' text contains Item(3) anywhere (InStr > 0), so a short head can match
                    ' several rows.
                    Do While i < enrollment1.dgcollections.RowCount

                        If InStr(enrollment1.dgcollections.Item(1, i).Value, dsMaster1.Tables(0).Rows(0).Item(3).ToString) > 0 Then
                            ' Only a positive amount receives a deduction; a zero or negative
                            ' amount shows the message instead.
                            If enrollment1.dgcollections.Item(2, i).Value > 0 Then

                                ' Item(4), trimmed and uppercased, selects the kind: PER is a
                                ' percentage of the grid amount, NET is a fixed amount, and any
                                ' other value writes nothing for this row.
                                Select Case UCase(Trim(dsMaster1.Tables(0).Rows(0).Item(4)))
                                    Case "PER"
                                        Dim cn6 As New OleDb.OleDbConnection
                                        cn6.ConnectionString = CN2
                                        cn6.Open()

                                        Dim ds6 As New DataSet
                                        ' The fetched rows give the table its schema for NewRow,
                                        ' and the command builder derives from this select the
                                        ' INSERT that Update runs.
                                        Dim da6 As New OleDb.OleDbDataAdapter("select * from feedues where eno=?", cn6)
                                        da6.SelectCommand.Parameters.AddWithValue("@eno", enrollment1.Label1.Text)
                                        da6.Fill(ds6, "feedues")

                                        ' A deduction is inserted only when the student already
                                        ' has at least one feedues row.
                                        If ds6.Tables(0).Rows.Count > 0 Then
                                            Dim cm6 As New OleDb.OleDbCommandBuilder(da6)
                                            Dim dr6 As DataRow = ds6.Tables("feedues").NewRow
                                            dr6(0) = enrollment1.Label1.Text
                                            ' The description column joins definition columns 0
                                            ' and 1 with a hyphen.
                                            dr6(1) = dsMaster1.Tables(0).Rows(0).Item(0) & "-" & dsMaster1.Tables(0).Rows(0).Item(1)

                                            dr6(2) = dsMaster1.Tables(0).Rows(0).Item(3)

                                            If UCase(Trim(dsMaster1.Tables(0).Rows(0).Item(4))) = "PER" Then
                                                ' Example: Item(5) = 25 and a grid amount of 4000
                                                ' give -(25 / 100) * 4000 = -1000. The negative
                                                ' value lowers this head's total when the grid query
                                                ' sums amt.
                                                dr6(3) = (-1 * (dsMaster1.Tables(0).Rows(0).Item(5) / 100)) * enrollment1.dgcollections.Item(2, i).Value

                                            ElseIf UCase(Trim(dsMaster1.Tables(0).Rows(0).Item(4))) = "NET" Then
                                                ' Val reads the leading number from the text, so
                                                ' "500" gives -500 and text with no leading digits
                                                ' gives 0.
                                                dr6(3) = -1 * Val(Trim(dsMaster1.Tables(0).Rows(0).Item(5)))

                                            Else
                                                MsgBox("Error in Percentage.")
                                                Exit Sub
                                            End If

                                            dr6(4) = enrollment1.dgcollections.Item(3, i).Value
                                            dr6(5) = enrollment1.dgcollections.Item(4, i).Value
                                            dr6(6) = enrollment1.dgcollections.Item(5, i).Value
                                            dr6(7) = enrollment1.dgcollections.Item(6, i).Value
                                            ' Column 8 keeps the definition's raw rate or amount,
                                            ' whichever kind applies.
                                            dr6(8) = dsMaster1.Tables(0).Rows(0).Item(5)

                                            dr6(9) = enrollment1.dgcollections.Item(7, i).Value
                                            dr6(10) = enrollment1.dgcollections.Item(8, i).Value
                                            ds6.Tables("feedues").Rows.Add(dr6)
                                            ' The only row pending in the table is the added one,
                                            ' so Update sends a single INSERT and leaves the
                                            ' fetched rows as they are.
                                            da6.Update(ds6, "feedues")
                                            enrollment1.dgcollections.Refresh()
                                        End If
                                        cn6.Close()

                                    Case "NET"

                                        Dim cn6 As New OleDb.OleDbConnection
                                        cn6.ConnectionString = CN2
                                        cn6.Open()

                                        Dim ds6 As New DataSet
                                        Dim da6 As New OleDb.OleDbDataAdapter("select * from feedues where eno=?", cn6)
                                        da6.SelectCommand.Parameters.AddWithValue("@eno", enrollment1.Label1.Text)
                                        da6.Fill(ds6, "feedues")

                                        ' Requiring j = 0 means that, after the first NET row is
                                        ' written, later matching grid rows are skipped.
                                        If ds6.Tables(0).Rows.Count > 0 And j = 0 Then
                                            Dim cm6 As New OleDb.OleDbCommandBuilder(da6)
                                            Dim dr6 As DataRow = ds6.Tables("feedues").NewRow
                                            dr6(0) = enrollment1.Label1.Text
                                            dr6(1) = dsMaster1.Tables(0).Rows(0).Item(0) & "-" & dsMaster1.Tables(0).Rows(0).Item(1)

                                            dr6(2) = dsMaster1.Tables(0).Rows(0).Item(3)

                                            If UCase(Trim(dsMaster1.Tables(0).Rows(0).Item(4))) = "NET" Then
                                                dr6(3) = -1 * Val(Trim(dsMaster1.Tables(0).Rows(0).Item(5)))
                                                j = 1
                                            End If
                                            dr6(4) = enrollment1.dgcollections.Item(3, i).Value
                                            dr6(5) = enrollment1.dgcollections.Item(4, i).Value
                                            dr6(6) = enrollment1.dgcollections.Item(5, i).Value
                                            dr6(7) = enrollment1.dgcollections.Item(6, i).Value
                                            dr6(8) = dsMaster1.Tables(0).Rows(0).Item(5)

                                            dr6(9) = enrollment1.dgcollections.Item(7, i).Value
                                            dr6(10) = enrollment1.dgcollections.Item(8, i).Value

                                            ds6.Tables("feedues").Rows.Add(dr6)
                                            da6.Update(ds6, "feedues")
                                            enrollment1.dgcollections.Refresh()
                                        End If
                                        cn6.Close()

                                End Select

                            Else
                                MsgBox(enrollment1.dgcollections.Item(1, i).Value & " - Can not apply this scholarship, because already it is 100%")
                            End If

                        End If

                        i = i + 1
                    Loop

                End If
            ElseIf dsMaster1.Tables(0).Rows.Count > 1 Then
                Dim k
                ' With several definition rows, each applies its own head and rate. Because there
                ' is no j check here, a NET amount is written once for every matching grid row.
                For k = 0 To dsMaster1.Tables(0).Rows.Count - 1

                    If Not IsDBNull(dsMaster1.Tables(0).Rows(k).Item(3)) Then
                        Dim i, rws, cnt
                        i = 0
                        rws = 0
                        cnt = enrollment1.dgcollections.RowCount
                        Do While i < enrollment1.dgcollections.RowCount
                            If InStr(enrollment1.dgcollections.Item(1, i).Value, dsMaster1.Tables(0).Rows(k).Item(3).ToString) > 0 Then
                                If enrollment1.dgcollections.Item(2, i).Value > 0 Then
                                    Select Case UCase(Trim(dsMaster1.Tables(0).Rows(k).Item(4)))
                                        Case "PER", "NET"
                                            Dim cn6 As New OleDb.OleDbConnection
                                            cn6.ConnectionString = CN2
                                            cn6.Open()

                                            Dim ds6 As New DataSet
                                            Dim da6 As New OleDb.OleDbDataAdapter("select * from feedues where eno=?", cn6)
                                            da6.SelectCommand.Parameters.AddWithValue("@eno", enrollment1.Label1.Text)
                                            da6.Fill(ds6, "feedues")

                                            If ds6.Tables(0).Rows.Count > 0 Then
                                                Dim cm6 As New OleDb.OleDbCommandBuilder(da6)
                                                Dim dr6 As DataRow = ds6.Tables("feedues").NewRow
                                                dr6(0) = enrollment1.Label1.Text
                                                dr6(1) = dsMaster1.Tables(0).Rows(k).Item(0) & "-" & dsMaster1.Tables(0).Rows(k).Item(1)

                                                dr6(2) = dsMaster1.Tables(0).Rows(k).Item(3)

                                                If UCase(Trim(dsMaster1.Tables(0).Rows(k).Item(4))) = "PER" Then
                                                    ' This is the same percentage formula, using
                                                    ' definition row k.
                                                    dr6(3) = (-1 * (dsMaster1.Tables(0).Rows(k).Item(5) / 100)) * enrollment1.dgcollections.Item(2, i).Value

                                                ElseIf UCase(Trim(dsMaster1.Tables(0).Rows(k).Item(4))) = "NET" Then
                                                    dr6(3) = -1 * Val(Trim(dsMaster1.Tables(0).Rows(k).Item(5)))

                                                Else
                                                    MsgBox("Error in Percentage.")
                                                    Exit Sub
                                                End If

                                                dr6(4) = enrollment1.dgcollections.Item(3, i).Value
                                                dr6(5) = enrollment1.dgcollections.Item(4, i).Value
                                                dr6(6) = enrollment1.dgcollections.Item(5, i).Value
                                                dr6(7) = enrollment1.dgcollections.Item(6, i).Value
                                                dr6(8) = dsMaster1.Tables(0).Rows(k).Item(5)

                                                dr6(9) = enrollment1.dgcollections.Item(7, i).Value
                                                dr6(10) = enrollment1.dgcollections.Item(8, i).Value
                                                ds6.Tables("feedues").Rows.Add(dr6)
                                                da6.Update(ds6, "feedues")
                                                enrollment1.dgcollections.Refresh()
                                            End If
                                            cn6.Close()


                                    End Select

                                Else
                                    MsgBox(enrollment1.dgcollections.Item(1, i).Value & " - Can not apply this scholarship, because already it is 100%")
                                End If

                            End If

                            i = i + 1
                        Loop

                    End If

                Next

            End If

        End If
        Cursor = Cursors.Default
        ' After the writes, feecaldg is reloaded with every feedues row of the student, deductions
        ' included.
        viewTableMaster("select * from feedues where eno='" & Replace(enrollment1.Label1.Text, "'", "''") & "'", "feedetails2", enrollment1.feecaldg)

        ' Grouping sums amt per head and due date, so the negative rows net against the dues. The
        ' column order here is the one the loops above index: 1 feehead, 2 amt, 3 st, 4 duedate, 5
        ' mode, 6 feecategory, 7 favour, 8 refundable.
        viewTableMaster2("select eno,feehead ,sum(amt) as amt,st,duedate,min(mode) as mode,min(feecategory) as feecategory,favour,refundable from feedues where eno='" & Replace(enrollment1.Label1.Text, "'", "''") & "' group by duedate,eno,feehead,st,favour,refundable", "feedetails1", enrollment1.dgcollections)
        enrollment1.dgcollections.Refresh()
        enrollment1.dgcollections.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        enrollment1.feecaldg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        ' The form closes only after both grids on enrollment1 are refreshed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so no event is attached to it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub schols_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Drawing of the form's background is passed to formback on every repaint.
        formback(Me, e)
    End Sub

    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click

    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        ' Closing here leaves feedues and the enrollment1 grids unchanged.
        Me.Close()
    End Sub

    Private Sub schol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles schol.SelectedIndexChanged

    End Sub
End Class
