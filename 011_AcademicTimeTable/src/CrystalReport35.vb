Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport35.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport35
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport35.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
