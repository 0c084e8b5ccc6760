' Shows an invoice or delivery-note report (Report6) for the current receipt number and lets the
' user mail it as a PDF or save it as a PDF file or archive document. The Load handler first reads
' whether bank and other contact data exist, then GetData picks a matching SQL query, and the
' resulting table feeds report6 through an ObjectDataSource. report6 is built only in Load and is
' reused by the mail and save buttons, which render it to PDF through ReportProcessor. Receipt
' number, contact and print mode (LPrint, RPrint, blank flags) all come from shared state on
' MainForm1, and mail settings come from Konfiguration rows read through DBClasses.
Imports Telerik.ReportViewer.WinForms
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports System.ComponentModel
Imports System.IO
Imports System.Data
Imports Devart.Data.MySql
Imports System.Net.Mail
Imports Telerik.WinControls
Imports Telerik.Windows.Documents.Flow.FormatProviders.Docx
Imports Telerik.WinControls.UI
Imports System.Drawing.Printing
Imports PeldaTec.GermanLocalizations
Imports System.Deployment.Application
Imports System.Net
Imports System.Text
Public Class RechnungenASH_Report
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Built in the Load handler and reused by the mail and save handlers, so those handlers depend
    ''' on Load having run first.
    ''' </summary>
    Private report6 As Report6
    Private oDBClasses As New DBClasses
    ''' <summary>
    ''' Result of the Bankdaten lookup for the current contact; GetData only tests whether it is
    ''' empty to decide whether to join Bankdaten.
    ''' </summary>
    Dim bank As String
    ''' <summary>
    ''' Result of the Sonstigedaten lookup for the current contact; tested for emptiness in GetData
    ''' in the same way as bank.
    ''' </summary>
    Dim sonst As String


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        GermanReportViewerLocalization.Apply(Me.ReportViewer1)


    End Sub

    Private Sub RechnungenASH_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim rds As New Telerik.Reporting.ObjectDataSource
        ' These two lookups must run before GetData on the next line, because GetData reads bank
        ' and sonst to choose its query.
        bank = oDBClasses.feldreadMySQL("Bankdaten", "KontaktID", MainForm1.KontaktNr, "id")
        sonst = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "id")
        rds.DataSource = GetData()
        report6 = New Report6()
        report6.DataSource = rds
        Cursor = Cursors.WaitCursor
        ' Both flags are tested (And does not short-circuit), so the mail button is shown only
        ' when neither blank-print mode is active.
        If Not MainForm1.LPrint_Blanko And Not MainForm1.RPrint_Blanko Then
            Me.Button1.Visible = True
        Else
            Me.Button1.Visible = False
        End If

        ' report6.Name becomes the PDF attachment name and the default save name; Strings.Left
        ' takes the first 10 characters of the culture-formatted current time.
        If MainForm1.LPrint = True Then report6.Name = "Lieferschein_ASH_L" & Trim(MainForm1.AktReNr) & " vom " & Strings.Left(Now.ToString, 10)

        ' If both LPrint and RPrint are set, this assignment runs last, so the invoice name wins
        ' over the delivery-note name.
        If MainForm1.RPrint = True Then report6.Name = "Rechnung_ASH_R" & Trim(MainForm1.AktReNr) & " vom " & Strings.Left(Now.ToString, 10)

        ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report6)
        ReportViewer1.RefreshReport()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns the rows for receipt MainForm1.AktReNr, one per position ordered by PosNR, joined
    ''' with the contact address. Extra columns are added only where the Load handler found bank or
    ''' other data for the contact.
    ''' </summary>
    Public Function GetData() As System.Data.DataTable

        Dim strMySQLConnStr As String = My.MySettings.Default.PELDATECConnectionString2
        ' The configured connection string holds placeholder tokens that are replaced with the
        ' server, database, port and password chosen at login.
        strMySQLConnStr = Replace(strMySQLConnStr, "XXX", LoginForm1.Servername)
        strMySQLConnStr = Replace(strMySQLConnStr, "YYY", LoginForm1.DBPeldaTecName)
        strMySQLConnStr = Replace(strMySQLConnStr, "ZZZ", LoginForm1.Port)
        strMySQLConnStr = Replace(strMySQLConnStr, "PPP", LoginForm1.PWRenverelMgtuser)


        ' Default query, kept when both bank and sonst are empty. Artikel-Nr '0' becomes empty and
        ' '9999999' is removed from the number. When Artikeltext starts with 'x ', Anzahl is put
        ' in front, e.g. Anzahl 3, Artikeltext 'x Stunden', empty Artikeltext2 gives '3 x
        ' Stunden'. Rows with Einzelpreis 0 get NULL quantity and amounts, so text-only positions
        ' show no figures, while MWST is still returned.
        Dim sSQL As String = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, " &
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land " &
                "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = :RENR " &
                " Order By Rechnungen.PosNR"

        ' The three variants repeat the default select and differ only in their INNER JOINs and
        ' extra columns. A joined table without a row for the contact removes all rows, so each
        ' join is added only when the matching lookup returned a value.
        If bank <> "" And sonst <> "" Then
            sSQL = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, " &
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise, Sonstigedaten.`Adresse Zusatz2` " &
                "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID " &
                    "INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID " &
                    "INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = :RENR " &
                " Order By Rechnungen.PosNR"
        ElseIf bank = "" And sonst <> "" Then
            ' Sonstigedaten only: adds `Adresse Zusatz2` but no Zahlungsweise column, so report
            ' fields bound to Zahlungsweise get no data here.
            sSQL = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, " &
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " &
                "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID " &
                     "INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = :RENR " &
                "Order By Rechnungen.PosNR"
        ElseIf bank <> "" And sonst = "" Then
            ' Bankdaten only: adds Zahlungsweise but no `Adresse Zusatz2`.
            sSQL = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, " &
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise " &
                "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID " &
                    "INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID Where Rechnungen.RENR = :RENR " &
                " Order By Rechnungen.PosNR"

        End If

        ' The adapter opens and closes the connection itself during Fill; the receipt number is
        ' bound as the :RENR parameter, not concatenated into the SQL.
        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter(sSQL, strMySQLConnStr)
        adapter.SelectCommand.Parameters.AddWithValue("RENR", MainForm1.AktReNr)
        Dim table As New DataTable
        adapter.Fill(table)
        Return table

    End Function

    ''' <summary>
    ''' Renders the report to PDF once and sends two mails over SMTP (port 587, SSL): one to the
    ''' given address and one copy to the configured 'smtpkopie' address with ' - KOPIE ' appended
    ''' to the subject. Host, user, password and sender come from Konfiguration rows. Any exception
    ''' from rendering, lookups or sending is caught and shown, so if the first mail went out and
    ''' the copy failed, the user still sees the error text.
    ''' </summary>
    Private Sub MailReport(report As Report, von As String, an As String, subject As String, body As String)

        Try
            Dim reportProcessor As New ReportProcessor
            ' The PDF bytes are kept in result and used again for the copy mail, so the report is
            ' rendered only once.
            Dim result = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            Dim m As New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            m.Position = 0

            Dim mailMsg As New MailMessage()

            ' Set the from and to address of the MailMessage
            mailMsg.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, Encoding.UTF8)
            ' MailAddress throws on a malformed address; the catch block below then reports it.
            mailMsg.To.Add(New MailAddress(an))
            mailMsg.BodyEncoding = Encoding.UTF8
            mailMsg.SubjectEncoding = Encoding.UTF8
            ' Create attachment objects for the files 
            Dim att As New Attachment(m, report.Name & ".pdf")

            ' Add our attachment to the mail message
            mailMsg.Attachments.Add(att)

            ' Set the mail message subject
            mailMsg.Subject = subject

            ' Set the body
            body = Replace(body, vbCr, "", 1, -1, CompareMethod.Binary)
            ' The carriage returns were removed above, so each CRLF pair in the plain-text body
            ' becomes exactly one line-break tag for the HTML body.
            body = Replace(body, vbLf, "</br>", 1, -1, CompareMethod.Binary)
            mailMsg.Body = body 'notice that we use an html body.
            mailMsg.IsBodyHtml = True
            ' Specify the mail message priority

            mailMsg.Priority = MailPriority.Normal

            'create the mail client
            ' Create an SmtpClient object to send our message with. 
            Dim smtpClient As New SmtpClient()

            ' Explicit credentials read from the configuration are used instead of the Windows
            ' logon.
            smtpClient.UseDefaultCredentials = False


            smtpClient.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            smtpClient.Port = 587
            smtpClient.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
            smtpClient.EnableSsl = True

            ' Sets the TLS version for the whole process, not just this client.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            ' Send our message
            smtpClient.Send(mailMsg)
            ' Disposing the MailMessage also disposes its attachment and the stream under it, so a
            ' new stream and attachment are built for the copy.
            mailMsg.Dispose()
            smtpClient.Dispose()


            m = New MemoryStream()

            ' A fresh stream over the same PDF bytes, rewound to the start for the second
            ' attachment.
            m = New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            m.Position = 0

            mailMsg = New MailMessage()
            att = New Attachment(m, report.Name & ".pdf")

            ' Add our attachment to the mail message
            mailMsg.Attachments.Add(att)

            ' Set the from and to address of the MailMessage

            mailMsg.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            ' The copy goes to the 'smtpkopie' address; its body is the already converted HTML
            ' body from the first mail.
            mailMsg.To.Add(New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))
            ' Set the mail message subject mit KOPIE
            mailMsg.Subject = subject & " - KOPIE "

            ' Set the body
            'notice that we use an html body.
            mailMsg.Body = body

            ' The copy gets its own client with the same settings, because the first client was
            ' disposed after sending.
            mailMsg.IsBodyHtml = True
            ' Specify the mail message priority

            mailMsg.Priority = MailPriority.Normal

            'create the mail client
            ' Create an SmtpClient object to send our message with. 

            smtpClient = New SmtpClient()

            smtpClient.UseDefaultCredentials = False

            smtpClient.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            smtpClient.Port = 587
            smtpClient.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))



            smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
            smtpClient.EnableSsl = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            ' Send our message
            smtpClient.Send(mailMsg)
            mailMsg.Dispose()
            smtpClient.Dispose()

            ' Reached only when both mails were sent without an exception.
            MessageBox.Show("Ihre Mail wurde versendet!")

        Catch ex As Exception
            MessageBox.Show("Fehler bei Mailversand: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a German mail text for the current contact, lets the user edit address and text in
    ''' the Mailabfrage dialog, adds the sender signature and mails report6. A contact without an
    ''' Email value stops here with a message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Trim makes an address of only spaces count as missing.
        Dim mail As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        If mail = "" Then
            RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information")
            Exit Sub
        End If

        Dim sMessage As String = ""
        ' The Webseite column of the contact is used as the greeting line; if it is empty a
        ' generic greeting is used.
        If MainForm1.RPrint = True Then
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                sMessage = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                sMessage = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            sMessage = sMessage & "als Anlage übersenden wir Ihnen unsere Rechnung im PDF-Format." & vbCrLf
            sMessage = sMessage & "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            sMessage = sMessage & "Mit freundlichem Gruß" & vbCrLf
            sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf

        End If
        ' This block rebuilds sMessage from scratch, so when both modes are set the delivery-note
        ' text replaces the invoice text.
        If MainForm1.LPrint = True Then
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                sMessage = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                sMessage = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            sMessage = sMessage & "als Anlage übersenden wir Ihnen unseren Lieferschein im PDF-Format." & vbCrLf
            sMessage = sMessage & "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            sMessage = sMessage & "Mit freundlichem Gruß" & vbCrLf
            sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf

        End If

        Dim sbody As String = "Bitte Mailadresse und Nachricht eingeben:"

        Dim diares As Windows.Forms.DialogResult
        ' Whatever mail and sMessage hold after the dialog is what gets sent.
        diares = Mailabfrage.ShowDialog("Mailadresse und Nachricht", sbody, mail, sMessage, sMessage, mail, True)


        ' Cancel leaves without sending; nothing has been changed yet at this point.
        If diares = Windows.Forms.DialogResult.Cancel Then
            Cursor = Cursors.Default

            Exit Sub
        End If

        ' Signature block: company name, optional extra line, street, place, phone and fax, with a
        ' second optional line for fax; the optional lines are added only when their docpath value
        ' is not empty.
        sMessage = sMessage & vbCrLf & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf

        If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) & vbCrLf

        sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) & vbCrLf

        sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) & vbCrLf

        sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) & vbCrLf
        sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) & vbCrLf
        If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) & vbCrLf
        sMessage = sMessage & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf

        sMessage = sMessage & vbCrLf & vbCrLf
        ' With both RPrint and LPrint set, two mails (each with its copy) are sent with the same
        ' report6 and body, differing only in subject.
        If MainForm1.RPrint = True Then MailReport(report6, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), mail, "Rechnung R" & Trim(MainForm1.AktReNr), sMessage)
        If MainForm1.LPrint = True Then MailReport(report6, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), mail, "Lieferschein L" & Trim(MainForm1.AktReNr), sMessage)

    End Sub

    ''' <summary>
    ''' Saves report6 as PDF. Without docdigital, the user picks a file in a save dialog opened in a
    ''' per-contact folder. With docdigital, the PDF is written to a temporary file, handed to
    ''' AddDoc2ArchivSave and then deleted.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        Dim reportProcessor As ReportProcessor
        Dim result As RenderingResult
        Dim sD As New SaveFileDialog
        Dim strFile As String
        Dim strFilepath As String
        Dim strFilename As String
        Dim strDateiname2 As String
        Dim strarrFile() As String
        Dim strKontaktid As String
        Dim docpath As String

        If Not MainForm1.docdigital Then
            Cursor = Cursors.WaitCursor


            ' Base folder for saved documents, read from the 'Kontaktlink8' configuration row and
            ' created when it does not exist.
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")

            If Not Directory.Exists(docpath) Then Directory.CreateDirectory(docpath)

            ' Instantiate the ReportProcessor and render the report into a RenderingResult
            reportProcessor = New ReportProcessor

            result = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report6), Nothing)

            strFilepath = MainForm1.docpath
            strFilename = report6.Name & ".pdf"
            ' With a docpath set, the name comes from its last segment plus a timestamp. For
            ' docpath 'C:\Docs\Rechnung.pdf', adding '\' and splitting gives 'Rechnung.pdf' as the
            ' second-to-last element; '.pdf' is stripped, and a time text like '01.02.2024
            ' 13:45:10' turns into '01022024_134510', giving 'Rechnung_01022024_134510.pdf'.
            If strFilepath <> "" Then
                strFilepath = strFilepath & "\"
                strarrFile = strFilepath.Split("\")
                strFilename = Replace(Replace(strarrFile(strarrFile.length - 2), ".PDF", ""), ".pdf", "") _
                    & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf"
            End If
            strKontaktid = ""
            ' The contact subfolder name is docpath and the contact number joined directly, so
            ' docpath must end with a separator for the subfolder to lie inside it.
            If MainForm1.KontaktNr <> Nothing Then
                strKontaktid = Trim(MainForm1.KontaktNr.ToString)
                If Not Directory.Exists(docpath & Trim(MainForm1.KontaktNr.ToString)) Then Directory.CreateDirectory(docpath & strKontaktid)
            Else
                If Not Directory.Exists(docpath) Then Directory.CreateDirectory(docpath)
            End If


            ' Save the report
            sD.Filter = "Alle Dateien(*.pdf)|*.pdf"
            sD.FileName = strFilename
            ' The dialog starts in the contact folder, or in docpath itself when there is no
            ' contact number.
            sD.InitialDirectory = docpath & strKontaktid

            Dim diares As DialogResult
            diares = sD.ShowDialog()

            If diares = Windows.Forms.DialogResult.OK Then
                strDateiname2 = sD.FileName

                ' FileMode.Create overwrites an existing file of the same name; the save dialog is
                ' where the user confirms that.
                Dim fs As New FileStream(strDateiname2, FileMode.Create)

                fs.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)

                fs.Close()

            End If
            Cursor = Cursors.Default

        Else
            Cursor = Cursors.WaitCursor
            reportProcessor = New ReportProcessor

            result = reportProcessor.RenderReport("PDF", oDBClasses.CreateReportSource(report6), Nothing)

            strFile = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\"
            strDateiname2 = report6.Name & ".pdf"

            strFilepath = strDateiname2

            ' Drops the last 15 characters of name plus '.pdf' and puts the result under the tmp
            ' folder; the split below then keeps only the file-name segment, strips '.pdf' and
            ' appends the same timestamp form as in the other branch.
            strDateiname2 = strFile & Strings.Left(strDateiname2, Len(strDateiname2) - 15) & ".pdf"

            If strDateiname2 <> "" Then
                strDateiname2 = strDateiname2 & "\"
                strarrFile = strDateiname2.Split("\")
                strFile = strFile & Replace(Replace(strarrFile(strarrFile.length - 2), ".PDF", ""), ".pdf", "") _
                    & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf"
            End If

            ' FileMode.Create does not create folders, so the PeldaTec\tmp folder under local
            ' application data has to exist already.
            Dim fs As New FileStream(strFile, FileMode.Create)
            ' Write the binary data to a file
            fs.Write(result.DocumentBytes, 0, result.DocumentBytes.Length)
            ' Close the writer
            fs.Close()

            ' The archive call receives the contact number, the report file name and the temporary
            ' path; the temporary file is deleted right after it returns.
            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), strFilepath, strFile, False)

            My.Computer.FileSystem.DeleteFile(strFile)
            Cursor = Cursors.Default
        End If


    End Sub

End Class
