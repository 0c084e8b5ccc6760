' Turns the lines a user picked into a negative correction invoice built from a deep copy of the
' original. Prepare first runs RequireOriginal. It then rejects empty, null, non-positive,
' duplicate or unknown selections, and unselected lines that show text but carry a zero net. Next
' it rewrites every line through FormatLine, negates the amounts of the selected lines and
' replaces the line after each selected one with a generated comment line. Last, it appends the
' credited source rows to the introduction and recomputes the header totals from the lines.
' RequireOriginal is public and shared so callers can check the same precondition before building
' a selection.
Imports System.Globalization

''' <summary>
''' Normalisiert eine durch die Person ausgewaehlte Teilkorrektur zu einer
''' normalen, negativen InvoiceSnapshot-Korrektur.
'''
''' Leerzeilen mit 0,- Netto werden spaeter vom regulaeren Writer/Report wie
''' bei einer normalen Rechnung uebersprungen. Markierte Positionen bekommen
''' immer den vollen Originalnettobetrag in negativer Form. Eine bearbeitete
''' Erstattung innerhalb derselben Position ist nur als volle Nettogutschrift
''' erlaubt, nicht als abweichende Centbeträge.
''' </summary>
Public Class GeneralPartialCorrectionSelection

    ''' <summary>
    ''' Selected positions are 1-based indexes into original.Lines, and each credit must equal that
    ''' line's original net, so the result only holds full negated line amounts. Validation failures
    ''' throw InvalidOperationException, whose message the dialog shows as summary text.
    ''' </summary>
    Public Shared Function Prepare(original As InvoiceSnapshot,
                                   selections As IEnumerable(Of PartialCorrectionSelection)) _
        As InvoiceSnapshot

        RequireOriginal(original)

        If selections Is Nothing OrElse Not selections.Any() Then
            Throw New InvalidOperationException("Bitte Positionen zur Erstattung auswählen.")
        End If

        ' Materialised once so the later checks all work on the same list, not on a re-enumerated
        ' sequence.
        Dim parsed As List(Of PartialCorrectionSelection) = selections.ToList()
        If parsed.Any(Function(x) x Is Nothing) Then
            Throw New ArgumentException("Die Kopfdaten der Teilkorrektur sind ungültig.",
                                        NameOf(selections))
        End If

        If parsed.Any(Function(x) x.CreditNetAmount <= 0D) Then _
            Throw New InvalidOperationException("Erstattungsbeträge müssen größer als 0,- EUR sein.")
        ' Set for the membership tests below; it collapses repeats, so duplicates are detected
        ' separately next.
        Dim positions As HashSet(Of Integer) = parsed.Select(Function(x) x.SourcePosition).
            ToHashSet()

        ' The message names the smallest duplicated position via FirstPosition. For example,
        ' selections 5, 3, 5, 3 give duplicates {5, 3}, and the message names 3.
        Dim duplicates As Integer() =
            parsed.GroupBy(Function(x) x.SourcePosition).
            Where(Function(g) g.Count() > 1).Select(Function(g) g.Key).Distinct().ToArray()
        If duplicates.Any() Then _
            Throw New InvalidOperationException(
                $"Position {FirstPosition(duplicates)} ist mehrfach ausgewählt. Ein Datensatz pro Original darf nur einmal korrigiert werden.")


        ' Column is the 1-based index of a line in original.Lines; selections refer to it, and
        ' writes into normalized.Lines use Column - 1.
        Dim indexedLines = original.Lines.Select(Function(line, index) New With {.Line = line, .Column = index + 1}).
            ToArray()
        ' Every selected position must exist, so position 0 or Lines.Count + 1 fails here.
        For Each column In positions
            If Not indexedLines.Any(Function(item) item.Column = column) Then _
                Throw New InvalidOperationException($"Position {column} ist in der Originalrechnung nicht vorhanden.")
        Next
        ' Unselected lines whose RowText has visible characters but whose net is zero stop the
        ' whole preparation. Selected lines skip this test because their net is compared with the
        ' credit below.
        For Each item In indexedLines
            If Not positions.Contains(item.Column) AndAlso
                HasVisibleText(RowText(item.Line)) AndAlso item.Line.Net = 0D Then _
                Throw New InvalidOperationException($"In Position {item.Column} fehlt der originale Nettobetrag. Bitte prüfen, ob die Sparte sowohl Beträge als auch Leireihe hat; danach die Rechnung neu aus RENVEREL aufnehmen.")
        Next

        ' Works on a deep copy so the caller's original stays unchanged. correctionNumber starts
        ' at 1 and is raised only after each selected line.
        Dim normalized As New InvoiceSnapshot(original.DeepCopy()), correctionNumber As Integer = 1
        ' Keyed by SourcePosition; duplicates were rejected above, so ToDictionary cannot hit a
        ' repeated key here.
        Dim byPosition = parsed.ToDictionary(Function(x) x.SourcePosition)
        ' Every line, selected or not, is copied and trimmed through FormatLine before the
        ' selected ones are overwritten; at this point the counter is still 1 for all of them.
        normalized.Lines = normalized.Lines.Select(Function(line) FormatLine(line, correctionNumber)).ToList()
        ' The 699 limit counts all lines of the copy, not only the selected ones.
        If normalized.Lines.Count > 699 Then _
            Throw New InvalidOperationException("Eine Teilkorrektur darf bei RENVEREL-Cockpit aufgrund der Detailposition0700-Begrenzung insgesamt nicht mehr als 699 Positionen enthalten.")
        ' Iterates in original line order, so correction numbers follow position order. For
        ' example, selecting 4 and 2 gives #1 to position 2 and #2 to position 4.
        For Each item In indexedLines.Where(Function(x) positions.Contains(x.Column))
            Dim selection = byPosition(item.Column)
            Dim originalNet = item.Line.Net
            ' Die Erstattung wird als betragsgleiche Gutschrift erfasst.
            If selection.CreditNetAmount <> originalNet Then _
                Throw New InvalidOperationException($"In Position {item.Column} muss die zu erstattende Summe dem Originalnettobetrag von {originalNet.ToString("N2", New CultureInfo("de-DE"))} EUR entsprechen.")
            ' Re-formatted from the untouched original line so the name carries this line's own
            ' correction number.
            normalized.Lines(item.Column - 1) = FormatLine(item.Line, correctionNumber)
            ' The original net is negated. 30,00 becomes -30,00 for both Net and UnitPrice.
            ' Tax and Gross of the original line are negated as well.
            normalized.Lines(item.Column - 1).Net = -originalNet
            normalized.Lines(item.Column - 1).UnitPrice = -originalNet
            normalized.Lines(item.Column - 1).Tax = -item.Line.Tax
            normalized.Lines(item.Column - 1).Gross = -item.Line.Gross
            correctionNumber += 1
            ' If a line follows the selected one and its 1-based position is at most 979, it is
            ' replaced by a generated zero-amount comment line. Its former content is not carried
            ' over.
            Dim commentColumn = item.Column + 1
            If commentColumn <= 979 AndAlso indexedLines.Any(Function(candidate) candidate.Column = commentColumn) Then _
                normalized.Lines(commentColumn - 1) = GeneralPartialCorrectionSelection.ManuallyAddedComment(item.Column)
        Next
        ' Lists SourceRow values, not indexes, e.g. "Erstattete Positionen laut RENVEREL: 4, 7."
        Dim creditRows As Integer() = indexedLines.Where(Function(item) positions.Contains(item.Column)).Select(Function(item) item.Line.SourceRow).ToArray()
        ' Separated from the existing introduction text by a line break.
        If creditRows.Any() Then normalized.IntroductionText = normalized.IntroductionText & System.Environment.NewLine & "Erstattete Positionen laut RENVEREL: " & String.Join(", ", creditRows) & "."
        ' Fails only when every line has zero net and none is named exactly "Nettosumme".
        If normalized.Lines.All(Function(line) line.Net = 0D AndAlso line.Name <> "Nettosumme") Then _
            Throw New InvalidOperationException("Nach der Teilkorrektur bleibt kein Rechnungsbetrag bestehen. Bitte eine vollständige Korrektur erstellen.")

        ' Die Kopfsumme entspricht der Summe der negativen Korrekturzeilen.
        normalized.Net = normalized.Lines.Sum(Function(x) x.Net)
        ' A header rate is set only when all lines share one TaxRate value. Mixed rates, which
        ' inserted comment lines can cause, leave it as Nothing.
        Dim rates = normalized.Lines.Select(Function(x) x.TaxRate).Distinct().ToArray()
        normalized.TaxRate = If(rates.Length = 1, rates(0), Nothing)
        normalized.Tax = normalized.Lines.Sum(Function(x) x.Tax)
        normalized.Gross = normalized.Lines.Sum(Function(x) x.Gross)
        normalized.Title = "Korrekturrechnung"
        normalized.FooterText = original.FooterText
        Return normalized
    End Function

    ''' <summary>
    ''' Precondition shared with the dialog constructor. Null throws ArgumentNullException. A blank
    ''' Number, or a runtime type whose name is not exactly InvoiceSnapshot, such as a derived type,
    ''' throws the user-facing InvalidOperationException.
    ''' </summary>
    Public Shared Sub RequireOriginal(original As InvoiceSnapshot)
        If original Is Nothing Then _
            Throw New ArgumentNullException(NameOf(original))
        If String.IsNullOrWhiteSpace(original.Number) OrElse original.GetType().Name <> "InvoiceSnapshot" Then _
            Throw New InvalidOperationException("Bitte zuerst eine Originalrechnung öffnen und prüfen, bevor Positionen ausgewählt werden.")
    End Sub

    ''' <summary>
    ''' Counts the characters left after FormKC normalisation that are neither control nor
    ''' whitespace; null or whitespace-only text gives False.
    ''' </summary>
    Private Shared Function HasVisibleText(text As String) As Boolean
        Return New String(If(text?.Normalize(System.Text.NormalizationForm.FormKC), String.Empty).
            Where(Function(ch) Not Char.IsControl(ch) AndAlso Not Char.IsWhiteSpace(ch)).ToArray()).
            Length > 0
    End Function

    ''' <summary>
    ''' Quantity and unit price are formatted with the invariant culture, e.g. 2.5 and 30.00, so the
    ''' text does not depend on the current culture.
    ''' </summary>
    Private Shared Function RowText(line As InvoiceLine) As String
        Return line.Name & line.Description & line.UnitCode &
            line.Quantity.ToString(CultureInfo.InvariantCulture) &
            line.UnitPrice.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Copies the line and cuts the name so that name plus suffix fit into 119 characters; the
    ''' description is cut to 120. For example, " (Korr. #3)" has 11 characters, so names longer
    ''' than 108 are cut to 108 before the suffix is added.
    ''' </summary>
    Private Shared Function FormatLine(line As InvoiceLine, correctionNumber As Integer) As InvoiceLine
        ' Die Position 0700 in RENVEREL-Cockpit hat begrenzte Zeichenzahl.
        Dim formatted As InvoiceLine = line.DeepCopy()
        Dim suffix As String = $" (Korr. #{correctionNumber})"
        Dim maxLength As Integer = 119 - suffix.Length
        If formatted.Name.Length > maxLength Then formatted.Name = formatted.Name.Substring(0, maxLength)
        formatted.Name &= suffix
        If formatted.Description.Length > 120 Then formatted.Description = formatted.Description.Substring(0, 120)
        Return formatted
    End Function

    ''' <summary>
    ''' Builds a line with zero amounts, empty texts and no tax rate. Ordinal holds the selected
    ''' position this line follows, not its own index.
    ''' </summary>
    Private Shared Function ManuallyAddedComment(position As Integer) As InvoiceLine
        Return New InvoiceLine() With {
            .Ordinal = position,
            .Name = $"Kommentar " & ChrW(&H2014) & " manuell von Erika hinzugefügt",
            .Description = String.Empty,
            .Quantity = 0D,
            .UnitCode = String.Empty,
            .UnitPrice = 0D,
            .Net = 0D,
            .TaxRate = Nothing,
            .Tax = 0D,
            .Gross = 0D
        }
    End Function
    ''' <summary>
    ''' Returns the smallest value; First throws on an empty array, and the caller only calls this
    ''' after checking that duplicates exist.
    ''' </summary>
    Private Shared Function FirstPosition(columns As Integer()) As Integer
        Return columns.OrderBy(Function(x) x).First()
    End Function
End Class
