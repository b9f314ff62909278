Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report studreport3.rpt (the layout is not in the checkout).
''' </summary>
Public Class studreport3
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "studreport3.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
