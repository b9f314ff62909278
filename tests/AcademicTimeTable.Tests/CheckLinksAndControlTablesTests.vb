Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of Check Links (checktable1) and Control Tables (controltable1) of 011, each
' opened from Mainfrm's menu as a user of SC01 would, on rows each test puts in.
Public Class CheckLinksAndControlTablesTests
    ''' <summary>
    ''' Returns My.Forms, whose form properties give each form's default instance, so the test
    ''' reaches the screens the menu clicks opened.
    ''' </summary>
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Every statement here runs on MainModule.CON1. "Select" text returns a scalar, and anything
    ''' else returns the affected row count.
    ''' </summary>
    Private Shared Function Run(ByVal sql As String) As Object
        Using con As New SqlConnection(MainModule.CON1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' A user's click on a control.
    Private Shared Sub Click(ByVal c As Control)
        ' Control.OnClick is protected, so it is found by name and invoked. This raises the Click
        ' event and its handlers as a real click would, with no mouse input.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Control Tables > Venues, then its menu's Check Links, with one item checked and Proceed.
    Private Shared Function CheckLinks(ByVal item As String) As checktable1
        ' controltable1 has to be open before its menu's Check Links item can be clicked.
        LoginTests.OpenMainfrm().VenuesToolStripMenuItem.PerformClick()
        Screens.controltable1.CheckLinksToolStripMenuItem.PerformClick()
        Dim f = Screens.checktable1
        ' IndexOf gives -1 for an item that is not listed, and SetItemChecked then throws, failing
        ' the test.
        f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf(item), True)
        f.Button3.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Returns the text of the first column of each row, skipping the placeholder row for new
    ''' entries.
    ''' </summary>
    Private Shared Function Values(ByVal g As DataGridView) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    ' A batch of SC01 saved without a venue (null), and a venue of SC01 that no batch uses;
    ' then Venue unchecked and the search button clicked, which does nothing.
    <Fact>
    Public Sub VenueCheckListsTheUnusedVenueWhileABatchHasNone()
        Run("Delete from batchdetailsv where [batch code]='TTBCL'")
        Run("Delete from venuesv where venue='TVCL'")
        ' No venue column is given, so the batch is stored with a NULL venue.
        Run("Insert into batchdetailsv([study centre code],[batch lot],[batch code]) values('SC01','TLCL','TTBCL')")
        Run("Insert into venuesv([study centre code],venue) values('SC01','TVCL')")
        Dim unused As List(Of String) = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim f = CheckLinks("Venue")
                                         ' Read inside RunUi while the form is open; the assertion
                                         ' on it runs afterwards.
                                         unused = Values(f.dgbatch2)
                                         f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("Venue"), False)
                                         f.Button19.PerformClick()
                                     End Sub)
        ' A batch with a NULL venue must not keep the unused venue off the list.
        Assert.Contains("TVCL", unused)
        Assert.Empty(boxes)
        Run("Delete from batchdetailsv where [batch code]='TTBCL'")
        Run("Delete from venuesv where venue='TVCL'")
    End Sub

    ' A subject no faculty is linked to, linked from the Subject tab with the dates picked.
    <Fact>
    Public Sub SubjectTabLinksAFacultyWithTheDatesPicked()
        ' Links are deleted first, then the subject, so no link is left pointing at a removed
        ' subject code.
        Run("Delete from facultybatchassociationv where [subject code]='TSCL'")
        Run("Delete from subjectsv where [subject code]='TSCL'")
        Run("Insert into subjectsv([name of the subject],[subject code]) values('Botany','TSCL')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim f = CheckLinks("Subjectcode")
                                         Dim g = f.dgbatch3
                                         ' First throws unless the unlinked subject TSCL is listed
                                         ' in dgbatch3.
                                         g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "TSCL").Cells(0)
                                         f.Button4.PerformClick()
                                         f.cbcode6.Text = "TTBCL"
                                         f.csid6.Text = "ECL"
                                         ' The assertions expect these two picked dates, not
                                         ' today's, in [allotted on] and [ended on].
                                         f.dtp17.Value = New Date(2030, 6, 2)
                                         f.dtp18.Value = New Date(2030, 9, 30)
                                         f.tchange6.Text = "0"
                                         f.tclass6.Text = "Room 1"
                                         f.Button27.PerformClick()
                                     End Sub)
        ' Exactly one message, "Inserted.", across the whole flow.
        Assert.Equal({"Inserted."}, boxes.ToArray())
        Assert.Equal(New Date(2030, 6, 2), CDate(Run("Select [allotted on] from facultybatchassociationv where [subject code]='TSCL'")))
        Assert.Equal(New Date(2030, 9, 30), CDate(Run("Select [ended on] from facultybatchassociationv where [subject code]='TSCL'")))
        Run("Delete from facultybatchassociationv where [subject code]='TSCL'")
        Run("Delete from subjectsv where [subject code]='TSCL'")
    End Sub

    ' Another centre's venue, picked from the Venue tab's list and added to SC01.
    <Fact>
    Public Sub VenueTabOffersTheVenuesAndAddsThePickedOne()
        Run("Delete from venuesv where venue='TVCLB'")
        ' Before the test the venue exists only for SC02.
        Run("Insert into venuesv([study centre code],venue) values('SC02','TVCLB')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.OpenMainfrm().VenuesToolStripMenuItem.PerformClick()
                                         Dim f = Screens.controltable1
                                         ' SelectedItem only takes a value already in Items.
                                         ' Otherwise Text stays as it was and the next assertion
                                         ' fails.
                                         Click(f.cvenue1)
                                         f.cvenue1.SelectedItem = "TVCLB"
                                         Assert.Equal("TVCLB", f.cvenue1.Text)
                                         f.Button12.PerformClick()
                                     End Sub)
        Assert.Equal({"Inserted."}, boxes.ToArray())
        ' Exactly one SC01 row: either a second add or no add fails.
        Assert.Equal(1L, CLng(Run("Select count(*) from venuesv where [study centre code]='SC01' and venue='TVCLB'")))
        ' Removes the SC02 row and the added SC01 row alike.
        Run("Delete from venuesv where venue='TVCLB'")
    End Sub
End Class
