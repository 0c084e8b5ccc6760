' Assigns an invoice number to a confirmed standing-invoice offer inside a serializable MySQL
' transaction, or returns the number it already has. CreateOrGet checks the draft with
' PrepareDraft, creates a run folder with CreateWorkDirectory, then calls AssignInTransaction and
' commits only if it returns. AssignInTransaction confirms the server and the InnoDB tables and
' repeats the draft check. It locks the counter and offer rows, compares them with the captured
' data and dumps the before state as XML into the run folder. It then either returns the existing
' number or derives the next one from the counter, writes it to every row, advances the counter
' and re-reads everything to confirm. The XML files stay on disk whether or not the transaction
' commits.
Imports System.Globalization
Imports System.IO
Imports Devart.Data.MySql

''' <summary>
''' Vergibt einem bestätigten Dauerrechnungsangebot die Rechnungsnummer.
''' </summary>
Public NotInheritable Class StandingInvoiceNumberAssignment
    ''' <summary>
    ''' Vergibt nach Bestätigung die Dauerrechnungsnummer in einer serialisierbaren Transaktion oder liefert die vorhandene.
    ''' </summary>
    Public Function CreateOrGet(connection As MySqlConnection, captured As RenverelInvoiceData, context As StoredDocumentContext, defaults As RenverelInvoiceMappingOptions, documentDate As Date, auditRoot As String, confirmed As Boolean) As StandingNumberAssignmentResult
        ' An unconfirmed call returns Nothing without touching the database or the file system, so
        ' callers must handle Nothing.
        If Not confirmed Then Return Nothing
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("Geöffnete aktuelle Datenbankverbindung erforderlich.")
        ' The snapshot is discarded here; the call only rejects bad input before any folder or
        ' transaction exists, and the check is repeated inside the transaction.
        PrepareDraft(captured, context, defaults, documentDate)
        Dim workDirectory = CreateWorkDirectory(auditRoot, context.OfferNumber)
        ' If AssignInTransaction throws, Commit is skipped and the transaction is disposed
        ' uncommitted.
        Using transaction = connection.BeginTransaction(IsolationLevel.Serializable)
            Dim result = AssignInTransaction(connection, transaction, captured, context, defaults, documentDate, workDirectory)
            transaction.Commit()
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Prüft das unnummerierte Dauerrechnungsangebot und erzeugt das Prüfbild mit dem heutigen Rechnungsdatum.
    ''' </summary>
    Friend Shared Function PrepareDraft(captured As RenverelInvoiceData, context As StoredDocumentContext, defaults As RenverelInvoiceMappingOptions, documentDate As Date) As InvoiceSnapshot
        ' The date comparison ignores the time of day, so a documentDate from yesterday at 23:59
        ' throws, while today at any hour passes.
        If captured Is Nothing OrElse context Is Nothing OrElse context.IsNumbered OrElse context.Kind <> StoredDocumentKind.Standing OrElse context.StandingTerms Is Nothing OrElse captured.InvoiceNumber <> 0 OrElse captured.Rows Is Nothing OrElse captured.Rows.Rows.Count = 0 OrElse captured.Buyers Is Nothing OrElse captured.AdditionalAddresses Is Nothing OrElse documentDate.Date <> Date.Today Then
            Throw New InvalidOperationException("Unnummeriertes Dauerrechnungsangebot und heutiges Rechnungsdatum erforderlich.")
        End If
        DocumentKindStorage.RequireKey(context.ContactId, context.OfferNumber)
        context.StandingTerms.RequireMatchingCalculatedDueDate()
        ' The copies keep the Datum rewrite below off the captured rows, which are later compared
        ' with the database rows.
        Dim draft As New RenverelInvoiceData With {.InvoiceNumber = 0, .Rows = captured.Rows.Copy, .Buyers = captured.Buyers.Copy, .AdditionalAddresses = captured.AdditionalAddresses.Copy}
        For Each row As DataRow In draft.Rows.Rows
            ' Every row gets the invoice date without its time part, so the snapshot shows the
            ' date that will be stored.
            row("Datum") = documentDate.Date
        Next
        ' False builds the snapshot as unnumbered.
        Return StandingInvoiceXmlTest.CreateSnapshot(draft, defaults, context, context.StandingTerms, False)
    End Function

    ''' <summary>
    ''' Bereitet den eindeutigen Nummern-Arbeitsordner zum Dauerrechnungsangebot vor.
    ''' </summary>
    Friend Shared Function CreateWorkDirectory(auditRoot As String, offerNumber As Decimal) As String
        DocumentKindStorage.RequireKey(1, offerNumber)
        ' The raw argument must be absolute, because GetFullPath would root a relative path
        ' against the current directory.
        If String.IsNullOrWhiteSpace(auditRoot) OrElse Not Path.IsPathRooted(auditRoot) Then Throw New InvalidOperationException("Absoluter Dauerrechnungs-Arbeitsordner erforderlich.")
        Dim parent = Path.GetFullPath(auditRoot).TrimEnd(Path.DirectorySeparatorChar)
        ' For offer 1234 the parent must end in Arbeit\Dauerrechnungen\A1234\Nummernvergabe,
        ' compared case-insensitively after the trailing separator is trimmed.
        Dim expected = Path.Combine("Arbeit", "Dauerrechnungen", "A" & offerNumber.ToString(CultureInfo.InvariantCulture), "Nummernvergabe")
        If Not parent.EndsWith(Path.DirectorySeparatorChar & expected, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Eigener Nummern-Arbeitsordner zum gewählten Dauerrechnungsangebot erforderlich.")
        ' A new RUN-<guid> folder per call keeps audit files of separate attempts apart.
        Dim result = Path.Combine(parent, "RUN-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(result)
        Return result
    End Function

    ''' <summary>
    ''' Vergibt die Dauerrechnungsnummer innerhalb der übergebenen serialisierbaren Transaktion.
    ''' </summary>
    Friend Function AssignInTransaction(connection As MySqlConnection, transaction As MySqlTransaction, captured As RenverelInvoiceData, context As StoredDocumentContext, defaults As RenverelInvoiceMappingOptions, documentDate As Date, workDirectory As String) As StandingNumberAssignmentResult
        ' The transaction must belong to this very connection object and be Serializable; one from
        ' another connection or with a lower isolation level is rejected.
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open OrElse transaction Is Nothing OrElse Not ReferenceEquals(transaction.Connection, connection) OrElse transaction.IsolationLevel <> IsolationLevel.Serializable Then Throw New InvalidOperationException("Eigene serialisierbare Transaktion erforderlich.")
        Dim builder As New MySqlConnectionStringBuilder(connection.ConnectionString)
        ' The host, database and port from the connection string go to
        ' Report5OutputEnvironment.RequireAllowed before any query runs.
        Report5OutputEnvironment.RequireAllowed(builder.Host, connection.Database, builder.Port, True)
        Using active = CorrectionRecordCreator.Read(connection, transaction, "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
            ' The server-reported database must equal the connection's database,
            ' case-insensitively, and its port must equal the configured port.
            If active.Rows.Count <> 1 OrElse Convert.ToInt32(active.Rows(0)("port")) <> builder.Port OrElse Not String.Equals(Convert.ToString(active.Rows(0)("db")), connection.Database, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Die aktive Datenbank stimmt nicht mit der Anmeldung überein. Keine Nummer vergeben.")
        End Using
        ' Each of the five tables must show ENGINE=InnoDB in the CREATE statement that SHOW CREATE
        ' TABLE returns in column 1.
        For Each table In New String() {"Rechnungen", "Verwaltung", "renverel_belegart", "renverel_dauerrechnung", "renverel_anzahlungszuordnung"}
            Using definition = CorrectionRecordCreator.Read(connection, transaction, "SHOW CREATE TABLE `" & table & "`")
                If definition.Rows.Count <> 1 OrElse Convert.ToString(definition.Rows(0)(1)).IndexOf("ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then Throw New InvalidOperationException("Transaktionale Belegtabellen erforderlich.")
            End Using
        Next

        ' The draft is checked again inside the transaction, so the date must still be today.
        Dim draft = PrepareDraft(captured, context, defaults, documentDate)
        Dim runDirectory = Path.GetFullPath(workDirectory)
        Dim directoryName = Path.GetFileName(runDirectory)
        Dim runToken As Guid
        ' The folder must exist, be named RUN- plus a GUID in N format and sit directly in the
        ' Nummernvergabe folder of this context's offer, so a folder prepared for another offer is
        ' rejected.
        If Not Directory.Exists(runDirectory) OrElse Not directoryName.StartsWith("RUN-", StringComparison.Ordinal) OrElse
           Not Guid.TryParseExact(directoryName.Substring(4), "N", runToken) OrElse
           Not Path.GetDirectoryName(runDirectory).EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Dauerrechnungen", "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture), "Nummernvergabe"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Ungültiger Dauerrechnungs-Arbeitsordner.")
        Dim offer = context.OfferNumber
        Dim contact = context.ContactId
        ' FOR UPDATE locks the counter row until the transaction ends, so concurrent assignments
        ' wait on it.
        Dim counters = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
        If counters.Rows.Count <> 1 OrElse counters.Rows(0).IsNull("RNR") Then Throw New InvalidOperationException("Nummernverwaltung fehlt.")
        ' All offer rows are locked; ordering by PosNR and id gives a stable sequence for the row
        ' comparisons.
        Dim rows = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id FOR UPDATE", offer)
        ' The row count must match the captured rows and every row must belong to the context's
        ' contact.
        If rows.Rows.Count <> captured.Rows.Rows.Count OrElse rows.AsEnumerable().Any(Function(row) Convert.ToInt32(row("KontaktID")) <> contact) Then Throw New InvalidOperationException("Angebotsdaten oder Empfaenger wurden geaendert.")
        ' NULL RENR counts as 0, so unnumbered rows collapse into the single value 0.
        Dim numbers = rows.AsEnumerable().Select(Function(row) If(row.IsNull("RENR"), 0D, Convert.ToDecimal(row("RENR")))).Distinct().ToArray()
        ' Rows holding both 0 and 25030042 give two values and throw; the single value must also
        ' be a non-negative whole number that fits a Long.
        If numbers.Length <> 1 OrElse numbers(0) < 0 OrElse numbers(0) <> Decimal.Truncate(numbers(0)) OrElse numbers(0) > Long.MaxValue Then Throw New InvalidOperationException("Uneindeutige Rechnungsnummern im Angebot.")
        AdvanceInvoiceNumberAssignment.RequireSameRows(captured.Rows, rows, numbers(0) > 0)
        Dim kindTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1 FOR UPDATE", contact, offer)
        ' The stored document kind must be the text "DAUERRECHNUNG".
        If kindTable.Rows.Count <> 1 OrElse Convert.ToString(kindTable.Rows(0)("Belegart")) <> "DAUERRECHNUNG" Then Throw New InvalidOperationException("Gespeicherte Belegart Dauerrechnung erforderlich.")
        Dim storedTerms = StandingInvoiceTermsStorage.Read(connection, contact, offer, transaction)
        ' Terms changed since the context was loaded force the user to reopen the offer.
        If storedTerms Is Nothing OrElse Not StandingInvoiceTermsStorage.Same(storedTerms, context.StandingTerms) Then Throw New InvalidOperationException("Dauerrechnungsdaten wurden inzwischen geaendert. Bitte erneut oeffnen.")
        storedTerms.RequireMatchingCalculatedDueDate()
        ' The offer must not appear as SchlussANR for this contact in
        ' renverel_anzahlungszuordnung.
        If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM renverel_anzahlungszuordnung WHERE KontaktID=@p0 AND SchlussANR=@p1", contact, offer) <> 0 Then Throw New InvalidOperationException("Eine Dauerrechnung darf keine Schlussrechnungszuordnung besitzen.")
        ' The terms rows are read without locking and compared with a re-read after the updates.
        Dim termsTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_dauerrechnung WHERE KontaktID=@p0 AND ANR=@p1", contact, offer)
        ' The before state, with schema, is written before any update and stays on disk even if
        ' the transaction is later rolled back.
        rows.TableName = "OfferBefore"
        rows.WriteXml(Path.Combine(runDirectory, "offer-before.xml"), XmlWriteMode.WriteSchema)
        counters.TableName = "CountersBefore"
        counters.WriteXml(Path.Combine(runDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
        kindTable.TableName = "KindBefore"
        kindTable.WriteXml(Path.Combine(runDirectory, "kind-before.xml"), XmlWriteMode.WriteSchema)
        termsTable.TableName = "TermsBefore"
        termsTable.WriteXml(Path.Combine(runDirectory, "terms-before.xml"), XmlWriteMode.WriteSchema)

        ' An already numbered offer returns its number with Created False and changes no row and
        ' no counter, provided no other offer uses that number.
        If numbers(0) > 0 Then
            Dim existingNumber = CLng(numbers(0))
            If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 AND ANR<>@p1", existingNumber, offer) <> 0 Then Throw New InvalidOperationException("Vorhandene Rechnungsnummer ist nicht eindeutig.")
            Return New StandingNumberAssignmentResult With {.InvoiceNumber = existingNumber, .Created = False, .RowCount = rows.Rows.Count}
        End If

        Dim currentNumber = Convert.ToInt64(counters.Rows(0)("RNR"))
        ' Rejecting Long.MaxValue keeps the increment below from overflowing.
        If currentNumber < 0 OrElse currentNumber = Long.MaxValue Then Throw New InvalidOperationException("Ungueltiger Rechnungszaehler.")
        Dim nextNumber = currentNumber + 1
        ' The number is the four yyMM digits of documentDate followed by the last four digits of
        ' the next counter: yyMM 2503 and counter 41 give 42, so 25030042; counter 12345 gives
        ' 12346, so 25032346.
        Dim invoiceNumber = Long.Parse(documentDate.ToString("yyMM", CultureInfo.InvariantCulture) & (nextNumber Mod 10000).ToString("0000", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
        ' A taken number aborts instead of trying the next one, so the counter is not advanced
        ' past an unused number.
        If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0", invoiceNumber) <> 0 Then Throw New InvalidOperationException("Die naechste Rechnungsnummer ist bereits belegt. Keine Nummer uebersprungen.")
        For Each row As DataRow In rows.Rows
            ' Each row is matched by id, offer and contact and updated only while RENR is NULL or
            ' 0, so a row numbered in the meantime is left alone.
            CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Rechnungen SET RENR=@p0,Datum=@p1 WHERE id=@p2 AND ANR=@p3 AND KontaktID=@p4 AND COALESCE(RENR,0)=0", invoiceNumber, documentDate.Date, row("id"), offer, contact)
        Next
        ' The update also requires RNR to still hold the value read under the lock.
        CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Verwaltung SET RNR=@p0 WHERE ID=1 AND RNR=@p1", nextNumber, currentNumber)

        Dim assigned = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id", offer)
        AdvanceInvoiceNumberAssignment.RequireSameRows(rows, assigned, True)
        ' After the updates every row must carry the new number and the invoice date.
        If assigned.AsEnumerable().Any(Function(row) Convert.ToInt64(row("RENR")) <> invoiceNumber OrElse Convert.ToDateTime(row("Datum")).Date <> documentDate.Date) Then Throw New InvalidOperationException("Nummern-/Datumszuordnung fehlgeschlagen.")
        Dim counterAfter = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1")
        Dim kindAfter = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1", contact, offer)
        Dim termsAfter = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_dauerrechnung WHERE KontaktID=@p0 AND ANR=@p1", contact, offer)
        ' The counter must hold exactly nextNumber and its ANR must be unchanged; the kind and
        ' terms rows must serialize exactly as before the updates.
        If Convert.ToInt64(counterAfter.Rows(0)("RNR")) <> nextNumber OrElse Not Object.Equals(counters.Rows(0)("ANR"), counterAfter.Rows(0)("ANR")) OrElse CorrectionRecordCreator.Serialize(kindTable) <> CorrectionRecordCreator.Serialize(kindAfter) OrElse CorrectionRecordCreator.Serialize(termsTable) <> CorrectionRecordCreator.Serialize(termsAfter) Then Throw New InvalidOperationException("Zaehler, Belegart oder Zahlungsdaten weichen ab.")
        assigned.TableName = "AssignedInsideTransaction"
        ' The in-transaction state is written before the caller commits, so this file exists even
        ' if the commit later fails.
        assigned.WriteXml(Path.Combine(runDirectory, "assignment-in-transaction.xml"), XmlWriteMode.WriteSchema)
        Return New StandingNumberAssignmentResult With {.InvoiceNumber = invoiceNumber, .Created = True, .RowCount = assigned.Rows.Count}
    End Function
End Class
