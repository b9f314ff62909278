' A timer routine and two grid handlers share this form. RunTimer starts a Threading.Timer that
' calls TimerTask every two seconds, and TimerTask raises a shared counter with Interlocked.
' RunTimer blocks its caller until the counter reaches 10, then sets a flag so that the next tick
' disposes the timer. The link-label handler fills dgstatement with unsettled statement rows, and
' clicking a first-column link in that grid lists the matching payments in dgpayments. Both
' handlers read results from dsMaster2.Tables(0) right after calling tempsql.
Imports System.Threading

Partial Public Class Insupdate
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label

    Sub RunTimer()

        Dim StateObj As New StateObjClass
        StateObj.TimerCanceled = False

        ' The counter starts at 1 and each tick adds 1. Ticks come at 2, 4, … seconds, so the
        ' ninth tick, near 18 seconds, brings it to 10 and ends the wait loop.
        StateObj.SomeValue = 1

        Dim TimerDelegate As New TimerCallback(AddressOf TimerTask)

        ' Create a timer that waits two seconds, then invokes 
        ' every two seconds. 

        Dim TimerItem = New Threading.Timer(TimerDelegate, _
           StateObj, 2000, 2000)

        ' Save a reference for Dispose.

        StateObj.TimerReference = TimerItem

        ' Thread.Sleep blocks the calling thread for the whole wait, checking the counter once a
        ' second.
        While StateObj.SomeValue < 10
            Thread.Sleep(1000)
        End While

        ' The timer is not stopped here. The next tick still increments the counter, to 11, before
        ' it sees this flag and disposes the timer.
        StateObj.TimerCanceled = True

    End Sub

    ' This is the method run by the timer. Be sure not to pass
    ' a lambda expression for this parameter, or the garbage 
    ' collector will reclaim the delegate immediately.

    Private Sub TimerTask(ByVal StateObj As Object)
        ' StateObj is the object passed to the Timer constructor, so each tick works on the same
        ' instance that RunTimer polls.
        Dim State As StateObjClass = CType(StateObj, StateObjClass)

        ' Use the interlocked class to increment the counter variable.

        Interlocked.Increment(State.SomeValue)

        Debug.WriteLine("Launched new thread  " + Now.ToString())

        If State.TimerCanceled Then
            State.TimerReference.Dispose()
            Debug.WriteLine("Done  " + Now())
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Clearing the columns resets both grids before dgstatement is rebuilt from the new
        ' result.
        dgstatement.Columns.Clear()
        dgpayments.Columns.Clear()
        Dim r, r1
        ' The column order of this query matters below. Index 0, the instrument number, becomes
        ' the link text and the key of the payment lookup. Index 2 is formatted as a date, and
        ' index 11, slno, is read back on click.
        tempsql("Select [Instrument no],[remarks],[instrument date],[credit amount],[debit amount],[pickup location name],[drawee bank],[student name],[enrollment number],[deposit date],[deposit slip no],[slno] from dbsstatement where (remarks<>'Count 0' and remarks is not null) and sovereignupdate is null", "xy9")
        If dsMaster2.Tables(0).Rows.Count > 0 Then

            For r = 0 To dsMaster2.Tables(0).Columns.Count - 1
                dgstatement.Columns.Add(dsMaster2.Tables(0).Columns.Item(r).columnname, dsMaster2.Tables(0).Columns.Item(r).columnname)
            Next
            For r1 = 0 To dsMaster2.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow
                Dim l1 As New DataGridViewLinkCell
                Dim tb2, tb3, tb4, tb5, tb6, tb7, tb8, tb9, tb10, tb11, tb12 As New DataGridViewTextBoxCell
                l1.Value = dsMaster2.Tables(0).Rows(r1).Item(0)
                tb2.Value = dsMaster2.Tables(0).Rows(r1).Item(1)
                ' Convert.ToDateTime throws if the instrument date is DBNull, which stops the loop
                ' partway through.
                tb3.Value = Convert.ToDateTime(dsMaster2.Tables(0).Rows(r1).Item(2)).ToString("dd-MMM-yyyy")
                tb4.Value = dsMaster2.Tables(0).Rows(r1).Item(3)
                tb5.Value = dsMaster2.Tables(0).Rows(r1).Item(4)
                tb6.Value = dsMaster2.Tables(0).Rows(r1).Item(5)
                tb7.Value = dsMaster2.Tables(0).Rows(r1).Item(6)
                tb8.Value = dsMaster2.Tables(0).Rows(r1).Item(7)
                tb9.Value = dsMaster2.Tables(0).Rows(r1).Item(8)
                tb10.Value = dsMaster2.Tables(0).Rows(r1).Item(9)
                tb11.Value = dsMaster2.Tables(0).Rows(r1).Item(10)
                tb12.Value = dsMaster2.Tables(0).Rows(r1).Item(11)

                row.Cells.Add(l1)
                row.Cells.Add(tb2)
                row.Cells.Add(tb3)
                row.Cells.Add(tb4)
                row.Cells.Add(tb5)
                row.Cells.Add(tb6)
                row.Cells.Add(tb7)
                row.Cells.Add(tb8)
                row.Cells.Add(tb9)
                row.Cells.Add(tb10)
                row.Cells.Add(tb11)
                row.Cells.Add(tb12)
                dgstatement.Rows.Add(row)

            Next
            ' The subtraction runs before the & concatenation. If the grid shows its blank add-row
            ' line, 3 loaded rows give "Displaying 3 records."
            Label5.Text = "Displaying " & dgstatement.Rows.Count - 1 & " records."
        Else
            MsgBox("No records found.")
        End If

    End Sub

    Private Sub dgstatement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgstatement.CellContentClick

        ' A RowIndex of -1 is the header row, so only clicks on data rows in the link column go
        ' on.
        If e.ColumnIndex = 0 And (e.RowIndex >= 0 And e.RowIndex < dgstatement.Rows.Count) Then
            ' This half-transparent, maximized window with no control box serves as a wait screen.
            ' It is closed in the Finally block, even if the query throws.
            Dim frm As New Form

            frm.Size = New Size(500, 500)
            frm.Location = New Point(600, 100)
            frm.Name = "Sample2"
            frm.Text = "Please wait ......... creating Invoice Number "
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.WindowState = FormWindowState.Maximized
            frm.ControlBox = False
            frm.Opacity = 0.5
            frm.Show()
            Try

            Dim r, r1
            ' statementrow and slno are form-level fields, so they keep the clicked row after this
            ' handler returns. slno is taken from column 11, the [slno] column of the statement
            ' query.
            statementrow = e.RowIndex

            slno = dgstatement.Item(11, e.RowIndex).Value
            ' Doubling each apostrophe keeps an instrument number such as O'1 inside the SQL
            ' string literal. Only payments with a null rplgroup are listed, and the constant
            ' first column becomes the link text.
            tempsql("Select 'Link this' as 'Click here',[Instrumentno],[insdated],[insamount],[currentcode],[drawnfrom],[enrollmentno],[depositedon],[slipno],[mode],[instrumentid] from paymentsdummyv where instrumentno = '" & Convert.ToString(dgstatement.Item(0, e.RowIndex).Value).Replace("'", "''") & "' and rplgroup is null", "xy9")
            ' When no payments match, dgpayments and Label7 are cleared so that nothing from the
            ' previous click stays listed.
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                dgpayments.Columns.Clear()

                For r = 0 To dsMaster2.Tables(0).Columns.Count - 1
                    dgpayments.Columns.Add(dsMaster2.Tables(0).Columns.Item(r).columnname, dsMaster2.Tables(0).Columns.Item(r).columnname)
                Next
                For r1 = 0 To dsMaster2.Tables(0).Rows.Count - 1
                    Dim row As New DataGridViewRow
                    Dim l1 As New DataGridViewLinkCell
                    Dim tb2, tb3, tb4, tb5, tb6, tb7, tb8, tb9, tb10, tb11 As New DataGridViewTextBoxCell
                    l1.Value = dsMaster2.Tables(0).Rows(r1).Item(0)
                    tb2.Value = dsMaster2.Tables(0).Rows(r1).Item(1)
                    ' Index 2 here is insdated, which is shown in the same day-month-year format
                    ' as the statement grid.
                    tb3.Value = Convert.ToDateTime(dsMaster2.Tables(0).Rows(r1).Item(2)).ToString("dd-MMM-yyyy")
                    tb4.Value = dsMaster2.Tables(0).Rows(r1).Item(3)
                    tb5.Value = dsMaster2.Tables(0).Rows(r1).Item(4)
                    tb6.Value = dsMaster2.Tables(0).Rows(r1).Item(5)
                    tb7.Value = dsMaster2.Tables(0).Rows(r1).Item(6)
                    tb8.Value = dsMaster2.Tables(0).Rows(r1).Item(7)
                    tb9.Value = dsMaster2.Tables(0).Rows(r1).Item(8)
                    tb10.Value = dsMaster2.Tables(0).Rows(r1).Item(9)
                    tb11.Value = dsMaster2.Tables(0).Rows(r1).Item(10)


                    row.Cells.Add(l1)
                    row.Cells.Add(tb2)
                    row.Cells.Add(tb3)
                    row.Cells.Add(tb4)
                    row.Cells.Add(tb5)
                    row.Cells.Add(tb6)
                    row.Cells.Add(tb7)
                    row.Cells.Add(tb8)
                    row.Cells.Add(tb9)
                    row.Cells.Add(tb10)
                    row.Cells.Add(tb11)
                    dgpayments.Rows.Add(row)

                Next
                ' This count follows the same rule as Label5, one less than the grid's row count.
                Label7.Text = "Displaying " & dgpayments.Rows.Count - 1 & " records."
            Else
                dgpayments.Columns.Clear()
                Label7.Text = ""
            End If
            Finally
                ' The exception from a failed query still propagates after the wait form closes.
                frm.Close()
            End Try
        End If

    End Sub

End Class
