' Stands in for SQL Server's query processor, for the statements a migration reads with: SELECT [TOP n] columns FROM table [WHERE ...] [ORDER BY ...], plus SET and USE.
Imports System.Text.RegularExpressions

Public Class SqlError
    Inherits Exception
    Public ReadOnly Property Number As Integer

    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>What one statement produced: a result set, or only a count, or a new current database.</summary>
Public Class StatementResult
    Public Property Columns As List(Of Column)
    Public Property Rows As List(Of Object())
    Public Property UseDatabase As String
    Public Property Command As Integer
End Class

Public Class Query

    Private Class Condition
        Public ColumnIndex As Integer
        Public Op As String
        Public Value As Object
    End Class

    Private ReadOnly tokens As New List(Of String)
    Private position As Integer

    Private Shared ReadOnly TokenPattern As New Regex("\s+|--[^\n]*|/\*.*?\*/|(?<t>N?'(?:[^']|'')*'|\[(?:[^\]]|\]\])*\]|""[^""]*""|\d+(?:\.\d+)?|[A-Za-z_@#][\w@#$]*|<>|!=|<=|>=|[=<>*,.;()+-])", RegexOptions.Singleline)

    ''' <summary>Splits a batch into statements at semicolons outside quotes.</summary>
    Public Shared Function Statements(batch As String) As List(Of Query)
        Dim result As New List(Of Query)
        Dim current As New Query()
        Dim at As Integer = 0
        For Each m As Match In TokenPattern.Matches(batch)
            If m.Index <> at Then Throw New SqlError(102, "Falsche Syntax in der Nähe von '" & batch.Substring(at, Math.Min(20, batch.Length - at)) & "'.")
            at = m.Index + m.Length
            If Not m.Groups("t").Success Then Continue For
            If m.Groups("t").Value = ";" Then
                If current.tokens.Count > 0 Then result.Add(current)
                current = New Query()
            Else
                current.tokens.Add(m.Groups("t").Value)
            End If
        Next
        If at <> batch.Length Then Throw New SqlError(102, "Falsche Syntax in der Nähe von '" & batch.Substring(at, Math.Min(20, batch.Length - at)) & "'.")
        If current.tokens.Count > 0 Then result.Add(current)
        Return result
    End Function

    Public Function Execute(database As Database) As StatementResult
        position = 0
        Dim first As String = NextWord()
        Select Case first
            Case "SET"
                ' Session options (NOCOUNT, ANSI_NULLS, ...) do not change how the tables are read.
                Return New StatementResult With {.Command = 0}
            Case "USE"
                Dim name As String = Identifier()
                ExpectEnd()
                Return New StatementResult With {.UseDatabase = name, .Command = 0}
            Case "SELECT"
                Return ExecuteSelect(database)
            Case Else
                Throw New SqlError(2812, "Die Anweisung '" & first & "' wird nicht unterstützt; nur SELECT, SET und USE.")
        End Select
    End Function

    Private Function ExecuteSelect(database As Database) As StatementResult
        Dim top As Integer = -1
        If PeekWord() = "TOP" Then
            position += 1
            Dim open As Boolean = Peek() = "("
            If open Then position += 1
            ' TOP takes only a literal number. TOP (@variable), PERCENT and WITH TIES, which SQL
            ' Server accepts, are not understood and end in an error.
            top = Integer.Parse(NextToken(), CultureInfo.InvariantCulture)
            If open Then Expect(")")
        End If
        Dim selected As New List(Of Tuple(Of String, String))
        Dim all As Boolean = False
        If Peek() = "*" Then
            position += 1
            all = True
        Else
            Do
                ' Each select item is a plain column name with an optional alias. Expressions,
                ' functions and literals, which SQL Server accepts here, are read as names and end
                ' in an error.
                Dim name As String = Identifier()
                Dim shownName As String = name
                If PeekWord() = "AS" Then
                    position += 1
                    shownName = Identifier()
                End If
                selected.Add(Tuple.Create(name, shownName))
                If Peek() <> "," Then Exit Do
                position += 1
            Loop
        End If
        If NextWord() <> "FROM" Then Throw New SqlError(102, "FROM erwartet.")
        Dim tableName As String = Identifier()
        ' db.schema.table and schema.table name the same table file.
        While Peek() = "."
            position += 1
            tableName = Identifier()
        End While
        Dim table As Table = database.Find(tableName)
        If table Is Nothing Then Throw New SqlError(208, "Ungültiger Objektname '" & tableName & "'.")

        Dim conditions As New List(Of Condition)
        If PeekWord() = "WHERE" Then
            position += 1
            Do
                conditions.Add(ReadCondition(table))
                ' Conditions can only be joined by AND. OR, NOT and parentheses, which SQL Server
                ' allows, are not understood and end in an error.
                If PeekWord() <> "AND" Then Exit Do
                position += 1
            Loop
        End If
        Dim order As New List(Of Tuple(Of Integer, Boolean))
        If PeekWord() = "ORDER" Then
            position += 1
            If NextWord() <> "BY" Then Throw New SqlError(102, "BY erwartet.")
            Do
                Dim index As Integer = ColumnIndex(table, Identifier())
                Dim descending As Boolean = False
                If PeekWord() = "ASC" OrElse PeekWord() = "DESC" Then descending = NextWord() = "DESC"
                order.Add(Tuple.Create(index, descending))
                If Peek() <> "," Then Exit Do
                position += 1
            Loop
        End If
        ExpectEnd()

        Dim rows As IEnumerable(Of Object()) = table.Rows.Where(Function(r) conditions.All(Function(c) Matches(r(c.ColumnIndex), c)))
        If order.Count > 0 Then
            Dim sorted As List(Of Object()) = rows.ToList()
            ' A stable sort: equal keys keep the file order.
            Dim indexed As List(Of Tuple(Of Object(), Integer)) = sorted.Select(Function(r, i) Tuple.Create(r, i)).ToList()
            indexed.Sort(Function(a, b)
                             For Each key As Tuple(Of Integer, Boolean) In order
                                 Dim c As Integer = CompareValues(a.Item1(key.Item1), b.Item1(key.Item1))
                                 If c <> 0 Then Return If(key.Item2, -c, c)
                             Next
                             Return a.Item2.CompareTo(b.Item2)
                         End Function)
            rows = indexed.Select(Function(t) t.Item1)
        End If
        If top >= 0 Then rows = rows.Take(top)

        Dim indexes As List(Of Integer)
        Dim columns As New List(Of Column)
        If all Then
            indexes = Enumerable.Range(0, table.Columns.Count).ToList()
            columns.AddRange(table.Columns)
        Else
            indexes = selected.Select(Function(s) ColumnIndex(table, s.Item1)).ToList()
            For i As Integer = 0 To selected.Count - 1
                Dim source As Column = table.Columns(indexes(i))
                columns.Add(New Column With {.Name = selected(i).Item2, .TypeName = source.TypeName, .Length = source.Length, .Precision = source.Precision, .Scale = source.Scale, .Nullable = source.Nullable, .Identity = source.Identity})
            Next
        End If
        Return New StatementResult With {
            .Columns = columns,
            .Rows = rows.Select(Function(r) indexes.Select(Function(i) r(i)).ToArray()).ToList(),
            .Command = &HC1}
    End Function

    Private Function ReadCondition(table As Table) As Condition
        Dim condition As New Condition With {.ColumnIndex = ColumnIndex(table, Identifier())}
        If PeekWord() = "IS" Then
            position += 1
            condition.Op = If(PeekWord() = "NOT", "IS NOT NULL", "IS NULL")
            If condition.Op = "IS NOT NULL" Then position += 1
            If NextWord() <> "NULL" Then Throw New SqlError(102, "NULL erwartet.")
            Return condition
        End If
        Dim op As String = NextToken().ToUpperInvariant()
        If Not {"=", "<>", "!=", "<", ">", "<=", ">=", "LIKE"}.Contains(op) Then Throw New SqlError(102, "Vergleichsoperator erwartet statt '" & op & "'.")
        condition.Op = If(op = "!=", "<>", op)
        Dim negative As Boolean = False
        If Peek() = "-" Then
            position += 1
            negative = True
        End If
        Dim literal As String = NextToken()
        If literal.StartsWith("'") OrElse literal.StartsWith("N'") Then
            condition.Value = literal.Substring(literal.IndexOf("'"c) + 1, literal.Length - literal.IndexOf("'"c) - 2).Replace("''", "'")
        ElseIf Regex.IsMatch(literal, "^\d+(\.\d+)?$") Then
            condition.Value = Decimal.Parse(literal, CultureInfo.InvariantCulture) * If(negative, -1D, 1D)
        ElseIf literal.ToUpperInvariant() = "NULL" Then
            condition.Value = Nothing
        Else
            Throw New SqlError(102, "Wert erwartet statt '" & literal & "'.")
        End If
        Return condition
    End Function

    Private Shared Function Matches(value As Object, condition As Condition) As Boolean
        Select Case condition.Op
            Case "IS NULL" : Return value Is Nothing
            Case "IS NOT NULL" : Return value IsNot Nothing
        End Select
        If value Is Nothing OrElse condition.Value Is Nothing Then Return False
        If condition.Op = "LIKE" Then
            ' Only % and _ are wildcards here. A [...] set or range, which SQL Server treats as a
            ' set of characters, is escaped and matched literally, and there is no ESCAPE clause.
            Dim pattern As String = "^" & Regex.Escape(condition.Value.ToString()).Replace("%", ".*").Replace("_", ".") & "$"
            Return Regex.IsMatch(Format(value), pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        End If
        Dim c As Integer = CompareValues(value, condition.Value)
        Select Case condition.Op
            Case "=" : Return c = 0
            Case "<>" : Return c <> 0
            Case "<" : Return c < 0
            Case ">" : Return c > 0
            Case "<=" : Return c <= 0
            Case Else : Return c >= 0
        End Select
    End Function

    ''' <summary>NULL sorts first; numbers by value; dates by date (a string literal is read as a date); strings without regard to case.</summary>
    Private Shared Function CompareValues(a As Object, b As Object) As Integer
        If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, If(b Is Nothing, 0, -1), 1)
        If IsNumber(a) AndAlso IsNumber(b) Then Return System.Convert.ToDecimal(a).CompareTo(System.Convert.ToDecimal(b))
        If TypeOf a Is Boolean AndAlso IsNumber(b) Then Return If(CBool(a), 1D, 0D).CompareTo(System.Convert.ToDecimal(b))
        If TypeOf a Is Date Then
            Dim other As Date
            If TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
            If Date.TryParse(b.ToString(), CultureInfo.InvariantCulture, DateTimeStyles.None, other) Then Return CDate(a).CompareTo(other)
        End If
        ' Values of unlike types meet here as text, so a number column compared with a non-numeric
        ' string literal just compares the texts, where SQL Server converts the literal to the
        ' number type and raises a conversion error. Trailing spaces also count here, while SQL
        ' Server ignores them when comparing strings. Case folding is ordinal rather than by the
        ' Latin1_General_CI_AS collation, so accented letters sort differently.
        Return String.Compare(Format(a), Format(b), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function IsNumber(value As Object) As Boolean
        Return TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Short OrElse TypeOf value Is Byte OrElse TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single
    End Function

    Private Shared Function Format(value As Object) As String
        If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Return System.Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ColumnIndex(table As Table, name As String) As Integer
        Dim index As Integer = table.Columns.FindIndex(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
        If index < 0 Then Throw New SqlError(207, "Ungültiger Spaltenname '" & name & "'.")
        Return index
    End Function

    Private Function Peek() As String
        Return If(position < tokens.Count, tokens(position), "")
    End Function

    Private Function PeekWord() As String
        Return Peek().ToUpperInvariant()
    End Function

    Private Function NextToken() As String
        If position >= tokens.Count Then Throw New SqlError(102, "Unerwartetes Ende der Anweisung.")
        position += 1
        Return tokens(position - 1)
    End Function

    Private Function NextWord() As String
        Return NextToken().ToUpperInvariant()
    End Function

    Private Function Identifier() As String
        Dim token As String = NextToken()
        If token.StartsWith("[") Then Return token.Substring(1, token.Length - 2).Replace("]]", "]")
        If token.StartsWith("""") Then Return token.Substring(1, token.Length - 2)
        If Not Regex.IsMatch(token, "^[A-Za-z_@#][\w@#$]*$") Then Throw New SqlError(102, "Name erwartet statt '" & token & "'.")
        Return token
    End Function

    Private Sub Expect(token As String)
        If NextToken() <> token Then Throw New SqlError(102, "'" & token & "' erwartet.")
    End Sub

    Private Sub ExpectEnd()
        If position < tokens.Count Then Throw New SqlError(102, "Falsche Syntax in der Nähe von '" & tokens(position) & "'.")
    End Sub

End Class
