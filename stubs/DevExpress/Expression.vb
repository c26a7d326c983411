' Stand-in for DevExpress XtraReports (not served by any registry here): evaluates the expressions
' that the reports' calculated fields and formatting rules hold: [Field], numbers, 'text',
' + - * /, comparisons, Round(x, n), ToDecimal(x) and Len(x).
Imports System.Globalization

Namespace XtraReports.UI
    Friend Class Expression
        Private ReadOnly text As String
        Private ReadOnly field As Func(Of String, Object)
        Private position As Integer

        Private Sub New(text As String, field As Func(Of String, Object))
            Me.text = text
            Me.field = field
        End Sub

        ''' <summary>The value of the expression; field(name) answers [name].</summary>
        Public Shared Function Evaluate(text As String, field As Func(Of String, Object)) As Object
            Dim expression As New Expression(text, field)
            Dim value As Object = expression.Comparison()
            expression.SkipSpaces()
            If expression.position < text.Length Then Throw New FormatException("Cannot read '" & text.Substring(expression.position) & "' in " & text)
            Return value
        End Function

        Private Function Comparison() As Object
            Dim left As Object = Additive()
            For Each op As String In {"!=", "<>", "<=", ">=", "==", "=", "<", ">"}
                If Accept(op) Then
                    Dim order As Integer = Compare(left, Additive())
                    Select Case op
                        Case "!=", "<>" : Return order <> 0
                        Case "<=" : Return order <= 0
                        Case ">=" : Return order >= 0
                        Case "<" : Return order < 0
                        Case ">" : Return order > 0
                        Case Else : Return order = 0
                    End Select
                End If
            Next
            Return left
        End Function

        Private Function Additive() As Object
            Dim value As Object = Term()
            Do
                If Accept("+") Then
                    Dim right As Object = Term()
                    If TypeOf value Is String OrElse TypeOf right Is String Then
                        value = Convert.ToString(value) & Convert.ToString(right)
                    Else
                        value = ToDecimal(value) + ToDecimal(right)
                    End If
                ElseIf Accept("-") Then
                    value = ToDecimal(value) - ToDecimal(Term())
                Else
                    Return value
                End If
            Loop
        End Function

        Private Function Term() As Object
            Dim value As Object = Unary()
            Do
                If Accept("*") Then
                    value = ToDecimal(value) * ToDecimal(Unary())
                ElseIf Accept("/") Then
                    value = ToDecimal(value) / ToDecimal(Unary())
                Else
                    Return value
                End If
            Loop
        End Function

        Private Function Unary() As Object
            If Accept("-") Then Return -ToDecimal(Unary())
            Return Primary()
        End Function

        Private Function Primary() As Object
            If Accept("(") Then
                Dim value As Object = Comparison()
                Expect(")")
                Return value
            End If
            If Accept("[") Then
                Dim close As Integer = text.IndexOf("]"c, position)
                Dim name As String = text.Substring(position, close - position)
                position = close + 1
                Return field(name)
            End If
            If Accept("'") Then
                Dim close As Integer = text.IndexOf("'"c, position)
                Dim value As String = text.Substring(position, close - position)
                position = close + 1
                Return value
            End If
            Dim start As Integer = position
            If position < text.Length AndAlso (Char.IsDigit(text(position)) OrElse text(position) = "."c) Then
                While position < text.Length AndAlso (Char.IsDigit(text(position)) OrElse text(position) = "."c)
                    position += 1
                End While
                Return Decimal.Parse(text.Substring(start, position - start), CultureInfo.InvariantCulture)
            End If
            While position < text.Length AndAlso Char.IsLetter(text(position))
                position += 1
            End While
            Dim functionName As String = text.Substring(start, position - start)
            Expect("(")
            Dim args As New List(Of Object)
            If Not Accept(")") Then
                Do
                    args.Add(Comparison())
                Loop While Accept(",")
                Expect(")")
            End If
            Select Case functionName.ToLowerInvariant()
                Case "round"
                    Return Math.Round(ToDecimal(args(0)), If(args.Count > 1, CInt(args(1)), 0))
                Case "todecimal"
                    Return ToDecimal(args(0))
                Case "len"
                    Return Convert.ToString(args(0)).Length
            End Select
            Throw New FormatException("Unknown function '" & functionName & "' in " & text)
        End Function

        Private Shared Function ToDecimal(value As Object) As Decimal
            If value Is Nothing OrElse IsDBNull(value) Then Return 0D
            Return Convert.ToDecimal(value, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function IsNumber(value As Object) As Boolean
            If value Is Nothing Then Return False
            Dim code As TypeCode = Type.GetTypeCode(value.GetType())
            Return code >= TypeCode.SByte AndAlso code <= TypeCode.Decimal
        End Function

        Private Shared Function Compare(left As Object, right As Object) As Integer
            If IsNumber(left) AndAlso IsNumber(right) Then Return ToDecimal(left).CompareTo(ToDecimal(right))
            Return String.CompareOrdinal(Convert.ToString(left), Convert.ToString(right))
        End Function

        Private Sub SkipSpaces()
            While position < text.Length AndAlso Char.IsWhiteSpace(text(position))
                position += 1
            End While
        End Sub

        Private Function Accept(token As String) As Boolean
            SkipSpaces()
            If String.CompareOrdinal(text, position, token, 0, token.Length) <> 0 Then Return False
            position += token.Length
            Return True
        End Function

        Private Sub Expect(token As String)
            If Not Accept(token) Then Throw New FormatException("Expected '" & token & "' at " & position & " in " & text)
        End Sub
    End Class
End Namespace
