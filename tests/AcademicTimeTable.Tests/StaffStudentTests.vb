Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' The staff, student follow-up, feedback, meeting and import/export screens of 011, each opened
' from Mainfrm's menu after the launcher's login, on rows each test puts in; asserting on the
' databases, the FTP stand-in, the SMTP maildir or the workbook written.
Public Class StaffStudentTests
    ''' <summary>
    ''' Default form instances of the program, the objects its menu items show.
    ''' </summary>
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Uses one connection per statement. Text beginning "Select" returns ExecuteScalar's first
    ''' cell as Object, which the assertions compare directly with strings or convert with CLng. Any
    ''' other text returns the affected-row count.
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
    ''' Logs in through Login's private login2012, with Mod1's two update values set first. It then
    ''' gives Mainfrm the fixed centres "SC01,SC02", which cover both the source and the target
    ''' centre of the transfer case.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Dim login = Screens.Login
        login.txtLogin.Text = "ttadmin"
        login.txtPass.Text = "tt2012"
        Mod1.CritUpdt = "3"
        Mod1.NoncritUpdt = "7"
        GetType(Login).GetMethod("login2012", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(login, Nothing)
        Screens.Mainfrm.txtCC.Text = "SC01,SC02"
        Return Screens.Mainfrm
    End Function

    ' A click on a control that has no PerformClick (a grid row), as the mouse gives it.
    Private Shared Sub Click(ByVal c As Control)
        ' OnClick is protected, so reflection calls it to raise the control's Click handlers with
        ' EventArgs.Empty. Callers select the grid row first, so the row is already selected when
        ' those handlers run.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub StaffTransferMovesTheEmployeeInBothDatabasesAfterYes()
        ' The employee lives in two databases: StaffDetails on CN2 and StaffDetailsView on CN1.
        ' Both are seeded so the transfer can be checked in each.
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID='T960'")
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='T960'")
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre) values('T960','960','Vijay','SC01')")
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre) values('T960','960','Vijay','SC01')")
        ' answerYes:=True lets the run answer the transfer's confirmation with Yes, which the
        ' test's name ties the move to.
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().StaffTransferToolStripMenuItem.PerformClick()
                                         Dim f = Screens.StaffTransfer
                                         f.txtEC.Text = "960"
                                         f.cmdProceed.PerformClick()
                                         f.txtTCC.Text = "SC02"
                                         f.Calendar1.Value = New Date(2030, 7, 1)
                                         f.cmdTransfer.PerformClick()
                                     End Sub, answerYes:=True)
        Assert.Contains("The Employee Mr/Ms Vijay - (960) has successfully been transferred from SC01 to SC02 centre(s).", boxes)
        Assert.Equal("SC02", Run(Mod1.CN2, "Select CCentre from StaffDetails where EmpID='T960'"))
        ' The Calendar1 date becomes the employee's dojC. StartsWith allows for a time part after
        ' the date in the returned text.
        Assert.StartsWith("2030-07-01", CStr(Run(Mod1.CN2, "Select dojC from StaffDetails where EmpID='T960'")))
        Assert.Equal("SC02", Run(Mod1.CN1, "Select CCentre from StaffDetailsView where EmpID='T960'"))
        ' Removed only after the assertions pass; the deletes at the start cover a run that
        ' stopped early.
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID='T960'")
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='T960'")
    End Sub

    ' Signed with the name of the seeded login's own staff row (db/seed.sql).
    <Fact>
    Public Sub FollowUpOfAnAbsenteeIsSavedWithTheStaffName()
        ' Clears, in both databases, every row the follow-up touches before seeding one batch,
        ' class 9951 and two attendance rows: FE1 absent and FE2 present.
        Run(Mod1.CN1, "Delete from BatchDetails where BatchCode='FB1'")
        Run(Mod1.CN1, "Delete from TimeTable where BatchCode='FB1'")
        Run(Mod1.CN1, "Delete from Attendance where BatchCode='FB1'")
        Run(Mod1.CN1, "Delete from StudentData where EnrollmentNo='FE1'")
        Run(Mod1.CN1, "Delete from AbsentReason where Reason='Sick leave'")
        Run(Mod1.CN2, "Delete from StudentID where studID='FS1'")
        Run(Mod1.CN1, "Insert into BatchDetails(BatchCode,CentCode) values('FB1','SC01')")
        Run(Mod1.CN1, "Insert into TimeTable(ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,CentCode) values(9951,'FB1','09:00','10:00','2030-04-02','F1','SC01')")
        Run(Mod1.CN1, "Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates) values(9951,'FE1','A','FB1','2030-04-02'),(9951,'FE2','P','FB1','2030-04-02')")
        ' StudentData on CN1 ties enrollment FE1 to student FS1, and StudentID on CN2 holds FS1's
        ' father. The expected father's name exists only in the CN2 row.
        Run(Mod1.CN1, "Insert into StudentData(StudID,CandidateName,EnrollmentNo) values('FS1','Kiran','FE1')")
        ' Added so cmbFollowup can offer this reason.
        Run(Mod1.CN1, "Insert into AbsentReason(Reason) values('Sick leave')")
        Run(Mod1.CN2, "Insert into StudentID(studID,FatherName,FatherMobile) values('FS1','Ramesh','9000000001')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().EnrollmentWiseToolStripMenuItem2.PerformClick()
                             Dim f = Screens.FollowUpStud
                             f.cmbCC.Text = "SC01"
                             f.Calendar1.Value = New Date(2030, 4, 2)
                             f.cmdProceed.PerformClick()
                             ' Only FE1's 'A' row counts as absent, so one of the two attendance
                             ' rows is listed.
                             Assert.Equal("1", f.lblCnt.Text)
                             f.DataGrid1.Rows(0).Selected = True
                             Click(f.DataGrid1)
                             f.cmdStart.PerformClick()
                             ' Only the absentee's enrollment is offered; FE2, marked present, is
                             ' not.
                             Assert.Equal({"FE1"}, f.cmbENo.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                             f.cmbENo.SelectedIndex = 0
                             ' Setting SelectedIndex is what loads the father's name from CN2 and
                             ' FE1's single absence.
                             Assert.Equal("Ramesh", f.txtFN.Text)
                             Assert.Equal("1", f.lblCntAbsent.Text)
                             f.cmbFollowup.SelectedItem = "Sick leave"
                             f.cmdUpdate.PerformClick()
                         End Sub)
        ' The saved follow-up is the chosen reason, then " / ", then the staff name; FollowedBy
        ' holds the name alone.
        Assert.Equal("Sick leave / Timetable Administrator", Run(Mod1.CN1, "Select FollowUp from Attendance where EnrollNo='FE1'"))
        Assert.Equal("Timetable Administrator", Run(Mod1.CN1, "Select FollowedBy from Attendance where EnrollNo='FE1'"))
    End Sub
    ' An FTP folder of the stand-in, made as the server's would stand (MKD fails once it exists).
    Private Shared Sub FtpFolder(ByVal url As String)
        ' The WebException is swallowed, so the call only makes sure the folder exists. A nested
        ' path needs its parent first, which is why the two calls below run in that order.
        Try
            Dim mk = CType(Net.WebRequest.Create(url), Net.FtpWebRequest)
            mk.Method = Net.WebRequestMethods.Ftp.MakeDirectory
            mk.GetResponse().Close()
        Catch ex As Net.WebException
        End Try
    End Sub

    <Fact>
    Public Sub StaffCircularWithAFileIsUploadedAndSaved()
        Run(Mod1.CN1, "Delete from StaffCircular where cencode='SC02'")
        ' Written to the current directory; GetFullPath below turns the relative name into the
        ' full path the screen is given.
        IO.File.WriteAllText("staffc8.pdf", "%PDF-1.4 staff circular")
        FtpFolder(Academic_TimeTable.My.Settings.StaffFtpServer & "/StaffDomain")
        FtpFolder(Academic_TimeTable.My.Settings.StaffFtpServer & "/StaffDomain/Circular")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().CircularToolStripMenuItem.PerformClick()
                                         Dim f = Screens.StaffCircular
                                         f.optY.PerformClick()
                                         f.txtFile.Text = IO.Path.GetFullPath("staffc8.pdf")
                                         f.cmdProceed.PerformClick()
                                         f.txtCC.Text = "SC02"
                                         f.cmbTW.SelectedItem = "FACULTY"
                                         f.txtEID.Text = "F1"
                                         f.cmbSubject.Text = "Meeting"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Circular has successfully been sent to the staff domain.", boxes)
        ' Expects the subject saved as the chosen "Meeting" followed by " - NOTICE", and the path
        ' ending in the uploaded file's name. A missing row gives Nothing, and the EndsWith then
        ' fails.
        Dim path = CStr(Run(Mod1.CN1, "Select filepath from StaffCircular where cencode='SC02' and FID='F1' and Subject='Meeting - NOTICE'"))
        Assert.EndsWith("/staffc8.pdf", path)
        Using w As New Net.WebClient()
            ' Downloading the stored path shows that the file's bytes reached the FTP folder, not
            ' just the database row.
            Assert.Equal("%PDF-1.4 staff circular", w.DownloadString(path))
        End Using
    End Sub

    <Fact>
    Public Sub InAndOutImportCopiesTheSheetIntoIAO1()
        Run(Mod1.CN1, "Delete from IAO1 where EnNo='IO970'")
        Dim sheet As New OfficeStandIn.SheetData("sheet1")
        ' The first row names the columns. The two punches that follow, In at 09:05 and Out at
        ' 17:30, carry typed date-times and dates along with text times.
        sheet.Rows.Add({"SNo", "TMNo", "EnNo", "Name", "GMNo", "Mode", "DateTime", "Dates", "Times"})
        sheet.Rows.Add({1, 1, "IO970", "Vijay", 1, "In", New Date(2030, 7, 2, 9, 5, 0), New Date(2030, 7, 2), "09:05"})
        sheet.Rows.Add({2, 1, "IO970", "Vijay", 1, "Out", New Date(2030, 7, 2, 17, 30, 0), New Date(2030, 7, 2), "17:30"})
        OfficeStandIn.SheetFile.Write("punches970.xls", {sheet})
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().InAndOutImportToolStripMenuItem.PerformClick()
                                         Dim f = Screens.ImportStaffInAndOut
                                         ' The folder in the typed path differs from where the
                                         ' sheet was written; only the file name matches.
                                         f.txtFileName.Text = "C:\Punches\punches970.xls"
                                         f.cmdSubmit.PerformClick()
                                     End Sub)
        Assert.Contains("You have successfully Imported. Thank You.", boxes)
        ' Both punches land in IAO1 under the same date, and the Out row keeps its text time.
        Assert.Equal(2L, CLng(Run(Mod1.CN1, "Select count(*) from IAO1 where EnNo='IO970' and Dates='2030-07-02'")))
        Assert.Equal("17:30", Run(Mod1.CN1, "Select Times from IAO1 where EnNo='IO970' and Mode='Out'"))
    End Sub

    ' The export ends the program (End) once its last message is closed: the test stops there.
    <Fact>
    Public Sub StaffShiftTimingExportWritesTheMonthsShiftsBeforeTheProgramEnds()
        Run(Mod1.CN1, "Delete from TimeTable where FacultyID='F980'")
        ' F980 has 09:00–10:00 and 14:00–15:30 on one September day, plus 09:00–10:00 in October.
        ' For the September range, the expected single row starts at 09:00 (the first start) and
        ' ends at 15:30 (the last end). The October class falls outside the range.
        Run(Mod1.CN1, "Insert into TimeTable(BatchCode,TimeStart,TimeEnd,Dates,FacultyID,CentCode) values" &
            "('SB1','09:00','10:00','2030-09-03','F980','SC01'),('SB1','14:00','15:30','2030-09-03','F980','SC01'),('SB1','09:00','10:00','2030-10-01','F980','SC01')")
        Dim file = Academic_TimeTable.My.Settings.StaffIOFile
        ' Deleted first so the read below can only see this run's workbook; File.Delete does
        ' nothing when the file is absent.
        IO.File.Delete(file)
        ' stopAt ends the run at the ready message, before the program's End can stop the test
        ' process.
        LoginTests.RunUi(Sub()
                             OpenMainfrm().StaffShiftTimingMechanismToolStripMenuItem.PerformClick()
                             Dim f = Screens.StaffShiftTime
                             f.Calendar1.Value = New Date(2030, 9, 1)
                             f.Calendar2.Value = New Date(2030, 9, 30)
                             f.cmdSubmit.PerformClick()
                         End Sub, stopAt:="Your Excel file is ready to view")
        ' Column 0 holds the staff id, and columns 4 and 5 hold the day's start and end. Single
        ' fails if the two September classes produced separate rows.
        Dim rows = OfficeStandIn.SheetFile.Read(file)(0).Rows.Where(Function(r) Convert.ToString(r(0)) = "F980").ToList()
        Assert.Single(rows)
        Assert.Equal({"09:00", "15:30"}, {Convert.ToString(rows(0)(4)), Convert.ToString(rows(0)(5))})
    End Sub
    ' The folder of the services (services.sh: .services beside it, or SERVICES_DATA).
    Private Shared Function ServicesData() As String
        ' SERVICES_DATA wins when it is set and non-empty. Otherwise the loop climbs from the test
        ' binaries to the first folder that holds services.sh. If none is found, d becomes Nothing
        ' past the root and the loop throws NullReferenceException.
        If Environment.GetEnvironmentVariable("SERVICES_DATA") <> "" Then Return Environment.GetEnvironmentVariable("SERVICES_DATA")
        Dim d = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(d.FullName, "services.sh"))
            d = d.Parent
        End While
        Return IO.Path.Combine(d.FullName, ".services")
    End Function

    Private Shared Sub Registrations()
        ' Old rows of this day go first, so repeated runs don't add up. Two registrations for the
        ' same meeting follow: the first confirmed with 2 seats, the second unconfirmed with 3.
        Run(Mod1.CN3, "Delete from webconference where dateconf='2030-11-05'")
        Run(Mod1.CN3, "Insert into webconference(nameofstudent,class,nameofschool,schooladdress,fathername,mailingadd1,city,pin,state1,mobile,contactno,email,dateconf,TimeConf,TypeConf,Seats,confirm) values" &
            "('Anu','10','GHS','Main Rd','Ravi','1 Main Rd','Pune','411001','MH','91','20','anu@parents.test','2030-11-05','10:00','PTM',2,'Yes')," &
            "('Babu','9','GHS','Main Rd','Mohan','2 Main Rd','Pune','411001','MH','92','21','babu@parents.test','2030-11-05','10:00','PTM',3,'No')")
    End Sub

    <Fact>
    Public Sub ViewRegistrationsCountsConfirmedSeatsAndExportsThem()
        Registrations()
        Dim file = Academic_TimeTable.My.Settings.WebConferenceFile
        IO.File.Delete(file)
        LoginTests.RunUi(Sub()
                             OpenMainfrm().ViewRegistrationsToolStripMenuItem1.PerformClick()
                             Dim f = Screens.MeetingRegView
                             f.cmbMD.Text = "05-Nov-2030"
                             f.cmdConfirmed.PerformClick()
                             ' Only the confirmed registration counts: one registration and 2
                             ' seats, with the unconfirmed 3 seats left out.
                             Assert.Equal("1", f.lblCnt.Text)
                             Assert.Equal("2", f.lblSeatCnt.Text)
                             f.cmdExport.PerformClick()
                         End Sub)
        Dim rows = OfficeStandIn.SheetFile.Read(file)(0).Rows
        ' Two rows: the column-name header, then the confirmed student's row only.
        Assert.Equal(2, rows.Count)
        Assert.Equal({"nameofstudent", "Anu"}, {Convert.ToString(rows(0)(0)), Convert.ToString(rows(1)(0))})
    End Sub

    <Fact>
    Public Sub MeetingFollowUpConfirmsARegistrationAndPreparesTheReply()
        Registrations()
        Run(Mod1.CN1, "Delete from WebConTT where SchedDat='2030-11-05'")
        ' A timetable entry on the same day, so cmbMD can list it.
        Run(Mod1.CN1, "Insert into WebConTT(SchedDat,TS,Class,MeetType) values('2030-11-05','10:00','10','PTM')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().FollowUpToolStripMenuItem1.PerformClick()
                                         Dim f = Screens.MeetingFollowup
                                         Assert.Contains("05-Nov-2030", f.cmbMD.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                                         f.cmbMD.Text = "05-Nov-2030"
                                         f.cmdSubmit.PerformClick()
                                         Assert.Equal("2", f.txtMoveCnt.Text)
                                         ' The expected record is the second, unconfirmed
                                         ' registration, which the checkbox and remark then
                                         ' confirm.
                                         Assert.Equal("Babu", f.txtName.Text)
                                         f.chkYes.Checked = True
                                         f.txtRem.Text = "Called back"
                                         f.cmdConfirm.PerformClick()
                                         f.cmdReply.PerformClick()
                                     End Sub)
        Assert.Contains(boxes, Function(b) b.EndsWith(" has been Confirmed."))
        ' Only the row now confirmed carries the remark, so the query fails if confirm stayed No.
        Assert.Equal("Called back", Run(Mod1.CN3, "Select Remarks from webconference where nameofstudent='Babu' and confirm='Yes'"))
    End Sub

    ''' <summary>
    ''' Resets SC02's feedback and FBE1's thread, then stores one feedback whose ToNationalAO is the
    ''' given text spliced into the SQL. Callers pass "0" for the centre screen and "1" for the
    ''' national office screen.
    ''' </summary>
    Private Shared Sub Feedback(ByVal toNationalAO As String)
        Run(Mod1.CN1, "Delete from SFeedBack where centcode='SC02'")
        Run(Mod1.CN1, "Delete from fbthread where eno='FBE1'")
        Run(Mod1.CN1, "Insert into SFeedBack(eno,sname,batchcode,centcode,subject,dates,email,fbmsg,ToNationalAO) values" &
            "('FBE1','Kavya','RB1','SC02','Classes','2030-03-04 10:15:00','kavya@students.test','More tests please','" & toNationalAO & "')")
    End Sub

    <Fact>
    Public Sub StudentFeedbackActionIsSavedAndTheReplyMailed()
        ' The maildir's new folder is listed before the run. The one extra file afterwards is the
        ' sent reply, and Single fails if none or several appear.
        Dim box = IO.Path.Combine(ServicesData(), "mail", "new")
        Dim before = IO.Directory.GetFiles(box)
        LoginTests.RunUi(Sub()
                             Feedback("0")
                             OpenMainfrm().ToCentreToolStripMenuItem.PerformClick()
                             Dim f = Screens.StudentFeedBack
                             f.cmbCC.Text = "SC02"
                             f.cmdProceed.PerformClick()
                             Assert.Equal("Kavya", f.txtName.Text)
                             f.txtActMsg.Text = "Extra tests from May"
                             f.cmdSub.PerformClick()
                             f.cmdMail.PerformClick()
                             Dim m = Screens.StudentFBMail
                             m.txtRepMsg.Focus()
                             m.txtRepMsg.Text = "Tests start on 5 May."
                             m.cmdMail.PerformClick()
                         End Sub)
        Assert.Equal("Extra tests from May", Run(Mod1.CN1, "Select actionMsg from SFeedBack where eno='FBE1'"))
        Assert.Equal("Tests start on 5 May.", Run(Mod1.CN1, "Select ThreadMessage from fbthread where eno='FBE1' and ThreadFrom='F'"))
        ' Compared by date only, so a time part in thread_date does not matter.
        Assert.Equal(Date.Today, CDate(Run(Mod1.CN1, "Select thread_date from fbthread where eno='FBE1' and ThreadFrom='F'")).Date)
        Dim sent = IO.File.ReadAllText(IO.Directory.GetFiles(box).Except(before).Single())
        Assert.Contains("To: kavya@students.test", sent)
        Assert.Contains("Tests start on 5 May.", sent)
        ' The expected signature uses HTML non-breaking spaces between the staff name and the role
        ' in brackets.
        Assert.Contains("Timetable Administrator&nbsp;&nbsp;  (Academic Coordinator)", sent)
    End Sub

    <Fact>
    Public Sub FeedbackToTheNationalOfficeRecordsTheAction()
        LoginTests.RunUi(Sub()
                             Feedback("1")
                             OpenMainfrm().ToNationalAOToolStripMenuItem.PerformClick()
                             Dim f = Screens.StudentFBNAO
                             f.cmbCC.Text = "SC02"
                             f.cmdProceed.PerformClick()
                             ' The seeded message, flagged "1", is the one this screen is expected
                             ' to load for SC02.
                             Assert.Equal("More tests please", f.txtFBMSG.Text)
                             f.txtActMsg.Text = "Referred to the academic head"
                             f.cmdSub.PerformClick()
                         End Sub)
        Assert.Equal("Referred to the academic head", Run(Mod1.CN1, "Select actionMsg from SFeedBack where eno='FBE1'"))
    End Sub

    <Fact>
    Public Sub ECampaignMatchesTheCallBacksToStudentsAndExports()
        Run(Mod1.CN1, "Delete from ECampaignCallBack where EMailID like '%@campaign.test'")
        ' Both call-backs fall on the searched day. The first address matches EC1's MotherMail and
        ' the second matches no student, so the grid should show one row.
        Run(Mod1.CN1, "Insert into ECampaignCallBack(EMailID,AccessTime,CallBackMsg) values('mom@campaign.test','2030-12-01 10:00','Crash course'),('x@campaign.test','2030-12-01 23:00','Crash course')")
        Run(Mod1.CN2, "Delete from StudentID where studID='EC1'")
        Run(Mod1.CN2, "Insert into StudentID(studID,CandidateName,FatherName,MotherMail,MotherMobile) values('EC1','Nila','Raman','mom@campaign.test','93')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().DownloadToolStripMenuItem.PerformClick()
                                         Dim f = Screens.eCampaign
                                         f.Calendar1.Value = New Date(2030, 12, 1)
                                         f.Calendar2.Value = New Date(2030, 12, 1)
                                         f.cmdSubject.PerformClick()
                                         ' IndexOf returns -1 if cmdSubject did not list the
                                         ' subject, and SetItemChecked then throws.
                                         f.EMailSubjects.SetItemChecked(f.EMailSubjects.Items.IndexOf("Crash course"), True)
                                         f.cmdSubmit.PerformClick()
                                         Assert.Equal(1, f.DG1.RowCount)
                                         f.cmdExport.PerformClick()
                                     End Sub)
        ' An empty list means neither the search nor the export showed any message.
        Assert.Empty(boxes)
        ' The export stored the match with the student's name and the mother's mobile from CN2.
        Assert.Equal("Nila", Run(Mod1.CN1, "Select SName from ECampaignStudentDetails where EMailID='mom@campaign.test' and MMob='93'"))
    End Sub

    ' Into PerformanceIntRep/, the FTP folder services.sh makes.
    <Fact>
    Public Sub PerformanceInterviewImportSavesTheSheetAndUploadsTheFolder()
        Dim sheet As New OfficeStandIn.SheetData("sheet1")
        sheet.Rows.Add({"Enrollment/Subject/Description", "ImgFileName"})
        ' The first cell packs enrollment, subject and description separated by slashes; the
        ' second names the picture in the chosen folder.
        sheet.Rows.Add({"PE1/Physics/Good grasp", "pe1.jpg"})
        OfficeStandIn.SheetFile.Write("pir991.xls", {sheet})
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "pir991")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "pe1.jpg"), "jpeg of PE1")
        ' Restored in Finally, so relative paths in later tests resolve as before even if the
        ' folder steps changed the current directory.
        Dim cwd = Environment.CurrentDirectory
        Dim n As String = Nothing
        Try
            LoginTests.RunUi(Sub()
                                 OpenMainfrm().ImportToolStripMenuItem1.PerformClick()
                                 Dim f = Screens.UploadPerformanceInterviewRep
                                 f.txtFileName.Text = "D:\Reports\pir991.xls"
                                 f.cmdImport.PerformClick()
                                 ' The folder number the import shows, used afterwards to find the
                                 ' saved rows and the uploaded picture.
                                 n = f.txtBN.Text
                                 ' The user picks the folder of the pictures and presses OK.
                                 f.FolderBrowserDialog1.SelectedPath = folder
                                 ' The dialog's private okButton, read by reflection. If no field
                                 ' has that name this gives Nothing, and the timer's check would
                                 ' then throw.
                                 Dim ok = CType(GetType(FolderBrowserDialog).GetField("okButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.FolderBrowserDialog1), Button)
                                 ' The dialog is modal, and cmdImportFolder doesn't return until
                                 ' it closes. A timer started beforehand therefore polls every 100
                                 ' ms on the UI loop and presses OK once the button is visible,
                                 ' stopping itself first so it clicks only once.
                                 Dim answer As New Timer With {.Interval = 100}
                                 AddHandler answer.Tick, Sub()
                                                             If ok.Visible Then
                                                                 answer.Stop()
                                                                 ok.PerformClick()
                                                             End If
                                                         End Sub
                                 answer.Start()
                                 f.cmdImportFolder.PerformClick()
                             End Sub)
        Finally
            Environment.CurrentDirectory = cwd
        End Try
        ' Folder is compared as a number, and Descriptions should hold the third slash-separated
        ' part of the sheet's first cell.
        Assert.Equal("Good grasp", Run(Mod1.CN1, "Select Descriptions from PerformIntRepT where Enrollment='PE1' and Folder=" & CInt(n)))
        Using w As New Net.WebClient()
            ' The picture is expected under PerformanceIntRep, in the folder named by the same
            ' number.
            Assert.Equal("jpeg of PE1", w.DownloadString(Academic_TimeTable.My.Settings.StaffFtpServer & "/PerformanceIntRep/" & n & "/pe1.jpg"))
        End Using
    End Sub
End Class
