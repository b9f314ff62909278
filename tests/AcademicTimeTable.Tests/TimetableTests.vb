Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports Xunit

' The time-table screens of 011 (master tables, check links, upload to central, class management)
' opened from Mainfrm's menus, on rows each test puts in through the SQL Server stand-in.
Public Class TimetableTests

    ''' <summary>
    ''' Opens a new connection for each statement. Text starting with "Select" (case-sensitive)
    ''' returns the first column of the first row through ExecuteScalar; any other text returns the
    ''' affected row count. Both come back boxed as Object, so callers convert with CInt or compare
    ''' directly.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Goes through LoginTests.OpenMainfrm, so these tests reach their screens from the same
    ''' logged-in main window that the other screens' tests use.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Return LoginTests.OpenMainfrm()
    End Function

    <Fact>
    Public Sub ControlTablesInsertABatchAndSaveItsEditThroughTheView()
        ' Clears a TTB1 batch left by an earlier run, so the insert below starts with no such row.
        Run(MainModule.CON1, "Delete from batchdetailsv where [batch code]='TTB1'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().BatchdetailsToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.controltable1
                                         f.tblot1.Text = "TL1"
                                         f.Tbcode.Text = "TTB1"
                                         f.cvenue.Text = "Room 1"
                                         ' Button7, Button1 and then Button3 must between them
                                         ' raise exactly two messages, "Inserted." then
                                         ' "Successfully saved", for the assert after the run to
                                         ' pass.
                                         f.Button7.PerformClick()
                                         f.Button1.PerformClick()
                                         ' The edit is made on the row in ttc1's dataset table
                                         ' named by Glob.edittablename, not in controltable1's
                                         ' boxes. The filter brackets the column name because the
                                         ' name holds a space.
                                         Dim rows = Academic_TimeTable.My.MyProject.Forms.ttc1.dsedit.Tables(CStr(Glob.edittablename)).Select("[batch code]='TTB1'")
                                         rows(0)("venue") = "Room 2"
                                         f.Button3.PerformClick()
                                     End Sub)
        ' Comparing arrays makes the check exact: an extra message, a missing one or a different
        ' order fails it.
        Assert.Equal({"Inserted.", "Successfully saved"}, boxes.ToArray())
        ' All three key columns are matched, so the edited venue must sit on the row that carries
        ' lot TL1 and centre SC01, although the test never typed a centre.
        Assert.Equal("Room 2", Run(MainModule.CON1, "Select venue from batchdetailsv where [batch code]='TTB1' and [study centre code]='SC01' and [batch lot]='TL1'"))
    End Sub
    <Fact>
    Public Sub UploadToCentralAddsTheLocalVenuesCentralLacks()
        ' TV1 is removed from both databases and then put only into the CON1 one, so the screen's
        ' transfer is the only way it can reach CON2.
        Run(MainModule.CON1, "Delete from venuesv where venue='TV1'")
        Run(MainModule.CON2, "Delete from venuesv where venue='TV1'")
        Run(MainModule.CON1, "Insert into venuesv([study centre code],venue) values('SC01','TV1')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().UpdateLocalToolStripMenuItem.PerformClick()
                             Dim f = Academic_TimeTable.My.MyProject.Forms.local
                             ' Only the Venues entry of the list is checked before Button1 fills
                             ' the grid.
                             f.cbcentraltolocal.SetItemChecked(f.cbcentraltolocal.Items.IndexOf("Venues"), True)
                             f.Button1.PerformClick()
                             ' One grid row means TV1 must be the only venue in CON1 that CON2
                             ' lacks; any other such venues left in the databases change this
                             ' count.
                             Assert.Equal(1, f.DataGridView1.RowCount)
                             f.Button3.PerformClick()
                         End Sub)
        ' The row found in CON2 keeps the study centre code it had in CON1.
        Assert.Equal("SC01", Run(MainModule.CON2, "Select [study centre code] from venuesv where venue='TV1'"))
    End Sub

    <Fact>
    Public Sub CheckLinksAddsTheMissingBatchLotDetail()
        ' After these four statements TL2 has a batch row (TTB2) but no lot row, while TL3 has a
        ' lot row and no batch; the check is expected to offer TL2.
        Run(MainModule.CON1, "Delete from batchdetailsv where [batch lot] in ('TL1','TL2')")
        Run(MainModule.CON1, "Delete from batchlotdetailv where [batch lot] in ('TL2','TL3')")
        Run(MainModule.CON1, "Insert into batchlotdetailv([study centre code],[batch lot]) values('SC01','TL3')")
        Run(MainModule.CON1, "Insert into batchdetailsv([study centre code],[batch lot],[batch code]) values('SC01','TL2','TTB2')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         ' controltable1 is opened through the Venues menu item so
                                         ' that its CheckLinks item can open checktable1.
                                         OpenMainfrm().VenuesToolStripMenuItem.PerformClick()
                                         Academic_TimeTable.My.MyProject.Forms.controltable1.CheckLinksToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.checktable1
                                         f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("Batchlot"), True)
                                         f.Button3.PerformClick()
                                         f.Button1.PerformClick()
                                         ' The missing lot comes up in tblot after Button1, ready
                                         ' to be completed with a program code.
                                         Assert.Equal("TL2", f.tblot.Text)
                                         f.cprogram.Text = "P11"
                                         f.Button6.PerformClick()
                                     End Sub)
        Assert.Contains("Inserted.", boxes)
        ' The inserted lot row holds the program code that was typed, P11, under centre SC01.
        Assert.Equal("P11", Run(MainModule.CON1, "Select [program code] from batchlotdetailv where [batch lot]='TL2' and [study centre code]='SC01'"))
    End Sub
End Class
