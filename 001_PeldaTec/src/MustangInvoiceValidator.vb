' Runs an external Java jar as a separate process to validate invoice XML and PDF files, and turns
' its output into a pass or a fail. Validate checks the XML and then the PDF; ValidateXmlOnly
' checks only the XML. Both go through Run, which starts the process with a timeout, saves the
' combined output as a text report and passes it to RequireValidReport. That method parses the XML
' report inside the output and throws unless the exit code and the required statuses all say
' valid. Success is signalled only by the absence of an exception.
Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Rechnungspruefung. XML wird unabhaengig vom selektierten Format immer
''' ausgewertet, da die ZUGFeRD-PDF stets ein XML-Produkt besitzt.
''' </summary>
Public NotInheritable Class MustangInvoiceValidator
    Implements IInvoiceDocumentValidator

    Private ReadOnly javaPath As String
    Private ReadOnly jarPath As String

    Public Sub New(javaExecutable As String, mustangJar As String)
        ' Both paths are made absolute and must exist, so a missing setup fails once at
        ' construction rather than on every validation.
        javaPath = Path.GetFullPath(javaExecutable)
        jarPath = Path.GetFullPath(mustangJar)
        If Not File.Exists(javaPath) OrElse Not File.Exists(jarPath) Then Throw New FileNotFoundException("Lokale Rechnungspruefung ist nicht eingerichtet.")
    End Sub

    Public Sub Validate(xmlPath As String, pdfPath As String, reportDirectory As String) Implements IInvoiceDocumentValidator.Validate
        ' Created first because Run uses this folder both as the process working directory and as
        ' the location of the report files.
        Directory.CreateDirectory(reportDirectory)
        ' The XML is checked first; if that check throws, the PDF is never validated.
        Run(xmlPath, False, Path.Combine(reportDirectory, "xml-validation.txt"))
        Run(pdfPath, True, Path.Combine(reportDirectory, "pdf-validation.txt"))
    End Sub

    Public Sub ValidateXmlOnly(xmlPath As String, reportDirectory As String)
        Directory.CreateDirectory(reportDirectory)
        Run(xmlPath, False, Path.Combine(reportDirectory, "xml-validation.txt"))
    End Sub

    Private Sub Run(inputPath As String, requirePdf As Boolean, reportPath As String)
        ' One minute per file; a run that takes longer is killed.
        Const timeoutMilliseconds As Integer = 60000
        inputPath = Path.GetFullPath(inputPath)
        If Not File.Exists(inputPath) Then Throw New FileNotFoundException("Pruefdatei fehlt.")
        ' Both paths go through Quote, so a path containing spaces stays a single argument.
        Dim info = New ProcessStartInfo() With {
            .FileName = javaPath,
            .Arguments = "-Dfile.encoding=UTF-8 -jar " & Quote(jarPath) & " --action validate --source " & Quote(inputPath) & " --disable-file-logging",
            .UseShellExecute = False, .CreateNoWindow = True, .WindowStyle = ProcessWindowStyle.Hidden,
            .RedirectStandardOutput = True, .RedirectStandardError = True,
            .StandardOutputEncoding = Encoding.UTF8, .StandardErrorEncoding = Encoding.UTF8,
            .WorkingDirectory = Path.GetDirectoryName(reportPath)
        }
        Using proc = New Process() With {.StartInfo = info}
            If Not proc.Start() Then Throw New InvalidOperationException("Lokale Pruefung konnte nicht gestartet werden.")
            ' Both streams are drained asynchronously before the wait, so the child cannot block
            ' on a full output pipe while this side waits for it to exit.
            Dim stdout = proc.StandardOutput.ReadToEndAsync()
            Dim stderr = proc.StandardError.ReadToEndAsync()
            If Not proc.WaitForExit(timeoutMilliseconds) Then
                proc.Kill()
                ' Gives the killed process up to five seconds to terminate before the timeout is
                ' reported.
                proc.WaitForExit(5000)
                Throw New InvalidOperationException("Zeitlimit der lokalen Rechnungspruefung ueberschritten.")
            End If
            ' Standard output comes first, then standard error. The report file keeps both even
            ' when the check then fails, so the cause can be read afterwards.
            Dim raw = stdout.GetAwaiter().GetResult() & Environment.NewLine & stderr.GetAwaiter().GetResult()
            File.WriteAllText(reportPath, raw, New UTF8Encoding(False))
            RequireValidReport(raw, proc.ExitCode, requirePdf)
        End Using
    End Sub

    Private Shared Function Quote(value As String) As String
        ' A quote or line break could end the quoted argument early or split the command line, so
        ' such paths are refused rather than escaped.
        If value.IndexOfAny({""""c, CChar(vbLf), CChar(vbCr)}) >= 0 Then Throw New ArgumentException("Ungueltiger Pruefpfad.")
        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Public and shared, so report text can be checked without running the process.
    ''' </summary>
    Public Shared Sub RequireValidReport(raw As String, exitCode As Integer, requirePdf As Boolean)
        ' The output can mix log lines with the report. The span from the first "<?xml" to the
        ' first "</validation>" after it is taken; for example, "INFO ... <?xml
        ' ...><validation>...</validation> done" yields only the XML part. If either marker is
        ' missing, there is no usable report.
        Dim start = raw.IndexOf("<?xml", StringComparison.Ordinal)
        Const endMarker As String = "</validation>"
        Dim finish = If(start >= 0, raw.IndexOf(endMarker, start, StringComparison.Ordinal), -1)
        If start < 0 OrElse finish < start Then Throw New InvalidOperationException("Auswertbarer Pruefbericht fehlt.")
        ' With DTDs prohibited and no resolver set, the parsed output cannot pull in external
        ' entities or files.
        Dim settings = New XmlReaderSettings() With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
        Dim document = New XmlDocument() With {.XmlResolver = Nothing}
        Using reportSource = New StringReader(raw.Substring(start, finish + endMarker.Length - start)), reader = XmlReader.Create(reportSource, settings)
            document.Load(reader)
        End Using
        Dim xmlStatus = Status(document, "/validation/xml/summary/@status")
        Dim pdfStatus = Status(document, "/validation/pdf/summary/@status")
        Dim summaryStatus = Status(document, "/validation/summary/@status")
        ' Every condition must hold: exit code 0, overall and XML summaries valid, and for PDF
        ' runs the PDF summary valid as well. A missing attribute yields an empty string and
        ' therefore fails. On XML-only runs the PDF status is ignored.
        If exitCode <> 0 OrElse summaryStatus <> "valid" OrElse xmlStatus <> "valid" OrElse (requirePdf AndAlso pdfStatus <> "valid") Then
            Throw New InvalidOperationException("Unabhaengige XML-/PDF-A-Pruefung nicht bestanden.")
        End If
    End Sub

    ''' <summary>
    ''' Returns the value of the node the XPath selects, or an empty string when nothing matches.
    ''' </summary>
    Private Shared Function Status(report As XmlDocument, xpath As String) As String
        Dim node = report.SelectSingleNode(xpath)
        Return If(node Is Nothing, "", node.Value)
    End Function
End Class
