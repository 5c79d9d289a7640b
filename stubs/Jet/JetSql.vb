' Stands in for the Jet SQL dialect: it rewrites the program's Jet SQL into SQLite's before it runs.
' Expressions: "..." and #date# literals, [names], True/False, Top n, & and text +, real division,
' Switch(), and the Jet/VBA functions Now, Format, Val, Left, Right, Len. Statements: Create Table and
' Alter Table Add Column with Jet types (JetTypes), Alter Column, Create Index with per-table names,
' and Update over joined tables.
Imports System.Text

Namespace Jet
    Friend NotInheritable Class JetSql
        Private Enum Kind
            Word
            Name
            Str
            Num
            Op
            Param
        End Enum

        Private NotInheritable Class Tok
            Public ReadOnly Kind As Kind
            Public ReadOnly Text As String
            Public Sub New(ByVal kind As Kind, ByVal text As String)
                Me.Kind = kind
                Me.Text = text
            End Sub
            Public Function [Is](ByVal s As String) As Boolean
                Return (Kind = Kind.Word OrElse Kind = Kind.Op) AndAlso String.Equals(Text, s, StringComparison.OrdinalIgnoreCase)
            End Function
        End Class

        Private Shared ReadOnly Boundaries As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            ",", "(", ")", ";", "=", "<", ">", "<=", ">=", "<>", "!=", "SELECT", "DISTINCT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS",
            "WHEN", "THEN", "ELSE", "END", "CASE", "SET", "BY", "HAVING", "VALUES", "LIKE", "IN", "BETWEEN", "IS", "ORDER", "GROUP", "UNION",
            "JOIN", "LIMIT", "INTO", "ASC", "DESC"}

        ''' <summary>
        ''' Only these six functions are renamed. Other Jet functions such as Mid, UCase or InStr,
        ''' and the operators Mod and \, reach SQLite as written.
        ''' </summary>
        Private Shared ReadOnly Renamed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"NOW", "jet_now"}, {"FORMAT", "jet_format"}, {"VAL", "jet_val"}, {"LEFT", "jet_left"}, {"RIGHT", "jet_right"}, {"LEN", "length"}}

        ''' <summary>A name quoted for SQLite; unlike "x", `x` never falls back to a text literal.</summary>
        Friend Shared Function Quote(ByVal name As String) As String
            Return "`" & name.Replace("`", "``") & "`"
        End Function

        ''' <summary>The SQLite form of a Jet statement; columnType(table, column) gives a declared type.</summary>
        Friend Shared Function Translate(ByVal sql As String, ByVal columnType As Func(Of String, String, String)) As String
            Dim t As List(Of Tok) = Tokenize(sql)
            If t.Count > 0 AndAlso t(t.Count - 1).Is(";") Then t.RemoveAt(t.Count - 1)
            If t.Count < 3 Then Return Join(t)
            If t(0).Is("CREATE") AndAlso t(1).Is("TABLE") Then Return CreateTable(t)
            If t(0).Is("CREATE") AndAlso (t(1).Is("INDEX") OrElse (t(1).Is("UNIQUE") AndAlso t(2).Is("INDEX"))) Then Return CreateIndex(t)
            If t(0).Is("ALTER") AndAlso t(1).Is("TABLE") AndAlso t.Count > 4 AndAlso (t(3).Is("ADD") OrElse t(3).Is("ALTER")) Then Return AlterTable(t, columnType)
            Expressions(t)
            If t(0).Is("UPDATE") Then UpdateJoin(t)
            Return Join(t)
        End Function

        Private Shared Function Tokenize(ByVal sql As String) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i As Integer = 0
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    i = j : Continue While
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder
                    While j < n AndAlso Not (sql(j) = c AndAlso Not (j + 1 < n AndAlso sql(j + 1) = c))
                        sb.Append(sql(j))
                        j += If(sql(j) = c, 2, 1)
                    End While
                    r.Add(New Tok(Kind.Str, "'" & sb.ToString.Replace("'", "''") & "'"))
                    j += 1
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = n
                    r.Add(New Tok(Kind.Name, Quote(sql.Substring(i + 1, j - i - 1))))
                    j += 1
                ElseIf c = "#"c Then
                    j = sql.IndexOf("#"c, i + 1)
                    If j < 0 Then j = n
                    Dim lit As String = sql.Substring(i + 1, j - i - 1)
                    Dim d As DateTime? = ParseDate(lit, True)
                    If Not d.HasValue Then Throw New InvalidOperationException("Syntax error in date in query expression '#" & lit & "#'.")
                    r.Add(New Tok(Kind.Str, "'" & d.Value.ToString(DateFormat, CultureInfo.InvariantCulture) & "'"))
                    j += 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(sql(j))) Then
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                        j += 1
                    End While
                    If j + 1 < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(sql(j))
                            j += 1
                        End While
                    End If
                    r.Add(New Tok(Kind.Num, sql.Substring(i, j - i)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "?"c Then
                    While c <> "?"c AndAlso j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c)
                        j += 1
                    End While
                    r.Add(New Tok(If(Char.IsLetter(c) OrElse c = "_"c, Kind.Word, Kind.Param), sql.Substring(i, j - i)))
                Else
                    If j < n AndAlso Array.IndexOf({"<>", "<=", ">=", "||", "!="}, sql.Substring(i, 2)) >= 0 Then j += 1
                    r.Add(New Tok(Kind.Op, sql.Substring(i, j - i)))
                End If
                i = j
            End While
            Return r
        End Function

        Private Shared Function Join(ByVal t As List(Of Tok)) As String
            Dim sb As New StringBuilder
            For k As Integer = 0 To t.Count - 1
                If k > 0 AndAlso Not (t(k).Is(",") OrElse t(k).Is(")") OrElse t(k).Is(".") OrElse t(k - 1).Is("(") OrElse t(k - 1).Is(".") OrElse
                                      (t(k).Is("(") AndAlso t(k - 1).Kind = Kind.Word AndAlso Not Boundaries.Contains(t(k - 1).Text))) Then sb.Append(" "c)
                sb.Append(t(k).Text)
            Next
            Return sb.ToString
        End Function

        Private Shared Function Words(ByVal ParamArray s As String()) As List(Of Tok)
            Dim r As New List(Of Tok)
            For Each w As String In s
                r.Add(New Tok(If(Char.IsLetter(w(0)), Kind.Word, If(Char.IsDigit(w(0)), Kind.Num, Kind.Op)), w))
            Next
            Return r
        End Function

        ''' <summary>The index of the bracket that closes the one at open.</summary>
        Private Shared Function Closing(ByVal t As List(Of Tok), ByVal open As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = open To t.Count - 1
                If t(k).Is("(") Then depth += 1
                If t(k).Is(")") Then depth -= 1
                If depth = 0 Then Return k
            Next
            Return t.Count - 1
        End Function

        Private Shared Function Opening(ByVal t As List(Of Tok), ByVal close As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = close To 0 Step -1
                If t(k).Is(")") Then depth += 1
                If t(k).Is("(") Then depth -= 1
                If depth = 0 Then Return k
            Next
            Return 0
        End Function

        ''' <summary>The parts of t(from..upto-1) between commas outside brackets.</summary>
        Private Shared Function Split(ByVal t As List(Of Tok), ByVal from As Integer, ByVal upto As Integer) As List(Of List(Of Tok))
            Dim parts As New List(Of List(Of Tok)) From {New List(Of Tok)}
            Dim depth As Integer = 0
            For k As Integer = from To upto - 1
                If t(k).Is("(") Then depth += 1
                If t(k).Is(")") Then depth -= 1
                If depth = 0 AndAlso t(k).Is(",") Then parts.Add(New List(Of Tok)) Else parts(parts.Count - 1).Add(t(k))
            Next
            Return parts
        End Function

        Private Shared Sub Expressions(ByVal t As List(Of Tok))
            For k As Integer = 0 To t.Count - 1
                Dim isCall As Boolean = k + 1 < t.Count AndAlso t(k + 1).Is("(") AndAlso t(k).Kind = Kind.Word
                Dim dotted As Boolean = k > 0 AndAlso t(k - 1).Is(".")
                If t(k).Is("TRUE") AndAlso Not isCall AndAlso Not dotted Then
                    t(k) = New Tok(Kind.Num, "-1")
                ElseIf t(k).Is("FALSE") AndAlso Not isCall AndAlso Not dotted Then
                    t(k) = New Tok(Kind.Num, "0")
                ElseIf isCall AndAlso Not dotted AndAlso Renamed.ContainsKey(t(k).Text) Then
                    ' Jet compares Val(...) with a quoted number as numbers.
                    Dim e As Integer = Closing(t, k + 1)
                    If t(k).Is("VAL") AndAlso e + 2 < t.Count AndAlso Array.IndexOf({"=", "<", ">", "<=", ">=", "<>"}, t(e + 1).Text) >= 0 AndAlso t(e + 2).Kind = Kind.Str Then
                        Dim s As String = t(e + 2).Text.Trim("'"c).Trim
                        Dim d As Double
                        If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then t(e + 2) = New Tok(Kind.Num, s)
                    End If
                    t(k) = New Tok(Kind.Word, Renamed(t(k).Text))
                ElseIf t(k).Is("TOP") AndAlso k > 0 AndAlso (t(k - 1).Is("SELECT") OrElse t(k - 1).Is("DISTINCT")) AndAlso k + 1 < t.Count AndAlso t(k + 1).Kind = Kind.Num Then
                    Dim limit As Tok = t(k + 1)
                    t.RemoveRange(k, 2)
                    Dim e As Integer = k
                    Dim depth As Integer = 0
                    While e < t.Count AndAlso Not (depth = 0 AndAlso (t(e).Is(")") OrElse t(e).Is(";")))
                        If t(e).Is("(") Then depth += 1
                        If t(e).Is(")") Then depth -= 1
                        e += 1
                    End While
                    t.InsertRange(e, {New Tok(Kind.Word, "LIMIT"), limit})
                End If
            Next
            ' Switch(c1, v1, c2, v2 ...) becomes Case; the last one first, so that one inside
            ' another's arguments is done before them.
            Dim s0 As Integer = t.FindLastIndex(Function(x) x.Is("SWITCH"))
            While s0 >= 0
                If s0 + 1 < t.Count AndAlso t(s0 + 1).Is("(") Then
                    Dim e As Integer = Closing(t, s0 + 1)
                    Dim args As List(Of List(Of Tok)) = Split(t, s0 + 2, e)
                    Dim r As List(Of Tok) = Words("CASE")
                    For a As Integer = 0 To args.Count - 1 Step 2
                        If a + 1 >= args.Count Then
                            r.Add(New Tok(Kind.Word, "ELSE")) : r.AddRange(args(a))
                        Else
                            r.Add(New Tok(Kind.Word, "WHEN")) : r.AddRange(args(a)) : r.Add(New Tok(Kind.Word, "THEN")) : r.AddRange(args(a + 1))
                        End If
                    Next
                    r.Add(New Tok(Kind.Word, "END"))
                    t.RemoveRange(s0, e - s0 + 1)
                    t.InsertRange(s0, r)
                End If
                s0 = If(s0 = 0, -1, t.FindLastIndex(s0 - 1, Function(x) x.Is("SWITCH")))
            End While
            ' a & b & c: Jet joins as text and takes Null as "".
            Dim amp As Integer = t.FindIndex(Function(x) x.Is("&"))
            While amp >= 0
                Dim a As Integer = amp - 1
                While a >= 0 AndAlso Not Boundaries.Contains(t(a).Text) OrElse (a >= 0 AndAlso t(a).Is(")"))
                    If t(a).Is(")") Then a = Opening(t, a)
                    a -= 1
                End While
                a += 1
                Dim r As List(Of Tok) = Words("(")
                Dim p As Integer = a
                Dim e As Integer
                Do
                    e = p
                    While e < t.Count AndAlso (t(e).Is("(") OrElse Not (Boundaries.Contains(t(e).Text) OrElse t(e).Is("&")))
                        If t(e).Is("(") Then e = Closing(t, e)
                        e += 1
                    End While
                    If p > a Then r.Add(New Tok(Kind.Op, "||"))
                    r.AddRange(Words("COALESCE", "("))
                    r.AddRange(t.GetRange(p, e - p))
                    r.AddRange({New Tok(Kind.Op, ","), New Tok(Kind.Str, "''"), New Tok(Kind.Op, ")")})
                    p = e + 1
                Loop While e < t.Count AndAlso t(e).Is("&")
                r.Add(New Tok(Kind.Op, ")"))
                t.RemoveRange(a, e - a)
                t.InsertRange(a, r)
                amp = t.FindIndex(Function(x) x.Is("&"))
            End While
            For k As Integer = t.Count - 2 To 1 Step -1
                ' + next to text joins text; / divides as real numbers, as Jet's / does.
                If t(k).Is("+") AndAlso (t(k - 1).Kind = Kind.Str OrElse t(k + 1).Kind = Kind.Str) Then
                    t(k) = New Tok(Kind.Op, "||")
                ElseIf t(k).Is("/") Then
                    t.InsertRange(k, Words("*", "1.0"))
                End If
            Next
        End Sub

        ''' <summary>
        ''' Update (A Join B On ...) Join C On ... Set C.F = v Where w: the target's rows are picked by
        ''' their rowid from the same joins.
        ''' </summary>
        Private Shared Sub UpdateJoin(ByVal t As List(Of Tok))
            Dim depth As Integer = 0
            Dim setAt As Integer = -1, whereAt As Integer = -1, joined As Boolean
            For k As Integer = 1 To t.Count - 1
                If t(k).Is("(") Then depth += 1
                If t(k).Is(")") Then depth -= 1
                If setAt < 0 AndAlso t(k).Is("JOIN") Then joined = True
                If depth = 0 AndAlso setAt < 0 AndAlso t(k).Is("SET") Then setAt = k
                If depth = 0 AndAlso setAt > 0 AndAlso whereAt < 0 AndAlso t(k).Is("WHERE") Then whereAt = k
            Next
            If Not joined OrElse setAt < 0 OrElse setAt + 2 >= t.Count OrElse Not t(setAt + 2).Is(".") Then Return
            If whereAt < 0 Then whereAt = t.Count
            Dim target As Tok = t(setAt + 1)
            Dim table As Tok = target
            For k As Integer = 2 To setAt - 1
                If String.Equals(t(k).Text, target.Text, StringComparison.OrdinalIgnoreCase) AndAlso Not t(k - 1).Is(".") AndAlso (k + 1 >= t.Count OrElse Not t(k + 1).Is(".")) Then
                    table = If(t(k - 1).Is("AS"), t(k - 2), t(k - 1))
                End If
            Next
            ' Every assignment after Set is applied to the table of the first one, because each
            ' part loses its qualifier. Values read from other joined tables stay outside the
            ' rowid subquery, where SQLite does not see those tables. Jet's joined Update can set
            ' and read fields of any table in the join.
            Dim r As New List(Of Tok) From {t(0), table, t(setAt)}
            For Each part As List(Of Tok) In Split(t, setAt + 1, whereAt)
                If r.Count > 3 Then r.Add(New Tok(Kind.Op, ","))
                If part.Count > 2 AndAlso part(1).Is(".") Then part.RemoveRange(0, 2)
                For k As Integer = 0 To part.Count - 1
                    If k + 1 < part.Count AndAlso part(k + 1).Is(".") AndAlso String.Equals(part(k).Text, target.Text, StringComparison.OrdinalIgnoreCase) Then part(k) = table
                Next
                r.AddRange(part)
            Next
            r.AddRange(Words("WHERE", "rowid", "IN", "(", "SELECT"))
            r.AddRange({target, New Tok(Kind.Op, "."), New Tok(Kind.Word, "rowid"), New Tok(Kind.Word, "FROM")})
            r.AddRange(t.GetRange(1, setAt - 1))
            r.AddRange(t.GetRange(whereAt, t.Count - whereAt))
            r.Add(New Tok(Kind.Op, ")"))
            t.Clear()
            t.AddRange(r)
        End Sub

        Private Shared Function Unquoted(ByVal x As Tok) As String
            If x.Kind = Kind.Name Then Return x.Text.Substring(1, x.Text.Length - 2).Replace("``", "`")
            Return x.Text
        End Function

        ''' <summary>One column of Create Table or Add Column, and the triggers its Jet type needs.</summary>
        Private Shared Function Column(ByVal def As List(Of Tok), ByVal table As String, ByVal triggers As StringBuilder) As String
            If def.Count < 2 OrElse def(0).Kind = Kind.Word AndAlso Array.IndexOf({"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK"}, def(0).Text.ToUpperInvariant) >= 0 Then Return Join(def)
            Dim name As String = Unquoted(def(0))
            Dim rest As Integer = 2
            Dim size As String = ""
            If def.Count > 2 AndAlso def(2).Is("(") Then
                rest = Closing(def, 2) + 1
                size = Join(def.GetRange(2, rest - 2)).Replace(" ", "")
            End If
            Dim decl As String = Declaration(def(1).Text, size)
            If decl Is Nothing Then Return Join(def)
            Dim fn As String = Nothing
            If decl.StartsWith("JetBit") Then fn = "jet_bit"
            If decl.StartsWith("JetDateTime") Then fn = "jet_date"
            If fn IsNot Nothing Then
                For Each ev As String In {"INSERT", "UPDATE OF " & Quote(name)}
                    triggers.Append("; CREATE TRIGGER " & Quote("jet_" & table & "_" & name & "_" & ev.Substring(0, 1)) & " AFTER " & ev & " ON " & Quote(table) &
                                    " FOR EACH ROW WHEN NEW." & Quote(name) & " IS NOT " & fn & "(NEW." & Quote(name) & ") BEGIN UPDATE " & Quote(table) &
                                    " SET " & Quote(name) & " = " & fn & "(" & Quote(name) & ") WHERE rowid = NEW.rowid; END")
                Next
            End If
            ' Counter(seed, increment) loses its seed and increment here, and so does whatever
            ' follows the type, such as Not Null. Jet starts and steps the numbers by them.
            If decl.Contains("PRIMARY KEY") Then Return Quote(name) & " " & decl
            Return Quote(name) & " " & decl & If(rest < def.Count, " " & Join(def.GetRange(rest, def.Count - rest)), "")
        End Function

        Private Shared Function CreateTable(ByVal t As List(Of Tok)) As String
            Dim table As String = Unquoted(t(2))
            Dim triggers As New StringBuilder
            Dim cols As New List(Of String)
            For Each def As List(Of Tok) In Split(t, 4, Closing(t, 3))
                cols.Add(Column(def, table, triggers))
            Next
            Return "CREATE TABLE " & Quote(table) & " (" & String.Join(", ", cols) & ")" & triggers.ToString
        End Function

        ''' <summary>
        ''' Add [Column] adds the column. Alter [Column] changes nothing when the new Jet type reads back
        ''' as the old one (SQLite keeps no text length); another change would need the values
        ''' converted, which the program never asks for.
        ''' </summary>
        Private Shared Function AlterTable(ByVal t As List(Of Tok), ByVal columnType As Func(Of String, String, String)) As String
            Dim table As String = Unquoted(t(2))
            Dim at As Integer = If(t(4).Is("COLUMN"), 5, 4)
            Dim def As List(Of Tok) = t.GetRange(at, t.Count - at)
            If t(3).Is("ADD") Then
                Dim triggers As New StringBuilder
                Dim col As String = Column(def, table, triggers)
                ' Jet can add a Counter column to a table that already has rows and numbers those
                ' rows, but here that throws.
                If col.Contains("PRIMARY KEY") Then Throw New NotSupportedException("SQLite cannot add a Counter column to the existing table " & table & ".")
                Return "ALTER TABLE " & Quote(table) & " ADD COLUMN " & col & triggers.ToString
            End If
            Dim name As String = Unquoted(def(0))
            Dim was As String = columnType(table, name)
            If was Is Nothing Then Throw New InvalidOperationException("The field '" & name & "' does not exist in the table '" & table & "'.")
            Dim size As String = If(def.Count > 2 AndAlso def(2).Is("("), Join(def.GetRange(2, Closing(def, 2) - 1)).Replace(" ", ""), "")
            Dim becomes As String = If(def.Count > 1, Declaration(def(1).Text, size), Nothing)
            If becomes IsNot Nothing AndAlso ClrType(becomes) Is ClrType(was) Then Return "SELECT 0 WHERE 0"
            Throw New NotSupportedException("Alter Column from " & was & " to " & Join(def) & " is not supported by the Jet replacement.")
        End Function

        ''' <summary>Jet's index names belong to their table; SQLite's to the file, so they are prefixed "Table.".</summary>
        Private Shared Function CreateIndex(ByVal t As List(Of Tok)) As String
            Dim at As Integer = If(t(1).Is("UNIQUE"), 3, 2)
            Dim table As String = Unquoted(t(at + 2))
            Dim e As Integer = Closing(t, at + 3)
            ' Anything after the column list is dropped, so the index keeps none of Jet's With
            ' Primary, With Disallow Null or With Ignore Null.
            Return "CREATE " & If(at = 3, "UNIQUE ", "") & "INDEX " & Quote(table & "." & Unquoted(t(at))) & " ON " & Quote(table) & " " & Join(t.GetRange(at + 3, e - at - 2))
        End Function
    End Class
End Namespace
