' Loads the lines of one invoice or offer, its single buyer contact and at most one
' additional-address record, all inside one read-only repeatable-read transaction. Read and
' ReadOffer differ only in whether lines are selected by invoice number or by offer number. For
' offers, the invoice number is taken from the rows. The order matters: validate the arguments,
' open a fresh connection, confirm the database, set the isolation level, start the transaction,
' query and check, then roll back.
Imports System.Data.Common
Imports System.Globalization

''' <summary>
''' Laedt Rechnungsdaten verbindungsweise aus einer einzigen consistent snapshot-Transaktion.
''' </summary>
Public NotInheritable Class RenverelInvoiceDataReader
    Public Function Read(connectionFactory As Func(Of DbConnection), expectedDatabase As String, invoiceNumber As Long) As RenverelInvoiceData
        Return ReadCore(connectionFactory, expectedDatabase, invoiceNumber, False)
    End Function

    Public Function ReadOffer(connectionFactory As Func(Of DbConnection), expectedDatabase As String, offerNumber As Long) As RenverelInvoiceData
        Return ReadCore(connectionFactory, expectedDatabase, offerNumber, True)
    End Function

    ''' <summary>
    ''' Every check throws, and no partial result is ever returned. In offer mode, invoiceNumber
    ''' holds the offer number on entry and is replaced by the shared RENR value before the result
    ''' is built.
    ''' </summary>
    Private Function ReadCore(connectionFactory As Func(Of DbConnection), expectedDatabase As String, invoiceNumber As Long, byOffer As Boolean) As RenverelInvoiceData
        If connectionFactory Is Nothing Then Throw New ArgumentNullException(NameOf(connectionFactory))
        If String.IsNullOrWhiteSpace(expectedDatabase) OrElse invoiceNumber <= 0 Then Throw New ArgumentException("Explizite Datenbank und Rechnungsnummer erforderlich.")
        Dim connection = connectionFactory.Invoke()
        If connection Is Nothing Then Throw New InvalidOperationException("Keine Datenbankverbindung bereitgestellt.")
        ' The factory must hand over an unopened connection, because this method opens it and
        ' disposes it through the Using block.
        If connection.State <> ConnectionState.Closed Then Throw New InvalidOperationException("Eine neue, geschlossene Verbindung wird benoetigt.")
        Using connection
            connection.Open()
            ' The comparison ignores case, so "Shop" and "shop" both pass. Any other database name
            ' aborts before a query runs.
            If Not String.Equals(connection.Database, expectedDatabase, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Ausgewaehlte Datenbank stimmt nicht mit dem erwarteten Testziel ueberein.")
            ' This must come before START TRANSACTION, since it sets the level for the next
            ' transaction on the session. It makes the line, buyer and address queries read one
            ' consistent state.
            Execute(connection, "SET TRANSACTION ISOLATION LEVEL REPEATABLE READ")
            Execute(connection, "START TRANSACTION READ ONLY")
            Try
                ' The column name comes only from two fixed literals, and the number is bound as a
                ' parameter. LIMIT 2001 fetches one row beyond the allowed maximum, so more than
                ' 2000 lines can be detected.
                Dim rows = SelectRows(connection, "SELECT `id`,`KontaktID`,`RENR`,`ANR`,`PosNR`,`Artikel-Nr`,`Datum`,`Artikeltext`,`Artikeltext2`,`Einheit`,`Anzahl`,`Einzelpreis`,`MWST`,`Nettobetrag`,`Bruttobetrag`,`MGLNr_alt`,`Bezahlt`,`Bezahlt_am` FROM `Rechnungen` WHERE " & If(byOffer, "`ANR`", "`RENR`") & "=@value ORDER BY `PosNR` LIMIT 2001", invoiceNumber)
                If rows.Rows.Count = 0 OrElse rows.Rows.Count > 2000 Then Throw New InvalidOperationException("Rechnung nicht gefunden oder zu viele Zeilen.")
                If byOffer Then
                    ' All offer lines must carry the same RENR. Zero is accepted here and becomes
                    ' the returned InvoiceNumber.
                    Dim invoiceNumbers = System.Linq.Enumerable.ToArray(System.Linq.Enumerable.Distinct(System.Data.DataTableExtensions.AsEnumerable(rows).Select(Function(row) Convert.ToInt64(row("RENR"), CultureInfo.InvariantCulture))))
                    If invoiceNumbers.Length <> 1 OrElse invoiceNumbers(0) < 0 Then Throw New InvalidOperationException("Angebot enthaelt unterschiedliche Rechnungsnummern.")
                    invoiceNumber = invoiceNumbers(0)
                End If
                ' Every line must name the same positive KontaktID. For example, rows with 7, 7
                ' and 8 fail.
                Dim buyerIds = System.Linq.Enumerable.ToArray(System.Linq.Enumerable.Distinct(System.Data.DataTableExtensions.AsEnumerable(rows).Select(Function(row) Convert.ToInt64(row("KontaktID"), CultureInfo.InvariantCulture))))
                If buyerIds.Length <> 1 OrElse buyerIds(0) <= 0 Then Throw New InvalidOperationException("Empfaenger nicht eindeutig.")
                ' LIMIT 2 is enough to tell one match from duplicates. Exactly one contact is
                ' required, while the additional address may be missing or appear once.
                Dim buyers = SelectRows(connection, "SELECT `ID`,`Vorname`,`Name`,`Firma`,`Firma_Zusatz`,`Adresse`,`Adresse_Zusatz`,`PLZ`,`Ort`,`Land` FROM `Kontaktliste` WHERE `ID`=@value LIMIT 2", buyerIds(0))
                Dim additionalAddresses = SelectRows(connection, "SELECT `KontaktID`,`Adresse Zusatz2` FROM `Sonstigedaten` WHERE `KontaktID`=@value LIMIT 2", buyerIds(0))
                If buyers.Rows.Count <> 1 OrElse additionalAddresses.Rows.Count > 1 Then Throw New InvalidOperationException("Empfaenger oder Adresszusatz nicht eindeutig.")
                Return New RenverelInvoiceData() With {.InvoiceNumber = invoiceNumber, .Rows = rows, .Buyers = buyers, .AdditionalAddresses = additionalAddresses}
            Finally
                ' Runs on both return and exception, so the transaction never stays open on the
                ' connection before it is disposed.
                Execute(connection, "ROLLBACK")
            End Try
        End Using
    End Function

    Private Shared Sub Execute(connection As DbConnection, sql As String)
        Using command = connection.CreateCommand()
            command.CommandText = sql
            command.CommandTimeout = 15
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function SelectRows(connection As DbConnection, sql As String, value As Long) As DataTable
        Using command = connection.CreateCommand()
            command.CommandText = sql
            command.CommandTimeout = 15
            Dim parameter = command.CreateParameter()
            parameter.ParameterName = "@value"
            parameter.DbType = DbType.Int64
            parameter.Value = value
            command.Parameters.Add(parameter)
            Using reader = command.ExecuteReader()
                Dim table As New DataTable()
                table.Load(reader)
                Return table
            End Using
        End Using
    End Function
End Class
