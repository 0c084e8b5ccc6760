' Stores a document kind per customer and offer number in the side table renverel_belegart and
' reads it back together with the matching rows of Rechnungen. EnsureTable creates that table if
' it is absent, then verifies its engine, columns and primary key without changing anything, and
' finally hands over to StandingInvoiceTermsStorage.EnsureTable. Every instance method validates
' the key with RequireKey and the connection with RequireConnection; the connection check needs
' both tables to exist already. LoadContext resolves an offer or invoice number to one offer
' number and its stored kind. SaveDraftSelection changes the kind only for drafts without an
' invoice number, inside one serializable transaction, and can reject the write if the stored kind
' or terms changed since the caller read them.
Option Strict On
Option Explicit On

Imports System.Data.Common
Imports Devart.Data.MySql


' Speichert die Belegart je Kunde und Angebotsnummer neben der Rechnungstabelle.
Public NotInheritable Class DocumentKindStorage


   ''' <summary>
   ''' Unlike the instance methods, this does not go through RequireConnection, because that check
   ''' fails until renverel_belegart exists, which is exactly what this method may have to create.
   ''' </summary>
   Public Shared Sub EnsureTable(connection As MySqlConnection)
      If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
         Throw New InvalidOperationException("Geoeffnete Verbindung erforderlich.")
      End If
      Dim database As String = connection.Database
      If String.IsNullOrWhiteSpace(database) Then
         Throw New InvalidOperationException("Aktive Datenbank fehlt.")
      End If

      Using command As MySqlCommand = connection.CreateCommand
         command.CommandText = "SELECT DATABASE()"
         ' The connection's Database property must match what the server reports, because every
         ' later information_schema query filters on DATABASE().
         If Not String.Equals(Convert.ToString(command.ExecuteScalar()), database, StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Aktive Datenbank stimmt nicht mit der Verbindung ueberein.")
         End If

         command.CommandText = "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_belegart'"
         If Convert.ToInt32(command.ExecuteScalar()) = 0 Then
            ' Adding IF NOT EXISTS keeps the create from failing if another session creates the
            ' table between the count and this statement; the schema checks below run in either
            ' case.
            command.CommandText = CreateTableSql(database).Replace("CREATE TABLE ", "CREATE TABLE IF NOT EXISTS ")
            command.ExecuteNonQuery()
         End If

         command.CommandText = "SELECT ENGINE FROM information_schema.TABLES WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_belegart'"
         If Convert.ToString(command.ExecuteScalar()) <> "InnoDB" Then
            Throw New InvalidOperationException("renverel_belegart hat eine unerwartete Speicherdefinition. Keine automatische Aenderung.")
         End If

         ' Columns are read in their declared order, so the check below requires this exact
         ' sequence and not just the same set of names.
         command.CommandText = "SELECT COLUMN_NAME,COLUMN_TYPE,IS_NULLABLE,COLLATION_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_belegart' ORDER BY ORDINAL_POSITION"
         Dim names() As String = {"KontaktID", "ANR", "Belegart", "GeaendertAm"}
         Dim index As Integer = 0
         Using reader As DbDataReader = command.ExecuteReader
            Do While reader.Read()
               ' An extra column pushes index past the name list, and a nullable column fails the
               ' IS_NULLABLE check. Either raises an error instead of the table being adapted.
               If index >= names.Length OrElse Convert.ToString(reader.GetValue(0)) <> names(index) OrElse Convert.ToString(reader.GetValue(2)) <> "NO" Then
                  Throw New InvalidOperationException("Unerwartete Belegart-Spalten. Keine automatische Aenderung.")
               End If
               Dim type As String = Convert.ToString(reader.GetValue(1)).ToLowerInvariant
               Dim ok As Boolean
               Select Case index
                  ' Both spellings are accepted because the server may report the integer type
                  ' with or without a display width.
                  Case 0 : ok = type = "int" OrElse type = "int(11)"
                  Case 1 : ok = type = "decimal(20,0)"
                  Case 2 : ok = type = "varchar(16)" AndAlso Convert.ToString(reader.GetValue(3)) = "ascii_bin"
                  Case 3 : ok = type = "datetime" OrElse type = "datetime(0)"
               End Select
               If Not ok Then
                  Throw New InvalidOperationException("Unerwarteter Belegart-Datentyp. Keine automatische Aenderung.")
               End If
               index += 1
            Loop
         End Using
         ' This catches a table that has fewer than the four expected columns, because the loop
         ' only fails on columns that are present.
         If index <> names.Length Then
            Throw New InvalidOperationException("Belegart-Spalten fehlen.")
         End If

         command.CommandText = "SELECT GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX SEPARATOR ',') FROM information_schema.STATISTICS WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_belegart' AND INDEX_NAME='PRIMARY'"
         ' Without a primary key GROUP_CONCAT yields NULL, which converts to an empty string and
         ' fails here. A key in the order ANR,KontaktID fails as well.
         If Convert.ToString(command.ExecuteScalar()) <> "KontaktID,ANR" Then
            Throw New InvalidOperationException("Unerwarteter Belegart-Schluessel. Keine automatische Aenderung.")
         End If
      End Using

      StandingInvoiceTermsStorage.EnsureTable(connection)
   End Sub

   ' Liest die Belegzuordnung aus der Rechnungstabelle und die gespeicherte Belegart.
   Public Function LoadContext(connection As MySqlConnection, contactId As Integer, sourceNumber As Decimal, byInvoice As Boolean) As StoredDocumentContext
      RequireKey(contactId, sourceNumber)
      RequireConnection(connection)
      Dim offerNumber As Decimal = 0D
      Dim byInvoiceNumber As Boolean = False
      Dim found As Integer = 0
      Using command As MySqlCommand = connection.CreateCommand
         ' The lookup column is one of two fixed names. byInvoice=True searches RENR, otherwise
         ' ANR, and the sorting by id makes the row order repeatable.
         command.CommandText = "SELECT KontaktID,ANR,RENR FROM Rechnungen WHERE " & If(byInvoice, "RENR", "ANR") & "=@source ORDER BY id"
         AddParameter(command, "@source", DbType.Decimal, sourceNumber)
         Using reader As DbDataReader = command.ExecuteReader
            Do While reader.Read()
               ' Every matching row must belong to contactId and carry an ANR; a single foreign or
               ' incomplete row rejects the whole lookup.
               If Convert.ToInt32(reader.GetValue(0)) <> contactId OrElse reader.IsDBNull(1) Then
                  Throw New InvalidOperationException("Der Beleg gehoert nicht eindeutig zum Kunden.")
               End If
               Dim value As Decimal = Convert.ToDecimal(reader.GetValue(1))
               ' A row counts as invoiced only if RENR is present and positive, so NULL, 0 and
               ' negative values all count as a draft.
               Dim hasInvoice As Boolean = Not reader.IsDBNull(2) AndAlso Convert.ToDecimal(reader.GetValue(2)) > 0D
               ' The stored ANR must itself be a valid key, so an ANR of 0 or 12.5 in the table is
               ' rejected.
               RequireKey(contactId, value)
               ' All rows must agree. For example, two rows with ANR 1001, one with RENR 5 and one
               ' with RENR NULL, differ in hasInvoice and throw.
               If found > 0 AndAlso (value <> offerNumber OrElse hasInvoice <> byInvoiceNumber) Then
                  Throw New InvalidOperationException("Belegzuordnung ist nicht eindeutig.")
               End If
               offerNumber = value
               byInvoiceNumber = hasInvoice
               found += 1
            Loop
         End Using
      End Using
      If found = 0 Then
         Throw New InvalidOperationException("Beleg wurde nicht gefunden.")
      End If
      ' A missing row in renverel_belegart reads as Standard.
      Dim kind As StoredDocumentKind = Read(connection, contactId, offerNumber)
      ' Terms are loaded only for the Standing kind. For Standard and Advance the context carries
      ' Nothing, with no transaction passed.
      Dim terms As StandingInvoiceTerms = If(kind = StoredDocumentKind.Standing,
         StandingInvoiceTermsStorage.Read(connection, contactId, offerNumber, Nothing), Nothing)
      Return New StoredDocumentContext(contactId, offerNumber, byInvoiceNumber, kind, terms)
   End Function


   Public Shared Function CreateTableSql(databaseName As String) As String
      If String.IsNullOrWhiteSpace(databaseName) Then
         Throw New InvalidOperationException("Datenbankname fehlt.")
      End If
      ' Backticks in the name are doubled so it stays one quoted identifier, for example db`x
      ' becomes `db``x`. The column types match what EnsureTable later verifies.
      Return "CREATE TABLE `" & databaseName.Replace("`", "``") & "`.`renverel_belegart` (`KontaktID` INT NOT NULL, `ANR` DECIMAL(20,0) NOT NULL, `Belegart` VARCHAR(16) CHARACTER SET ascii COLLATE ascii_bin NOT NULL, `GeaendertAm` DATETIME NOT NULL, PRIMARY KEY (`KontaktID`, `ANR`)) ENGINE=InnoDB;"
   End Function

   ''' <summary>
   ''' These codes are what the ascii_bin column holds. Any kind without a code throws instead of
   ''' being stored under a default.
   ''' </summary>
   Public Shared Function ToCode(kind As StoredDocumentKind) As String
      Select Case kind
         Case StoredDocumentKind.Standard : Return "STANDARD"
         Case StoredDocumentKind.Advance : Return "ANZAHLUNG"
         Case StoredDocumentKind.Standing : Return "DAUERRECHNUNG"
         Case Else : Throw New InvalidOperationException("Unbekannte Belegart.")
      End Select
   End Function

   Public Shared Function FromCode(code As String) As StoredDocumentKind
      ' The comparison is exact and case-sensitive, so a stored value such as "standard" is
      ' treated as invalid rather than mapped.
      Select Case code
         Case "STANDARD" : Return StoredDocumentKind.Standard
         Case "ANZAHLUNG" : Return StoredDocumentKind.Advance
         Case "DAUERRECHNUNG" : Return StoredDocumentKind.Standing
         Case Else : Throw New InvalidOperationException("Die gespeicherte Belegart ist ungueltig.")
      End Select
   End Function

   Public Shared Sub RequireKey(contactId As Integer, offerNumber As Decimal)
      ' The key must fit DECIMAL(20,0). For example, 12.5 fails the truncate check, 0 fails the
      ' sign check, and 100000000000000000000 exceeds twenty nines.
      If contactId <= 0 OrElse offerNumber <= 0D OrElse offerNumber <> Decimal.Truncate(offerNumber) OrElse offerNumber > 99999999999999999999D Then
         Throw New InvalidOperationException("Eindeutiger Kunde und positive ganzzahlige Angebotsnummer erforderlich.")
      End If
   End Sub

   Private Shared Sub RequireConnection(connection As MySqlConnection)
      If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
         Throw New InvalidOperationException("Geoeffnete Testverbindung erforderlich.")
      End If
      Dim builder As New MySqlConnectionStringBuilder(connection.ConnectionString)
      ' Host, database and port from the connection string are passed to
      ' Report5OutputEnvironment.RequireAllowed. The active database must then equal
      ' Report5OutputEnvironment.Database.
      Report5OutputEnvironment.RequireAllowed(builder.Host, builder.Database, builder.Port, True)
      If Not String.Equals(connection.Database, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) Then
         Throw New InvalidOperationException("Falsche aktive Datenbank.")
      End If
      Using command As MySqlCommand = connection.CreateCommand
         command.CommandText =
            "SELECT COUNT(*) FROM information_schema.TABLES " &
            "WHERE TABLE_SCHEMA=DATABASE() AND LOWER(TABLE_NAME) IN ('rechnungen','renverel_belegart') AND ENGINE='InnoDB'"
         ' The count must be exactly 2, meaning both Rechnungen and renverel_belegart exist as
         ' InnoDB. LOWER lets the name match regardless of how its case is stored.
         If Convert.ToInt32(command.ExecuteScalar()) <> 2 Then
            Throw New InvalidOperationException("Belegart-Tabelle und Rechnungstabelle muessen als InnoDB vorhanden sein. Vorbereitung zuerst separat installieren.")
         End If
      End Using
   End Sub


   Public Function Read(connection As MySqlConnection, contactId As Integer, offerNumber As Decimal) As StoredDocumentKind
      RequireKey(contactId, offerNumber)
      RequireConnection(connection)
      Using command As MySqlCommand = connection.CreateCommand
         command.CommandText = "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@contact AND ANR=@offer"
         AddKey(command, contactId, offerNumber)
         ' ExecuteScalar returns Nothing when no row exists, which yields Standard.
         Dim value As Object = command.ExecuteScalar()
         If value Is Nothing Then
            Return StoredDocumentKind.Standard
         End If
         Return FromCode(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
      End Using
   End Function

   Public Sub SaveForDraft(connection As MySqlConnection, contactId As Integer, offerNumber As Decimal, kind As StoredDocumentKind)
      ' Passing no expected kind skips both concurrency checks in SaveDraftSelection, so the kind
      ' is overwritten unconditionally and no standing terms can be given.
      SaveDraftSelection(connection, contactId, offerNumber, kind, Nothing)
   End Sub

   Public Sub SaveDraftSelection(connection As MySqlConnection,
                                 contactId As Integer,
                                 offerNumber As Decimal,
                                 kind As StoredDocumentKind,
                                 expectedKind As StoredDocumentKind?,
                                 Optional standingTerms As StandingInvoiceTerms = Nothing,
                                 Optional expectedStandingTerms As StandingInvoiceTerms = Nothing)
      RequireKey(contactId, offerNumber)
      ' All argument checks run before the transaction is opened, so invalid input never takes row
      ' locks.
      If kind = StoredDocumentKind.Standing AndAlso standingTerms Is Nothing Then
         Throw New InvalidOperationException("Abrechnungsmonat, Zahlungsweise und erste Faelligkeit fehlen.")
      End If
      If kind = StoredDocumentKind.Standing Then
         standingTerms.RequireMatchingCalculatedDueDate()
      End If
      If kind <> StoredDocumentKind.Standing AndAlso standingTerms IsNot Nothing Then
         Throw New InvalidOperationException("Zahlungsdaten nur fuer die Belegart Dauerrechnung speichern.")
      End If
      Dim code As String = ToCode(kind)
      RequireConnection(connection)
      ' The serializable level and the FOR UPDATE reads keep the check, the upsert and the terms
      ' save atomic against a concurrent save for the same offer. An exception before Commit
      ' leaves nothing committed.
      Using transaction As MySqlTransaction = connection.BeginTransaction(IsolationLevel.Serializable)
         Using command As MySqlCommand = connection.CreateCommand
            command.Transaction = transaction
            command.CommandText = "SELECT KontaktID,RENR FROM Rechnungen WHERE ANR=@offer ORDER BY id FOR UPDATE"
            AddParameter(command, "@offer", DbType.Decimal, offerNumber)
            Dim found As Integer = 0
            Using reader As DbDataReader = command.ExecuteReader
               Do While reader.Read()
                  found += 1
                  ' Only drafts may change kind. Every row for the offer must belong to contactId
                  ' and have RENR NULL or exactly 0, so one invoiced row blocks the change.
                  If Convert.ToInt32(reader.GetValue(0)) <> contactId OrElse (Not reader.IsDBNull(1) AndAlso Convert.ToDecimal(reader.GetValue(1)) <> 0D) Then
                     Throw New InvalidOperationException("Belegart nur fuer einen eindeutigen Entwurf ohne Rechnungsnummer festlegen. Vorhandene Rechnungen werden nicht umgewandelt.")
                  End If
               Loop
            End Using
            If found = 0 Then
               Throw New InvalidOperationException("Der Angebots-/Entwurfsbeleg fehlt.")
            End If

            ' Der bisherige Wert wird gesperrt gelesen.
            command.Parameters.Clear()
            ' The lock covers the existing kind row, so the comparison with expectedKind cannot be
            ' overtaken by another writer before the upsert.
            command.CommandText = "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@contact AND ANR=@offer FOR UPDATE"
            AddKey(command, contactId, offerNumber)
            Dim previous As Object = command.ExecuteScalar()
            Dim current As StoredDocumentKind = If(previous Is Nothing,
               StoredDocumentKind.Standard, FromCode(Convert.ToString(previous)))
            If expectedKind.HasValue AndAlso current <> expectedKind.Value Then
               Throw New InvalidOperationException("Die Belegart wurde inzwischen geaendert. Bitte den Dialog erneut oeffnen.")
            End If
            Dim currentStandingTerms As StandingInvoiceTerms = If(current = StoredDocumentKind.Standing,
               StandingInvoiceTermsStorage.Read(connection, contactId, offerNumber, transaction), Nothing)
            ' The terms check runs whenever an expected kind is given, so a caller expecting
            ' Standard must pass no expected terms while the current kind is not Standing.
            If expectedKind.HasValue AndAlso
               Not StandingInvoiceTermsStorage.Same(currentStandingTerms, expectedStandingTerms) Then
               Throw New InvalidOperationException("Die Dauerrechnungsdaten wurden inzwischen geaendert. Bitte erneut oeffnen.")
            End If

            command.Parameters.Clear()
            command.CommandText = "INSERT INTO renverel_belegart(KontaktID,ANR,Belegart,GeaendertAm) " &
               "VALUES(@contact,@offer,@kind,NOW()) " &
               "ON DUPLICATE KEY UPDATE Belegart=@kind,GeaendertAm=NOW()"
            AddKey(command, contactId, offerNumber)
            AddParameter(command, "@kind", DbType.String, code)
            command.ExecuteNonQuery()

            command.Parameters.Clear()
            command.CommandText = "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@contact AND ANR=@offer"
            AddKey(command, contactId, offerNumber)
            ' Reading the value back inside the same transaction confirms that the upsert stored
            ' exactly the requested code before anything is committed.
            If Not String.Equals(Convert.ToString(command.ExecuteScalar()), code, StringComparison.Ordinal) Then
               Throw New InvalidOperationException("Gespeicherte Belegart stimmt nicht mit der Auswahl ueberein.")
            End If
         End Using
         ' The terms are saved in the same transaction, so the kind and the terms commit together
         ' or not at all.
         StandingInvoiceTermsStorage.Save(connection, transaction, contactId, offerNumber, standingTerms)
         transaction.Commit()
      End Using
   End Sub

   Private Shared Sub AddKey(command As DbCommand, contactId As Integer, offerNumber As Decimal)
      AddParameter(command, "@contact", DbType.Int32, contactId)
      AddParameter(command, "@offer", DbType.Decimal, offerNumber)
   End Sub

   Private Shared Sub AddParameter(command As DbCommand, name As String, kind As DbType, value As Object)
      Dim parameter As DbParameter = command.CreateParameter
      parameter.ParameterName = name
      parameter.DbType = kind
      parameter.Value = value
      If kind = DbType.Decimal Then
         ' Decimal parameters get precision 20 and scale 0 to match the DECIMAL(20,0) columns ANR
         ' and RENR.
         parameter.Precision = 20
         parameter.Scale = 0
      End If
      command.Parameters.Add(parameter)
   End Sub
End Class
