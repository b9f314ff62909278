Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

' The report classes the screens create, as Crystal generates them from their .rpt files (the
' layouts are not in the checkout): each names its report resource, as the classes beside it do.

Public Class batch
    Inherits ReportClass

    ''' <summary>
    ''' ResourceName gives the report's file name; the setter discards its value, so every read
    ''' returns this same constant whatever a caller assigns.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "batch.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' FullResourceName prefixes the file name with Examinations, the namespace the part's settings
    ''' live under, so the two properties must name the same file; renaming one without the other
    ''' points them at different resources.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.batch.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' Same pattern as batch: each class below overrides both names and ignores any assignment to them.
''' </summary>
Public Class batch_concept
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The underscore is kept in the file name: batch and batch_concept are separate
            ' reports.
            Return "batch_concept.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.batch_concept.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class facultyreport1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' facultyreport1 and facultyreport, below, are distinct resources; the trailing digit
            ' is part of the name.
            Return "facultyreport1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.facultyreport1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class facultyreport
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "facultyreport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.facultyreport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Concept
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The name keeps its capital C, matching the class name Concept.
            Return "Concept.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.Concept.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Markingscheme_rpt
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Here the suffix _rpt is part of the class name and so also of the file name, giving
            ' Markingscheme_rpt.rpt.
            Return "Markingscheme_rpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.Markingscheme_rpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class nperf
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "nperf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.nperf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class nperfP
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' nperfP differs from nperf only by the trailing P, yet names its own file.
            Return "nperfP.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.nperfP.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class evalreport
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' evalreport and evalreport_full, below, each name their own layout, so choosing the
            ' class chooses the report.
            Return "evalreport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Examinations.evalreport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class evalreport_full
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "evalreport_full.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The full name follows the same rule as every other class here: Examinations, a dot,
            ' then the file name.
            Return "Examinations.evalreport_full.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class testschedule_rpt
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "testschedule_rpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' testschedule_rpt likewise carries _rpt into both names.
            Return "Examinations.testschedule_rpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
