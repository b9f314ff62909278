Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper for the report QPREPORT.rpt (the layout is not in the checkout).
''' </summary>
Public Class QPREPORT
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "QPREPORT.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
