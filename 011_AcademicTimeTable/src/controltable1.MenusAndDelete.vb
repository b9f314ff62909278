' Menu, repaint and delete handlers for the table-editing form. Each table menu sets
' sccodeapplicable, Glob.edittablename and phasequery, calls removetabs and then changetable, and
' adds the one tab page for that table. Where the table uses a study code, the handler also copies
' Main.sccode into that tab's label, and some handlers blank date pickers. The Paint handler
' repeats the same setup from Glob.edittablename alone, so a name set from outside this form still
' gets its tab. The delete button removes one grid row and writes the change back through
' ttc1.daedit.
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class controltable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' phasequery strips spaces and appends "v ": "Phase Plan Code" becomes "PhasePlanCodev ",
    ''' keeping the trailing space. Tables without a study code set sccodeapplicable to False and
    ''' fill no study label.
    ''' </summary>
    Private Sub PhasePlanCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhasePlanCodeToolStripMenuItem.Click
        sccodeapplicable = False
        Glob.edittablename = "Phase Plan Code"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage2)
    End Sub

    ''' <summary>
    ''' In this file, every handler that sets sccodeapplicable to True also copies Main.sccode into
    ''' its tab's study label, and every handler that sets it to False does not.
    ''' </summary>
    Private Sub BatchlotDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchlotDetailToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Batch Lot Detail"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage3)
        lstudy.Text = Main.sccode.Text
    End Sub

    ''' <summary>
    ''' Slot and Slotlot share TabPage4 and differ only in which group box shows: Slot shows
    ''' GroupBox21 and hides GroupBox20.
    ''' </summary>
    Private Sub SlotsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotsToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Slot"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "
        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage4)
        GroupBox20.Visible = False
        GroupBox21.Visible = True

        lstudy3.Text = Main.sccode.Text
    End Sub

    Private Sub BatchDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchDetailsToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Batch Details"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage5)
        lstudy1.Text = Main.sccode.Text
        ' A Custom format of a single space makes the picker show blank until the format is
        ' changed. TabPage5_Enter reapplies it each time the tab is entered.
        dtp3.Format = DateTimePickerFormat.Custom
        dtp3.CustomFormat = " "
    End Sub

    Private Sub VenuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenuesToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Venues"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage6)
        lstudy4.Text = Main.sccode.Text
    End Sub

    Private Sub StaffDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffDetailsToolStripMenuItem.Click
        sccodeapplicable = False
        Glob.edittablename = "Staff Details"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage7)
    End Sub

    Private Sub FacultyBatchAssociationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacultyBatchAssociationToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Faculty Batch Association"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage8)
        ' Same blanking for the faculty tab's date picker, which TabPage8_Enter repeats on entry.
        dtp11.Format = DateTimePickerFormat.Custom
        dtp11.CustomFormat = " "
        lstudy5.Text = Main.sccode.Text
    End Sub

    Private Sub ActivitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivitiesToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Activities"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage9)
        lstudy6.Text = Main.sccode.Text
    End Sub

    ''' <summary>
    ''' The Calendar menu edits the "Batch Controls" table, so phasequery becomes "BatchControlsv "
    ''' and TabPage10 is shown, with both of its date pickers blank.
    ''' </summary>
    Private Sub CalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Batch Controls"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage10)
        lstudy2.Text = Main.sccode.Text
        dtp6.Format = DateTimePickerFormat.Custom
        dtp6.CustomFormat = " "
        dtp7.Format = DateTimePickerFormat.Custom
        dtp7.CustomFormat = " "
    End Sub

    Private Sub TopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicsToolStripMenuItem.Click
        sccodeapplicable = False
        Glob.edittablename = "Topics"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage12)
    End Sub

    Private Sub dtp8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp8.ValueChanged

    End Sub

    ''' <summary>
    ''' Sets the shared Error_Number to 999 before showing checktable1. Focus brings the form
    ''' forward if it is already open.
    ''' </summary>
    Private Sub CheckLinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLinksToolStripMenuItem.Click
        Error_Number = 999
        checktable1.Show()
        checktable1.Focus()
    End Sub
    Private Sub CreateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateToolStripMenuItem.Click
        Ttwizard1.Show()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    Dim paintedtable As Object = Nothing
    ''' <summary>
    ''' This runs on every repaint of the form. When the table named differs from the one last set
    ''' up (by a menu or a repaint), it rebuilds phasequery, calls removetabs and changetable,
    ''' clears the grid's DataSource and adds that table's tab; any other repaint keeps the grid.
    ''' </summary>
    Private Sub controltable1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' formback runs before the early exit, so it is applied on every repaint.
        formback(Me, e)
        If Glob.edittablename = paintedtable Then Exit Sub
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        ' Clearing DataSource after changetable leaves the grid empty until data is loaded again.
        DataGridView1.DataSource = Nothing

        ' Mainfrm names the tables without spaces ("Phaseplancode"), this form's own menu with
        ' spaces ("Phase Plan Code"): both give the same case.
        Select Case LCase(Replace(Glob.edittablename, " ", ""))
            ' Phasenames and subjects get their tabs only through this switch, since no menu
            ' handler here selects them.
            Case "phasenames"

                TabControl1.TabPages.Add(TabPage1)
            Case "phaseplancode"
                TabControl1.TabPages.Add(TabPage2)
            Case "batchlotdetail"
                TabControl1.TabPages.Add(TabPage3)
            ' Slots, slot and slotlot all open TabPage4. The repaint does not change GroupBox20 or
            ' GroupBox21, so they keep whatever a menu last set.
            Case "slots", "slot"
                TabControl1.TabPages.Add(TabPage4)
            Case "slotlot"
                TabControl1.TabPages.Add(TabPage4)
            Case "batchdetails"

                TabControl1.TabPages.Add(TabPage5)
            Case "venues"

                TabControl1.TabPages.Add(TabPage6)
            Case "staffdetails"
                TabControl1.TabPages.Add(TabPage7)
            Case "facultybatchassociation"
                TabControl1.TabPages.Add(TabPage8)
            Case "activities"
                TabControl1.TabPages.Add(TabPage9)
            Case "batchcontrols"
                TabControl1.TabPages.Add(TabPage10)
            Case "subjects"
                TabControl1.TabPages.Add(TabPage11)
            Case "topics"
                ' A name matching no case leaves the form with its tabs removed and none added.
                TabControl1.TabPages.Add(TabPage12)
        End Select

    End Sub

    Private Sub TabPage5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Enter
        dtp3.CustomFormat = " "
        dtp3.Format = DateTimePickerFormat.Custom
    End Sub
    Private Sub TabPage8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage8.Enter
        dtp11.CustomFormat = " "
        dtp11.Format = DateTimePickerFormat.Custom
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click


        Try
            Dim ans As Object = ""
            ans = MsgBox("Do you want to delete the selected row?", MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                ' Exactly one selected row is required. Zero or several rows show a message and
                ' stop before any database write.
                If DataGridView1.SelectedRows.Count = 1 Then
                    DataGridView1.Rows.Remove(DataGridView1.SelectedRows(0))
                Else
                    MsgBox("Please select a single row to delete.")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Update sends the pending changes of the Glob.edittablename table in ttc1.dsedit
            ' through daedit. The grid removal reaches the database only when the grid is bound to
            ' that table.
            ttc1.daedit.Update(ttc1.dsedit, Glob.edittablename)

            MsgBox("Successfully Deleted")
            DataGridView1.Refresh()
            ' The status line is recounted from the grid after the delete.
            S4.Text = "Displaying " & DataGridView1.Rows.Count & " record(s)"

            Cursor = Cursors.Default
        Catch ex As Exception
            ' Any failure, including one from Update, is handed to ttc1.errormessages.
            ttc1.errormessages(ex)

        End Try

    End Sub


    ''' <summary>
    ''' This is the reverse of the Slot menu: GroupBox20 shows and GroupBox21 hides, on the same
    ''' TabPage4.
    ''' </summary>
    Private Sub SlotlotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotlotToolStripMenuItem.Click
        sccodeapplicable = True
        Glob.edittablename = "Slotlot"
        phasequery = Replace(Trim(Glob.edittablename), " ", "") + "v "

        removetabs()
        changetable()
        TabControl1.TabPages.Add(TabPage4)
        GroupBox20.Visible = True
        GroupBox21.Visible = False

        lstudy3.Text = Main.sccode.Text
    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click

        ' Each click requeries the distinct slot codes from slotv, so the list includes slots
        ' added since it was last opened.
        Loadcontrol("Select distinct [slot code] from slotv  order by [slot code]", "l4", ComboBox1)


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridView1.Paint
        ' The grid colors are reapplied on each repaint of the grid.
        Me.DataGridView1.BackgroundColor = Color.FromArgb(218, 164, 66)
        Me.DataGridView1.ForeColor = Color.Navy
    End Sub

End Class
