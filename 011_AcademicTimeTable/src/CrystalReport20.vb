Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport20.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport20
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport20.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
