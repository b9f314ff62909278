Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report CrystalReport38.rpt (the layout is not in the checkout).
''' </summary>
Public Class CrystalReport38
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport38.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
