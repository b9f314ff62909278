Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Xunit

' Form1's menu as a user meets it: a screen that refuses the user leaves Form1 running,
' each report item shows its own report, and the database objects the screens read.
Public Class Form1ScreenTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    Private Shared Function Items(ByVal list As IEnumerable) As List(Of String)
        Return list.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
    End Function

    ' Batch Association opens on the user's BAX right; without it the screen closes itself in its
    ' Load, and Form1 stays.
    <Fact>
    Public Sub RefusedScreenLeavesForm1Running()
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim main = MSSQL.My.MyProject.Forms.Form1
                                         main.mnuEnrollmentBatchAssociation.PerformClick()
                                         Assert.True(MSSQL.My.MyProject.Forms.batchassociate3.lstudy.Items.Count > 0)
                                         MSSQL.My.MyProject.Forms.batchassociate3.Close()
                                         Sql("update Security set Rights='BAY' where userid='13983' and Rights='BAX'")
                                         Try
                                             main.mnuEnrollmentBatchAssociation.PerformClick()
                                         Finally
                                             Sql("update Security set Rights='BAX' where userid='13983' and Rights='BAY'")
                                         End Try
                                         Assert.True(main.Visible)
                                         Assert.False(main.IsDisposed)
                                     End Sub)
        Assert.Equal({"Sorry you are not Authorised to Access Student Controls."}, boxes.ToArray())
    End Sub

    ' Reports chosen one after another: each sets the report screen up for its own entry.
    <Fact>
    Public Sub EachReportItemShowsItsReport()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuReportsSelectedNotJoined.PerformClick()
                             Assert.True(MSSQL.My.MyProject.Forms.CrReports.grptparameters.Visible)
                             main.mnuReportsFeeCollection.PerformClick()
                             Assert.True(MSSQL.My.MyProject.Forms.CrReports.Visible)
                             Assert.False(MSSQL.My.MyProject.Forms.CrReports.grptparameters.Visible)
                         End Sub)
    End Sub

    ' Insert Message shows the SMS credits of the installation's centre (smscredits).
    <Fact>
    Public Sub InsertMessageShowsTheCentresSmsCredits()
        Sql("delete from smscredits where centrecode='11'")
        Sql("insert into smscredits (centrecode, credits, creditby, remark) values ('11', 10, 'T', 'given'), ('11', -3, 'T', 'sent')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesInsertMessage.PerformClick()
                             Assert.Equal("7", MSSQL.My.MyProject.Forms.sendsched.tcr.Text)
                         End Sub)
    End Sub

    ' Test Result Export lists the results of the date with the status chosen (sp_getresultdata).
    <Fact>
    Public Sub TestResultExportListsTheSelectedOfTheDate()
        Dim day As New Date(2019, 3, 17)
        Sql("delete from registration where regno like '25R%'")
        Sql("delete from testresults where regno like '25R%'")
        Sql("insert into registration (regno, testdate) values ('25R0001', @p0), ('25R0002', @p0)", day)
        Sql("insert into testresults (regno, candidatename, status) values ('25R0001', 'KIRAN', 'SEL'), ('25R0002', 'MOHAN', 'NS')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultTestResultExport.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Testexport
                             s.DateTimePicker1.Value = day : s.DateTimePicker2.Value = day : s.DateTimePicker3.Value = day
                             s.rbsel.Checked = True
                             s.Button1.PerformClick()
                             Dim rows = CType(s.dgschol1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("KIRAN", rows(0)("candidatename"))
                         End Sub)
    End Sub

    ' Selected Not Joined's Proceed lists the registration centres of the user's XED right
    ' (f_xedcontrol) and the columns of snjq as the fields to export; its Aid form those of the AID
    ' right (f_aidcontrol) and of snjq1.
    <Fact>
    Public Sub SelectedNotJoinedListsTheCentresAndFieldsOfTheUsersRights()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuAdmissionTestResultSelectedNotJoined.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.snjexport
                             s.lregcentre.Items.Clear()
                             s.Button1.PerformClick()
                             Assert.Contains("11 DEL", Items(s.lregcentre.Items))
                             Assert.Contains("regnos", Items(s.fieldlist.Items))
                             main.mnuAdmissionTestResultSelectedNotJoinedAid.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.sNJexportR
                             r.lregcentre.Items.Clear()
                             r.Button1.PerformClick()
                             Assert.Contains("11 DEL", Items(r.lregcentre.Items))
                             Assert.Contains("status", Items(r.fieldlist.Items))
                         End Sub)
    End Sub

    ' Faculty Performance Analysis lists the study centres (ES_getcentres); a centre and a subject
    ' chosen list the centre's faculty of that subject (ET_getfac), as the second list loses the focus.
    <Fact>
    Public Sub FacultyPerformanceListsTheFacultyOfTheCentreAndSubject()
        Sql("delete from studycentres where studycentrecode='25'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('25', 'T25')")
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=TimeTable;User ID=sa;Password=sa")
            cn.Open()
            Call New SqlCommand("delete from batchfaculty where centrecode='25'; " &
                                "insert into batchfaculty (centrecode, batchcode, staffid, staffname, subject) values " &
                                "('25', 'B25', 'F2501', 'ANIL', 'Physics'), ('25', 'B25', 'F2502', 'RAM', 'Chemistry')", cn).ExecuteNonQuery()
        End Using
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsFacultyPerformanceAnalysis.PerformClick()
                             Dim f = MSSQL.My.MyProject.Forms.facperformance
                             Assert.Contains("25 T25", Items(f.cmbc.Items))
                             f.cmbc.SelectedItem = "25 T25"
                             f.cmbd.SelectedItem = "Physics"
                             ' The subject list loses the focus (focus does not follow clicks under Xvfb).
                             GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.cmbd, {EventArgs.Empty})
                             Assert.Equal({"F2501"}, Items(f.clfac.Items).ToArray())
                         End Sub)
    End Sub

    ' Reports > Cash Flow opens its report screen with the financial years (fycombo) and the study
    ' centres to choose from.
    <Fact>
    Public Sub CashFlowShowsItsFinancialYearsAndCentres()
        Sql("delete from fycombo where financialyear='2025-26'")
        Sql("insert into fycombo (financialyear) values ('2025-26')")
        Sql("delete from studycentres where studycentrecode='25'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('25', 'T25')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsCashFlow.PerformClick()
                             Dim c = MSSQL.My.MyProject.Forms.CrReports
                             Assert.True(c.Visible)
                             Assert.True(c.GroupBox2.Visible)
                             Assert.Contains("2025-26", Items(c.cmbfy.Items))
                             Assert.Contains("T25", Items(c.cstudy.Items))
                         End Sub)
    End Sub

    ' Search Registration: the number typed and Enter search the user's centres; First shows the
    ' registration found.
    <Fact>
    Public Sub SearchRegistrationRunsOnEnterAndShowsTheRegistration()
        Sql("delete from registration where regno='25S0000001'")
        Sql("insert into registration (regno, testcentre, candidatename) values ('25S0000001', '101', 'SEARCH KIRAN')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchRegistration.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Search
                             s.tnum.Text = "25S0000001"
                             ' The user is in the box and presses Enter (focus does not follow clicks under Xvfb).
                             s.ActiveControl = s.tnum
                             Dim enter = Message.Create(s.tnum.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
                             s.tnum.PreProcessMessage(enter)
                             Assert.Equal("1 Record(s) Found", s.Label4.Text)
                             s.Button3.PerformClick()
                             Assert.Equal("25S0000001", s.t9.Text)
                             Assert.Equal("SEARCH KIRAN", s.t0.Text)
                         End Sub)
    End Sub

    ' Registration Screen's Continue Entry closes the screen (its pages taken down, each entered
    ' under Mono on the way) and Form1 opens the next screen.
    <Fact>
    Public Sub RegistrationScreenClosesAndForm1GoesOn()
        Dim errors As New List(Of String)
        Dim boxes = LoginTests.RunUi(Sub()
                                         ' An error in a screen's event (Mono reports it and goes on).
                                         AddHandler Application.ThreadException, Sub(o, e) errors.Add(e.Exception.Message)
                                         LoginTests.Login("13983", "reg2010")
                                         Dim main = MSSQL.My.MyProject.Forms.Form1
                                         main.mnuRegistrationRegistrationScreen.PerformClick()
                                         Dim q = MSSQL.My.MyProject.Forms.Quick
                                         q.TabControl1.SelectedTab = q.TabPage5
                                         q.Button18.PerformClick()
                                         Assert.True(q.IsDisposed)
                                         main.mnuReportsCashFlow.PerformClick()
                                         Assert.True(MSSQL.My.MyProject.Forms.CrReports.Visible)
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Empty(errors)
    End Sub

    ' Registration Screen's Details of Parent lists the occupations for the father and the mother.
    <Fact>
    Public Sub RegistrationScreenListsTheParentsOccupations()
        Sql("delete from occupations where occupation='Architect 25'")
        Sql("insert into occupations (occupation) values ('Architect 25')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.Quick
                             q.TabControl1.SelectedTab = q.TabPage7
                             Assert.Contains("Architect 25", Items(q.cmbFoccu.Items))
                             Assert.Contains("Architect 25", Items(q.cmbMoccu.Items))
                         End Sub)
    End Sub

    ' Where the PDF printer writes its prints: the Out folder of cups-pdf's own settings.
    Private Shared Function PrintFolder() As String
        For Each l As String In File.ReadAllLines("/etc/cups/cups-pdf.conf")
            If l.StartsWith("Out ") Then Return l.Substring(4).Trim()
        Next
        Return Nothing
    End Function

    ' Registration Screen's Print (Quick): the registration number asked, the print dialog's Print,
    ' and the stored ticket stamped DUPLICATE reaches the printer (cups-pdf: a PDF).
    <Fact>
    Public Sub QuickPrintReprintsTheStoredTicketAsDuplicate()
        Const Regno = "25Q0000001"
        ' The ticket images lie where the program looks for them: App_Path() and the number.
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Using b As New Drawing.Bitmap(400, 1000)
            b.Save(dir & Regno & ".jpg", Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        File.Delete(dir & Regno & "D.jpg")
        Dim folder = PrintFolder()
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Length, 0)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                                         ' The user types the number into the input box and presses OK, then Print in the print dialog.
                                         Dim asked = False
                                         Dim timer As New Timer With {.Interval = 200}
                                         AddHandler timer.Tick, Sub()
                                                                    For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                                        If d.Modal AndAlso d.GetType().Name <> "MessageBoxForm" Then
                                                                            Dim box = AllControls(d).OfType(Of TextBox).FirstOrDefault()
                                                                            If Not asked AndAlso box IsNot Nothing Then box.Text = Regno
                                                                            asked = True
                                                                            If d.AcceptButton IsNot Nothing Then d.AcceptButton.PerformClick() Else d.DialogResult = DialogResult.OK
                                                                        End If
                                                                    Next
                                                                End Sub
                                         timer.Start()
                                         Dim q = MSSQL.My.MyProject.Forms.Quick
                                         q.TabControl1.SelectedTab = q.TabPage5
                                         q.Button4.PerformClick()
                                         timer.Stop()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.True(File.Exists(dir & Regno & "D.jpg"))
        Dim waited = 0
        While (Not Directory.Exists(folder) OrElse Directory.GetFiles(folder, "*.pdf").Length = before) AndAlso waited < 30000
            Threading.Thread.Sleep(500) : waited += 500
        End While
        Assert.True(Directory.GetFiles(folder, "*.pdf").Length > before, "no new PDF in " & folder)
    End Sub

    ' eApps: the hall ticket previewed (Zoom) and then printed (Print) reaches the printer (cups-pdf)
    ' and not the preview again.
    <Fact>
    Public Sub EAppsTicketPrintedAfterItsPreviewLandsAsAPdf()
        Sql("update eapps set centdown=1 where tregno like '0E%'")
        Sql("delete from eapps where tregno='0E2501'")
        Sql("delete from ctablemirror where regno='0E2501'")
        Sql("delete from registration where regno='2501047622512250001'")
        Sql("insert into eapps (tregno, centdown) values ('0E2501', 0)")
        Sql("insert into ctablemirror (regno, candidatename, dateofbirth, candidatemobile, preference1, testcentre, studycentre, testdate, amount, mode, applicationno) " &
            "values ('0E2501', 'Asha Rao', '2010-04-05', '9876502501', '7602', '762', '11', @p0, 450, 'CASH', 'F25')", Today.AddDays(10))
        Dim folder = PrintFolder()
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Length, 0)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEapps.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.editregnew
                                         f.mydate = Today.AddDays(10)
                                         f.txtRENO.Text = "2501047622512250001"
                                         f.TabControl1.SelectedTab = f.TabPage3
                                         f.Button5.PerformClick()
                                         ' The user looks at the preview.
                                         Application.DoEvents()
                                         Dim timer As New Timer With {.Interval = 200}
                                         AddHandler timer.Tick, Sub()
                                                                    For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                                        If d.Modal AndAlso d.GetType().Name <> "MessageBoxForm" Then
                                                                            If d.AcceptButton IsNot Nothing Then d.AcceptButton.PerformClick() Else d.DialogResult = DialogResult.OK
                                                                        End If
                                                                    Next
                                                                End Sub
                                         timer.Start()
                                         f.TabControl1.SelectedTab = f.TabPage5
                                         f.Button3.PerformClick()
                                         timer.Stop()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Dim waited = 0
        While (Not Directory.Exists(folder) OrElse Directory.GetFiles(folder, "*.pdf").Length = before) AndAlso waited < 30000
            Threading.Thread.Sleep(500) : waited += 500
        End While
        Assert.True(Directory.GetFiles(folder, "*.pdf").Length > before, "no new PDF in " & folder)
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function
End Class
