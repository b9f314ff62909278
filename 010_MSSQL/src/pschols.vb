''' <summary>
''' Applies a chosen scholarship group to the fee dues of the enrolment shown in feechange.Label8,
''' and nothing else on this form writes data. Button1_Click splits the group code out of the schol
''' text. It reads that group's scholarships rows back from dsMaster1 and the enrolment's grouped
''' dues back from dsMaster. For each due whose fee head contains a scholarship's column 3 text, it
''' inserts a negative percentage row into pfeedues through its own OleDb adapter. Last, it reloads
''' feechange.dgcollections and closes.
''' </summary>
Public Class pschols

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    Private Sub pschols_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
    End Sub

    Private Sub pschols_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' A result above zero means the separator exists and is not the first character. For "AB12
        ' / Merit", IndexOf gives 4, and Mid(text, 1, 4) yields "AB12". Text without the separator
        ' skips straight to the grid reload and close.
        If schol.Text.IndexOf(" / ") > 0 Then
            SCHOLCODE = Mid(schol.Text, 1, schol.Text.IndexOf(" / "))
            ' Single quotes are doubled so the code can sit inside the SQL literal.
            Call mastersql1("select * from scholarships where scholgroup='" & Replace(SCHOLCODE, "'", "''") & "'", "Schols")
            ' Exactly one scholarship row takes this branch, and several rows take the loop at 73.
            ' With zero rows nothing is inserted.
            If dsMaster1.Tables(0).Rows.Count = 1 Then
                If IsDBNull(dsMaster1.Tables(0).Rows(0).Item(3)) = False Then
                    ' Grouping on every column but amt makes amountdue the total of identical
                    ' dues. The column order (feehead, amountdue, ST, duedate, mode, feecategory,
                    ' favour, refundable) is what the item indexes in the new row depend on.
                    Call mastersql("select feehead,sum(amt) as amountdue,max(st) 'ST',duedate,mode,feecategory,[favour],refundable from pfeedues " & _
                                 "where eno='" & Replace(feechange.Label8.Text, "'", "''") & "'  group by duedate,feecategory,feehead,mode,refundable,favour,st", "fi1")

                    l = 0
                    Do While l < dsMaster.Tables(0).Rows.Count
                        ' This is a substring match, so a column 3 value of "TUITION" matches a
                        ' fee head of "TUITION FEE".
                        If InStr(dsMaster.Tables(0).Rows(l).Item(0).ToString, dsMaster1.Tables(0).Rows(0).Item(3).ToString) > 0 Then
                            ' When ST is zero or negative, the due gets a message at 60 instead of
                            ' a new row.
                            If CDbl(dsMaster.Tables(0).Rows(l).Item(2).ToString) > 0 Then
                                Dim stype As String = UCase(Trim(dsMaster1.Tables(0).Rows(0).Item(4)))
                                ' Only the "PER" type produces a row; any other type is passed
                                ' over without notice.
                                If stype = "PER" Then
                                    ' A fresh connection is opened and disposed for each matching
                                    ' due, so each insert commits on its own.
                                    Using feeCon As New OleDb.OleDbConnection
                                    feeCon.ConnectionString = CN2
                                    feeCon.Open()

                                    Dim DW2 As New DataSet
                                    ' OleDb binds the ? placeholder by position, so the "@eno"
                                    ' name added below is not used for matching.
                                    Dim DW As New OleDb.OleDbDataAdapter("select * from pfeedues where eno=?", feeCon)
                                    DW.SelectCommand.Parameters.AddWithValue("@eno", feechange.Label8.Text)
                                    Call DW.Fill(DW2, "feedues")
                                    ' A row is inserted only when the enrolment already has at
                                    ' least one pfeedues row.
                                    If DW2.Tables(0).Rows.Count > 0 Then
                                        ' The builder derives the INSERT command from the select,
                                        ' and DW.Update needs it to write the added row.
                                        Dim cb As New OleDb.OleDbCommandBuilder(DW)
                                        Dim ndr As DataRow = DW2.Tables("feedues").NewRow()
                                        ndr(0) = feechange.Label8.Text
                                        ndr(1) = dsMaster1.Tables(0).Rows(0).Item(0) & "-" & dsMaster1.Tables(0).Rows(0).Item(1)
                                        ndr(2) = dsMaster.Tables(0).Rows(l).Item(0).ToString
                                        ' The amount is minus the percentage times the due total.
                                        ' For 25 and 2000 that gives -0.25 * 2000 = -500. The
                                        ' string total is converted implicitly by VB.
                                        ndr(3) = (-1 * (dsMaster1.Tables(0).Rows(0).Item(5) / 100)) * dsMaster.Tables(0).Rows(l).Item(1).ToString
                                        ndr(4) = dsMaster.Tables(0).Rows(l).Item(2).ToString
                                        ndr(5) = dsMaster.Tables(0).Rows(l).Item(3).ToString ' duedate
                                        ndr(6) = dsMaster.Tables(0).Rows(l).Item(4).ToString ' mode
                                        ndr(7) = dsMaster.Tables(0).Rows(l).Item(5).ToString ' feecategory
                                        ' The raw percentage is stored alongside the computed
                                        ' negative amount.
                                        ndr(8) = dsMaster1.Tables(0).Rows(0).Item(5)
                                        ndr(9) = dsMaster.Tables(0).Rows(l).Item(6).ToString ' favoring
                                        ndr(10) = dsMaster.Tables(0).Rows(l).Item(7).ToString ' refund
                                        DW2.Tables("feedues").Rows.Add(ndr)
                                        ' Only the newly added row is pending, so Update issues
                                        ' one INSERT and leaves the fetched rows untouched.
                                        Call DW.Update(DW2, "feedues")
                                    End If
                                    End Using
                                End If
                            Else
                                MsgBox(dsMaster.Tables(0).Rows(l).Item(0).ToString & " - Can not apply this scholarship, because already it is 100%")
                            End If

                        Else

                        End If

                        l = l + 1
                    Loop
                Else

                End If
            Else
                If dsMaster1.Tables(0).Rows.Count > 1 Then
                    ' Dues are read once before the loop over scholarship rows. Rows inserted for
                    ' one row k are therefore absent from dsMaster, and each percentage applies to
                    ' the original totals: 10% and 20% on 1000 give -100 and -200, not compounded.
                    Call mastersql("select feehead,sum(amt) as amountdue,max(st) 'ST',duedate,mode,feecategory,[favour],refundable from pfeedues " & _
                                 "where eno='" & Replace(feechange.Label8.Text, "'", "''") & "'  group by duedate,feecategory,feehead,mode,refundable,favour,st", "fi1")
                    For k = 0 To dsMaster1.Tables(0).Rows.Count - 1
                        If IsDBNull(dsMaster1.Tables(0).Rows(k).Item(3)) = False Then
                            l = 0
                            Do While l < dsMaster.Tables(0).Rows.Count
                                ' Identical to the single-row path, but each scholarship row k
                                ' supplies the match text, type and percentage.
                                If InStr(dsMaster.Tables(0).Rows(l).Item(0).ToString, dsMaster1.Tables(0).Rows(k).Item(3).ToString) > 0 Then
                                    If CDbl(dsMaster.Tables(0).Rows(l).Item(2).ToString) > 0 Then
                                        Dim stype As String = UCase(Trim(dsMaster1.Tables(0).Rows(k).Item(4)))
                                        If stype = "PER" Then
                                            Using feeCon As New OleDb.OleDbConnection
                                            feeCon.ConnectionString = CN2
                                            feeCon.Open()

                                            Dim DW2 As New DataSet
                                            Dim DW As New OleDb.OleDbDataAdapter("select * from pfeedues where eno=?", feeCon)
                                            DW.SelectCommand.Parameters.AddWithValue("@eno", feechange.Label8.Text)
                                            Call DW.Fill(DW2, "feedues")
                                            If DW2.Tables(0).Rows.Count > 0 Then
                                                Dim cb As New OleDb.OleDbCommandBuilder(DW)
                                                Dim ndr As DataRow = DW2.Tables("feedues").NewRow()
                                                ndr(0) = feechange.Label8.Text
                                                ' The description joins columns 0 and 1 of
                                                ' scholarship row k with a hyphen.
                                                ndr(1) = dsMaster1.Tables(0).Rows(k).Item(0) & "-" & dsMaster1.Tables(0).Rows(k).Item(1)
                                                ndr(2) = dsMaster.Tables(0).Rows(l).Item(0).ToString
                                                ndr(3) = (-1 * (dsMaster1.Tables(0).Rows(k).Item(5) / 100)) * dsMaster.Tables(0).Rows(l).Item(1).ToString
                                                ndr(4) = dsMaster.Tables(0).Rows(l).Item(2).ToString
                                                ndr(5) = dsMaster.Tables(0).Rows(l).Item(3).ToString
                                                ndr(6) = dsMaster.Tables(0).Rows(l).Item(4).ToString
                                                ndr(7) = dsMaster.Tables(0).Rows(l).Item(5).ToString
                                                ndr(8) = dsMaster1.Tables(0).Rows(k).Item(5)
                                                ndr(9) = dsMaster.Tables(0).Rows(l).Item(6).ToString
                                                ndr(10) = dsMaster.Tables(0).Rows(l).Item(7).ToString
                                                DW2.Tables("feedues").Rows.Add(ndr)
                                                Call DW.Update(DW2, "feedues")
                                            End If
                                            End Using
                                        End If
                                    Else
                                        ' This message fires once per matching due for each
                                        ' scholarship row, so one due can be reported several
                                        ' times.
                                        MsgBox(dsMaster.Tables(0).Rows(l).Item(0).ToString & " - Can not apply this scholarship, because already it is 100%")
                                    End If

                                Else

                                End If

                                l = l + 1
                            Loop


                        Else

                        End If
                    Next
                Else

                End If

            End If
        Else

        End If

        Me.Cursor = Cursors.Default
        ' The grid on feechange is refilled from pfeedues, so the inserted discount rows appear in
        ' its sorted order.
        Call viewTableMaster2("select * from pfeedues where eno='" & Replace(feechange.Label8.Text, "'", "''") & "' order by duedate,feecategory,feehead,mode,refundable,favour,st", "feedetails", feechange.dgcollections)
        feechange.dgcollections.Refresh()
        Me.Close()

    End Sub

End Class
