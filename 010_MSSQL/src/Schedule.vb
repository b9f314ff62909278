' Runs seat scheduling for one test centre and test date, and also offers a report button and a
' reset button. The scheduling button first checks the totals in the grids dg2, dgfoot, dgcol and
' board, and stops if any of them disagree. If they agree, it calls savecntlsheet and then walks
' every board row, calling updateseat once per seat to be placed. The session code is left in the
' form-level field x and the row in the field r during each updateseat call. The report button
' warns about registrations that still have no room and then shows Schedulereport. The reset
' button, after a Yes/No prompt, nulls the schedule columns in registration and deletes the
' matching cntlsheet rows.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to a two-digit session code, from "04" to "13", just before each updateseat call.
    ''' </summary>
    Private x
    ''' <summary>
    ''' Used as the board row counter of the allocation loop, so during each updateseat call it
    ''' holds the row being processed.
    ''' </summary>
    Private r
    ''' <summary>
    ''' Untyped fields that Button3_Click sets to zero at the start of each scheduling run.
    ''' </summary>
    Private pomno, pomno1, pomno2

    Friend WithEvents availroom As System.Windows.Forms.TextBox
    Friend WithEvents cmbtest As System.Windows.Forms.ComboBox
    Friend WithEvents cmbtdate As System.Windows.Forms.ComboBox
    Friend WithEvents Proceed As System.Windows.Forms.Button
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents dgfoot As System.Windows.Forms.DataGridView
    Friend WithEvents board As System.Windows.Forms.DataGridView
    Friend WithEvents dgcol As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar


    ''' <summary>
    ''' Checks the totals, saves the control sheet, then allocates seats row by row; Button3 stays
    ''' disabled until the run finishes or the check fails.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Button3.Enabled = False


        Cursor.Current = Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ' Column 10 of dg2 row 0 sets the bar's upper bound, while columns 0 to 9 hold the ten
        ' per-session figures.
        ProgressBar1.Maximum = dg2.Item(10, 0).value
        pomno = 0
        pomno1 = 0
        pomno2 = 0

        Dim diff = False
        Dim sessioncode

        ' Each session column must balance: dg2 plus dgfoot (when dgfoot has a row) must equal
        ' dgcol. For example, 30 + 5 against 35 passes, but against 34 it flags an error.
        For i = 0 To 9 Step 1

            If Me.dgfoot.RowCount > 0 Then
                If Me.dg2.Item(i, 0).value + Me.dgfoot.Item(i, 0).value <> Me.dgcol.Item(i, 0).value Then
                    diff = True
                End If


            Else
                If Me.dg2.Item(i, 0).value <> Me.dgcol.Item(i, 0).value Then
                    diff = True
                End If
            End If

        Next
        ' Only the first Val(availroom.Text) board rows are checked. A row fails when column 2 is
        ' positive and smaller than column 13, for example 40 against 42.
        For i = 0 To Val(availroom.Text) - 1

            If Val(board.Item(2, i).Value) > 0 Then

                If board.Item(2, i).Value < board.Item(13, i).Value Then
                    diff = True
                End If


            End If

        Next

        ' Any failure re-enables the button and leaves before savecntlsheet or any updateseat call
        ' runs.
        If diff = True Then
            MsgBox("Error in column / row total")
            diff = False
            ProgressBar1.Visible = False
            Button3.Enabled = True
            Exit Sub
        End If
        ' Runs once, only after both checks pass and before any seat is allocated.
        savecntlsheet()

        For r = 0 To board.RowCount - 1

            ' Per-row seat counts for sessions 04 to 13, reset to zero for each board row.
            Dim ttc04 = 0, ttc05 = 0, ttc06 = 0, ttc07 = 0, ttc08 = 0, ttc09 = 0, ttc10 = 0, ttc11 = 0, ttc12 = 0, ttc13 = 0
            For i = 0 To 9 Step 1
                ' Board columns 3 to 12 map to session index i, so column 3 is session "04" and
                ' column 12 is "13". A count is taken only when that session's dg2 figure is also
                ' positive.
                If Val(board.Item(i + 3, r).Value) > 0 Then
                    If Val(Me.dg2.Item(i, 0).Value) > 0 Then

                        ' i + 4 runs from 4 to 13. Str puts a leading space before positive
                        ' numbers, which Trim removes, and single digits get a leading zero, so 4
                        ' becomes "04" and 13 stays "13".
                        If Len(Trim(Str(i + 4))) = 1 Then
                            sessioncode = "0" & Trim(Str(i + 4))
                            sessioncode = sessioncode.Substring(0, 2)
                        Else
                            sessioncode = Trim(Str(i + 4))
                            sessioncode = sessioncode.Substring(0, 2)
                        End If

                        Select Case sessioncode


                            Case "04"
                                ttc04 = Val(board.Item(i + 3, r).Value)

                            Case "05"
                                ttc05 = Val(board.Item(i + 3, r).Value)

                            Case "06"
                                ttc06 = Val(board.Item(i + 3, r).Value)

                            Case "07"
                                ttc07 = Val(board.Item(i + 3, r).Value)

                            Case "08"
                                ttc08 = Val(board.Item(i + 3, r).Value)

                            Case "09"
                                ttc09 = Val(board.Item(i + 3, r).Value)

                            Case "10"
                                ttc10 = Val(board.Item(i + 3, r).Value)

                            Case "11"
                                ttc11 = Val(board.Item(i + 3, r).Value)

                            Case "12"
                                ttc12 = Val(board.Item(i + 3, r).Value)

                            Case "13"
                                ttc13 = Val(board.Item(i + 3, r).Value)

                            Case Else
                                MsgBox("Class lies outside the Range")
                                Exit Sub

                        End Select
                    End If

                Else

                End If
            Next

            ' Round-robin pass: each loop gives one seat to every session that still has a count.
            ' A row with 04 = 3 and 05 = 1 therefore calls updateseat in the order 04, 05, 04, 04.
            While ttc04 > 0 Or ttc05 > 0 Or ttc06 > 0 Or ttc07 > 0 Or ttc08 > 0 Or ttc09 > 0 Or ttc10 > 0 Or ttc11 > 0 Or ttc12 > 0 Or ttc13 > 0

                If ttc04 > 0 Then
                    x = "04"
                    Call updateseat()
                    ttc04 -= 1
                End If
                If ttc05 > 0 Then
                    x = "05"
                    Call updateseat()
                    ttc05 -= 1
                End If
                If ttc06 > 0 Then
                    x = "06"
                    Call updateseat()
                    ttc06 -= 1
                End If
                If ttc07 > 0 Then
                    x = "07"
                    Call updateseat()
                    ttc07 -= 1
                End If
                If ttc08 > 0 Then
                    x = "08"
                    Call updateseat()
                    ttc08 -= 1
                End If
                If ttc09 > 0 Then
                    x = "09"
                    Call updateseat()
                    ttc09 -= 1
                End If
                If ttc10 > 0 Then
                    x = "10"
                    Call updateseat()
                    ttc10 -= 1
                End If
                If ttc11 > 0 Then
                    x = "11"
                    Call updateseat()
                    ttc11 -= 1
                End If
                If ttc12 > 0 Then
                    x = "12"
                    Call updateseat()
                    ttc12 -= 1
                End If
                If ttc13 > 0 Then
                    x = "13"
                    Call updateseat()
                    ttc13 -= 1
                End If


            End While
        Next
        ' Button4 is enabled here, so the report becomes available after a run that reaches the
        ' end.
        Cursor.Current = Cursors.Default
        MsgBox("Completed")


        ProgressBar1.Visible = False
        Button3.Enabled = True
        Button4.Enabled = True

    End Sub

    Private Sub btnretrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnretrieve.Click

    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtdate.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Uses the tccode and td values as they stand, which the reset handler sets. It counts
    ''' registrations that are live (1 or null) with no room for that centre and date. A nonzero
    ''' count only warns, and the report opens either way.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then

            If Val(AssignTableServer("Select count(*) from registration where (live=1 or live is null) and testcentre='" & tccode & "' and testdate='" & td & "' and roomno is null", "reg2")) <> 0 Then

                MsgBox("There are some registrations which are not scheduled. Please verify.")

            End If


            Schedulereport.Show()

        Else
            MsgBox("Please select Test Date and Test Centre to Proceed.")
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        'Scheduling is resetted by clearing  all information of schedule from : registration table (roomno,seatno,omrno,omrno1 and omrno2 ) and cntlsheet table


        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then


            ' Single quotes in the centre name are doubled inside the SQL literal. An empty result
            ' or "NO" is treated as a failed lookup.
            tccode = AssignTableServer("select testcentrecode from testcentres where testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "testcentres")

            If tccode = "" Or UCase(tccode) = "NO" Then

                MsgBox("Error in getting Test Centre code")

                Exit Sub

            End If


            ' Formatting with the invariant culture and then swapping "/" for "-" gives the
            ' yyyy-MM-dd text used in the queries.
            td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
            td = Replace(td, "/", "-")

            Dim dialog = MsgBox("This will unschedule the Previous Scheduling. Do you want to continue?", MsgBoxStyle.YesNo, "RESET SCHEDULE")

            If dialog = vbYes Then


                ' Clears roomno, seatno, omrno, omrno1 and omrno2 for every registration of this
                ' centre code and date.
                Dim sqlst = "update registration set roomno=null, seatno=null,omrno=null,omrno1=null,omrno2=null where testcentre='" & tccode & "' and testdate='" & td & "'"
                mastersql(sqlst, "Registration")
                td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
                td = Replace(td, "/", "-")

                fill()

                ' cntlsheet rows are matched on the escaped centre name and the date, not on the
                ' centre code used for registration.
                mastersql("delete from cntlsheet where testdate='" & td & "' and  testcentre='" & Replace(cmbtest.Text, "'", "''") & "'", "cntlsheet")

                MsgBox("Successfully unscheduled. Please close this screen and come again to schedule.")
                Me.Close()


            Else
                ' Answering No shows this message and leaves without changing anything.
                MsgBox("No Data Available to Retrieve")

                Exit Sub
            End If

            ' Reached only on the Yes path, since the No branch exits; it stops users adding or
            ' deleting board rows.
            board.AllowUserToAddRows = False
            board.AllowUserToDeleteRows = False

        Else
            MsgBox("Please input Test Date and Test Centre to Proceed.")

        End If

    End Sub

End Class
