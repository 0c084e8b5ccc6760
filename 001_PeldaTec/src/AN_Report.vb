' Shows an Anmeldebestätigung report in a report viewer and lets the user either mail it as a PDF
' or save it as a PDF. On load the form picks one of two report classes from a license setting,
' stores it in report1 and binds it to the viewer. The mail and save buttons later render that
' same report1 instance again. SMTP settings, signature lines and folder paths are read through
' feldreadMySQL from the Konfiguration table, and the recipient from Kontaktliste. The flags and
' the current contact number come from MainForm1.
Imports Telerik.Reporting

Public Class AN_Report

    ''' <summary>
    ''' Holds the report chosen in the load handler; both buttons render this instance, so they
    ''' depend on Load having run first.
    ''' </summary>
    Dim report1 = New Object()
    Dim oDBClasses As New DBClasses

    Sub New()
        InitializeComponent()
        GermanLocalizations.GermanReportViewerLocalization.Apply(ReportViewer1)
    End Sub

    Private Sub AN_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        report1 = New Report4
        ' Reads Alias_Inhalt of the Konfiguration row whose Name is 'Lizenz'. String keys are
        ' passed with their own single quotes, while contact ids later go in unquoted. Only a
        ' trimmed, case-insensitive match on ASH selects the Report4ASH variant.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "ASH" Then
            report1 = New Report4ASH
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The mail button is shown only when the blank-print flag is off.
        If MainForm1.VA_AnPrint_Blanko = False Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        ' The timestamp in the name makes each run's name distinct, and this name later becomes
        ' the mail attachment name and the base of the PDF file names.
        report1.Name = "Anmeldebestätigung_vom " + Now.ToString()
        ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report1)
        ReportViewer1.RefreshReport()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub MailReport(report As Telerik.Reporting.Report, von As String, an As String, subject As String, body As String)
        Try
            ' Mit Telerik Reporting eine PDF erstellen
            Dim reportProcessor As New Telerik.Reporting.Processing.ReportProcessor()
            ' The PDF is rendered once, and its bytes are reused for both the main mail and the
            ' copy.
            Dim result As Telerik.Reporting.Processing.RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)
            Dim ms As New System.IO.MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            ' Datenstream auf Anfang setzen
            ms.Position = 0

            Dim message As New System.Net.Mail.MailMessage()
            ' IDN in  UTF-8
            ' Anzeigenamen für Absender, falls gewünscht
            message.From = New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, System.Text.Encoding.UTF8)
            message.To.Add(New System.Net.Mail.MailAddress(an))
            message.BodyEncoding = System.Text.Encoding.UTF8
            message.SubjectEncoding = System.Text.Encoding.UTF8
            ' The attachment name is the report name plus .pdf, spaces and timestamp included.
            Dim skaAnlage As New System.Net.Mail.Attachment(ms, report.Name + ".pdf")
            message.Attachments.Add(skaAnlage)

            ' ggf. subject anpassen
            message.Subject = subject

            ' Zeilenumbrüche einsetzen
            body = Replace(body, vbCr, "", 1, -1)
            ' Since the body is sent as HTML, carriage returns are dropped and each line feed
            ' becomes a break tag, so CRLF yields one break: "a" CR LF "b" becomes "a</br>b".
            body = Replace(body, vbLf, "</br>", 1, -1)

            ' ggf. body anpassen
            message.Body = body

            message.IsBodyHtml = True
            message.Priority = System.Net.Mail.MailPriority.Normal
            Dim client As New System.Net.Mail.SmtpClient()
            client.UseDefaultCredentials = False
            client.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            ' Port 587 with EnableSsl means SmtpClient upgrades the connection with STARTTLS.
            client.Port = 587
            client.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            client.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            client.EnableSsl = True
            ' This setting is process-wide and affects every later ServicePointManager connection,
            ' not just this client.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ' The Finally disposes message and client even when Send throws. The exception then
            ' reaches the outer Catch, so a failed first send also skips the copy.
            Try
                client.Send(message)
            Finally
                message.Dispose()
                client.Dispose()
            End Try

            'Kopie versenden
            ms = New System.IO.MemoryStream()
            ' A fresh stream is needed because disposing the first message also disposed its
            ' attachment and the stream behind it.
            ms = New System.IO.MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            ' Datenstream auf Anfang setzen
            ms.Position = 0

            message = New System.Net.Mail.MailMessage()
            skaAnlage = New System.Net.Mail.Attachment(ms, report.Name + ".pdf")
            message.Attachments.Add(skaAnlage)

            message.From = New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            ' The copy goes to the address configured under smtpkopie, with the same body and a
            ' subject marked as copy.
            message.To.Add(New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))
            message.Subject = subject + " - KOPIE "
            message.Body = body
            message.IsBodyHtml = True
            message.Priority = System.Net.Mail.MailPriority.Normal
            client = New System.Net.Mail.SmtpClient()
            client.UseDefaultCredentials = False
            client.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            client.Port = 587
            client.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            client.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            client.EnableSsl = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Try
                client.Send(message)
            Finally
                message.Dispose()
                client.Dispose()
            End Try

            ' Reached only after both sends succeed.
            MessageBox.Show("Ihre Mail wurde versendet!")
        Catch ex As Exception
            MessageBox.Show("Fehler bei Mailversand: " + ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The recipient is the Email field of the current contact in Kontaktliste. If it is empty,
        ' the handler stops before any dialog.
        Dim mailadresse As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        If mailadresse = "" Then
            Telerik.WinControls.RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information")
            Return
        End If

        Dim nachricht = ""
        If MainForm1.VA_AnPrint = True Then
            ' A filled Webseite field of the contact is used as the greeting line; otherwise a
            ' generic salutation is used.
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                nachricht = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) + "," + vbCrLf + vbCrLf
            Else
                nachricht = "Sehr geehrte/r Herr/Frau," + vbCrLf + vbCrLf
            End If
            nachricht = nachricht + "als Anlage übersenden wir Ihnen Ihre Anmeldebestätigung im PDF-Format." + vbCrLf
            nachricht = nachricht + "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." + vbCrLf + vbCrLf
            nachricht = nachricht + "Mit freundlichem Gruß" + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) + vbCrLf + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) + vbCrLf + vbCrLf
        End If
        Dim header As String = "Bitte Mailadresse und Nachricht eingeben:"
        'Rückgabewert ist OK/Cancel
        'MailAdr Mailadresse
        'Nachricht
        If Mailabfrage.ShowDialog("Mailadresse und Nachricht", header, mailadresse, nachricht, nachricht, mailadresse, True) = DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
        Else
            'Signatur hinten dran hängen
            nachricht = nachricht + vbCr + vbLf + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) + vbCr + vbLf
            ' Besides Alias_Inhalt, the docpath column of the mailname and adrfax rows supplies
            ' optional extra signature lines, added only when non-empty.
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) + vbCrLf
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) + vbCrLf
            nachricht = nachricht + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) + vbCrLf
            nachricht = nachricht + vbCrLf + vbCrLf
            ' When VA_AnPrint is off, the text starts empty and nothing is mailed even after OK.
            If MainForm1.VA_AnPrint = True Then
                MailReport(report1, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), mailadresse, "Anmeldebestätigung", nachricht)
            End If

        End If

    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        pdfsave(report1)
    End Sub


    ''' <summary>
    ''' Renders the report to PDF and either lets the user save it through a dialog, or, when
    ''' docdigital is set, hands a temporary copy to the archive and deletes it.
    ''' </summary>
    Private Sub pdfsave(report As Telerik.Reporting.Report)

        ' Mit Telerik Reporting eine PDF erstellen

        If MainForm1.docdigital = False Then

            Dim reportProcessor As New Telerik.Reporting.Processing.ReportProcessor()
            Dim result As Telerik.Reporting.Processing.RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            Me.Cursor = Cursors.WaitCursor

            ' The archive root is the docpath column of the Kontaktlink8 row. Subfolders are
            ' joined by plain concatenation, so this path needs a trailing separator for them to
            ' nest inside it.
            Dim archivpath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If Not System.IO.Directory.Exists(archivpath) Then
                System.IO.Directory.CreateDirectory(archivpath)
            End If

            Dim pathpdf As String = MainForm1.docpath
            Dim namepdf As String = report.Name + ".pdf"
            ' Spaces become underscores and all dots and colons are removed. That includes the dot
            ' of the extension, so "A b.pdf" becomes "A_bpdf".
            namepdf = Replace(Replace(Replace(namepdf, " ", "_"), ".", ""), ":", "")
            Dim namepdfarchiv As String = ""
            ' With a contact number set, the dialog starts in that contact's own subfolder, which
            ' is created if missing.
            If MainForm1.KontaktNr <> Nothing Then
                namepdfarchiv = Trim(MainForm1.KontaktNr.ToString)
                If Not System.IO.Directory.Exists(archivpath + Trim(MainForm1.KontaktNr.ToString)) Then
                    System.IO.Directory.CreateDirectory(archivpath + namepdfarchiv)
                End If
            Else
                If Not System.IO.Directory.Exists(archivpath) Then
                    System.IO.Directory.CreateDirectory(archivpath)
                End If
            End If

            Dim saveDialog As New SaveFileDialog
            saveDialog.Filter = "Alle Dateien(*.pdf)|*.pdf"

            ' Removes every "pdf" occurrence, so "A_bpdf" becomes "A_b" as the suggested name.
            saveDialog.FileName = Replace(namepdf, "pdf", "")
            saveDialog.InitialDirectory = archivpath & namepdfarchiv
            Dim dr As DialogResult = saveDialog.ShowDialog()
            If dr = System.Windows.Forms.DialogResult.OK Then 'Datei auswählen..
                Dim fullFileName As String = saveDialog.FileName
                ' FileMode.Create overwrites an existing file of the chosen name.
                Dim stream As New System.IO.FileStream(fullFileName, System.IO.FileMode.Create)
                stream.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)
                stream.Close()
            End If
            Me.Cursor = Cursors.Default

        Else

            Me.Cursor = Cursors.WaitCursor
            Dim reportProcessor As New Telerik.Reporting.Processing.ReportProcessor
            Dim result As Telerik.Reporting.Processing.RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)
            Dim mydocpath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\PeldaTec\tmp\"

            Dim pathpdf As String = mydocpath

            Dim namepdf As String = report.Name + ".pdf"
            Dim oldnamepdf = namepdf
            ' Cuts the last 15 characters of the name, counting the .pdf ending, then adds .pdf
            ' again. For example, a 40-character name keeps its first 25 characters.
            pathpdf = pathpdf + Microsoft.VisualBasic.Left(namepdf, Len(namepdf) - 15) + ".pdf"
            If pathpdf <> "" Then

                pathpdf = pathpdf + "\"
                ' The trailing backslash added above makes the last split element empty, so the
                ' element before it is the trimmed file name.
                Dim splitpath = pathpdf.Split("\")
                ' The temp name is that trimmed name without extension, plus an underscore and the
                ' current time with spaces turned into underscores and dots and colons removed.
                namepdf = mydocpath + Replace(Replace(splitpath(splitpath.length - 2), ".PDF", ""), ".pdf", "") + "_" + Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", "") + ".pdf"
            End If
            ' namepdf lies in the local temp folder.
            Dim stream As New System.IO.FileStream(namepdf, System.IO.FileMode.Create)
            stream.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)
            stream.Close()
            ' The archive receives the contact number, the untrimmed report file name and the temp
            ' file path. The temp file is deleted right after, so the archive call has to finish
            ' reading it first.
            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), oldnamepdf, namepdf, False)
            My.Computer.FileSystem.DeleteFile(namepdf)

            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
