Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport5.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport5
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport5.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
