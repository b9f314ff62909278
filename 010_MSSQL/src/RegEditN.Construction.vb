Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class RegEditN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Created with each form instance, before InitializeComponent runs.
    ''' </summary>
    Dim report1 As New Halltcket
    Public cale = 0
    Public ecode = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skip when called from a finalizer, or when the designer created no components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
