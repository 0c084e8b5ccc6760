' Stands in for the tables of a SQL Server database: one CSV file per table (<data>/<database>/<table>.csv, ';'-separated, header "Name:type"), read with typed values.
Imports System.Text.RegularExpressions

Public Class Column
    Public Property Name As String
    ''' <summary>int, bigint, smallint, tinyint, bit, decimal, numeric, money, float, real, datetime, date, nvarchar, nchar, varchar, uniqueidentifier.</summary>
    Public Property TypeName As String
    ''' <summary>Characters for the string types (-1 for max).</summary>
    Public Property Length As Integer
    Public Property Precision As Integer
    Public Property Scale As Integer
    Public Property Nullable As Boolean = True
    Public Property Identity As Boolean

    Public Shared Function Parse(spec As String) As Column
        Dim at As Integer = spec.IndexOf(":"c)
        If at <= 0 Then Throw New FormatException("Spaltenkopf ohne Typ: '" & spec & "' (erwartet Name:Typ).")
        Dim column As New Column With {.Name = spec.Substring(0, at).Trim()}
        Dim m As Match = Regex.Match(spec.Substring(at + 1).Trim().ToLowerInvariant(), "^(\w+)\s*(\(\s*(max|\d+)\s*(,\s*(\d+)\s*)?\))?\s*(identity)?\s*(not\s+null|null)?\s*$")
        If Not m.Success Then Throw New FormatException("Unbekannte Typangabe in '" & spec & "'.")
        column.TypeName = m.Groups(1).Value
        Select Case column.TypeName
            Case "int", "bigint", "smallint", "tinyint", "bit", "money", "float", "real", "datetime", "date", "uniqueidentifier"
            Case "decimal", "numeric"
                column.Precision = If(m.Groups(3).Success, Integer.Parse(m.Groups(3).Value), 18)
                column.Scale = If(m.Groups(5).Success, Integer.Parse(m.Groups(5).Value), 0)
                If column.Precision < 1 OrElse column.Precision > 38 OrElse column.Scale > column.Precision Then Throw New FormatException("Ungültige Genauigkeit in '" & spec & "'.")
            Case "nvarchar", "varchar", "nchar"
                column.Length = If(Not m.Groups(3).Success, 1, If(m.Groups(3).Value = "max", -1, Integer.Parse(m.Groups(3).Value)))
                If column.TypeName = "nchar" AndAlso column.Length < 1 Then Throw New FormatException("nchar braucht eine Länge: '" & spec & "'.")
            Case Else
                Throw New FormatException("Typ '" & column.TypeName & "' wird nicht unterstützt ('" & spec & "').")
        End Select
        column.Identity = m.Groups(6).Success
        column.Nullable = Not column.Identity AndAlso Not m.Groups(7).Value.StartsWith("not")
        Return column
    End Function

    ''' <summary>The typed value of a CSV field; Nothing for NULL.</summary>
    Public Function Convert(field As String, quoted As Boolean) As Object
        If Not quoted AndAlso (field = "" OrElse field.Equals("NULL", StringComparison.OrdinalIgnoreCase)) Then
            If Not Nullable Then Throw New FormatException("Spalte " & Name & " darf nicht leer sein.")
            Return Nothing
        End If
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Select Case TypeName
            Case "int" : Return Integer.Parse(field, inv)
            Case "bigint" : Return Long.Parse(field, inv)
            Case "smallint" : Return Short.Parse(field, inv)
            Case "tinyint" : Return Byte.Parse(field, inv)
            Case "bit"
                Dim t As String = field.Trim().ToLowerInvariant()
                If t = "1" OrElse t = "true" Then Return True
                If t = "0" OrElse t = "false" Then Return False
                Throw New FormatException("Kein Bit-Wert in " & Name & ": '" & field & "'.")
            Case "decimal", "numeric", "money"
                Dim d As Decimal = Decimal.Parse(field, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, inv)
                ' Only the scale is enforced: a value with more integer digits than precision
                ' minus scale is kept, where SQL Server rejects it with an arithmetic overflow.
                ' Money values are not rounded to their four decimals here.
                If TypeName <> "money" Then d = Math.Round(d, Scale, MidpointRounding.AwayFromZero)
                Return d
            Case "float" : Return Double.Parse(field, NumberStyles.Float, inv)
            Case "real" : Return Single.Parse(field, NumberStyles.Float, inv)
            Case "datetime", "date"
                ' Any year from 1 to 9999 and any millisecond is accepted, while a SQL Server
                ' datetime starts in 1753 and keeps time only in steps of 1/300 second. That step
                ' is applied only when the row is written.
                Dim value As Date = Date.ParseExact(field.Trim(), {"yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff"}, inv, DateTimeStyles.None)
                Return If(TypeName = "date", value.Date, value)
            Case "uniqueidentifier" : Return Guid.Parse(field)
            Case Else
                If Length > 0 AndAlso field.Length > Length Then Throw New FormatException("Wert in " & Name & " ist länger als " & Length.ToString() & " Zeichen.")
                Return field
        End Select
    End Function
End Class

Public Class Table
    Public Property Name As String
    Public ReadOnly Property Columns As New List(Of Column)
    Public ReadOnly Property Rows As New List(Of Object())

    Public Shared Function Load(file As String) As Table
        Dim table As New Table With {.Name = IO.Path.GetFileNameWithoutExtension(file)}
        Dim records As List(Of List(Of Tuple(Of String, Boolean))) = ReadCsv(IO.File.ReadAllText(file, Encoding.UTF8))
        If records.Count = 0 Then Throw New FormatException(file & " hat keinen Spaltenkopf.")
        For Each field As Tuple(Of String, Boolean) In records(0)
            table.Columns.Add(Column.Parse(field.Item1))
        Next
        For r As Integer = 1 To records.Count - 1
            Dim record As List(Of Tuple(Of String, Boolean)) = records(r)
            If record.Count = 1 AndAlso record(0).Item1 = "" AndAlso Not record(0).Item2 Then Continue For
            If record.Count <> table.Columns.Count Then Throw New FormatException(file & ", Zeile " & (r + 1).ToString() & ": " & record.Count.ToString() & " Felder statt " & table.Columns.Count.ToString() & ".")
            Dim row(table.Columns.Count - 1) As Object
            For c As Integer = 0 To table.Columns.Count - 1
                Try
                    row(c) = table.Columns(c).Convert(record(c).Item1, record(c).Item2)
                Catch ex As FormatException
                    Throw New FormatException(file & ", Zeile " & (r + 1).ToString() & ", Spalte " & table.Columns(c).Name & ": " & ex.Message, ex)
                End Try
            Next
            table.Rows.Add(row)
        Next
        Return table
    End Function

    ''' <summary>Fields of a ';'-separated text with "..." quoting ("" inside for a quote); each field says whether it was quoted.</summary>
    Private Shared Function ReadCsv(text As String) As List(Of List(Of Tuple(Of String, Boolean)))
        Dim records As New List(Of List(Of Tuple(Of String, Boolean)))
        Dim record As New List(Of Tuple(Of String, Boolean))
        Dim field As New StringBuilder()
        Dim quoted As Boolean = False
        Dim inQuotes As Boolean = False
        Dim i As Integer = If(text.Length > 0 AndAlso text(0) = ChrW(&HFEFF), 1, 0)
        While i < text.Length
            Dim ch As Char = text(i)
            If inQuotes Then
                If ch = """"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                    field.Append(""""c) : i += 1
                ElseIf ch = """"c Then
                    inQuotes = False
                Else
                    field.Append(ch)
                End If
            ElseIf ch = """"c AndAlso field.Length = 0 Then
                inQuotes = True : quoted = True
            ElseIf ch = ";"c Then
                record.Add(Tuple.Create(field.ToString(), quoted)) : field.Clear() : quoted = False
            ElseIf ch = ChrW(13) OrElse ch = ChrW(10) Then
                If ch = ChrW(13) AndAlso i + 1 < text.Length AndAlso text(i + 1) = ChrW(10) Then i += 1
                record.Add(Tuple.Create(field.ToString(), quoted)) : field.Clear() : quoted = False
                records.Add(record) : record = New List(Of Tuple(Of String, Boolean))
            Else
                field.Append(ch)
            End If
            i += 1
        End While
        If field.Length > 0 OrElse quoted OrElse record.Count > 0 Then
            record.Add(Tuple.Create(field.ToString(), quoted))
            records.Add(record)
        End If
        Return records
    End Function
End Class

Public Class Database
    Private ReadOnly folder As String

    Public Sub New(folder As String)
        Me.folder = folder
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return IO.Path.GetFileName(folder)
        End Get
    End Property

    ''' <summary>The table file under any capitalisation of its name (SQL Server names are case-insensitive), or Nothing.</summary>
    Public Function Find(tableName As String) As Table
        Dim file As String = IO.Directory.GetFiles(folder, "*.csv").FirstOrDefault(Function(f) String.Equals(IO.Path.GetFileNameWithoutExtension(f), tableName, StringComparison.OrdinalIgnoreCase))
        If file Is Nothing Then Return Nothing
        Return Table.Load(file)
    End Function
End Class
