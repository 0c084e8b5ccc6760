' Turns a normal original InvoiceSnapshot into a negative correction snapshot, either by crediting
' chosen net amounts per source position or by reversing every line, and checks stored correction
' rows against such a rebuild. Each builder validates the original first. It then collects the
' credit amounts into a dictionary keyed by SourcePosition, deep-copies the original, drops the
' unselected lines and sets negated unit prices, and finally re-checks the totals.
' GeneralPartialCorrectionOutput reads the original number from the first text row, rebuilds the
' correction and compares every generated column with the stored rows. Only after that does it add
' reference texts and approve the snapshot.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public NotInheritable Class InvoicePartialCorrectionPreparation
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Accepts only one fixed original document with four lines, a 19 percent rate and fixed net,
    ''' tax and gross totals, so any other invoice is rejected before the selections are even read.
    ''' </summary>
    Public Shared Function Create(ByVal original As InvoiceSnapshot, ByVal selections As IEnumerable(Of PartialCorrectionSelection), ByVal testNumber As String, ByVal correctionDate As Date) As InvoiceSnapshot
        If original Is Nothing Then Throw New ArgumentNullException(NameOf(original))
        ' An original must not already be a correction, and it must carry no reference to another
        ' invoice, so a correction of a correction cannot be built.
        If original.IsCorrectionInvoice OrElse Not String.IsNullOrWhiteSpace(original.OriginalInvoiceNumber) OrElse original.OriginalInvoiceDate.HasValue Then Throw New InvalidOperationException("Eine normale Originalrechnung ist erforderlich.")
        If original.Number <> "R26090828" OrElse original.IssueDate.Date <> New Date(2026, 9, 1) OrElse original.Lines.Count <> 4 OrElse original.Lines.Any(Function(line) line Is Nothing OrElse line.Quantity <= 0 OrElse line.UnitPrice <= 0 OrElse line.TaxRate <> 19D) OrElse original.Net <> 409D OrElse original.Tax <> 77.71D OrElse original.Gross <> 486.71D Then Throw New InvalidOperationException("Zunaechst nur der gepruefte Originalbeleg R26090828 mit 19 Prozent.")
        ' The caller supplies the new document number, and it must carry the TEST-TEIL- prefix.
        If String.IsNullOrWhiteSpace(testNumber) OrElse Not testNumber.StartsWith("TEST-TEIL-", StringComparison.Ordinal) Then Throw New InvalidOperationException("Eigene TEST-TEIL-Belegnummer erforderlich.")
        If correctionDate.Date < original.IssueDate.Date Then Throw New InvalidOperationException("Korrekturdatum liegt vor dem Originaldatum.")
        If selections Is Nothing Then Throw New ArgumentNullException(NameOf(selections))

        ' Maps SourcePosition to the positive net amount to credit, and its keys decide which
        ' lines survive into the result.
        Dim creditAmounts = New Dictionary(Of Integer, Decimal)
        For Each selection In selections
            ' Rejects nulls, zero or negative amounts, amounts with more than two decimals (12.345
            ' rounds to a different value) and a second selection for the same position.
            If selection Is Nothing OrElse selection.CreditNetAmount <= 0 OrElse Decimal.Round(selection.CreditNetAmount, 2) <> selection.CreditNetAmount OrElse creditAmounts.ContainsKey(selection.SourcePosition) Then Throw New InvalidOperationException("Eindeutige Position und positiver Nettobetrag mit hoechstens zwei Nachkommastellen erforderlich.")
            Dim positions = original.Lines.Where(Function(line) line.SourcePosition = selection.SourcePosition).ToArray
            ' The position must exist exactly once in the original, and the credit may not exceed
            ' that line's net amount.
            If positions.Length <> 1 OrElse selection.CreditNetAmount > positions(0).Net Then Throw New InvalidOperationException("Originalposition fehlt, ist mehrdeutig oder der Betrag uebersteigt die Position.")
            creditAmounts.Add(selection.SourcePosition, selection.CreditNetAmount)
        Next
        ' The credits must add up to less than the original net, so with a net of 409 a total of
        ' 409 is refused; a full credit is not a partial correction.
        If creditAmounts.Count = 0 OrElse creditAmounts.Values.Sum >= original.Net Then Throw New InvalidOperationException("Eine echte Teilkorrektur unterhalb der Originalnettosumme ist erforderlich.")

        ' Works on a deep copy, so clearing lines and changing prices below leaves the original
        ' snapshot untouched.
        Dim result = original.DeepCopy
        result.Number = testNumber.Trim
        result.IssueDate = correctionDate.Date
        result.OriginalInvoiceNumber = original.Number
        result.OriginalInvoiceDate = original.IssueDate.Date
        result.Lines.RemoveAll(Function(line) Not creditAmounts.ContainsKey(line.SourcePosition))
        For Each line In result.Lines
            Dim positionCredit = creditAmounts(line.SourcePosition)
            ' The credit is spread over the original quantity as a price with four decimals, for
            ' example 12.00 over 3 units gives -4.0000, while 10.00 over 3 gives -3.3333.
            line.UnitPrice = -Decimal.Round(positionCredit / line.Quantity, 4, MidpointRounding.AwayFromZero)
            ' If the line net computed from the rounded price is not exactly the negated credit,
            ' the amount cannot be shown with this quantity, and the whole correction fails
            ' instead of drifting by a cent.
            If line.Net <> -positionCredit Then Throw New InvalidOperationException("Korrekturbetrag ist mit Originalmenge und vier Preisnachkommastellen nicht eindeutig darstellbar.")
            Dim reference = "Teilkorrektur zu Originalposition " & line.SourcePosition.ToString(CultureInfo.InvariantCulture) & "."
            line.Description = If(String.IsNullOrWhiteSpace(line.Description), reference, line.Description & Environment.NewLine & reference)
        Next

        ' Puts the reference note first, in dd.MM.yyyy format, ahead of the notes copied from the
        ' original.
        result.Notes.Insert(0, "Teilkorrektur zu Rechnung " & original.Number & " vom " & original.IssueDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & ".")
        result.PaymentTerms = "Teilkorrektur zu " & original.Number & ". Keine erneute Zahlungsaufforderung."
        result.PaymentDays = 0
        ' Final guard: the result must report itself as a correction, its net must equal the
        ' negated credit sum, and its gross must be negative.
        If Not result.IsCorrectionInvoice OrElse result.Net <> -creditAmounts.Values.Sum OrElse result.Gross >= 0 Then Throw New InvalidOperationException("Teilkorrektursummen sind ungueltig.")
        Return result
    End Function
End Class

Public NotInheritable Class GeneralPartialCorrectionSelection
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Shared precondition for both builders and for CreateSnapshot: the number must be R followed
    ''' by a positive integer, the issue date must be set, at least one line must exist, and no
    ''' correction references may be present.
    ''' </summary>
    Public Shared Sub RequireOriginal(ByVal original As InvoiceSnapshot)
        Dim invoiceNumber As Long
        If original Is Nothing OrElse String.IsNullOrWhiteSpace(original.Number) OrElse Not original.Number.StartsWith("R", StringComparison.Ordinal) OrElse Not Long.TryParse(original.Number.Substring(1), invoiceNumber) OrElse invoiceNumber < 1 OrElse original.IssueDate = Date.MinValue OrElse original.Lines Is Nothing OrElse original.Lines.Any(Function(item) item Is Nothing) OrElse original.IsCorrectionInvoice OrElse Not String.IsNullOrWhiteSpace(original.OriginalInvoiceNumber) OrElse original.OriginalInvoiceDate.HasValue OrElse original.Lines Is Nothing OrElse original.Lines.Count = 0 Then Throw New InvalidOperationException("Bitte eine normale Originalrechnung oeffnen.")
        Dim positions As New HashSet(Of Integer)
        For Each line In original.Lines
            ' Each line needs a unique position of at least 1 other than 9999999, a positive
            ' quantity, price and net, and a tax rate from 0 to 100. The HashSet.Add result is
            ' what detects duplicate positions.
            If line Is Nothing OrElse line.SourcePosition < 1 OrElse line.SourcePosition = 9999999 OrElse Not positions.Add(line.SourcePosition) OrElse line.Quantity <= 0 OrElse line.UnitPrice <= 0 OrElse line.Net <= 0 OrElse line.TaxRate < 0 OrElse line.TaxRate > 100D Then Throw New InvalidOperationException("Die Rechnung enthaelt nicht eindeutig erstattbare Positionen. Gemischte positive/negative Positionen und Anzahlungen werden noch nicht unterstuetzt.")
        Next
    End Sub

    ''' <summary>
    ''' Full reversal: every copied line keeps its quantity and gets its unit price negated, so all
    ''' lines are credited in full.
    ''' </summary>
    Public Shared Function PrepareFull(ByVal original As InvoiceSnapshot) As InvoiceSnapshot
        RequireOriginal(original)
        Dim result = original.DeepCopy
        result.Number = "TEST-VOLL-" & original.Number
        result.OriginalInvoiceNumber = original.Number
        result.OriginalInvoiceDate = original.IssueDate.Date
        For Each line In result.Lines
            line.UnitPrice = -line.UnitPrice
        Next
        result.PaymentDays = 0
        result.PaymentTerms = "Vollständige Korrektur zu " & original.Number & ". Keine erneute Zahlungsaufforderung."
        ' Net, tax and gross must come out as exact negatives of the original; if any line's
        ' rounding makes them differ, the reversal is refused.
        If result.Net <> -original.Net OrElse result.Tax <> -original.Tax OrElse result.Gross <> -original.Gross Then Throw New InvalidOperationException("Der vollständige Ausgleich stimmt nicht mit der Originalrechnung überein.")
        Return result
    End Function

    ''' <summary>
    ''' Same per-position validation as Create, but for any original that passes RequireOriginal.
    ''' The number is derived from the original, and the IssueDate stays the copied original date.
    ''' </summary>
    Public Shared Function Prepare(ByVal original As InvoiceSnapshot, ByVal selections As IEnumerable(Of PartialCorrectionSelection)) As InvoiceSnapshot
        RequireOriginal(original)
        If selections Is Nothing Then Throw New ArgumentNullException(NameOf(selections))
        Dim creditAmounts = New Dictionary(Of Integer, Decimal)()
        For Each selection In selections
            If selection Is Nothing OrElse selection.CreditNetAmount <= 0 OrElse Decimal.Round(selection.CreditNetAmount, 2) <> selection.CreditNetAmount OrElse creditAmounts.ContainsKey(selection.SourcePosition) Then Throw New InvalidOperationException("Bitte je ausgewaehlter Position einen positiven Nettobetrag mit hoechstens zwei Nachkommastellen eingeben.")
            ' SingleOrDefault cannot meet duplicates here, because RequireOriginal already made
            ' positions unique.
            Dim originalLine = original.Lines.SingleOrDefault(Function(item) item.SourcePosition = selection.SourcePosition)
            If originalLine Is Nothing OrElse selection.CreditNetAmount > originalLine.Net Then Throw New InvalidOperationException("Der Erstattungsbetrag darf den Nettobetrag der Originalposition nicht uebersteigen.")
            creditAmounts.Add(selection.SourcePosition, selection.CreditNetAmount)
        Next
        If creditAmounts.Count = 0 Then Throw New InvalidOperationException("Bitte mindestens eine Position auswaehlen.")
        ' A selection that credits the whole net is sent to PrepareFull instead.
        If creditAmounts.Values.Sum >= original.Net Then Throw New InvalidOperationException("Fuer die Erstattung der gesamten Rechnung bitte die vollstaendige Korrekturrechnung verwenden.")
        Dim result = original.DeepCopy
        result.Number = "TEST-AUSWAHL-" & original.Number
        result.OriginalInvoiceNumber = original.Number
        result.OriginalInvoiceDate = original.IssueDate.Date
        result.Lines.RemoveAll(Function(line) Not creditAmounts.ContainsKey(line.SourcePosition))
        For Each line In result.Lines
            Dim creditAmount = creditAmounts(line.SourcePosition)
            ' Same four-decimal spreading and exactness check as in Create; for example a credit
            ' of 10.00 on quantity 3 is rejected unless the resulting net is exactly -10.00.
            line.UnitPrice = -Decimal.Round(creditAmount / line.Quantity, 4, MidpointRounding.AwayFromZero)
            If line.Net <> -creditAmount Then Throw New InvalidOperationException("Der Betrag ist mit der Originalmenge nicht centgenau darstellbar. Bitte den Erstattungsbetrag anpassen.")
        Next
        result.PaymentDays = 0
        result.PaymentTerms = "Teilkorrektur zu " & original.Number & ". Keine erneute Zahlungsaufforderung."
        If result.Net <> -creditAmounts.Values.Sum OrElse Not result.IsCorrectionInvoice Then Throw New InvalidOperationException("Die Korrektursummen sind nicht plausibel.")
        Return result
    End Function
End Class

Public NotInheritable Class GeneralPartialCorrectionOutput
    Private Shared ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
    ''' <summary>
    ''' Both patterns capture the original number after R in group 1, and a date in dd.MM.yyyy form,
    ''' from the first text row of a correction.
    ''' </summary>
    Private Shared ReadOnly ReferencePattern As New Regex("^Teilkorrektur zu Rechnung R([0-9]+) vom ([0-9]{2}\.[0-9]{2}\.[0-9]{4})\.$", RegexOptions.CultureInvariant)
    Private Shared ReadOnly FullReferencePattern As New Regex("^Vollständige Korrektur zu Rechnung R([0-9]+) vom ([0-9]{2}\.[0-9]{2}\.[0-9]{4})\.$", RegexOptions.CultureInvariant)

    Public Shared Function HasReference(ByVal data As RenverelInvoiceData, Optional ByVal fullCorrection As Boolean = False) As Boolean
        ' The reference is read from Artikeltext of the row with the lowest PosNR, so that row
        ' must hold the header text.
        Return data?.Rows IsNot Nothing AndAlso data.Rows.Rows.Count > 0 AndAlso Convert.ToString(data.Rows.Select("", "PosNR ASC")(0)("Artikeltext"), Invariant).StartsWith(If(fullCorrection, "Vollständige Korrektur", "Teilkorrektur") & " zu Rechnung ", StringComparison.Ordinal)
    End Function

    Public Shared Function OriginalNumber(ByVal data As RenverelInvoiceData, Optional ByVal fullCorrection As Boolean = False) As Long
        If Not HasReference(data, fullCorrection) Then Throw New InvalidOperationException("Die erste Textzeile mit Originalbezug fehlt.")
        Dim match = If(fullCorrection, FullReferencePattern, ReferencePattern).Match(Convert.ToString(data.Rows.Select("", "PosNR ASC")(0)("Artikeltext"), Invariant))
        Dim number As Long
        ' Besides failing to parse, the reference may not point at the correction's own invoice
        ' number.
        If Not match.Success OrElse Not Long.TryParse(match.Groups(1).Value, number) OrElse number < 1 OrElse number = data.InvoiceNumber Then Throw New InvalidOperationException("Der Originalbezug ist nicht eindeutig.")
        Return number
    End Function

    ''' <summary>
    ''' Verifies that stored correction rows are exactly what this code would generate from the
    ''' original and the stored credit amounts, and returns the approved snapshot. Any mismatch
    ''' throws instead of returning.
    ''' </summary>
    Public Shared Function CreateSnapshot(ByVal correction As RenverelInvoiceData, ByVal original As RenverelInvoiceData, ByVal originalSnapshot As InvoiceSnapshot, Optional ByVal fullCorrection As Boolean = False) As InvoiceSnapshot
        GeneralPartialCorrectionSelection.RequireOriginal(originalSnapshot)
        ' The number referenced by the correction must equal the original data's invoice number,
        ' and the original snapshot's number must be R plus that same number.
        If original Is Nothing OrElse original.Rows Is Nothing OrElse OriginalNumber(correction, fullCorrection) <> original.InvoiceNumber OrElse originalSnapshot.Number <> "R" & original.InvoiceNumber.ToString(Invariant) Then Throw New InvalidOperationException("Der Originalbeleg passt nicht zur Korrektur.")
        RenverelReport5DataSource.Create(originalSnapshot, original)
        Dim header = correction.Rows.Select("", "PosNR ASC")(0)
        ' The header row supplies the correction date and the ANR value, and the date may not lie
        ' before the original issue date.
        Dim correctionDate = Convert.ToDateTime(header("Datum"), Invariant).Date, accountNumber = Convert.ToInt64(header("ANR"), Invariant)
        If correction.InvoiceNumber < 1 OrElse accountNumber < 1 OrElse correctionDate < originalSnapshot.IssueDate.Date Then Throw New InvalidOperationException("Ungültige eigene Belegnummer oder Korrekturdatum.")
        ' Stored priced lines hold negative net amounts, so negating Nettobetrag recovers the
        ' positive credit per PosNR that Prepare expects.
        Dim selections = correction.Rows.AsEnumerable.Where(Function(row) RenverelInvoiceRules.Classify(row) = "priced_line").Select(Function(row) New PartialCorrectionSelection With {.SourcePosition = Convert.ToInt32(row("PosNR"), Invariant), .CreditNetAmount = -Convert.ToDecimal(row("Nettobetrag"), Invariant)}).ToArray
        Dim result = If(fullCorrection, GeneralPartialCorrectionSelection.PrepareFull(originalSnapshot), GeneralPartialCorrectionSelection.Prepare(originalSnapshot, selections))
        ' Rows are regenerated from the original rows and the rebuilt snapshot, using the stored
        ' date, number and ANR so that they can match the stored rows.
        Dim generatedRows = GeneralPartialCorrectionRecordCreator.PrepareRows(original.Rows, result, correctionDate, correction.InvoiceNumber, accountNumber, fullCorrection)
        If generatedRows.Rows.Count <> correction.Rows.Rows.Count Then Throw New InvalidOperationException("Die Teilkorrektur enthält abweichende Zeilen.")
        ' Both sides are ordered by PosNR and compared row by row and column by column.
        ' Object.Equals on boxed values also fails when the same value is stored with a different
        ' type.
        Dim generated = generatedRows.Select("", "PosNR ASC"), stored = correction.Rows.Select("", "PosNR ASC")
        For i = 0 To generated.Length - 1
            For Each column As DataColumn In generatedRows.Columns
                If Not correction.Rows.Columns.Contains(column.ColumnName) OrElse Not Object.Equals(generated(i)(column.ColumnName), stored(i)(column.ColumnName)) Then Throw New InvalidOperationException("Die Teilkorrektur stimmt nicht mit Original und Erstattungsbeträgen überein: " & column.ColumnName)
            Next
        Next
        ' The validated header text becomes Notes(0), which MatchesSnapshot later compares against
        ' the original number and date.
        result.Notes.Insert(0, Convert.ToString(header("Artikeltext"), Invariant))
        For Each line In result.Lines
            ' Position references are added only after the row comparison, so the regenerated rows
            ' were built without them; MatchesSnapshot then requires them in every description.
            Dim reference = (If(fullCorrection, "Vollständige Korrektur", "Teilkorrektur") & " zu Originalposition " & line.SourcePosition.ToString(Invariant) & ".")
            line.Description = If(String.IsNullOrWhiteSpace(line.Description), reference, line.Description & Environment.NewLine & reference)
        Next
        RenverelReport5DataSource.Create(result, correction)
        ' The approval call runs only after MatchesSnapshot accepts the finished snapshot.
        If Not GeneralPartialCorrectionOutput.MatchesSnapshot(result, fullCorrection) Then Throw New InvalidOperationException("Die Korrektur ist nicht vollständig zugeordnet.")
        If fullCorrection Then result.ApproveGeneralFullCorrection() Else result.ApproveGeneralPartialCorrection()
        Return result
    End Function

    ''' <summary>
    ''' Structural check of a finished correction snapshot: returns False, and never throws, for any
    ''' violated rule.
    ''' </summary>
    Public Shared Function MatchesSnapshot(ByVal snapshot As InvoiceSnapshot, Optional ByVal fullCorrection As Boolean = False) As Boolean
        Dim invoiceNumber As Long, originalNumberValue As Long
        ' Both numbers must be R plus a positive integer and differ from each other, the
        ' correction may not predate the original, and a buyer, notes and lines must be present.
        If snapshot Is Nothing OrElse String.IsNullOrWhiteSpace(snapshot.Number) OrElse String.IsNullOrWhiteSpace(snapshot.OriginalInvoiceNumber) OrElse Not snapshot.OriginalInvoiceDate.HasValue OrElse snapshot.IssueDate.Date < snapshot.OriginalInvoiceDate.Value.Date OrElse snapshot.Buyer Is Nothing OrElse snapshot.Number = snapshot.OriginalInvoiceNumber OrElse snapshot.Notes Is Nothing OrElse snapshot.Notes.Count = 0 OrElse snapshot.Lines Is Nothing OrElse snapshot.Lines.Count = 0 OrElse Not snapshot.Number.StartsWith("R", StringComparison.Ordinal) OrElse Not Long.TryParse(snapshot.Number.Substring(1), invoiceNumber) OrElse invoiceNumber < 1 OrElse Not snapshot.OriginalInvoiceNumber.StartsWith("R", StringComparison.Ordinal) OrElse Not Long.TryParse(snapshot.OriginalInvoiceNumber.Substring(1), originalNumberValue) OrElse originalNumberValue < 1 Then Return False
        Dim correctionKind = If(fullCorrection, "Vollständige Korrektur", "Teilkorrektur")
        ' Every line must be negative in price and net, taxed at 19 percent, named, and its
        ' description must contain the matching Originalposition reference.
        If snapshot.Notes(0) <> correctionKind & " zu Rechnung " & snapshot.OriginalInvoiceNumber & " vom " & snapshot.OriginalInvoiceDate.Value.ToString("dd.MM.yyyy", Invariant) & "." OrElse snapshot.Lines.Any(Function(line) line Is Nothing OrElse line.SourcePosition < 1 OrElse line.Quantity <= 0 OrElse line.UnitPrice >= 0 OrElse line.Net >= 0 OrElse line.TaxRate <> 19D OrElse String.IsNullOrWhiteSpace(line.Name) OrElse String.IsNullOrWhiteSpace(line.Description) OrElse Not line.Description.Contains(correctionKind & " zu Originalposition " & line.SourcePosition.ToString(Invariant) & ".")) Then Return False
        Dim sourcePositions = snapshot.Lines.Select(Function(line) line.SourcePosition).Distinct.Count
        ' Distinct positions must equal the line count, which rules out two lines for one source
        ' position; net and gross must both be negative.
        Return sourcePositions = snapshot.Lines.Count AndAlso snapshot.Net < 0 AndAlso snapshot.Gross < 0
    End Function
End Class
