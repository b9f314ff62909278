Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport33.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport33
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport33.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
