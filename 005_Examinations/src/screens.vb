Option Strict Off
Option Explicit On

' The windows Window1's menu opens that no file of the checkout holds and no class stands for
' under another name: each is the plainest window, titled as its menu item. Their items have no job.

Public Class MarkStatementReport
    Inherits Window
    Public Sub New()
        Title = "Mark Statement"
    End Sub
End Class

Public Class NaoConceptReport
    Inherits Window
    Public Sub New()
        Title = "Concept Report"
    End Sub
End Class

Public Class NaoAttendance
    Inherits Window
    Public Sub New()
        Title = "Attendance"
    End Sub
End Class

Public Class FacultyPerformance
    Inherits Window
    Public Sub New()
        Title = "Faculty Performance"
    End Sub
End Class

Public Class Copymarkingscheme
    Inherits Window
    Public Sub New()
        Title = "Copy Marking Scheme"
    End Sub
End Class

Public Class QPanalysis
    Inherits Window
    Public Sub New()
        Title = "Question Paper Analysis"
    End Sub
End Class

Public Class Apps
    Inherits Window
    Public Sub New()
        Title = "Publish to App"
    End Sub
End Class

Public Class SendMail
    Inherits Window
    Public Sub New()
        Title = "Send Mail"
    End Sub
End Class

Public Class batchwiseD
    Inherits Window
    Public Sub New()
        Title = "Batchwise"
    End Sub
End Class

Public Class FacCentreReport
    Inherits Window
    Public Sub New()
        Title = "Centrewise"
    End Sub
End Class
