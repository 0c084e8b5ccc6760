' Assigns an invoice number to an unnumbered advance-payment offer, or returns the number it
' already has, inside one serializable MySQL transaction. CreateOrGet creates a fresh run folder,
' opens the transaction and commits only if AssignInTransaction returns. AssignInTransaction
' checks the connection and table engines, validates the offer through PrepareDraft and locks the
' counter, offer and document-kind rows with FOR UPDATE. It then writes XML snapshots of those
' rows, advances the counter, stamps every offer row and re-reads everything to verify it.
' RequireSameRows is the row comparison used both before and after the update.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Imports Devart.Data.MySql

Public NotInheritable Class AdvanceInvoiceNumberAssignment
	Public Function CreateOrGet(connection As MySqlConnection, captured As RenverelInvoiceData,
			defaults As RenverelInvoiceMappingOptions, documentDate As DateTime, auditRoot As String) As AdvanceNumberAssignmentResult
		' An open connection is required because the transaction is started on it directly.
		If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("Geoeffnete Testverbindung erforderlich.")
		' The run folder is created before the transaction, so a bad audit path throws without
		' touching the database.
		Dim workDirectory = CreateWorkDirectory(auditRoot)
		' If AssignInTransaction throws, Commit is skipped and disposing the uncommitted
		' transaction rolls back every update and the counter change.
		Using transaction = connection.BeginTransaction(IsolationLevel.Serializable)
			Dim result = AssignInTransaction(connection, transaction, captured, defaults, documentDate, workDirectory)
			transaction.Commit()
			Return result
		End Using
	End Function

	''' <summary>
	''' Accepts only a root shaped like ...\Arbeit\Anzahlungen\A&lt;n&gt;\Nummernvergabe, after
	''' trimming one trailing separator. For example A123 passes, while A0123 or A0 fail the regex.
	''' It returns a new RUN-&lt;32 hex digits&gt; subfolder, so every call gets its own folder.
	''' </summary>
	Friend Shared Function CreateWorkDirectory(auditRoot As String) As String
		Dim root = Path.GetFullPath(auditRoot).TrimEnd(Path.DirectorySeparatorChar)
		Dim parent = Path.GetDirectoryName(root)
		If Path.GetFileName(root) <> "Nummernvergabe" OrElse
				parent Is Nothing OrElse Not Regex.IsMatch(Path.GetFileName(parent), "^A[1-9][0-9]*$") OrElse
				Not Path.GetDirectoryName(parent).EndsWith(CStr(Path.DirectorySeparatorChar) & Path.Combine("Arbeit", "Anzahlungen"), StringComparison.OrdinalIgnoreCase) Then
			Throw New InvalidOperationException("Eigener Anzahlungs-Testordner für Nummernvergabe erforderlich.")
		End If
		Dim result = Path.Combine(root, "RUN-" & Guid.NewGuid().ToString("N"))
		Directory.CreateDirectory(result)
		Return result
	End Function

	''' <summary>
	''' Requires an unnumbered offer (InvoiceNumber 0) with rows, buyers and additional addresses,
	''' and a document date that is today. It returns a snapshot of the offer as it will look once
	''' numbered.
	''' </summary>
	Friend Shared Function PrepareDraft(captured As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, documentDate As DateTime) As InvoiceSnapshot
		If captured Is Nothing OrElse captured.InvoiceNumber <> 0 OrElse captured.Rows Is Nothing OrElse
				captured.Rows.Rows.Count = 0 OrElse captured.Buyers Is Nothing OrElse captured.AdditionalAddresses Is Nothing OrElse
				documentDate.Date <> Date.Today Then Throw New InvalidOperationException("Unnummeriertes Anzahlungsangebot und heutiges Rechnungsdatum erforderlich.")
		' The first row fixes the offer number and contact that every other row must match.
		Dim offerNumber = Convert.ToDecimal(captured.Rows.Rows(0)("ANR"))
		Dim contactId = Convert.ToInt32(captured.Rows.Rows(0)("KontaktID"))
		DocumentKindStorage.RequireKey(contactId, offerNumber)
		' Rejects an offer number above Long.MaxValue, rows from another offer or contact, and any
		' row whose RENR is neither null nor 0.
		If offerNumber > 9223372036854775807D OrElse captured.Rows.AsEnumerable().Any(Function(row) Convert.ToDecimal(row("ANR")) <> offerNumber OrElse Convert.ToInt32(row("KontaktID")) <> contactId OrElse Not row.IsNull("RENR") AndAlso Convert.ToDecimal(row("RENR")) <> 0D) Then Throw New InvalidOperationException("Angebotszeilen sind nicht eindeutig oder bereits nummeriert.")
		' Works on copies so the captured tables stay unchanged while every row gets RENR 1 and
		' the document date.
		Dim draft = New RenverelInvoiceData() With {.InvoiceNumber = 1L, .Rows = captured.Rows.Copy(), .Buyers = captured.Buyers.Copy(), .AdditionalAddresses = captured.AdditionalAddresses.Copy()}
		For Each row As DataRow In draft.Rows.Rows
			row("RENR") = 1L
			row("Datum") = documentDate.Date
		Next
		Return NumberedAdvancePdfTest.CreateGeneralSnapshot(draft, defaults, New StoredDocumentContext(contactId, offerNumber, True, StoredDocumentKind.Advance))
	End Function

	Friend Function AssignInTransaction(connection As MySqlConnection, transaction As MySqlTransaction, captured As RenverelInvoiceData,
			defaults As RenverelInvoiceMappingOptions, documentDate As DateTime, workDirectory As String) As AdvanceNumberAssignmentResult
		' The transaction must belong to this connection and be serializable, so the locked
		' counter and offer rows cannot change under this method.
		If connection Is Nothing OrElse connection.State <> ConnectionState.Open OrElse transaction Is Nothing OrElse Not ReferenceEquals(transaction.Connection, connection) OrElse transaction.IsolationLevel <> IsolationLevel.Serializable Then Throw New InvalidOperationException("Eigene serialisierbare Testtransaktion erforderlich.")
		Dim builder = New MySqlConnectionStringBuilder(connection.ConnectionString)
		Report5OutputEnvironment.RequireAllowed(builder.Host, builder.Database, builder.Port, True)
		' Compares the database the server reports with the connection's database name, and throws
		' if they differ.
		Using connectionProof = CorrectionRecordCreator.Read(connection, transaction, "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
			If connectionProof.Rows.Count <> 1 OrElse Not String.Equals(Convert.ToString(connectionProof.Rows(0)("db")), connection.Database, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Die aktive Datenbank wurde gewechselt.")
		End Using
		' Only InnoDB tables take part in the rollback, so any other engine is refused before
		' anything is written.
		For Each tableName In {"Rechnungen", "Verwaltung", "renverel_belegart"}
			Using tableSchema = CorrectionRecordCreator.Read(connection, transaction, "SHOW CREATE TABLE `" & tableName & "`")
				If tableSchema.Rows.Count <> 1 OrElse Convert.ToString(tableSchema.Rows(0)(1)).IndexOf("ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then Throw New InvalidOperationException("Transaktionale Tabellen erforderlich.")
			End Using
		Next
		' Validation runs before any FOR UPDATE lock is taken.
		Dim draft = PrepareDraft(captured, defaults, documentDate)
		Dim offerNumber = Convert.ToDecimal(captured.Rows.Rows(0)("ANR")), contactId = Convert.ToInt32(captured.Rows.Rows(0)("KontaktID"))
		Dim runDirectory = Path.GetFullPath(workDirectory), runName = Path.GetFileName(runDirectory), runId As Guid
		' The run folder must exist, be named RUN-<guid in N format> and sit under
		' Arbeit\Anzahlungen\A<offer number>\Nummernvergabe, tying the audit files to this offer.
		If Not Directory.Exists(runDirectory) OrElse Not runName.StartsWith("RUN-", StringComparison.Ordinal) OrElse
				Not Guid.TryParseExact(runName.Substring(4), "N", runId) OrElse
				Not Path.GetDirectoryName(runDirectory).EndsWith(CStr(Path.DirectorySeparatorChar) & Path.Combine("Arbeit", "Anzahlungen", "A" & offerNumber.ToString(CultureInfo.InvariantCulture), "Nummernvergabe"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Ungültiger Nummern-Testlauf.")
		' Locks the single counter row. A missing row with ID 1 stops the assignment.
		Dim counterBefore = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
		If counterBefore.Rows.Count <> 1 Then Throw New InvalidOperationException("Nummernverwaltung fehlt.")
		Dim offerBefore = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id FOR UPDATE", offerNumber)
		' A different row count means the offer changed since it was captured.
		If offerBefore.Rows.Count <> captured.Rows.Rows.Count Then Throw New InvalidOperationException("Angebotsdaten wurden geaendert.")
		' Null RENR counts as 0, so the offer is either wholly unnumbered (0) or wholly carries
		' one number.
		Dim numbers = offerBefore.AsEnumerable().Select(Function(row) If(row.IsNull("RENR"), 0D, Convert.ToDecimal(row("RENR")))).Distinct().ToArray()
		If numbers.Length <> 1 OrElse numbers(0) < 0 Then Throw New InvalidOperationException("Uneindeutige Rechnungsnummern im Angebot.")
		' For an already numbered offer, RENR and Datum are excluded from the comparison because
		' they differ from the captured values.
		RequireSameRows(captured.Rows, offerBefore, numbers(0) > 0)
		Dim kindBefore = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1 FOR UPDATE", contactId, offerNumber)
		' The stored kind must already be ANZAHLUNG. It is checked here and never rewritten.
		If kindBefore.Rows.Count <> 1 OrElse Convert.ToString(kindBefore.Rows(0)("Belegart")) <> "ANZAHLUNG" Then Throw New InvalidOperationException("Gespeicherte Belegart Anzahlung erforderlich. Keine Umwandlung in Standard.")
		' These table names become the XML root elements. The before-state files are written
		' before any update.
		offerBefore.TableName = "AdvanceOfferBefore"
		counterBefore.TableName = "CountersBefore"
		kindBefore.TableName = "KindBefore"
		offerBefore.WriteXml(Path.Combine(runDirectory, "offer-before.xml"), XmlWriteMode.WriteSchema)
		counterBefore.WriteXml(Path.Combine(runDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
		kindBefore.WriteXml(Path.Combine(runDirectory, "kind-before.xml"), XmlWriteMode.WriteSchema)
		' An existing number makes the call repeatable: it is returned with Created False,
		' provided it is integral, fits a Long and no other offer uses it.
		If numbers(0) > 0 Then
			If numbers(0) <> Decimal.Truncate(numbers(0)) OrElse numbers(0) > 9223372036854775807D Then Throw New InvalidOperationException("Vorhandene Rechnungsnummer ungueltig.")
			Dim existingNumber = CLng(numbers(0))
			If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 AND ANR<>@p1", existingNumber, offerNumber) <> 0 Then Throw New InvalidOperationException("Vorhandene Nummer ist nicht eindeutig.")
			Return New AdvanceNumberAssignmentResult With {.InvoiceNumber = existingNumber, .Created = False, .RowCount = offerBefore.Rows.Count}
		End If
		Dim previous = Convert.ToInt64(counterBefore.Rows(0)("RNR"))
		' Long.MaxValue is refused because adding 1 to it would overflow.
		If previous < 0 OrElse previous = Long.MaxValue Then Throw New InvalidOperationException("Ungueltiger Rechnungszaehler.")
		Dim nextCounter = previous + 1
		' The number is the document date as yyMM followed by the next counter mod 10000, padded
		' to four digits. For example, a counter of 12345 gives suffix 2346 after the yyMM digits.
		' The counter keeps growing while the suffix wraps.
		Dim invoiceNumber = Long.Parse(documentDate.ToString("yyMM", CultureInfo.InvariantCulture) & (nextCounter Mod 10000L).ToString("0000", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
		' A taken number throws instead of trying the next one, so no number is skipped.
		If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0", invoiceNumber) <> 0 Then Throw New InvalidOperationException("Die naechste Rechnungsnummer ist bereits belegt. Keine Nummer uebersprungen.")
		For Each row As DataRow In offerBefore.Rows
			' COALESCE(RENR,0)=0 limits each update to rows that are still unnumbered and belong
			' to this offer and contact.
			CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Rechnungen SET RENR=@p0,Datum=@p1 WHERE id=@p2 AND ANR=@p3 AND KontaktID=@p4 AND COALESCE(RENR,0)=0", invoiceNumber, documentDate.Date, row("id"), offerNumber, contactId)
		Next
		' The RNR=previous condition updates the counter only if it still holds the value read
		' under lock.
		CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Verwaltung SET RNR=@p0 WHERE ID=1 AND RNR=@p1", nextCounter, previous)
		Dim assigned = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id", offerNumber)
		' After the update every non-number, non-date column must be unchanged, and every row must
		' carry exactly the new number and date.
		RequireSameRows(offerBefore, assigned, True)
		If assigned.AsEnumerable().Any(Function(row) Convert.ToInt64(row("RENR")) <> invoiceNumber OrElse Convert.ToDateTime(row("Datum")).Date <> documentDate.Date) Then Throw New InvalidOperationException("Nummern-/Datumszuordnung fehlgeschlagen.")
		Dim counterAfter = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1")
		Dim kindAfter = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1", contactId, offerNumber)
		' The counter must have moved by exactly one, the ANR counter must be untouched and the
		' kind row must serialize identically.
		If Convert.ToInt64(counterAfter.Rows(0)("RNR")) <> nextCounter OrElse
				Not Object.Equals(counterAfter.Rows(0)("ANR"), counterBefore.Rows(0)("ANR")) OrElse
				CorrectionRecordCreator.Serialize(kindAfter) <> CorrectionRecordCreator.Serialize(kindBefore) Then Throw New InvalidOperationException("Zaehler- oder Belegartpruefung fehlgeschlagen.")
		assigned.TableName = "AssignedInsideTransaction"
		' This file is written before the caller commits.
		assigned.WriteXml(Path.Combine(runDirectory, "assignment-in-transaction.xml"), XmlWriteMode.WriteSchema)
		Return New AdvanceNumberAssignmentResult With {.InvoiceNumber = invoiceNumber, .Created = True, .RowCount = assigned.Rows.Count}
	End Function

	''' <summary>
	''' Sorts both tables by PosNR then id and compares each expected column with Object.Equals. A
	''' missing column fails, while extra columns in actual are ignored. DBNull equals DBNull, but
	''' boxed values of different types, such as Int32 and Int64, do not match.
	''' </summary>
	Friend Shared Sub RequireSameRows(expected As DataTable, actual As DataTable, ignoreNumberAndDate As Boolean)
		If expected.Rows.Count <> actual.Rows.Count Then Throw New InvalidOperationException("Belegzeilenanzahl geaendert.")
		Dim expectedRows = expected.Select("", "PosNR ASC,id ASC")
		Dim actualRows = actual.Select("", "PosNR ASC,id ASC")
		For index = 0 To expectedRows.Length - 1
			For Each column As DataColumn In expected.Columns
				If ignoreNumberAndDate AndAlso (column.ColumnName = "RENR" OrElse column.ColumnName = "Datum") Then Continue For
				If Not actual.Columns.Contains(column.ColumnName) OrElse Not Object.Equals(expectedRows(index)(column.ColumnName), actualRows(index)(column.ColumnName)) Then Throw New InvalidOperationException("Beleg wurde seit der Vorschau geaendert. Keine Nummer vergeben.")
			Next
		Next
	End Sub
End Class
