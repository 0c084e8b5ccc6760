' Assigns the next final invoice number to an unnumbered standard offer inside one serializable
' MySQL transaction, and also holds two value classes for advance invoices. CreateOrGet checks the
' draft with RequireDraft, builds a RUN folder with CreateWorkDirectory and runs
' AssignInTransaction, which can also join a caller's transaction. AssignInTransaction locks and
' re-reads the counter, offer rows, document kinds and advance allocations, and checks them
' against the in-memory FinalInvoiceSelectionData. It writes before and after XML snapshots into
' the RUN folder, then either returns an existing number unchanged or stamps a new one. The new
' number is built from the counter and the document date, and totals are recomputed before any
' write.
Imports System.Data
Imports System.Text.RegularExpressions
Imports Devart.Data.MySql
Public NotInheritable Class FinalInvoiceNumberAssignment
    ''' <summary>
    ''' Throws unless the selection is a complete, unnumbered Standard offer and the document date,
    ''' compared by date part only, is today. Both entry points call it, so AssignInTransaction
    ''' rechecks even when called directly.
    ''' </summary>
    Friend Shared Sub RequireDraft(data As FinalInvoiceSelectionData, documentDate As Date)
        If data Is Nothing OrElse
           data.Context Is Nothing OrElse data.Full Is Nothing OrElse
           data.Context.IsNumbered OrElse data.Context.Kind <> StoredDocumentKind.Standard OrElse data.Full.InvoiceNumber <> 0 OrElse
           documentDate.Date <> Date.Today Then Throw New InvalidOperationException("Unnummeriertes Standardangebot fuer die Schlussrechnung und aktuelles Rechnungsdatum erforderlich.")
        DocumentKindStorage.RequireKey(data.Context.ContactId, data.Context.OfferNumber)
        ' Later code formats and compares the offer number next to Long values, so anything above
        ' Long.MaxValue is refused here.
        If data.Context.OfferNumber > Long.MaxValue Then Throw New InvalidOperationException("Angebotsnummer liegt ausserhalb des unterstuetzten Bereichs.")
        If data.StoredNumbers.Count = 0 Then Throw New InvalidOperationException("Zuerst die Anzahlungszuordnung dauerhaft speichern.")
        ' The result is discarded here; AssignInTransaction calls Prepare again to get the preview
        ' it compares against.
        data.Prepare(data.StoredNumbers)
    End Sub

    ''' <summary>
    ''' auditRoot must resolve to ...\Arbeit\Schlussrechnungen\A&lt;n&gt;\Nummernvergabe, where n
    ''' has no leading zero and the Arbeit part matches ignoring case. For example,
    ''' C:\x\Arbeit\Schlussrechnungen\A123\Nummernvergabe\ passes once its trailing separator is
    ''' trimmed, but A0 or A07 fail.
    ''' </summary>
    Friend Shared Function CreateWorkDirectory(auditRoot As String) As String
        Dim taxFolder As String = IO.Path.GetFullPath(auditRoot).TrimEnd(IO.Path.DirectorySeparatorChar)
        Dim offerParent As String = IO.Path.GetDirectoryName(taxFolder)
        If IO.Path.GetFileName(taxFolder) <> "Nummernvergabe" OrElse
           offerParent Is Nothing OrElse Not Regex.IsMatch(IO.Path.GetFileName(offerParent), "^A[1-9][0-9]*$") OrElse
           Not IO.Path.GetDirectoryName(offerParent).EndsWith(IO.Path.DirectorySeparatorChar & IO.Path.Combine("Arbeit", "Schlussrechnungen"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Eigener Schlussrechnungs-Testordner erforderlich.")
        ' The "N" format gives 32 hex digits without hyphens, which AssignInTransaction parses
        ' back with TryParseExact to accept the folder.
        Dim directory As String = IO.Path.Combine(taxFolder, "RUN-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(directory)
        Return directory
    End Function

    Friend Shared Function CreateOrGet(connection As MySqlConnection, data As FinalInvoiceSelectionData,
                                       documentDate As Date, auditRoot As String) As AdvanceNumberAssignmentResult
        ' The draft is checked before the folder is created, so a rejected draft leaves no RUN
        ' folder behind.
        RequireDraft(data, documentDate)
        Dim directory As String = CreateWorkDirectory(auditRoot)
        ' Commit is reached only if AssignInTransaction returns; an exception leaves the
        ' transaction uncommitted when Using disposes it. XML files already written stay on disk
        ' either way.
        Using tx As MySqlTransaction = connection.BeginTransaction(IsolationLevel.Serializable)
            CreateOrGet = AssignInTransaction(connection, tx, data, documentDate, directory)
            tx.Commit()
        End Using
    End Function

    Friend Shared Function AssignInTransaction(connection As MySqlConnection, transaction As MySqlTransaction,
                                               data As FinalInvoiceSelectionData, documentDate As Date,
                                               workDirectory As String) As AdvanceNumberAssignmentResult
        RequireDraft(data, documentDate)
        ' The caller's transaction must be open on this very connection at Serializable level, so
        ' that the FOR UPDATE reads below hold their locks until commit.
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open OrElse transaction Is Nothing OrElse transaction.Connection IsNot connection OrElse transaction.IsolationLevel <> IsolationLevel.Serializable Then Throw New InvalidOperationException("Gemeinsame serialisierbare Testtransaktion erforderlich.")
        Dim connectionBuilder As New MySqlConnectionStringBuilder(connection.ConnectionString)
        Report5OutputEnvironment.RequireAllowed(connectionBuilder.Host, connection.Database, connectionBuilder.Port, True)
        ' Hostname and port are read but only the current database is compared, ignoring case,
        ' with the database the connection reports.
        Dim server As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
        If server.Rows.Count <> 1 OrElse Not String.Equals(Convert.ToString(server.Rows(0)("db")), connection.Database, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Die aktive Datenbank wurde gewechselt.")
        For Each tableName As String In {"Rechnungen", "Verwaltung", "renverel_belegart", "renverel_anzahlungszuordnung"}
            ' Column 1 of SHOW CREATE TABLE holds the CREATE statement; each of the four tables
            ' must use InnoDB, whose row locks and rollback the transaction depends on.
            Dim tableInfo As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SHOW CREATE TABLE `" & tableName & "`")
            If tableInfo.Rows.Count <> 1 OrElse Convert.ToString(tableInfo.Rows(0)(1)).IndexOf("ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then Throw New InvalidOperationException("Transaktionale Tabellen erforderlich.")
        Next

        Dim fullWorkDirectory As String = IO.Path.GetFullPath(workDirectory)
        Dim uniqueRunId As Guid
        ' The folder must exist, be named RUN-<guid> (Substring(4) skips "RUN-"), and sit in the
        ' Nummernvergabe folder of this very offer. For example, offer 123 needs
        ' ...\A123\Nummernvergabe\RUN-....
        If Not IO.Directory.Exists(fullWorkDirectory) OrElse Not IO.Path.GetFileName(fullWorkDirectory).StartsWith("RUN-", StringComparison.Ordinal) OrElse Not Guid.TryParseExact(IO.Path.GetFileName(fullWorkDirectory).Substring(4), "N", uniqueRunId) OrElse
           Not IO.Path.GetDirectoryName(fullWorkDirectory).EndsWith(IO.Path.DirectorySeparatorChar & IO.Path.Combine("Arbeit", "Schlussrechnungen", "A" & data.Context.OfferNumber.ToString(Globalization.CultureInfo.InvariantCulture), "Nummernvergabe"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Ungueltiger Schlussrechnungs-Testlauf.")

        ' This preview is the reference for the allocation checks and for the totals recomputed
        ' after numbering.
        Dim preview As FinalInvoicePreparation = data.Prepare(data.StoredNumbers)
        ' Locking counter row ID=1 makes concurrent assignments wait on it until this transaction
        ' ends.
        Dim countersOriginal As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
        If countersOriginal.Rows.Count <> 1 Then Throw New InvalidOperationException("Nummernverwaltung fehlt.")
        Dim offerRows As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id FOR UPDATE", data.Context.OfferNumber)
        ' A NULL RENR counts as 0, so {NULL, 0} collapses to one value 0, while {0, 2405001} gives
        ' two values and is rejected. Mixed numbered and unnumbered positions are refused.
        Dim existingNumbers As Decimal() = offerRows.AsEnumerable().Select(Function(row) If(row.IsNull("RENR"), 0D, Convert.ToDecimal(row("RENR")))).Distinct().ToArray()
        If existingNumbers.Length <> 1 OrElse existingNumbers(0) < 0D OrElse existingNumbers(0) <> Decimal.Truncate(existingNumbers(0)) OrElse existingNumbers(0) > Long.MaxValue Then Throw New InvalidOperationException("Uneindeutige Rechnungsnummer im Gesamtangebot.")
        ' Compares the in-memory offer rows with the locked database rows; the flag is True when
        ' the offer already carries a number.
        AdvanceInvoiceNumberAssignment.RequireSameRows(data.Full.Rows, offerRows, existingNumbers(0) > 0D)
        Dim offerKind As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1 FOR UPDATE", data.Context.ContactId, data.Context.OfferNumber)
        ' A missing kind row is accepted as standard; one row must say STANDARD, and more than one
        ' row is refused.
        If offerKind.Rows.Count > 1 OrElse (offerKind.Rows.Count = 1 AndAlso Convert.ToString(offerKind.Rows(0)("Belegart")) <> "STANDARD") Then Throw New InvalidOperationException("Belegart des Gesamtangebots wurde geaendert.")
        ' Each stored advance is locked in ascending invoice-number order. Its rows must match
        ' memory and its own offer must be marked ANZAHLUNG exactly once.
        For Each remittanceNumber As Long In data.StoredNumbers.OrderBy(Function(value) value)
            Dim remittance As RenverelInvoiceData = data.Find(remittanceNumber)
            Dim remittanceRows As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE", remittanceNumber)
            AdvanceInvoiceNumberAssignment.RequireSameRows(remittance.Rows, remittanceRows, False)
            ' The advance's offer number is taken from the first in-memory row of that advance.
            Dim advanceOfferNumber As Decimal = Convert.ToDecimal(remittance.Rows.Rows(0)("ANR"))
            Dim advanceKind As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1 FOR UPDATE", data.Context.ContactId, advanceOfferNumber)
            If advanceKind.Rows.Count <> 1 OrElse Convert.ToString(advanceKind.Rows(0)(0)) <> "ANZAHLUNG" Then Throw New InvalidOperationException("Belegart der Anzahlung wurde geaendert.")
        Next
        Dim allocationsOriginal As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_anzahlungszuordnung WHERE KontaktID=@p0 AND SchlussANR=@p1 ORDER BY AnzahlungsRENR FOR UPDATE", data.Context.ContactId, data.Context.OfferNumber)
        ' The stored allocation count must equal the preview's advance count before each advance
        ' is matched one by one.
        If allocationsOriginal.Rows.Count <> preview.Advances.Count Then Throw New InvalidOperationException("Die Anzahlungszuordnung wurde geaendert.")
        For Each advance As FinalInvoiceAdvance In preview.Advances
            ' Leading R characters are stripped before parsing, for example "R2405001" becomes
            ' 2405001; a non-numeric rest makes Long.Parse throw.
            Dim remittanceNumber As Long = Long.Parse(advance.Number.TrimStart("R"c), Globalization.CultureInfo.InvariantCulture)
            Dim rows As DataRow() = allocationsOriginal.[Select]("AnzahlungsRENR=" & remittanceNumber.ToString(Globalization.CultureInfo.InvariantCulture))
            ' Each allocation must match the advance exactly in offer number, issue date (date
            ' part), net, tax and gross.
            If rows.Length <> 1 OrElse Convert.ToDecimal(rows(0)("AnzahlungsANR")) <> advance.OfferNumber OrElse Convert.ToDateTime(rows(0)("Anzahlungsdatum")).Date <> advance.IssueDate.Date OrElse Convert.ToDecimal(rows(0)("Netto")) <> advance.Net OrElse Convert.ToDecimal(rows(0)("Steuer")) <> advance.Tax OrElse Convert.ToDecimal(rows(0)("Brutto")) <> advance.Gross Then Throw New InvalidOperationException("Gespeicherte Anzahlung wurde geaendert.")
        Next
        ' These names become the element names in the XML snapshots written next.
        offerRows.TableName = "FinalOfferBefore"
        countersOriginal.TableName = "CountersBefore"
        allocationsOriginal.TableName = "AllocationsBefore"
        ' The before snapshots are written prior to any update, so they keep the locked state even
        ' if a later check aborts.
        offerRows.WriteXml(IO.Path.Combine(fullWorkDirectory, "offer-before.xml"), XmlWriteMode.WriteSchema)
        countersOriginal.WriteXml(IO.Path.Combine(fullWorkDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
        allocationsOriginal.WriteXml(IO.Path.Combine(fullWorkDirectory, "allocations-before.xml"), XmlWriteMode.WriteSchema)

        ' An already numbered offer is returned as it is, with no writes. The number must not
        ' appear on rows of any other offer.
        If existingNumbers(0) > 0D Then
            Dim existing As Long = CLng(existingNumbers(0))
            If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 AND ANR<>@p1", existing, data.Context.OfferNumber) <> 0 Then Throw New InvalidOperationException("Vorhandene Nummer ist nicht eindeutig.")
            Return New AdvanceNumberAssignmentResult() With {.InvoiceNumber = existing, .Created = False, .RowCount = offerRows.Rows.Count}
        End If

        Dim counterOld As Long = Convert.ToInt64(countersOriginal.Rows(0)("RNR"))
        If counterOld < 0 OrElse counterOld = Long.MaxValue Then Throw New InvalidOperationException("Ungueltiger Rechnungszaehler.")
        Dim invoiceNumber As Long = counterOld + 1
        ' The new invoice number is the document date's yyMM followed by the last four digits of
        ' the counter plus one. For example, with RNR 12344 and a date in May 2024, invoiceNumber
        ' is 12345, 12345 Mod 10000 = 2345, and counterNew is 24052345. The counter keeps the
        ' plain 12345.
        Dim counterNew As Long = Long.Parse(documentDate.ToString("yyMM", Globalization.CultureInfo.InvariantCulture) & (invoiceNumber Mod 10000).ToString("0000", Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
        ' If that number is taken, the run stops rather than trying the next value, so no number
        ' is skipped.
        If CorrectionRecordCreator.Scalar(connection, transaction, "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0", counterNew) <> 0 Then Throw New InvalidOperationException("Die naechste Nummer ist belegt. Keine Nummer uebersprungen.")

        ' Copies keep offerRows unchanged; only the copy gets the new number and date, for
        ' building the output snapshot.
        Dim final As New RenverelInvoiceData() With {.InvoiceNumber = counterNew, .Rows = offerRows.Copy(), .Buyers = data.Full.Buyers.Copy(), .AdditionalAddresses = data.Full.AdditionalAddresses.Copy()}
        For Each row As DataRow In final.Rows.Rows
            row("RENR") = counterNew
            row("Datum") = documentDate.Date
        Next
        Dim snapshot As InvoiceSnapshot = (New RenverelInvoiceMapper()).Create(final, RenverelReport5AutomaticMapping.CreateFinalInvoice(final, data.Defaults))
        Dim sources As New List(Of RenverelInvoiceData)()
        Dim sourceContexts As New List(Of StoredDocumentContext)()
        For Each remittanceNumber As Long In data.StoredNumbers
            Dim source As RenverelInvoiceData = data.Find(remittanceNumber)
            sources.Add(source)
            ' Each source's context is taken at the index where data.Sources holds the instance
            ' returned by Find; sources follow StoredNumbers order, not sorted.
            sourceContexts.Add(data.Contexts(data.Sources.IndexOf(source)))
        Next
        Dim finalPreview As FinalInvoicePreparation = FinalInvoicePreparation.CreateForNumbered(final, New StoredDocumentContext(data.Context.ContactId, data.Context.OfferNumber, True, StoredDocumentKind.Standard), snapshot, data.Defaults, sources, sourceContexts)
        ' The totals, recomputed as a numbered document, must equal the draft preview in all five
        ' amounts, and this is checked before anything is written.
        If finalPreview.Net <> preview.Net OrElse finalPreview.Tax <> preview.Tax OrElse finalPreview.Gross <> preview.Gross OrElse finalPreview.TotalPrepaidAmount <> preview.TotalPrepaidAmount OrElse finalPreview.DuePayableAmount <> preview.DuePayableAmount Then Throw New InvalidOperationException("Schlussrechnungssummen haben sich bei der Ausgabezuordnung geaendert.")

        For Each row As DataRow In offerRows.Rows
            ' Besides the id, the WHERE repeats offer, contact and the unnumbered condition, so a
            ' row that changed since it was read is not matched.
            CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Rechnungen SET RENR=@p0,Datum=@p1 WHERE id=@p2 AND ANR=@p3 AND KontaktID=@p4 AND COALESCE(RENR,0)=0", counterNew, documentDate.Date, row("id"), data.Context.OfferNumber, data.Context.ContactId)
        Next
        ' The counter is raised only if it still holds the value read under lock.
        CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Verwaltung SET RNR=@p0 WHERE ID=1 AND RNR=@p1", invoiceNumber, counterOld)

        Dim rowsAfter As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM Rechnungen WHERE ANR=@p0 ORDER BY PosNR,id", data.Context.OfferNumber)
        ' After the writes, the offer rows must still match the locked originals, with the
        ' numbered flag now True, and every row must carry the new number and date.
        AdvanceInvoiceNumberAssignment.RequireSameRows(offerRows, rowsAfter, True)
        If rowsAfter.AsEnumerable().Any(Function(row) Convert.ToInt64(row("RENR")) <> counterNew OrElse Convert.ToDateTime(row("Datum")).Date <> documentDate.Date) Then Throw New InvalidOperationException("Nummern-/Datumszuordnung fehlgeschlagen.")
        Dim allocationsAfter As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT * FROM renverel_anzahlungszuordnung WHERE KontaktID=@p0 AND SchlussANR=@p1 ORDER BY AnzahlungsRENR", data.Context.ContactId, data.Context.OfferNumber)
        ' The allocation rows must serialize identically before and after, and the counter check
        ' also requires ANR to be unchanged.
        If CorrectionRecordCreator.Serialize(allocationsOriginal) <> CorrectionRecordCreator.Serialize(allocationsAfter) Then Throw New InvalidOperationException("Anzahlungszuordnung veraendert.")
        Dim countersAfter As DataTable = CorrectionRecordCreator.Read(connection, transaction, "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1")
        If Convert.ToInt64(countersAfter.Rows(0)("RNR")) <> invoiceNumber OrElse Not Object.Equals(countersAfter.Rows(0)("ANR"), countersOriginal.Rows(0)("ANR")) Then Throw New InvalidOperationException("Zaehlerpruefung fehlgeschlagen.")

        rowsAfter.TableName = "FinalAssignedInsideTransaction"
        rowsAfter.WriteXml(IO.Path.Combine(fullWorkDirectory, "assignment-in-transaction.xml"), XmlWriteMode.WriteSchema)
        ' Created is True only on this path, and InvoiceNumber is the date-based counterNew, not
        ' the raw counter value.
        AssignInTransaction = New AdvanceNumberAssignmentResult() With {.InvoiceNumber = counterNew, .Created = True, .RowCount = rowsAfter.Rows.Count}
    End Function
End Class

''' <summary>
''' Immutable totals for a test advance invoice, created only through CreateTest.
''' </summary>
Public NotInheritable Class AdvanceInvoicePreparation
    Public Const InvoiceTypeCode As Integer = 386
    Public ReadOnly Property Number As String
    Public ReadOnly Property IssueDate As Date
    Public ReadOnly Property OrderReference As String
    Public ReadOnly Property Description As String
    Public ReadOnly Property Net As Decimal
    Public ReadOnly Property TaxRate As Decimal
    Public ReadOnly Property Tax As Decimal
    Public ReadOnly Property Gross As Decimal
    Public ReadOnly Property ExpectedServiceDate As Date?
    Private Sub New(number As String, issueDate As Date, orderReference As String, description As String,
                    net As Decimal, expectedServiceDate As Date?)
        Me.Number = number
        Me.IssueDate = issueDate.Date
        Me.OrderReference = orderReference
        Me.Description = description
        Me.Net = net
        TaxRate = 19D
        ' Tax is fixed at 19 % and rounded to cents away from zero. For example, net 100.05 gives
        ' 19.0095, so tax 19.01 and gross 119.06.
        Tax = Decimal.Round(net * Me.TaxRate / 100D, 2, MidpointRounding.AwayFromZero)
        Gross = net + Me.Tax
        ' Only the date part of the expected service date is stored; without a value the property
        ' stays Nothing.
        Me.ExpectedServiceDate = If(expectedServiceDate.HasValue, CType(expectedServiceDate.Value.Date, Date?), Nothing)
    End Sub

    Public Shared Function CreateTest(number As String, issueDate As Date, orderReference As String,
                                      description As String, net As Decimal,
                                      Optional expectedServiceDate As Date? = Nothing) As AdvanceInvoicePreparation
        ' The number needs the TEST-ANZAHLUNG- prefix, at least one character after it and no
        ' surrounding whitespace.
        If String.IsNullOrWhiteSpace(number) OrElse Not number.StartsWith("TEST-ANZAHLUNG-", StringComparison.Ordinal) OrElse number.Trim() <> number OrElse number.Length <= "TEST-ANZAHLUNG-".Length Then Throw New InvalidOperationException("Eigene TEST-ANZAHLUNG-Belegnummer erforderlich.")
        ' Comparing with Nothing tests for the default Date value, which means no date was given.
        If issueDate = Nothing Then Throw New InvalidOperationException("Rechnungsdatum fehlt.")
        If String.IsNullOrWhiteSpace(orderReference) OrElse String.IsNullOrWhiteSpace(description) Then Throw New InvalidOperationException("Angebots-/Auftragsbezug und Beschreibung der vorgesehenen Leistung erforderlich.")
        ' The net amount must be above zero, at most 1,000,000, and unchanged by rounding to two
        ' decimals, so 10.005 is refused.
        If net <= 0D OrElse net > 1000000D OrElse Decimal.Round(net, 2) <> net Then Throw New InvalidOperationException("Positiver Netto-Testbetrag bis 1.000.000 EUR mit hoechstens zwei Nachkommastellen erforderlich.")
        ' A service date before the issue date is refused; the same day is allowed.
        If expectedServiceDate.HasValue AndAlso expectedServiceDate.Value.Date < issueDate.Date Then Throw New InvalidOperationException("Der voraussichtliche Leistungstermin liegt vor der Anzahlungsrechnung; fachliche Pruefung erforderlich.")
        Return New AdvanceInvoicePreparation(number, issueDate, orderReference.Trim(), description.Trim(), net, expectedServiceDate)
    End Function
End Class

''' <summary>
''' Totals of an already stored advance taken from its snapshot, plus a German reference line for
''' the final invoice.
''' </summary>
Public NotInheritable Class FinalInvoiceAdvance
    Public ReadOnly Property Number As String
    Public ReadOnly Property IssueDate As Date
    Public ReadOnly Property OfferNumber As Decimal
    Public ReadOnly Property Net As Decimal
    Public ReadOnly Property Tax As Decimal
    Public ReadOnly Property Gross As Decimal
    Public ReadOnly Property ReferenceNote As String
    Friend Sub New(snapshot As InvoiceSnapshot, context As StoredDocumentContext)
        Number = snapshot.Number
        IssueDate = snapshot.IssueDate.Date
        OfferNumber = context.OfferNumber
        Net = snapshot.Net
        Tax = snapshot.Tax
        Gross = snapshot.Gross
        Dim provider As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("de-DE")
        ' The amounts use de-DE formatting, for example 1000 becomes "1.000,00". The "19 %" text
        ' is fixed and does not depend on the stored tax.
        ReferenceNote = "Bereits bezahlte Anzahlungsrechnung " & Number & " vom " & IssueDate.ToString("dd.MM.yyyy", provider) & ": " & Net.ToString("N2", provider) & " EUR netto + " & Tax.ToString("N2", provider) & " EUR Umsatzsteuer (19 %) = " & Gross.ToString("N2", provider) & " EUR brutto."
    End Sub
End Class
