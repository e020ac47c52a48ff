' Stand-in for the Microsoft Script Control (ProgId "ScriptControl") and its VBScript engine, a COM
' control that this machine can't have. ExecuteStatement keeps the functions that its code defines
' (Function name() ... End Function; code outside a function is not offered), and Run runs one and
' returns the value given to its name. A function body takes the statements "Dim x" and
' "name = expression", one or more to a line, separated by ":". Expressions hold numbers,
' variables, + - * / \ Mod ^, unary minus and parentheses with VBScript's precedence, and the
' numeric functions CDbl, CInt, CLng, Abs, Sqr, Int, Fix, Round, Sgn, Sin, Cos, Tan, Atn, Exp and
' Log. A script error raises a COMException with the error's text, as the real control does.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace MSScriptControl

    <ProgId("ScriptControl")>
    Public Class ScriptControl
        Private ReadOnly functions As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' Language is stored but never read, so this stub runs its VBScript subset whatever the
        ''' property holds, or if it was never set; the real control needs Language set to choose a
        ''' script engine before any code can run.
        ''' </summary>
        Public Property Language As String

        Public Sub ExecuteStatement(Statement As String)
            Dim body As List(Of String) = Nothing
            For Each line In Statement.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim())
                Dim header = Regex.Match(line, "^Function\s+([A-Za-z]\w*)\s*(\(\s*\))?$", RegexOptions.IgnoreCase)
                If body Is Nothing AndAlso header.Success Then
                    body = New List(Of String)
                    functions(header.Groups(1).Value) = body
                ElseIf body IsNot Nothing AndAlso Regex.IsMatch(line, "^End\s+Function$", RegexOptions.IgnoreCase) Then
                    body = Nothing
                ElseIf body IsNot Nothing Then
                    body.Add(line)
                ElseIf line <> "" Then
                    Throw ScriptError(1002, "Syntax error")
                End If
            Next
            If body IsNot Nothing Then Throw ScriptError(1002, "Syntax error")
        End Sub

        ''' <summary>
        ''' Run here takes only the procedure's name, while the real Run also passes arguments to
        ''' the procedure. Every result comes back as a Double, or as Nothing when the name was
        ''' never assigned; real VBScript keeps its own subtypes, so CInt(x) comes back as an
        ''' Integer.
        ''' </summary>
        Public Function Run(ProcedureName As String) As Object
            Dim body As List(Of String) = Nothing
            If Not functions.TryGetValue(ProcedureName, body) Then Throw ScriptError(35, "Sub or Function not defined: '" & ProcedureName & "'")
            Dim variables As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
            For Each statement In body.SelectMany(Function(line) line.Split(":"c)).Select(Function(s) s.Trim())
                Dim declaration = Regex.Match(statement, "^Dim\s+(.*)$", RegexOptions.IgnoreCase)
                Dim assignment = Regex.Match(statement, "^([A-Za-z]\w*)\s*=(.*)$")
                If declaration.Success Then
                    For Each name In declaration.Groups(1).Value.Split(","c).Select(Function(n) n.Trim())
                        If Not Regex.IsMatch(name, "^[A-Za-z]\w*$") Then Throw ScriptError(1010, "Expected identifier")
                        ' A declared variable is Empty, which arithmetic reads as 0.
                        variables(name) = 0
                    Next
                ElseIf assignment.Success Then
                    variables(assignment.Groups(1).Value) = New Expression(assignment.Groups(2).Value, variables).Evaluate()
                ElseIf statement <> "" Then
                    Throw ScriptError(1002, "Syntax error")
                End If
            Next
            Dim result As Double
            If variables.TryGetValue(ProcedureName, result) Then Return result
            Return Nothing
        End Function

        ''' <summary>VBScript's errors come as HRESULTs 0x800A0000 plus the error number.</summary>
        Friend Shared Function ScriptError(number As Integer, text As String) As COMException
            Return New COMException(text, &H800A0000 Or number)
        End Function
    End Class

    ''' <summary>
    ''' Evaluates one expression by recursive descent, from the loosest operator to the tightest:
    ''' + -, Mod, \, * /, unary minus, ^. So -2^2 is -4 and 2 + 7 Mod 4 is 5.
    ''' </summary>
    Friend Class Expression
        Private ReadOnly tokens As New List(Of String)
        Private ReadOnly variables As Dictionary(Of String, Double)
        Private position As Integer

        Public Sub New(text As String, variables As Dictionary(Of String, Double))
            Me.variables = variables
            For Each token As Match In Regex.Matches(text, "(\d+\.?\d*|\.\d+)([eE][+-]?\d+)?|[A-Za-z]\w*|\S")
                tokens.Add(token.Value)
            Next
        End Sub

        Public Function Evaluate() As Double
            Evaluate = Additive()
            If position < tokens.Count Then Throw ScriptControl.ScriptError(1025, "Expected end of statement")
        End Function

        Private Function Peek() As String
            Return If(position < tokens.Count, tokens(position), "")
        End Function

        Private Function Accept(ParamArray choices() As String) As String
            Dim token = Peek()
            If choices.Any(Function(c) String.Equals(c, token, StringComparison.OrdinalIgnoreCase)) Then
                position += 1
                Return token
            End If
            Return Nothing
        End Function

        Private Function Additive() As Double
            Additive = Modulus()
            Dim op As String = Accept("+", "-")
            Do While op IsNot Nothing
                Additive = Checked(If(op = "+", Additive + Modulus(), Additive - Modulus()))
                op = Accept("+", "-")
            Loop
        End Function

        Private Function Modulus() As Double
            Modulus = IntegerDivision()
            Do While Accept("Mod") IsNot Nothing
                Dim divisor = ToLong(IntegerDivision())
                If divisor = 0 Then Throw ScriptControl.ScriptError(11, "Division by zero")
                Modulus = ToLong(Modulus) Mod divisor
            Loop
        End Function

        Private Function IntegerDivision() As Double
            IntegerDivision = Multiplicative()
            Do While Accept("\") IsNot Nothing
                Dim divisor = ToLong(Multiplicative())
                If divisor = 0 Then Throw ScriptControl.ScriptError(11, "Division by zero")
                IntegerDivision = ToLong(IntegerDivision) \ divisor
            Loop
        End Function

        Private Function Multiplicative() As Double
            Multiplicative = Unary()
            Dim op As String = Accept("*", "/")
            Do While op IsNot Nothing
                Dim right = Unary()
                If op = "*" Then
                    Multiplicative = Checked(Multiplicative * right)
                ElseIf right = 0 Then
                    ' VBScript tells 0 / 0 apart from x / 0.
                    If Multiplicative = 0 Then Throw ScriptControl.ScriptError(6, "Overflow")
                    Throw ScriptControl.ScriptError(11, "Division by zero")
                Else
                    Multiplicative = Checked(Multiplicative / right)
                End If
                op = Accept("*", "/")
            Loop
        End Function

        Private Function Unary() As Double
            If Accept("-") IsNot Nothing Then Return -Unary()
            If Accept("+") IsNot Nothing Then Return Unary()
            Unary = Primary()
            Do While Accept("^") IsNot Nothing
                Unary = Checked(Unary ^ Exponent())
            Loop
        End Function

        ''' <summary>The right side of ^ may carry its own sign: 2 ^ -1 is 0.5.</summary>
        Private Function Exponent() As Double
            If Accept("-") IsNot Nothing Then Return -Exponent()
            If Accept("+") IsNot Nothing Then Return Exponent()
            Return Primary()
        End Function

        Private Function Primary() As Double
            Dim token = Peek()
            If token = "" Then Throw ScriptControl.ScriptError(1002, "Syntax error")
            position += 1
            If token = "(" Then
                Primary = Additive()
                If Accept(")") Is Nothing Then Throw ScriptControl.ScriptError(1006, "Expected ')'")
            ElseIf Char.IsDigit(token(0)) OrElse token(0) = "."c Then
                Primary = Double.Parse(token, CultureInfo.InvariantCulture)
            ElseIf Char.IsLetter(token(0)) AndAlso Not token.Equals("Mod", StringComparison.OrdinalIgnoreCase) Then
                If Accept("(") IsNot Nothing Then
                    Dim arguments As New List(Of Double)
                    If Accept(")") Is Nothing Then
                        Do
                            arguments.Add(Additive())
                        Loop While Accept(",") IsNot Nothing
                        If Accept(")") Is Nothing Then Throw ScriptControl.ScriptError(1006, "Expected ')'")
                    End If
                    Primary = CallFunction(token, arguments)
                ElseIf Not variables.TryGetValue(token, Primary) Then
                    ' A name that was never declared or assigned raises error 500 here. Real
                    ' VBScript does that only under Option Explicit; without it, such a variable
                    ' reads as Empty, which arithmetic takes as 0.
                    Throw ScriptControl.ScriptError(500, "Variable is undefined: '" & token & "'")
                End If
            Else
                Throw ScriptControl.ScriptError(1002, "Syntax error")
            End If
        End Function

        Private Shared Function CallFunction(name As String, arguments As List(Of Double)) As Double
            Dim x = If(arguments.Count > 0, arguments(0), 0)
            Dim expected = If(name.Equals("Round", StringComparison.OrdinalIgnoreCase) AndAlso arguments.Count = 2, 2, 1)
            If arguments.Count <> expected Then Throw ScriptControl.ScriptError(450, "Wrong number of arguments or invalid property assignment: '" & name & "'")
            Select Case name.ToLowerInvariant()
                Case "cdbl" : Return x
                Case "cint" : Return InRange(Math.Round(x, MidpointRounding.ToEven), Short.MinValue, Short.MaxValue)
                Case "clng" : Return ToLong(x)
                Case "abs" : Return Math.Abs(x)
                Case "sqr" : Return Math.Sqrt(InRange(x, 0, Double.MaxValue, 5))
                Case "int" : Return Math.Floor(x)
                Case "fix" : Return Math.Truncate(x)
                Case "round" : Return Math.Round(x, CInt(InRange(If(expected = 2, arguments(1), 0), 0, 15, 5)), MidpointRounding.ToEven)
                Case "sgn" : Return Math.Sign(x)
                Case "sin" : Return Math.Sin(x)
                Case "cos" : Return Math.Cos(x)
                Case "tan" : Return Math.Tan(x)
                Case "atn" : Return Math.Atan(x)
                Case "exp" : Return Checked(Math.Exp(x))
                Case "log" : Return Math.Log(InRange(x, Double.Epsilon, Double.MaxValue, 5))
            End Select
            Throw ScriptControl.ScriptError(13, "Type mismatch: '" & name & "'")
        End Function

        ''' <summary>
        ''' \, Mod and CLng round to the nearest whole number, halves to even, within a Long.
        ''' </summary>
        Private Shared Function ToLong(x As Double) As Integer
            Return CInt(InRange(Math.Round(x, MidpointRounding.ToEven), Integer.MinValue, Integer.MaxValue))
        End Function

        ''' <summary>Error 6 is Overflow and 5 is Invalid procedure call or argument.</summary>
        Private Shared Function InRange(x As Double, low As Double, high As Double, Optional errorNumber As Integer = 6) As Double
            If x >= low AndAlso x <= high Then Return x
            If errorNumber = 5 Then Throw ScriptControl.ScriptError(5, "Invalid procedure call or argument")
            Throw ScriptControl.ScriptError(6, "Overflow")
        End Function

        Private Shared Function Checked(x As Double) As Double
            If Double.IsNaN(x) Then Throw ScriptControl.ScriptError(5, "Invalid procedure call or argument")
            Return InRange(x, Double.MinValue, Double.MaxValue)
        End Function
    End Class

End Namespace
