' Stand-in for programmersdigest.MT940Parser: reads SWIFT MT940 account statements (German bank format) from a file.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace programmersdigest.MT940Parser

    ''' <summary>
    ''' Reads the statements of an MT940 file. A statement runs from :20: to the line "-" (or the next :20:); a field
    ''' starts with its tag (":61:") and goes on over the following lines up to the next tag. Files in UTF-8 and in
    ''' the ISO 8859-1 family that German banks write are both read.
    ''' </summary>
    Public Class Parser
        Implements IDisposable

        Private Shared ReadOnly TagPattern As New Regex("^:(\d{2}[A-Z]?):", RegexOptions.Compiled)
        Private _reader As TextReader

        Public Sub New(fileName As String)
            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            Dim text As String
            Try
                text = New UTF8Encoding(False, True).GetString(bytes)
            Catch ex As DecoderFallbackException
                text = Encoding.GetEncoding(1252).GetString(bytes)
            End Try
            If text.Length > 0 AndAlso text(0) = ChrW(&HFEFF) Then text = text.Substring(1)
            _reader = New StringReader(text)
        End Sub

        Public Sub New(reader As TextReader)
            _reader = reader
        End Sub

        ''' <summary>All statements of the file, in file order.</summary>
        Public Function Parse() As IEnumerable(Of Statement)
            If _reader Is Nothing Then Throw New ObjectDisposedException(NameOf(Parser))
            Dim statements As New List(Of Statement)
            Dim fields As New List(Of KeyValuePair(Of String, String))
            Dim tag As String = Nothing
            Dim value As New StringBuilder()

            Dim flushField = Sub()
                                 If tag IsNot Nothing Then fields.Add(New KeyValuePair(Of String, String)(tag, value.ToString()))
                                 tag = Nothing
                                 value.Clear()
                             End Sub
            Dim flushStatement = Sub()
                                     flushField()
                                     If fields.Count > 0 Then statements.Add(Statement.FromFields(fields))
                                     fields = New List(Of KeyValuePair(Of String, String))
                                 End Sub

            Dim line As String = _reader.ReadLine()
            While line IsNot Nothing
                Dim trimmed As String = line.TrimEnd()
                Dim m As Match = TagPattern.Match(trimmed)
                If trimmed = "-" OrElse trimmed = "-}" Then
                    flushStatement()
                ElseIf m.Success Then
                    If m.Groups(1).Value = "20" Then flushStatement() Else flushField()
                    tag = m.Groups(1).Value
                    value.Append(trimmed.Substring(m.Length))
                ElseIf tag IsNot Nothing Then
                    value.Append(vbLf).Append(trimmed)
                End If
                line = _reader.ReadLine()
            End While
            flushStatement()
            Return statements
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _reader IsNot Nothing Then
                _reader.Dispose()
                _reader = Nothing
            End If
        End Sub

        Friend Shared Function ParseAmount(text As String) As Decimal
            Return Decimal.Parse(text.Replace(","c, "."c), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function ParseDate(yymmdd As String) As DateTime
            Return DateTime.ParseExact(yymmdd, "yyMMdd", CultureInfo.InvariantCulture)
        End Function

    End Class

    Public Enum DebitCreditMark
        Credit
        Debit
        ReverseCredit
        ReverseDebit
    End Enum

    ''' <summary>A balance (:60F:, :60M:, :62F:, :62M:): mark, date, currency and amount.</summary>
    Public Class Balance
        Private Shared ReadOnly Pattern As New Regex("^(C|D)(\d{6})([A-Z]{3})(\d+,\d*)", RegexOptions.Compiled)

        Public Property Mark As DebitCreditMark
        Public Property EntryDate As DateTime
        Public Property Currency As String
        Public Property Amount As Decimal

        Friend Shared Function FromField(value As String) As Balance
            Dim m As Match = Pattern.Match(value.Replace(vbLf, ""))
            If Not m.Success Then Throw New FormatException("Invalid MT940 balance: " & value)
            Return New Balance With {
                .Mark = If(m.Groups(1).Value = "C", DebitCreditMark.Credit, DebitCreditMark.Debit),
                .EntryDate = Parser.ParseDate(m.Groups(2).Value),
                .Currency = m.Groups(3).Value,
                .Amount = Parser.ParseAmount(m.Groups(4).Value)}
        End Function
    End Class

    ''' <summary>One account statement (:20: to :62F:), its booking lines in order.</summary>
    Public Class Statement
        Public Property TransactionReferenceNumber As String
        Public Property RelatedReference As String
        ''' <summary>Field :25:, in German statements "bank code/account number" (or the IBAN).</summary>
        Public Property AccountIdentification As String
        Public Property StatementNumber As String
        Public Property OpeningBalance As Balance
        Public Property Lines As New List(Of StatementLine)
        Public Property ClosingBalance As Balance
        Public Property ClosingAvailableBalance As Balance

        Friend Shared Function FromFields(fields As List(Of KeyValuePair(Of String, String))) As Statement
            Dim s As New Statement()
            Dim current As StatementLine = Nothing
            For Each f In fields
                Select Case f.Key
                    Case "20" : s.TransactionReferenceNumber = f.Value.Trim()
                    Case "21" : s.RelatedReference = f.Value.Trim()
                    Case "25" : s.AccountIdentification = f.Value.Trim()
                    Case "28C", "28" : s.StatementNumber = f.Value.Trim()
                    Case "60F", "60M" : s.OpeningBalance = Balance.FromField(f.Value)
                    Case "61"
                        current = StatementLine.FromField(f.Value)
                        s.Lines.Add(current)
                    Case "86"
                        If current IsNot Nothing AndAlso current.InformationToOwner Is Nothing Then
                            current.InformationToOwner = InformationToOwner.FromField(f.Value)
                        End If
                    Case "62F", "62M" : s.ClosingBalance = Balance.FromField(f.Value)
                    Case "64" : s.ClosingAvailableBalance = Balance.FromField(f.Value)
                End Select
            Next
            For Each l In s.Lines
                If l.InformationToOwner Is Nothing Then l.InformationToOwner = InformationToOwner.FromField("")
            Next
            Return s
        End Function
    End Class

    ''' <summary>One booking (:61:) with the information to the account owner (:86:) that follows it.</summary>
    Public Class StatementLine
        Private Shared ReadOnly Pattern As New Regex(
            "^(?<value>\d{6})(?<entry>\d{4})?(?<mark>RC|RD|C|D)(?<funds>[A-Z])?(?<amount>\d+,\d*)(?<type>[A-Z0-9]{4})(?<cref>.*?)(//(?<bref>[^\n]*))?(\n(?<details>[\s\S]*))?$",
            RegexOptions.Compiled)

        Public Property ValueDate As DateTime
        Public Property EntryDate As DateTime?
        Public Property Mark As DebitCreditMark
        Public Property FundsCode As String
        Public Property Amount As Decimal
        Public Property TransactionTypeIdCode As String
        Public Property CustomerReference As String
        Public Property BankReference As String
        Public Property SupplementaryDetails As String
        Public Property InformationToOwner As InformationToOwner

        Friend Shared Function FromField(value As String) As StatementLine
            Dim m As Match = Pattern.Match(value.Trim(ChrW(10), " "c))
            If Not m.Success Then Throw New FormatException("Invalid MT940 statement line: " & value)
            Dim line As New StatementLine()
            line.ValueDate = Parser.ParseDate(m.Groups("value").Value)
            If m.Groups("entry").Success Then
                Dim month As Integer = Integer.Parse(m.Groups("entry").Value.Substring(0, 2), CultureInfo.InvariantCulture)
                Dim day As Integer = Integer.Parse(m.Groups("entry").Value.Substring(2, 2), CultureInfo.InvariantCulture)
                ' The entry date has no year: it is the one of the value date, or the year next to it across the turn of the year.
                Dim year As Integer = line.ValueDate.Year
                If month = 1 AndAlso line.ValueDate.Month = 12 Then year += 1
                If month = 12 AndAlso line.ValueDate.Month = 1 Then year -= 1
                line.EntryDate = New DateTime(year, month, day)
            End If
            Select Case m.Groups("mark").Value
                Case "C" : line.Mark = DebitCreditMark.Credit
                Case "D" : line.Mark = DebitCreditMark.Debit
                Case "RC" : line.Mark = DebitCreditMark.ReverseCredit
                Case "RD" : line.Mark = DebitCreditMark.ReverseDebit
            End Select
            line.FundsCode = If(m.Groups("funds").Success, m.Groups("funds").Value, Nothing)
            line.Amount = Parser.ParseAmount(m.Groups("amount").Value)
            line.TransactionTypeIdCode = m.Groups("type").Value
            line.CustomerReference = m.Groups("cref").Value.Trim()
            line.BankReference = If(m.Groups("bref").Success, m.Groups("bref").Value.Trim(), Nothing)
            line.SupplementaryDetails = If(m.Groups("details").Success, m.Groups("details").Value.Replace(vbLf, "").Trim(), Nothing)
            Return line
        End Function
    End Class

    ''' <summary>
    ''' Field :86:. German banks structure it as a three-digit business transaction code followed by sub-fields
    ''' "?nn": ?00 posting text, ?10 journal number, ?20-?29 and ?60-?63 purpose, ?30 bank code (BIC) of the payer,
    ''' ?31 account (IBAN) of the payer, ?32/?33 name of the payer, ?34 text key extension. The purpose may carry the
    ''' SEPA tags EREF+, KREF+, MREF+, CRED+, DEBT+, SVWZ+ and others.
    ''' </summary>
    Public Class InformationToOwner
        Private Shared ReadOnly SepaTagPattern As New Regex("(EREF|KREF|MREF|CRED|DEBT|COAM|OAMT|SVWZ|ABWA|ABWE|IBAN|BIC)\+", RegexOptions.Compiled)
        Private ReadOnly _purposeStarts As New HashSet(Of Integer)

        Public Property IsStructured As Boolean
        Public Property TransactionCode As Integer?
        Public Property PostingText As String = ""
        Public Property JournalNumber As String = ""
        Public Property BankCodeOfPayer As String = ""
        Public Property AccountNumberOfPayer As String = ""
        Public Property NameOfPayer As String = ""
        Public Property TextKeyExtension As String = ""
        ''' <summary>The purpose lines (?20-?29, ?60-?63) joined; for an unstructured field its whole text.</summary>
        Public Property RemittanceInformation As String = ""
        Public Property EndToEndReference As String
        Public Property CustomerReference As String
        Public Property MandateReference As String
        Public Property CreditorIdentifier As String
        Public Property OriginatorIdentifier As String
        ''' <summary>The SEPA purpose (SVWZ+); the whole purpose when it carries no SEPA tags; Nothing without a purpose.</summary>
        Public Property SepaRemittanceInformation As String

        Friend Shared Function FromField(value As String) As InformationToOwner
            Dim info As New InformationToOwner()
            Dim text As String = value.Replace(vbCr, "")
            If text.Length >= 4 AndAlso Char.IsDigit(text(0)) AndAlso Char.IsDigit(text(1)) AndAlso Char.IsDigit(text(2)) AndAlso Not Char.IsLetterOrDigit(text(3)) AndAlso text(3) <> " "c Then
                info.IsStructured = True
                info.TransactionCode = Integer.Parse(text.Substring(0, 3), CultureInfo.InvariantCulture)
                Dim separator As Char = text(3)
                Dim purpose As New StringBuilder()
                Dim name As New StringBuilder()
                Dim parts As String() = text.Substring(4).Split(separator)
                For Each part As String In parts
                    ' A line break inside a sub-field only continues it.
                    Dim p As String = part.Replace(vbLf, "")
                    If p.Length < 2 OrElse Not Char.IsDigit(p(0)) OrElse Not Char.IsDigit(p(1)) Then Continue For
                    Dim content As String = p.Substring(2)
                    Select Case p.Substring(0, 2)
                        Case "00" : info.PostingText = content.Trim()
                        Case "10" : info.JournalNumber = content.Trim()
                        Case "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "60", "61", "62", "63"
                            info._purposeStarts.Add(purpose.Length)
                            purpose.Append(content)
                        Case "30" : info.BankCodeOfPayer = content.Trim()
                        Case "31" : info.AccountNumberOfPayer = content.Trim()
                        Case "32", "33" : name.Append(content)
                        Case "34" : info.TextKeyExtension = content.Trim()
                    End Select
                Next
                info.NameOfPayer = name.ToString().Trim()
                info.RemittanceInformation = purpose.ToString()
            Else
                info.RemittanceInformation = text.Replace(vbLf, " ").Trim()
            End If
            info.ReadSepaTags()
            Return info
        End Function

        Private Sub ReadSepaTags()
            ' A tag starts a purpose line or follows a blank; inside a word the letters are text.
            Dim matches As List(Of Match) = SepaTagPattern.Matches(RemittanceInformation).Cast(Of Match)().Where(
                Function(m) m.Index = 0 OrElse _purposeStarts.Contains(m.Index) OrElse Not Char.IsLetterOrDigit(RemittanceInformation(m.Index - 1))).ToList()
            If matches.Count = 0 Then
                RemittanceInformation = RemittanceInformation.Trim()
                SepaRemittanceInformation = If(RemittanceInformation = "", Nothing, RemittanceInformation)
                Return
            End If
            For i As Integer = 0 To matches.Count - 1
                Dim start As Integer = matches(i).Index + matches(i).Length
                Dim [end] As Integer = If(i + 1 < matches.Count, matches(i + 1).Index, RemittanceInformation.Length)
                Dim content As String = RemittanceInformation.Substring(start, [end] - start).Trim()
                Select Case matches(i).Groups(1).Value
                    Case "EREF" : EndToEndReference = content
                    Case "KREF" : CustomerReference = content
                    Case "MREF" : MandateReference = content
                    Case "CRED" : CreditorIdentifier = content
                    Case "DEBT" : OriginatorIdentifier = content
                    Case "SVWZ" : SepaRemittanceInformation = content
                End Select
            Next
            RemittanceInformation = RemittanceInformation.Trim()
        End Sub
    End Class

End Namespace
