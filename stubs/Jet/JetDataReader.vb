' Stands in for OleDbDataReader on the Jet engine. It reads the whole result at once, which frees the
' shared SQLite connection for the program's next command while this reader is still open, and gives
' each column the type OleDb gives its Jet type (Long as Integer, Bit as Boolean, Numeric as Decimal,
' DateTime as Date, Null as DBNull). A calculated column takes the type of the values it holds.
Namespace Jet
    Public NotInheritable Class JetDataReader
        Inherits DbDataReader

        Private ReadOnly _names As String()
        Private ReadOnly _decls As String()
        Private ReadOnly _types As Type()
        Private ReadOnly _rows As New List(Of Object())
        Private ReadOnly _affected As Integer
        Private ReadOnly _closeConnection As JetConnection
        Private _row As Integer = -1
        Private _closed As Boolean

        Friend Sub New(ByVal r As SqliteDataReader, ByVal closeConnection As JetConnection)
            _closeConnection = closeConnection
            Dim n As Integer = r.FieldCount
            ReDim _names(n - 1), _decls(n - 1), _types(n - 1)
            For i As Integer = 0 To n - 1
                _names(i) = r.GetName(i)
                _decls(i) = r.GetDataTypeName(i)
            Next
            While n > 0 AndAlso r.Read()
                Dim a(n - 1) As Object
                r.GetValues(a)
                _rows.Add(a)
            End While
            _affected = r.RecordsAffected
            For i As Integer = 0 To n - 1
                _types(i) = If(ClrType(_decls(i)), Inferred(i))
                For Each a As Object() In _rows
                    a(i) = ToClr(a(i), _types(i))
                Next
            Next
        End Sub

        ''' <summary>The type of a calculated column: date text as Date, whole numbers as Integer.</summary>
        Private Function Inferred(ByVal i As Integer) As Type
            Dim text, dates, reals, ints, big, blobs As Boolean
            dates = True
            For Each a As Object() In _rows
                Dim v As Object = a(i)
                If TypeOf v Is String Then
                    text = True
                    If Not IsStoredDate(CStr(v)) Then dates = False
                ElseIf TypeOf v Is Double Then
                    reals = True
                ElseIf TypeOf v Is Long Then
                    ints = True
                    If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
                ElseIf TypeOf v Is Byte() Then
                    blobs = True
                End If
            Next
            If text Then Return If(dates AndAlso Not reals AndAlso Not ints, GetType(DateTime), GetType(String))
            If blobs Then Return GetType(Byte())
            If reals Then Return GetType(Double)
            If ints Then Return If(big, GetType(Long), GetType(Integer))
            Return GetType(String)
        End Function

        Private ReadOnly Property Current As Object()
            Get
                If _closed Then Throw New InvalidOperationException("Invalid attempt to read when the reader is closed.")
                If _row < 0 OrElse _row >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return _rows(_row)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _row < _rows.Count Then _row += 1
            Return _row < _rows.Count
        End Function

        ''' <summary>
        ''' Returns False and moves past the last row on every call, whereas OleDbDataReader moves
        ''' to the next result set of a batch and returns True when there is one.
        ''' </summary>
        Public Overrides Function NextResult() As Boolean
            _row = _rows.Count
            Return False
        End Function

        Public Overrides Sub Close()
            If _closed Then Return
            _closed = True
            If _closeConnection IsNot Nothing Then _closeConnection.Close()
        End Sub

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim i As Integer = Array.IndexOf(_names, name)
            If i < 0 Then i = Array.FindIndex(_names, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        ''' <summary>
        ''' Gives the CLR type name, such as Int32 or String, where OleDbDataReader gives the
        ''' provider's type name, such as DBTYPE_I4.
        ''' </summary>
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _types(ordinal).Name
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Current(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, _names.Length)
            Array.Copy(Current, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf Current(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' These getters go through Convert, so GetBoolean or GetInt32 accepts a value of another
        ''' type, such as a Long or a String, where OleDbDataReader throws InvalidCastException
        ''' unless the column already has the requested type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(Current(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(Current(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b As Byte() = DirectCast(Current(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return DirectCast(Current(ordinal), String)(0)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = DirectCast(Current(ordinal), String)
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return DirectCast(Current(ordinal), DateTime)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(Current(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(Current(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(Current(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(Current(ordinal).ToString)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(Current(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(Current(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(Current(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return DirectCast(Current(ordinal), String)
        End Function

        Public Overrides Function GetEnumerator() As System.Collections.IEnumerator
            Return New DbEnumerator(Me, False)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            ' Has only five columns, with AllowDBNull always True and ColumnSize -1, whereas
            ' OleDbDataReader's schema table also carries key, uniqueness, precision and
            ' base-table columns and real sizes.
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add("ColumnName", GetType(String))
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("DataType", GetType(Type))
            t.Columns.Add("AllowDBNull", GetType(Boolean))
            t.Columns.Add("ColumnSize", GetType(Integer))
            For i As Integer = 0 To _names.Length - 1
                t.Rows.Add(_names(i), i, _types(i), True, -1)
            Next
            Return t
        End Function
    End Class
End Namespace
