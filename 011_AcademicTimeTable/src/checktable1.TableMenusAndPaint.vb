' Menu handlers choose which table controltable1 edits: each sets the shared edittablename string
' and the sccodeapplicable flag, then shows and focuses controltable1. The flag is True for
' Batchlotdetail, Slots, Batchdetails, Venues, Facultybatchassociation, Activities and
' Batchcontrols, and False for Phasenames, Phaseplancode and Staffdetails. Both values are
' assigned before Show, so they are already set by the time controltable1 is displayed. The paint
' handler passes the form and its paint arguments to formback.
Partial Public Class checktable1
    Inherits Form

    ''' <summary>
    ''' Every menu handler follows this pattern, so a new table entry must set both values before
    ''' calling Show.
    ''' </summary>
    Private Sub PhaseNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = False
        edittablename = "Phasenames"
        ' Show comes before Focus because Focus has no effect on a control that is not visible;
        ' reversed, focus would stay where it was.
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub PhasePlanCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = False
        edittablename = "Phaseplancode"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub BatchlotDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Batchlotdetail"

        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub SlotsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Slots"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub BatchDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Batchdetails"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub VenuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Venues"
        controltable1.Show()
        controltable1.Focus()
    End Sub


    Private Sub StaffDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = False
        edittablename = "Staffdetails"
        controltable1.Show()
        controltable1.Focus()

    End Sub

    Private Sub FacultyBatchAssociationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Facultybatchassociation"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub ActivitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Activities"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    ''' <summary>
    ''' The Calendar item opens the Batchcontrols table; no table named Calendar is used.
    ''' </summary>
    Private Sub CalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sccodeapplicable = True
        edittablename = "Batchcontrols"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

    End Sub

    Private Sub checktable1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(Me, e)


    End Sub
End Class
