Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport2.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
