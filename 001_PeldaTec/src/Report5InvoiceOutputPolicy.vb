''' <summary>
''' Holds one invoice PDF for filing, decides from a configuration row whether the e-invoice format
''' is active, checks that output belongs to the current RENVEREL login, and writes PDFs below a
''' storage root. The storage document validates its contact, date and bare file name once, keeps a
''' private copy of the bytes, and plans its accounting and contact paths through
''' InvoiceFileSystemStorage. Those paths come from an absolute root, and the file is written
''' through a temporary file in the target folder. Output is permitted only when RequireAllowed
''' accepts host, database and port against the LoginForm1 values that Report5OutputEnvironment
''' exposes.
''' </summary>
Public NotInheritable Class Report5InvoiceStorageDocument
    Private ReadOnly content As Byte()

    Public ReadOnly Property InvoiceNumber As String
    Public ReadOnly Property ContactId As Long
    Public ReadOnly Property IssueDate As Date
    Public ReadOnly Property FileName As String
    Public ReadOnly Property IsZugferd As Boolean

    Friend Sub New(number As String, bytes As Byte(), buyerContactId As Long, invoiceDate As Date, documentName As String)
        Me.New(number, bytes, buyerContactId, invoiceDate, documentName, True)
    End Sub

    Friend Sub New(number As String, bytes As Byte(), buyerContactId As Long, invoiceDate As Date, documentName As String, zugferd As Boolean)
        ' In VB a Date equal to Nothing is DateTime.MinValue, so an unset invoice date is rejected
        ' here in the same way as a contact ID of zero or below.
        If buyerContactId <= 0 OrElse invoiceDate = Nothing Then Throw New InvalidOperationException("Zuordnung zur Rechnung fehlt.")
        ' The name must be a bare file name: "a\b.pdf" fails because GetFileName returns only
        ' "b.pdf", and "rechnung.PDF" passes because the extension check ignores case.
        If String.IsNullOrWhiteSpace(documentName) OrElse Not IO.Path.GetFileName(documentName) = documentName OrElse documentName.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 OrElse Not documentName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Ungueltiger PDF-Dokumentenname.")
        _IsZugferd = zugferd
        InvoiceNumber = number
        ContactId = buyerContactId
        ' Only the calendar day is kept, so any time of day passed in is dropped.
        IssueDate = invoiceDate.Date
        FileName = documentName
        ' The array is cloned, so later changes to the caller's array do not alter the stored PDF
        ' or its hash.
        content = CType(bytes.Clone(), Byte())
    End Sub

    Public Function CopyPdfBytes() As Byte()
        ' Each call returns a new copy, so callers cannot modify the content held here.
        Return CType(content.Clone(), Byte())
    End Function

    Public ReadOnly Property Sha256 As String
        Get
            Using digest = Security.Cryptography.SHA256.Create()
                ' The hash is computed again on every read and is returned as 64 lowercase hex
                ' digits with the dashes from BitConverter removed.
                Return BitConverter.ToString(digest.ComputeHash(content)).Replace("-", "").ToLowerInvariant()
            End Using
        End Get
    End Property

    Public Function PlanAccountingPath(root As String, storedAt As Date) As String
        ' The month folder comes from storedAt, not from IssueDate, so the filing month follows
        ' the moment of storage.
        Return IO.Path.Combine(InvoiceFileSystemStorage.AccountingDirectory(root, storedAt), FileName)
    End Function

    Public Function PlanContactDirectory(root As String) As String
        Return InvoiceFileSystemStorage.ContactDirectory(root, ContactId)
    End Function

    Public Sub SaveNewPdf(target As String)
        InvoiceFileSystemStorage.SaveNewPdf(target, content)
    End Sub
End Class

Public NotInheritable Class InvoiceOutputConfiguration
    Public Const ParameterName As String = "E-Rechnungsformat"

    Public Shared Function IsZugferdEnabled(statuses As IList(Of String)) As Boolean
        If statuses Is Nothing OrElse statuses.Count = 0 Then Return False
        If statuses.Count <> 1 Then Throw New InvalidOperationException("E-Rechnungsformat ist mehrfach konfiguriert.")
        ' Only a single row counts, trimmed and compared without case: " Aktiv " gives True, while
        ' "inaktiv", an empty value or no rows give False.
        Return String.Equals((If(statuses(0), "")).Trim(), "aktiv", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Shared Function ReadZugferdEnabled(factory As Func(Of Common.DbConnection), expectedDatabase As String) As Boolean
        If factory Is Nothing OrElse String.IsNullOrWhiteSpace(expectedDatabase) Then Throw New ArgumentException("Explizite Datenbankverbindung erforderlich.")
        Using connection = factory.Invoke()
            ' The factory must supply a fresh, unopened connection, because this method opens it
            ' and disposes it itself.
            If connection Is Nothing OrElse connection.State <> ConnectionState.Closed Then Throw New InvalidOperationException("Neue geschlossene Verbindung erforderlich.")
            connection.Open()
            ' The database name is checked only after Open, so the flag is read from the expected
            ' database and not from whatever the connection string names.
            If Not String.Equals(connection.Database, expectedDatabase, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Falsche Datenbank fuer E-Rechnungsformat.")
            Using command = connection.CreateCommand()
                command.CommandTimeout = 15
                ' LIMIT 2 reads just enough rows for IsZugferdEnabled to reject a duplicated entry
                ' without scanning further.
                command.CommandText = "SELECT `Status` FROM `Konfiguration` WHERE `Name`=@name LIMIT 2"
                Dim parameter = command.CreateParameter()
                parameter.ParameterName = "@name"
                parameter.DbType = DbType.String
                parameter.Value = ParameterName
                command.Parameters.Add(parameter)
                Dim statuses As New List(Of String)()
                Using reader = command.ExecuteReader()
                    Do While reader.Read()
                        ' A NULL status becomes an empty string, so a single NULL row results in
                        ' False.
                        statuses.Add(If(reader.IsDBNull(0), "", Convert.ToString(reader.GetValue(0), Globalization.CultureInfo.InvariantCulture)))
                    Loop
                End Using
                Return IsZugferdEnabled(statuses)
            End Using
        End Using
    End Function
End Class

Public NotInheritable Class Report5OutputEnvironment
    Public Const RegularDebugOutput As Boolean = True

    Public Shared ReadOnly Property Server As String
        Get
            Return LoginForm1.Servername
        End Get
    End Property

    Public Shared ReadOnly Property Database As String
        Get
            Return LoginForm1.DBPeldaTecName
        End Get
    End Property

    Public Shared ReadOnly Property Port As Integer
        Get
            Dim value As Integer
            ' A missing or non-numeric port makes every caller of Port throw, RequireAllowed
            ' included.
            If Not Integer.TryParse(LoginForm1.Port, value) Then Throw New InvalidOperationException("Datenbankport fehlt.")
            Return value
        End Get
    End Property

    Public Shared ReadOnly Property DataDirectory As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PeldaTec", "EInvoice", "Arbeit")
        End Get
    End Property

    Public Shared ReadOnly Property RuntimeDirectory As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EInvoice")
        End Get
    End Property

    Public Shared ReadOnly Property ValidationDirectory As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PeldaTec", "EInvoice", "Pruefungen")
        End Get
    End Property

    Public Shared Function InvoiceListQuery(sql As String) As String
        ' Order matters: all renverel_ names are unified first, then renamed for RENVEREL. The
        ' underscore is a word character, so an existing renverel_rechnungsliste does not match
        ' \brechnungsliste\b and is not prefixed twice.
        Dim value = System.Text.RegularExpressions.Regex.Replace(sql, "(?i)\bbdp_rechnungsliste\b", "Rechnungsliste")
        ' For example, "FROM BDP_Rechnungsliste" becomes "FROM Rechnungsliste" and then "FROM
        ' renverel_rechnungsliste" under the RENVEREL licence. The replacement text is lowercase
        ' whatever the case of the input was.
        If MainForm1.Lizname = "RENVEREL" Then Return System.Text.RegularExpressions.Regex.Replace(value, "(?i)\brechnungsliste\b", "renverel_rechnungsliste")
        Return value
    End Function

    Public Shared Sub RequireRuntimeConnection(host As String, databaseName As String, databasePort As Integer)
        If String.IsNullOrWhiteSpace(host) OrElse
            String.IsNullOrWhiteSpace(databaseName) OrElse
            databasePort < 1 OrElse
            databasePort > 65535 Then
            Throw New InvalidOperationException("Die aktuelle Datenbankverbindung ist unvollständig.")
        End If
    End Sub

    Public Shared Sub RequireAllowed(host As String, databaseName As String, databasePort As Integer, enabled As Boolean)
        ' The completeness check runs first, so empty or out-of-range values produce the
        ' incompleteness message rather than the mismatch message.
        RequireRuntimeConnection(host, databaseName, databasePort)
        ' Output requires the flag, the RENVEREL licence and the same host, database and port as
        ' the current login.
        If Not enabled OrElse
            Not MainForm1.Lizname = "RENVEREL" OrElse
            Not String.Equals(host, Report5OutputEnvironment.Server, StringComparison.OrdinalIgnoreCase) OrElse
            Not String.Equals(databaseName, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) OrElse
            databasePort <> Report5OutputEnvironment.Port Then
            Throw New InvalidOperationException("Die Rechnung gehört nicht zur aktuellen RENVEREL-Datenbankverbindung.")
        End If
    End Sub

End Class

Public NotInheritable Class InvoiceFileSystemStorage
    Private Shared Function AbsoluteRoot(root As String) As String
        ' Drive-relative and root-only forms are rejected: "\Ablage" has root "\" of length 1, and
        ' "C:Ablage" has root "C:", so both throw, while "C:\Ablage" and "\\server\share\Ablage"
        ' pass.
        If String.IsNullOrWhiteSpace(root) OrElse
           Not IO.Path.IsPathRooted(root) OrElse
           IO.Path.GetPathRoot(root).Length <= 1 OrElse
           IO.Path.GetPathRoot(root).EndsWith(":", StringComparison.Ordinal) Then
            Throw New InvalidOperationException("Absoluter Ablage-Basispfad erforderlich.")
        End If
        Return IO.Path.GetFullPath(root)
    End Function

    Public Shared Function AccountingDirectory(root As String, storedAt As Date) As String
        ' The folder name is the four-digit year, an underscore and the two-digit month, formatted
        ' with the invariant culture so the result does not depend on the user's locale.
        Return IO.Path.Combine(AbsoluteRoot(root), storedAt.ToString("yyyy_MM", Globalization.CultureInfo.InvariantCulture))
    End Function

    Public Shared Function ContactDirectory(root As String, contactId As Long) As String
        If contactId <= 0 Then Throw New InvalidOperationException("Kontakt-ID fuer Dateisystemablage fehlt.")
        ' Contact 42 under root "D:\Ablage" gives "D:\Ablage\42".
        Return IO.Path.Combine(AbsoluteRoot(root), contactId.ToString(Globalization.CultureInfo.InvariantCulture))
    End Function

    Public Shared Sub SaveChosenPdf(target As String, content As Byte())
        If content Is Nothing OrElse content.Length = 0 OrElse Not IO.Path.IsPathRooted(target) Then Throw New InvalidOperationException("PDF-Datei oder Zielpfad fehlt.")
        target = IO.Path.GetFullPath(target)
        If Not String.Equals(IO.Path.GetExtension(target), ".pdf", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("PDF-Zieldatei erforderlich.")
        Dim directory = IO.Path.GetDirectoryName(target)
        ' Unlike SaveNewPdf, a missing target folder is created here.
        IO.Directory.CreateDirectory(directory)
        ' The temporary file sits in the target folder, so the following Replace or Move stays on
        ' one volume.
        Dim temporary = IO.Path.Combine(directory, Guid.NewGuid().ToString("N") & ".tmp")
        Try
            IO.File.WriteAllBytes(temporary, content)
            If IO.File.Exists(target) Then
                ' A Nothing backup name makes Replace overwrite the existing file without keeping
                ' a backup copy.
                IO.File.Replace(temporary, target, Nothing)
            Else
                IO.File.Move(temporary, target)
            End If
        Finally
            ' The temporary file remains only if the write, Replace or Move failed, and in that
            ' case it is removed here.
            If IO.File.Exists(temporary) Then IO.File.Delete(temporary)
        End Try
    End Sub

    Public Shared Sub SaveNewPdf(target As String, content As Byte())
        If content Is Nothing OrElse content.Length = 0 Then Throw New InvalidOperationException("Leere PDF wird nicht gespeichert.")
        ' A relative target is resolved against the current working directory, because this method
        ' does not require a rooted path.
        target = IO.Path.GetFullPath(target)
        If Not String.Equals(IO.Path.GetExtension(target), ".pdf", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("PDF-Zieldatei erforderlich.")
        If IO.File.Exists(target) Then Throw New InvalidOperationException("Vorhandene Datei wird nicht ueberschrieben.")
        Dim directory = IO.Path.GetDirectoryName(target)
        ' The folder is not created here, so callers must create the folder or pick an existing
        ' one first.
        If Not IO.Directory.Exists(directory) Then Throw New InvalidOperationException("Zielordner fehlt.")
        Dim temporary = IO.Path.Combine(directory, Guid.NewGuid().ToString("N") & ".tmp")
        Try
            IO.File.WriteAllBytes(temporary, content)
            ' File.Move throws if the target has appeared since the existence check, so an
            ' existing file is still not overwritten.
            IO.File.Move(temporary, target)
        Finally
            If IO.File.Exists(temporary) Then IO.File.Delete(temporary)
        End Try
    End Sub

End Class
