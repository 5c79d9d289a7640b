' Stands in for the VBA functions Jet SQL evaluates (Format, Val, Left, Right, Now) and for Jet's own
' conversion of values written into Date and Yes/No columns. Each is an SQLite function of the open
' database; the SQL translation in JetSql renames the Jet calls to these.
Imports System.Text

Namespace Jet
    Friend Module JetFunctions
        Private Registered As Boolean

        Friend Sub Register()
            If Registered Then Return
            For Each t As Type In New Type() {GetType(FormatFunction), GetType(ValFunction), GetType(LeftFunction), GetType(RightFunction),
                                              GetType(NowFunction), GetType(DateFunction), GetType(BitFunction)}
                SqliteFunction.RegisterFunction(t)
            Next
            Registered = True
        End Sub

        ''' <summary>VBA's Format: date patterns (d, m, y, h, n, s, AM/PM, named forms) or number patterns.</summary>
        Friend Function JetFormat(ByVal v As Object, ByVal fmt As String) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is String Then
                Dim s As String = CStr(v)
                Dim d As DateTime? = Nothing
                If IsStoredDate(s) Then d = ParseDate(s, False)
                If d.HasValue Then Return FormatDate(d.Value, fmt)
                Dim n As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return Strings.Format(n, fmt)
                d = ParseDate(s, False)
                If d.HasValue Then Return FormatDate(d.Value, fmt)
                Return s
            End If
            If TypeOf v Is Byte() Then Return Nothing
            Return Strings.Format(v, fmt)
        End Function

        Friend Function FormatDate(ByVal d As DateTime, ByVal fmt As String) As String
            Select Case fmt.Trim.ToUpperInvariant
                Case "GENERAL DATE", "LONG DATE", "MEDIUM DATE", "SHORT DATE", "LONG TIME", "MEDIUM TIME", "SHORT TIME"
                    Return Strings.Format(d, fmt)
            End Select
            ' Day and month names come from the invariant culture, so they are always English,
            ' whereas VBA's Format uses the names of the system locale.
            Dim names As DateTimeFormatInfo = CultureInfo.InvariantCulture.DateTimeFormat
            Dim upper As String = fmt.ToUpperInvariant
            Dim twelve As Boolean = upper.Contains("AM/PM") OrElse upper.Contains("A/P")
            Dim sb As New StringBuilder
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < fmt.Length
                Dim c As Char = fmt(i)
                If c = """"c Then
                    Dim j As Integer = fmt.IndexOf(""""c, i + 1)
                    If j < 0 Then j = fmt.Length
                    sb.Append(fmt, i + 1, j - i - 1) : i = j + 1 : Continue While
                ElseIf c = "\"c AndAlso i + 1 < fmt.Length Then
                    sb.Append(fmt(i + 1)) : i += 2 : Continue While
                ElseIf String.Compare(fmt, i, "AM/PM", 0, 5, True) = 0 Then
                    sb.Append(If(d.Hour < 12, "AM", "PM")) : i += 5 : Continue While
                ElseIf String.Compare(fmt, i, "A/P", 0, 3, True) = 0 Then
                    sb.Append(If(d.Hour < 12, "A", "P")) : i += 3 : Continue While
                End If
                Dim lc As Char = Char.ToLowerInvariant(c)
                ' Letters other than d, m, y, h, n and s are copied as they stand, so VBA patterns
                ' such as w, ww, q and c come out literally instead of as weekday, week, quarter
                ' or a full date.
                If "dmyhns".IndexOf(lc) < 0 Then sb.Append(c) : i += 1 : Continue While
                Dim n As Integer = 1
                While i + n < fmt.Length AndAlso Char.ToLowerInvariant(fmt(i + n)) = lc
                    n += 1
                End While
                Select Case lc
                    Case "d"c
                        Select Case n
                            Case 1 : sb.Append(d.Day)
                            Case 2 : sb.Append(d.Day.ToString("00"))
                            Case 3 : sb.Append(names.AbbreviatedDayNames(d.DayOfWeek))
                            ' Five or six d's also give the full day name here, whereas VBA reads
                            ' ddddd and dddddd as the short and long date.
                            Case Else : sb.Append(names.DayNames(d.DayOfWeek))
                        End Select
                    Case "m"c
                        Dim k As Integer = i + n
                        While k < fmt.Length AndAlso Not Char.IsLetter(fmt(k))
                            k += 1
                        End While
                        If n <= 2 AndAlso (afterHour OrElse (k < fmt.Length AndAlso Char.ToLowerInvariant(fmt(k)) = "s"c)) Then
                            sb.Append(If(n = 1, d.Minute.ToString, d.Minute.ToString("00")))
                        Else
                            Select Case n
                                Case 1 : sb.Append(d.Month)
                                Case 2 : sb.Append(d.Month.ToString("00"))
                                Case 3 : sb.Append(names.AbbreviatedMonthNames(d.Month - 1))
                                Case Else : sb.Append(names.MonthNames(d.Month - 1))
                            End Select
                        End If
                    Case "y"c
                        Select Case n
                            Case 1 : sb.Append(d.DayOfYear)
                            Case 2 : sb.Append((d.Year Mod 100).ToString("00"))
                            Case Else : sb.Append(d.Year.ToString("0000"))
                        End Select
                    Case "h"c
                        Dim h As Integer = If(twelve, (d.Hour + 11) Mod 12 + 1, d.Hour)
                        sb.Append(If(n = 1, h.ToString, h.ToString("00")))
                    Case "n"c
                        sb.Append(If(n = 1, d.Minute.ToString, d.Minute.ToString("00")))
                    Case "s"c
                        sb.Append(If(n = 1, d.Second.ToString, d.Second.ToString("00")))
                End Select
                afterHour = (lc = "h"c)
                i += n
            End While
            Return sb.ToString
        End Function

        Private Function Text(ByVal v As Object) As String
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        <SqliteFunction(Name:="jet_format", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class FormatFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                Return JetFormat(args(0), If(TypeOf args(1) Is DBNull, "", Text(args(1))))
            End Function
        End Class

        <SqliteFunction(Name:="jet_val", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class ValFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If TypeOf args(0) Is DBNull Then Return Nothing
                If TypeOf args(0) Is Long OrElse TypeOf args(0) Is Double Then Return Convert.ToDouble(args(0))
                Return Conversion.Val(Text(args(0)))
            End Function
        End Class

        <SqliteFunction(Name:="jet_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class LeftFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return Nothing
                Dim s As String = Text(args(0))
                ' A negative length gives an empty string here and in jet_right, whereas VBA's
                ' Left and Right raise an invalid procedure call error.
                Return s.Substring(0, Math.Max(0, Math.Min(s.Length, CInt(args(1)))))
            End Function
        End Class

        <SqliteFunction(Name:="jet_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class RightFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return Nothing
                Dim s As String = Text(args(0))
                Dim n As Integer = Math.Max(0, Math.Min(s.Length, CInt(args(1))))
                Return s.Substring(s.Length - n)
            End Function
        End Class

        <SqliteFunction(Name:="jet_now", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class NowFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                Return DateTime.Now.ToString(DateFormat, CultureInfo.InvariantCulture)
            End Function
        End Class

        ''' <summary>A value written into a Date column, stored as Jet would convert it.</summary>
        <SqliteFunction(Name:="jet_date", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class DateFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                Dim v As Object = args(0)
                If TypeOf v Is DBNull OrElse TypeOf v Is Byte() Then Return v
                If TypeOf v Is String AndAlso IsStoredDate(CStr(v)) Then Return v
                If TypeOf v Is String AndAlso CStr(v).Trim = "" Then Return Nothing
                Dim d As DateTime? = ToDate(v)
                If d.HasValue Then Return d.Value.ToString(DateFormat, CultureInfo.InvariantCulture)
                Return v
            End Function
        End Class

        ''' <summary>A value written into a Yes/No column, stored as -1 or 0.</summary>
        <SqliteFunction(Name:="jet_bit", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private NotInheritable Class BitFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                Return BitValue(args(0))
            End Function
        End Class
    End Module
End Namespace
