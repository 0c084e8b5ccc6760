' Stands in for the Mustang command line validator (--action validate --source <file>): checks an invoice XML or a PDF with its embedded invoice and prints the <validation> report.
Imports System.Diagnostics
Imports System.Globalization

Public Module Program

    Public Function Main(args As String()) As Integer
        Dim action As String = Nothing
        Dim source As String = Nothing
        For i As Integer = 0 To args.Length - 1
            If args(i) = "--action" AndAlso i + 1 < args.Length Then action = args(i + 1)
            If args(i) = "--source" AndAlso i + 1 < args.Length Then source = args(i + 1)
        Next
        ' Only the validate action is accepted, and any other argument is ignored. The Mustang
        ' command line offers further actions, such as combine and extract, which here only print
        ' the usage line and return 2.
        If action <> "validate" OrElse String.IsNullOrEmpty(source) Then
            Console.Error.WriteLine("Aufruf: --action validate --source <Datei> [--disable-file-logging]")
            Return 2
        End If

        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim pdf As PdfCheck = Nothing
        Dim xml As CiiCheck = Nothing
        Dim missing As String = Nothing
        If Not File.Exists(source) Then
            missing = "Die Datei " & source & " gibt es nicht."
        Else
            Dim content As Byte() = File.ReadAllBytes(source)
            If content.Length >= 5 AndAlso Encoding.ASCII.GetString(content, 0, 5) = "%PDF-" Then
                pdf = New PdfCheck()
                pdf.Check(content)
                xml = New CiiCheck()
                If pdf.InvoiceXml Is Nothing Then
                    xml.Add("error", "FX-EMBEDDED", "/", "Im PDF wurde kein Rechnungs-XML gefunden.")
                Else
                    xml.Check(pdf.InvoiceXml)
                    If xml.ProfileName <> "" AndAlso pdf.XmpConformanceLevel <> "" AndAlso Not SameLevel(pdf.XmpConformanceLevel, xml.ProfileName) Then
                        pdf.Add("warning", "FX-XMP-LEVEL", "/Catalog/Metadata/ConformanceLevel", "ConformanceLevel '" & pdf.XmpConformanceLevel & "' in den XMP-Metadaten passt nicht zum Profil des XML (" & xml.ProfileName & ").")
                    End If
                End If
            Else
                xml = New CiiCheck()
                xml.Check(content)
            End If
        End If

        Dim valid As Boolean = missing Is Nothing AndAlso (pdf Is Nothing OrElse pdf.Errors = 0) AndAlso xml IsNot Nothing AndAlso xml.Errors = 0
        Dim settings As New XmlWriterSettings With {.Indent = True, .Encoding = New UTF8Encoding(False)}
        Dim output As New MemoryStream()
        Using w As XmlWriter = XmlWriter.Create(output, settings)
            w.WriteStartDocument()
            w.WriteStartElement("validation")
            w.WriteAttributeString("filename", Path.GetFileName(source))
            w.WriteAttributeString("datetime", Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
            If missing IsNot Nothing Then
                w.WriteStartElement("messages")
                WriteMessage(w, New Finding With {.Severity = "error", .Rule = "FILE", .Location = source, .Text = missing})
                w.WriteEndElement()
            End If
            If pdf IsNot Nothing Then
                w.WriteStartElement("pdf")
                w.WriteStartElement("info")
                w.WriteElementString("version", pdf.PdfVersion)
                w.WriteElementString("pdfAPart", pdf.PdfAPart)
                w.WriteElementString("pdfAConformance", pdf.PdfAConformance)
                w.WriteElementString("embeddedFile", pdf.EmbeddedName)
                w.WriteElementString("conformanceLevel", pdf.XmpConformanceLevel)
                WriteRules(w, pdf.Fired, pdf.Errors)
                w.WriteEndElement()
                WriteMessages(w, pdf.Findings)
                WriteSummary(w, pdf.Errors = 0)
                w.WriteEndElement()
            End If
            If xml IsNot Nothing Then
                w.WriteStartElement("xml")
                w.WriteStartElement("info")
                w.WriteElementString("profile", xml.Guideline)
                w.WriteElementString("profileName", xml.ProfileName)
                WriteRules(w, xml.Fired, xml.Errors)
                w.WriteStartElement("duration")
                w.WriteAttributeString("unit", "ms")
                w.WriteString(watch.ElapsedMilliseconds.ToString(CultureInfo.InvariantCulture))
                w.WriteEndElement()
                w.WriteEndElement()
                WriteMessages(w, xml.Findings)
                WriteSummary(w, xml.Errors = 0)
                w.WriteEndElement()
            End If
            WriteSummary(w, valid)
            w.WriteEndElement()
            w.WriteEndDocument()
        End Using
        Using stdout As Stream = Console.OpenStandardOutput()
            output.WriteTo(stdout)
            Dim newline As Byte() = Encoding.ASCII.GetBytes(Environment.NewLine)
            stdout.Write(newline, 0, newline.Length)
        End Using
        Return If(valid, 0, 1)
    End Function

    ''' <summary>The XMP level names (BASIC, EN 16931, COMFORT, EXTENDED, ...) against the XML profile.</summary>
    Private Function SameLevel(xmpLevel As String, profileName As String) As Boolean
        Dim level As String = xmpLevel.Trim().ToUpperInvariant().Replace("COMFORT", "EN 16931").Replace("EN16931", "EN 16931")
        If profileName = "XRECHNUNG" Then Return level = "XRECHNUNG" OrElse level = "EN 16931"
        Return level = profileName
    End Function

    Private Sub WriteRules(w As XmlWriter, fired As Integer, failed As Integer)
        w.WriteStartElement("rules")
        w.WriteElementString("fired", fired.ToString(CultureInfo.InvariantCulture))
        w.WriteElementString("failed", failed.ToString(CultureInfo.InvariantCulture))
        w.WriteEndElement()
    End Sub

    Private Sub WriteMessages(w As XmlWriter, findings As List(Of Finding))
        If findings.Count = 0 Then Return
        w.WriteStartElement("messages")
        For Each finding As Finding In findings
            WriteMessage(w, finding)
        Next
        w.WriteEndElement()
    End Sub

    Private Sub WriteMessage(w As XmlWriter, finding As Finding)
        w.WriteStartElement(finding.Severity)
        w.WriteAttributeString("type", finding.Rule)
        w.WriteAttributeString("location", finding.Location)
        w.WriteString(finding.Text)
        w.WriteEndElement()
    End Sub

    Private Sub WriteSummary(w As XmlWriter, valid As Boolean)
        w.WriteStartElement("summary")
        w.WriteAttributeString("status", If(valid, "valid", "invalid"))
        w.WriteEndElement()
    End Sub

End Module
