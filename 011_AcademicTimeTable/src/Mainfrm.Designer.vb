Partial Class Mainfrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TimeTableManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewEditAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhasenamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhaseplancodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchlotdetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlotlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchdetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffdetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacultybatchassociationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreationModuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewEditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhaseEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenueEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeTableEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeTableFinalizationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublishTimeTableOnTheWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopTimeTableOnTheWebToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttendanceSheetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttendanceEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassRearrangedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassStartingLateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttendanceNotEnteredReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbsenteeReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatewiseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentwiseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentwiseForPTMToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FollowUpMechanismToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentreWiseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnrollmentWiseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnebyOneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FollowUpsReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsolidatedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntrywiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudyCentrewiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnrollmentWiseToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchwiseAttendanceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchwiseGeneralReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassRearrangedReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassStartLateEarlyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacultyManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByNavigatingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByIndividualToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeeklyOffEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HolidayEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeaveEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CircularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExplanationRequiredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InAndOutImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InAndOutViewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffInAndOutExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffInAndOutReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassroomLoadReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessFacultyMovementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffShiftTimingMechanismToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchAssociationViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralFollowUpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttendancePercentileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeaveApplicationEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeaveApplicationReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DomainPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentCircularToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarOfActivitiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddEditDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformanceInterviewReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneToOnePTMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublishStudentDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublishFacultyDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewRegistrationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FollowUpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebMeetingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublishScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentFeedbackToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToCentreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToNationalAOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacultyHouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchHouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacultywiseCrossTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchwiseCrossTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentreHeadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoticeBoardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassroomControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECampaignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.txtLogby = New System.Windows.Forms.TextBox()
        Me.lblLogby = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimeTableManagementToolStripMenuItem, Me.ClassManagementToolStripMenuItem, Me.FacultyManagementToolStripMenuItem, Me.StudentManagementToolStripMenuItem, Me.DomainPasswordToolStripMenuItem, Me.ReportToolStripMenuItem1, Me.ECampaignToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TimeTableManagementToolStripMenuItem
        '
        Me.TimeTableManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlTablesToolStripMenuItem, Me.CreationModuleToolStripMenuItem, Me.BatchDetailsToolStripMenuItem1, Me.PhaseEntryToolStripMenuItem1, Me.VenueEntryToolStripMenuItem1, Me.TimeTableEntryToolStripMenuItem, Me.TimeTableFinalizationToolStripMenuItem1, Me.PublishTimeTableOnTheWebToolStripMenuItem, Me.StopTimeTableOnTheWebToolStripMenuItem1})
        Me.TimeTableManagementToolStripMenuItem.Name = "TimeTableManagementToolStripMenuItem"
        Me.TimeTableManagementToolStripMenuItem.Size = New System.Drawing.Size(135, 20)
        Me.TimeTableManagementToolStripMenuItem.Text = "Time Table Management"
        '
        'ControlTablesToolStripMenuItem
        '
        Me.ControlTablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewEditAddToolStripMenuItem, Me.VerifyToolStripMenuItem, Me.SubjectsToolStripMenuItem, Me.TopicsToolStripMenuItem, Me.PhasenamesToolStripMenuItem, Me.PhaseplancodeToolStripMenuItem, Me.BatchlotdetailToolStripMenuItem, Me.SlotsToolStripMenuItem, Me.SlotlotsToolStripMenuItem, Me.BatchdetailsToolStripMenuItem, Me.VenuesToolStripMenuItem, Me.StaffdetailsToolStripMenuItem1, Me.FacultybatchassociationToolStripMenuItem, Me.ActivitiesToolStripMenuItem, Me.CalendarToolStripMenuItem, Me.UpdateLocalToolStripMenuItem, Me.UpdateCentralToolStripMenuItem})
        Me.ControlTablesToolStripMenuItem.Name = "ControlTablesToolStripMenuItem"
        Me.ControlTablesToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ControlTablesToolStripMenuItem.Text = "Control Tables"
        '
        'ViewEditAddToolStripMenuItem
        '
        Me.ViewEditAddToolStripMenuItem.Name = "ViewEditAddToolStripMenuItem"
        Me.ViewEditAddToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ViewEditAddToolStripMenuItem.Text = "Programs"
        '
        'VerifyToolStripMenuItem
        '
        Me.VerifyToolStripMenuItem.Name = "VerifyToolStripMenuItem"
        Me.VerifyToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.VerifyToolStripMenuItem.Text = "Studycentres"
        '
        'SubjectsToolStripMenuItem
        '
        Me.SubjectsToolStripMenuItem.Name = "SubjectsToolStripMenuItem"
        Me.SubjectsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SubjectsToolStripMenuItem.Text = "Subjects"
        '
        'TopicsToolStripMenuItem
        '
        Me.TopicsToolStripMenuItem.Name = "TopicsToolStripMenuItem"
        Me.TopicsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.TopicsToolStripMenuItem.Text = "Topics"
        '
        'PhasenamesToolStripMenuItem
        '
        Me.PhasenamesToolStripMenuItem.Name = "PhasenamesToolStripMenuItem"
        Me.PhasenamesToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PhasenamesToolStripMenuItem.Text = "Phasenames"
        '
        'PhaseplancodeToolStripMenuItem
        '
        Me.PhaseplancodeToolStripMenuItem.Name = "PhaseplancodeToolStripMenuItem"
        Me.PhaseplancodeToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PhaseplancodeToolStripMenuItem.Text = "Phaseplancode"
        '
        'BatchlotdetailToolStripMenuItem
        '
        Me.BatchlotdetailToolStripMenuItem.Name = "BatchlotdetailToolStripMenuItem"
        Me.BatchlotdetailToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.BatchlotdetailToolStripMenuItem.Text = "Batchlotdetail"
        '
        'SlotsToolStripMenuItem
        '
        Me.SlotsToolStripMenuItem.Name = "SlotsToolStripMenuItem"
        Me.SlotsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SlotsToolStripMenuItem.Text = "Slots"
        '
        'SlotlotsToolStripMenuItem
        '
        Me.SlotlotsToolStripMenuItem.Name = "SlotlotsToolStripMenuItem"
        Me.SlotlotsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SlotlotsToolStripMenuItem.Text = "slotlots"
        '
        'BatchdetailsToolStripMenuItem
        '
        Me.BatchdetailsToolStripMenuItem.Name = "BatchdetailsToolStripMenuItem"
        Me.BatchdetailsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.BatchdetailsToolStripMenuItem.Text = "Batchdetails"
        '
        'VenuesToolStripMenuItem
        '
        Me.VenuesToolStripMenuItem.Name = "VenuesToolStripMenuItem"
        Me.VenuesToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.VenuesToolStripMenuItem.Text = "Venues"
        '
        'StaffdetailsToolStripMenuItem1
        '
        Me.StaffdetailsToolStripMenuItem1.Name = "StaffdetailsToolStripMenuItem1"
        Me.StaffdetailsToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.StaffdetailsToolStripMenuItem1.Text = "Staffdetails"
        Me.StaffdetailsToolStripMenuItem1.Visible = False
        '
        'FacultybatchassociationToolStripMenuItem
        '
        Me.FacultybatchassociationToolStripMenuItem.Name = "FacultybatchassociationToolStripMenuItem"
        Me.FacultybatchassociationToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.FacultybatchassociationToolStripMenuItem.Text = "Facultybatchassociation"
        '
        'ActivitiesToolStripMenuItem
        '
        Me.ActivitiesToolStripMenuItem.Name = "ActivitiesToolStripMenuItem"
        Me.ActivitiesToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ActivitiesToolStripMenuItem.Text = "Activities"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CalendarToolStripMenuItem.Text = "Calendar"
        '
        'UpdateLocalToolStripMenuItem
        '
        Me.UpdateLocalToolStripMenuItem.Name = "UpdateLocalToolStripMenuItem"
        Me.UpdateLocalToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.UpdateLocalToolStripMenuItem.Text = "Upload to Central"
        '
        'UpdateCentralToolStripMenuItem
        '
        Me.UpdateCentralToolStripMenuItem.Name = "UpdateCentralToolStripMenuItem"
        Me.UpdateCentralToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.UpdateCentralToolStripMenuItem.Text = "Import to Local"
        '
        'CreationModuleToolStripMenuItem
        '
        Me.CreationModuleToolStripMenuItem.Name = "CreationModuleToolStripMenuItem"
        Me.CreationModuleToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CreationModuleToolStripMenuItem.Text = "Creation Module"
        '
        'BatchDetailsToolStripMenuItem1
        '
        Me.BatchDetailsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem1, Me.ViewEditToolStripMenuItem1, Me.SyncToolStripMenuItem})
        Me.BatchDetailsToolStripMenuItem1.Name = "BatchDetailsToolStripMenuItem1"
        Me.BatchDetailsToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.BatchDetailsToolStripMenuItem1.Text = "Batch Details"
        '
        'EntryToolStripMenuItem1
        '
        Me.EntryToolStripMenuItem1.Name = "EntryToolStripMenuItem1"
        Me.EntryToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EntryToolStripMenuItem1.Text = "Entry"
        '
        'ViewEditToolStripMenuItem1
        '
        Me.ViewEditToolStripMenuItem1.Name = "ViewEditToolStripMenuItem1"
        Me.ViewEditToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ViewEditToolStripMenuItem1.Text = "View/Edit"
        '
        'SyncToolStripMenuItem
        '
        Me.SyncToolStripMenuItem.Name = "SyncToolStripMenuItem"
        Me.SyncToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SyncToolStripMenuItem.Text = "Sync"
        '
        'PhaseEntryToolStripMenuItem1
        '
        Me.PhaseEntryToolStripMenuItem1.Name = "PhaseEntryToolStripMenuItem1"
        Me.PhaseEntryToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.PhaseEntryToolStripMenuItem1.Text = "Phase Entry"
        '
        'VenueEntryToolStripMenuItem1
        '
        Me.VenueEntryToolStripMenuItem1.Name = "VenueEntryToolStripMenuItem1"
        Me.VenueEntryToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.VenueEntryToolStripMenuItem1.Text = "Venue Entry"
        '
        'TimeTableEntryToolStripMenuItem
        '
        Me.TimeTableEntryToolStripMenuItem.Name = "TimeTableEntryToolStripMenuItem"
        Me.TimeTableEntryToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.TimeTableEntryToolStripMenuItem.Text = "TimeTable Entry"
        '
        'TimeTableFinalizationToolStripMenuItem1
        '
        Me.TimeTableFinalizationToolStripMenuItem1.Name = "TimeTableFinalizationToolStripMenuItem1"
        Me.TimeTableFinalizationToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.TimeTableFinalizationToolStripMenuItem1.Text = "TimeTable Finalization"
        '
        'PublishTimeTableOnTheWebToolStripMenuItem
        '
        Me.PublishTimeTableOnTheWebToolStripMenuItem.Name = "PublishTimeTableOnTheWebToolStripMenuItem"
        Me.PublishTimeTableOnTheWebToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.PublishTimeTableOnTheWebToolStripMenuItem.Text = "Publish TimeTable on the Web"
        '
        'StopTimeTableOnTheWebToolStripMenuItem1
        '
        Me.StopTimeTableOnTheWebToolStripMenuItem1.Name = "StopTimeTableOnTheWebToolStripMenuItem1"
        Me.StopTimeTableOnTheWebToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.StopTimeTableOnTheWebToolStripMenuItem1.Text = "Stop TimeTable on the Web"
        '
        'ClassManagementToolStripMenuItem
        '
        Me.ClassManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttendanceSheetToolStripMenuItem1, Me.AttendanceEntryToolStripMenuItem1, Me.ClassRearrangedToolStripMenuItem1, Me.ClassStartingLateToolStripMenuItem, Me.AttendanceNotEnteredReportToolStripMenuItem, Me.AbsenteeReportsToolStripMenuItem, Me.FollowUpMechanismToolStripMenuItem1, Me.FollowUpsReportsToolStripMenuItem, Me.ClassRearrangedReportToolStripMenuItem, Me.ClassStartLateEarlyReportToolStripMenuItem})
        Me.ClassManagementToolStripMenuItem.Name = "ClassManagementToolStripMenuItem"
        Me.ClassManagementToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.ClassManagementToolStripMenuItem.Text = "Class Management"
        '
        'AttendanceSheetToolStripMenuItem1
        '
        Me.AttendanceSheetToolStripMenuItem1.Name = "AttendanceSheetToolStripMenuItem1"
        Me.AttendanceSheetToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.AttendanceSheetToolStripMenuItem1.Text = "Attendance Sheet"
        '
        'AttendanceEntryToolStripMenuItem1
        '
        Me.AttendanceEntryToolStripMenuItem1.Name = "AttendanceEntryToolStripMenuItem1"
        Me.AttendanceEntryToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.AttendanceEntryToolStripMenuItem1.Text = "Attendance Entry"
        '
        'ClassRearrangedToolStripMenuItem1
        '
        Me.ClassRearrangedToolStripMenuItem1.Name = "ClassRearrangedToolStripMenuItem1"
        Me.ClassRearrangedToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.ClassRearrangedToolStripMenuItem1.Text = "Class Rearranged"
        '
        'ClassStartingLateToolStripMenuItem
        '
        Me.ClassStartingLateToolStripMenuItem.Name = "ClassStartingLateToolStripMenuItem"
        Me.ClassStartingLateToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ClassStartingLateToolStripMenuItem.Text = "Class Starting Late"
        '
        'AttendanceNotEnteredReportToolStripMenuItem
        '
        Me.AttendanceNotEnteredReportToolStripMenuItem.Name = "AttendanceNotEnteredReportToolStripMenuItem"
        Me.AttendanceNotEnteredReportToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AttendanceNotEnteredReportToolStripMenuItem.Text = "Attendance Not Entered Report"
        '
        'AbsenteeReportsToolStripMenuItem
        '
        Me.AbsenteeReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatewiseToolStripMenuItem1, Me.StudentwiseToolStripMenuItem1, Me.StudentwiseForPTMToolStripMenuItem1})
        Me.AbsenteeReportsToolStripMenuItem.Name = "AbsenteeReportsToolStripMenuItem"
        Me.AbsenteeReportsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AbsenteeReportsToolStripMenuItem.Text = "Absentee Reports"
        '
        'DatewiseToolStripMenuItem1
        '
        Me.DatewiseToolStripMenuItem1.Name = "DatewiseToolStripMenuItem1"
        Me.DatewiseToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.DatewiseToolStripMenuItem1.Text = "Datewise"
        '
        'StudentwiseToolStripMenuItem1
        '
        Me.StudentwiseToolStripMenuItem1.Name = "StudentwiseToolStripMenuItem1"
        Me.StudentwiseToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.StudentwiseToolStripMenuItem1.Text = "Studentwise"
        '
        'StudentwiseForPTMToolStripMenuItem1
        '
        Me.StudentwiseForPTMToolStripMenuItem1.Name = "StudentwiseForPTMToolStripMenuItem1"
        Me.StudentwiseForPTMToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.StudentwiseForPTMToolStripMenuItem1.Text = "Studentwise for PTM"
        '
        'FollowUpMechanismToolStripMenuItem1
        '
        Me.FollowUpMechanismToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CentreWiseToolStripMenuItem1, Me.EnrollmentWiseToolStripMenuItem2, Me.OnebyOneToolStripMenuItem1})
        Me.FollowUpMechanismToolStripMenuItem1.Name = "FollowUpMechanismToolStripMenuItem1"
        Me.FollowUpMechanismToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.FollowUpMechanismToolStripMenuItem1.Text = "FollowUp Mechanism"
        '
        'CentreWiseToolStripMenuItem1
        '
        Me.CentreWiseToolStripMenuItem1.Name = "CentreWiseToolStripMenuItem1"
        Me.CentreWiseToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.CentreWiseToolStripMenuItem1.Text = "Centre wise"
        '
        'EnrollmentWiseToolStripMenuItem2
        '
        Me.EnrollmentWiseToolStripMenuItem2.Name = "EnrollmentWiseToolStripMenuItem2"
        Me.EnrollmentWiseToolStripMenuItem2.Size = New System.Drawing.Size(159, 22)
        Me.EnrollmentWiseToolStripMenuItem2.Text = "Enrollment wise"
        '
        'OnebyOneToolStripMenuItem1
        '
        Me.OnebyOneToolStripMenuItem1.Name = "OnebyOneToolStripMenuItem1"
        Me.OnebyOneToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.OnebyOneToolStripMenuItem1.Text = "One-by-One"
        '
        'FollowUpsReportsToolStripMenuItem
        '
        Me.FollowUpsReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsolidatedToolStripMenuItem1, Me.EntrywiseToolStripMenuItem, Me.StudyCentrewiseToolStripMenuItem, Me.EnrollmentWiseToolStripMenuItem3, Me.BatchwiseAttendanceToolStripMenuItem1, Me.BatchwiseGeneralReportToolStripMenuItem1})
        Me.FollowUpsReportsToolStripMenuItem.Name = "FollowUpsReportsToolStripMenuItem"
        Me.FollowUpsReportsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.FollowUpsReportsToolStripMenuItem.Text = "Follow Ups Reports"
        '
        'ConsolidatedToolStripMenuItem1
        '
        Me.ConsolidatedToolStripMenuItem1.Name = "ConsolidatedToolStripMenuItem1"
        Me.ConsolidatedToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.ConsolidatedToolStripMenuItem1.Text = "Consolidated"
        '
        'EntrywiseToolStripMenuItem
        '
        Me.EntrywiseToolStripMenuItem.Name = "EntrywiseToolStripMenuItem"
        Me.EntrywiseToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.EntrywiseToolStripMenuItem.Text = "Entrywise"
        '
        'StudyCentrewiseToolStripMenuItem
        '
        Me.StudyCentrewiseToolStripMenuItem.Name = "StudyCentrewiseToolStripMenuItem"
        Me.StudyCentrewiseToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.StudyCentrewiseToolStripMenuItem.Text = "Study Centrewise"
        '
        'EnrollmentWiseToolStripMenuItem3
        '
        Me.EnrollmentWiseToolStripMenuItem3.Name = "EnrollmentWiseToolStripMenuItem3"
        Me.EnrollmentWiseToolStripMenuItem3.Size = New System.Drawing.Size(209, 22)
        Me.EnrollmentWiseToolStripMenuItem3.Text = "Enrollment wise"
        '
        'BatchwiseAttendanceToolStripMenuItem1
        '
        Me.BatchwiseAttendanceToolStripMenuItem1.Name = "BatchwiseAttendanceToolStripMenuItem1"
        Me.BatchwiseAttendanceToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.BatchwiseAttendanceToolStripMenuItem1.Text = "Batchwise Attendance"
        '
        'BatchwiseGeneralReportToolStripMenuItem1
        '
        Me.BatchwiseGeneralReportToolStripMenuItem1.Name = "BatchwiseGeneralReportToolStripMenuItem1"
        Me.BatchwiseGeneralReportToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.BatchwiseGeneralReportToolStripMenuItem1.Text = "Batchwise General Report"
        '
        'ClassRearrangedReportToolStripMenuItem
        '
        Me.ClassRearrangedReportToolStripMenuItem.Name = "ClassRearrangedReportToolStripMenuItem"
        Me.ClassRearrangedReportToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ClassRearrangedReportToolStripMenuItem.Text = "Class Rearranged Report"
        '
        'ClassStartLateEarlyReportToolStripMenuItem
        '
        Me.ClassStartLateEarlyReportToolStripMenuItem.Name = "ClassStartLateEarlyReportToolStripMenuItem"
        Me.ClassStartLateEarlyReportToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ClassStartLateEarlyReportToolStripMenuItem.Text = "Class Start Late/Early Report"
        '
        'FacultyManagementToolStripMenuItem
        '
        Me.FacultyManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StaffDetailsToolStripMenuItem, Me.ExplanationRequiredToolStripMenuItem, Me.InAndOutImportToolStripMenuItem, Me.InAndOutViewToolStripMenuItem1, Me.StaffInAndOutExportToolStripMenuItem, Me.StaffInAndOutReportToolStripMenuItem, Me.ClassroomLoadReportToolStripMenuItem, Me.ProcessFacultyMovementToolStripMenuItem, Me.StaffShiftTimingMechanismToolStripMenuItem})
        Me.FacultyManagementToolStripMenuItem.Name = "FacultyManagementToolStripMenuItem"
        Me.FacultyManagementToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.FacultyManagementToolStripMenuItem.Text = "Faculty Management"
        '
        'StaffDetailsToolStripMenuItem
        '
        Me.StaffDetailsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem2, Me.ViewToolStripMenuItem, Me.EditToolStripMenuItem, Me.WeeklyOffEntryToolStripMenuItem1, Me.HolidayEntryToolStripMenuItem1, Me.LeaveEntryToolStripMenuItem1, Me.CircularToolStripMenuItem, Me.StaffTransferToolStripMenuItem})
        Me.StaffDetailsToolStripMenuItem.Name = "StaffDetailsToolStripMenuItem"
        Me.StaffDetailsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.StaffDetailsToolStripMenuItem.Text = "Staff Details"
        '
        'EntryToolStripMenuItem2
        '
        Me.EntryToolStripMenuItem2.Name = "EntryToolStripMenuItem2"
        Me.EntryToolStripMenuItem2.Size = New System.Drawing.Size(166, 22)
        Me.EntryToolStripMenuItem2.Text = "Entry"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByNavigatingToolStripMenuItem1, Me.ByIndividualToolStripMenuItem1})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ByNavigatingToolStripMenuItem1
        '
        Me.ByNavigatingToolStripMenuItem1.Name = "ByNavigatingToolStripMenuItem1"
        Me.ByNavigatingToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ByNavigatingToolStripMenuItem1.Text = "By Navigating"
        '
        'ByIndividualToolStripMenuItem1
        '
        Me.ByIndividualToolStripMenuItem1.Name = "ByIndividualToolStripMenuItem1"
        Me.ByIndividualToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ByIndividualToolStripMenuItem1.Text = "By Individual"
        '
        'WeeklyOffEntryToolStripMenuItem1
        '
        Me.WeeklyOffEntryToolStripMenuItem1.Name = "WeeklyOffEntryToolStripMenuItem1"
        Me.WeeklyOffEntryToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.WeeklyOffEntryToolStripMenuItem1.Text = "Weekly off Entry"
        '
        'HolidayEntryToolStripMenuItem1
        '
        Me.HolidayEntryToolStripMenuItem1.Name = "HolidayEntryToolStripMenuItem1"
        Me.HolidayEntryToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.HolidayEntryToolStripMenuItem1.Text = "Holiday Entry"
        '
        'LeaveEntryToolStripMenuItem1
        '
        Me.LeaveEntryToolStripMenuItem1.Name = "LeaveEntryToolStripMenuItem1"
        Me.LeaveEntryToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.LeaveEntryToolStripMenuItem1.Text = "Leave Entry"
        '
        'CircularToolStripMenuItem
        '
        Me.CircularToolStripMenuItem.Name = "CircularToolStripMenuItem"
        Me.CircularToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CircularToolStripMenuItem.Text = "Circular"
        '
        'StaffTransferToolStripMenuItem
        '
        Me.StaffTransferToolStripMenuItem.Name = "StaffTransferToolStripMenuItem"
        Me.StaffTransferToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StaffTransferToolStripMenuItem.Text = "Staff Transfer"
        '
        'ExplanationRequiredToolStripMenuItem
        '
        Me.ExplanationRequiredToolStripMenuItem.Name = "ExplanationRequiredToolStripMenuItem"
        Me.ExplanationRequiredToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ExplanationRequiredToolStripMenuItem.Text = "Explanation Required"
        '
        'InAndOutImportToolStripMenuItem
        '
        Me.InAndOutImportToolStripMenuItem.Name = "InAndOutImportToolStripMenuItem"
        Me.InAndOutImportToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.InAndOutImportToolStripMenuItem.Text = "In and Out Import"
        '
        'InAndOutViewToolStripMenuItem1
        '
        Me.InAndOutViewToolStripMenuItem1.Name = "InAndOutViewToolStripMenuItem1"
        Me.InAndOutViewToolStripMenuItem1.Size = New System.Drawing.Size(213, 22)
        Me.InAndOutViewToolStripMenuItem1.Text = "In and Out View"
        '
        'StaffInAndOutExportToolStripMenuItem
        '
        Me.StaffInAndOutExportToolStripMenuItem.Name = "StaffInAndOutExportToolStripMenuItem"
        Me.StaffInAndOutExportToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.StaffInAndOutExportToolStripMenuItem.Text = "Staff In and Out Export"
        '
        'StaffInAndOutReportToolStripMenuItem
        '
        Me.StaffInAndOutReportToolStripMenuItem.Name = "StaffInAndOutReportToolStripMenuItem"
        Me.StaffInAndOutReportToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.StaffInAndOutReportToolStripMenuItem.Text = "Staff In and Out Report"
        '
        'ClassroomLoadReportToolStripMenuItem
        '
        Me.ClassroomLoadReportToolStripMenuItem.Name = "ClassroomLoadReportToolStripMenuItem"
        Me.ClassroomLoadReportToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ClassroomLoadReportToolStripMenuItem.Text = "Classroom Load Report"
        '
        'ProcessFacultyMovementToolStripMenuItem
        '
        Me.ProcessFacultyMovementToolStripMenuItem.Name = "ProcessFacultyMovementToolStripMenuItem"
        Me.ProcessFacultyMovementToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ProcessFacultyMovementToolStripMenuItem.Text = "Process Faculty Movement"
        '
        'StaffShiftTimingMechanismToolStripMenuItem
        '
        Me.StaffShiftTimingMechanismToolStripMenuItem.Name = "StaffShiftTimingMechanismToolStripMenuItem"
        Me.StaffShiftTimingMechanismToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.StaffShiftTimingMechanismToolStripMenuItem.Text = "Staff Shift Timing Export"
        '
        'StudentManagementToolStripMenuItem
        '
        Me.StudentManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StudentListToolStripMenuItem1, Me.BatchAssociationViewToolStripMenuItem, Me.GeneralFollowUpToolStripMenuItem1, Me.AttendancePercentileToolStripMenuItem1, Me.LeaveApplicationEntryToolStripMenuItem1, Me.LeaveApplicationReportToolStripMenuItem1})
        Me.StudentManagementToolStripMenuItem.Name = "StudentManagementToolStripMenuItem"
        Me.StudentManagementToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.StudentManagementToolStripMenuItem.Text = "Student Management"
        '
        'StudentListToolStripMenuItem1
        '
        Me.StudentListToolStripMenuItem1.Name = "StudentListToolStripMenuItem1"
        Me.StudentListToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.StudentListToolStripMenuItem1.Text = "Student List"
        '
        'BatchAssociationViewToolStripMenuItem
        '
        Me.BatchAssociationViewToolStripMenuItem.Name = "BatchAssociationViewToolStripMenuItem"
        Me.BatchAssociationViewToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.BatchAssociationViewToolStripMenuItem.Text = "Batch Association view"
        '
        'GeneralFollowUpToolStripMenuItem1
        '
        Me.GeneralFollowUpToolStripMenuItem1.Name = "GeneralFollowUpToolStripMenuItem1"
        Me.GeneralFollowUpToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.GeneralFollowUpToolStripMenuItem1.Text = "General FollowUp"
        '
        'AttendancePercentileToolStripMenuItem1
        '
        Me.AttendancePercentileToolStripMenuItem1.Name = "AttendancePercentileToolStripMenuItem1"
        Me.AttendancePercentileToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.AttendancePercentileToolStripMenuItem1.Text = "Attendance Percentile"
        '
        'LeaveApplicationEntryToolStripMenuItem1
        '
        Me.LeaveApplicationEntryToolStripMenuItem1.Name = "LeaveApplicationEntryToolStripMenuItem1"
        Me.LeaveApplicationEntryToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.LeaveApplicationEntryToolStripMenuItem1.Text = "Leave Application Entry"
        '
        'LeaveApplicationReportToolStripMenuItem1
        '
        Me.LeaveApplicationReportToolStripMenuItem1.Name = "LeaveApplicationReportToolStripMenuItem1"
        Me.LeaveApplicationReportToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.LeaveApplicationReportToolStripMenuItem1.Text = "Leave Application Report"
        '
        'DomainPasswordToolStripMenuItem
        '
        Me.DomainPasswordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearToolStripMenuItem, Me.StudentCircularToolStripMenuItem1, Me.CalendarOfActivitiesToolStripMenuItem1, Me.PerformanceInterviewReportToolStripMenuItem, Me.OneToOnePTMToolStripMenuItem, Me.WebMeetingToolStripMenuItem1, Me.StudentFeedbackToolStripMenuItem1})
        Me.DomainPasswordToolStripMenuItem.Name = "DomainPasswordToolStripMenuItem"
        Me.DomainPasswordToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.DomainPasswordToolStripMenuItem.Text = "Student Domain"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ClearToolStripMenuItem.Text = "Remove Password"
        '
        'StudentCircularToolStripMenuItem1
        '
        Me.StudentCircularToolStripMenuItem1.Name = "StudentCircularToolStripMenuItem1"
        Me.StudentCircularToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.StudentCircularToolStripMenuItem1.Text = "Publish Student Circular"
        '
        'CalendarOfActivitiesToolStripMenuItem1
        '
        Me.CalendarOfActivitiesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddEditDeleteToolStripMenuItem})
        Me.CalendarOfActivitiesToolStripMenuItem1.Name = "CalendarOfActivitiesToolStripMenuItem1"
        Me.CalendarOfActivitiesToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.CalendarOfActivitiesToolStripMenuItem1.Text = "Calendar of Activities"
        '
        'AddEditDeleteToolStripMenuItem
        '
        Me.AddEditDeleteToolStripMenuItem.Name = "AddEditDeleteToolStripMenuItem"
        Me.AddEditDeleteToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AddEditDeleteToolStripMenuItem.Text = "Add/Edit/Delete"
        '
        'PerformanceInterviewReportToolStripMenuItem
        '
        Me.PerformanceInterviewReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem1})
        Me.PerformanceInterviewReportToolStripMenuItem.Name = "PerformanceInterviewReportToolStripMenuItem"
        Me.PerformanceInterviewReportToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.PerformanceInterviewReportToolStripMenuItem.Text = "Performance Interview Report"
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.ImportToolStripMenuItem1.Text = "Import"
        '
        'OneToOnePTMToolStripMenuItem
        '
        Me.OneToOnePTMToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PublishStudentDataToolStripMenuItem, Me.PublishFacultyDataToolStripMenuItem, Me.ViewRegistrationsToolStripMenuItem1, Me.FollowUpToolStripMenuItem1, Me.ReportToolStripMenuItem})
        Me.OneToOnePTMToolStripMenuItem.Name = "OneToOnePTMToolStripMenuItem"
        Me.OneToOnePTMToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.OneToOnePTMToolStripMenuItem.Text = "One-To-One PTM"
        '
        'PublishStudentDataToolStripMenuItem
        '
        Me.PublishStudentDataToolStripMenuItem.Name = "PublishStudentDataToolStripMenuItem"
        Me.PublishStudentDataToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PublishStudentDataToolStripMenuItem.Text = "Publish student Data"
        '
        'PublishFacultyDataToolStripMenuItem
        '
        Me.PublishFacultyDataToolStripMenuItem.Name = "PublishFacultyDataToolStripMenuItem"
        Me.PublishFacultyDataToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PublishFacultyDataToolStripMenuItem.Text = "Publish Faculty Data"
        '
        'ViewRegistrationsToolStripMenuItem1
        '
        Me.ViewRegistrationsToolStripMenuItem1.Name = "ViewRegistrationsToolStripMenuItem1"
        Me.ViewRegistrationsToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.ViewRegistrationsToolStripMenuItem1.Text = "View Registrations"
        '
        'FollowUpToolStripMenuItem1
        '
        Me.FollowUpToolStripMenuItem1.Name = "FollowUpToolStripMenuItem1"
        Me.FollowUpToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.FollowUpToolStripMenuItem1.Text = "Follow Up"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'WebMeetingToolStripMenuItem1
        '
        Me.WebMeetingToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PublishScheduleToolStripMenuItem, Me.EditToolStripMenuItem1})
        Me.WebMeetingToolStripMenuItem1.Name = "WebMeetingToolStripMenuItem1"
        Me.WebMeetingToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.WebMeetingToolStripMenuItem1.Text = "Web Meeting"
        '
        'PublishScheduleToolStripMenuItem
        '
        Me.PublishScheduleToolStripMenuItem.Name = "PublishScheduleToolStripMenuItem"
        Me.PublishScheduleToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PublishScheduleToolStripMenuItem.Text = "Publish Schedule"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.EditToolStripMenuItem1.Text = "Edit Schedule"
        '
        'StudentFeedbackToolStripMenuItem1
        '
        Me.StudentFeedbackToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToCentreToolStripMenuItem, Me.ToNationalAOToolStripMenuItem})
        Me.StudentFeedbackToolStripMenuItem1.Name = "StudentFeedbackToolStripMenuItem1"
        Me.StudentFeedbackToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.StudentFeedbackToolStripMenuItem1.Text = "Student Feedback"
        '
        'ToCentreToolStripMenuItem
        '
        Me.ToCentreToolStripMenuItem.Name = "ToCentreToolStripMenuItem"
        Me.ToCentreToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ToCentreToolStripMenuItem.Text = "To Centre"
        '
        'ToNationalAOToolStripMenuItem
        '
        Me.ToNationalAOToolStripMenuItem.Name = "ToNationalAOToolStripMenuItem"
        Me.ToNationalAOToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ToNationalAOToolStripMenuItem.Text = "To National AO"
        '
        'ReportToolStripMenuItem1
        '
        Me.ReportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacultyHouseToolStripMenuItem, Me.BatchHouseToolStripMenuItem, Me.FacultywiseCrossTabToolStripMenuItem, Me.BatchwiseCrossTabToolStripMenuItem, Me.CentreHeadToolStripMenuItem, Me.NoticeBoardToolStripMenuItem, Me.ClassroomControllerToolStripMenuItem})
        Me.ReportToolStripMenuItem1.Name = "ReportToolStripMenuItem1"
        Me.ReportToolStripMenuItem1.Size = New System.Drawing.Size(52, 20)
        Me.ReportToolStripMenuItem1.Text = "Report"
        '
        'FacultyHouseToolStripMenuItem
        '
        Me.FacultyHouseToolStripMenuItem.Name = "FacultyHouseToolStripMenuItem"
        Me.FacultyHouseToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.FacultyHouseToolStripMenuItem.Text = "Faculty House"
        '
        'BatchHouseToolStripMenuItem
        '
        Me.BatchHouseToolStripMenuItem.Name = "BatchHouseToolStripMenuItem"
        Me.BatchHouseToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BatchHouseToolStripMenuItem.Text = "Batch House"
        '
        'FacultywiseCrossTabToolStripMenuItem
        '
        Me.FacultywiseCrossTabToolStripMenuItem.Name = "FacultywiseCrossTabToolStripMenuItem"
        Me.FacultywiseCrossTabToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.FacultywiseCrossTabToolStripMenuItem.Text = "Facultywise CrossTab"
        '
        'BatchwiseCrossTabToolStripMenuItem
        '
        Me.BatchwiseCrossTabToolStripMenuItem.Name = "BatchwiseCrossTabToolStripMenuItem"
        Me.BatchwiseCrossTabToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BatchwiseCrossTabToolStripMenuItem.Text = "Batchwise CrossTab"
        '
        'CentreHeadToolStripMenuItem
        '
        Me.CentreHeadToolStripMenuItem.Name = "CentreHeadToolStripMenuItem"
        Me.CentreHeadToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CentreHeadToolStripMenuItem.Text = "Centre Head"
        '
        'NoticeBoardToolStripMenuItem
        '
        Me.NoticeBoardToolStripMenuItem.Name = "NoticeBoardToolStripMenuItem"
        Me.NoticeBoardToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NoticeBoardToolStripMenuItem.Text = "Notice Board"
        '
        'ClassroomControllerToolStripMenuItem
        '
        Me.ClassroomControllerToolStripMenuItem.Name = "ClassroomControllerToolStripMenuItem"
        Me.ClassroomControllerToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ClassroomControllerToolStripMenuItem.Text = "Classroom Controller"
        '
        'ECampaignToolStripMenuItem
        '
        Me.ECampaignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadToolStripMenuItem})
        Me.ECampaignToolStripMenuItem.Name = "ECampaignToolStripMenuItem"
        Me.ECampaignToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.ECampaignToolStripMenuItem.Text = "eCampaign"
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        Me.DownloadToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DownloadToolStripMenuItem.Text = "Export To Excel"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(794, 551)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Controlling Centre(s)"
        '
        'txtCC
        '
        Me.txtCC.Location = New System.Drawing.Point(935, 548)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(81, 20)
        Me.txtCC.TabIndex = 2
        '
        'txtLogby
        '
        Me.txtLogby.Enabled = False
        Me.txtLogby.Location = New System.Drawing.Point(935, 522)
        Me.txtLogby.Name = "txtLogby"
        Me.txtLogby.Size = New System.Drawing.Size(81, 20)
        Me.txtLogby.TabIndex = 8
        '
        'lblLogby
        '
        Me.lblLogby.AutoSize = True
        Me.lblLogby.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogby.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogby.Location = New System.Drawing.Point(840, 522)
        Me.lblLogby.Name = "lblLogby"
        Me.lblLogby.Size = New System.Drawing.Size(67, 13)
        Me.lblLogby.TabIndex = 7
        Me.lblLogby.Text = "Logged By"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtLogby)
        Me.Panel1.Controls.Add(Me.txtCC)
        Me.Panel1.Controls.Add(Me.lblLogby)
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 722)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 612)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 110)
        Me.Panel2.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Timetable1
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1016, 118)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Mainfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Mainfrm"
        Me.Text = "Sovereign 2012 [Time table and Course Management]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
