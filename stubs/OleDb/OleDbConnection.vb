' Stand-in: System.Data.OleDb, whose Mono build throws NotImplementedException. VB source that
' each part using OLE DB compiles in (<Compile Include="../../stubs/OleDb/*.vb" />): a type in the
' part's own source wins over System.Data's, so no call changes. Only the members the code calls.
' Provider=SQLOLEDB / SQLNCLI (or none) hands on to SqlClient on the same server; Jet and ACE
' (Excel workbooks, .mdb files) hand on to OfficeStandIn.JetDatabase (stubs/Office).
Imports System.Data.Common
Imports OfficeStandIn

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _sql As DbConnection
        Private _jet As JetDatabase
        Private _open As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Private Function Keys() As DbConnectionStringBuilder
            Return New DbConnectionStringBuilder() With {.ConnectionString = _connectionString}
        End Function

        Private Function Key(ByVal ParamArray names() As String) As String
            Dim b = Keys()
            For Each n In names
                If b.ContainsKey(n) Then Return CStr(b(n))
            Next
            Return ""
        End Function

        Public ReadOnly Property Provider As String
            Get
                Return Key("Provider")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Key("Initial Catalog", "Database")
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Key("Data Source", "Server")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return If(_sql IsNot Nothing AndAlso _sql.State = ConnectionState.Open, _sql.ServerVersion, "")
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_open, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        Friend ReadOnly Property IsJet As Boolean
            Get
                Return JetDatabase.IsJet(_connectionString)
            End Get
        End Property

        Friend ReadOnly Property Jet As JetDatabase
            Get
                Return _jet
            End Get
        End Property

        Friend ReadOnly Property Factory As DbProviderFactory
            Get
                Return If(IsJet, JetDatabase.Factory, SqlClient.SqlClientFactory.Instance)
            End Get
        End Property

        ''' <summary>The connection string for SqlClient: the OLE DB one without its Provider.</summary>
        Friend Shared Function SqlConnectionString(ByVal connectionString As String) As String
            Dim b As New DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            b.Remove("Provider")
            Return b.ConnectionString
        End Function

        Public Overrides Sub Open()
            If _open Then Throw New InvalidOperationException("The connection is already open.")
            Connect()
            _open = True
        End Sub

        ''' <summary>The provider's open connection (opened here when the caller has not opened this one).</summary>
        Friend Function Connect() As DbConnection
            If IsJet Then
                If _jet Is Nothing Then _jet = JetDatabase.Open(_connectionString)
                Return _jet.Connection
            End If
            If _sql Is Nothing Then _sql = New SqlClient.SqlConnection(SqlConnectionString(_connectionString))
            If _sql.State <> ConnectionState.Open Then _sql.Open()
            Return _sql
        End Function

        ''' <summary>Ends what Connect opened when the caller had not opened this connection.</summary>
        Friend Sub Release()
            If Not _open Then CloseProvider()
        End Sub

        ''' <summary>A statement changed a workbook: write it back to its file.</summary>
        Friend Sub Changed()
            If _jet IsNot Nothing Then _jet.Save()
        End Sub

        Private Sub CloseProvider()
            If _jet IsNot Nothing Then _jet.Dispose()
            _jet = Nothing
            If _sql IsNot Nothing Then _sql.Dispose()
            _sql = Nothing
        End Sub

        Public Overrides Sub Close()
            CloseProvider()
            _open = False
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Connect().ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Connect().BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>The tables of the database (the sheets of a workbook, as "Sheet1$").</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            If Not _open Then Throw New InvalidOperationException("The connection is not open.")
            If IsJet Then Return _jet.GetTables()
            Return _sql.GetSchema("Tables")
        End Function
    End Class

End Namespace
