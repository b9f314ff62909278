' A form holds many ADO.NET connection, adapter, DataSet and command-builder fields, plus two
' helpers that run queries against the CON1 connection string. Loadcontrol fills a combo box from
' the first column of a result. clientsql3 rebuilds dsClient3 from a query so other code can read
' the named table. Both helpers bind their trailing arguments in order to @p0, @p1 and so on. Both
' show any error in a message box instead of passing it on to the caller.
Partial Public Class controltable1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim phasequery = ""
    Dim colhead = ""
    Dim fldhead = ""
    ''' <summary>
    ''' The array bounds run from 0 to 500, so it has 501 slots.
    ''' </summary>
    Dim buttons(500) As ToolStripButton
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
    Public conedit As New SqlClient.SqlConnection
    Public daedit As New SqlClient.SqlDataAdapter
    Public dsedit As New DataSet
    Public cbsedit As New SqlClient.SqlCommandBuilder
    Private conedit1 As New SqlClient.SqlConnection
    Private daedit1 As New SqlClient.SqlDataAdapter
    Private dsedit1 As New DataSet
    Private cbsedit1 As New SqlClient.SqlCommandBuilder
    Private conClient1 As New SqlClient.SqlConnection
    Private daClient1 As New SqlClient.SqlDataAdapter
    Private sqlClient1 As New SqlClient.SqlCommand
    Private dsClient1 As New DataSet
    Private cbc1 As New SqlClient.SqlCommandBuilder
    Private conClient2 As New SqlClient.SqlConnection
    Private daClient2 As New SqlClient.SqlDataAdapter
    Private sqlClient2 As New SqlClient.SqlCommand
    Private dsClient2 As New DataSet
    Private cbc2 As New SqlClient.SqlCommandBuilder
    Private conClient3 As New SqlClient.SqlConnection
    Private daClient3 As New SqlClient.SqlDataAdapter
    Private sqlClient3 As New SqlClient.SqlCommand
    Private dsClient3 As New DataSet
    Private cbc3 As New SqlClient.SqlCommandBuilder
    Private conedit2 As New SqlClient.SqlConnection
    Private daedit2 As New SqlClient.SqlDataAdapter
    Private dsedit2 As New DataSet
    Private cbsedit2 As New SqlClient.SqlCommandBuilder
    Private conedit3 As New SqlClient.SqlConnection
    Private daedit3 As New SqlClient.SqlDataAdapter
    Private dsedit3 As New DataSet
    Private cbsedit3 As New SqlClient.SqlCommandBuilder
    Private conedit4 As New SqlClient.SqlConnection
    Private daedit4 As New SqlClient.SqlDataAdapter
    Private dsedit4 As New DataSet
    Private cbsedit4 As New SqlClient.SqlCommandBuilder
    Private conedit5 As New SqlClient.SqlConnection
    Private daedit5 As New SqlClient.SqlDataAdapter
    Private dsedit5 As New DataSet
    Private cbsedit5 As New SqlClient.SqlCommandBuilder

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit dispose, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Lists the first column of sqlst in the combo box cb; p holds the values of @p0, @p1...
    ''' </summary>
    Sub Loadcontrol(ByVal sqlst As Object, ByVal tn As Object, ByVal cb As Object, ByVal ParamArray p() As Object)
        Try
            Dim dt As New DataTable(CStr(tn))
            ' The adapter is given a connection string, so it makes its own connection, and Fill
            ' opens and closes that connection.
            Dim da As New SqlClient.SqlDataAdapter(CStr(sqlst), CStr(CON1))
            ' An empty ParamArray gives UBound -1, so the loop is skipped. For example, p = ("X",
            ' 3) binds @p0 = "X" and @p1 = 3.
            For i As Integer = 0 To UBound(p)
                da.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            da.Fill(dt)
            ' The clear comes after Fill, so a failed query jumps to Catch and leaves the old list
            ' in place.
            cb.Items.Clear()
            For Each r As DataRow In dt.Rows
                ' Only the first column is used, so a query that returns extra columns still
                ' works.
                cb.Items.Add(r(0).ToString)
            Next
        Catch ex As Exception
            ' The caller is not told about the failure and carries on after the message.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsClient3 with sqlst (values p in @p0, @p1...) as table tn through daClient3, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql3(ByVal sqlst As Object, ByVal tn As Object, ByVal ParamArray p() As Object)
        Try
            ' The shared connection and adapter fields are replaced on every call.
            conClient3 = New SqlClient.SqlConnection(CStr(CON1))
            daClient3 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient3)
            For i As Integer = 0 To UBound(p)
                daClient3.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            ' A fresh DataSet keeps a second Fill from adding rows to the table left by an earlier
            ' call.
            dsClient3 = New DataSet
            ' If Fill throws, dsClient3 is left as the new empty DataSet, not the previous result.
            daClient3.Fill(dsClient3, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
