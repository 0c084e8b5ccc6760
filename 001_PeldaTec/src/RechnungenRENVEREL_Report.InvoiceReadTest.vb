' Adds a modal review window to the report form for checking invoice data read from a database
' before any e-invoice output is produced. The window shows a computed summary and read-only
' tables, and offers three actions: save the read data as a JSON file, create a Factur-X XML test
' file, and then create a ZUGFeRD PDF. The XML step maps the data with confirmed expected totals,
' writes to a staging file, reads it back and only then renames it into the results folder. Its
' path reaches the PDF step through a local variable shared by the click handlers. The PDF step
' regenerates the XML, requires byte equality with that earlier file, renders the report and
' embeds the XML. Results go under ReadTestDataDirectory with timestamped, GUID-suffixed names,
' and failures are reported in a message box with an empty return path.
Imports WellaRia.FacturX
Imports System.Globalization
Imports System.IO

Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

#Region "Read invoice data test mode"
    Private Sub ShowInvoiceDataReview(ByVal data As RenverelInvoiceData,
                                      ByVal server As String,
                                      ByVal database As String,
                                      Optional ByVal outputAllowed As Boolean = True)
        ' The form is created before the Try so the Finally can always dispose it; a form shown
        ' with ShowDialog is not disposed when it closes.
        Dim dataReviewForm As New Form With {
            .Text = "Datenprüfung R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture) & " – Testdatenbank",
            .Size = New Size(1100, 650),
            .StartPosition = FormStartPosition.CenterParent
        }

        Try
            Dim summaryBox As New TextBox With {
                .Dock = DockStyle.Top,
                .Height = 100,
                .Multiline = True,
                .ReadOnly = True,
                .ScrollBars = ScrollBars.Vertical,
                .Text = BuildInvoiceReadSummary(data, server, database)
            }
            ' Output is paused either by the caller's flag or by the invoice gate; the same
            ' condition disables the XML button further down.
            If Not outputAllowed OrElse Not IsAllowedReadTestInvoice(data.InvoiceNumber) Then
                summaryBox.Text &= Environment.NewLine & "Ausgabe derzeit angehalten: zunächst Daten prüfen und Testdaten speichern."
            End If

            Dim tabs As New TabControl With {
                .Dock = DockStyle.Fill
            }
            AddReadOnlyTable(tabs, "Rechnungszeilen", data.Rows)
            AddReadOnlyTable(tabs, "Empfänger", data.Buyers)
            AddReadOnlyTable(tabs, "Adresszusatz", data.AdditionalAddresses)

            ' Captured by both click handlers: the XML handler stores the successful path here and
            ' the PDF handler reads it, so the PDF step only ever sees a file produced in this
            ' dialog.
            Dim xmlTestPath As String = ""

            ' Starts disabled and is enabled only after a successful XML test, which enforces the
            ' XML-then-PDF order in the UI.
            Dim createPdfTestButton As New Button With {
                .Text = "ZUGFeRD-Test erstellen",
                .Dock = DockStyle.Bottom,
                .Height = 34,
                .Enabled = False
            }

            Dim createXmlTestButton As New Button With {
                .Text = "XML-Test erstellen",
                .Dock = DockStyle.Bottom,
                .Height = 34,
                .Enabled = outputAllowed AndAlso IsAllowedReadTestInvoice(data.InvoiceNumber)
            }

            Dim saveTestDataButton As New Button With {
                .Text = "Testdaten speichern",
                .Dock = DockStyle.Bottom,
                .Height = 34
            }

            ' Saving test data stays available even when output is paused, so the read data can be
            ' exported for checking first.
            AddHandler saveTestDataButton.Click, Sub(buttonSender As Object, buttonArgs As EventArgs)
                                                     ExportInvoiceTestData(data, dataReviewForm)
                                                 End Sub

            AddHandler createXmlTestButton.Click,
                Sub(buttonSender As Object, buttonArgs As EventArgs)
                    ' An empty string signals failure (the called method has already shown the
                    ' message), so nothing changes in that case.
                    Dim stagedXmlPath As String = CreateInvoiceTestXml(data, dataReviewForm)
                    If stagedXmlPath <> "" Then
                        xmlTestPath = stagedXmlPath
                        createPdfTestButton.Enabled = True
                        ' The summary is rebuilt rather than appended to, so repeated runs show
                        ' only the latest saved path.
                        summaryBox.Text = BuildInvoiceReadSummary(data, server, database) &
                            Environment.NewLine & "XML-Test gespeichert: " & stagedXmlPath
                    End If
                End Sub

            AddHandler createPdfTestButton.Click,
                Sub(buttonSender As Object, buttonArgs As EventArgs)
                    ' A failed run returns an empty string and leaves the previous summary text
                    ' untouched.
                    Dim stagedPdfPath As String = CreateInvoiceTestPdf(data, xmlTestPath, dataReviewForm)
                    If stagedPdfPath <> "" Then
                        summaryBox.Text = BuildInvoiceReadSummary(data, server, database) &
                            Environment.NewLine & "PDF-Test gespeichert; unabhängige Prüfung ausstehend: " & stagedPdfPath
                    End If
                End Sub

            ' Docking is laid out from the last-added control backwards, so the Fill tab control
            ' is added first and gets the space left after the top summary and bottom buttons.
            dataReviewForm.Controls.Add(tabs)
            dataReviewForm.Controls.Add(summaryBox)
            dataReviewForm.Controls.Add(createXmlTestButton)
            dataReviewForm.Controls.Add(createPdfTestButton)
            dataReviewForm.Controls.Add(saveTestDataButton)
            dataReviewForm.ShowDialog(Me)
        Finally
            If dataReviewForm IsNot Nothing Then
                dataReviewForm.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Counts rows by their classification and sums the stored net and gross amounts of every row,
    ''' whatever its class, into a three-line summary text.
    ''' </summary>
    Private Shared Function BuildInvoiceReadSummary(ByVal data As RenverelInvoiceData,
                                                    ByVal server As String,
                                                    ByVal database As String) As String
        Dim textLineCount As Integer
        Dim positionCount As Integer
        Dim footerCount As Integer
        Dim netTotal As Decimal
        Dim grossTotal As Decimal

        For Each row As DataRow In data.Rows.Rows
            ' Classes other than the three listed are not counted, so the three counts can add up
            ' to less than the record count shown.
            Select Case RenverelInvoiceRules.Classify(row)
                Case "priced_line"
                    positionCount += 1
                Case "explanatory_text"
                    textLineCount += 1
                Case "footer_note"
                    footerCount += 1
            End Select

            ' Values are converted with the invariant culture; a DBNull or non-numeric value
            ' throws here and aborts the whole dialog.
            netTotal += Convert.ToDecimal(row("Nettobetrag"), CultureInfo.InvariantCulture)
            grossTotal += Convert.ToDecimal(row("Bruttobetrag"), CultureInfo.InvariantCulture)
        Next

        Dim deDe As CultureInfo = System.Globalization.CultureInfo.GetCultureInfo("de-DE")
        ' Tax is derived, not read: net 100.00 and gross 119.00 give tax 19.00, and "N2" with
        ' de-DE prints 1234.5 as 1.234,50.
        Return "Server: " & server &
            " | Datenbank: " & database &
            " | Rechnung R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture) &
            Environment.NewLine & data.Rows.Rows.Count.ToString() & " Datensätze: " & positionCount.ToString() & " Rechnungsposition(en), " & textLineCount.ToString() & " Textzeile(n), " & footerCount.ToString() & " Schlusszeile(n)." &
            Environment.NewLine & "Gespeichert: Netto " & netTotal.ToString("N2", deDe) & " EUR | Steuer " & (grossTotal - netTotal).ToString("N2", deDe) & " EUR | Brutto " & grossTotal.ToString("N2", deDe) & " EUR" &
            Environment.NewLine & "Datenbank nur gelesen. Die Einheit wird hier unverändert aus der Datenbank angezeigt."
    End Function

    ''' <summary>
    ''' Returns the final XML path on success or an empty string on any failure, after telling the
    ''' user either way.
    ''' </summary>
    Private Shared Function CreateInvoiceTestXml(ByVal data As RenverelInvoiceData,
                                                 ByVal owner As IWin32Window) As String
        Dim stagingPath As String = Nothing

        Try
            ' The gate is checked again here, independent of the button state, so the method
            ' refuses non-approved invoices even if called another way.
            If Not IsAllowedReadTestInvoice(data.InvoiceNumber) Then
                Throw New InvalidOperationException("Nicht freigegebene Testrechnung.")
            End If

            Dim licensePath As String = Path.Combine(ReadTestDataDirectory, "wellaria-testlizenz.txt")
            Dim testMapping As RenverelInvoiceMappingOptions = ReadInvoiceTestMapping(data)
            ' All three confirmed totals must be present in the test mapping; missing any one
            ' stops before mapping or licensing.
            If Not testMapping.ExpectedNet.HasValue OrElse
               Not testMapping.ExpectedTax.HasValue OrElse
               Not testMapping.ExpectedGross.HasValue Then
                Throw New InvalidOperationException("Bestaetigte Testsummen fehlen.")
            End If
            Dim invoice As InvoiceSnapshot = New RenverelInvoiceMapper().Create(data, testMapping)

            ' The license file must exist and contain non-blank text; a missing file throws and
            ' ends in the generic failure message.
            Dim licenseKey As String = File.ReadAllText(licensePath).Trim()
            If licenseKey = "" Then
                Throw New InvalidOperationException("Testlizenz fehlt.")
            End If
            Try
                FacturXInvoice.SetLicense(licenseKey)
            Finally
                ' The local reference is dropped right after use, whether or not SetLicense
                ' succeeds.
                licenseKey = Nothing
            End Try

            Dim resultDir As String = Path.Combine(ReadTestDataDirectory, "Ergebnisse")
            Directory.CreateDirectory(resultDir)

            ' The timestamp has only second resolution, so eight hex characters of a new GUID keep
            ' names distinct when runs fall in the same second.
            Dim baseName As String = invoice.Number & "-XML-TEST-" &
                                     DateTime.Now.ToString("yyyyMMdd-HHmmss", CultureInfo.InvariantCulture) & "-" &
                                     Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim targetPath As String = Path.Combine(resultDir, baseName & ".xml")
            ' Writing to a staging name means a file with the final name only appears once it has
            ' passed the read-back check.
            stagingPath = targetPath & ".tmp.xml"

            Dim writer As New FacturXInvoiceWriter()
            writer.Write(invoice, stagingPath)

            Dim readInvoice As FacturXInvoice = FacturXInvoice.Load(stagingPath)
            ' Read-back compares invoice number, line count, grand total and tax total of the
            ' loaded file against the mapped snapshot.
            If readInvoice.InvoiceNo <> invoice.Number OrElse
               readInvoice.TradeLineItems.Count <> invoice.Lines.Count OrElse
               readInvoice.GrandTotalAmount <> invoice.Gross OrElse
               readInvoice.TaxTotalAmount <> invoice.Tax Then
                Throw New InvalidOperationException("XML-Ruecklesetest fehlgeschlagen.")
            End If

            File.Move(stagingPath, targetPath)
            ' Cleared after the move so the Finally block does not delete anything; on any earlier
            ' exit the staging file is removed there.
            stagingPath = Nothing

            MessageBox.Show(owner, "Die XML-Testdatei wurde erstellt und wieder eingelesen." & Environment.NewLine &
                            "Die unabhängige Prüfung folgt als nächster Schritt." & Environment.NewLine &
                            targetPath, "XML-Test R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture))
            Return targetPath
        Catch ex As Exception
            ' Only the exception type name is shown, not its message.
            MessageBox.Show(owner, "Der XML-Test wurde angehalten. Fehlertyp: " & ex.GetType().Name & Environment.NewLine &
                            "Bitte die Ursache im Debugger prüfen.", "XML-Test")
            Return ""
        Finally
            ' Delete failures from I/O or access errors are swallowed so cleanup cannot replace
            ' the result already chosen in Try or Catch.
            If stagingPath IsNot Nothing AndAlso File.Exists(stagingPath) Then
                Try
                    File.Delete(stagingPath)
                Catch ex As IOException
                Catch ex As UnauthorizedAccessException
                End Try
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds one tab holding a read-only grid bound straight to the given table, with wrapping text
    ''' and row heights fitted to the displayed cells.
    ''' </summary>
    Private Shared Sub AddReadOnlyTable(ByVal tabs As TabControl,
                                        ByVal title As String,
                                        ByVal table As DataTable)
        Dim tabPage As New TabPage(title)
        Dim grid As New DataGridView With {
            .Dock = DockStyle.Fill,
            .ReadOnly = True,
            .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells,
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells,
            .DataSource = table
        }
        grid.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        tabPage.Controls.Add(grid)
        tabs.TabPages.Add(tabPage)
    End Sub

    ''' <summary>
    ''' Builds the final test PDF from the XML made by the XML step; returns its path, or an empty
    ''' string on failure.
    ''' </summary>
    Private Shared Function CreateInvoiceTestPdf(ByVal data As RenverelInvoiceData,
                                                 ByVal xmlPath As String,
                                                 ByVal owner As IWin32Window) As String
        Dim regeneratedXmlPath As String = Nothing
        Dim stagingPdfPath As String = Nothing

        Try
            ' An empty or missing xmlPath (the PDF button clicked before any XML test) fails here.
            If Not IsAllowedReadTestInvoice(data.InvoiceNumber) OrElse Not File.Exists(xmlPath) Then
                Throw New InvalidOperationException("XML-Testdatei dieser Rechnung erforderlich.")
            End If

            Dim testMapping As RenverelInvoiceMappingOptions = ReadInvoiceTestMapping(data)
            If Not testMapping.ExpectedNet.HasValue OrElse
               Not testMapping.ExpectedTax.HasValue OrElse
               Not testMapping.ExpectedGross.HasValue Then
                Throw New InvalidOperationException("Bestaetigte Testsummen fehlen.")
            End If
            Dim invoice As InvoiceSnapshot = New RenverelInvoiceMapper().Create(data, testMapping)

            Dim resultDir As String = Path.Combine(ReadTestDataDirectory, "Ergebnisse")
            Directory.CreateDirectory(resultDir)

            Dim baseName As String = invoice.Number & "-ZUGFERD-TEST-" &
                                     DateTime.Now.ToString("yyyyMMdd-HHmmss", CultureInfo.InvariantCulture) & "-" &
                                     Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim pdfPath As String = Path.Combine(resultDir, baseName & ".pdf")
            ' The regenerated XML is temporary and is always deleted in the Finally block.
            regeneratedXmlPath = Path.Combine(resultDir, baseName & ".tmp.xml")

            Dim xmlWriter As New FacturXInvoiceWriter()
            xmlWriter.Write(invoice, regeneratedXmlPath)

            Dim xmlBytes As Byte() = File.ReadAllBytes(xmlPath)
            ' Byte equality proves the earlier XML still matches the current mapping and data; any
            ' change to the mapping file after the XML test stops the PDF here.
            If Not xmlBytes.SequenceEqual(File.ReadAllBytes(regeneratedXmlPath)) Then
                Throw New InvalidOperationException("XML und aktuelle Testzuordnung weichen voneinander ab.")
            End If

            Dim visualPdfBytes As Byte()
            Dim pdfBytes As Byte()
            ' Rendering happens inside the fallback scope, and the bytes are copied out before the
            ' report and scope are disposed.
            Using report As New Report5(invoice, data)
                Using report.BeginPdfEuroFallback()
                    Dim reportProcessor As New Telerik.Reporting.Processing.ReportProcessor()
                    Dim reportSource As New Telerik.Reporting.InstanceReportSource() With {
                        .ReportDocument = report
                    }
                    Dim renderingResult As Telerik.Reporting.Processing.RenderingResult = reportProcessor.RenderReport("PDF", reportSource, Nothing)
                    If renderingResult.HasErrors Then
                        Throw New InvalidOperationException("Snapshot-PDF konnte nicht vollstaendig erzeugt werden.")
                    End If

                    visualPdfBytes = renderingResult.DocumentBytes
                End Using
            End Using
            ' Embeds the earlier XML bytes, which equal the regenerated ones, into the rendered
            ' PDF.
            pdfBytes = New TelerikInvoicePdfWriter().Embed(visualPdfBytes, xmlBytes)

            ' The view-only PDF and an XML copy are written beside the result; if one of these
            ' writes fails, files already written stay in place.
            WriteNewTestFile(Path.Combine(resultDir, baseName & "-sicht.pdf"), visualPdfBytes)
            WriteNewTestFile(Path.Combine(resultDir, baseName & ".xml"), xmlBytes)
            ' The finished PDF is written under a temporary name and renamed, so the final name
            ' never points to a partly written file.
            stagingPdfPath = pdfPath & ".tmp"
            WriteNewTestFile(stagingPdfPath, pdfBytes)
            File.Move(stagingPdfPath, pdfPath)
            stagingPdfPath = Nothing

            MessageBox.Show(owner, "Die ZUGFeRD-Testdatei wurde erstellt." & Environment.NewLine &
                            "Die unabhängige Prüfung von PDF/A und XML folgt als nächster Schritt." & Environment.NewLine &
                            pdfPath,
                            "ZUGFeRD-Test R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture))
            Return pdfPath

        Catch ex As Exception
            MessageBox.Show(owner, "Der ZUGFeRD-Test wurde angehalten. Fehlertyp: " & ex.GetType().Name & Environment.NewLine &
                            "Bitte die Ursache im Debugger prüfen.", "ZUGFeRD-Test")
            Return ""
        Finally
            ' The loop variable shadows the Path class only inside this loop; it covers the
            ' temporary XML and, if the rename did not happen, the staging PDF.
            For Each path As String In {regeneratedXmlPath, stagingPdfPath}
                If path IsNot Nothing AndAlso File.Exists(path) Then
                    Try
                        File.Delete(path)
                    Catch ex As IOException
                    Catch ex As UnauthorizedAccessException
                    End Try
                End If
            Next
        End Try
    End Function

    ''' <summary>
    ''' CreateNew makes the write fail with an IOException if the file already exists, so no earlier
    ''' result is overwritten.
    ''' </summary>
    Private Shared Sub WriteNewTestFile(ByVal path As String, ByVal bytes As Byte())
        Using output As New FileStream(path, FileMode.CreateNew, FileAccess.Write, FileShare.None)
            output.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    ''' <summary>
    ''' Saves the read data as a timestamped JSON file; unlike the XML and PDF steps it checks only
    ''' that the invoice number is positive, not the invoice gate.
    ''' </summary>
    Private Shared Sub ExportInvoiceTestData(ByVal data As RenverelInvoiceData,
                                             ByVal owner As IWin32Window)
        Try
            If data.InvoiceNumber <= 0 Then
                Throw New InvalidOperationException("Ungueltige Rechnungsnummer.")
            End If

            Dim resultDir As String = Path.Combine(ReadTestDataDirectory, "Ergebnisse")
            Directory.CreateDirectory(resultDir)

            ' Names follow "R<number>-DATEN-TEST-<timestamp>-<8 hex>.json", built the same way as
            ' the XML and PDF names.
            Dim fileName As String = "R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture) &
                                     "-DATEN-TEST-" &
                                     DateTime.Now.ToString("yyyyMMdd-HHmmss", CultureInfo.InvariantCulture) & "-" &
                                     Guid.NewGuid().ToString("N").Substring(0, 8) & ".json"
            Dim targetPath As String = Path.Combine(resultDir, fileName)
            RenverelInvoiceCaptureFile.Write(data, targetPath)
            MessageBox.Show(owner, "Die gelesenen Testdaten wurden gespeichert." & Environment.NewLine &
                            targetPath, "Testdaten")
        Catch ex As Exception
            ' Errors are reported only by exception type and swallowed, so the dialog stays open.
            MessageBox.Show(owner, "Der Testdatenexport wurde angehalten. Fehlertyp: " & ex.GetType().Name,
                            "Testdaten")
        End Try
    End Sub
#End Region

End Class
