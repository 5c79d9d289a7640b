' Stands in for OleDbCommand on the Jet engine: it checks connection and transaction as OleDb does,
' turns the Jet SQL into SQLite's (JetSql), runs it through a Mono.Data.Sqlite command and hands the
' rows back through a JetDataReader. Parameters are Mono.Data.Sqlite's, named (@p) or positional (?).
Namespace Jet
    Public Class JetCommand
        Inherits DbCommand

        Private ReadOnly _inner As New SqliteCommand
        Private _connection As JetConnection
        Private _transaction As JetTransaction
        Private _text As String = ""
        Private _type As CommandType = CommandType.Text

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                _inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _type
            End Get
            Set(ByVal value As CommandType)
                ' OleDbCommand also accepts StoredProcedure and TableDirect; this stub refuses
                ' every type but Text.
                If value <> CommandType.Text Then Throw New NotSupportedException("Only CommandType.Text is supported.")
                _type = value
            End Set
        End Property

        ''' <summary>
        ''' Starts False here, while OleDbCommand's DesignTimeVisible starts True.
        ''' </summary>
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = DirectCast(value, JetConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As DbTransaction)
                _transaction = DirectCast(value, JetTransaction)
            End Set
        End Property

        Public Overrides Sub Cancel()
            _inner.Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, not even a connection check; OleDbCommand.Prepare needs an
        ''' open connection and prepares the command on the provider.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqliteParameter
        End Function

        ''' <summary>OleDb's checks of connection and transaction, then the SQLite command ready to run.</summary>
        Private Sub Bind(ByVal method As String)
            If _connection Is Nothing Then Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            Dim pending As JetTransaction = _connection.PendingTransaction
            If pending IsNot Nothing AndAlso _transaction Is Nothing Then
                Throw New InvalidOperationException(method & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.  The Transaction property of the command has not been initialized.")
            ElseIf pending IsNot Nothing AndAlso _transaction IsNot pending Then
                Throw New InvalidOperationException("The transaction is either not associated with the current connection or has been completed.")
            ElseIf pending Is Nothing AndAlso _transaction IsNot Nothing AndAlso _transaction.Connection IsNot Nothing Then
                Throw New InvalidOperationException("The transaction is either not associated with the current connection or has been completed.")
            End If
            _inner.Connection = _connection.Db
            _inner.Transaction = If(pending Is Nothing, Nothing, pending.Inner)
            _inner.CommandText = JetSql.Translate(_text, AddressOf _connection.ColumnType)
            ' Jet's True is -1, and dates are stored as JetTypes.DateFormat text.
            For Each p As SqliteParameter In _inner.Parameters
                If TypeOf p.Value Is Boolean Then
                    p.Value = If(CBool(p.Value), -1, 0)
                    p.DbType = DbType.Int32
                ElseIf TypeOf p.Value Is DateTime Then
                    p.Value = CDate(p.Value).ToString(DateFormat, CultureInfo.InvariantCulture)
                    p.DbType = DbType.String
                End If
            Next
            If Environment.GetEnvironmentVariable("JET_SQL_TRACE") = "1" Then Console.Error.WriteLine("JET: " & _text & vbLf & "  => " & _inner.CommandText)
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Bind("ExecuteNonQuery")
            Return _inner.ExecuteNonQuery()
        End Function

        ''' <summary>The first column of the first row, Nothing when there is no row.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using r As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                If r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Bind("ExecuteReader")
            Using r As SqliteDataReader = _inner.ExecuteReader()
                ' Of behavior only CloseConnection is used; SingleRow, SchemaOnly, KeyInfo and the
                ' other flags that OleDbCommand hands to the provider are ignored.
                Return New JetDataReader(r, If((behavior And CommandBehavior.CloseConnection) <> 0, _connection, Nothing))
            End Using
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
