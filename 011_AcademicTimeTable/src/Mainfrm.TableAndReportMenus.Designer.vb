Partial Class Mainfrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToNationalAOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessFacultyMovementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassRearrangedReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassStartLateEarlyReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubjectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhasenamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhaseplancodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchlotdetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchdetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffdetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacultybatchassociationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CircularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents UpdateLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateCentralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeaveApplicationEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeaveApplicationReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlotlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacultyHouseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchHouseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacultywiseCrossTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchwiseCrossTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentreHeadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoticeBoardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassroomControllerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECampaignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
