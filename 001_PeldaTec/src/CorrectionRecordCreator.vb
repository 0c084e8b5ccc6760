' Creates, inside one serializable transaction, a correction invoice that mirrors an approved
' original invoice with negated prices, or returns the correction already created for it. The
' shared helpers build positional @p0, @p1, … commands, so every SQL text here must number its
' placeholders in the same order as the values passed. CreateOrGet first checks the snapshot, the
' connection target, the audit folder and the table engines, then locks the counter row and the
' original rows. It copies the rows, adds one description row, writes audit XML, inserts and bumps
' the counters. It commits only after re-reading both invoices.
Imports System.Globalization
Imports System.IO
Imports System.Data.Common

''' <summary>
'''  Creates the correction invoice for an approved original invoice.
''' </summary>
Public NotInheritable Class CorrectionRecordCreator
    Private Shared Function Command(connection As DbConnection, transaction As DbTransaction,
            sql As String, ParamArray values() As Object) As DbCommand
        Dim result As DbCommand = connection.CreateCommand()
        result.Transaction = transaction
        result.CommandText = sql
        result.CommandTimeout = 30

        For i As Integer = 0 To values.Length - 1
            Dim parameter As DbParameter = result.CreateParameter()
            parameter.ParameterName = "@p" & i.ToString(CultureInfo.InvariantCulture)
            parameter.Value = If(values(i), DBNull.Value)
            result.Parameters.Add(parameter)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The whole result set is loaded into a detached DataTable before the reader and command are
    ''' disposed.
    ''' </summary>
    Friend Shared Function Read(connection As DbConnection, transaction As DbTransaction,
            sql As String, ParamArray values() As Object) As DataTable
        Using statement As DbCommand = Command(connection, transaction, sql, values)
            Using reader As DbDataReader = statement.ExecuteReader()
                Dim result As New DataTable
                result.Load(reader)
                Return result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Intended for single-value queries such as COUNT(*), whose first column of the first row is
    ''' converted to Long.
    ''' </summary>
    Friend Shared Function Scalar(connection As DbConnection, transaction As DbTransaction,
            sql As String, ParamArray values() As Object) As Long
        Using statement As DbCommand = Command(connection, transaction, sql, values)
            Return Convert.ToInt64(statement.ExecuteScalar(), CultureInfo.InvariantCulture)
        End Using
    End Function

    ''' <summary>
    ''' Throws unless exactly one row was affected, so an insert that does nothing, or an update
    ''' whose WHERE no longer matches, aborts the transaction.
    ''' </summary>
    Friend Shared Sub ExecuteOne(connection As DbConnection, transaction As DbTransaction,
            sql As String, ParamArray values() As Object)
        Using statement As DbCommand = Command(connection, transaction, sql, values)
            If statement.ExecuteNonQuery() <> 1 Then
                Throw New InvalidOperationException(
                    "Unerwartete Anzahl geaenderter Datensaetze.")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A renamed copy is written with its schema, so two tables give equal strings only when their
    ''' column types and all row values match, whatever their original table names were.
    ''' </summary>
    Friend Shared Function Serialize(table As DataTable) As String
        Using copy As DataTable = table.Copy()
            copy.TableName = "Rows"
            Using writer As New StringWriter(CultureInfo.InvariantCulture)
                copy.WriteXml(writer, XmlWriteMode.WriteSchema)
                Return writer.ToString()
            End Using
        End Using
    End Function

    ''' <summary>
    '''  Updates the counters and creates the rows of a new correction invoice
    '''  derived from the original, or returns the correction that already exists.
    ''' </summary>
    Public Function CreateOrGet(connection As DbConnection, originalSnapshot As InvoiceSnapshot,
                                documentDate As Date, auditRoot As String) _
                                As CorrectionRecordCreationResult
        ' Throws when a snapshot is given and it is flagged as a correction, has a non-blank
        ' original invoice number, or has an original invoice date. A Nothing snapshot passes here
        ' but fails the test-case check below.
        If originalSnapshot IsNot Nothing AndAlso
                (Not (Not originalSnapshot.IsCorrectionInvoice AndAlso
                      String.IsNullOrWhiteSpace(originalSnapshot.OriginalInvoiceNumber)) OrElse
                 originalSnapshot.OriginalInvoiceDate.HasValue) Then
            Throw New InvalidOperationException(
                "Zu einer Korrekturrechnung kann keine weitere Korrekturrechnung angelegt werden.")
        End If

        ' The connection must already be open; its connection string is parsed with the MySQL
        ' builder so host, database and port can be checked before any query runs.
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
            Throw New InvalidOperationException("Eigene geoeffnete Testverbindung erforderlich.")
        End If
        Dim connectionInfo As New Devart.Data.MySql.MySqlConnectionStringBuilder(
            connection.ConnectionString)
        Report5OutputEnvironment.RequireAllowed(connectionInfo.Host, connectionInfo.Database,
            connectionInfo.Port, True)

        Dim testCase As RenverelCorrectionTestCase =
            If(originalSnapshot Is Nothing, Nothing,
               RenverelCorrectionTestCase.ForOriginal(originalSnapshot.Number))
        ' Only originals that have a matching test case are accepted, and the document date may
        ' not be earlier than the original's issue date.
        If testCase Is Nothing OrElse Not testCase.MatchesOriginal(originalSnapshot) OrElse
                documentDate.Date < originalSnapshot.IssueDate.Date Then
            Throw New InvalidOperationException(
                "Nur die freigegebenen positiven Originalbelege sind erlaubt.")
        End If
        ' TrimEnd removes a trailing separator so the suffix test works either way, e.g. a root
        ' ending in \Arbeit\Korrekturen\<OriginalId>\Datensatzanlage\ passes, compared
        ' case-insensitively.
        Dim root As String = Path.GetFullPath(auditRoot).TrimEnd(Path.DirectorySeparatorChar)
        If Not root.EndsWith(Path.DirectorySeparatorChar &
                Path.Combine("Arbeit", "Korrekturen", testCase.OriginalId, "Datensatzanlage"),
                StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException(
                "Fester Testordner fuer die Datensatzanlage erforderlich.")
        End If

        ' The server's current schema must equal the database named in the connection string;
        ' otherwise the later queries would run against a different database.
        Using guard As DataTable = Read(connection, Nothing,
                "SELECT DATABASE() AS db,@@hostname AS server,@@port AS port")
            If guard.Rows.Count <> 1 OrElse
                    Not String.Equals(Convert.ToString(guard.Rows(0)("db")),
                                      connection.Database, StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Die aktive Datenbank wurde gewechselt.")
            End If
        End Using
        ' Both tables must report ENGINE=InnoDB in their CREATE statement (second column), because
        ' the rollback in Finally only undoes changes in transactional tables.
        For Each tableName As String In {"Rechnungen", "Verwaltung"}
            Using table As DataTable = Read(connection, Nothing,
                    "SHOW CREATE TABLE `" & tableName & "`")
                If table.Rows.Count <> 1 OrElse
                        Convert.ToString(table.Rows(0)(1), CultureInfo.InvariantCulture).IndexOf(
                            "ENGINE=InnoDB", StringComparison.OrdinalIgnoreCase) < 0 Then
                    Throw New InvalidOperationException(
                        "Transaktionale Tabellen erforderlich.")
                End If
            End Using
        Next

        ' Serializable isolation together with FOR UPDATE locks the counter row and the original
        ' rows, so a concurrent run waits instead of taking the same numbers.
        Using transaction As DbTransaction =
            connection.BeginTransaction(IsolationLevel.Serializable)
            Dim completed As Boolean = False
            Try
                Dim counters As DataTable = Read(connection, transaction,
                    "SELECT ID,RNR,ANR FROM Verwaltung WHERE ID=1 FOR UPDATE")
                If counters.Rows.Count <> 1 Then
                    Throw New InvalidOperationException("Nummernverwaltung fehlt.")
                End If
                Dim rows As DataTable = Read(connection, transaction,
                    "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id FOR UPDATE",
                    testCase.OriginalNumber)
                ' The original must have exactly seven rows; any other count stops before anything
                ' is written.
                If rows.Rows.Count <> 7 Then
                    Throw New InvalidOperationException(
                        "Originalzeilen haben sich geaendert.")
                End If
                ' This snapshot of the original rows is compared again at the end to prove the
                ' original was not touched.
                Dim originalBefore As String = Serialize(rows)
                Dim originalData As New RenverelInvoiceData With {
                    .InvoiceNumber = testCase.OriginalNumber, .Rows = rows}
                ' The return value is not used.
                RenverelReport5DataSource.Create(originalSnapshot, originalData)
                ' Every original row must still belong to KontaktID 876 and carry the test case's
                ' original date.
                For Each original As DataRow In rows.Rows
                    If Convert.ToInt64(original("KontaktID"),
                                       CultureInfo.InvariantCulture) <> 876 OrElse
                                           Convert.ToDateTime(original("Datum"),
                                                CultureInfo.InvariantCulture).Date <>
                                                    testCase.OriginalDate Then
                        Throw New InvalidOperationException(
                            "Originalidentitaet hat sich geaendert.")
                    End If
                Next
                ' Earlier corrections are found by the description row this method inserts, whose
                ' Artikeltext starts with the reference text; the LIKE pattern appends % for a
                ' prefix match.
                Dim existingCorrections As DataTable = Read(connection, transaction,
                    "SELECT DISTINCT RENR FROM Rechnungen WHERE KontaktID=@p0 AND RENR<>@p1" &
                    " AND Artikeltext LIKE @p2", 876L, testCase.OriginalNumber,
                    testCase.ReferenceText & "%")
                If existingCorrections.Rows.Count > 1 Then
                    Throw New InvalidOperationException(
                        "Mehrere Korrekturen zu diesem Original vorhanden.")
                End If
                ' A single existing correction is accepted only if it has the expected number; the
                ' rows are re-checked by CreateSnapshot and returned with Created = False. The
                ' Finally block then rolls back, which only releases the locks.
                If existingCorrections.Rows.Count = 1 Then
                    Dim existing As Long = Convert.ToInt64(
                        existingCorrections.Rows(0)("RENR"), CultureInfo.InvariantCulture)
                    If existing <> testCase.CorrectionNumber Then
                        Throw New InvalidOperationException(
                            "Andere vorhandene Korrektur zuerst pruefen.")
                    End If
                    Dim createdRows As DataTable = Read(connection, transaction,
                        "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id" &
                        " FOR UPDATE", existing)
                    RenverelNumberedCorrectionTest.CreateSnapshot(
                        New RenverelInvoiceData With {.InvoiceNumber = existing, .Rows = createdRows},
                        originalData, originalSnapshot)
                    Return New CorrectionRecordCreationResult With {
                        .InvoiceNumber = existing,
                        .OfferNumber = Convert.ToInt64(createdRows.Rows(0)("ANR"),
                                                       CultureInfo.InvariantCulture),
                        .Created = False, .RowCount = createdRows.Rows.Count}
                End If

                ' Both counters are incremented by one but only written back after the inserts
                ' succeed.
                Dim invoiceNumber As Long = Convert.ToInt64(counters.Rows(0)("RNR"),
                                                            CultureInfo.InvariantCulture) + 1L
                Dim offerNumber As Long = Convert.ToInt64(counters.Rows(0)("ANR"),
                                                          CultureInfo.InvariantCulture) + 1L
                ' The invoice number joins the document date as yyMM with the last four digits of
                ' the counter. If yyMM gives "2403" and RNR was 12344, then 12345 Mod 10000 = 2345
                ' and the number is 24032345.
                Dim correctionInvoice As Long =
                    Long.Parse(documentDate.ToString("yyMM", CultureInfo.InvariantCulture) &
                               (invoiceNumber Mod 10000L).ToString("0000", CultureInfo.InvariantCulture),
                               CultureInfo.InvariantCulture)
                ' The offer number uses yy, then "00", then four counter digits, e.g. "24" & "00"
                ' & "0042" gives 24000042.
                Dim correctionOffer As Long =
                    Long.Parse(documentDate.ToString("yy", CultureInfo.InvariantCulture) & "00" &
                               (offerNumber Mod 10000L).ToString("0000", CultureInfo.InvariantCulture),
                               CultureInfo.InvariantCulture)
                ' The computed invoice number must equal the approved correction number, and
                ' neither number may already appear in any row.
                If correctionInvoice <> testCase.CorrectionNumber OrElse
                        Scalar(connection, transaction,
                               "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@p0 OR ANR=@p1",
                               correctionInvoice, correctionOffer) <> 0 Then
                    Throw New InvalidOperationException(
                        "Nummernstand passt nicht zum freigegebenen Korrekturfall." &
                        " Bitte Nummernstand pruefen.")
                End If

                ' Rows are ordered by PosNR ascending, so this takes the first row's PosNR. A
                ' value of 6 puts the description row at 3, and a value of 1 puts it at 0.
                Dim maxPos As Integer = Convert.ToInt32(rows.Rows(0)("PosNR"),
                                                         CultureInfo.InvariantCulture)
                Dim descriptionPos As Integer = If(maxPos > 1, maxPos \ 2, maxPos - 1)
                Dim prepared As New DataTable("PreparedRows")
                ' The id column is left out so the inserts do not carry the original ids.
                For Each column As DataColumn In rows.Columns
                    If column.ColumnName <> "id" Then
                        prepared.Columns.Add(column.ColumnName, column.DataType)
                    End If
                Next
                ' Each original row is copied column by column, then re-pointed at the new numbers
                ' and date, and its payment state and MGLNr_alt are reset.
                For Each row As DataRow In rows.Rows
                    Dim newRow As DataRow = prepared.NewRow()
                    For Each column As DataColumn In prepared.Columns
                        newRow(column.ColumnName) = row(column.ColumnName)
                    Next
                    newRow("RENR") = correctionInvoice
                    newRow("ANR") = correctionOffer
                    newRow("Datum") = documentDate.Date
                    newRow("MGLNr_alt") = 0D
                    newRow("Bezahlt") = False
                    newRow("Bezahlt_am") = DBNull.Value
                    ' Only rows classified as priced lines get their three amounts negated, e.g.
                    ' Einzelpreis 12.5 becomes -12.5; other rows keep their values.
                    If RenverelInvoiceRules.Classify(row) = "priced_line" Then
                        For Each numericColumn As String In {
                                "Einzelpreis", "Nettobetrag", "Bruttobetrag"}
                            newRow(numericColumn) = -Convert.ToDouble(
                                row(numericColumn), CultureInfo.InvariantCulture)
                        Next
                    End If
                    prepared.Rows.Add(newRow)
                Next
                ' The description row starts as a copy of the first prepared row, so it already
                ' has the new numbers and date, and then gets zero amounts and the reference text
                ' that the lookup above searches for.
                Dim descriptionRow As DataRow = prepared.NewRow()
                descriptionRow.ItemArray = CType(prepared.Rows(0).ItemArray.Clone(), Object())
                descriptionRow("PosNR") = descriptionPos
                descriptionRow("Artikel-Nr") = "0"
                descriptionRow("Artikeltext") = testCase.ReferenceText
                descriptionRow("Artikeltext2") = ""
                descriptionRow("Anzahl") = 1D
                descriptionRow("Einzelpreis") = 0D
                descriptionRow("Nettobetrag") = 0D
                descriptionRow("Bruttobetrag") = 0D
                prepared.Rows.Add(descriptionRow)
                ' The prepared rows are checked before anything is written to disk or to the
                ' database.
                RenverelNumberedCorrectionTest.CreateSnapshot(
                    New RenverelInvoiceData With {.InvoiceNumber = correctionInvoice,
                                            .Rows = prepared}, originalData, originalSnapshot)

                ' Each attempt gets its own folder named by a 32-digit GUID; these files stay on
                ' disk even if the transaction is later rolled back.
                Dim auditDirectory As String = Path.Combine(root, "Anlage-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(auditDirectory)
                rows.WriteXml(Path.Combine(auditDirectory, "original-before.xml"), XmlWriteMode.WriteSchema)
                counters.WriteXml(Path.Combine(auditDirectory, "counters-before.xml"), XmlWriteMode.WriteSchema)
                prepared.WriteXml(Path.Combine(auditDirectory, "prepared-correction.xml"), XmlWriteMode.WriteSchema)

                ' The column order here matches ItemArray order, so value i of each row binds to
                ' @pi.
                Dim columnList As String = String.Join(",", prepared.Columns.Cast(Of DataColumn)().
                                                       Select(Function(column) "`" & column.ColumnName & "`"))
                Dim parameterList As String = String.Join(",", Enumerable.Range(0, prepared.Columns.Count).
                                                          Select(Function(index) "@p" & index.ToString(CultureInfo.InvariantCulture)))

                For Each row As DataRow In prepared.Rows
                    ExecuteOne(connection, transaction,
                        "INSERT INTO Rechnungen (" & columnList & ") VALUES (" & parameterList & ")",
                        row.ItemArray)
                Next
                ' The WHERE clause repeats the counter values read under lock, and ExecuteOne
                ' requires exactly one updated row.
                ExecuteOne(connection, transaction,
                    "UPDATE Verwaltung SET RNR=@p0,ANR=@p1 WHERE ID=1 AND RNR=@p2 AND ANR=@p3",
                    invoiceNumber, offerNumber, counters.Rows(0)("RNR"), counters.Rows(0)("ANR"))
                ' The correction is read back inside the transaction and checked again with
                ' CreateSnapshot before commit.
                Dim finalRows As DataTable = Read(connection, transaction,
                    "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id", correctionInvoice)
                RenverelNumberedCorrectionTest.CreateSnapshot(
                    New RenverelInvoiceData With {.InvoiceNumber = correctionInvoice, .Rows = finalRows},
                    originalData, originalSnapshot)
                ' The row count must match what was prepared, and the original rows must serialize
                ' exactly as they did before the inserts.
                If finalRows.Rows.Count <> prepared.Rows.Count OrElse
                        Serialize(Read(connection, transaction,
                            "SELECT * FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR,id",
                            testCase.OriginalNumber)) <> originalBefore Then
                    Throw New InvalidOperationException(
                        "Anlage-/Originalpruefung fehlgeschlagen.")
                End If
                finalRows.WriteXml(Path.Combine(auditDirectory, "created-correction.xml"),
                                   XmlWriteMode.WriteSchema)
                ' completed is set only after a successful commit; every other exit, including the
                ' early return of an existing correction and any exception, reaches the rollback
                ' below.
                transaction.Commit()
                completed = True
                Return New CorrectionRecordCreationResult With {
                    .InvoiceNumber = correctionInvoice, .OfferNumber = correctionOffer,
                    .Created = True, .RowCount = finalRows.Rows.Count}
            Finally
                If Not completed Then
                    Try
                        ' An InvalidOperationException from Rollback is ignored, so it does not
                        ' replace the exception that caused the rollback.
                        transaction.Rollback()
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Try
        End Using
    End Function
End Class
