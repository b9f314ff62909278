Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports Xunit

' Control Tables (controltable1) and Staff Details Entry of 011, from Mainfrm's menus, on rows
' each test puts in through the SQL Server stand-in.
Public Class ControlTableTests

    ''' <summary>
    ''' Opens a new connection for each statement. Text beginning with "Select" returns the first
    ''' column of the first row through ExecuteScalar; any other text returns the count of rows
    ''' affected.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            ' The check is case-sensitive and needs "Select" at the very start. A query written
            ' "select ..." would go to ExecuteNonQuery and come back as -1 instead of a value.
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    <Fact>
    Public Sub EditAfterViewTakesTypingAndSaves()
        ' Both batch codes are removed first so the test can run again. Without this, the insert
        ' adds a second pair and the First lookups below could land on a leftover row.
        Run(MainModule.CON1, "Delete from batchdetailsv where [batch code] in ('TTB3','TTB4')")
        Run(MainModule.CON1, "Insert into batchdetailsv([study centre code],[batch lot],[batch code],venue) values('SC01','TL3','TTB3','Room 1'),('SC01','TL3','TTB4','Room 1')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.OpenMainfrm().VenuesToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.controltable1
                                         ' The batch details table is reached through the form's
                                         ' own menu, after Mainfrm opened the form on venues.
                                         f.BatchDetailsToolStripMenuItem.PerformClick()
                                         Dim g = f.DataGridView1
                                         ' Button2 and then Button1 are clicked, in that order,
                                         ' before any cell is touched.
                                         f.Button2.PerformClick()
                                         f.Button1.PerformClick()
                                         ' A repaint, as another window passing over it gives, keeps the rows viewed.
                                         f.Refresh()
                                         ' The row is found by its batch code, because the grid
                                         ' can hold other batch rows in no fixed order.
                                         Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("batch code").Value) = "TTB3")
                                         g.CurrentCell = r.Cells("venue")
                                         ' BeginEdit returns False when the cell cannot be edited,
                                         ' so the test stops here if the grid stayed read-only
                                         ' after the two clicks.
                                         Assert.True(g.BeginEdit(True))
                                         g.EditingControl.Text = "Room 3"
                                         g.EndEdit()
                                         ' Moving the current cell to another row makes the grid
                                         ' leave the edited row, which ends that row's edit before
                                         ' Button3 saves.
                                         g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("batch code").Value) = "TTB4").Cells("venue")
                                         f.Button3.PerformClick()
                                     End Sub)
        ' Exactly one box is expected, so any error box shown during the save also fails the test.
        Assert.Equal({"Successfully saved"}, boxes.ToArray())
        ' The value is read back from the database rather than the grid, which proves the save
        ' reached the table.
        Assert.Equal("Room 3", Run(MainModule.CON1, "Select venue from batchdetailsv where [batch code]='TTB3'"))
    End Sub

    <Fact>
    Public Sub BatchdetailsInsertStopsOnEmptyLotOrCode()
        ' Rows with an empty batch code are cleared first, so the count below sees only what this
        ' click could write.
        Run(MainModule.CON1, "Delete from batchdetailsv where [batch code]=''")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.OpenMainfrm().BatchdetailsToolStripMenuItem.PerformClick()
                                         Academic_TimeTable.My.MyProject.Forms.controltable1.Button7.PerformClick()
                                     End Sub)
        Assert.Equal({"Please fill in the above details first."}, boxes.ToArray())
        ' SQL Server returns count(*) as an Integer, so it is widened with CLng to compare with
        ' 0L.
        Assert.Equal(0L, CLng(Run(MainModule.CON1, "Select count(*) from batchdetailsv where [batch code]=''")))
    End Sub

    ' The code names the employee code's duplicate only as the database refuses it: the refusal is
    ' shown and no copy of the second entry is written. (Its "already exists" box tests Err after
    ' the Catch of mastersql1_1 has cleared it, so the refusal's own box is what shows.)
    <Fact>
    Public Sub StaffEntryWithAnExistingEmployeeCodeIsRefusedAndKeepsOneRow()
        ' Any rows of earlier runs are cleared from all three tables before the existing employee
        ' is written: StaffDetails on CN2, StaffDetailsView and Staff on CN1.
        Run(Mod1.CN2, "Delete from StaffDetails where ECode='EC0905'")
        Run(Mod1.CN1, "Delete from StaffDetailsView where ECode='EC0905'")
        Run(Mod1.CN1, "Delete from Staff where LoginID='EC0905'")
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre) values('T0905','EC0905','Latha','SC01')")
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre) values('T0905','EC0905','Latha','SC01')")
        Run(Mod1.CN1, "Insert into Staff(LoginID,Pass) values('EC0905','EC0905')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.OpenMainfrm().EntryToolStripMenuItem2.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.StaffDetailsEntry
                                         f.txtEID.Text = "T0906"
                                         ' Only the employee code repeats. The EmpID differs from
                                         ' the seeded row's, so the refusal comes from the code
                                         ' alone.
                                         f.txtEC.Text = "EC0905"
                                         f.txtEN.Text = "Kiran"
                                         f.txtCCentre.Text = "SC01"
                                         f.cmdSubmit.PerformClick()
                                     End Sub)
        ' Only the first box is checked, by its prefix, because the database's duplicate message
        ' follows that prefix.
        Assert.StartsWith("Ex1_1:Duplicate entry 'EC0905'", boxes(0))
        Assert.Equal(1L, CLng(Run(Mod1.CN2, "Select count(*) from StaffDetails where ECode='EC0905'")))
        ' The view row still carries the first EmpID, showing the second entry did not overwrite
        ' it.
        Assert.Equal("T0905", Run(Mod1.CN1, "Select EmpID from StaffDetailsView where ECode='EC0905'"))
        Assert.Equal(1L, CLng(Run(Mod1.CN1, "Select count(*) from StaffDetailsView where ECode='EC0905'")))
    End Sub

    ' Two venues typed into Edit's new row, then the new row entered twice and left empty, as a user
    ' goes on with Enter or Tab: exactly the two venues are saved (Mono once saved blank rows too).
    <Fact>
    Public Sub EditSavesTheRowsTypedIntoTheNewRow()
        ' Blank and null venues are removed as well, so the count below starts with none of them.
        Run(MainModule.CON1, "Delete from venuesv where venue in ('TTV1','TTV2') or venue is null or venue=''")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.OpenMainfrm().VenuesToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.controltable1
                                         Dim g = f.DataGridView1
                                         f.Button1.PerformClick()
                                         g.Focus()
                                         ' The two Nothing items move onto the new row and leave
                                         ' it empty, skipping the typing on those turns.
                                         For Each v In {"TTV1", "TTV2", Nothing, Nothing}
                                             ' NewRowIndex is the grid's blank append row. Once a
                                             ' typed row is committed it moves down, so each pass
                                             ' starts on a fresh row.
                                             g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
                                             If v Is Nothing Then Continue For
                                             ' Column 0 takes the centre code and column 1 the
                                             ' venue; each is typed and committed with EndEdit.
                                             g.BeginEdit(True) : g.EditingControl.Text = "SC01" : g.EndEdit()
                                             g.CurrentCell = g.CurrentRow.Cells(1)
                                             g.BeginEdit(True) : g.EditingControl.Text = v : g.EndEdit()
                                         Next
                                         f.Button3.PerformClick()
                                     End Sub)
        Assert.Equal({"Successfully saved"}, boxes.ToArray())
        ' SQL's AND binds before OR, so this counts the SC01 rows of the two venues plus every
        ' blank or null venue anywhere. A result of 2 means both venues were saved and no blank
        ' row was written.
        Assert.Equal(2L, CLng(Run(MainModule.CON1, "Select count(*) from venuesv where [study centre code]='SC01' and venue in ('TTV1','TTV2') or venue is null or venue=''")))
        Run(MainModule.CON1, "Delete from venuesv where venue in ('TTV1','TTV2')")
    End Sub
End Class
