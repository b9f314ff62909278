' Holds database access objects for the form: four numbered sets of connection, adapter, command,
' dataset and command builder, plus an editing set. editTable rebuilds the editing set on each
' call. It opens a new connection from CON1, binds the positional parameters and attaches a
' command builder. It then fills a fresh dataset and binds the named table to the grid. Any later
' save must go through the daedit adapter that did the fill.
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form

    Dim phasequery = ""
    Dim colhead = ""
    Dim fldhead = ""
    ''' <summary>
    ''' An upper bound of 250 gives 251 slots, indexes 0 through 250.
    ''' </summary>
    Dim buttons(250) As ToolStripButton
    Dim bcount = 0
   
    Public conMaster1 As New SqlClient.SqlConnection
    Public daMaster1 As New SqlClient.SqlDataAdapter
    Public sqlMaster1 As New SqlClient.SqlCommand
    Public dsMaster1 As New DataSet
    Public cbs1 As New SqlClient.SqlCommandBuilder


    Public conMaster2 As New SqlClient.SqlConnection
    Public daMaster2 As New SqlClient.SqlDataAdapter
    Public sqlMaster2 As New SqlClient.SqlCommand
    Public dsMaster2 As New DataSet
    Public cbs2 As New SqlClient.SqlCommandBuilder

    Public conMaster3 As New SqlClient.SqlConnection
    Public daMaster3 As New SqlClient.SqlDataAdapter
    Public sqlMaster3 As New SqlClient.SqlCommand
    Public dsMaster3 As New DataSet
    Public cbs3 As New SqlClient.SqlCommandBuilder

    Public conMaster4 As New SqlClient.SqlConnection
    Public daMaster4 As New SqlClient.SqlDataAdapter
    Public sqlMaster4 As New SqlClient.SqlCommand
    Public dsMaster4 As New DataSet
    Public cbs4 As New SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Each editTable call replaces these, so they always refer to the most recently loaded table.
    ''' </summary>
    Public conedit As New SqlClient.SqlConnection
    Public daedit As New SqlClient.SqlDataAdapter
    Public dsedit As New DataSet
    Public cbsedit As New SqlClient.SqlCommandBuilder

    Dim conedit1 As New SqlClient.SqlConnection
    Dim daedit1 As New SqlClient.SqlDataAdapter
    Dim dsedit1 As New DataSet
    Dim cbsedit1 As New SqlClient.SqlCommandBuilder

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Fills dsedit with sqlst (values p in @p0, @p1...) as table tn and shows it editable in dg; daedit saves the edits.
    ''' </summary>
    Sub editTable(ByVal sqlst As Object, ByVal tn As Object, ByVal dg As Object, ByVal ParamArray p() As Object)
        Try
            conedit = New SqlClient.SqlConnection(CStr(CON1))
            daedit = New SqlClient.SqlDataAdapter(CStr(sqlst), conedit)
            ' An empty ParamArray has UBound -1, so no parameters are added; p = {5, "A"} binds
            ' @p0 = 5 and @p1 = "A".
            For i As Integer = 0 To UBound(p)
                daedit.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            ' The builder derives insert, update and delete commands from the select, which needs
            ' a key column in the result.
            cbsedit = New SqlClient.SqlCommandBuilder(daedit)
            ' A new DataSet stops a repeated table name from appending to earlier rows.
            dsedit = New DataSet
            daedit.Fill(dsedit, tn)
            dg.DataSource = dsedit.Tables(tn)
            dg.ReadOnly = False
            dg.AllowUserToAddRows = True
            dg.AllowUserToDeleteRows = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
