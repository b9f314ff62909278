Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport23.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport23
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport23.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
