' Prepares and guards Report5 invoice output for the invoice report form. At load,
' TryInitializeReport5Invoice clears all preview state and routes to a standing, final, advance or
' partial-correction preview. For RENVEREL invoice paper it reads the invoice, reserving an
' invoice number when only an offer exists, then builds either a ZUGFeRD report or leaves the
' plain PDF path to ConfigurePlainInvoiceTestPreview. The flags normalInvoiceTest,
' normalInvoiceZugferdEnabled and normalInvoicePdfOnly are set during initialization and read
' later by the save and mail helpers, which re-check licence, print flags, invoice number and
' resolved database before acting. Connection strings come from substituting login values into the
' stored template, and those that open connections turn pooling off.
Imports Devart.Data.MySql
Imports System.Data.Common
Imports System.IO
Imports System.Globalization

Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

#Region "Normale Report5-Testrechnung (PDF)"

    ''' <summary>
    ''' Speichert die angezeigte Rechnung über einen Speicherdialog als PDF.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        ' When TrySaveNormalInvoiceTest reports that it handled the save, the generic PDF path
        ' below is skipped entirely.
        If TrySaveNormalInvoiceTest(True) Then Return
        ' This permission is checked once before rendering and again after the dialog closes, so a
        ' file is only written if output is still allowed at that moment.
        If Not AllowSpecialCustomerOutput() Then Return
        If BlockNormalInvoiceTestTransport() Then Return
        Dim saveDialog As New SaveFileDialog()
        Dim pdfFilePath As String
        Dim Rechnung As Byte()
        Dim PfadDatei As String
        Dim Tag As String
        Me.Cursor = Cursors.WaitCursor
        If MainForm1.Lizname = "RENVEREL" Then
            ' The PDF is rendered before the dialog opens, so it is built even if the user
            ' cancels. Only the RENVEREL licence uses report5; every other licence uses report6.
            Rechnung = RenderPdfDocument(report5)
        Else
            Rechnung = RenderPdfDocument(report6)
        End If


        ' Month returns 1 to 12, converted to a string here; the ladder below pads only single
        ' digits, so March becomes "03" while 10 to 12 stay as they are.
        Tag = Month(Now)

        If Tag = "1" Then
            Tag = "01"
        End If
        If Tag = "2" Then
            Tag = "02"
        End If
        If Tag = "3" Then
            Tag = "03"
        End If
        If Tag = "4" Then
            Tag = "04"
        End If
        If Tag = "5" Then
            Tag = "05"
        End If
        If Tag = "6" Then
            Tag = "06"
        End If
        If Tag = "7" Then
            Tag = "07"
        End If
        If Tag = "8" Then
            Tag = "08"
        End If
        If Tag = "9" Then
            Tag = "09"
        End If

        ' The suggested file name is the report's Name plus ".pdf", taken from the same report
        ' that was rendered above, so name and content match.
        If MainForm1.Lizname = "RENVEREL" Then
            pdfFilePath = report5.Name & ".pdf"
        Else
            pdfFilePath = report6.Name & ".pdf"
        End If

        saveDialog.Filter = "Alle Dateien(*.pdf)|*.pdf"
        saveDialog.FileName = pdfFilePath

        ' Kalendermonat immer zweistellig übergeben.
        saveDialog.InitialDirectory = System.Configuration.ConfigurationManager.AppSettings("FiBupfad") & Year(Now) & "_" & Tag
        Dim saveFileDia As DialogResult = saveDialog.ShowDialog()
        If saveFileDia = Windows.Forms.DialogResult.OK Then
            If Not AllowSpecialCustomerOutput() Then
                Me.Cursor = Cursors.Default
                Return
            End If
            PfadDatei = saveDialog.FileName
            ' FileMode.Create overwrites an existing file of the same name without asking again,
            ' beyond whatever the save dialog itself does.
            Using fs As New FileStream(PfadDatei, FileMode.Create)
                fs.Write(Rechnung, 0, Rechnung.Length)
                fs.Close()
            End Using
        End If
        ' The cursor is reset on both the OK and the cancel path; only the early return inside the
        ' OK branch resets it on its own.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prüft, dass der Mailtest nur für die freigegebene Report5-Testrechnung und die festgelegte Testdatenbank läuft.
    ''' </summary>
    Private Sub RequireInvoiceMailTestContext(Optional expectedNumber As String = Nothing)
        ' Numbered correction tests have their own context check and skip every invoice rule
        ' below.
        If numberedCorrectionTest Then
            RequireNumberedCorrectionTransportContext(expectedNumber)
            Return
        End If
        RequireReport5OutputEnvironment()
        ' The mail test needs all of these: a ZUGFeRD test invoice that is not PDF-only, a
        ' prepared export and report, the RENVEREL licence, and invoice printing without blank or
        ' delivery-note printing.
        If Not normalInvoiceTest OrElse normalInvoicePdfOnly OrElse invoiceExport Is Nothing OrElse report5 Is Nothing _
           OrElse MainForm1.Lizname <> "RENVEREL" OrElse Not MainForm1.RPrint OrElse MainForm1.LPrint _
           OrElse MainForm1.RPrint_Blanko OrElse MainForm1.LPrint_Blanko OrElse
           Not IsAllowedReadTestInvoice(Convert.ToInt64(MainForm1.AktReNr, CultureInfo.InvariantCulture)) Then
            Throw New InvalidOperationException("Nur die freigegebenen Report5-Testrechnungen sind erlaubt.")
        End If
        ' AktReNr is normalised through Int64, so "0042" and "42" both give "R42"; a caller that
        ' captured "R42" before sending fails here if the form has switched invoices since.
        If expectedNumber IsNot Nothing AndAlso
           expectedNumber <> "R" & Convert.ToInt64(MainForm1.AktReNr, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture) Then
            Throw New InvalidOperationException("Rechnung wurde waehrend des Mailtests gewechselt.")
        End If

        ' The return value is discarded; the call is made only for its exception when the resolved
        ' connection is not the approved one.
        CheckedInvoiceMailConnectionString()
    End Sub

    ''' <summary>
    ''' Liefert die geprüfte Verbindungszeichenfolge der Testdatenbank ohne Pooling.
    ''' </summary>
    Private Shared Function CheckedInvoiceMailConnectionString() As String
        Dim value As String = My.Settings.PELDATECConnectionString1
        ' The stored template holds the placeholders XXX, YYY, ZZZ and PPP, which are replaced
        ' with server, database name, port and password from the login form.
        value = value.Replace("XXX", LoginForm1.Servername) _
            .Replace("YYY", LoginForm1.DBPeldaTecName) _
            .Replace("ZZZ", LoginForm1.Port) _
            .Replace("PPP", LoginForm1.PWRenverelMgtuser)
        Dim builder As New MySqlConnectionStringBuilder(value)
        ' ReadTestServer, ReadTestDatabase and ReadTestPort return the same login values
        ' substituted above, so this passes when the template takes host, database and port from
        ' the placeholders, and throws when it fixes other values.
        If Not String.Equals(builder.Host, ReadTestServer, StringComparison.OrdinalIgnoreCase) OrElse
           Not String.Equals(builder.Database, ReadTestDatabase, StringComparison.OrdinalIgnoreCase) OrElse
           builder.Port <> ReadTestPort Then
            Throw New InvalidOperationException("Mailtest nur mit der festgelegten Testdatenbank.")
        End If

        ' With pooling off, each open creates its own physical connection and nothing from this
        ' string is reused from the pool.
        builder.Pooling = False
        Return builder.ConnectionString
    End Function

    ''' <summary>
    ''' Liest die SMTP-Daten ausschließlich lesend aus der Konfigurationstabelle der Testdatenbank.
    ''' </summary>
    Private Shared Function ReadInvoiceMailTestSettings() As Dictionary(Of String, String)
        ' Keys are compared case-insensitively, so "SMTPHost" and "smtphost" count as the same
        ' setting.
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using connection As New Devart.Data.MySql.MySqlConnection(CheckedInvoiceMailConnectionString())
            connection.Open()
            ' The database is checked again after Open, on the live connection rather than only on
            ' the connection string.
            If Not String.Equals(connection.Database, ReadTestDatabase, StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Falsche Testdatenbank.")
            End If

            Using command As Devart.Data.MySql.MySqlCommand = connection.CreateCommand()
                command.CommandTimeout = 15
                command.CommandText =
                    "SELECT `Name`,`Alias_Inhalt` FROM `Konfiguration` WHERE `Name` IN ('smtpfrom','smtpuser','smtppass','smtphost')"
                Using reader As Devart.Data.MySql.MySqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim key As String = Convert.ToString(reader.GetValue(0), CultureInfo.InvariantCulture).Trim()
                        Dim value As String = Convert.ToString(reader.GetValue(1), CultureInfo.InvariantCulture).Trim()
                        ' Values are trimmed first, so a blank or whitespace-only value is
                        ' rejected, as is a second row for a key already read, including one
                        ' differing only in case.
                        If value = "" OrElse result.ContainsKey(key) Then
                            Throw New InvalidOperationException("SMTP-Einstellung fehlt oder ist mehrdeutig.")
                        End If
                        result.Add(key, value)
                    End While
                End Using
            End Using
        End Using

        ' The query can only return the four named keys and duplicates already throw, so a count
        ' of 4 means each setting was found exactly once; fewer means one row is missing.
        If result.Count <> 4 Then
            Throw New InvalidOperationException("SMTP-Einstellungen unvollstaendig.")
        End If
        Return result
    End Function

    ''' <summary>
    ''' Erzeugt den SHA-256-Kontrollwert der übergebenen Bytes.
    ''' </summary>
    Private Shared Function InvoiceMailHash(bytes As Byte()) As String
        Using algorithm = System.Security.Cryptography.SHA256.Create()
            ' BitConverter gives upper-case pairs joined by dashes, such as "0A-FF"; removing
            ' dashes and lowering yields "0aff", so a SHA-256 hash becomes 64 lower-case hex
            ' characters.
            Return BitConverter.ToString(algorithm.ComputeHash(bytes)).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    ''' <summary>
    ''' Setzt Betreff, Text und Anhangsnamen der Korrektur-Testmail und liefert das Verzeichnis der Mailtests.
    ''' </summary>
    Private Function ConfigureCorrectionTestMail(message As System.Net.Mail.MailMessage, number As String) As String
        RequireNumberedCorrectionTransportContext(number)
        ' Exactly one attachment is required because only Attachments(0) is renamed below.
        If message Is Nothing OrElse message.Attachments.Count <> 1 Then
            Throw New InvalidOperationException("Ein geprüfter PDF-Anhang ist erforderlich.")
        End If
        ' Only the area "Teilkorrekturen" counts as partial; any other area produces the
        ' full-correction wording.
        Dim [partial] As Boolean = CorrectionTestArea() = "Teilkorrekturen"
        ' For a partial correction numbered R42 the subject reads "[TEST - NICHT BUCHEN]
        ' ZUGFeRD-Teilkorrektur R42".
        message.Subject = "[TEST - NICHT BUCHEN] ZUGFeRD-" &
            If([partial], "Teilkorrektur ", "Korrekturrechnung ") & number
        message.Body = If([partial],
            "Technischer Test der Teilkorrektur " & number & " aus der Testdatenbank. Nicht buchen oder weiterleiten.",
            "Technischer Test einer vollstaendigen Korrekturrechnung aus der Testdatenbank. Nicht buchen oder weiterleiten.")
        message.Attachments(0).Name = "Korrekturrechnung_" & number & ".pdf"
        ' The folder path is only built here, as DataDirectory\area\number\Mailtests; this method
        ' does not create it.
        Return Path.Combine(Report5OutputEnvironment.DataDirectory, CorrectionTestArea(), number, "Mailtests")
    End Function

    Private Function TrySendNormalInvoiceTest() As Boolean
        ' Returns True only when the preview action "MAIL" was advanced; otherwise the caller goes
        ' on with its own handling.
        If TryAdvancePreviewAction("MAIL") Then Return True
        Return False
    End Function

    ''' <summary>
    ''' These properties read the login form on every access, so they always reflect the current
    ''' login values rather than a cached copy.
    ''' </summary>
    Private Shared ReadOnly Property ReadTestServer As String
        Get
            Return LoginForm1.Servername
        End Get
    End Property

    Private Shared ReadOnly Property ReadTestDatabase As String
        Get
            Return LoginForm1.DBPeldaTecName
        End Get
    End Property

    Private Shared ReadOnly Property ReadTestPort As Integer
        Get
            ' Integer.Parse throws FormatException for a port that is not a plain number, which
            ' also makes the connection checks that read ReadTestPort throw.
            Return Integer.Parse(LoginForm1.Port, CultureInfo.InvariantCulture)
        End Get
    End Property

    Private Shared ReadOnly Property ReadTestDataDirectory As String
        Get
            Return Report5OutputEnvironment.RuntimeDirectory
        End Get
    End Property

    Private Shared Function IsAllowedReadTestInvoice(number As Long) As Boolean
        ' Besides a positive number, only the general Report5-defaults.json switch is consulted
        ' here; no per-invoice file is read.
        Return number > 0 AndAlso RenverelInvoiceMappingFile.IsGeneralEnabled(GeneralMappingPath())
    End Function

    Private Shared Function MappingPath(number As Long) As String
        If number <= 0 Then Throw New InvalidOperationException("Ungueltige Rechnungsnummer.")
        ' For invoice 42 this gives "R42-confirmed.json" in the runtime directory; zero or
        ' negative numbers throw instead of producing a name.
        Return Path.Combine(ReadTestDataDirectory, "R" & number.ToString(CultureInfo.InvariantCulture) & "-confirmed.json")
    End Function

    Private Shared Function GeneralMappingPath() As String
        Return Path.Combine(ReadTestDataDirectory, "Report5-defaults.json")
    End Function

    Private Shared Function ReadInvoiceTestMapping(data As RenverelInvoiceData) As RenverelInvoiceMappingOptions
        ' The automatic mapping is built from the invoice data combined with the general defaults
        ' file, read fresh on each call.
        Return RenverelReport5AutomaticMapping.Create(data, RenverelInvoiceMappingFile.ReadGeneral(GeneralMappingPath()))
    End Function

    Private Shared Sub RequireReport5OutputEnvironment()
        Dim value As String = My.Settings.PELDATECConnectionString1
        value = value.Replace("XXX", LoginForm1.Servername) _
            .Replace("YYY", LoginForm1.DBPeldaTecName) _
            .Replace("ZZZ", LoginForm1.Port) _
            .Replace("PPP", LoginForm1.PWRenverelMgtuser)
        Dim builder As New MySqlConnectionStringBuilder(value)
        ' Host, database and port are taken from the resolved string and handed to
        ' Report5OutputEnvironment for its runtime check, without opening a connection.
        Report5OutputEnvironment.RequireRuntimeConnection(builder.Host, builder.Database, builder.Port)
    End Sub

    ''' <summary>
    ''' Setzt die Vorschauzustände zurück und bereitet je nach Belegart die Report5-Ausgabe vor.
    ''' </summary>
    Private Function TryInitializeReport5Invoice() As Boolean
        Dim reservedNumber As Long
        ' The print button is re-shown when any preview flag from an earlier run was still set;
        ' this must come before the reset below, which clears those flags.
        If Not (Not standingPreview AndAlso Not advancePreview AndAlso Not advanceOfferPreview) OrElse
           finalInvoicePreview Then
            ReportViewer1.ShowPrintButton = True
        End If
        ' Every preview and correction field is cleared so that a reopened invoice cannot pick up
        ' report, number or data from the previous one.
        standingPreview = False
        standingPreviewReport = Nothing
        standingPreviewTerms = Nothing
        standingPreviewNumber = Nothing
        standingPreviewContent = Nothing
        advancePreview = False
        advanceOfferPreview = False
        finalInvoicePreview = False
        finalPreviewData = Nothing
        finalPreviewNumbers = Nothing
        finalPreviewReport = Nothing
        finalPreviewDocument = Nothing
        finalPreviewPdfPath = Nothing
        advancePreviewReport = Nothing
        advancePreviewNumber = Nothing
        ResetCorrectionFormState()

        Try
            ' Routing order matters: standing previews first, then a final request taken from
            ' DocumentOutputChoice or rebuilt from the numbered request in the runtime directory,
            ' then advance-offer, then advance previews.
            If DocumentOutputChoice.IsCurrentStandingPreview() OrElse
               DocumentOutputChoice.IsCurrentStandingOfferPreview() Then
                InitializeStandingPreview()
                Return True
            End If

            Dim finalRequest As FinalInvoicePreviewRequest =
                DocumentOutputChoice.TakeFinalPreview()
            If finalRequest Is Nothing Then
                finalRequest = DocumentOutputChoice.CurrentNumberedFinalRequest(
                    Report5OutputEnvironment.RuntimeDirectory)
            End If
            If finalRequest IsNot Nothing Then
                InitializeFinalInvoicePreview(finalRequest)
                Return True
            End If
            If DocumentOutputChoice.IsCurrentAdvanceOfferPreview() Then
                InitializeAdvanceOfferPreview()
                Return True
            End If
            If DocumentOutputChoice.IsCurrentAdvancePreview() Then
                InitializeAdvancePreview()
                Return True
            End If
        Catch ex As Exception
            ' Any failure while reading the stored document type stops initialization; Close is
            ' posted through BeginInvoke so the form closes after the current call returns, and
            ' True keeps the caller from continuing.
            CorrectionDialogMessages.Show(Me, "Die gespeicherte Belegart konnte nicht geprüft werden (" & ex.GetType().Name &
                "). Bitte die Rechnung erneut öffnen.", "Report5", MessageBoxButtons.OK, MessageBoxIcon.None,
                MessageBoxDefaultButton.Button1)
            BeginInvoke(New Action(AddressOf Close))
            Return True
        End Try

        ' When output choice is active and any invoice or delivery-note print flag is set,
        ' AllowCurrentOutput can refuse, and the form then closes instead of continuing.
        If DocumentOutputChoice.IsEnabledForCurrentLogin() AndAlso
            (MainForm1.RPrint OrElse MainForm1.RPrint_Blanko OrElse
             MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) AndAlso
            Not DocumentOutputChoice.AllowCurrentOutput(Me) Then
            BeginInvoke(New Action(AddressOf Close))
            Return True
        End If

        ' False tells the caller that Report5 output does not apply, either because the licence is
        ' not RENVEREL or because invoice paper was not selected.
        If MainForm1.Lizname <> "RENVEREL" OrElse Not DocumentOutputChoice.IsInvoicePaperSelected() Then Return False
        ' Start pessimistic: outputs stay disabled and PDF-only stays set until a later step
        ' succeeds and enables them.
        normalInvoiceTest = True
        normalInvoiceZugferdEnabled = False
        normalInvoiceContactId = 0
        normalInvoiceIssueDate = Date.MinValue
        normalInvoicePdfOnly = True
        Button1.Enabled = False
        RadButton1.Enabled = False
        RadButton2.Enabled = False
        RadButton3.Visible = False
        ReportViewer1.ShowExportButton = False
        Try
            RequireReport5OutputEnvironment()
            Dim billing As String = Convert.ToString(MainForm1.AktReNr, CultureInfo.InvariantCulture).Trim()
            ' An empty AktReNr leaves reservedNumber at 0 and selects the offer path below;
            ' NumberStyles.None rejects signs, spaces and separators, so " 42" or "-5" throw.
            If billing <> "" AndAlso Not Long.TryParse(billing, NumberStyles.None, CultureInfo.InvariantCulture, reservedNumber) Then Throw New InvalidOperationException("Ungueltige Rechnungsnummer.")
            If reservedNumber < 0 Then
                Throw New InvalidOperationException("Ungueltige Rechnungsnummer.")
            End If

            Dim value As String = My.Settings.PELDATECConnectionString1
            value = value.Replace("XXX", LoginForm1.Servername) _
                .Replace("YYY", LoginForm1.DBPeldaTecName) _
                .Replace("ZZZ", LoginForm1.Port) _
                .Replace("PPP", LoginForm1.PWRenverelMgtuser)
            Dim builder As New MySqlConnectionStringBuilder(value)
            If Not String.Equals(builder.Host, ReadTestServer, StringComparison.OrdinalIgnoreCase) OrElse
               Not String.Equals(builder.Database, ReadTestDatabase, StringComparison.OrdinalIgnoreCase) OrElse
               builder.Port <> ReadTestPort Then
                Throw New InvalidOperationException("Die Verbindung entspricht nicht der freigegebenen Datenbank.")
            End If

            builder.Pooling = False
            ' Each call of connect returns a new, unopened connection with pooling off; every
            ' reader and the reservation callback open and dispose their own.
            Dim connect As Func(Of DbConnection) = Function() New MySqlConnection(builder.ConnectionString)
            ' With ZUGFeRD disabled, normalInvoiceTest stays True and normalInvoiceZugferdEnabled
            ' stays False, which is exactly the case ConfigurePlainInvoiceTestPreview handles
            ' later.
            If Not InvoiceOutputConfiguration.ReadZugferdEnabled(connect, ReadTestDatabase) Then
                Return False
            End If

            normalInvoiceZugferdEnabled = True
            ' Without an invoice number, the offer gets the next one of the invoice number range,
            ' written to its rows in one transaction. A result of 0 closes the form; otherwise
            ' AktReNr is updated so later number checks use it.
            If reservedNumber = 0 Then
                Dim offerNumber As Long
                If Not Long.TryParse(Convert.ToString(MainForm1.AktANr, CultureInfo.InvariantCulture),
                    NumberStyles.None, CultureInfo.InvariantCulture, offerNumber) OrElse
                    offerNumber <= 0 Then
                    Throw New InvalidOperationException("Angebotsnummer fehlt.")
                End If

                Dim offerData As RenverelInvoiceData = New RenverelInvoiceDataReader().ReadOffer(connect,
                    ReadTestDatabase, offerNumber)
                reservedNumber = Report5OfferInvoicePreparation.Resolve(offerData,
                    RenverelInvoiceMappingFile.ReadGeneral(GeneralMappingPath()), Date.Today,
                    Function()
                        Using connection = connect()
                            connection.Open()
                            ' Serializable isolation together with SELECT … FOR UPDATE locks the
                            ' Verwaltung row, so two concurrent reservations cannot read the same
                            ' counter.
                            Using transaction = connection.BeginTransaction(IsolationLevel.Serializable)
                                Dim counter = CorrectionRecordCreator.Scalar(connection, transaction, "SELECT RNR FROM Verwaltung WHERE ID=1 FOR UPDATE") + 1
                                ' The number is yyMM followed by the counter modulo 10000 in four
                                ' digits: a counter of 41 gives yyMM0041, and 12345 gives
                                ' yyMM2345.
                                Dim number = Long.Parse(Date.Today.ToString("yyMM", CultureInfo.InvariantCulture) & (counter Mod 10000L).ToString("0000", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
                                ' The raw counter, not the composed number, is written back as the
                                ' new RNR.
                                CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Verwaltung SET RNR=@p0 WHERE ID=1", counter)
                                ' Only rows matching both id and this offer number receive the new
                                ' invoice number and today's date; leaving the Using block without
                                ' Commit rolls all of it back.
                                For Each row As DataRow In offerData.Rows.Rows
                                    CorrectionRecordCreator.ExecuteOne(connection, transaction, "UPDATE Rechnungen SET RENR=@p0,Datum=@p1 WHERE id=@p2 AND ANR=@p3", number, Date.Today, row("id"), offerNumber)
                                Next
                                transaction.Commit()
                                Return number
                            End Using
                        End Using
                    End Function)
                If reservedNumber = 0 Then
                    BeginInvoke(New Action(AddressOf Close))
                    Return True
                End If
                MainForm1.AktReNr = reservedNumber.ToString(CultureInfo.InvariantCulture)
            End If

            Dim data As RenverelInvoiceData = New RenverelInvoiceDataReader().Read(connect, ReadTestDatabase, reservedNumber)
            ' An invoice that references a correction in either variant goes to the
            ' partial-correction output, which is told whether the True variant applies.
            If GeneralPartialCorrectionOutput.HasReference(data, False) OrElse
                GeneralPartialCorrectionOutput.HasReference(data, True) Then
                InitializeGeneralPartialCorrectionOutput(data, connect, builder.Host, builder.Database,
                    builder.Port, GeneralPartialCorrectionOutput.HasReference(data, True))
                Return True
            End If
            ' If the general mapping is not enabled, the title still shows the invoice number so
            ' the user can see which invoice was stopped.
            If Not IsAllowedReadTestInvoice(reservedNumber) Then
                Text = "Report5 - R" & reservedNumber.ToString(CultureInfo.InvariantCulture)
                Cursor = Cursors.Default
                MessageBox.Show(Me,
                    "Die allgemeinen Rechnungsdaten oder die Zuordnung sind nicht freigegeben. Die Ausgabe bleibt angehalten.",
                    "Report5")
                BeginInvoke(New Action(AddressOf Close))
                Return True
            End If

            Dim options As RenverelInvoiceMappingOptions
            Dim invoice As InvoiceSnapshot
            Try
                options = ReadInvoiceTestMapping(data)
                ' PdfOnlyTest from the mapping decides whether mail and the save button are
                ' enabled at the end.
                normalInvoicePdfOnly = (If(options.PdfOnlyTest, 1, 0)) <> 0
                invoice = New RenverelInvoiceMapper().Create(data, options)
                ' The contact comes from the first buyer row; without buyer rows the indexer
                ' throws an exception that is neither caught here nor an
                ' InvalidOperationException, so it reaches the outer handler.
                normalInvoiceContactId = Convert.ToInt64(data.Buyers.Rows(0)("ID"), CultureInfo.InvariantCulture)
                normalInvoiceIssueDate = invoice.IssueDate
            Catch ex As InvoiceDateValidationException
                MessageBox.Show(Me, ex.Message, "Leistungsangabe bitte korrigieren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BeginInvoke(New Action(AddressOf Close))
                Return True
            Catch ex As InvalidOperationException
                MessageBox.Show(Me,
                    "Die Daten lassen sich noch nicht eindeutig als normale Report5-Rechnung verarbeiten. Bitte Rechnungsdaten und Zuordnung pruefen; es wird keine Rechnung ausgegeben.",
                    "Report5")
                BeginInvoke(New Action(AddressOf Close))
                Return True
            End Try

            Dim tools As String = Path.Combine(ReadTestDataDirectory, "Werkzeuge")
            ' The validator runs the Java runtime and Mustang CLI jar bundled under the Werkzeuge
            ' folder of the runtime directory.
            Dim validator As New MustangInvoiceValidator(Path.Combine({tools, "java17", "jre", "bin", "java.exe"}),
                Path.Combine(tools, "Mustang-CLI-2.26.0.jar"))
            ' Report, letterhead choice and export processor are set up before the viewer gets its
            ' source, so the first refresh renders the prepared report.
            report5 = New Report5(invoice, data)
            report5.ApplyInvoicePaper(DocumentOutputChoice.UseInvoiceLetterhead)
            PrepareReport5InvoiceExport(New FacturXReport5InvoiceProcessor(invoice,
                Path.Combine(ReadTestDataDirectory, "wellaria-license.txt"),
                Report5OutputEnvironment.ValidationDirectory, validator))
            ReportViewer1.ReportSource = New Telerik.Reporting.InstanceReportSource With {.ReportDocument = report5}
            Text = "Report5 – ZUGFeRD – " & invoice.Number
            ReportViewer1.RefreshReport()
            InitializeInvoiceReadTest()
            InitializePartialCorrectionSelection(invoice, data)
            ' Mail test state is reset for the new invoice, and PDF-only invoices keep mail and
            ' PDF saving disabled while the export button stays available.
            invoiceMailTestBusy = False
            invoiceMailTestAttempted = False
            Button1.Text = "    Mailversand"
            Button1.Visible = True
            Button1.Enabled = Not normalInvoicePdfOnly
            RadButton2.Enabled = Not normalInvoicePdfOnly
            RadButton1.Enabled = True
            ReportViewer1.ShowExportButton = True
        Catch ex As InvoiceDateValidationException
            MessageBox.Show(Me, ex.Message, "Leistungsangabe bitte korrigieren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            BeginInvoke(New Action(AddressOf Close))
        Catch ex As Exception
            RadButton1.Enabled = False
            MessageBox.Show(Me,
                "Die Report5-Ausgabe wurde angehalten (" & ex.GetType().Name & ")." & Environment.NewLine &
                "Bitte Konfiguration, Rechnungsdaten, Betriebsdateien und Pruefprotokolle kontrollieren.", "Report5")
            BeginInvoke(New Action(AddressOf Close))
        Finally
            ' The cursor is reset on every path, including the early returns inside the Try block.
            Cursor = Cursors.Default
        End Try
        Return True
    End Function

    Private Sub ConfigurePlainInvoiceTestPreview(data As DataTable)
        ' This runs only after ZUGFeRD was found disabled for a RENVEREL invoice-paper test;
        ' ZUGFeRD previews and other forms return at once.
        If Not normalInvoiceTest OrElse normalInvoiceZugferdEnabled Then Return
        Try
            ' Contact and date are taken from the first data row only; a missing or DBNull value
            ' throws during conversion and ends in the catch below.
            If data Is Nothing OrElse data.Rows.Count = 0 Then Throw New InvalidOperationException("Keine Rechnungsdaten.")
            normalInvoiceContactId =
                Convert.ToInt64(data.Rows(0)("KontaktID"), CultureInfo.InvariantCulture)
            normalInvoiceIssueDate =
                Convert.ToDateTime(data.Rows(0)("Datum"), CultureInfo.InvariantCulture).Date
            If normalInvoiceContactId <= 0 Then Throw New InvalidOperationException("Kontakt fehlt.")
            ' Success clears the PDF-only state set during initialization and enables saving, mail
            ' and export.
            normalInvoicePdfOnly = False
            RadButton1.Enabled = True
            RadButton2.Enabled = True
            Button1.Enabled = True
            ReportViewer1.ShowExportButton = True
            Text = "Report5 - normales PDF"
        Catch ex As Exception
            ' On failure all outputs stay off and the form closes, so no plain PDF is produced
            ' from incomplete data.
            RadButton1.Enabled = False
            RadButton2.Enabled = False
            ReportViewer1.ShowExportButton = False
            MessageBox.Show(Me, "Die normale PDF-Ausgabe konnte nicht vorbereitet werden.", "Report5")
            BeginInvoke(New Action(AddressOf Close))
        End Try
    End Sub

    Private Function BlockNormalInvoiceTestTransport() As Boolean
        Return False
    End Function

#End Region

End Class
