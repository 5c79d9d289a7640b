' Stands in for OleDbConnection on the Jet OLEDB 4.0 engine. The Data Source of the Jet connection
' string names the database file; it is opened as an SQLite database through Mono.Data.Sqlite and
' created when missing. Every connection to one file shares one SQLite connection, so that the
' program's several open connections (cn, ConCommit ...) read and write side by side as under Jet.
' GetSchema answers "Tables", "Columns" and "Indexes" with OleDb's column names.
Imports System.IO

Namespace Jet
    Public Class JetConnection
        Inherits DbConnection

        Private NotInheritable Class SharedFile
            Public Db As SqliteConnection
            Public Users As Integer
        End Class
        Private Shared ReadOnly Files As New Dictionary(Of String, SharedFile)

        Private _connectionString As String = ""
        Private _path As String
        Private _file As SharedFile
        Friend PendingTransaction As JetTransaction

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If _file IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Setting("Data Source")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A fixed value, given even while closed; OleDbConnection reads it from the
                ' provider and throws when the connection is closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_file Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Db As SqliteConnection
            Get
                Return _file.Db
            End Get
        End Property

        ''' <summary>A value of the connection string; keys as Jet writes them, in any case.</summary>
        Private Function Setting(ByVal key As String) As String
            For Each part As String In _connectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                    Return part.Substring(eq + 1).Trim.Trim(""""c, "'"c)
                End If
            Next
            Return ""
        End Function

        ''' <summary>
        ''' The database file: |DataDirectory| is the application's data folder, backslashes become
        ''' slashes, and a Windows drive or network path, which can't exist here, falls back to its
        ''' file name in the program's folder.
        ''' </summary>
        Private Function FilePath() As String
            Dim ds As String = Setting("Data Source")
            If ds = "" Then Throw New InvalidOperationException("The connection string names no Data Source.")
            If ds.IndexOf("|DataDirectory|", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Dim dir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(dir) Then dir = AppDomain.CurrentDomain.BaseDirectory
                ds = Strings.Replace(ds, "|DataDirectory|", dir.TrimEnd("/"c, "\"c) & "/", Compare:=CompareMethod.Text)
            End If
            ds = ds.Replace("\"c, "/"c)
            If (ds.Length > 2 AndAlso ds(1) = ":"c AndAlso Char.IsLetter(ds(0))) OrElse ds.StartsWith("//") Then
                ds = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileName(ds))
            End If
            Return Path.GetFullPath(ds)
        End Function

        Public Overrides Sub Open()
            If _file IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim p As String = FilePath()
            SyncLock Files
                Dim f As SharedFile = Nothing
                If Not Files.TryGetValue(p, f) Then
                    If File.Exists(p) AndAlso New FileInfo(p).Length > 0 Then
                        Dim head(15) As Byte
                        Using s As FileStream = File.OpenRead(p)
                            s.Read(head, 0, 16)
                        End Using
                        If System.Text.Encoding.ASCII.GetString(head) <> "SQLite format 3" & ChrW(0) Then
                            Throw New InvalidOperationException("'" & p & "' is not a database file this Jet replacement can open (an Access .mdb file is not read here).")
                        End If
                    End If
                    JetFunctions.Register()
                    Dim IsNew As Boolean = Not File.Exists(p)
                    Dim db As New SqliteConnection("Data Source=" & p & ";Version=3")
                    db.Open()
                    f = New SharedFile With {.Db = db}
                    Files(p) = f
                    If IsNew Then Seed(f, p)
                End If
                f.Users += 1
                _file = f
                _path = p
            End SyncLock
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        ''' <summary>
        ''' A new file starts as the program's shipped database did: the Jet SQL lines of the script
        ''' named like the file (Laboratory.sql for Laboratory.mdb) in the program's folder, if any.
        ''' </summary>
        Private Sub Seed(ByVal f As SharedFile, ByVal p As String)
            Dim script As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileNameWithoutExtension(p) & ".sql")
            If Not File.Exists(script) Then Return
            _file = f
            Try
                For Each line As String In File.ReadAllLines(script)
                    If line.Trim = "" OrElse line.TrimStart.StartsWith("--") Then Continue For
                    Using c As DbCommand = CreateDbCommand()
                        c.CommandText = line
                        c.ExecuteNonQuery()
                    End Using
                Next
            Finally
                _file = Nothing
            End Try
        End Sub

        ''' <summary>Closing rolls back a transaction still pending, as Jet does.</summary>
        Public Overrides Sub Close()
            If _file Is Nothing Then Return
            If PendingTransaction IsNot Nothing Then PendingTransaction.Rollback()
            SyncLock Files
                _file.Users -= 1
                If _file.Users = 0 Then
                    _file.Db.Close()
                    Files.Remove(_path)
                End If
                _file = Nothing
            End SyncLock
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException("A Jet database file has no other databases.")
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If _file Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            If PendingTransaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            ' The isolationLevel is only recorded in the JetTransaction and not passed to SQLite.
            ' The transaction runs on the file's shared SQLite connection, so commands from every
            ' other JetConnection open on that file run inside it and are committed or rolled back
            ' with it, unlike separate OleDb connections.
            PendingTransaction = New JetTransaction(Me, _file.Db.BeginTransaction(), isolationLevel)
            Return PendingTransaction
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New JetCommand With {.Connection = Me}
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The declared type of a column, or Nothing; used by the SQL translation.</summary>
        Friend Function ColumnType(ByVal table As String, ByVal column As String) As String
            For Each c As Object() In Query("PRAGMA table_info(" & JetSql.Quote(table) & ")")
                If String.Equals(CStr(c(1)), column, StringComparison.OrdinalIgnoreCase) Then Return CStr(c(2))
            Next
            Return Nothing
        End Function

        Private Function Query(ByVal sql As String) As List(Of Object())
            Dim rows As New List(Of Object())
            Using c As SqliteCommand = _file.Db.CreateCommand()
                c.CommandText = sql
                Using r As SqliteDataReader = c.ExecuteReader()
                    While r.Read()
                        Dim a(r.FieldCount - 1) As Object
                        r.GetValues(a)
                        rows.Add(a)
                    End While
                End Using
            End Using
            Return rows
        End Function

        Public Overrides Function GetSchema() As DataTable
            ' OleDbConnection answers with its list of collections; here MetaDataCollections falls
            ' to the Case Else and throws ArgumentException.
            Return GetSchema("MetaDataCollections", Nothing)
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function

        ''' <summary>
        ''' "Tables" (restrictions catalog, schema, table, type), "Columns" (catalog, schema, table,
        ''' column) and "Indexes" (catalog, schema, index, type, table); names match in any case.
        ''' </summary>
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues As String()) As DataTable
            If _file Is Nothing Then Throw New InvalidOperationException("GetSchema requires an open and available Connection. The connection's current state is closed.")
            Dim r(4) As String
            If restrictionValues IsNot Nothing Then Array.Copy(restrictionValues, r, Math.Min(5, restrictionValues.Length))
            Dim t As New DataTable(collectionName)
            Select Case collectionName.ToUpperInvariant
                Case "TABLES"
                    ' OleDb's Tables collection also has TABLE_GUID, TABLE_PROPID, DATE_CREATED
                    ' and DATE_MODIFIED columns, which this stub leaves out.
                    AddColumns(t, "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE", "DESCRIPTION")
                    ' Only rows of type TABLE are given; Jet under OleDb also lists views and
                    ' system tables with their own TABLE_TYPE values.
                    If r(3) Is Nothing OrElse r(3).Equals("TABLE", StringComparison.OrdinalIgnoreCase) Then
                        For Each name As String In TableNames(r(2))
                            t.Rows.Add(DBNull.Value, DBNull.Value, name, "TABLE", DBNull.Value)
                        Next
                    End If
                Case "COLUMNS"
                    ' A shorter set of columns than OleDb's Columns collection, which also carries
                    ' COLUMN_GUID, COLUMN_PROPID, COLUMN_FLAGS, TYPE_GUID and others.
                    AddColumns(t, "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "COLUMN_NAME", "ORDINAL_POSITION", "COLUMN_HASDEFAULT", "COLUMN_DEFAULT",
                               "IS_NULLABLE", "DATA_TYPE", "CHARACTER_MAXIMUM_LENGTH", "NUMERIC_PRECISION", "NUMERIC_SCALE")
                    For Each table As String In TableNames(r(2))
                        For Each c As Object() In Query("PRAGMA table_info(" & JetSql.Quote(table) & ")")
                            If r(3) IsNot Nothing AndAlso Not String.Equals(CStr(c(1)), r(3), StringComparison.OrdinalIgnoreCase) Then Continue For
                            Dim decl As String = CStr(c(2))
                            Dim size As String() = {}
                            If decl.Contains("(") Then size = decl.Substring(decl.IndexOf("("c) + 1).Split(")"c)(0).Split(","c)
                            Dim isText As Boolean = ClrType(decl) Is GetType(String)
                            t.Rows.Add(DBNull.Value, DBNull.Value, table, CStr(c(1)), CLng(c(0)) + 1, Not TypeOf c(4) Is DBNull, c(4), CLng(c(3)) = 0, OleDbTypeCode(decl),
                                       If(isText AndAlso size.Length > 0, CObj(CLng(size(0))), DBNull.Value),
                                       If(Not isText AndAlso size.Length > 0, CObj(CInt(size(0))), DBNull.Value),
                                       If(size.Length > 1, CObj(CShort(size(1))), DBNull.Value))
                        Next
                    Next
                Case "INDEXES"
                    AddColumns(t, "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "INDEX_CATALOG", "INDEX_SCHEMA", "INDEX_NAME", "PRIMARY_KEY", "UNIQUE",
                               "ORDINAL_POSITION", "COLUMN_NAME")
                    ' Indexes SQLite makes by itself have no sql and are skipped, so a primary key
                    ' declared inside CREATE TABLE is not listed, while OleDb lists it.
                    For Each ix As Object() In Query("SELECT name, tbl_name, sql FROM sqlite_master WHERE type = 'index' AND sql IS NOT NULL ORDER BY tbl_name, name")
                        Dim table As String = CStr(ix(1)), name As String = CStr(ix(0))
                        If name.StartsWith(table & ".", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(table.Length + 1)
                        If r(4) IsNot Nothing AndAlso Not String.Equals(table, r(4), StringComparison.OrdinalIgnoreCase) Then Continue For
                        If r(2) IsNot Nothing AndAlso Not String.Equals(name, r(2), StringComparison.OrdinalIgnoreCase) Then Continue For
                        Dim unique As Boolean = CStr(ix(2)).StartsWith("CREATE UNIQUE", StringComparison.OrdinalIgnoreCase)
                        For Each c As Object() In Query("PRAGMA index_info(" & JetSql.Quote(CStr(ix(0))) & ")")
                            ' PRIMARY_KEY is always False here, whereas OleDb marks the primary
                            ' key index with True.
                            t.Rows.Add(DBNull.Value, DBNull.Value, table, DBNull.Value, DBNull.Value, name, False, unique, CLng(c(0)) + 1, CStr(c(2)))
                        Next
                    Next
                Case Else
                    ' Any other collection, such as Views, Procedures, DataTypes or Restrictions,
                    ' throws here, though OleDb provides them.
                    Throw New ArgumentException("The requested collection (" & collectionName & ") is not defined.")
            End Select
            Return t
        End Function

        Private Function TableNames(ByVal only As String) As List(Of String)
            Dim names As New List(Of String)
            For Each row As Object() In Query("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' ORDER BY name")
                If only Is Nothing OrElse String.Equals(CStr(row(0)), only, StringComparison.OrdinalIgnoreCase) Then names.Add(CStr(row(0)))
            Next
            Return names
        End Function

        Private Shared Sub AddColumns(ByVal t As DataTable, ByVal ParamArray names As String())
            For Each n As String In names
                t.Columns.Add(n, GetType(Object))
            Next
        End Sub
    End Class

    ''' <summary>Stands in for OleDbTransaction: commits or rolls back the shared SQLite connection's work.</summary>
    Public NotInheritable Class JetTransaction
        Inherits DbTransaction

        Private _connection As JetConnection
        Private ReadOnly _level As IsolationLevel
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal connection As JetConnection, ByVal inner As SqliteTransaction, ByVal level As IsolationLevel)
            _connection = connection
            Me.Inner = inner
            _level = If(level = IsolationLevel.Unspecified, IsolationLevel.ReadCommitted, level)
        End Sub

        ''' <summary>Nothing once committed or rolled back, as OleDb has it.</summary>
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _level
            End Get
        End Property

        Public Overrides Sub Commit()
            Complete().Commit()
        End Sub

        Public Overrides Sub Rollback()
            Complete().Rollback()
        End Sub

        Private Function Complete() As SqliteTransaction
            If _connection Is Nothing Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            _connection.PendingTransaction = Nothing
            _connection = Nothing
            Return Inner
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _connection IsNot Nothing Then Rollback()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
