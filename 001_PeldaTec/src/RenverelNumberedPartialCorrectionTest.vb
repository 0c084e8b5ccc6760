' Validates and creates one fixed partial correction of a single invoice, a credit of 60 net on
' source position 40000. RenverelNumberedPartialCorrectionTest checks the stored original rows
' against a checked snapshot. It builds the four expected correction rows from them, and it turns
' stored or prepared correction rows into a snapshot only when every column matches that
' expectation. PartialCorrectionRecordCreator.CreateOrGet runs these checks inside one
' serializable transaction: it locks the number counters and original rows, and returns an
' existing correction if it finds one. Otherwise it inserts the prepared rows, advances the
' counters, then re-reads, re-validates and commits, and CreateSnapshot runs both before and after
' the insert.
Imports PeldaTec.RenverelNumberedPartialCorrectionTest
Imports PeldaTec.RenverelInvoiceRules

''' <summary>
''' Holds the single permitted correction case as constants and checks; every method throws
''' InvalidOperationException, rather than returning a flag, when stored data deviates, except
''' MatchesSnapshot.
''' </summary>
Public NotInheritable Class RenverelNumberedPartialCorrectionTest

    ''' <summary>
    ''' The two invoice numbers are compared against the RENR column and InvoiceNumber values, while
    ''' the snapshot checks use the same numbers with an R prefix as text.
    ''' </summary>
    Public Const OriginalNumber As Long = 26090828
    Public Const CorrectionNumber As Long = 26110883
    ''' <summary>
    ''' Used both as the text of the inserted reference row and as the first note expected on the
    ''' finished snapshot, so the two must stay identical.
    ''' </summary>
    Public Const ReferenceText As String =
        "Teilkorrektur zu Rechnung R26090828 vom 01.09.2026."

    ''' <summary>
    ''' Returns False on any deviation and never throws; a null snapshot, a missing original date or
    ''' a null first line short-circuits before anything is dereferenced.
    ''' </summary>
    Public Shared Function MatchesSnapshot(snapshot As InvoiceSnapshot) As Boolean
        ' The issue date may equal the original date but not precede it; exactly one line is
        ' allowed.
        If snapshot Is Nothing OrElse
           snapshot.Number <> "R26110883" OrElse
           snapshot.OriginalInvoiceNumber <> "R26090828" OrElse
           Not snapshot.OriginalInvoiceDate.HasValue OrElse
           snapshot.OriginalInvoiceDate.Value.Date <> New Date(2026, 9, 1) OrElse
           snapshot.IssueDate.Date < snapshot.OriginalInvoiceDate.Value.Date OrElse
           snapshot.Buyer Is Nothing OrElse
           snapshot.Buyer.Id <> "10652" OrElse
           snapshot.Lines.Count <> 1 OrElse
           snapshot.Lines(0) Is Nothing Then
            Return False
        End If
        Dim line = snapshot.Lines(0)
        ' 60 net at a 19 percent rate gives 11.40 tax and 71.40 gross, all negative because the
        ' single line is a credit of quantity 1 at unit price -60.
        Return line.SourcePosition = 40000 AndAlso
               line.Quantity = 1D AndAlso
               line.UnitPrice = -60D AndAlso
               line.UnitCode = "C62" AndAlso
               line.TaxRate = 19D AndAlso
               snapshot.Net = -60D AndAlso
               snapshot.Tax = -11.40D AndAlso
               snapshot.Gross = -71.40D AndAlso
               snapshot.Notes.Count > 0 AndAlso
               snapshot.Notes(0) = ReferenceText AndAlso
               Not String.IsNullOrWhiteSpace(line.Name) AndAlso
               Not String.IsNullOrWhiteSpace(line.Description) AndAlso
               line.Description.Contains("Teilkorrektur zu Originalposition 40000.")
    End Function

    ''' <summary>
    ''' Throws unless the six stored original rows, the checked snapshot and a dry run of the
    ''' partial correction all agree; its result is only whether it completes.
    ''' </summary>
    Friend Shared Sub RequireOriginal(original As RenverelInvoiceData, snapshot As InvoiceSnapshot)
        If original Is Nothing OrElse snapshot Is Nothing OrElse original.Rows Is Nothing OrElse
           original.InvoiceNumber <> OriginalNumber OrElse original.Rows.Rows.Count <> 6 OrElse
           snapshot.Buyer Is Nothing OrElse snapshot.Buyer.Id <> "10652" Then
            Throw New InvalidOperationException("Gepruefte Originaldaten R26090828 erforderlich.")
        End If
        ' Dry run of the same selection used later, so that position 40000 is shown to yield
        ' exactly one line of quantity 1, price -60 and unit C62 before anything is written.
        Dim correction = InvoicePartialCorrectionPreparation.Create(
            snapshot,
            {New PartialCorrectionSelection With {.SourcePosition = 40000, .CreditNetAmount = 60D}},
            "TEST-TEIL-R26090828",
            snapshot.IssueDate)
        If correction.Lines.Single().Quantity <> 1D OrElse
           correction.Lines.Single().UnitPrice <> -60D OrElse
           correction.Lines.Single().UnitCode <> "C62" Then
            Throw New InvalidOperationException("Originalposition 40000 muss Menge1/C62/60 EUR besitzen.")
        End If
        ' The returned data source is discarded; this only has to complete without throwing for
        ' the stored rows.
        RenverelReport5DataSource.Create(snapshot, original)
        ' Stored gross amounts are summed as Decimal and rounded to two places away from zero
        ' before comparison with the snapshot gross.
        If Math.Round(DataTableExtensions.AsEnumerable(original.Rows).Sum(
            Function(row) Convert.ToDecimal(row("Bruttobetrag"), Globalization.CultureInfo.InvariantCulture)),
            2,
            MidpointRounding.AwayFromZero) <> snapshot.Gross Then
            Throw New InvalidOperationException("Gespeicherte Originalbruttosumme wurde geaendert.")
        End If
        ' Every original row must carry the same contact and offer number; a row with either value
        ' different stops the whole check.
        For Each row As DataRow In original.Rows.Rows
            If Convert.ToInt64(row("KontaktID"), Globalization.CultureInfo.InvariantCulture) <> 652 OrElse
               Convert.ToInt64(row("ANR"), Globalization.CultureInfo.InvariantCulture) <> 26000901 Then
                Throw New InvalidOperationException("Abweichende Originalidentitaet.")
            End If
            Dim kind = Classify(row)
            Dim text = Body(row)
            ' Non-empty explanatory rows must appear verbatim among the snapshot notes; empty ones
            ' are skipped.
            If kind = "explanatory_text" AndAlso text <> "" AndAlso
               Not snapshot.Notes.Contains(text) Then
                Throw New InvalidOperationException("Originalerlaeuterung wurde geaendert.")
            End If
            If kind = "priced_line" Then
                Dim position = Convert.ToInt32(row("PosNR"), Globalization.CultureInfo.InvariantCulture)
                ' Single throws if no snapshot line, or more than one, has this position.
                Dim line = snapshot.Lines.Single(Function(item) item.SourcePosition = position)
                If line.Name <> text OrElse line.UnitCode <> UnitForArticle(Convert.ToString(row("Einheit"), Globalization.CultureInfo.InvariantCulture), text) Then
                    Throw New InvalidOperationException("Originalpositionstext oder Einheit wurde geaendert.")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the four correction rows in PosNR order 10000, 20000, 40000, 9999999, which is the
    ''' order CreateSnapshot compares them in after sorting.
    ''' </summary>
    Friend Shared Function PrepareRows(original As RenverelInvoiceData, documentDate As Date, offerNumber As Long) As DataTable
        ' The original offer number is refused so the correction always gets its own, and the
        ' document date may not precede the original's date.
        If offerNumber <= 0 OrElse offerNumber = 26000901 OrElse
           documentDate.Date < New Date(2026, 9, 1) Then
            Throw New InvalidOperationException("Eigene Angebotsnummer und gueltiges Korrekturdatum erforderlich.")
        End If
        ' Each source position must exist exactly once and be of the expected kind, otherwise no
        ' rows are built.
        Dim referenceRows = original.Rows.Select("PosNR=20000")
        Dim priced = original.Rows.Select("PosNR=40000")
        Dim footer = original.Rows.Select("PosNR=9999999")
        If referenceRows.Length <> 1 OrElse priced.Length <> 1 OrElse footer.Length <> 1 OrElse
           Classify(referenceRows(0)) <> "explanatory_text" OrElse
           Classify(priced(0)) <> "priced_line" OrElse
           Classify(footer(0)) <> "footer_note" Then
            Throw New InvalidOperationException("Freigegebene Originalzeilen fehlen.")
        End If

        ' Copies the original schema without the id column, so prepared rows carry no id and the
        ' INSERT lists none.
        Dim rows As New DataTable("PreparedPartialRows")
        For Each column As DataColumn In original.Rows.Columns
            If Not column.ColumnName.Equals("id", StringComparison.OrdinalIgnoreCase) Then _
                rows.Columns.Add(column.ColumnName, column.DataType)
        Next
        ' The first row reuses the explanatory row as a template and becomes a zero-priced text
        ' row holding ReferenceText at position 10000.
        Dim reference = CopyRow(rows, referenceRows(0), documentDate, offerNumber)
        reference("PosNR") = 10000
        reference("Artikel-Nr") = "0"
        reference("Artikeltext") = ReferenceText
        reference("Artikeltext2") = ""
        reference("Anzahl") = 1D
        reference("Einzelpreis") = 0D
        reference("Nettobetrag") = 0D
        reference("Bruttobetrag") = 0D
        rows.Rows.Add(reference)
        ' The explanatory row itself is copied unchanged apart from the fields CopyRow overrides.
        rows.Rows.Add(CopyRow(rows, referenceRows(0), documentDate, offerNumber))
        ' Price, net and gross are negated while the quantity is kept, so a price of 60 becomes
        ' -60 on a quantity of 1.
        Dim credit = CopyRow(rows, priced(0), documentDate, offerNumber)
        For Each column In {"Einzelpreis", "Nettobetrag", "Bruttobetrag"}
            credit(column) = -Convert.ToDouble(priced(0)(column), Globalization.CultureInfo.InvariantCulture)
        Next
        rows.Rows.Add(credit)
        rows.Rows.Add(CopyRow(rows, footer(0), documentDate, offerNumber))
        Return rows
    End Function

    ''' <summary>
    ''' Copies every column the target table has from the source row, then stamps it with the
    ''' correction number, the given offer number and date, and resets the payment fields.
    ''' </summary>
    Private Shared Function CopyRow(
        table As DataTable, source As DataRow, documentDate As Date, offerNumber As Long) As DataRow

        Dim row = table.NewRow()
        For Each column As DataColumn In table.Columns
            row(column.ColumnName) = source(column.ColumnName)
        Next
        row("RENR") = CorrectionNumber
        row("ANR") = offerNumber
        row("Datum") = documentDate.Date
        row("MGLNr_alt") = 0D
        row("Bezahlt") = False
        row("Bezahlt_am") = DBNull.Value
        Return row
    End Function

    ''' <summary>
    ''' Turns stored or prepared correction rows into a numbered snapshot only if they equal, column
    ''' by column, what PrepareRows builds from the checked original.
    ''' </summary>
    Public Shared Function CreateSnapshot(
        correction As RenverelInvoiceData, original As RenverelInvoiceData, originalSnapshot As InvoiceSnapshot) As InvoiceSnapshot

        RequireOriginal(original, originalSnapshot)
        If correction Is Nothing OrElse correction.InvoiceNumber <> CorrectionNumber OrElse
           correction.Rows Is Nothing OrElse correction.Rows.Rows.Count <> 4 Then
            Throw New InvalidOperationException("Nur die vier Teilkorrekturzeilen fuer R26110883 sind erlaubt.")
        End If
        ' An empty filter with a PosNR sort puts the four rows in the same order PrepareRows
        ' produces them.
        Dim sourceRows = correction.Rows.Select("", "PosNR ASC")
        ' Date and offer number are taken from the first sorted row and fed back into PrepareRows,
        ' so every other row must carry the same values to pass.
        Dim creationDate = Convert.ToDateTime(sourceRows(0)("Datum"), Globalization.CultureInfo.InvariantCulture).Date
        Dim offerNumber = Convert.ToInt64(sourceRows(0)("ANR"), Globalization.CultureInfo.InvariantCulture)
        Dim prepared = PrepareRows(original, creationDate, offerNumber)
        For index = 0 To sourceRows.Length - 1
            For Each column As DataColumn In prepared.Columns
                ' Values are compared as boxed objects with Object.Equals, so type as well as
                ' value has to match in each column.
                If Not Equals(sourceRows(index)(column.ColumnName), prepared.Rows(index)(column.ColumnName)) Then
                    Throw New InvalidOperationException(
                        "Teilkorrektur weicht von der freigegebenen Originalzuordnung ab: " & column.ColumnName)
                End If
            Next
        Next
        ' The snapshot comes from the original snapshot and the fixed selection, not from the row
        ' values; the rows are only checked against it.
        Dim snapshot = InvoicePartialCorrectionPreparation.Create(
            originalSnapshot,
            {New PartialCorrectionSelection With {.SourcePosition = 40000, .CreditNetAmount = 60D}},
            "TEST-TEIL-R26090828",
            creationDate)
        ' The preparation is given a fixed label, and the real invoice number is set afterwards.
        snapshot.Number = "R26110883"
        ' The fixed totals and the rounded gross sum of the correction rows must both agree; 4
        ' rows summing to -71.40 is the only accepted case.
        If snapshot.Net <> -60D OrElse snapshot.Tax <> -11.40D OrElse snapshot.Gross <> -71.40D OrElse
           Math.Round(DataTableExtensions.AsEnumerable(correction.Rows).Sum(
                Function(row) Convert.ToDecimal(row("Bruttobetrag"), Globalization.CultureInfo.InvariantCulture)),
                2,
                MidpointRounding.AwayFromZero) <> snapshot.Gross Then
            Throw New InvalidOperationException("Abweichende Teilkorrektursummen.")
        End If
        ' As in RequireOriginal, only successful completion matters here.
        RenverelReport5DataSource.Create(snapshot, correction)
        Return snapshot
    End Function

End Class

''' <summary>
''' Creates the correction rows in the database or returns the already existing correction, writing
''' XML audit files for each new creation.
''' </summary>
Public NotInheritable Class PartialCorrectionRecordCreator
    ''' <summary>
    ''' Returns Created False when the correction already exists and validates; any other deviation
    ''' throws and rolls back.
    ''' </summary>
    Public Function CreateOrGet(
        connection As Data.Common.DbConnection,
        originalSnapshot As InvoiceSnapshot,
        documentDate As Date,
        auditRoot As String) As CorrectionRecordCreationResult

        If originalSnapshot Is Nothing Then Throw New ArgumentNullException(NameOf(originalSnapshot))
        ' Works on a deep copy so the caller's snapshot object is not the one passed to the
        ' preparation; the dry run fails before any directory or database access.
        Dim preflight = originalSnapshot.DeepCopy()
        InvoicePartialCorrectionPreparation.Create(
            preflight,
            {New PartialCorrectionSelection With {.SourcePosition = 40000, .CreditNetAmount = 60D}},
            "TEST-TEIL-R26090828",
            documentDate)

        ' The audit root must end in a fixed folder chain, compared case-insensitively, after a
        ' trailing separator is trimmed.
        Dim runRoot = System.IO.Path.GetFullPath(auditRoot).TrimEnd(System.IO.Path.DirectorySeparatorChar)
        If Not runRoot.EndsWith(
            System.IO.Path.DirectorySeparatorChar &
            System.IO.Path.Combine("Arbeit", "Teilkorrekturen", "R26090828", "Datensatzanlage"),
            StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Fester Teilkorrektur-Testordner erforderlich.")
        End If
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
            Throw New InvalidOperationException("Eigene geoeffnete Testverbindung erforderlich.")
        End If

        ' Host, database and port parsed from the connection string must be allowed before any
        ' query runs.
        Dim builder As New Devart.Data.MySql.MySqlConnectionStringBuilder(connection.ConnectionString)
        Report5OutputEnvironment.RequireAllowed(builder.Host, builder.Database, builder.Port, True)
        ' Confirms the server's current database still equals the one the connection reports.
        Using target = CorrectionRecordCreator.Read(
            connection, Nothing, "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
            If target.Rows.Count <> 1 OrElse Not String.Equals(
                Convert.ToString(target.Rows(0)("db")), connection.Database, StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Die aktive Datenbank wurde gewechselt.")
            End If
        End Using
        ' Column 1 of SHOW CREATE TABLE is the CREATE statement; both tables must use InnoDB so
        ' the inserts and the counter update can be rolled back together.
        For Each table In {"Rechnungen", "Verwaltung"}
            Using definition = CorrectionRecordCreator.Read(connection, Nothing, "SHOW CREATE TABLE `" & table & "`")
                If definition.Rows.Count <> 1 OrElse
                   Convert.ToString(definition.Rows(0)(1), Globalization.CultureInfo.InvariantCulture) _
                       .IndexOf("ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then
                    Throw New InvalidOperationException("Transaktionale Tabellen erforderlich.")
                End If
            End Using
        Next

        ' Serializable isolation plus FOR UPDATE on the counters row keeps two concurrent runs
        ' from taking the same numbers.
        Using transaction = connection.BeginTransaction(IsolationLevel.Serializable)
            Dim committed = False
            Try
                Dim counters = CorrectionRecordCreator.Read(
                    connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
                If counters.Rows.Count <> 1 Then Throw New InvalidOperationException("Nummernverwaltung fehlt.")
                ' Original rows are locked and read in position order, then checked against the
                ' preflight snapshot.
                Dim originalRows = CorrectionRecordCreator.Read(
                    connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE",
                    OriginalNumber)
                Dim original As New RenverelInvoiceData With {.InvoiceNumber = OriginalNumber, .Rows = originalRows}
                RequireOriginal(original, preflight)
                ' Serialized before any write so it can be compared with a fresh read just before
                ' commit.
                Dim originalBefore = CorrectionRecordCreator.Serialize(originalRows)
                ' Finds other invoices whose texts mention the original as R followed by its
                ' number; one hit is treated as an earlier correction, more than one stops the
                ' run.
                Dim related = CorrectionRecordCreator.Read(
                        connection,
                        transaction,
                        "SELECT DISTINCT RENR FROM Rechnungen WHERE RENR<>@p0 AND " &
                        "(Artikeltext LIKE @p1 OR Artikeltext2 LIKE @p1) FOR UPDATE",
                        OriginalNumber,
                        "%R" & OriginalNumber.ToString("0") & "%")
                If related.Rows.Count > 1 Then
                    Throw New InvalidOperationException(
                        "Mehrere Bezuege zum Original; vor weiterer Erstattung pruefen.")
                End If
                ' An existing correction must be exactly the expected number and pass
                ' CreateSnapshot; the early return leaves committed False, so the Finally block
                ' rolls back and only releases the locks.
                If related.Rows.Count = 1 Then
                    Dim existingNumber = Convert.ToInt64(related.Rows(0)("RENR"), Globalization.CultureInfo.InvariantCulture)
                    If existingNumber <> CorrectionNumber Then
                        Throw New InvalidOperationException("Vorhandene Korrektur oder sonstigen Originalbezug zuerst pruefen.")
                    End If
                    Dim existing = CorrectionRecordCreator.Read(
                        connection,
                        transaction,
                        "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE",
                        existingNumber)
                    RenverelNumberedPartialCorrectionTest.CreateSnapshot(
                        New RenverelInvoiceData With {.InvoiceNumber = existingNumber, .Rows = existing},
                        original,
                        preflight)
                    Return New CorrectionRecordCreationResult With {
                        .InvoiceNumber = existingNumber,
                        .OfferNumber = Convert.ToInt64(existing.Rows(0)("ANR"), Globalization.CultureInfo.InvariantCulture),
                        .Created = False,
                        .RowCount = existing.Rows.Count}
                End If

                ' Both counters are advanced by one; the database is only updated with these
                ' values later, after the inserts.
                Dim newInvoice = Convert.ToInt64(counters.Rows(0)("RNR"), Globalization.CultureInfo.InvariantCulture) + 1
                Dim offerNumber = Convert.ToInt64(counters.Rows(0)("ANR"), Globalization.CultureInfo.InvariantCulture) + 1
                ' The invoice number is the four yyMM digits of the document date followed by the
                ' last four digits of the counter, so a counter ending in 0883 contributes 0883.
                Dim expectedInvoice = Long.Parse(
                    documentDate.ToString("yyMM", Globalization.CultureInfo.InvariantCulture) &
                    (newInvoice Mod 10000).ToString("0000", Globalization.CultureInfo.InvariantCulture),
                    Globalization.CultureInfo.InvariantCulture)
                ' The offer number is the two-digit year, a literal 00, then the counter's last
                ' four digits.
                Dim expectedOffer = Long.Parse(
                    documentDate.ToString("yy", Globalization.CultureInfo.InvariantCulture) & "00" &
                    (offerNumber Mod 10000).ToString("0000", Globalization.CultureInfo.InvariantCulture),
                    Globalization.CultureInfo.InvariantCulture)
                ' The date and counter must produce exactly CorrectionNumber, and no stored row
                ' may use the new invoice or offer number yet.
                If expectedInvoice <> CorrectionNumber OrElse
                   CorrectionRecordCreator.Scalar(
                       connection,
                       transaction,
                       "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 OR ANR=@p1",
                       expectedInvoice,
                       expectedOffer) <> 0 Then
                    Throw New InvalidOperationException("Nummernstand passt nicht zum freigegebenen Teilkorrekturfall.")
                End If
                Dim prepared = RenverelNumberedPartialCorrectionTest.PrepareRows(original, documentDate, expectedOffer)
                ' Validates the prepared rows in memory before anything is written.
                RenverelNumberedPartialCorrectionTest.CreateSnapshot(
                    New RenverelInvoiceData With {.InvoiceNumber = expectedInvoice, .Rows = prepared},
                    original,
                    preflight)
                ' Each run gets its own GUID-named folder, so audit files of earlier runs are
                ' never overwritten.
                Dim runDirectory = System.IO.Path.Combine(runRoot, "Anlage-" & Guid.NewGuid().ToString("N"))
                System.IO.Directory.CreateDirectory(runDirectory)
                originalRows.WriteXml(System.IO.Path.Combine(runDirectory, "original-before.xml"), XmlWriteMode.WriteSchema)
                counters.WriteXml(System.IO.Path.Combine(runDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
                prepared.WriteXml(System.IO.Path.Combine(runDirectory, "prepared-partial.xml"), XmlWriteMode.WriteSchema)
                ' Column list and @p0, @p1 placeholders follow the table's column order, which is
                ' also the order of row.ItemArray.
                Dim columns = String.Join(",", prepared.Columns.Cast(Of DataColumn)() _
                    .Select(Function(column) "`" & column.ColumnName & "`"))
                Dim parameters = String.Join(",", Enumerable.Range(0, prepared.Columns.Count) _
                    .Select(Function(index) "@p" & index.ToString(Globalization.CultureInfo.InvariantCulture)))
                For Each row As DataRow In prepared.Rows
                    CorrectionRecordCreator.ExecuteOne(
                        connection,
                        transaction,
                        "INSERT INTO Rechnungen (" & columns & ") VALUES (" & parameters & ")",
                        row.ItemArray)
                Next
                ' The WHERE clause repeats the old counter values, so the update only matches if
                ' the counters still hold what was read.
                CorrectionRecordCreator.ExecuteOne(
                    connection,
                    transaction,
                    "UPDATE Verwaltung SET RNR=@p0,ANR=@p1 WHERE ID=1 AND RNR=@p2 AND ANR=@p3",
                    newInvoice,
                    offerNumber,
                    counters.Rows(0)("RNR"),
                    counters.Rows(0)("ANR"))

                ' Re-reads what the database actually stored and validates it again, so value
                ' conversions made on insert are also checked.
                Dim created = CorrectionRecordCreator.Read(
                    connection,
                    transaction,
                    "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id",
                    expectedInvoice)
                RenverelNumberedPartialCorrectionTest.CreateSnapshot(
                    New RenverelInvoiceData With {.InvoiceNumber = expectedInvoice, .Rows = created},
                    original,
                    preflight)
                ' The original rows must serialize identically to their state before the writes.
                If CorrectionRecordCreator.Serialize(CorrectionRecordCreator.Read(
                        connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id", OriginalNumber)) _
                        <> originalBefore Then
                    Throw New InvalidOperationException("Originalrechnung wurde veraendert.")
                End If
                created.WriteXml(System.IO.Path.Combine(runDirectory, "created-partial.xml"), XmlWriteMode.WriteSchema)
                ' Commit happens only after the created rows have been written to the audit
                ' folder.
                transaction.Commit()
                committed = True
                Return New CorrectionRecordCreationResult With {
                    .InvoiceNumber = expectedInvoice,
                    .OfferNumber = expectedOffer,
                    .Created = True,
                    .RowCount = created.Rows.Count}
            Finally
                ' Any throw or early return before commit rolls back; an InvalidOperationException
                ' from Rollback is swallowed, so the original exception is not replaced.
                If Not committed Then
                    Try
                        transaction.Rollback()
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Try
        End Using
    End Function
End Class
