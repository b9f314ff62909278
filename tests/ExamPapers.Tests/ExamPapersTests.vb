Imports System.Data.SqlClient
Imports Exam_Papers
Imports Xunit

''' <summary>
''' Drives the Exam_Papers screens through their default form instances. Each test seeds rows with
''' inline SQL in the Sovereign, PhasePlan or TimeTable database, then asserts on the texts a
''' Dialogs instance collected and on rows read back afterwards.
''' </summary>
Public Class ExamPapersTests
    ''' <summary>
    ''' Shared handle on the My.Forms collection. Assigning Nothing to one of its entries disposes
    ''' that form, so the next read creates a fresh instance.
    ''' </summary>
    Private Shared ReadOnly Forms As Exam_Papers.My.MyProject.MyForms = Exam_Papers.My.MyProject.Forms

    ''' <summary>
    ''' The adapter opens and closes the connection itself. A query with no matching rows gives a
    ''' table with zero rows, so callers that index Rows(0) then throw.
    ''' </summary>
    Private Shared Function Query(db As String, sql As String) As DataTable
        Dim dt As New DataTable
        ' Call is needed because a New expression cannot start a statement; the adapter is created
        ' only to run Fill once.
        Call New SqlDataAdapter(sql, db).Fill(dt)
        Return dt
    End Function

    Private Shared Sub Execute(db As String, sql As String)
        Using cn As New SqlConnection(db)
            cn.Open()
            Call New SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    ' A user's click on a control that has no PerformClick (grids, lists).
    Private Shared Sub UserClick(c As Control)
        ' Raises Click through the protected Control.OnClick via reflection, so the control's
        ' Click handlers run as if the user had clicked, even on controls that have no
        ' PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The connection strings come from the application's own settings, so seeding and checking use
    ''' the databases the screens themselves open.
    ''' </summary>
    Private Shared ReadOnly Sovereign As String = Exam_Papers.My.MySettings.Default.Sovereign
    Private Shared ReadOnly PhasePlan As String = Exam_Papers.My.MySettings.Default.PhasePlan
    Private Shared ReadOnly TimeTable As String = Exam_Papers.My.MySettings.Default.TimeTable

    ' The one paper of the lot (centre SC01), its ID; synced: its copy in the web database too.
    Private Shared Function AddPaper(lot As String, Optional synced As Boolean = False) As Integer
        ' The lot's rows go from both databases first, so the insert below leaves the lot with
        ' exactly one paper.
        Execute(Sovereign, "delete from Papers where Lot = '" & lot & "'")
        Execute(TimeTable, "delete from Papers where Lot = '" & lot & "'")
        Execute(Sovereign, "insert into Papers (Lot, Class, PaperType, TESTNo, Subject, Author, CentCode, PhasePlanLot) values ('" & lot & "', '11', 'Phase', 1, 'PHYSICS', 'F100', 'SC01', 'PPL-3')")
        ' The lot has only the row just inserted, so max(ID) is that row's ID.
        Dim id = CInt(Query(Sovereign, "select max(ID) from Papers where Lot = '" & lot & "'").Rows(0)(0))
        ' The TimeTable copy is given the same ID explicitly, so screens that look a paper up by
        ' ID in either database find the same paper; this copy has no Author.
        If synced Then Execute(TimeTable, "insert into Papers (ID, Lot, Class, PaperType, TESTNo, Subject, CentCode, PhasePlanLot) values (" & id & ", '" & lot & "', '11', 'Phase', 1, 'PHYSICS', 'SC01', 'PPL-3')")
        Return id
    End Function

    ' Opens the filter screen from the menu, shows the papers of the lot and picks the first row.
    Private Shared Function FilterLot(lot As String, dialogs As Dialogs) As FilterOn
        ' Resetting the default instance makes FilterOn load again, so no state from an earlier
        ' test carries over.
        Forms.FilterOn = Nothing
        Login("epadmin", "ep2012", dialogs).FilterOnToolStripMenuItem.PerformClick()
        Dim screen = Forms.FilterOn
        screen.cmbFN.SelectedItem = "Lot"
        ' Selecting alone does not raise Click, so UserClick follows and the screen's click
        ' handler acts on the chosen lot.
        screen.lst2.SetSelected(screen.lst2.Items.IndexOf(lot), True)
        UserClick(screen.lst2)
        screen.cmdShow.PerformClick()
        ' The first grid row is selected and then clicked, loading that paper into the screen's
        ' boxes.
        screen.DataGrid3.Rows(0).Selected = True
        UserClick(screen.DataGrid3)
        Return screen
    End Function

    ' Logs in as the start does and returns the main window.
    Private Shared Function Login(user As String, password As String, dialogs As Dialogs) As Mainfrm
        ' Reuses the default LoginForm1 on each call, so one test can log in twice, as the first
        ' test does.
        Dim login1 = Forms.LoginForm1
        login1.Show()
        login1.txtLogin.Text = user
        login1.txtPass.Text = password
        login1.cmdLogin.PerformClick()
        ' Lets queued window messages run before Mainfrm is read after the login click.
        Application.DoEvents()
        Return Forms.Mainfrm
    End Function

    <Fact>
    Public Sub LoginHandsTheMainWindowTheUserAndCentresOrRefusesAWrongPassword()
        Using dialogs As New Dialogs
            ' The wrong password is tried first. The single expected text also means the correct
            ' login that follows raises no message box.
            Login("epadmin", "wrong", dialogs)
            Assert.Equal({"Please Check your Username And password"}, dialogs.Texts)
            Dim main = Login("epadmin", "ep2012", dialogs)
            Assert.True(main.Visible)
            Assert.Equal("epadmin", main.txtLogby.Text)
            ' "*" is what txtCC shows for this user's centres.
            Assert.Equal("*", main.txtCC.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InsertOtherTestAddsAPaperOfTheChosenCentre()
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertOtherTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertOtherTest
            screen.cmbCC.Text = "SC01"
            screen.txtBL.Text = "LOT-OT-1"
            screen.cmbCls.Text = "11"
            screen.txtPT.Text = "Unit Test"
            screen.txtTN.Text = "3"
            screen.cmbSub.Text = "PHYSICS"
            screen.txtAut.Text = "F100"
            screen.cmdInsert.PerformClick()
            ' Success is read from the message texts, and the stored row is checked after the
            ' Using block.
            Assert.Contains("Success", dialogs.Texts)
        End Using
        ' This test deletes no earlier LOT-OT-1 rows, so several rows may come back; only the
        ' Subject of the last one returned is checked.
        Dim rows = Query(Sovereign, "select Class, Subject, Author, CentCode from Papers where Lot = 'LOT-OT-1'")
        Assert.Equal("PHYSICS", rows.Rows(rows.Rows.Count - 1)("Subject"))
    End Sub

    <Fact>
    Public Sub PaperSyncCopiesTheCentresPapersToTheWebDatabase()
        Using cn As New SqlConnection(Sovereign)
            cn.Open()
            ' The SC02 paper is written straight through its own connection, and older LOT-SY-1
            ' rows are not deleted first.
            Call New SqlCommand("insert into Papers (Lot, Class, PaperType, TESTNo, Subject, CentCode) values ('LOT-SY-1', '12', 'Phase', 2, 'CHEMISTRY', 'SC02')", cn).ExecuteNonQuery()
        End Using
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).PaperSyncToolStripMenuItem.PerformClick()
            Forms.PaperSync.cmbCC.Text = "SC02"
            Forms.PaperSync.cmdSubmit.PerformClick()
        End Using
        Dim rows = Query(TimeTable, "select Subject, LogBy from Papers where Lot = 'LOT-SY-1'")
        Assert.Equal("CHEMISTRY", rows.Rows(0)("Subject"))
        ' LogBy in the web copy carries the user who ran the sync, epadmin.
        Assert.Equal("epadmin", rows.Rows(0)("LogBy"))
    End Sub

    <Fact>
    Public Sub ExampaperInsertAddsTheNextTestOfAChosenLot()
        Execute(Sovereign, "insert into Papers (Lot, TESTNo, CentCode) values ('LOTEI1', 1, 'SC02')")
        ' before is read after the seed, so it is at least 1; with only the seeded test, before is
        ' 1 and the new paper is looked for as TESTNo 2.
        Dim before = CInt(Query(Sovereign, "select max(TESTNo) from Papers where Lot = 'LOTEI1'").Rows(0)(0))
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).ExampaperInsertToolStripMenuItem.PerformClick()
            Dim screen = Forms.ExampaperInsert
            screen.cmbCC.Text = "SC02"
            screen.cmdSubmit.PerformClick()
            ' The row is found by its first cell, made current and then clicked, so the screen
            ' reads the chosen lot before Next and Insert.
            Dim row = screen.DataGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "LOTEI1")
            screen.DataGrid1.CurrentCell = row.Cells(0)
            UserClick(screen.DataGrid1)
            screen.cmdNext.PerformClick()
            screen.cmdInsert.PerformClick()
            ' The success text is the one raised by Insert, collected by the Dialogs timer.
            Assert.Contains("Successfully Inserted. Click OK to update", dialogs.Texts)
            screen.Close()
        End Using
        Dim rows = Query(Sovereign, "select DOInsert from Papers where Lot = 'LOTEI1' and TESTNo = " & (before + 1))
        ' Today has no time part, so the stored insertion date must be exactly today's date.
        Assert.Equal(Today, CDate(rows.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub InsertPhaseTestAddsAPaperPerPhaseClassAndSubjectOfTheLotsPlan()
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-PH-1'; delete from batchlotdetailt where batchlot = 'LOT-PH-1'; insert into batchlotdetailt values ('LOT-PH-1', 'SC01', 'PPL-1')")
        ' The PPL-1 plan has four rows: Phase1 PHYSICS twice (midphasetopic '0' and null), Phase2
        ' CHEMISTRY with '0', and Mid Phase1 PHYSICS with '1'. The assert at the end expects one
        ' paper for each of Phase1 PHYSICS and Phase2 CHEMISTRY and none for the mid phase.
        Execute(PhasePlan, "delete from PhasePlan where PhasePlanLot = 'PPL-1'; insert into PhasePlan (PhasePlanLot, Phase, Class, Subject, midphasetopic) values ('PPL-1', 'Phase1', '11', 'PHYSICS', '0'), ('PPL-1', 'Phase1', '11', 'PHYSICS', null), ('PPL-1', 'Phase2', '11', 'CHEMISTRY', '0'), ('PPL-1', 'Mid Phase1', '11', 'PHYSICS', '1')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertPhaseTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertPhaseTest
            screen.cmbCC.Text = "SC01"
            screen.cmdSubmit.PerformClick()
            ' The lot's entry is both checked and selected before the click is raised on the list.
            Dim i = screen.ChkLst.Items.IndexOf("LOT-PH-1")
            screen.ChkLst.SetItemChecked(i, True)
            screen.ChkLst.SetSelected(i, True)
            UserClick(screen.ChkLst)
            screen.cmdInsert.PerformClick()
            Assert.Contains("Phase for the batchlots: LOT-PH-1 have successfully been inserted into papers.", dialogs.Texts)
            screen.Close()
        End Using
        ' concat treats nulls as empty. Each expected string has no digits, so TESTNo must be
        ' empty, and PROGRAMTYPE must carry the plan lot: Phase1 + PHYSICS + PPL-1 gives
        ' "Phase1PHYSICSPPL-1".
        Dim rows = Query(Sovereign, "select concat(PaperType, TESTNo, Subject, PROGRAMTYPE) from Papers where Lot = 'LOT-PH-1' order by TESTNo")
        Assert.Equal({"Phase1PHYSICSPPL-1", "Phase2CHEMISTRYPPL-1"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub InsertMidPhaseTestAddsThePlansMidPhaseTopics()
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-MP-1'; delete from batchlotdetailt where batchlot = 'LOT-MP-1'; insert into batchlotdetailt values ('LOT-MP-1', 'SC01', 'PPL-2')")
        ' Only the Mid Phase1 row is flagged '1', so the assert expects exactly that one paper and
        ' no Phase1 paper.
        Execute(PhasePlan, "delete from PhasePlan where PhasePlanLot = 'PPL-2'; insert into PhasePlan (PhasePlanLot, Phase, Class, Subject, midphasetopic) values ('PPL-2', 'Phase1', '12', 'BIOLOGY', '0'), ('PPL-2', 'Mid Phase1', '12', 'BIOLOGY', '1')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertMidPhaseTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertMidPhaseTest
            screen.cmbCC.Text = "SC01"
            screen.cmdSubmit.PerformClick()
            Dim i = screen.ChkLst.Items.IndexOf("LOT-MP-1")
            screen.ChkLst.SetItemChecked(i, True)
            screen.ChkLst.SetSelected(i, True)
            UserClick(screen.ChkLst)
            screen.cmdInsert.PerformClick()
            Assert.Contains("Midphase for the batchlots: LOT-MP-1 have successfully been inserted into papers.", dialogs.Texts)
            screen.Close()
        End Using
        ' Again no TESTNo shows in the result: "Mid Phase1" + "BIOLOGY".
        Dim rows = Query(Sovereign, "select concat(PaperType, TESTNo, Subject) from Papers where Lot = 'LOT-MP-1'")
        Assert.Equal({"Mid Phase1BIOLOGY"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub FilterOnSavesAnEditedPaperAndShowsAFacultysLoad()
        ' No sync copy is made, so the paper exists only in the Sovereign database.
        Dim id = AddPaper("LOTFO1")
        Using dialogs As New Dialogs
            Dim screen = FilterLot("LOTFO1", dialogs)
            ' txtID showing the seeded ID shows that the row click loaded that paper.
            Assert.Equal(CStr(id), screen.txtID.Text)
            screen.DataGrid3.Rows(0).Cells("Validator").Value = "F200"
            ' EndCurrentEdit pushes the cell edit into the bound row, so Update sees the new
            ' Validator.
            screen.BindingContext(screen.DataGrid3.DataSource).EndCurrentEdit()
            screen.cmdUpdate.PerformClick()
            Assert.Contains("Successfully Updated.", dialogs.Texts)
            ' F100 is the Author that AddPaper writes, so the faculty's load in DataGrid2 must
            ' include this paper's ID.
            screen.txtLoad.Text = "F100"
            screen.cmdSubmit.PerformClick()
            Assert.Contains(id, CType(screen.DataGrid2.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CInt(r("ID"))))
        End Using
        ' The edited Validator must be stored on the same ID in the Sovereign database.
        Assert.Equal("F200", Query(Sovereign, "select Validator from Papers where ID = " & id).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SyllabusOfAPaperTakesTheChosenTopicsFromTheConcepts()
        ' The paper is synced because the syllabus is checked in the TimeTable database under the
        ' paper's ID.
        Dim id = AddPaper("LOTSY2", synced:=True)
        ' The PPL-3 plan ties Phase1 PHYSICS class 11 to chapter Optics, code OP01. The two
        ' concepts under OP01 are L1 Lenses (OP01-1) and L2 Mirrors (OP01-2).
        Execute(PhasePlan, "delete from PhasePlan where PhasePlanLot = 'PPL-3'; delete from Concepts where ConceptCodes like 'OP01%'; insert into PhasePlan values ('PPL-3', 'Phase1', '11', 'PHYSICS', '0', 'Optics', 'OP01'); insert into Concepts values ('11', 'L1', 'PHYSICS', 'Optics', 'Lenses', 'OP01-1'), ('11', 'L2', 'PHYSICS', 'Optics', 'Mirrors', 'OP01-2')")
        Using dialogs As New Dialogs
            Dim filter = FilterLot("LOTSY2", dialogs)
            filter.cmbPPL.Text = "PPL-3"
            ' Resetting Syllabus makes the click below open a new instance.
            Forms.Syllabus = Nothing
            filter.cmdSyllabus.PerformClick()
            Dim screen = Forms.Syllabus
            ' The steps go in order: subject and phase, Proceed; then chapter "Optics-OP01"
            ' (chapter and code joined by a hyphen), Proceed; then concept Mirrors, Submit.
            screen.cmbSub.SetSelected(0, True)
            screen.cmbPh.SetSelected(0, True)
            screen.cmdProceed.PerformClick()
            screen.cmbChC.SetSelected(screen.cmbChC.Items.IndexOf("Optics-OP01"), True)
            screen.cmdProceedChap.PerformClick()
            screen.cmbCon.SetSelected(screen.cmbCon.Items.IndexOf("Mirrors"), True)
            screen.cmdSubmit.PerformClick()
            Assert.Contains("You have Successfully Created the Syllabus for the allotment ID:" & id, dialogs.Texts)
        End Using
        Dim rows = Query(TimeTable, "select concat(Class, LEVEL, CHAPTER, TOPICS, ConceptCodes) from Syllabus where AllotmentID = '" & id & "'")
        ' Only the chosen concept is stored: 11 + L2 + Optics + Mirrors + OP01-2.
        Assert.Equal({"11L2OpticsMirrorsOP01-2"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub PaperValidShowsTheValidationProformaOfThePaper()
        Dim id = AddPaper("LOTPV1", synced:=True)
        Using dialogs As New Dialogs
            FilterLot("LOTPV1", dialogs).cmdValid.PerformClick()
            ' Single throws unless the viewer holds exactly one DataGridView, and that grid's
            ' table must list this paper's ID alone.
            Dim grid = Forms.PaperValid.CrystalReportViewer1.Controls.OfType(Of DataGridView)().Single()
            Assert.Equal({id}, CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))))
            Forms.PaperValid.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RecAuthorRecordsTheAuthorsSubmissionDate()
        Dim id = AddPaper("LOTRA1")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).RecAuthorToolStripMenuItem.PerformClick()
            Dim screen = Forms.RecAuthor
            ' txtAID takes the paper's ID; Show must load the lot into txtBL before Update.
            screen.txtAID.Text = CStr(id)
            screen.cmdShow.PerformClick()
            Assert.Equal("LOTRA1", screen.txtBL.Text)
            screen.cmdUpdate.PerformClick()
            Assert.Contains("Updated.", dialogs.Texts)
            screen.Close()
        End Using
        ' Update sets ActDOS to today's date on that paper.
        Assert.Equal(Today, CDate(Query(Sovereign, "select ActDOS from Papers where ID = " & id).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RecValidatorRecordsTheValidatorsDateAndDiscrepancy()
        Dim id = AddPaper("LOTRV1")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).RecValidatorToolStripMenuItem.PerformClick()
            Dim screen = Forms.RecValidator
            screen.txtAID.Text = CStr(id)
            screen.cmdShow.PerformClick()
            ' Choosing N enables a discrepancy note, which is stored with the validator's date.
            screen.OptN.Checked = True
            screen.txtDisc.Text = "Question 4 repeats question 2"
            screen.cmdUpdate.PerformClick()
            Assert.Contains("Updated.", dialogs.Texts)
            screen.Close()
        End Using
        Dim row = Query(Sovereign, "select ActDOSV, DescripValidator from Papers where ID = " & id).Rows(0)
        Assert.Equal(Today, CDate(row(0)))
        ' Both the date and the typed note must be stored on the paper.
        Assert.Equal("Question 4 repeats question 2", row(1))
    End Sub

    <Fact>
    Public Sub AnswerSheetsSavesAnEditedBundleAndShowsAFacultysPendingBundles()
        ' One bundle of 40 copies for faculty F300 on lot LOTAS1, replacing any earlier F300 rows.
        Execute(TimeTable, "delete from CopyCollections where FID = 'F300'; insert into CopyCollections (FID, BatchCode, AllotedOn, NoofCopies) values ('F300', 'LOTAS1', '2026-01-05', 40)")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).AnswerSheetsToolStripMenuItem.PerformClick()
            Dim screen = Forms.AnswerSheets
            screen.cmbFN.SelectedItem = "FID"
            screen.lst2.SetSelected(screen.lst2.Items.IndexOf("F300"), True)
            UserClick(screen.lst2)
            screen.cmdShow.PerformClick()
            screen.DataGrid3.Rows(0).Cells("Remarks").Value = "two copies torn"
            ' Commits the Remarks edit into the bound row before Update.
            screen.BindingContext(screen.DataGrid3.DataSource).EndCurrentEdit()
            screen.cmdUpdate.PerformClick()
            Assert.Contains("Successfully Updated.", dialogs.Texts)
            screen.txtLoad.Text = "F300"
            screen.cmdSubmit.PerformClick()
            ' DataGrid2 must list exactly the one seeded bundle for F300.
            Assert.Equal(1, CType(screen.DataGrid2.DataSource, DataView).Count)
            screen.Close()
        End Using
        Assert.Equal("two copies torn", Query(TimeTable, "select Remarks from CopyCollections where FID = 'F300'").Rows(0)(0))
    End Sub
    <Fact>
    Public Sub PaperSyncLeavesAMissingDateEmpty()
        ' This paper has no allotment date, and it is the only paper under its own centre SC04.
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-SY-2'; insert into Papers (Lot, Class, PaperType, TESTNo, Subject, CentCode) values ('LOT-SY-2', '12', 'Phase', 2, 'CHEMISTRY', 'SC04')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).PaperSyncToolStripMenuItem.PerformClick()
            Forms.PaperSync.cmbCC.Text = "SC04"
            Forms.PaperSync.cmdSubmit.PerformClick()
        End Using
        ' The web copy must keep DatofAllot as NULL rather than filling in a value.
        Assert.True(IsDBNull(Query(TimeTable, "select DatofAllot from Papers where Lot = 'LOT-SY-2'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ExampaperInsertAddsTheNextTestOfALotWithAHyphen()
        ' Test 1 is seeded for a lot whose name contains hyphens, under centre SC05.
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-EI-2'; insert into Papers (Lot, TESTNo, CentCode) values ('LOT-EI-2', 1, 'SC05')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).ExampaperInsertToolStripMenuItem.PerformClick()
            Dim screen = Forms.ExampaperInsert
            screen.cmbCC.Text = "SC05"
            screen.cmdSubmit.PerformClick()
            screen.DataGrid1.CurrentCell = screen.DataGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "LOT-EI-2").Cells(0)
            UserClick(screen.DataGrid1)
            screen.cmdNext.PerformClick()
            screen.cmdInsert.PerformClick()
            screen.Close()
        End Using
        ' Exactly one row of test 2 must exist for the hyphenated lot.
        Assert.Equal(1, Query(Sovereign, "select ID from Papers where Lot = 'LOT-EI-2' and TESTNo = 2").Rows.Count)
    End Sub

    <Fact>
    Public Sub InsertPhaseTestInsertsALotOnceWhenInsertIsClickedAgain()
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-PH-2'; delete from batchlotdetailt where batchlot = 'LOT-PH-2'; insert into batchlotdetailt values ('LOT-PH-2', 'SC01', 'PPL-4')")
        Execute(PhasePlan, "delete from PhasePlan where PhasePlanLot = 'PPL-4'; insert into PhasePlan (PhasePlanLot, Phase, Class, Subject, midphasetopic) values ('PPL-4', 'Phase1', '11', 'PHYSICS', '0')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertPhaseTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertPhaseTest
            screen.cmbCC.Text = "SC01"
            screen.cmdSubmit.PerformClick()
            ' The entry is only checked, neither selected nor clicked, and then Insert is clicked
            ' twice.
            screen.ChkLst.SetItemChecked(screen.ChkLst.Items.IndexOf("LOT-PH-2"), True)
            screen.cmdInsert.PerformClick()
            screen.cmdInsert.PerformClick()
            screen.Close()
        End Using
        ' The lot must still have a single paper after the second click.
        Assert.Equal(1, Query(Sovereign, "select ID from Papers where Lot = 'LOT-PH-2'").Rows.Count)
    End Sub

    <Fact>
    Public Sub InsertMidPhaseTestInsertsNoLotUnderACentreTypedAfterTheList()
        Execute(Sovereign, "delete from Papers where Lot = 'LOT-MP-2'; delete from batchlotdetailt where batchlot = 'LOT-MP-2'; insert into batchlotdetailt values ('LOT-MP-2', 'SC01', 'PPL-5')")
        Execute(PhasePlan, "delete from PhasePlan where PhasePlanLot = 'PPL-5'; insert into PhasePlan (PhasePlanLot, Phase, Class, Subject, midphasetopic) values ('PPL-5', 'Mid Phase1', '12', 'BIOLOGY', '1')")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertMidPhaseTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertMidPhaseTest
            screen.cmbCC.Text = "SC01"
            screen.cmdSubmit.PerformClick()
            Dim i = screen.ChkLst.Items.IndexOf("LOT-MP-2")
            screen.ChkLst.SetItemChecked(i, True)
            screen.ChkLst.SetSelected(i, True)
            UserClick(screen.ChkLst)
            ' The list was filled for SC01; SC06 is typed only after the lot is picked.
            screen.cmbCC.Text = "SC06"
            screen.cmdInsert.PerformClick()
            screen.Close()
        End Using
        ' No paper of the lot may be stored under the centre typed after the list was filled.
        Assert.Equal(0, Query(Sovereign, "select ID from Papers where Lot = 'LOT-MP-2' and CentCode = 'SC06'").Rows.Count)
    End Sub

    <Fact>
    Public Sub FilterOnShowsAFacultysLoadAfterTheSyllabusIsOpened()
        Dim id = AddPaper("LOTFO2")
        Using dialogs As New Dialogs
            Dim screen = FilterLot("LOTFO2", dialogs)
            screen.cmbPPL.Text = "PPL-3"
            ' Syllabus is not reset here, and it is opened and closed before the load query runs.
            screen.cmdSyllabus.PerformClick()
            Forms.Syllabus.Close()
            screen.txtLoad.Text = "F100"
            screen.cmdSubmit.PerformClick()
            ' The faculty's load must still list the paper after the syllabus screen has closed.
            Assert.Contains(id, CType(screen.DataGrid2.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CInt(r("ID"))))
        End Using
    End Sub

    <Fact>
    Public Sub RecAuthorSendsNoNoteOnceYesIsChosenAgain()
        Dim id = AddPaper("LOTRA2")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).RecAuthorToolStripMenuItem.PerformClick()
            Dim screen = Forms.RecAuthor
            screen.txtAID.Text = CStr(id)
            screen.cmdShow.PerformClick()
            screen.OptN.Checked = True
            screen.txtDisc.Text = "late"
            ' N is chosen and a note typed, then Y is chosen again before Update.
            screen.OptY.Checked = True
            screen.cmdUpdate.PerformClick()
            screen.Close()
        End Using
        ' With Y as the final choice, DescripAuthor must stay NULL.
        Assert.True(IsDBNull(Query(Sovereign, "select DescripAuthor from Papers where ID = " & id).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RecValidatorTellsWhenNoPaperHasTheID()
        Dim id = AddPaper("LOTRV2")
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).RecValidatorToolStripMenuItem.PerformClick()
            Dim screen = Forms.RecValidator
            screen.txtAID.Text = CStr(id)
            screen.cmdShow.PerformClick()
            ' A real ID is shown first, then the box is changed to an ID that has no paper before
            ' Update.
            screen.txtAID.Text = "987654"
            screen.cmdUpdate.PerformClick()
            ' The not-found message must be the only text raised, with the typed ID appended.
            Assert.Equal({"Sorry,No data is found for your Allotment ID:987654"}, dialogs.Texts)
            screen.Close()
        End Using
    End Sub
End Class
