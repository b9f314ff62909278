Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

' The report classes the screens create, as Crystal generates them from their .rpt files (the
' layouts are not in the checkout): each names its report resource, like CentreEnrollwise.

Public Class snj21
    Inherits ReportClass

    ''' <summary>
    ''' The base ReportClass uses ResourceName to find the layout embedded in the assembly. The
    ''' getter returns a constant and the setter is empty, so any assignment is ignored and every
    ''' instance loads the same layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' The string must match the embedded resource's name, including case and extension, or
            ' the report cannot be found. Renaming the .rpt file means changing this string too.
            Return "snj21.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' snj2 and snj21 are separate classes with separate resources. Only the string tells them apart,
''' so swapping the two strings would swap the layouts the screens print.
''' </summary>
Public Class snj2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "snj2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' The resource string keeps the capital S of its file name, just as the lower-case snj classes
''' keep their lower-case names.
''' </summary>
Public Class Snj6
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Snj6.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Snj5
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Snj5.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Snj4
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Snj4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class snj3
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "snj3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class ecount
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "ecount.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class RCount
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RCount.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' FeeCollection, like its neighbours, adds nothing but the resource name. Anything else the report
''' needs is set through the inherited ReportClass members.
''' </summary>
Public Class FeeCollection
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "FeeCollection.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class CashFlowRep1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CashFlowRep1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class CentrePgmNamewise
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CentrePgmNamewise.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class eupdate
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "eupdate.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class FGS
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "FGS.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Instruments
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Instruments.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' Halltcket must stay spelled exactly as the resource is. Changing the string alone breaks the
''' lookup.
''' </summary>
Public Class Halltcket
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Halltcket.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class edate
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "edate.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' Enrollment_Count21 and Enrollment_Count22 name two distinct layouts. Here, as in every class in
''' this file, the class name and the resource string agree.
''' </summary>
Public Class Enrollment_Count21
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Enrollment_Count21.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Enrollment_Count22
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Enrollment_Count22.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' enrollmentcount is a separate resource from the two Enrollment_Count classes above, not another
''' name for either.
''' </summary>
Public Class enrollmentcount
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "enrollmentcount.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' centrevsprog and progvscentre below are separate layouts, each with its own resource.
''' </summary>
Public Class centrevsprog
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "centrevsprog.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class progvscentre
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "progvscentre.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class receipttrans
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "receipttrans.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class RoomDoor
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RoomDoor.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class seatlabels
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "seatlabels.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' attendancen1 and attendancen2 differ only in their resource strings.
''' </summary>
Public Class attendancen1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "attendancen1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class attendancen2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "attendancen2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class cntlsheetn
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "cntlsheetn.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' Maindoorn and Maindoorn1 below each point at their own layout.
''' </summary>
Public Class Maindoorn
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Maindoorn.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Maindoorn1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Maindoorn1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' verifyn follows the same pattern as the rest: a fixed resource name with a setter that ignores
''' assignments.
''' </summary>
Public Class verifyn
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "verifyn.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
