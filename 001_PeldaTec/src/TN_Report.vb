' A Windows form shows the participation-confirmation report in a Telerik report viewer and lets
' the user mail it as a PDF or save it. On load it picks the report class from the licence alias
' and builds the viewer source through oDBClasses.CreateReportSource. The same report1 instance is
' later rendered again for mailing and saving, so its Name, stamped with the load time, becomes
' the attachment and file name. Mailing gathers the recipient, greeting and signature from MySQL
' lookups and hands the text to MailReport, which sends the PDF twice. Saving either writes a
' user-chosen file or archives a temporary copy, depending on MainForm1.docdigital.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Net
Imports System.Text
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.OpenXmlRendering
Imports Telerik.Reporting.XmlSerialization
Imports System.Data.SqlClient
Imports MySqlConnector
Imports Telerik.Charting.Styles
Imports Telerik.Licensing
Imports Spire.Doc
Imports Spire.Doc.Formatting
Imports Spire.Doc.Interface
Imports Spire.Doc.Documents
Imports Image = System.Drawing.Image
Imports System.Windows.Forms
Public Class TN_Report
    ''' <summary>
    ''' Held as Object so either report class can be assigned; members such as Name are then
    ''' resolved late-bound at run time.
    ''' </summary>
    Dim report1 As Object = New Object
    Dim oDBClasses As DBClasses = New DBClasses
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        PeldaTec.GermanLocalizations.GermanReportViewerLocalization.Apply(Me.ReportViewer1)
    End Sub
    Private Sub TN_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        report1 = New Report3()
        ' The licence alias is trimmed and upper-cased first, so " ash " also selects the ASH
        ' variant; any other value keeps Report3.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "ASH" Then
            report1 = New Report3ASH()
        End If

        Cursor = Cursors.WaitCursor

        If MainForm1.VA_TNPrint_Blanko = False Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If
        ' The timestamped name is reused as the PDF file name when mailing and saving, so it
        ' differs each time the form opens.
        If MainForm1.VA_TNPrint = True Then
            report1.Name = "Teilnahmebestätigung_vom " & Now.ToString()
        End If

        Me.ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report1)


        Me.ReportViewer1.RefreshReport()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Renders the report to PDF once and sends two separate messages: first to the given address,
    ''' then to the configured 'smtpkopie' address with " - KOPIE " added to the subject. Any
    ''' exception in either send ends in an error box, so if only the second send fails the first
    ''' mail has already left.
    ''' </summary>
    Private Sub MailReport(report As Telerik.Reporting.Report, von As String, an As String, subject As String, body As String)
        Try
            Dim processor = New Telerik.Reporting.Processing.ReportProcessor()
            Dim result = processor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            ' Datenstrom erstellen
            Dim stream = New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            stream.Position = 0

            ' Mail aufbereiten
            Dim message = New MailMessage()
            ' The sender display name is left empty; UTF-8 lets non-ASCII header text be encoded.
            message.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, System.Text.Encoding.UTF8)
            message.To.Add(New MailAddress(an))
            message.BodyEncoding = System.Text.Encoding.UTF8
            message.SubjectEncoding = System.Text.Encoding.UTF8
            Dim attachment = New System.Net.Mail.Attachment(stream, report.Name & ".pdf")
            message.Attachments.Add(attachment)

            message.Subject = subject
            ' CR is dropped and each LF becomes </br>, so "a" CRLF "b" ends as "a</br>b"; the
            ' converted text is reused for the copy.
            body = Replace(body, vbCr, "")
            body = Replace(body, vbLf, "</br>")
            message.Body = body
            message.IsBodyHtml = True
            message.Priority = MailPriority.Normal
            ' SMTP-Client richtig konfigurieren
            Dim smtp As New SmtpClient()
            smtp.UseDefaultCredentials = False
            smtp.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            smtp.Port = 587
            smtp.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network
            smtp.EnableSsl = True

            ' This setting is process-wide and also applies to later connections elsewhere in the
            ' application.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            smtp.Send(message)
            message.Dispose()
            smtp.Dispose()

            stream = New MemoryStream()
            ' Disposing the first message disposed its attachment and the stream under it, so the
            ' PDF bytes need a fresh stream for the copy.
            stream = New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            stream.Position = 0
            ' Mail aufbereiten
            message = New MailMessage()
            attachment = New System.Net.Mail.Attachment(stream, report.Name & ".pdf")

            message.Attachments.Add(attachment)
            message.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            message.To.Add(New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))

            message.Subject = subject & " - KOPIE "
            message.Body = body
            message.IsBodyHtml = True
            message.Priority = MailPriority.Normal
            ' SMTP-Client richtig konfigurieren
            smtp = New SmtpClient()
            smtp.UseDefaultCredentials = False
            smtp.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            smtp.Port = 587
            smtp.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network
            smtp.EnableSsl = True

            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            smtp.Send(message)
            message.Dispose()
            smtp.Dispose()

            MessageBox.Show("Ihre Mail wurde versendet!")
        Catch ex As Exception
            MessageBox.Show("Fehler bei Mailversand: " & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Requires an e-mail address on the current contact, prefills a message, lets the user confirm
    ''' it in a dialog and then appends the sender signature before calling MailReport.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim KontaktlisteEmail As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        ' An empty address stops here with a notice; nothing is rendered or sent.
        If KontaktlisteEmail = "" Then
            Telerik.WinControls.RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information")
            Return
        End If

        Dim body As String = ""
        If MainForm1.VA_TNPrint = True Then
            ' A filled Webseite field of the contact serves as the salutation line; otherwise a
            ' generic greeting is used.
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then 'Kontaktliste_contact zu Kontaktliste.Webseite geändert
                body = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                body = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            body = body & "als Anlage übersenden wir Ihnen Ihre Teilnahmebestätigung im PDF-Format." & vbCrLf
            body = body & "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            body = body & "Mit freundlichem Gruß" & vbCrLf
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf

        End If
        Dim meldung As String = "Bitte Mailadresse und Nachricht eingeben:"
        Dim antw As DialogResult = Mailabfrage.ShowDialog("Mailadresse und Nachricht", meldung, KontaktlisteEmail, body, body, KontaktlisteEmail, True)

        If antw = DialogResult.Cancel Then
            Cursor = Cursors.Default
            Return
        End If

        ' The signature is appended after the dialog; the docpath column of the 'mailname' and
        ' 'adrfax' rows each adds an optional extra line when not empty.
        body = body & vbCrLf & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf
        If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) & vbCrLf
        End If
        body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) & vbCrLf
        body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) & vbCrLf
        body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) & vbCrLf
        body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) & vbCrLf
        If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) & vbCrLf
        End If
        body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf
        body = body & vbCrLf & vbCrLf
        ' Nothing is sent unless VA_TNPrint is set, even after the dialog was confirmed.
        If MainForm1.VA_TNPrint = True Then
            MailReport(report1, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), KontaktlisteEmail, "Teilnahmebestätigung", body)
        End If
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        pdfsave(report1)
    End Sub

    ''' <summary>
    ''' Without digital document storage the PDF goes to a file the user picks; with it the PDF is
    ''' written to a temporary file, handed to the archive and deleted.
    ''' </summary>
    Private Sub pdfsave(ByVal report As Telerik.Reporting.Report)
        Dim sfd = New SaveFileDialog()
        Dim zielpfad As String
        Dim strFileName As String
        Dim strSendFilename As String
        Dim Pfad As String
        Dim result As Telerik.Reporting.Processing.RenderingResult
        Dim processor As Telerik.Reporting.Processing.ReportProcessor

        If MainForm1.docdigital = False Then
            ' Render the report 
            processor = New Telerik.Reporting.Processing.ReportProcessor()
            result = processor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)
            Me.Cursor = Cursors.WaitCursor

            ' Paths below are joined by plain string concatenation, so this configured folder
            ' needs its own trailing separator for the contact subfolder to land inside it.
            Pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath") : If Directory.Exists(Pfad) = False Then Directory.CreateDirectory(Pfad)
            zielpfad = MainForm1.docpath
            strFileName = report.Name & ".pdf"
            ' Spaces become underscores and all dots and colons vanish, the extension dot
            ' included: "A b.c.pdf" becomes "A_bcpdf", and the dialog default then drops "pdf" to
            ' give "A_bc".
            strFileName = Replace(Replace(Replace(strFileName, " ", "_"), ".", ""), ":", "")
            Dim Kontaktpfad As String = ""
            ' A set contact number becomes a subfolder, created if needed and used as the dialog's
            ' start folder.
            If MainForm1.KontaktNr <> Nothing Then
                Kontaktpfad = Trim(MainForm1.KontaktNr.ToString)
                If Directory.Exists(Pfad & Trim(MainForm1.KontaktNr.ToString)) = False Then
                    Directory.CreateDirectory(Pfad & Kontaktpfad)
                End If
            Else
                If Directory.Exists(Pfad) = False Then
                    Directory.CreateDirectory(Pfad)
                End If
            End If
            sfd.Filter = "Alle Dateien(*.pdf)|*.pdf"
            sfd.FileName() = Replace(strFileName, "pdf", "")
            sfd.InitialDirectory = Pfad & Kontaktpfad
            Dim dlgErgebnis As DialogResult
            dlgErgebnis = sfd.ShowDialog()
            If dlgErgebnis = DialogResult.OK Then
                strSendFilename = sfd.FileName()
                ' FileMode.Create overwrites an existing file; on Cancel nothing is written.
                Dim fs As New FileStream(strSendFilename, FileMode.Create)
                fs.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)
                fs.Close()
            End If
            Me.Cursor = Cursors.Default

        Else
            Me.Cursor = Cursors.WaitCursor
            processor = New Telerik.Reporting.Processing.ReportProcessor()
            result = processor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            zielpfad = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\"
            strFileName = report.Name & ".pdf"
            strSendFilename = strFileName
            ' Drops the last 15 characters of name plus ".pdf", the extension and the 11
            ' characters before it: a 20-character name gives 24 characters and keeps 9. Names
            ' under 11 characters make the length negative and Left raises an ArgumentException.
            zielpfad = zielpfad & Strings.Left(strFileName, Len(strFileName) - 15) & ".pdf"
            If zielpfad <> "" Then
                zielpfad = zielpfad & "\"
                Dim names As Object
                names = zielpfad.Split("\")
                ' The element before the trailing backslash is the file name. A timestamp stripped
                ' of spaces, dots and colons is added. The file is placed in the local temp folder.
                strFileName = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\" & Replace(Replace(names(names.length - 2), ".PDF", ""), ".pdf", "") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf"
            End If

            ' The tmp folder is not created here; if it is missing the FileStream raises
            ' DirectoryNotFoundException.
            Dim fs As New FileStream(strFileName, FileMode.Create)
            fs.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)
            fs.Close()

            ' The temp file is deleted right after this call, so the archive step must be done
            ' with the file when it returns.
            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), strSendFilename, strFileName, False)
            My.Computer.FileSystem.DeleteFile(strFileName)
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
