' Stand-in: System.Data.OleDb's data adapter and command builder (see OleDbConnection.vb). Fill
' and Update run through the provider's own adapter (SqlDataAdapter, or SQLite's for Jet) and,
' where a command builder is attached, the provider's command builder.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Private Function Connection() As OleDbConnection
            For Each c In {SelectCommand, InsertCommand, UpdateCommand, DeleteCommand}
                If c IsNot Nothing AndAlso c.Connection IsNot Nothing Then Return c.Connection
            Next
            Throw New InvalidOperationException("The data adapter has no command with a connection.")
        End Function

        ''' <summary>Runs job on the provider's adapter holding this adapter's commands (and builder).</summary>
        Friend Function Run(Of T)(ByVal job As Func(Of DbDataAdapter, DbCommandBuilder, T), ByVal changes As Boolean) As T
            Dim conn = Connection()
            Dim provider = conn.Connect()
            Try
                Dim a = conn.Factory.CreateDataAdapter()
                a.MissingSchemaAction = MissingSchemaAction
                a.MissingMappingAction = MissingMappingAction
                a.AcceptChangesDuringFill = AcceptChangesDuringFill
                a.AcceptChangesDuringUpdate = AcceptChangesDuringUpdate
                a.ContinueUpdateOnError = ContinueUpdateOnError
                For Each m As DataTableMapping In TableMappings
                    a.TableMappings.Add(DirectCast(DirectCast(m, ICloneable).Clone(), DataTableMapping))
                Next
                If SelectCommand IsNot Nothing Then a.SelectCommand = SelectCommand.CreateProviderCommand(provider)
                If InsertCommand IsNot Nothing Then a.InsertCommand = InsertCommand.CreateProviderCommand(provider)
                If UpdateCommand IsNot Nothing Then a.UpdateCommand = UpdateCommand.CreateProviderCommand(provider)
                If DeleteCommand IsNot Nothing Then a.DeleteCommand = DeleteCommand.CreateProviderCommand(provider)
                Dim b As DbCommandBuilder = Nothing
                If Builder IsNot Nothing Then
                    b = conn.Factory.CreateCommandBuilder()
                    b.DataAdapter = a
                End If
                Dim result = job(a, b)
                If changes Then conn.Changed()
                Return result
            Finally
                conn.Release()
            End Try
        End Function

        ''' <summary>
        ''' The command and behavior arguments are ignored: the provider's adapter fills from its
        ''' own copy of SelectCommand, built in Run, with its default command behavior.
        ''' </summary>
        Protected Overrides Function Fill(ByVal dataSet As DataSet, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal srcTable As String, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
            Return Run(Function(a, b) a.Fill(dataSet, startRecord, maxRecords, srcTable), False)
        End Function

        Protected Overrides Function Fill(ByVal dataTables() As DataTable, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
            Return Run(Function(a, b) a.Fill(startRecord, maxRecords, dataTables), False)
        End Function

        ''' <summary>
        ''' tableMapping is ignored: the provider's adapter finds the rows' table through the
        ''' mappings copied in Run.
        ''' </summary>
        Protected Overrides Function Update(ByVal dataRows() As DataRow, ByVal tableMapping As DataTableMapping) As Integer
            Return Run(Function(a, b) a.Update(dataRows), True)
        End Function
    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Inherits Component

        Private _adapter As OleDbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        ''' <summary>
        ''' System.Data.OleDb's builder starts with empty quote strings. These [ and ] defaults are
        ''' never handed to the provider's builder in Run, so they have no effect on the SQL it
        ''' generates.
        ''' </summary>
        Public Property QuotePrefix As String = "["
        Public Property QuoteSuffix As String = "]"

        Public Property DataAdapter As OleDbDataAdapter
            Get
                Return _adapter
            End Get
            Set(ByVal value As OleDbDataAdapter)
                If _adapter IsNot Nothing Then _adapter.Builder = Nothing
                _adapter = value
                If value IsNot Nothing Then value.Builder = Me
            End Set
        End Property

        Public Function GetInsertCommand() As OleDbCommand
            Return Generated(Function(b) b.GetInsertCommand())
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Return Generated(Function(b) b.GetUpdateCommand())
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Return Generated(Function(b) b.GetDeleteCommand())
        End Function

        ''' <summary>The provider builder's command, written back with ? placeholders.</summary>
        Private Function Generated(ByVal pick As Func(Of DbCommandBuilder, DbCommand)) As OleDbCommand
            Return _adapter.Run(
                Function(a, b)
                    Dim inner = pick(b)
                    Dim c As New OleDbCommand(Regex.Replace(inner.CommandText, "@p\d+", "?"), _adapter.SelectCommand.Connection)
                    For Each q As DbParameter In inner.Parameters
                        c.Parameters.Add(New OleDbParameter() With {.ParameterName = "?", .DbType = q.DbType, .Size = q.Size, .Direction = q.Direction,
                            .SourceColumn = q.SourceColumn, .SourceVersion = q.SourceVersion, .SourceColumnNullMapping = q.SourceColumnNullMapping})
                    Next
                    Return c
                End Function, False)
        End Function
    End Class

End Namespace
