Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport4.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport4
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport4.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
