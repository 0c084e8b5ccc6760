' Renders a standing-invoice test PDF into a fresh run folder and, when enabled, embeds and
' validates the invoice XML. CreateValidatedTestPdf forwards to CreateConfiguredPdf with embedding
' switched on. The flow checks the inputs, builds the snapshot and, with embedding on, sets the
' license and writes the stored XML. It then renders the report to PDF bytes and saves a raw copy.
' Next it either embeds and validates the XML or copies the bytes unchanged, and finally moves the
' result to a file named after the report. Any exception becomes an InvalidOperationException that
' names the run folder, where the files written so far remain.
Imports System.Globalization
Imports System.IO
Imports WellaRia.FacturX
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

''' <summary>
''' Erzeugt validierte Dauerrechnungs-Testdokumente.
''' </summary>
Public NotInheritable Class Report5StandingPdfTest
    ''' <summary>
    ''' Erzeugt das geprüfte Dauerrechnungs-Test-PDF mit eingebetteter Rechnungs-XML.
    ''' </summary>
    Public Shared Function CreateValidatedTestPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, runtimeDirectory As String, testBaseDirectory As String, validator As IInvoiceDocumentValidator, Optional useLetterhead As Boolean = True) As String
        Return CreateConfiguredPdf(source, defaults, context, runtimeDirectory, testBaseDirectory, validator, useLetterhead, True)
    End Function

    ''' <summary>
    ''' Erzeugt das Test-PDF, wahlweise mit eingebetteter und geprüfter Rechnungs-XML.
    ''' </summary>
    Public Shared Function CreateConfiguredPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, runtimeDirectory As String, workingDirectory As String, validator As IInvoiceDocumentValidator, useLetterhead As Boolean, zugferdEnabled As Boolean) As String
        ' A numbered context needs a positive invoice number and an unnumbered one exactly 0, so
        ' IsNumbered False with InvoiceNumber 5 throws; embedding also needs a validator and a
        ' numbered context.
        If source Is Nothing OrElse defaults Is Nothing OrElse context Is Nothing OrElse context.StandingTerms Is Nothing OrElse context.Kind <> StoredDocumentKind.Standing OrElse
           (If(context.IsNumbered, source.InvoiceNumber <= 0, source.InvoiceNumber <> 0)) OrElse
           (zugferdEnabled AndAlso (validator Is Nothing OrElse Not context.IsNumbered)) Then
            Throw New InvalidOperationException("Gespeicherte Dauerrechnungsdaten und unabhängige Prüfung erforderlich.")
        End If
        DocumentKindStorage.RequireKey(context.ContactId, context.OfferNumber)
        ' Offer number 1234 gives the folder name "A1234".
        Dim testName = "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture)
        Dim root = Path.GetFullPath(workingDirectory).TrimEnd(Path.DirectorySeparatorChar)
        ' Rootedness is tested on the raw argument because GetFullPath would silently root a
        ' relative path; the trailing separator is trimmed so "...\Arbeit\Dauerrechnungen\" still
        ' matches case-insensitively.
        If Not Path.IsPathRooted(workingDirectory) OrElse Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Dauerrechnungen"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Eigener Dauerrechnungs-Arbeitsordner erforderlich.")
        ' Each call gets its own RUN-<32 hex digits> folder, so repeated runs for the same offer
        ' never share files.
        Dim testDirectory = Path.Combine(root, testName, "RUN-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(testDirectory)
        Try
            ' The XML path is computed even without embedding, but the file is written and read
            ' only when zugferdEnabled is set.
            Dim xmlPath = Path.Combine(testDirectory, "R" & source.InvoiceNumber.ToString(CultureInfo.InvariantCulture) & ".xml")
            Dim snapshot = StandingInvoiceXmlTest.CreateSnapshot(source, defaults, context, context.StandingTerms, context.IsNumbered)
            If zugferdEnabled Then
                ' The license text is trimmed so a trailing newline in the file is not passed on.
                FacturXInvoice.SetLicense(File.ReadAllText(Path.Combine(runtimeDirectory, "wellaria-license.txt")).Trim())
                StandingInvoiceXmlTest.WriteStored(source, defaults, context, xmlPath)
            End If
            Using report = Report5.CreateStandingInvoiceTest(snapshot, source, context)
                report.ApplyInvoicePaper(useLetterhead)
                Dim renderBytes As Byte()
                ' The Euro fallback scope covers only the rendering and ends before any file is
                ' written.
                Using report.BeginPdfEuroFallback()
                    Dim processor = New ReportProcessor()
                    Dim renderingResult = processor.RenderReport("PDF", New InstanceReportSource() With {.ReportDocument = report}, Nothing)
                    ' Rendering errors stop the run before report-sicht.pdf exists.
                    If renderingResult.HasErrors Then Throw New InvalidOperationException("Dauerrechnungsbericht wurde nicht vollstaendig gerendert.")
                    renderBytes = renderingResult.DocumentBytes
                End Using
                File.WriteAllBytes(Path.Combine(testDirectory, "report-sicht.pdf"), renderBytes)
                ' The output keeps the pending name until validation returns, so a failed
                ' validation leaves only pending-zugferd.pdf in the folder.
                Dim tempPdf = Path.Combine(testDirectory, "pending-zugferd.pdf")
                If zugferdEnabled Then
                    File.WriteAllBytes(tempPdf, New TelerikInvoicePdfWriter().Embed(renderBytes, File.ReadAllBytes(xmlPath)))
                    validator.Validate(xmlPath, tempPdf, testDirectory)
                Else
                    File.WriteAllBytes(tempPdf, renderBytes)
                End If
                Dim finalPdf = Path.Combine(testDirectory, report.Name & ".pdf")
                ' File.Move throws if the target exists; the fresh run folder keeps the name free.
                File.Move(tempPdf, finalPdf)
                Return finalPdf
            End Using
        Catch ex As Exception
            ' The message carries only the exception type name and the run folder path.
            Throw New InvalidOperationException("Dauerrechnungs-PDF angehalten (" & ex.GetType().Name & "). Prüfprotokolle: " & testDirectory)
        End Try
    End Function
End Class
