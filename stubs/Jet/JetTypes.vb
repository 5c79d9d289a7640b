' Stands in for Jet's column types: how the Jet DDL types (Varchar, Memo, Long, Bit, Numeric, DateTime,
' OleObject, Counter ...) are declared in the SQLite file, the CLR types OleDb reads them back as, and
' Jet's handling of dates and Yes/No values. Declared names start with "Jet" so that Mono.Data.Sqlite
' knows none of them and hands over the stored values as they are; SQLite still takes its column
' affinity from them (Text, Int, Doub, Blob, else Numeric).
Namespace Jet
    Friend Module JetTypes
        ''' <summary>How a date is stored: text that sorts and compares in time order.</summary>
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>The SQLite declaration of a Jet type word with its "(n)" or "(p,s)", or Nothing.</summary>
        Friend Function Declaration(ByVal word As String, ByVal size As String) As String
            Select Case word.ToUpperInvariant
                Case "TEXT"
                    Return If(size = "", "JetLongText", "JetText" & size) & " COLLATE NOCASE"
                Case "VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "CHARACTER", "STRING"
                    Return "JetText" & If(size = "", "(255)", size) & " COLLATE NOCASE"
                Case "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT"
                    Return "JetLongText COLLATE NOCASE"
                Case "INT", "INTEGER", "LONG", "INTEGER4"
                    Return "JetLongInt"
                Case "SMALLINT", "SHORT", "INTEGER2"
                    Return "JetSmallInt"
                Case "TINYINT", "BYTE", "INTEGER1"
                    Return "JetByteInt"
                Case "BIT", "YESNO", "LOGICAL", "BOOLEAN"
                    Return "JetBit DEFAULT 0"
                Case "NUMERIC", "DECIMAL", "DEC"
                    Return "JetDecimal" & size
                Case "MONEY", "CURRENCY"
                    Return "JetCurrency"
                Case "DOUBLE", "FLOAT", "FLOAT8"
                    Return "JetDouble"
                Case "REAL", "SINGLE", "FLOAT4"
                    Return "JetSingleReal"
                Case "DATETIME", "SMALLDATETIME", "DATE", "TIME", "TIMESTAMP"
                    Return "JetDateTime"
                Case "OLEOBJECT", "LONGBINARY", "GENERAL", "IMAGE", "BINARY", "VARBINARY"
                    Return "JetBlob"
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    Return "INTEGER PRIMARY KEY AUTOINCREMENT"
            End Select
            Return Nothing
        End Function

        ''' <summary>The declared name without size or constraints, upper case.</summary>
        Friend Function BaseName(ByVal decl As String) As String
            If decl Is Nothing Then Return ""
            Dim n As Integer = decl.IndexOfAny(New Char() {"("c, " "c})
            Return If(n < 0, decl, decl.Substring(0, n)).ToUpperInvariant
        End Function

        ''' <summary>The CLR type OleDb gives for a declared type, or Nothing for an expression.</summary>
        Friend Function ClrType(ByVal decl As String) As Type
            Select Case BaseName(decl)
                Case "JETTEXT", "JETLONGTEXT" : Return GetType(String)
                Case "JETLONGINT", "INTEGER" : Return GetType(Integer)
                Case "JETSMALLINT" : Return GetType(Short)
                Case "JETBYTEINT" : Return GetType(Byte)
                Case "JETBIT" : Return GetType(Boolean)
                Case "JETDECIMAL", "JETCURRENCY" : Return GetType(Decimal)
                Case "JETDOUBLE" : Return GetType(Double)
                Case "JETSINGLEREAL" : Return GetType(Single)
                Case "JETDATETIME" : Return GetType(DateTime)
                Case "JETBLOB" : Return GetType(Byte())
            End Select
            Return Nothing
        End Function

        ''' <summary>OleDb's DATA_TYPE number (adInteger, adWChar ...) of a declared type.</summary>
        Friend Function OleDbTypeCode(ByVal decl As String) As Integer
            Select Case BaseName(decl)
                Case "JETTEXT", "JETLONGTEXT" : Return 130
                Case "JETLONGINT", "INTEGER" : Return 3
                Case "JETSMALLINT" : Return 2
                Case "JETBYTEINT" : Return 17
                Case "JETBIT" : Return 11
                Case "JETDECIMAL" : Return 131
                Case "JETCURRENCY" : Return 6
                Case "JETDOUBLE" : Return 5
                Case "JETSINGLEREAL" : Return 4
                Case "JETDATETIME" : Return 7
                Case "JETBLOB" : Return 128
            End Select
            Return 130
        End Function

        ''' <summary>A stored value as the given CLR type; what does not convert reads as Null.</summary>
        Friend Function ToClr(ByVal v As Object, ByVal t As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Try
                If t Is GetType(String) Then
                    If TypeOf v Is Byte() Then Return System.Text.Encoding.UTF8.GetString(DirectCast(v, Byte()))
                    Return Convert.ToString(v, CultureInfo.InvariantCulture)
                ElseIf t Is GetType(DateTime) Then
                    Dim d As DateTime? = ToDate(v)
                    If d.HasValue Then Return d.Value
                    Return DBNull.Value
                ElseIf t Is GetType(Boolean) Then
                    Return BitValue(v) <> 0
                ElseIf t Is GetType(Byte()) Then
                    If TypeOf v Is Byte() Then Return v
                    Return System.Text.Encoding.UTF8.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture))
                End If
                If TypeOf v Is String Then
                    Dim n As Decimal
                    If Not Decimal.TryParse(CStr(v).Trim, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return DBNull.Value
                    v = n
                End If
                Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is OverflowException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Return DBNull.Value
            End Try
        End Function

        ''' <summary>Jet's Yes/No: any true or non-zero value is stored as -1, the rest as 0.</summary>
        Friend Function BitValue(ByVal v As Object) As Long
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return 0
            If TypeOf v Is String Then
                Dim s As String = CStr(v).Trim.ToUpperInvariant
                Select Case s
                    Case "TRUE", "YES", "ON" : Return -1
                    Case "FALSE", "NO", "OFF", "" : Return 0
                End Select
                Dim d As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return If(d <> 0, -1, 0)
                Return -1
            End If
            If TypeOf v Is Byte() Then Return -1
            Return If(Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0, -1, 0)
        End Function

        ''' <summary>A stored or written value as a date: date text in the forms Jet takes, or a day number.</summary>
        Friend Function ToDate(ByVal v As Object) As DateTime?
            If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
            If TypeOf v Is String Then Return ParseDate(CStr(v), False)
            If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal Then
                Dim d As Double = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                If d > -657435 AndAlso d < 2958466 Then Return DateTime.FromOADate(d)
            End If
            Return Nothing
        End Function

        Private ReadOnly IsoForms As String() = {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyy/M/d", "yyyy/M/d H:m:s", "yyyy/M/d h:m:s tt", "yyyy/M/d H:m", "yyyy-M-d H:m:s",
            "d/MMM/yyyy", "d-MMM-yyyy", "d MMM yyyy", "d/MMM/yyyy H:m:s", "d-MMM-yy", "MMMM d, yyyy", "H:m:s", "h:m:s tt", "H:m"}
        Private ReadOnly UsForms As String() = {"M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy h:m:s tt", "M/d/yyyy H:m", "M-d-yyyy", "M/d/yy"}
        Private ReadOnly DayForms As String() = {"d/M/yyyy", "d/M/yyyy H:m:s", "d/M/yyyy h:m:s tt", "d/M/yyyy H:m", "d-M-yyyy", "d.M.yyyy", "d/M/yy"}

        ''' <summary>
        ''' Date text as Jet reads it: year first, month names, then month/day/year for a #literal#
        ''' (usFirst) or day/month/year for text written into a date column, as the program's
        ''' dd/MM/yyyy culture has it. A time alone falls on Jet's day zero, 30 Dec 1899.
        ''' </summary>
        Friend Function ParseDate(ByVal s As String, ByVal usFirst As Boolean) As DateTime?
            s = s.Trim
            If s = "" Then Return Nothing
            Dim d As DateTime
            Const st As DateTimeStyles = DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault
            If DateTime.TryParseExact(s, IsoForms, CultureInfo.InvariantCulture, st, d) OrElse
               DateTime.TryParseExact(s, If(usFirst, UsForms, DayForms), CultureInfo.InvariantCulture, st, d) OrElse
               DateTime.TryParseExact(s, If(usFirst, DayForms, UsForms), CultureInfo.InvariantCulture, st, d) Then
                If d.Year = 1 Then d = New DateTime(1899, 12, 30).Add(d.TimeOfDay)
                Return d
            End If
            Return Nothing
        End Function

        Friend Function IsStoredDate(ByVal s As String) As Boolean
            Dim d As DateTime
            Return s.Length = DateFormat.Length AndAlso DateTime.TryParseExact(s, DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d)
        End Function
    End Module
End Namespace
