' Shows a Telerik event invoice report (Rechnung2) for the current invoice and lets the user mail
' it as a PDF or save it. On load, GetData runs a parameterised MySQL query for the invoice lines
' and contact address, and the resulting table becomes the report's data source. The report kept
' in report1 is then reused by Button1_Click, which builds the mail text and calls MailReport, and
' by RadButton1_Click, which calls pdfsave. Both render the report to PDF bytes again. The load
' handler must therefore run before either button can work.
Imports System.Data
Imports System.Text
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer

Public Class RechnungenVA_Report
    ''' <summary>
    ''' Created in the Load handler and shared by the mail and save paths; its Name becomes the
    ''' attachment and file name.
    ''' </summary>
    Private report1 As Rechnung2
    Private oDBClasses As New DBClasses


    Public Sub New()
        InitializeComponent()
        ' Applied after InitializeComponent, because ReportViewer1 exists only once the designer
        ' code has run.
        GermanLocalizations.GermanReportViewerLocalization.Apply(ReportViewer1)
    End Sub

    Private Sub RechnungenVA_Report_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim objectDataSource1 As New Telerik.Reporting.ObjectDataSource()

        objectDataSource1.DataSource = GetData()

        report1 = New Rechnung2()

        report1.DataSource = objectDataSource1



        ' The wait cursor covers data loading and report rendering and is reset at the end of the
        ' handler.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The mail button is shown only when the invoice is not printed as a blank form.
        If Not MainForm1.VA_RPrint_Blanko Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        ' The name combines the invoice number and the current time, so each rendering gets a
        ' distinct name; pdfsave later trims and sanitises it into a file name.
        If MainForm1.VA_RPrint Then
            report1.Name = "Veranstaltungsrechnung_VA-" & Trim(MainForm1.AktReNr) & " vom " & Now().ToString

        End If

        ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report1)

        ReportViewer1.RefreshReport()

        Me.Cursor = System.Windows.Forms.Cursors.Default




    End Sub

    Function GetData() As DataTable
        ' The stored connection string is a template whose placeholder tokens are replaced with
        ' the server, database, port and password taken from LoginForm1.
        Dim ConString As String = My.MySettings.Default.PELDATECConnectionString2
        ConString = Replace(ConString, "XXX", LoginForm1.Servername)
        ConString = Replace(ConString, "YYY", LoginForm1.DBPeldaTecName)
        ConString = Replace(ConString, "ZZZ", LoginForm1.Port)
        ConString = Replace(ConString, "PPP", LoginForm1.PWRenverelMgtuser)
        ' Article number '0' becomes empty, and '9999999' is stripped from other article numbers.
        ' A text starting with "x " gets the quantity in front, and a non-empty Artikeltext2 is
        ' appended: Anzahl 3, "x Kaffee", "groß" gives "3 x Kaffee groß". Lines with Einzelpreis 0
        ' return NULL for quantity, price, VAT and amounts, so they print as text-only lines. Rows
        ' are ordered by position number.
        Dim str As String = "Select Rechnungen.RENR, Rechnungen.PosNR,  " &
            "Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, " &
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
            "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
            "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) " &
            "else  Rechnungen.Artikeltext end as Artikeltext1, " &
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.MWST END) AS MWST," &
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, " &
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
            "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
            "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = :RENR " &
            " Order By Rechnungen.PosNR"

        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter(str, ConString)
        ' The :RENR value is looked up through feldreadMySQL using MainForm1.AktReNr, so the query
        ' filters on that result rather than on AktReNr directly.
        adapter.SelectCommand.Parameters.AddWithValue("RENR", oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", MainForm1.AktReNr, "RENR"))
        Dim table As New DataTable()
        adapter.Fill(table)
        Return table
    End Function

    ''' <summary>
    ''' Sends the rendered PDF twice: first to the given recipient, then as a copy to the configured
    ''' 'smtpkopie' address. All SMTP settings are read from the Konfiguration table on each call.
    ''' </summary>
    Private Sub MailReport(report As Telerik.Reporting.Report, von As String, an As String, subject As String, body As String)
        Try

            Dim memStream As MemoryStream
            Dim reportProcessor As ReportProcessor = New ReportProcessor()
            ' The PDF is rendered once here, and its byte array feeds both messages.
            Dim report_html As RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            memStream = New MemoryStream(report_html.DocumentBytes, 0, report_html.DocumentBytes.Length)
            memStream.Position = 0

            Dim message As New System.Net.Mail.MailMessage()

            message.From = New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, Encoding.UTF8)
            message.To.Add(New System.Net.Mail.MailAddress(an))
            message.BodyEncoding = Encoding.UTF8
            message.SubjectEncoding = Encoding.UTF8

            Dim attachment As New System.Net.Mail.Attachment(memStream, report.Name + ".pdf")
            message.Attachments.Add(attachment)
            message.Subject = subject
            ' Carriage returns are removed and each line feed becomes an HTML break, so a CR+LF
            ' pair from vbNewLine turns into a single break in the HTML body.
            body = Replace(body, Chr(13), "")
            body = Replace(body, vbLf, "</br>")
            message.Body = body
            message.IsBodyHtml = True 'Html-Mail
            message.Priority = System.Net.Mail.MailPriority.Normal
            Dim smtp As New System.Net.Mail.SmtpClient
            smtp.UseDefaultCredentials = False

            smtp.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            ' Port 587 with EnableSsl makes SmtpClient upgrade the connection with STARTTLS.
            smtp.Port = 587
            smtp.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            smtp.EnableSsl = True
            ' ServicePointManager is process-wide, so this forces TLS 1.2 for every later
            ' connection in the application, not only for this client.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            smtp.Send(message)
            ' Disposing the message also disposes its attachment and the underlying stream, which
            ' is why the copy below needs a fresh MemoryStream over the same bytes.
            message.Dispose()
            smtp.Dispose()

            'Senden Kopie an den Absender

            memStream = New MemoryStream

            ' This is a new stream over the PDF bytes that were already rendered; the report is
            ' not rendered again.
            memStream = New MemoryStream(report_html.DocumentBytes, 0, report_html.DocumentBytes.Length)
            memStream.Position = 0

            message = New System.Net.Mail.MailMessage
            attachment = New System.Net.Mail.Attachment(memStream, report.Name + ".pdf")
            message.Attachments.Add(attachment)


            message.From = New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            message.To.Add(New System.Net.Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))

            ' The copy keeps the already converted HTML body and marks the subject with a " -
            ' KOPIE " suffix.
            message.Subject = subject & " - KOPIE "
            message.Body = body
            message.IsBodyHtml = True 'Html-Mail
            message.Priority = System.Net.Mail.MailPriority.Normal
            smtp = New System.Net.Mail.SmtpClient
            smtp.UseDefaultCredentials = False

            smtp.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))

            smtp.Port = 587
            smtp.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            smtp.EnableSsl = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            smtp.Send(message)
            message.Dispose()
            smtp.Dispose()


            ' Confirmation appears only after both sends succeed.
            MessageBox.Show("Ihre Mail wurde versendet!")

        Catch ex As Exception
            ' Any failure, including a failed copy after the first mail was already delivered,
            ' ends in this single message box and is not rethrown.
            MessageBox.Show("Fehler bei Mailversand: " & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Builds the greeting, text and sender signature, lets the user confirm them in Mailabfrage,
    ''' and then mails report1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Rechnung per Mail senden


        Dim an As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        ' The address is trimmed first, so a whitespace-only entry also counts as missing.
        If an = "" Then 'Keine Mailadresse hinterlegt

            RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information")

        Else


            Dim body As String = ""


            If MainForm1.VA_RPrint Then 'Veranstaltungsmail
                ' For event invoices, a non-empty "Webseite" field of the contact is used as the
                ' greeting line; otherwise a generic salutation is used.
                If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                    body = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbNewLine & vbNewLine
                Else
                    body = "Sehr geehrte/r Herr/Frau," & vbNewLine & vbNewLine
                End If

                body = body & "als Anlage übersenden wir Ihnen unsere Veranstaltungsrechnung im PDF-Format." & vbNewLine
                body = body & "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbNewLine & vbNewLine
                body = body & "Mit freundlichem Gruß" & vbNewLine

                body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbNewLine & vbNewLine
                body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbNewLine & vbNewLine

            End If


            'Abfrage zur Mail-Adresse und zum Text
            Dim Meldung As String = "Bitte Mailadresse und Nachricht eingeben:"
            ' Cancel leaves the handler before any signature is added or any mail is sent.
            Dim result As DialogResult = Mailabfrage.ShowDialog("Mailadresse und Nachricht", Meldung, an, body, body, an, True)
            If result = DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            'Absender
            body = body & vbNewLine & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbNewLine
            ' The optional second name line comes from the docpath column of the same 'mailname'
            ' configuration row and is added only when it is non-empty.
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then
                body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) & vbNewLine
            End If
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) & vbNewLine
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) & vbNewLine
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) & vbNewLine
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) & vbNewLine
            ' The same pattern applies to 'adrfax': the docpath column adds an extra line only
            ' when it holds text.
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then
                body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) & vbNewLine
            End If
            body = body & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbNewLine

            body = body & vbNewLine & vbNewLine

            ' Mail is sent only for event invoices; in the other case the body is built but
            ' nothing is sent.
            If MainForm1.VA_RPrint Then 'Veranstaltungsmail
                MailReport(report1, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), an, "Veranstaltungsrechnung VA-" & Trim(MainForm1.AktReNr), body)
            End If

        End If
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click 'PDF speichern
        pdfsave(report1)

    End Sub

    ''' <summary>
    ''' Renders the report to PDF and either lets the user save it in a per-contact folder or, when
    ''' docdigital is set, writes it to a temporary file, archives it and deletes the temporary
    ''' file.
    ''' </summary>
    Private Sub pdfsave(report As Telerik.Reporting.Report)

        Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog

        If Not MainForm1.docdigital Then

            Dim reportProcessor As ReportProcessor = New ReportProcessor()
            ' Rendering happens before the dialog, so the PDF is produced even if the user
            ' cancels.
            Dim report_html As RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)
            Me.Cursor = Cursors.WaitCursor
            Dim docPosTmp1 As String

            Dim KontaktlinkPath As String
            Dim filename As String

            ' Contact folders are built by plain concatenation, so this configured path must end
            ' with a directory separator.
            KontaktlinkPath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If Not System.IO.Directory.Exists(KontaktlinkPath) Then System.IO.Directory.CreateDirectory(KontaktlinkPath)

            docPosTmp1 = MainForm1.docpath
            filename = report.Name + ".pdf"
            ' Spaces become "_", and dots and colons are removed, which also removes the dot
            ' before the extension: "A B.pdf" becomes "A_Bpdf".
            filename = Replace(Replace(Replace(filename, " ", "_"), ".", ""), ":", "")

            Dim Kontaktordner As String = ""
            ' With a contact number, the dialog opens in that contact's subfolder, which is
            ' created if it does not exist.
            If MainForm1.KontaktNr <> "" Then
                Kontaktordner = Trim(MainForm1.KontaktNr.ToString)
                If Not System.IO.Directory.Exists(KontaktlinkPath & Trim(MainForm1.KontaktNr.ToString)) Then System.IO.Directory.CreateDirectory(KontaktlinkPath & Kontaktordner)

            Else
                If Not System.IO.Directory.Exists(KontaktlinkPath) Then System.IO.Directory.CreateDirectory(KontaktlinkPath)
            End If



            SaveFileDialog1.Filter = "Alle Dateien(*.pdf)|*.pdf"
            ' Removes the "pdf" left over from the sanitising step, so "A_Bpdf" is offered as
            ' "A_B"; any other "pdf" inside the name is removed as well.
            SaveFileDialog1.FileName = Replace(filename, "pdf", "")
            SaveFileDialog1.InitialDirectory = KontaktlinkPath & Kontaktordner


            Dim sfdMailr As DialogResult = SaveFileDialog1.ShowDialog()
            If sfdMailr = DialogResult.OK Then
                Dim aname As String = SaveFileDialog1.FileName
                Dim fs As System.IO.FileStream

                ' FileMode.Create overwrites an existing file of the same name.
                fs = New System.IO.FileStream(aname, System.IO.FileMode.Create)
                fs.Write(report_html.DocumentBytes, 0, report_html.DocumentBytes.Length)

                fs.Close()

            End If
            Me.Cursor = Cursors.Default

        Else
            Me.Cursor = Cursors.WaitCursor
            Dim reportProcessor As ReportProcessor = New ReportProcessor()
            Dim report_html As RenderingResult = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            Dim fitTextFile As String
            Dim fitText As String


            ' The temporary folder is under the user's LocalApplicationData in PeldaTec\tmp.
            Dim docPosTmp1 As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\"
            fitText = report.Name + ".pdf"
            fitTextFile = fitText

            ' Takes the name with ".pdf" and cuts the last 15 characters, which covers the
            ' 4-character extension plus the last 11 characters of the report name. The name must
            ' be at least 15 characters long, or Strings.Left throws.
            docPosTmp1 = docPosTmp1 & Strings.Left(fitText, Len(fitText) - 15) & ".pdf"


            ' A trailing "\" is appended, so splitting on "\" leaves an empty last element and the
            ' file name at Length-2; the extension is then stripped and a sanitised current
            ' timestamp is appended.
            If docPosTmp1 <> "" Then
                docPosTmp1 = docPosTmp1 & "\"
                Dim docPosTmp_Split() As String = docPosTmp1.Split("\")


                ' fitText is the file name with a timestamp in the local temp folder. Spaces in the
                ' timestamp become "_", and dots and colons are dropped.
                fitText = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\" & Replace(Replace(docPosTmp_Split(docPosTmp_Split.Length - 2), ".PDF", ""), ".pdf", "") &
                "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf"


            End If

            Dim fs As System.IO.FileStream

            ' fitText is the full temporary path, while fitTextFile keeps the untrimmed report
            ' name plus ".pdf"; both are passed to the archive call.
            fs = New System.IO.FileStream(fitText, System.IO.FileMode.Create)
            fs.Write(report_html.DocumentBytes, 0, report_html.DocumentBytes.Length)

            fs.Close()

            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), fitTextFile, fitText, False)
            ' The temporary file is deleted right after archiving, so it exists only while
            ' AddDoc2ArchivSave runs.
            My.Computer.FileSystem.DeleteFile(fitText)
            Me.Cursor = Cursors.Default


        End If

    End Sub

End Class
