Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report correct.rpt (the layout is not in the checkout).
''' </summary>
Public Class correct
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "correct.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
