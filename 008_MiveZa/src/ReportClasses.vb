Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

' The report classes Home and feecalc create, as Crystal generates them from their .rpt files (the
' layouts are not in the checkout): each names its report resource.

Public Class TestResultReport
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "TestResultReport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class Fcalcr
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Fcalcr.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class feecalcrpt
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "feecalcrpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class DepositslipMRpt
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DepositslipMRpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
