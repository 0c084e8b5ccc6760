' Stands in for Telerik Reporting's expression engine: "=Fields.[x]", arithmetic, functions, aggregates, embedded {…}.
Imports System.Globalization
Imports System.Reflection
Imports System.Text

Namespace Telerik.Reporting.Processing

    ''' <summary>One data row as the expressions see it; a DataTable stands for a row of nulls.</summary>
    Friend Class DataItem
        Private ReadOnly _source As Object

        Friend Sub New(source As Object)
            _source = source
        End Sub

        Friend Shared ReadOnly Empty As New DataItem(Nothing)

        Friend Function GetField(name As String) As Object
            If _source Is Nothing Then Throw NotDefined(name)
            Dim schema = TryCast(_source, DataTable)
            If schema IsNot Nothing Then
                If schema.Columns.Contains(name) Then Return Nothing
                Throw NotDefined(name)
            End If
            Dim view = TryCast(_source, DataRowView)
            Dim row = If(view IsNot Nothing, view.Row, TryCast(_source, DataRow))
            If row IsNot Nothing Then
                If Not row.Table.Columns.Contains(name) Then Throw NotDefined(name)
                Dim value = row(name)
                Return If(TypeOf value Is DBNull, Nothing, value)
            End If
            Dim record = TryCast(_source, IDataRecord)
            If record IsNot Nothing Then
                For i = 0 To record.FieldCount - 1
                    If String.Equals(record.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then
                        Return If(record.IsDBNull(i), Nothing, record.GetValue(i))
                    End If
                Next
                Throw NotDefined(name)
            End If
            Dim dictionary = TryCast(_source, IDictionary)
            If dictionary IsNot Nothing Then
                If Not dictionary.Contains(name) Then Throw NotDefined(name)
                Dim value = dictionary(name)
                Return If(TypeOf value Is DBNull, Nothing, value)
            End If
            Dim descriptor = System.ComponentModel.TypeDescriptor.GetProperties(_source).Find(name, True)
            If descriptor IsNot Nothing Then
                Dim value = descriptor.GetValue(_source)
                Return If(TypeOf value Is DBNull, Nothing, value)
            End If
            Dim field = _source.GetType().GetField(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If field IsNot Nothing Then Return field.GetValue(_source)
            Throw NotDefined(name)
        End Function

        Private Shared Function NotDefined(name As String) As Exception
            Return New InvalidOperationException("The expression contains object '" & name & "' that is not defined in the current context.")
        End Function
    End Class

    ''' <summary>What an expression is evaluated against.</summary>
    Friend Class EvalContext
        Friend Row As DataItem = DataItem.Empty
        Friend Scope As IList(Of DataItem) = New List(Of DataItem)()
        Friend PageNumber As Integer = 1
        Friend PageCount As Integer = 1
        Friend Culture As CultureInfo = CultureInfo.CurrentCulture

        Friend Function WithRow(row As DataItem) As EvalContext
            Dim copy = DirectCast(MemberwiseClone(), EvalContext)
            copy.Row = row
            Return copy
        End Function
    End Class

    Friend MustInherit Class Expr
        Friend MustOverride Function Eval(ctx As EvalContext) As Object
    End Class

    Friend Class LiteralExpr
        Inherits Expr
        Friend ReadOnly Value As Object
        Friend Sub New(value As Object)
            Me.Value = value
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            Return Value
        End Function
    End Class

    Friend Class FieldExpr
        Inherits Expr
        Friend ReadOnly Name As String
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            Return ctx.Row.GetField(Name)
        End Function
    End Class

    Friend Class GlobalExpr
        Inherits Expr
        Friend ReadOnly Name As String
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            Select Case Name.ToLowerInvariant()
                Case "pagenumber" : Return ctx.PageNumber
                Case "pagecount" : Return ctx.PageCount
                Case "null", "nothing" : Return Nothing
                Case "true" : Return True
                Case "false" : Return False
            End Select
            Throw New InvalidOperationException("The expression contains object '" & Name & "' that is not defined in the current context.")
        End Function
    End Class

    Friend Class UnaryExpr
        Inherits Expr
        Friend ReadOnly Op As String
        Friend ReadOnly Operand As Expr
        Friend Sub New(op As String, operand As Expr)
            Me.Op = op
            Me.Operand = operand
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            Dim v = Operand.Eval(ctx)
            If Op = "not" Then Return Not Ops.Truth(v)
            If v Is Nothing Then Return Nothing
            Return Ops.Arith("-", 0, v)
        End Function
    End Class

    Friend Class IsNullExpr
        Inherits Expr
        Friend ReadOnly Operand As Expr
        Friend ReadOnly Negate As Boolean
        Friend Sub New(operand As Expr, negate As Boolean)
            Me.Operand = operand
            Me.Negate = negate
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            Dim isNull = Operand.Eval(ctx) Is Nothing
            Return isNull Xor Negate
        End Function
    End Class

    Friend Class BinaryExpr
        Inherits Expr
        Friend ReadOnly Op As String
        Friend ReadOnly Left, Right As Expr
        Friend Sub New(op As String, left As Expr, right As Expr)
            Me.Op = op
            Me.Left = left
            Me.Right = right
        End Sub
        Friend Overrides Function Eval(ctx As EvalContext) As Object
            If Op = "and" Then Return Ops.Truth(Left.Eval(ctx)) AndAlso Ops.Truth(Right.Eval(ctx))
            If Op = "or" Then Return Ops.Truth(Left.Eval(ctx)) OrElse Ops.Truth(Right.Eval(ctx))
            Dim a = Left.Eval(ctx)
            Dim b = Right.Eval(ctx)
            Select Case Op
                Case "=", "<>", "<", ">", "<=", ">=" : Return Ops.Compare(Op, a, b, ctx.Culture)
                Case "&" : Return Ops.Text(a, ctx.Culture) & Ops.Text(b, ctx.Culture)
                Case "+"
                    If TypeOf a Is String OrElse TypeOf b Is String Then
                        If a Is Nothing OrElse b Is Nothing Then Return Nothing
                        Return Ops.Text(a, ctx.Culture) & Ops.Text(b, ctx.Culture)
                    End If
                    Return Ops.Arith(Op, a, b)
                Case Else : Return Ops.Arith(Op, a, b)
            End Select
        End Function
    End Class

    Friend Class CallExpr
        Inherits Expr
        Friend ReadOnly Name As String
        Friend ReadOnly Args As List(Of Expr)
        Friend Sub New(name As String, args As List(Of Expr))
            Me.Name = name
            Me.Args = args
        End Sub

        Private Function Arg(ctx As EvalContext, i As Integer) As Object
            If i >= Args.Count Then Throw New InvalidOperationException("The function " & Name & " needs more arguments.")
            Return Args(i).Eval(ctx)
        End Function

        Friend Overrides Function Eval(ctx As EvalContext) As Object
            ' In this stub the only function names known are IIf, Format, Replace, Sum and Count,
            ' matched without regard to case. Any other name throws the undefined-function error,
            ' including names Telerik Reporting provides, such as the Avg, Max, Min, First and
            ' Last aggregates and Now().
            Select Case Name.ToLowerInvariant()
                Case "iif"
                    Return If(Ops.Truth(Arg(ctx, 0)), Arg(ctx, 1), Arg(ctx, 2))
                Case "format"
                    Dim values = Enumerable.Range(1, Math.Max(0, Args.Count - 1)).Select(Function(i) Arg(ctx, i)).ToArray()
                    Return String.Format(ctx.Culture, Ops.Text(Arg(ctx, 0), ctx.Culture), values)
                Case "replace"
                    Dim s = Arg(ctx, 0)
                    If s Is Nothing Then Return Nothing
                    Dim find = Ops.Text(Arg(ctx, 1), ctx.Culture)
                    If find = "" Then Return Ops.Text(s, ctx.Culture)
                    Return Ops.Text(s, ctx.Culture).Replace(find, Ops.Text(Arg(ctx, 2), ctx.Culture))
                Case "sum", "count"
                    Return Aggregate(ctx)
            End Select
            Throw New InvalidOperationException("The expression contains undefined function call " & Name & "().")
        End Function

        ''' <summary>Sum or Count of the values over the rows in scope (the group's, or the row's in a detail band).</summary>
        Private Function Aggregate(ctx As EvalContext) As Object
            Dim isCount = String.Equals(Name, "count", StringComparison.OrdinalIgnoreCase)
            If isCount AndAlso Args.Count = 0 Then Return ctx.Scope.Count
            Dim values As New List(Of Object)
            For Each row In ctx.Scope
                Dim v = Args(0).Eval(ctx.WithRow(row))
                If v IsNot Nothing Then values.Add(v)
            Next
            If isCount Then Return values.Count
            Dim total As Object = 0
            For Each v In values
                total = Ops.Arith("+", total, v)
            Next
            Return total
        End Function
    End Class

    ''' <summary>Value rules: null stays null in arithmetic, numbers widen to Decimal or Double.</summary>
    Friend NotInheritable Class Ops
        Private Sub New()
        End Sub

        Friend Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is Short OrElse TypeOf v Is UShort OrElse
                TypeOf v Is Integer OrElse TypeOf v Is UInteger OrElse TypeOf v Is Long OrElse TypeOf v Is ULong OrElse
                TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single
        End Function

        Private Shared Function IsIntegral(v As Object) As Boolean
            Return IsNumber(v) AndAlso Not (TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single)
        End Function

        Friend Shared Function Truth(v As Object) As Boolean
            If v Is Nothing Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            If IsNumber(v) Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
            Dim s = TryCast(v, String)
            If s IsNot Nothing Then
                Dim b As Boolean
                If Boolean.TryParse(s, b) Then Return b
                Return s.Length > 0
            End If
            Return True
        End Function

        Friend Shared Function Text(v As Object, culture As CultureInfo) As String
            If v Is Nothing Then Return ""
            Return Convert.ToString(v, culture)
        End Function

        Private Shared Function ToNumber(v As Object) As Object
            If IsNumber(v) Then Return v
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Dim s = TryCast(v, String)
            If s IsNot Nothing Then
                Dim d As Decimal
                If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
            End If
            Throw New InvalidOperationException("Cannot use '" & Convert.ToString(v, CultureInfo.InvariantCulture) & "' as a number.")
        End Function

        Friend Shared Function Arith(op As String, a As Object, b As Object) As Object
            If a Is Nothing OrElse b Is Nothing Then Return Nothing
            If TypeOf a Is DateTime AndAlso TypeOf b Is TimeSpan Then
                Return If(op = "-", CDate(a) - CType(b, TimeSpan), CDate(a) + CType(b, TimeSpan))
            End If
            If TypeOf a Is DateTime AndAlso TypeOf b Is DateTime AndAlso op = "-" Then Return CDate(a) - CDate(b)
            a = ToNumber(a)
            b = ToNumber(b)
            If TypeOf a Is Double OrElse TypeOf b Is Double OrElse TypeOf a Is Single OrElse TypeOf b Is Single Then
                Dim x = Convert.ToDouble(a, CultureInfo.InvariantCulture)
                Dim y = Convert.ToDouble(b, CultureInfo.InvariantCulture)
                Select Case op
                    Case "+" : Return x + y
                    Case "-" : Return x - y
                    Case "*" : Return x * y
                    Case "/" : Return x / y
                    Case "\" : Return Math.Floor(x / y)
                    Case "mod", "%" : Return x Mod y
                End Select
            ElseIf IsIntegral(a) AndAlso IsIntegral(b) AndAlso op <> "/" Then
                Dim x = Convert.ToInt64(a, CultureInfo.InvariantCulture)
                Dim y = Convert.ToInt64(b, CultureInfo.InvariantCulture)
                Select Case op
                    Case "+" : Return x + y
                    Case "-" : Return x - y
                    Case "*" : Return x * y
                    Case "\" : Return x \ y
                    Case "mod", "%" : Return x Mod y
                End Select
            Else
                Dim x = Convert.ToDecimal(a, CultureInfo.InvariantCulture)
                Dim y = Convert.ToDecimal(b, CultureInfo.InvariantCulture)
                Select Case op
                    Case "+" : Return x + y
                    Case "-" : Return x - y
                    Case "*" : Return x * y
                    Case "/" : Return x / y
                    Case "\" : Return Decimal.Truncate(x / y)
                    Case "mod", "%" : Return x Mod y
                End Select
            End If
            Throw New InvalidOperationException("Unknown operator " & op & ".")
        End Function

        Friend Shared Function Compare(op As String, a As Object, b As Object, culture As CultureInfo) As Object
            Dim c As Integer
            If a Is Nothing OrElse b Is Nothing Then
                Dim same = (a Is Nothing) = (b Is Nothing)
                If op = "=" Then Return same
                If op = "<>" Then Return Not same
                Return False
            End If
            If IsNumber(a) AndAlso IsNumber(b) Then
                If TypeOf a Is Double OrElse TypeOf b Is Double OrElse TypeOf a Is Single OrElse TypeOf b Is Single Then
                    c = Convert.ToDouble(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDouble(b, CultureInfo.InvariantCulture))
                Else
                    c = Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture))
                End If
            ElseIf TypeOf a Is DateTime AndAlso TypeOf b Is DateTime Then
                c = CDate(a).CompareTo(CDate(b))
            ElseIf TypeOf a Is Boolean AndAlso TypeOf b Is Boolean Then
                c = CBool(a).CompareTo(CBool(b))
            ElseIf IsNumber(a) AndAlso TypeOf b Is String OrElse TypeOf a Is String AndAlso IsNumber(b) Then
                c = Convert.ToDecimal(ToNumber(a), CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(ToNumber(b), CultureInfo.InvariantCulture))
            Else
                c = String.Compare(Text(a, culture), Text(b, culture), StringComparison.Ordinal)
            End If
            Select Case op
                Case "=" : Return c = 0
                Case "<>" : Return c <> 0
                Case "<" : Return c < 0
                Case ">" : Return c > 0
                Case "<=" : Return c <= 0
                Case Else : Return c >= 0
            End Select
        End Function
    End Class

    ''' <summary>Parses Telerik-style expressions (the text after "=", or inside "{…}").</summary>
    Friend Class ExpressionParser
        Private ReadOnly _text As String
        Private _pos As Integer
        Private _tokens As List(Of Token)
        Private _index As Integer

        Private Structure Token
            Public Kind As Char   ' n number, s string, i identifier, o operator, e end
            Public Text As String
            Public Value As Object
            Public Bracketed As Boolean
        End Structure

        Private Shared ReadOnly Cache As New Dictionary(Of String, Expr)()

        Private Sub New(text As String)
            _text = text
        End Sub

        Friend Shared Function Parse(text As String) As Expr
            SyncLock Cache
                Dim found As Expr = Nothing
                If Cache.TryGetValue(text, found) Then Return found
            End SyncLock
            Dim p As New ExpressionParser(text)
            p.Tokenize()
            Dim result = p.ParseOr()
            If p.Peek().Kind <> "e"c Then Throw New FormatException("Unexpected '" & p.Peek().Text & "' in expression: " & text)
            SyncLock Cache
                Cache(text) = result
            End SyncLock
            Return result
        End Function

        Private Sub Tokenize()
            _tokens = New List(Of Token)()
            While True
                While _pos < _text.Length AndAlso Char.IsWhiteSpace(_text(_pos))
                    _pos += 1
                End While
                If _pos >= _text.Length Then Exit While
                Dim c = _text(_pos)
                If Char.IsDigit(c) OrElse (c = "."c AndAlso _pos + 1 < _text.Length AndAlso Char.IsDigit(_text(_pos + 1))) Then
                    Dim start = _pos
                    While _pos < _text.Length AndAlso (Char.IsDigit(_text(_pos)) OrElse _text(_pos) = "."c)
                        _pos += 1
                    End While
                    Dim s = _text.Substring(start, _pos - start)
                    Dim value As Object
                    If s.Contains(".") Then value = Decimal.Parse(s, CultureInfo.InvariantCulture) Else value = Long.Parse(s, CultureInfo.InvariantCulture)
                    _tokens.Add(New Token With {.Kind = "n"c, .Text = s, .Value = value})
                ElseIf c = """"c OrElse c = "'"c Then
                    Dim quote = c
                    Dim sb As New StringBuilder()
                    _pos += 1
                    While True
                        If _pos >= _text.Length Then Throw New FormatException("Unclosed string in expression: " & _text)
                        If _text(_pos) = quote Then
                            If _pos + 1 < _text.Length AndAlso _text(_pos + 1) = quote Then
                                sb.Append(quote)
                                _pos += 2
                                Continue While
                            End If
                            _pos += 1
                            Exit While
                        End If
                        sb.Append(_text(_pos))
                        _pos += 1
                    End While
                    _tokens.Add(New Token With {.Kind = "s"c, .Text = sb.ToString(), .Value = sb.ToString()})
                ElseIf c = "["c Then
                    Dim close = _text.IndexOf("]"c, _pos)
                    If close < 0 Then Throw New FormatException("Unclosed [ in expression: " & _text)
                    _tokens.Add(New Token With {.Kind = "i"c, .Text = _text.Substring(_pos + 1, close - _pos - 1), .Bracketed = True})
                    _pos = close + 1
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    Dim start = _pos
                    While _pos < _text.Length AndAlso (Char.IsLetterOrDigit(_text(_pos)) OrElse _text(_pos) = "_"c)
                        _pos += 1
                    End While
                    _tokens.Add(New Token With {.Kind = "i"c, .Text = _text.Substring(start, _pos - start)})
                Else
                    Dim two = If(_pos + 1 < _text.Length, _text.Substring(_pos, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "==" Then
                        _tokens.Add(New Token With {.Kind = "o"c, .Text = If(two = "!=", "<>", If(two = "==", "=", two))})
                        _pos += 2
                    ElseIf "+-*/\%&(),.=<>!".IndexOf(c) >= 0 Then
                        _tokens.Add(New Token With {.Kind = "o"c, .Text = c.ToString()})
                        _pos += 1
                    Else
                        Throw New FormatException("Unexpected '" & c & "' in expression: " & _text)
                    End If
                End If
            End While
            _tokens.Add(New Token With {.Kind = "e"c, .Text = ""})
        End Sub

        Private Function Peek() As Token
            Return _tokens(_index)
        End Function

        Private Function [Next]() As Token
            Dim t = _tokens(_index)
            If _index < _tokens.Count - 1 Then _index += 1
            Return t
        End Function

        Private Function IsWord(t As Token, word As String) As Boolean
            Return t.Kind = "i"c AndAlso Not t.Bracketed AndAlso String.Equals(t.Text, word, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function IsOp(t As Token, op As String) As Boolean
            Return t.Kind = "o"c AndAlso t.Text = op
        End Function

        Private Sub Expect(op As String)
            Dim t = [Next]()
            If Not IsOp(t, op) Then Throw New FormatException("Expected '" & op & "' in expression: " & _text)
        End Sub

        Private Function ParseOr() As Expr
            Dim left = ParseAnd()
            While IsWord(Peek(), "or") OrElse IsWord(Peek(), "orelse")
                [Next]()
                left = New BinaryExpr("or", left, ParseAnd())
            End While
            Return left
        End Function

        Private Function ParseAnd() As Expr
            Dim left = ParseNot()
            While IsWord(Peek(), "and") OrElse IsWord(Peek(), "andalso")
                [Next]()
                left = New BinaryExpr("and", left, ParseNot())
            End While
            Return left
        End Function

        Private Function ParseNot() As Expr
            If IsWord(Peek(), "not") OrElse IsOp(Peek(), "!") Then
                [Next]()
                Return New UnaryExpr("not", ParseNot())
            End If
            Return ParseComparison()
        End Function

        Private Function ParseComparison() As Expr
            Dim left = ParseConcat()
            While True
                Dim t = Peek()
                If t.Kind = "o"c AndAlso (t.Text = "=" OrElse t.Text = "<>" OrElse t.Text = "<" OrElse t.Text = ">" OrElse t.Text = "<=" OrElse t.Text = ">=") Then
                    [Next]()
                    left = New BinaryExpr(t.Text, left, ParseConcat())
                ElseIf IsWord(t, "is") Then
                    [Next]()
                    Dim negate = False
                    If IsWord(Peek(), "not") Then
                        [Next]()
                        negate = True
                    End If
                    Dim n = [Next]()
                    If Not (IsWord(n, "null") OrElse IsWord(n, "nothing")) Then Throw New FormatException("Expected Null after Is in expression: " & _text)
                    left = New IsNullExpr(left, negate)
                Else
                    Return left
                End If
            End While
            Return left
        End Function

        Private Function ParseConcat() As Expr
            Dim left = ParseAdditive()
            While IsOp(Peek(), "&")
                [Next]()
                left = New BinaryExpr("&", left, ParseAdditive())
            End While
            Return left
        End Function

        Private Function ParseAdditive() As Expr
            Dim left = ParseMultiplicative()
            While IsOp(Peek(), "+") OrElse IsOp(Peek(), "-")
                Dim op = [Next]().Text
                left = New BinaryExpr(op, left, ParseMultiplicative())
            End While
            Return left
        End Function

        Private Function ParseMultiplicative() As Expr
            Dim left = ParseUnary()
            While IsOp(Peek(), "*") OrElse IsOp(Peek(), "/") OrElse IsOp(Peek(), "\") OrElse IsOp(Peek(), "%") OrElse IsWord(Peek(), "mod")
                Dim op = [Next]().Text.ToLowerInvariant()
                left = New BinaryExpr(op, left, ParseUnary())
            End While
            Return left
        End Function

        Private Function ParseUnary() As Expr
            If IsOp(Peek(), "-") Then
                [Next]()
                Return New UnaryExpr("-", ParseUnary())
            End If
            If IsOp(Peek(), "+") Then
                [Next]()
                Return ParseUnary()
            End If
            Return ParsePrimary()
        End Function

        Private Function ParsePrimary() As Expr
            Dim t = [Next]()
            Select Case t.Kind
                Case "n"c, "s"c
                    Return New LiteralExpr(t.Value)
                Case "o"c
                    If t.Text = "(" Then
                        Dim inner = ParseOr()
                        Expect(")")
                        Return inner
                    End If
                Case "i"c
                    ' Only Fields is taken as a prefix here. Telerik Reporting accepts
                    ' Parameters.Name.Value, but in this stub Parameters becomes a global name.
                    ' The dot after it is then left unparsed, so at the top level Parse throws an
                    ' "Unexpected '.'" FormatException.
                    If Not t.Bracketed AndAlso String.Equals(t.Text, "Fields", StringComparison.OrdinalIgnoreCase) AndAlso
                       (IsOp(Peek(), ".") OrElse IsOp(Peek(), "!")) Then
                        [Next]()
                        Dim name = [Next]()
                        If name.Kind <> "i"c Then Throw New FormatException("Expected a field name in expression: " & _text)
                        Return New FieldExpr(name.Text)
                    End If
                    If Not t.Bracketed AndAlso IsOp(Peek(), "(") Then
                        [Next]()
                        Dim args As New List(Of Expr)()
                        If Not IsOp(Peek(), ")") Then
                            If IsOp(Peek(), "*") Then
                                [Next]()
                            Else
                                args.Add(ParseOr())
                            End If
                            While IsOp(Peek(), ",")
                                [Next]()
                                args.Add(ParseOr())
                            End While
                        End If
                        Expect(")")
                        Return New CallExpr(t.Text, args)
                    End If
                    Return New GlobalExpr(t.Text)
            End Select
            Throw New FormatException("Unexpected '" & t.Text & "' in expression: " & _text)
        End Function
    End Class

    ''' <summary>Evaluates an item's value: "=expr", or text with embedded "{expr}" parts.</summary>
    Friend NotInheritable Class ValueEvaluator
        Private Sub New()
        End Sub

        Friend Shared Function IsExpression(value As String) As Boolean
            Return value IsNot Nothing AndAlso value.StartsWith("=", StringComparison.Ordinal) AndAlso value.Length > 1
        End Function

        Friend Shared Function Evaluate(value As String, ctx As EvalContext) As Object
            If IsExpression(value) Then Return ExpressionParser.Parse(value.Substring(1)).Eval(ctx)
            If value Is Nothing OrElse value.IndexOf("{"c) < 0 Then Return value
            Return Embedded(value, ctx)
        End Function

        Private Shared Function Embedded(value As String, ctx As EvalContext) As String
            Dim sb As New StringBuilder()
            Dim i = 0
            While i < value.Length
                Dim open = value.IndexOf("{"c, i)
                If open < 0 Then Exit While
                Dim close = ClosingBrace(value, open)
                If close < 0 Then Exit While
                sb.Append(value, i, open - i)
                Dim inner = value.Substring(open + 1, close - open - 1)
                Dim parsed As Expr = Nothing
                Try
                    parsed = ExpressionParser.Parse(inner)
                Catch ex As FormatException
                End Try
                If parsed Is Nothing Then
                    sb.Append(value, open, close - open + 1)
                Else
                    sb.Append(Ops.Text(parsed.Eval(ctx), ctx.Culture))
                End If
                i = close + 1
            End While
            sb.Append(value.Substring(i))
            Return sb.ToString()
        End Function

        ''' <summary>The "}" that closes the "{" at open; braces inside quoted strings do not count.</summary>
        Private Shared Function ClosingBrace(value As String, open As Integer) As Integer
            Dim depth = 0
            Dim quote As Char = Nothing
            For i = open To value.Length - 1
                Dim c = value(i)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = """"c OrElse c = "'"c Then
                    quote = c
                ElseIf c = "{"c Then
                    depth += 1
                ElseIf c = "}"c Then
                    depth -= 1
                    If depth = 0 Then Return i
                End If
            Next
            Return -1
        End Function

        ''' <summary>Applies a text box's format ("{0:C2}") in the report's culture; null shows empty.</summary>
        Friend Shared Function FormatValue(value As Object, format As String, culture As CultureInfo) As String
            If value Is Nothing Then Return ""
            If TypeOf value Is String Then Return DirectCast(value, String)
            If Not String.IsNullOrEmpty(format) Then Return String.Format(culture, format, value)
            Return Convert.ToString(value, culture)
        End Function
    End Class

End Namespace
