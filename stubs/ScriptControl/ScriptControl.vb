' Stand-in for the Windows script control (MSScriptControl), a COM library not to be had here. Only
' what the program's formulas need: ExecuteStatement("[NAME]=expression") keeps a variable, and
' Eval(expression) computes an expression over the variables, handing the arithmetic on to
' DataTable.Compute. Unknown variables count as 0, as VBScript's Empty does.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace MSScriptControl
    <System.Runtime.InteropServices.ProgId("MSScriptControl.ScriptControl")>
    Public Class ScriptControl
        Private ReadOnly vars As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Assign As New Regex("^\s*(?:\[([^\]]*)\]|([A-Za-z_]\w*))\s*=(.*)$", RegexOptions.Singleline)
        Private Shared ReadOnly Ident As New Regex("\[([^\]]*)\]|\b([A-Za-z_]\w*)\b(?!\s*\()")
        Private Shared ReadOnly Funcs As New Regex("\b(Abs|Int|Fix|Sgn|Sqr|Exp|Log|Round)\s*\(", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Power As New Regex("(\([^()]*\)|[\d.]+(?:E[+-]?\d+)?)\s*\^\s*(-?(?:\([^()]*\)|[\d.]+(?:E[+-]?\d+)?))", RegexOptions.IgnoreCase)

        ''' <summary>Kept only; VBScript is the one language here.</summary>
        Public Property Language As String = "VBScript"

        ''' <summary>Runs an assignment, "[NAME]=expression" or "NAME=expression".</summary>
        Public Sub ExecuteStatement(Statement As String)
            Dim m As Match = Assign.Match(Statement)
            If Not m.Success Then Throw New NotSupportedException("Only assignments can be run here: " & Statement)
            vars(If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value)) = Calc(Substitute(m.Groups(3).Value))
        End Sub

        Public Function Eval(Expression As String) As Object
            Return Calc(Substitute(Expression))
        End Function

        ''' <summary>Forgets all variables.</summary>
        Public Sub Reset()
            vars.Clear()
        End Sub

        ' Puts each variable's value in place of its name; Mod becomes the % that Compute knows.
        Private Function Substitute(expr As String) As String
            Return Ident.Replace(expr,
                Function(m As Match) As String
                    Dim n As String = If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value)
                    If Not m.Groups(1).Success AndAlso n.Equals("Mod", StringComparison.OrdinalIgnoreCase) Then Return " % "
                    Dim v As Double = 0
                    vars.TryGetValue(n, v)
                    Return Lit(v)
                End Function)
        End Function

        ' Works out the functions (innermost first, through recursion) and the powers, which
        ' Compute lacks, and hands the rest to Compute.
        Private Function Calc(expr As String) As Double
            Dim m As Match = Funcs.Match(expr)
            Do While m.Success
                Dim args As New List(Of Double)
                Dim depth As Integer = 0, start As Integer = m.Index + m.Length, i As Integer = start - 1
                Do
                    If i >= expr.Length Then Throw New SyntaxErrorException("Missing ) in " & expr)
                    Dim c As Char = expr(i)
                    If c = "("c Then depth += 1
                    If c = ")"c Then depth -= 1
                    If depth = 0 OrElse (depth = 1 AndAlso c = ","c) Then args.Add(Calc(expr.Substring(start, i - start))) : start = i + 1
                    i += 1
                Loop Until depth = 0
                expr = expr.Substring(0, m.Index) & Lit(Apply(m.Groups(1).Value, args)) & expr.Substring(i)
                m = Funcs.Match(expr)
            Loop
            Dim p As Match = Power.Match(expr)
            Do While p.Success
                expr = expr.Substring(0, p.Index) & Lit(Math.Pow(Calc(p.Groups(1).Value), Calc(p.Groups(2).Value))) & expr.Substring(p.Index + p.Length)
                p = Power.Match(expr)
            Loop
            Return Convert.ToDouble(New DataTable().Compute(expr, ""), CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Apply(fn As String, a As List(Of Double)) As Double
            Select Case fn.ToLowerInvariant()
                Case "abs" : Return Math.Abs(a(0))
                Case "int" : Return Math.Floor(a(0))
                Case "fix" : Return Math.Truncate(a(0))
                Case "sgn" : Return Math.Sign(a(0))
                Case "sqr" : Return Math.Sqrt(a(0))
                Case "exp" : Return Math.Exp(a(0))
                Case "log" : Return Math.Log(a(0))
                Case Else : Return Math.Round(a(0), If(a.Count > 1, CInt(a(1)), 0))
            End Select
        End Function

        Private Shared Function Lit(v As Double) As String
            Dim s As String = v.ToString("R", CultureInfo.InvariantCulture)
            Return If(v < 0, "(" & s & ")", s)
        End Function
    End Class

    Public Class ScriptControlClass
        Inherits ScriptControl
    End Class
End Namespace
