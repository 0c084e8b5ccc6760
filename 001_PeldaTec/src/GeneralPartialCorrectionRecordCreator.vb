' Creates a correction document for an existing invoice in a MySQL database, or returns the one
' that already refers to it, and never changes the original's rows. Both public entry points go
' through CreateCore. It checks the captured preview data, the audit folder, the connection target
' and the table engines, then works in one serializable transaction. There it locks the number
' counters and the original rows, reuses a single existing referencing document, or allocates new
' numbers, builds rows with PrepareRows, writes XML audit files, inserts, advances the counters,
' re-reads and commits. RequireSameCapture and RequireExistingCorrection are the comparison guards
' that abort the transaction by throwing.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Devart.Data.MySql
''' <summary>Legt einen Korrekturbeleg zu einer Originalrechnung an oder liefert einen vorhandenen; die Originalrechnung bleibt unverändert.</summary>
Public NotInheritable Class GeneralPartialCorrectionRecordCreator
    ''' <summary>
    ''' All number and date formatting uses the invariant culture, so invoice numbers, offer numbers
    ''' and header texts do not depend on the machine's regional settings.
    ''' </summary>
    Private Shared ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
    ''' <summary>
    ''' Partial correction: only the priced lines named in the selections become part of the
    ''' correction document.
    ''' </summary>
    Public Function CreateOrGet(connection As DbConnection, captured As RenverelInvoiceData, original As InvoiceSnapshot, selections As IEnumerable(Of PartialCorrectionSelection), documentDate As Date, auditRoot As String) As CorrectionRecordCreationResult
        Return CreateCore(connection, captured, original, selections, documentDate, auditRoot, False)
    End Function

    ''' <summary>
    ''' Full correction: no selections are passed, and PrepareFull builds the line set from the
    ''' original snapshot alone.
    ''' </summary>
    Public Function CreateFullOrGet(connection As DbConnection, captured As RenverelInvoiceData, original As InvoiceSnapshot, documentDate As Date, auditRoot As String) As CorrectionRecordCreationResult
        Return CreateCore(connection, captured, original, Nothing, documentDate, auditRoot, True)
    End Function

    Private Function CreateCore(connection As DbConnection, captured As RenverelInvoiceData, original As InvoiceSnapshot, selections As IEnumerable(Of PartialCorrectionSelection), documentDate As Date, auditRoot As String, fullCorrection As Boolean) As CorrectionRecordCreationResult
        Dim selected = If(fullCorrection, GeneralPartialCorrectionSelection.PrepareFull(original), GeneralPartialCorrectionSelection.Prepare(original, selections))
        ' The captured data must match the snapshot, e.g. InvoiceNumber 24050012 requires
        ' original.Number "R24050012". The correction date must be today and not earlier than the
        ' original's issue date.
        If captured Is Nothing OrElse captured.Rows Is Nothing OrElse captured.Rows.Rows.Count = 0 OrElse original.Number <> "R" & captured.InvoiceNumber.ToString(Invariant) OrElse documentDate.Date < original.IssueDate.Date OrElse documentDate.Date <> Date.Today Then Throw New InvalidOperationException("Originaldaten oder Korrekturdatum stimmen nicht. Bitte die Vorschau erneut öffnen.")
        RenverelReport5DataSource.Create(original, captured)
        ' A copy is kept so the locked re-read below is compared against the data as it was on
        ' entry.
        Dim capturedRows = captured.Rows.Copy
        Dim root = Path.GetFullPath(auditRoot).TrimEnd(Path.DirectorySeparatorChar)
        ' The trailing separator is trimmed first, so a root given with or without a final slash
        ' passes. For a partial correction of R24050012, the root must end in
        ' Arbeit\Teilkorrekturen\R24050012\Datensatzanlage, compared case-insensitively.
        If Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", If(fullCorrection, "Korrekturen", "Teilkorrekturen"), original.Number, "Datensatzanlage"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Der passende Korrektur-Testordner ist erforderlich.")
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("Eine eigene geöffnete Testverbindung ist erforderlich.")
        Dim target As New MySqlConnectionStringBuilder(connection.ConnectionString)
        Report5OutputEnvironment.RequireAllowed(target.Host, target.Database, target.Port, True)
        ' Asks the server which database is active and requires it to equal the one the connection
        ' reports, so a schema switch on this connection aborts before any write.
        Using active = CorrectionRecordCreator.Read(connection, Nothing, "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
            If active.Rows.Count <> 1 OrElse Not String.Equals(Convert.ToString(active.Rows(0)("db")), connection.Database, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Die aktive Datenbank wurde gewechselt.")
        End Using
        For Each table In {"Rechnungen", "Verwaltung"}
            Using engine = CorrectionRecordCreator.Read(connection, Nothing, "SHOW CREATE TABLE `" & table & "`")
                ' The second column of SHOW CREATE TABLE holds the table definition. Without
                ' InnoDB, the row locks and the rollback below would not protect the inserts and
                ' the counter update.
                If engine.Rows.Count <> 1 OrElse Convert.ToString(engine.Rows(0)(1), Invariant).IndexOf("ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then Throw New InvalidOperationException("Transaktionale Tabellen sind erforderlich.")
            End Using
        Next
        ' Serializable isolation together with the FOR UPDATE reads keeps a concurrent run from
        ' allocating the same numbers or creating a second correction.
        Using transaction = connection.BeginTransaction(IsolationLevel.Serializable)
            ' Set only after Commit succeeds; the Finally block rolls back whenever it is still
            ' False, including on early Return of an existing correction.
            Dim committed = False
            Try
                ' The counter row ID=1 is locked first, so competing runs queue here before
                ' reading anything else.
                Dim counters = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
                If counters.Rows.Count <> 1 Then Throw New InvalidOperationException("Die Nummernverwaltung fehlt.")
                Dim current = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE", captured.InvoiceNumber)
                ' If the original's rows changed since the preview was captured, the run aborts
                ' before anything is written.
                RequireSameCapture(capturedRows, current)
                Dim currentData = New RenverelInvoiceData With {.InvoiceNumber = captured.InvoiceNumber, .Rows = current}
                RenverelReport5DataSource.Create(original, currentData)
                ' Serialized state of the original rows, compared again after the inserts to prove
                ' they were not touched.
                Dim originalBefore = CorrectionRecordCreator.Serialize(current)
                ' Finds other documents whose texts contain the original number, e.g. the pattern
                ' "%R24050012%". DISTINCT makes the row count a count of documents.
                Dim existingReferences = CorrectionRecordCreator.Read(connection, transaction, "SELECT DISTINCT RENR FROM Rechnungen WHERE RENR<>@p0 AND (Artikeltext LIKE @p1 OR Artikeltext2 LIKE @p1) FOR UPDATE", captured.InvoiceNumber, "%" & original.Number & "%")
                If existingReferences.Rows.Count > 1 Then Throw New InvalidOperationException("Mehrere Belege mit Bezug zu " & original.Number & " sind vorhanden. Bitte zuerst prüfen; es wurde keine weitere Korrektur angelegt.")
                ' Exactly one referencing document is accepted as the earlier result only if it
                ' passes RequireExistingCorrection. It is then returned with Created=False and
                ' nothing is inserted.
                If existingReferences.Rows.Count = 1 Then
                    Dim existingNumber = Convert.ToInt64(existingReferences.Rows(0)("RENR"), Invariant)
                    Dim existingCorrection = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE", existingNumber)
                    RequireExistingCorrection(existingCorrection, current, original)
                    Return New CorrectionRecordCreationResult With {.InvoiceNumber = existingNumber, .OfferNumber = Convert.ToInt64(existingCorrection.Rows(0)("ANR"), Invariant), .Created = False, .RowCount = existingCorrection.Rows.Count}
                End If
                Dim oldNumber = Convert.ToInt64(counters.Rows(0)("RNR"), Invariant), oldOffer = Convert.ToInt64(counters.Rows(0)("ANR"), Invariant)
                If oldNumber < 0 OrElse oldOffer < 0 Then Throw New InvalidOperationException("Ungültiger Nummernstand.")
                Dim newNumber = oldNumber + 1, newOffer = oldOffer + 1
                ' The invoice number is yyMM of the document date followed by the last four
                ' counter digits. A counter of 12344 becomes 12345, contributing "2345".
                Dim invoice = Long.Parse(documentDate.ToString("yyMM", Invariant) & (newNumber Mod 10000).ToString("0000", Invariant), Invariant)
                ' The offer number is yy, then "00", then four digits; newOffer 7 gives yy000007.
                ' Because both numbers keep only four digits, they repeat after 9999, which the
                ' next check catches.
                Dim offer = Long.Parse(documentDate.ToString("yy", Invariant) & "00" & (newOffer Mod 10000).ToString("0000", Invariant), Invariant)
                If invoice = captured.InvoiceNumber OrElse CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 OR ANR=@p1", invoice, offer) <> 0 Then Throw New InvalidOperationException("Die nächste Rechnungs- oder Angebotsnummer ist bereits belegt. Es wurde keine Korrektur angelegt.")
                Dim rows = PrepareRows(current, selected, documentDate, invoice, offer, fullCorrection)
                ' Each run gets its own GUID-named audit folder. The files are written to disk, so
                ' they remain even if the transaction is rolled back.
                Dim auditDirectory = Path.Combine(root, "Anlage-" & Guid.NewGuid.ToString("N")) : Directory.CreateDirectory(auditDirectory)
                current.WriteXml(Path.Combine(auditDirectory, "original-before.xml"), XmlWriteMode.WriteSchema)
                counters.WriteXml(Path.Combine(auditDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
                rows.WriteXml(Path.Combine(auditDirectory, If(fullCorrection, "prepared-full.xml", "prepared-partial.xml")), XmlWriteMode.WriteSchema)
                ' The column list comes from the prepared table, which has no id column. The @p0,
                ' @p1 … placeholders follow the same column order as each row's ItemArray.
                Dim columns = String.Join(",", rows.Columns.Cast(Of DataColumn).Select(Function(column) "`" & column.ColumnName & "`"))
                Dim values = String.Join(",", Enumerable.Range(0, rows.Columns.Count).Select(Function(index) "@p" & index.ToString(Invariant)))
                For Each row As DataRow In rows.Rows
                    CorrectionRecordCreator.ExecuteOne(connection, transaction, "INSERT INTO Rechnungen (" & columns & ") VALUES (" & values & ")", row.ItemArray)
                Next
                ' Conditional on the old counter values, so the update matches nothing if the
                ' counters changed.
                CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Verwaltung SET RNR=@p0,ANR=@p1 WHERE ID=1 AND RNR=@p2 AND ANR=@p3", newNumber, newOffer, oldNumber, oldOffer)
                Dim created = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id", invoice)
                ' Reading the new document back and comparing it column by column with the
                ' prepared rows confirms the insert stored exactly what was prepared.
                RequireSameCapture(rows, created)
                Dim originalAfter = CorrectionRecordCreator.Serialize(CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id", captured.InvoiceNumber))
                If originalAfter <> originalBefore Then Throw New InvalidOperationException("Die Originalrechnung wurde verändert.")
                created.WriteXml(Path.Combine(auditDirectory, If(fullCorrection, "created-full.xml", "created-partial.xml")), XmlWriteMode.WriteSchema)
                transaction.Commit() : committed = True
                Return New CorrectionRecordCreationResult With {.InvoiceNumber = invoice, .OfferNumber = offer, .Created = True, .RowCount = created.Rows.Count}
            Finally
                If Not committed Then
                    Try
                        ' A failing rollback is swallowed so it does not replace the exception
                        ' that left the Try block.
                        transaction.Rollback()
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Compares by row count, then row by row after sorting both tables by PosNR, for every column
    ''' of expected. Extra columns in actual are ignored; a missing column or any unequal value
    ''' throws.
    ''' </summary>
    Private Shared Sub RequireSameCapture(expected As DataTable, actual As DataTable)
        If expected.Rows.Count <> actual.Rows.Count Then Throw New InvalidOperationException("Die Rechnungsdaten wurden geändert. Bitte die Vorschau erneut öffnen.")
        Dim expectedOrdered = expected.Select("", "PosNR ASC")
        Dim actualOrdered = actual.Select("", "PosNR ASC")
        For index = 0 To expectedOrdered.Length - 1
            For Each column As DataColumn In expected.Columns
                If Not actual.Columns.Contains(column.ColumnName) OrElse Not Equals(expectedOrdered(index)(column.ColumnName), actualOrdered(index)(column.ColumnName)) Then Throw New InvalidOperationException("Die Rechnungsdaten stimmen nicht mehr mit der geprüften Auswahl überein. Bitte die Vorschau erneut öffnen.")
            Next
        Next
    End Sub

    ''' <summary>
    ''' An existing document counts as this code's own correction only if three things hold. Its
    ''' lowest-PosNR row carries the intro text PrepareRows writes, every row has the original's
    ''' first KontaktID, and its Nettobetrag sum is below zero.
    ''' </summary>
    Private Shared Sub RequireExistingCorrection(existing As DataTable, originalRows As DataTable, original As InvoiceSnapshot)
        If existing.Rows.Count = 0 Then Throw New InvalidOperationException("Ein vorhandener Originalbezug muss zuerst geprüft werden.")
        Dim first = existing.Select("", "PosNR ASC").First
        Dim suffix = " zu Rechnung " & original.Number & " vom " & original.IssueDate.ToString("dd.MM.yyyy", Invariant) & "."
        Dim header = Convert.ToString(first("Artikeltext"), Invariant)
        Dim bezogenAufMeineKorrektur = header = "Teilkorrektur" & suffix OrElse header = "Vollständige Korrektur" & suffix
        If Not bezogenAufMeineKorrektur OrElse existing.AsEnumerable.Any(Function(row) Convert.ToInt64(row("KontaktID"), Invariant) <> Convert.ToInt64(originalRows.Rows(0)("KontaktID"), Invariant)) OrElse existing.AsEnumerable.Sum(Function(row) Convert.ToDecimal(row("Nettobetrag"), Invariant)) >= 0D Then Throw New InvalidOperationException("Ein Beleg mit Bezug zu " & original.Number & " ist vorhanden und muss zuerst geprüft werden. Es wurde keine weitere Korrektur angelegt.")
    End Sub
    ''' <summary>Übernimmt die Zeilen der Originalrechnung für den neuen Beleg, setzt die Korrekturbeträge und fügt eine einleitende Textzeile hinzu.</summary>
    Friend Shared Function PrepareRows(source As DataTable, proposed As InvoiceSnapshot, documentDate As Date, number As Long, offer As Long, Optional fullCorrection As Boolean = False) As DataTable
        ' Selected lines are keyed by their position in the original. ToDictionary throws on
        ' duplicate positions.
        Dim lineByOriginal = proposed.Lines.ToDictionary(Function(line) line.SourcePosition)
        Dim rows = New DataTable(If(fullCorrection, "PreparedGeneralFullRows", "PreparedGeneralPartialRows"))
        ' The id column is left out, so inserted rows do not carry the original rows' ids.
        For Each column As DataColumn In source.Columns
            If Not column.ColumnName.Equals("id", StringComparison.OrdinalIgnoreCase) Then rows.Columns.Add(column.ColumnName, column.DataType)
        Next
        Dim ordered = source.Select("", "PosNR ASC")
        For Each row In ordered
            Dim sourcePosition = Convert.ToInt32(row("PosNR"), Invariant)
            Dim kind = RenverelInvoiceRules.Classify(row)
            ' Unselected priced lines are dropped; text and other non-priced rows are always
            ' copied.
            If kind = "priced_line" AndAlso Not lineByOriginal.ContainsKey(sourcePosition) Then Continue For
            Dim target = rows.NewRow()
            For Each column As DataColumn In rows.Columns
                target(column.ColumnName) = row(column.ColumnName)
            Next
            ' Header fields are set to the new document, and payment state is reset.
            target("RENR") = number : target("ANR") = offer : target("Datum") = documentDate.Date : target("MGLNr_alt") = 0D : target("Bezahlt") = False : target("Bezahlt_am") = DBNull.Value
            If kind = "priced_line" Then
                Dim original = lineByOriginal(sourcePosition)
                target("Einzelpreis") = original.UnitPrice : target("Nettobetrag") = original.Net
                ' Gross is net plus tax rounded to cents away from zero, e.g. net -10.05 at 19%
                ' gives tax -1.9095, rounded to -1.91, so gross is -11.96.
                target("Bruttobetrag") = original.Net + Decimal.Round(original.Net * original.TaxRate / 100D, 2, MidpointRounding.AwayFromZero)
                ' A full correction replaces this with the negated gross of the original row.
                If fullCorrection Then target("Bruttobetrag") = -Convert.ToDouble(row("Bruttobetrag"), Invariant)
            End If
            rows.Rows.Add(target)
        Next
        For Each group In proposed.Lines.GroupBy(Function(line) line.TaxRate)
            ' In a partial correction, per-line rounding can drift from the group total. The
            ' difference for each tax rate is added to the last matching row. Example: two lines
            ' of net -0.03 at 19% each give -0.04, summing to -0.08, while the group gives -0.06 +
            ' -0.01 = -0.07. The last row therefore becomes -0.03.
            If Not fullCorrection Then
                Dim targets = rows.AsEnumerable.Where(Function(row) lineByOriginal.ContainsKey(Convert.ToInt32(row("PosNR"), Invariant)) AndAlso Decimal.Compare(Convert.ToDecimal(row("MWST"), Invariant), group.Key) = 0).ToArray
                Dim groupNet = group.Sum(Function(line) line.Net)
                Dim uncheckedGross = groupNet + Decimal.Round(groupNet * group.Key / 100D, 2, MidpointRounding.AwayFromZero)
                Dim diff = uncheckedGross - targets.Sum(Function(row) Convert.ToDecimal(row("Bruttobetrag"), Invariant))
                targets(targets.Length - 1)("Bruttobetrag") = Convert.ToDecimal(targets(targets.Length - 1)("Bruttobetrag"), Invariant) + diff
            End If
        Next
        ' The intro row starts as a clone of the first prepared row, so it shares its header
        ' values such as RENR, ANR, Datum and KontaktID.
        Dim intro = rows.NewRow() : intro.ItemArray = CType(rows.Rows(0).ItemArray.Clone(), Object())
        Dim firstSource = Convert.ToInt32(ordered(0)("PosNR"), Invariant)
        ' The intro needs a free position below the first one. Integer halving, e.g. 10 to 5 or 3
        ' to 1, stays positive and lower only when the first PosNR is above 1.
        If firstSource <= 1 Then Throw New InvalidOperationException("Für eine eigene erste Textzeile fehlt eine freie positive Positionsnummer.")
        intro("PosNR") = firstSource \ 2 : intro("Artikel-Nr") = "0"
        ' This text must match exactly what RequireExistingCorrection expects, or a later run
        ' would not recognise this document.
        intro("Artikeltext") = If(fullCorrection, "Vollständige Korrektur", "Teilkorrektur") & " zu Rechnung " & proposed.OriginalInvoiceNumber & " vom " & proposed.OriginalInvoiceDate.Value.ToString("dd.MM.yyyy", Invariant) & "." : intro("Artikeltext2") = "" : intro("Anzahl") = 1D
        intro("Einzelpreis") = 0D : intro("Nettobetrag") = 0D : intro("Bruttobetrag") = 0D : rows.Rows.Add(intro)
        ' The snapshot passed in is changed here, taking the new document's number and date before
        ' it is checked against the prepared rows.
        proposed.Number = "R" & number.ToString(Invariant) : proposed.IssueDate = documentDate.Date
        RenverelReport5DataSource.Create(proposed, New RenverelInvoiceData With {.InvoiceNumber = number, .Rows = rows})
        Return rows
    End Function
End Class
