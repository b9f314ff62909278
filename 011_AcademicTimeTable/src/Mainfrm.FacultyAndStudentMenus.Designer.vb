Partial Class Mainfrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents BatchwiseAttendanceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchwiseGeneralReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacultyManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeeklyOffEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HolidayEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeaveEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByNavigatingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByIndividualToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExplanationRequiredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InAndOutImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InAndOutViewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffInAndOutExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffInAndOutReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassroomLoadReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchAssociationViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralFollowUpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendancePercentileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentCircularToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarOfActivitiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddEditDeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceInterviewReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OneToOnePTMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublishStudentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublishFacultyDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewRegistrationsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowUpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebMeetingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PublishScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentFeedbackToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToCentreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
