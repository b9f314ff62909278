' The plainest forms for screens that the menus and buttons open and that no file of the first
' commit holds (none stands under another name): a window with its caption and only the members
' that callers use. They have no job to run.

Public Class wizard1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each constructor in this file first runs the base Form constructor implicitly, then sets
    ''' Text, which is the title-bar caption. Nothing else is set here, so size and position keep
    ''' the Form defaults.
    ''' </summary>
    Public Sub New()
        Me.Text = "Wizard"
    End Sub
End Class

''' <summary>
''' Reports is the only class in this file with a member besides its constructor, so it alone can
''' have its caption changed after it is created.
''' </summary>
Public Class Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption set here stays until loadreport replaces it, so a Reports window opened without
    ''' that call keeps this plain title.
    ''' </summary>
    Public Sub New()
        Me.Text = "Time Table Report"
    End Sub

    ''' <summary>
    ''' Only the caption changes. The fixed title and the two arguments are joined with single
    ''' spaces, so sccode "C1" and batch "B2" give "Time Table Report C1 B2". Each call rebuilds the
    ''' whole caption from the fixed text, so repeated calls do not stack suffixes. A Nothing
    ''' argument joins as empty text.
    ''' </summary>
    Public Sub loadreport(ByVal sccode As String, ByVal batch As String)
        Me.Text = "Time Table Report " & sccode & " " & batch
    End Sub
End Class

Public Class Central
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing in these classes is Shared, so each New call makes an independent window, and two
    ''' instances of one form can be open at once with the same caption.
    ''' </summary>
    Public Sub New()
        Me.Text = "Import to Local"
    End Sub
End Class

Public Class BatchDetailsEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Batch Details Entry"
    End Sub
End Class

Public Class BatchDetailsViewEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Batch Details View/Edit"
    End Sub
End Class

Public Class BatchDetailsSync
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Batch Details Sync"
    End Sub
End Class

Public Class Venue
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Venue Entry"
    End Sub
End Class

Public Class TimetableEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "TimeTable Entry"
    End Sub
End Class

Public Class TimeTableFinalization
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "TimeTable Finalization"
    End Sub
End Class

Public Class TimeTablePublish
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Publish TimeTable on the Web"
    End Sub
End Class

Public Class AttendanceSheetRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Attendance Sheet"
    End Sub
End Class

Public Class Attendance_Entry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every caption in this file is a fixed string literal with no resource lookup, so renaming a
    ''' screen's title means editing the string in its constructor.
    ''' </summary>
    Public Sub New()
        Me.Text = "Attendance Entry"
    End Sub
End Class

Public Class FollowupCentrewise
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "FollowUp Centre wise"
    End Sub
End Class

Public Class Followup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "FollowUp One-by-One"
    End Sub
End Class

Public Class FollowupRep1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Follow Ups Report Consolidated"
    End Sub
End Class

Public Class FollowupEnrollmentwiseRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Follow Ups Report Enrollment wise"
    End Sub
End Class

Public Class FollowupBatchwiseRep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FollowupBatchwiseRep and FollowupBatchwiseGenRep differ only in the last word of their
    ''' captions, which is the only visible way a user tells the two windows apart.
    ''' </summary>
    Public Sub New()
        Me.Text = "Follow Ups Report Batchwise Attendance"
    End Sub
End Class

Public Class FollowupBatchwiseGenRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Follow Ups Report Batchwise General"
    End Sub
End Class

Public Class FollowupGeneral
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "General FollowUp"
    End Sub
End Class

Public Class StaffDetailsView
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Staff Details View"
    End Sub
End Class

Public Class StaffHolidayEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Staff Holiday Entry"
    End Sub
End Class

Public Class StaffLeaveEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Staff Leave Entry"
    End Sub
End Class

Public Class StaffExplanation
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Explanation Required"
    End Sub
End Class

Public Class ExportStaffIO
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Staff In and Out Export"
    End Sub
End Class

Public Class BatchAssociationView
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Batch Association View"
    End Sub
End Class

Public Class FacultyPTM
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Publish Faculty Data"
    End Sub
End Class

Public Class FacultyHouseRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Faculty House Report"
    End Sub
End Class

Public Class BatchHouseRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Batch House Report"
    End Sub
End Class

Public Class FacultywiseCrossTabRep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Facultywise CrossTab Report"
    End Sub
End Class

Public Class MeetingFollowEditSched
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Edit Schedule"
    End Sub
End Class

Public Class StudentFBNAOMail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Student Feedback Mail"
    End Sub
End Class
