' Stand-in: System.Data.OleDb's command and parameters (see OleDbConnection.vb). A command runs
' as the provider's command: "?" placeholders become @p1, @p2... for SqlClient and stay "?" for
' the Jet stand-in, the parameters taken in order.
Imports System.Data.Common
Imports System.Text

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        [Boolean] = 11
        [Variant] = 12
        [Decimal] = 14
        TinyInt = 16
        BigInt = 20
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
    End Enum

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As DbTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' No range check: System.Data.OleDb throws ArgumentException for a negative timeout, while
        ''' here any value is kept and only reaches the provider's command when it runs.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>
        ''' An empty body: System.Data.OleDb's Cancel tries to stop a command that is running, while
        ''' here nothing happens and the statement runs on.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' An empty body: System.Data.OleDb's Prepare asks the provider to prepare the statement
        ''' and throws when the connection is not open, while here nothing happens and no connection
        ''' is needed.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(CommandText, _connection) With {.CommandType = CommandType, .CommandTimeout = CommandTimeout, .Transaction = Transaction, .UpdatedRowSource = UpdatedRowSource}
            For Each p As OleDbParameter In _parameters
                c.Parameters.Add(DirectCast(p.Clone(), OleDbParameter))
            Next
            Return c
        End Function

        Private Function OpenConnection() As DbConnection
            If _connection Is Nothing Then Throw New InvalidOperationException("The command has no connection.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command's connection is not open.")
            Return _connection.Connect()
        End Function

        ''' <summary>This command as a command of the provider behind the connection.</summary>
        Friend Function CreateProviderCommand(ByVal provider As DbConnection) As DbCommand
            Dim jet = _connection.IsJet
            Dim inner = provider.CreateCommand()
            inner.CommandType = CommandType
            inner.CommandTimeout = CommandTimeout
            inner.Transaction = Transaction
            Dim sql = If(CommandText, "")
            Dim placeholders = 0
            If jet Then
                sql = _connection.Jet.Translate(sql)
            ElseIf CommandType = CommandType.Text Then
                sql = NamePlaceholders(sql, placeholders)
            End If
            inner.CommandText = sql
            For i = 0 To _parameters.Count - 1
                Dim p = _parameters(i)
                Dim q = inner.CreateParameter()
                ' System.Data.OleDb binds parameters by position alone and ignores their names.
                ' Here a text command with no ? hands each name to the SqlClient command, so the
                ' names must match the @names in the text. When the text has placeholders, the
                ' names become @p1, @p2... in collection order.
                If Not jet Then q.ParameterName = If(placeholders > 0, "@p" & (i + 1), p.ParameterName)
                If p.TypeSet Then q.DbType = p.DbType
                If p.Size > 0 Then q.Size = p.Size
                q.Direction = p.Direction
                q.SourceColumn = p.SourceColumn
                q.SourceVersion = p.SourceVersion
                q.SourceColumnNullMapping = p.SourceColumnNullMapping
                q.Value = If(p.Value, DBNull.Value)
                inner.Parameters.Add(q)
            Next
            Return inner
        End Function

        ''' <summary>Replaces each ? outside quotes and brackets by @p1, @p2...</summary>
        Friend Shared Function NamePlaceholders(ByVal sql As String, ByRef count As Integer) As String
            Dim sb As New StringBuilder()
            Dim close As Char = Nothing
            For Each ch In sql
                If close <> Nothing Then
                    If ch = close Then close = Nothing
                    sb.Append(ch)
                ElseIf ch = "'"c OrElse ch = """"c Then
                    close = ch
                    sb.Append(ch)
                ElseIf ch = "["c Then
                    close = "]"c
                    sb.Append(ch)
                ElseIf ch = "?"c Then
                    count += 1
                    sb.Append("@p").Append(count)
                Else
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Sub CopyBack(ByVal inner As DbCommand)
            For i = 0 To _parameters.Count - 1
                If _parameters(i).Direction <> ParameterDirection.Input Then _parameters(i).Value = inner.Parameters(i).Value
            Next
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using inner = CreateProviderCommand(OpenConnection())
                Dim n = inner.ExecuteNonQuery()
                CopyBack(inner)
                _connection.Changed()
                Return n
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using inner = CreateProviderCommand(OpenConnection())
                Dim v = inner.ExecuteScalar()
                CopyBack(inner)
                Return v
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ' CommandBehavior.CloseConnection is dropped here, so closing the reader leaves the
            ' OleDbConnection open; in System.Data.OleDb that flag closes the connection along
            ' with the reader.
            Return CreateProviderCommand(OpenConnection()).ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private _type As OleDbType = OleDbType.VarWChar
        Friend TypeSet As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType, size)
            SourceColumn = srcColumn
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return _type
            End Get
            Set(ByVal value As OleDbType)
                _type = value
                TypeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Select Case _type
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.TinyInt : Return DbType.Byte
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal, OleDbType.Numeric : Return DbType.Decimal
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.Date, OleDbType.DBTimeStamp : Return DbType.DateTime
                    Case OleDbType.DBDate : Return DbType.Date
                    Case OleDbType.DBTime : Return DbType.Time
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Binary, OleDbType.VarBinary : Return DbType.Binary
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
                    Case OleDbType.Variant : Return DbType.Object
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(ByVal value As DbType)
                Select Case value
                    Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                    Case DbType.Int32 : OleDbType = OleDbType.Integer
                    Case DbType.Int64 : OleDbType = OleDbType.BigInt
                    ' System.Data.OleDb maps DbType.Byte to OleDbType.UnsignedTinyInt and keeps
                    ' TinyInt for SByte. Here Byte becomes TinyInt, and SByte and the unsigned
                    ' types fall to VarWChar through the Else case.
                    Case DbType.Byte : OleDbType = OleDbType.TinyInt
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Currency : OleDbType = OleDbType.Currency
                    Case DbType.Decimal : OleDbType = OleDbType.Decimal
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.DateTime : OleDbType = OleDbType.DBTimeStamp
                    Case DbType.Date : OleDbType = OleDbType.DBDate
                    Case DbType.Time : OleDbType = OleDbType.DBTime
                    Case DbType.Guid : OleDbType = OleDbType.Guid
                    Case DbType.Binary : OleDbType = OleDbType.VarBinary
                    Case DbType.AnsiString, DbType.AnsiStringFixedLength : OleDbType = OleDbType.VarChar
                    Case DbType.Object : OleDbType = OleDbType.Variant
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _type = OleDbType.VarWChar
            TypeSet = False
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                ' A name not in the collection gives -1 from IndexOf, so the list throws
                ' ArgumentOutOfRangeException, where System.Data.OleDb throws
                ' IndexOutOfRangeException; the other by-name members here do the same.
                Return _items(IndexOf(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                _items(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            ' No checks: System.Data.OleDb throws ArgumentNullException for Nothing, and
            ' ArgumentException for a parameter already in this or another collection. Here both
            ' are stored, and a value of another type throws InvalidCastException from the cast.
            _items.Add(DirectCast(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            _items.Add(value)
            Return value
        End Function

        <Obsolete("Add(String, Object) has been deprecated. Use AddWithValue(String, Object).")>
        Public Overloads Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            ' Removing a parameter that is not in the collection does nothing here, whereas
            ' System.Data.OleDb throws ArgumentException.
            _items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

End Namespace
