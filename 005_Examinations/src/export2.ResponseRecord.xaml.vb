' Adds a private record type with one loosely typed student identifier to a WPF window class.
Imports System.Data.SqlClient
Imports Microsoft.Windows.Controls
Imports Xceed.Wpf.Toolkit.BusyIndicator


Partial Public Class export2
    Inherits System.Windows.Window

    Private Structure resp
        Public StudentID As Object
    End Structure


End Class
