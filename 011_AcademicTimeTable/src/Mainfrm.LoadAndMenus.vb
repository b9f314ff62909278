Imports System.Data.SqlClient
Imports System.Data
Imports System.Threading
Partial Public Class Mainfrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Window class style 0x200 (CS_NOCLOSE) greys out the title-bar close button and the Close
    ''' entry of the system menu. CreateParams below applies it.
    ''' </summary>
    Public Const CS_NOCLOSE As Integer = 512

    ''' <summary>
    ''' End stops the whole process at once, so closing this window also ends every child screen and
    ''' the hidden login form. Nothing after this handler runs.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    ''' <summary>
    ''' Warns when the primary screen is below 1366 x 768 and returns its size as text. The warning
    ''' does not stop the load.
    ''' </summary>
    Function ScreenResolution() As String
        ' Width and height are each read once and then used both for the size check and for the
        ' returned text, so the warning and the string describe the same screen.
        Dim intWidth As Integer
        intWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Dim intHeight As Integer
        intHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        ' Either side being short triggers the warning: 1280 x 1024 warns because of the width,
        ' while 1920 x 1080 does not. Bounds covers the whole primary screen including the
        ' taskbar, and other monitors are ignored.
        If intWidth < 1366 Or intHeight < 768 Then
            ' MsgBox is modal, so Main_Load waits here until the user presses OK. The login is
            ' hidden, the centre list built and the rights read only after that. A 1280 x 720
            ' screen shows the box because 720 is below 768.
            MsgBox("This module is designed for 1366 X 768 monitor only. Some features will not be available on other monitors and you may not be able to save your work!.", MsgBoxStyle.OkOnly, "Sovereign 2012 Warning!!!!")
        End If
        ' The result has the form "1366 X 768".
        ScreenResolution = intWidth & " X " & intHeight
    End Function

    ''' <summary>
    ''' Fills txtCC with the study-centre codes this session works with.
    ''' </summary>
    Sub Centres()
        ' i stays 0 unless the "*" branch sets it, and it is read only there as the first-row
        ' marker.
        Dim i As Integer
        Dim AcCodes As String
        ' An empty txtCC stays empty and no query is run.
        If txtCC.Text <> "" Then
            ' "*" is replaced by the full list of study-centre codes. Any other non-empty value is
            ' left in txtCC as it stands.
            If txtCC.Text <> "*" Then
                AcCodes = txtCC.Text
            Else
                ' Each call builds its own connection from CN2, and the Finally below closes it.
                ' No connection is kept between calls, and none is shared with the CN1 rights
                ' query in Main_Load.
                Dim MyAcCn As New SqlConnection
                MyAcCn.ConnectionString = CN2

                Dim MyAcCmd As SqlCommand
                Dim MyAcRead As SqlDataReader
                Dim cmdtext As String

                ' DISTINCT drops repeated codes. With no ORDER BY, the list order is whatever the
                ' server returns.
                cmdtext = "select distinct studycentrecode from studycentres"
                ' The query text is fixed and takes no input, so the command needs no parameters.
                MyAcCmd = New SqlCommand(cmdtext, MyAcCn)
                ' Open and the reader have no Catch. A connection or query failure raises
                ' out of Centres into Main_Load, which calls Centres before the rights check, so
                ' that check is then skipped.
                MyAcCn.Open()

                ' The Try starts only after Open has succeeded, so the Finally always closes a
                ' connection that was opened. An error in ExecuteReader or Read still closes the
                ' connection and then carries on to the caller, since there is no Catch.
                Try
                    ' ExecuteReader with no CommandBehavior leaves the connection open when the
                    ' reader closes, so the connection has to be closed separately in the Finally.
                    MyAcRead = MyAcCmd.ExecuteReader()
                    ' i marks the first row so the list gets no leading comma. Rows A, B and C give
                    ' "A,B,C".
                    i = 1
                    ' With no rows, txtCC keeps the literal "*".
                    If MyAcRead.HasRows = True Then
                        ' Read returns False after the last row, which ends the loop. HasRows only
                        ' guards the loop and consumes no row.
                        While MyAcRead.Read
                            If i = 1 Then
                                ' The first row replaces the "*" outright, so the star is gone
                                ' once any row is read. Rows "A" and "B" leave "A" after this line
                                ' and "A,B" after the next pass.
                                txtCC.Text = MyAcRead(0)
                            Else
                                ' Later codes are appended after a comma with no space.
                                ' CentreCodes and Main's Load trim each piece anyway.
                                txtCC.Text = txtCC.Text & "," & MyAcRead(0)
                            End If
                            ' After the loop i equals the row count plus one, but only the i = 1
                            ' test reads it.
                            i = i + 1
                        End While
                    End If
                    ' On the normal path the reader is closed before the Finally closes its
                    ' connection.
                    MyAcRead.Close()
                Finally
                    ' This runs on success and on failure alike, so Centres does not leave the CN2
                    ' connection open.
                    MyAcCn.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' WinForms reads CreateParams when it creates the window handle, so the class style set here
    ''' applies from the moment the window is first created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' The base value already carries the styles that WinForms derives from the form's own
            ' properties, such as its border and control box.
            Dim p As CreateParams = MyBase.CreateParams
            ' CS_NOCLOSE is added to the base class styles, which are kept.
            p.ClassStyle = p.ClassStyle Or CS_NOCLOSE
            Return p
        End Get
    End Property

    ''' <summary>
    ''' Load runs once per instance, before the form first appears, in this order: menu and window
    ''' setup, the screen-size warning, hiding the login, Change_Resolution, the centre list and,
    ''' last, the rights query.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CmdCC As SqlCommand = New SqlCommand
        Dim myCCreader2 As SqlDataReader
        Dim MyCC As SqlConnection = New SqlConnection

        ' Hidden on every load, whatever the user's rights.
        SyncToolStripMenuItem.Visible = False


        ' Together with CS_NOCLOSE, the control box shows a working minimize button and a disabled
        ' close button, so the Exit menu item is the usual way out. Maximize is turned off.
        Me.ControlBox = True
        Me.MinimizeBox = True
        Me.MaximizeBox = False
        ' The returned size string is discarded. The call is made only for the warning it may
        ' show.
        ScreenResolution()
        ' The login form is hidden rather than closed, so it stays alive behind this window until
        ' the process ends.
        Academic_TimeTable.Login.Visible = False

        Me.Focus()


        Change_Resolution(Me, True)
        ' Centres reads txtCC as it stood before this form loaded, so the caller must fill it
        ' before the first Show. Load runs only once per instance.
        Centres()

        '=========================Rights========================
        MyCC = New SqlConnection(CN1)
        ' Rights come from the CN1 database, while the centre codes come from CN2. The user id
        ' goes in as a parameter. The item is enabled when at least one Security row pairs this
        ' user with Rights 'TSE'.
        CmdCC = New SqlCommand("Select * from Security Where UserId=@UserId and Rights='TSE'", MyCC)
        ' txtLogby must hold the logged-in user id before Load runs.
        CmdCC.Parameters.AddWithValue("@UserId", txtLogby.Text)
        ' The SQL runs as plain text. @UserId is filled from the parameter added above rather than
        ' spliced into the string.
        CmdCC.CommandType = CommandType.Text
        ' Any failure in opening or reading is swallowed, and the item keeps the Enabled state it
        ' already had.
        Try
            ' Open sits inside the Try, so an unreachable CN1 server is caught like any query
            ' error and the form still finishes loading.
            MyCC.Open()
            ' Only the existence of rows is used. HasRows is read without calling Read, and none
            ' of the columns that Select * returns is ever read.
            myCCreader2 = CmdCC.ExecuteReader()
            If myCCreader2.HasRows = True Then
                ' HasRows is true for one matching row or many, so duplicate Security rows give
                ' the same result.
                StaffShiftTimingMechanismToolStripMenuItem.Enabled = True
            Else
                ' This branch is also taken when txtLogby is empty. The empty string is bound as
                ' the user id, so the item is disabled unless some Security row has an empty
                ' UserId with Rights 'TSE'.
                StaffShiftTimingMechanismToolStripMenuItem.Enabled = False
            End If
            myCCreader2.Close()
        Catch ex As Exception

        Finally
            ' This closes the CN1 connection whether the query succeeded or ended in the empty
            ' Catch.
            MyCC.Close()
        End Try


    End Sub

    ''' <summary>
    ''' TimetableEntry is the form's default instance. Show creates it on first use and reuses it
    ''' while it is open; once the user closes it, the next reference creates a new one and its Load
    ''' runs again.
    ''' </summary>
    Private Sub TimeTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TimetableEntry.Show()
    End Sub
    ''' <summary>
    ''' Same immediate End as closing the form, so all open screens end with it.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        End

    End Sub

    Private Sub LeaveApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LeaveApplication.Show()
    End Sub

    Private Sub PhaseEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PhaseEntryForm.Show()
    End Sub

    Private Sub PhasePlanEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PhasePlanEntryForm.Show()
    End Sub

    Private Sub AttendanceEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every screen in this file opens modeless with Show, so the main menu stays usable and
        ' several screens can be open at the same time.
        Attendance_Entry.Show()
    End Sub

    Private Sub ClassRearrangedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClassRearranged.Show()
    End Sub

    Private Sub ClassStartLateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClassStartLate.Show()
    End Sub

    Private Sub CentrewiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupCentrewise.Show()
    End Sub

    Private Sub OneByOneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Followup.Show()
    End Sub

    Private Sub EnrollmentwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowUpStud.Show()
    End Sub


    Private Sub GeneralFollowupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupGeneral.Show()
    End Sub


    ''' <summary>
    ''' TimeTablePublish and TimeTableStop are separate forms, each also reached from a second item
    ''' further down.
    ''' </summary>
    Private Sub PublishTimetableOnTheWbToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TimeTablePublish.Show()
    End Sub
    Private Sub StopTimetableOnTheWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TimeTableStop.Show()
    End Sub

    Private Sub EntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchDetailsEntry.Show()
    End Sub

    Private Sub ViewEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchDetailsViewEdit.Show()
    End Sub

    ''' <summary>
    ''' StaffLeaveEntry, StaffExplanation and StaffWkOffEntry each have a second handler in the
    ''' staff section lower down, which shows the same window.
    ''' </summary>
    Private Sub LeaveEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffLeaveEntry.Show()
    End Sub

    Private Sub ExplanationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffExplanation.Show()
    End Sub

    Private Sub WeeklyOffEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffWkOffEntry.Show()
    End Sub


    Private Sub ClassDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' DatewiseClassData is also shown by ProcessFacultyMovementToolStripMenuItem_Click,
        ' through the same default instance.
        DatewiseClassData.Show()
    End Sub

    Private Sub InAndOutViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InAndOutView.Show()
    End Sub

    Private Sub StudentCircularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StudentCircular.Show()
    End Sub

    Private Sub StudentFeedbackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StudentFeedBack.Show()
    End Sub

    Private Sub StudentPTMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' StudentPTM is also reached from PublishStudentDataToolStripMenuItem_Click, and
        ' FacultyPTM below from PublishFacultyDataToolStripMenuItem_Click.
        StudentPTM.Show()
    End Sub

    Private Sub FacultyPTMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FacultyPTM.Show()
    End Sub

    Private Sub InsertEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CalendarOfActivityInsert.Show()
    End Sub

    Private Sub InAndOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportStaffInAndOut.Show()
    End Sub

    ''' <summary>
    ''' This item opens ImportBatchAssociation.
    ''' </summary>
    Private Sub BatchAssociationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportBatchAssociation.Show()
    End Sub

    ''' <summary>
    ''' Go by the form shown, not the name: this item opens ImportPerformanceInterviewRep. That form
    ''' is separate from UploadPerformanceInterviewRep, which ImportToolStripMenuItem1_Click opens.
    ''' </summary>
    Private Sub BatchAssociationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportPerformanceInterviewRep.Show()
    End Sub

    Private Sub StaffClassInAndOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportStaffTTInAndOut.Show()
    End Sub

    Private Sub StaffInAndOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportStaffIO.Show()
    End Sub

    Private Sub VenueEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Venue.Show()
    End Sub


    ''' <summary>
    ''' AttendanceSheetRep is the same window that AttendanceSheetToolStripMenuItem1_Click shows.
    ''' </summary>
    Private Sub AttendanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AttendanceSheetRep.Show()
    End Sub

    Private Sub AttendanceNotEnteredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AttNotEntRep.Show()
    End Sub

    Private Sub StudentListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StudentListRep.Show()
    End Sub

    Private Sub StaffInAndOutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffIORep.Show()
    End Sub

    Private Sub ClassroomLoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClassRoomLoadRep.Show()
    End Sub

    Private Sub AttendancePercentileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchwiseAttRep.Show()
    End Sub

    Private Sub FacultyHouseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FacultyHouseRep.Show()
    End Sub

    Private Sub BatchHouseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchHouseRep.Show()
    End Sub

    Private Sub FacultywiseCrossTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FacultywiseCrossTabRep.Show()
    End Sub

    Private Sub BatchwiseCrossTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchwiseCrossTabRep.Show()
    End Sub

    ''' <summary>
    ''' CentreHeadRep, NoticeBoardRep and ClassRoomControllerRep are each shown by a second handler
    ''' further down, which reuses the same instance.
    ''' </summary>
    Private Sub CentreHeadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CentreHeadRep.Show()
    End Sub

    Private Sub NoticeBoardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NoticeBoardRep.Show()
    End Sub

    Private Sub ClassroomControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClassRoomControllerRep.Show()
    End Sub

    Private Sub DatewiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AbsenteeRepDatewise.Show()
    End Sub

    Private Sub StudentwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AbsenteeRepStudentwise.Show()
    End Sub

    Private Sub StudentwiseForPTMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AbsenteeRepPTM.Show()
    End Sub

    Private Sub ConsolidatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupRep1.Show()
    End Sub

    Private Sub EnteredByToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupRep2.Show()
    End Sub

    Private Sub StudyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupRep3.Show()
    End Sub

    ''' <summary>
    ''' FollowupEnrollmentwiseRep is also opened by EnrollmentWiseToolStripMenuItem3_Click.
    ''' </summary>
    Private Sub EnrollmentwiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupEnrollmentwiseRep.Show()
    End Sub

    Private Sub BatchwiseAttendanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupBatchwiseRep.Show()
    End Sub

    Private Sub BatchwiseGeneralReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FollowupBatchwiseGenRep.Show()
    End Sub

    ''' <summary>
    ''' ClearDomainPass is reached only through this item. Most other screens in this file have two
    ''' entries.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ClearDomainPass.Show()

    End Sub

    Private Sub UploadScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ScheduleOLWMeet.Show()
    End Sub

    Private Sub EditScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ScheduleOLWMeetEdit.Show()
    End Sub


    Private Sub ViewRegistrationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MeetingRegView.Show()
    End Sub

    Private Sub FollowupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MeetingFollowup.Show()
    End Sub


    ''' <summary>
    ''' StaffDetailsEntry is the same window that EntryToolStripMenuItem2_Click shows.
    ''' </summary>
    Private Sub DetailsEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffDetailsEntry.Show()
    End Sub

    Private Sub DetailsViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffDetailsView.Show()
    End Sub

    Private Sub ByNavigatingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffDetailsEdit.Show()
    End Sub

    Private Sub CreateNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TimetableFinalizationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' TimeTableFinalization is shared with TimeTableFinalizationToolStripMenuItem1_Click, so
        ' either item brings up the one window.
        TimeTableFinalization.Show()
    End Sub

    Private Sub ByIndividualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StaffDetailsEditInd.Show()
    End Sub


    Private Sub PTMScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PTMScheduleRep is also opened by ReportToolStripMenuItem_Click.
        PTMScheduleRep.Show()
    End Sub

    ''' <summary>
    ''' Each screen here is reached from two menu items. Both use the same default form instance, so
    ''' a second click shows the existing window rather than a new copy.
    ''' </summary>
    Private Sub EntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem1.Click
        BatchDetailsEntry.Show()
    End Sub

    Private Sub ViewEditToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewEditToolStripMenuItem1.Click
        BatchDetailsViewEdit.Show()
    End Sub
    Private Sub PhasePlanEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This uses the same PhaseEntryForm default instance as PhaseEntryToolStripMenuItem_Click, so
    ''' whichever item is used first creates the window.
    ''' </summary>
    Private Sub PhaseEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhaseEntryToolStripMenuItem1.Click
        PhaseEntryForm.Show()
    End Sub

    Private Sub VenueEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenueEntryToolStripMenuItem1.Click
        Venue.Show()
    End Sub

    ''' <summary>
    ''' This opens the same TimetableEntry instance as TimeTableToolStripMenuItem_Click.
    ''' </summary>
    Private Sub TimeTableEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeTableEntryToolStripMenuItem.Click
        TimetableEntry.Show()
    End Sub

    Private Sub TimeTableFinalizationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeTableFinalizationToolStripMenuItem1.Click
        TimeTableFinalization.Show()
    End Sub


    Private Sub PublishTimeTableOnTheWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublishTimeTableOnTheWebToolStripMenuItem.Click
        TimeTablePublish.Show()
    End Sub

    Private Sub StopTimeTableOnTheWebToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopTimeTableOnTheWebToolStripMenuItem1.Click
        TimeTableStop.Show()
    End Sub

    Private Sub FacultyHouseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FacultyHouseRep.Show()
    End Sub

    Private Sub BatchHouseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchHouseRep.Show()
    End Sub

    Private Sub FacultywiseCrosstabToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FacultywiseCrossTabRep.Show()
    End Sub

    Private Sub BatchwiseCrosstabToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BatchwiseCrossTabRep.Show()
    End Sub

    Private Sub CentreHeadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CentreHeadRep.Show()
    End Sub

    Private Sub NoticeBoardToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NoticeBoardRep.Show()
    End Sub

    Private Sub ClassroomControllerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClassRoomControllerRep.Show()
    End Sub

    Private Sub AttendanceSheetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceSheetToolStripMenuItem1.Click
        AttendanceSheetRep.Show()
    End Sub



    Private Sub AttendanceEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceEntryToolStripMenuItem1.Click
        Attendance_Entry.Show()
    End Sub

    Private Sub ClassRearrangedToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassRearrangedToolStripMenuItem1.Click
        ClassRearranged.Show()
    End Sub

    Private Sub ClassStartingLateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassStartingLateToolStripMenuItem.Click
        ClassStartLate.Show()
    End Sub

    Private Sub AttendanceNotEnteredReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceNotEnteredReportToolStripMenuItem.Click
        AttNotEntRep.Show()
    End Sub

    Private Sub DatewiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatewiseToolStripMenuItem1.Click
        AbsenteeRepDatewise.Show()
    End Sub

    Private Sub StudentwiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentwiseToolStripMenuItem1.Click
        AbsenteeRepStudentwise.Show()
    End Sub

    Private Sub StudentwiseForPTMToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentwiseForPTMToolStripMenuItem1.Click
        AbsenteeRepPTM.Show()
    End Sub

    Private Sub CentreWiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentreWiseToolStripMenuItem1.Click
        FollowupCentrewise.Show()
    End Sub

    Private Sub EnrollmentWiseToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnrollmentWiseToolStripMenuItem2.Click
        FollowUpStud.Show()
    End Sub


    Private Sub OnebyOneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnebyOneToolStripMenuItem1.Click
        Followup.Show()
    End Sub


    Private Sub ConsolidatedToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsolidatedToolStripMenuItem1.Click
        FollowupRep1.Show()
    End Sub

    Private Sub EntrywiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntrywiseToolStripMenuItem.Click
        FollowupRep2.Show()
    End Sub

    Private Sub StudyCentrewiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudyCentrewiseToolStripMenuItem.Click
        FollowupRep3.Show()
    End Sub

    Private Sub EnrollmentWiseToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnrollmentWiseToolStripMenuItem3.Click
        FollowupEnrollmentwiseRep.Show()
    End Sub

    Private Sub BatchwiseAttendanceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchwiseAttendanceToolStripMenuItem1.Click
        FollowupBatchwiseRep.Show()
    End Sub

    Private Sub BatchwiseGeneralReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchwiseGeneralReportToolStripMenuItem1.Click
        FollowupBatchwiseGenRep.Show()
    End Sub

    ''' <summary>
    ''' The staff details entry, view and two edit screens each have a matching handler higher up,
    ''' and both routes share one default instance per form.
    ''' </summary>
    Private Sub EntryToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem2.Click
        StaffDetailsEntry.Show()
    End Sub

    Private Sub ViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.Click
        StaffDetailsView.Show()
    End Sub


    Private Sub ByNavigatingToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByNavigatingToolStripMenuItem1.Click
        StaffDetailsEdit.Show()
    End Sub

    Private Sub ByIndividualToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByIndividualToolStripMenuItem1.Click
        StaffDetailsEditInd.Show()
    End Sub

    Private Sub WeeklyOffEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeeklyOffEntryToolStripMenuItem1.Click
        StaffWkOffEntry.Show()
    End Sub

    Private Sub HolidayEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HolidayEntryToolStripMenuItem1.Click
        ' StaffHolidayEntry has only this one handler in this file.
        StaffHolidayEntry.Show()
    End Sub


    Private Sub LeaveEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveEntryToolStripMenuItem1.Click
        StaffLeaveEntry.Show()
    End Sub


    Private Sub ExplanationRequiredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExplanationRequiredToolStripMenuItem.Click
        StaffExplanation.Show()
    End Sub

    Private Sub InAndOutImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InAndOutImportToolStripMenuItem.Click
        ImportStaffInAndOut.Show()
    End Sub

    Private Sub InAndOutViewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InAndOutViewToolStripMenuItem1.Click
        InAndOutView.Show()
    End Sub


    Private Sub StaffInAndOutExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffInAndOutExportToolStripMenuItem.Click
        ExportStaffIO.Show()
    End Sub

    Private Sub StaffInAndOutReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffInAndOutReportToolStripMenuItem.Click
        StaffIORep.Show()
    End Sub


    ''' <summary>
    ''' This shows the same LeaveApplication window as LeaveApplicationToolStripMenuItem_Click.
    ''' </summary>
    Private Sub LeaveApplicationEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LeaveApplication.Show()
    End Sub

    Private Sub StudentListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentListToolStripMenuItem1.Click
        StudentListRep.Show()
    End Sub

    Private Sub GeneralFollowUpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralFollowUpToolStripMenuItem1.Click
        FollowupGeneral.Show()
    End Sub

    Private Sub AttendancePercentileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendancePercentileToolStripMenuItem1.Click
        BatchwiseAttRep.Show()
    End Sub

    Private Sub StudentCircularToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentCircularToolStripMenuItem1.Click
        StudentCircular.Show()
    End Sub

    Private Sub AddEditDeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddEditDeleteToolStripMenuItem.Click
        CalendarOfActivityInsert.Show()
    End Sub

    ''' <summary>
    ''' UploadPerformanceInterviewRep is opened only from this item.
    ''' </summary>
    Private Sub ImportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem1.Click
        UploadPerformanceInterviewRep.Show()
    End Sub


    Private Sub ViewRegistrationsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewRegistrationsToolStripMenuItem1.Click
        MeetingRegView.Show()
    End Sub

    Private Sub FollowUpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FollowUpToolStripMenuItem1.Click
        MeetingFollowup.Show()
    End Sub

    Private Sub PublishStudentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublishStudentDataToolStripMenuItem.Click
        ' The Publish Student Data item opens StudentPTM, the same screen as
        ' StudentPTMToolStripMenuItem_Click.
        StudentPTM.Show()
    End Sub

    Private Sub PublishFacultyDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublishFacultyDataToolStripMenuItem.Click
        FacultyPTM.Show()
    End Sub

    Private Sub ReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportToolStripMenuItem.Click
        PTMScheduleRep.Show()
    End Sub

    Private Sub EditToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem1.Click
        ' Edit opens ScheduleOLWMeetEdit and Publish Schedule opens ScheduleOLWMeet. These are the
        ' same two forms as the Upload Schedule and Edit Schedule items above.
        ScheduleOLWMeetEdit.Show()
    End Sub

    Private Sub PublishScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublishScheduleToolStripMenuItem.Click
        ScheduleOLWMeet.Show()
    End Sub


    Private Sub ToCentreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToCentreToolStripMenuItem.Click
        ' To Centre opens StudentFeedBack. To National AO, below, opens StudentFBNAO, a separate
        ' form that only that item reaches.
        StudentFeedBack.Show()
    End Sub

    Private Sub ToNationalAOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToNationalAOToolStripMenuItem.Click
        StudentFBNAO.Show()
    End Sub

    Private Sub ProcessFacultyMovementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessFacultyMovementToolStripMenuItem.Click
        ' This opens DatewiseClassData, the same instance that ClassDataToolStripMenuItem_Click
        ' shows.
        DatewiseClassData.Show()
    End Sub

    Private Sub BatchAssociationViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchAssociationViewToolStripMenuItem.Click
        ' BatchAssociationView is opened only from this item.
        BatchAssociationView.Show()
    End Sub

    Private Sub LeaveApplicationReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' LeaveApplicationRep is opened only from here.
        LeaveApplicationRep.Show()
    End Sub

    Private Sub ClassRearrangedReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassRearrangedReportToolStripMenuItem.Click
        ' ClassRearrangedRep and ClassStartLateRep are each opened only from their report items,
        ' apart from the entry screens ClassRearranged and ClassStartLate.
        ClassRearrangedRep.Show()
    End Sub

    Private Sub ClassStartLateEarlyReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassStartLateEarlyReportToolStripMenuItem.Click
        ClassStartLateRep.Show()
    End Sub

    ''' <summary>
    ''' Show followed at once by Hide creates Main's default instance and runs its Load event while
    ''' keeping it off screen.
    ''' </summary>
    Private Sub ViewEditAddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewEditAddToolStripMenuItem.Click
        ' Main's Load fills sccode only while it is empty, and it runs once per instance. The
        ' centre set here is therefore the first code in txtCC at the first call: "A,B" gives "A".
        ' If txtCC is empty, sccode stays empty and the next call tries again.
        Main.Show()
        ' Hide right after Show keeps Main off screen. With ShowInTaskbar off, it gets no taskbar
        ' button either.
        Main.Hide()
        ' These two shared values are set before controltable1 is shown, so they hold this menu's
        ' table when it opens. Only the Studycentres item sets sccodeapplicable to True.
        sccodeapplicable = False
        edittablename = "Programs"
        ' Load of a default form instance runs only on its first Show. Picking another table while
        ' controltable1 is still open does not rerun its Load.
        controltable1.Show()
        ' Focus is asked for after Show so that the table screen, new or already open, takes the
        ' input focus.
        controltable1.Focus()
    End Sub


    Private Sub VerifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        ' Apart from the table name, the Studycentres item differs from the other three only in
        ' this flag. Main.Show and Main.Hide still run first, so sccode holds a centre before the
        ' table opens.
        sccodeapplicable = True
        edittablename = "Studycentres"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub SubjectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectsToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        ' sccodeapplicable is reset to False here so that a True left by the Studycentres item
        ' does not carry over to Subjects.
        sccodeapplicable = False
        edittablename = "Subjects"
        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub TopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicsToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        ' Topics follows the same pattern. Like Subjects, it resets the shared flag explicitly,
        ' since the flag otherwise keeps whatever the previous table item set.
        sccodeapplicable = False
        edittablename = "Topics"
        controltable1.Show()
        controltable1.Focus()
    End Sub

End Class
