' Defines the two fixed pairs of original and correction invoice used by the full correction test,
' and checks whether an invoice snapshot is exactly the expected original or its correction.
' ForOriginal maps an "R"-prefixed original number to a case. ForCorrection maps a correction
' number back through ForOriginal, so both lookups share one definition per pair. MatchesOriginal
' compares a snapshot against one case. MatchesCorrection works out the case from the snapshot's
' own number and requires negated totals plus a back-reference to the original.
Option Strict On
Option Explicit On

Imports System.Globalization

''' <summary>
''' Fachdefinition des einzelnen vollstaendigen Korrekturtests je Originalrechnung.
''' Originale behalten ihre Hundertnummer; ihre Korrekturen erhalten die kleinere
''' Hundertnummer derselben Tausendergruppe. Die Testausgabe bleibt zeitlich der
''' Originalrechnung zugeordnet, damit keine Kette von Testkorrekturen entsteht.
''' </summary>
Public NotInheritable Class RenverelCorrectionTestCase
    Public ReadOnly Property OriginalNumber As Long
    Public ReadOnly Property CorrectionNumber As Long
    Public ReadOnly Property OriginalDate As Date

    ''' <summary>
    ''' The constructor is private, so instances come only from ForOriginal and each one is one of
    ''' the two listed pairs.
    ''' </summary>
    Private Sub New(original As Long, correction As Long, issueDate As Date)
        OriginalNumber = original
        CorrectionNumber = correction
        OriginalDate = issueDate
    End Sub

    Public ReadOnly Property OriginalId As String
        Get
            ' The invariant culture keeps the digits free of group separators whatever the thread
            ' culture is, so 26110873 becomes "R26110873".
            Return "R" & OriginalNumber.ToString(CultureInfo.InvariantCulture)
        End Get
    End Property

    Public ReadOnly Property CorrectionId As String
        Get
            Return "R" & CorrectionNumber.ToString(CultureInfo.InvariantCulture)
        End Get
    End Property

    Public ReadOnly Property ReferenceText As String
        Get
            ' The fixed pattern with the invariant culture keeps the dots as date separators.
            ' CreateSnapshot requires the first correction row's Artikeltext to equal this exact
            ' text.
            Return "Vollständige Korrektur zu Rechnung " & OriginalId &
                " vom " & OriginalDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & "."
        End Get
    End Property

    Public Shared Function ForOriginal(number As String) As RenverelCorrectionTestCase
        ' The match is exact and case-sensitive, so any other string, including one without the
        ' "R" or with surrounding spaces, returns Nothing.
        Select Case number
            Case "R26110873"
                Return New RenverelCorrectionTestCase(26110873, 26110881,
                                                 New Date(2026, 11, 1))
            Case "R26090826"
                Return New RenverelCorrectionTestCase(26090826, 26110882,
                                                 New Date(2026, 9, 1))
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function ForCorrection(number As Long) As RenverelCorrectionTestCase
        Select Case number
            Case 26110881 : Return ForOriginal("R26110873")
            Case 26110882 : Return ForOriginal("R26090826")
            Case Else : Return Nothing
        End Select
    End Function

    Public Function MatchesOriginal(snapshot As InvoiceSnapshot) As Boolean
        ' Every condition must hold: an uncorrected invoice with no original reference, the case's
        ' day, exactly five lines, and net + tax = gross (549.58 + 104.42 = 654). Each line needs
        ' a positive quantity, a positive unit price and a 19 % rate. The decimal comparisons are
        ' exact, so a total that is off by 0.01 fails.
        Return snapshot IsNot Nothing AndAlso snapshot.Number = OriginalId AndAlso
            snapshot.IssueDate.Date = OriginalDate AndAlso Not snapshot.IsCorrectionInvoice AndAlso
            String.IsNullOrWhiteSpace(snapshot.OriginalInvoiceNumber) AndAlso
            Not snapshot.OriginalInvoiceDate.HasValue AndAlso snapshot.Lines.Count = 5 AndAlso
            snapshot.Net = 549.58D AndAlso snapshot.Tax = 104.42D AndAlso
            snapshot.Gross = 654D AndAlso
            Not snapshot.Lines.Any(Function(line) line Is Nothing OrElse
                line.Quantity <= 0D OrElse line.UnitPrice <= 0D OrElse
                line.TaxRate <> 19D)
    End Function

    Public Shared Function MatchesCorrection(snapshot As InvoiceSnapshot) As Boolean
        If snapshot Is Nothing OrElse
            String.IsNullOrWhiteSpace(snapshot.Number) Then Return False
        Dim number As Long
        ' TrimStart removes every leading "R", so "RR26110881" also parses, but the later
        ' comparison with CorrectionId rejects it. Text that is not numeric returns False.
        If Not Long.TryParse(snapshot.Number.TrimStart("R"c), number) Then Return False
        Dim test = ForCorrection(number)
        ' Quantities stay positive while unit prices must be negative, so the sign sits in the
        ' price. The issue day may be on or after the original's day but not before it.
        Return test IsNot Nothing AndAlso snapshot.Number = test.CorrectionId AndAlso
            snapshot.OriginalInvoiceNumber = test.OriginalId AndAlso
            snapshot.OriginalInvoiceDate.HasValue AndAlso
            snapshot.OriginalInvoiceDate.Value.Date = test.OriginalDate AndAlso
            snapshot.IssueDate.Date >= test.OriginalDate AndAlso
            snapshot.Lines.Count = 5 AndAlso
            snapshot.Net = -549.58D AndAlso snapshot.Tax = -104.42D AndAlso
            snapshot.Gross = -654D AndAlso Not snapshot.Lines.Any(
                Function(line) line Is Nothing OrElse
                    line.Quantity <= 0D OrElse line.UnitPrice >= 0D OrElse
                    line.TaxRate <> 19D)
    End Function
End Class
