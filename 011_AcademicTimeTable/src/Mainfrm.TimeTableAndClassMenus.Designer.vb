Partial Class Mainfrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents txtLogby As System.Windows.Forms.TextBox
    Friend WithEvents lblLogby As System.Windows.Forms.Label
    Friend WithEvents DomainPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeTableManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewEditAddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreationModuleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewEditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhaseEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenueEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeTableEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeTableFinalizationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublishTimeTableOnTheWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopTimeTableOnTheWebToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendanceSheetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendanceEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassRearrangedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassStartingLateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendanceNotEnteredReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbsenteeReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatewiseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentwiseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentwiseForPTMToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowUpMechanismToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentreWiseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnrollmentWiseToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnebyOneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowUpsReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsolidatedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntrywiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudyCentrewiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnrollmentWiseToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
End Class
