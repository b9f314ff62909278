Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport21.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport21
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport21.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
