' Loads the line items of the current invoice or delivery-note number from MySQL, binds them to a
' Rechnung report shown in the Telerik viewer, and offers two follow-up actions: mailing the
' rendered PDF, or saving it. The Load handler builds the single report1 instance. The mail button
' and the save button both reuse report1, so they depend on Load having run first. Flags on
' MainForm1 decide the report name, the mail wording and the save mode. The shared oDBClasses
' helper supplies every configuration lookup and wraps the report in a report source for each
' rendering.
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Mail
Imports System.Data
Imports System.Drawing.Printing
Imports System.IO
Imports Telerik.Reporting
Imports System.Data.Common
Imports Telerik.Reporting.Cross
Imports Telerik.Reporting.Processing
Imports System.Text
Imports Telerik.ReportViewer.WinForms
Imports Telerik.Windows.Documents.Flow.Model.Editing
Imports Devart.Data.MySql
Imports Telerik.Windows.Documents.Core.Model.Styles
Imports Telerik.Windows.Documents.Flow.Model

Public Class RechnungenTORSATEC_Report
    ''' <summary>
    ''' Created once in Load. Its Name is later reused as the attachment name and as the base of the
    ''' saved file name.
    ''' </summary>
    Dim report1 As Rechnung
    Dim oDBClasses As DBClasses = New DBClasses

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        GermanLocalizations.GermanReportViewerLocalization.Apply(ReportViewer1)

    End Sub
    ''' <summary>
    ''' The data is fetched before the report is created. If both LPrint and RPrint are set, the
    ''' invoice name overwrites the delivery-note name because it is assigned second. If neither is
    ''' set, the report keeps its default name.
    ''' </summary>
    Private Sub RechnungenTORSATEC_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dtSrc As New Telerik.Reporting.ObjectDataSource
        dtSrc.DataSource = GetData()
        report1 = New Rechnung
        report1.DataSource = dtSrc
        Me.Cursor = Cursors.WaitCursor

        ' The mail button is shown only when neither blank-print flag is set.
        If MainForm1.LPrint_Blanko = False And MainForm1.RPrint_Blanko = False Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If
        If MainForm1.LPrint Then
            ' Example: AktReNr " 123 " gives the prefix, then "123 vom ", then the current time in
            ' the machine's culture format. pdfsave strips or replaces the spaces, dots and colons
            ' this adds.
            report1.Name = "Lieferschein_TORSATEC_L" & Trim(MainForm1.AktReNr) & " vom " & Now.ToString
        End If
        If MainForm1.RPrint Then
            report1.Name = "Rechnung_TORSATEC_R" & Trim(MainForm1.AktReNr) & " vom " & Now.ToString
        End If
        ' The viewer gets a fresh report source around report1. RefreshReport then renders it with
        ' the data bound above.
        Me.ReportViewer1.ReportSource = oDBClasses.CreateReportSource(Me.report1)
        Me.ReportViewer1.RefreshReport()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the connection string from the stored setting by replacing the tokens XXX, YYY, ZZZ
    ''' and PPP with values from LoginForm1. It runs one parameterized query for MainForm1.AktReNr
    ''' and returns all positions of that number. The adapter is held as Object, so its members are
    ''' bound late.
    ''' </summary>
    Public Overloads Function GetData() As System.Data.DataTable

        Dim connectionstring As String
        connectionstring = Replace(My.Settings.PELDATECConnectionString2, "XXX", LoginForm1.Servername)
        connectionstring = Replace(connectionstring, "YYY", LoginForm1.DBPeldaTecName)
        connectionstring = Replace(connectionstring, "ZZZ", LoginForm1.Port)
        connectionstring = Replace(connectionstring, "PPP", LoginForm1.PWRenverelMgtuser)
        ' An article number of '0' becomes empty and '9999999' is removed from it. When
        ' Artikeltext starts with "x ", the quantity is placed in front; Artikeltext2 is appended
        ' after LTRIM_ORACLE. For example, an integer quantity 3, "x Screw" and " M6" give "3 x
        ' Screw M6". Rows with Einzelpreis 0.0 return NULL quantity, price, VAT, net and gross, so
        ' text-only lines print no amounts. The inner join drops positions without a matching
        ' contact.
        Dim sqlbef = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.MWST END) AS MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = :RENR " & " Order By Rechnungen.PosNR"

        Dim sql = sqlbef
        Dim da As Object
        da = New Devart.Data.MySql.MySqlDataAdapter(sql, connectionstring)
        ' The parameter name matches the :RENR placeholder in the SQL.
        da.SelectCommand.Parameters.AddWithValue("RENR", MainForm1.AktReNr)
        Dim dt As New System.Data.DataTable
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Renders the report to PDF once and sends two mails from the same bytes: the first to an, the
    ''' second as a copy to the address in the 'smtpkopie' configuration row. Either send failing
    ''' lands in the single Catch. So if the copy fails, the error is reported after the main mail
    ''' has already gone out. The success box appears only after both sends.
    ''' </summary>
    Private Sub MailReport(report As Telerik.Reporting.Report, von As String, an As String, subject As String, body As String)
        Try
            Dim rp As New ReportProcessor
            Dim result As RenderingResult = rp.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)
            ' The stream wraps the rendered bytes. Resetting Position makes the attachment read
            ' the PDF from its first byte.
            Dim attachmentStream As New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            attachmentStream.Position = 0


            Dim message As New Mail.MailMessage
            ' Every configuration lookup passes a table, a key column, a key value with its own
            ' quotes, and the column to read. The result is trimmed.
            message.From = New Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, Encoding.UTF8)
            message.To.Add(New Mail.MailAddress(an))
            message.BodyEncoding = Encoding.UTF8
            message.SubjectEncoding = Encoding.UTF8
            Dim attachment As Mail.Attachment
            attachment = New Mail.Attachment(attachmentStream, report.Name & ".pdf")
            message.Attachments.Add(attachment)

            message.Subject = subject
            ' CR is removed and LF becomes "</br>", so text typed with CRLF breaks still shows its
            ' line breaks in the HTML body. For example, "a" CRLF "b" becomes "a</br>b". The
            ' converted body is reused for the copy.
            body = Replace(body, vbCr, "")
            body = Replace(body, vbLf, "</br>")
            message.Body = body


            message.IsBodyHtml = True
            message.Priority = MailPriority.Normal
            Dim smptclient As New SmtpClient
            smptclient.UseDefaultCredentials = False
            smptclient.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            ' Port 587 with EnableSsl uses STARTTLS. TLS 1.2 is forced process-wide through
            ' ServicePointManager before each send.
            smptclient.Port = 587
            smptclient.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smptclient.DeliveryMethod = SmtpDeliveryMethod.Network
            smptclient.EnableSsl = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            smptclient.Send(message)
            ' Disposing the message also disposes its attachment and the underlying stream. That
            ' is why a new stream over the same bytes is built for the copy.
            message.Dispose()
            smptclient.Dispose()

            attachmentStream = New MemoryStream
            attachmentStream = New MemoryStream(result.DocumentBytes, 0, result.DocumentBytes.Length)
            attachmentStream.Position = 0
            message = New Mail.MailMessage
            attachment = New Mail.Attachment(attachmentStream, report.Name & ".pdf")
            message.Attachments.Add(attachment)
            message.From = New Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            message.To.Add(New Mail.MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))
            message.Subject = subject & " - KOPIE "

            message.Body = body


            message.IsBodyHtml = True
            message.Priority = MailPriority.Normal
            smptclient = New SmtpClient
            smptclient.UseDefaultCredentials = False
            smptclient.Credentials = New System.Net.NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt")))
            smptclient.Port = 587
            smptclient.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            smptclient.DeliveryMethod = SmtpDeliveryMethod.Network
            smptclient.EnableSsl = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            smptclient.Send(message)
            message.Dispose()
            smptclient.Dispose()
            MessageBox.Show("Ihre Mail wurde versendet!")
        Catch ex As Exception
            MessageBox.Show("Fehler bei Mailversand: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the contact's email by KontaktNr and stops with a notice if it is empty. Otherwise it
    ''' builds a greeting and body text, shows the Mailabfrage dialog, adds a signature block, and
    ''' sends once per set print flag.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim kontaktmail As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        If kontaktmail = "" Then
            Telerik.WinControls.RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information")
        Else
            Dim msg1 As String = ""
            If MainForm1.RPrint Then
                ' A non-empty Webseite value of the contact serves as the salutation line,
                ' followed by a comma and a blank line. Otherwise a generic greeting is used.
                If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                    msg1 = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
                Else
                    msg1 = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
                End If
                msg1 &= "als Anlage übersenden wir Ihnen unsere Rechnung im PDF-Format." & vbCrLf
                msg1 &= "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
                msg1 &= "Mit freundlichem Gruß" & vbCrLf
                msg1 &= Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
                msg1 &= Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf

            End If

            ' This block assigns msg1 rather than appending to it, so when both flags are set the
            ' delivery-note text replaces the invoice text.
            If MainForm1.LPrint Then
                If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                    msg1 = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
                Else
                    msg1 = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
                End If
                msg1 &= "als Anlage übersenden wir Ihnen unseren Lieferschein im PDF-Format." & vbCrLf
                msg1 &= "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
                msg1 &= "Mit freundlichem Gruß" & vbCrLf
                msg1 &= Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
                msg1 &= Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf

            End If
            Dim msg2 As String = "Bitte Mailadresse und Nachricht eingeben:"
            Dim dlgresult As DialogResult = Mailabfrage.ShowDialog("Mailadresse und Nachricht", msg2, kontaktmail, msg1, msg1, kontaktmail, True)
            ' Cancel restores the cursor and leaves without sending anything.
            If dlgresult = DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' The signature adds the name, street, town, phone, fax and mail rows. The docpath
                ' column of the 'mailname' and 'adrfax' rows adds an extra line only when it is
                ' non-empty.
                Dim einsp = msg1
                einsp = einsp & vbCrLf & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf
                If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then
                    einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) & vbCrLf
                End If
                einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) & vbCrLf
                einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) & vbCrLf
                einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) & vbCrLf
                einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) & vbCrLf
                If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then
                    einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) & vbCrLf
                End If
                einsp = einsp & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf
                einsp = einsp & vbCrLf & vbCrLf

                ' With both flags set, two mailings go out, each with its own copy, and both
                ' attach the same report1.
                If MainForm1.RPrint = True Then

                    MailReport(Me.report1, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), kontaktmail, "Rechnung R" & Trim(MainForm1.AktReNr) & " vom TORSATEC e.V., Musterstadt", einsp)
                End If
                If MainForm1.LPrint = True Then

                    MailReport(Me.report1, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), kontaktmail, "Lieferschein L" & Trim(MainForm1.AktReNr) & " vom TORSATEC e.V., Musterstadt", einsp)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the currently shown report as PDF.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        pdfsave(Me.report1)
    End Sub

    ''' <summary>
    ''' Has two modes chosen by MainForm1.docdigital. When it is False, the PDF is offered through a
    ''' save dialog that starts in the configured document folder ('Kontaktlink8' docpath) or in its
    ''' per-contact subfolder, and both folders are created if missing. When it is True, the PDF is
    ''' written to a temporary file under LocalApplicationData, handed to AddDoc2ArchivSave, and
    ''' then deleted.
    ''' </summary>
    Private Sub pdfsave(report As Telerik.Reporting.Report)
        If MainForm1.docdigital = False Then
            Dim lPrintServer As New Telerik.Reporting.Processing.ReportProcessor

            Dim lRenderingResult As Telerik.Reporting.Processing.RenderingResult = lPrintServer.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            Dim path As String
            Dim filename As String
            Dim result As System.Windows.Forms.DialogResult

            Dim DocpathDefault As String
            Dim kontaktpath As String

            Dim dlg = New SaveFileDialog

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            DocpathDefault = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If System.IO.Directory.Exists(DocpathDefault) = False Then
                Directory.CreateDirectory(DocpathDefault)
            End If
            path = MainForm1.docpath

            filename = report.Name & ".pdf"

            filename = Replace(Replace(Replace(filename, " ", "_"), ".", ""), ":", "")
            kontaktpath = ""
            ' The contact number is appended to DocpathDefault with no separator inserted. The
            ' configured path must therefore end in a separator for the subfolder to land inside
            ' it.
            If MainForm1.KontaktNr <> Nothing Then
                kontaktpath = Trim(MainForm1.KontaktNr.ToString)
                If System.IO.Directory.Exists(DocpathDefault & Trim(MainForm1.KontaktNr.ToString)) = False Then
                    Directory.CreateDirectory(DocpathDefault & kontaktpath)
                End If
            Else
                If System.IO.Directory.Exists(DocpathDefault) = False Then
                    Directory.CreateDirectory(DocpathDefault)
                End If
            End If
            dlg.Filter = "Alle Dateien(*.pdf)|*.pdf"

            dlg.FileName = Replace(filename, "pdf", "")
            dlg.InitialDirectory = DocpathDefault & kontaktpath

            result = dlg.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then

                Dim dest1 As String = dlg.FileName
                ' FileMode.Create overwrites an existing file of the same name.
                Dim fs1 As New System.IO.FileStream(dest1, (System.IO.FileMode.Create))
                fs1.Write(lRenderingResult.DocumentBytes, 0, lRenderingResult.DocumentBytes.Length)
                fs1.Close()

            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim lPrintServer As New Telerik.Reporting.Processing.ReportProcessor

            Dim lRenderingResult As Telerik.Reporting.Processing.RenderingResult = lPrintServer.RenderReport("PDF", oDBClasses.CreateReportSource(report), Nothing)

            Dim path As String
            Dim filename As String
            Dim arr As Object

            Dim savename As String
            path = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\"
            filename = report.Name & ".pdf"
            savename = filename

            ' Drops the last 15 characters of the name, which means the ".pdf" plus the final 11
            ' characters before it, then adds ".pdf" again. Left fails on a name shorter than 15
            ' characters.
            path = path & Strings.Left(filename, Len(filename) - 15) + ".pdf"

            ' The trailing backslash makes the truncated file name the second-to-last element of
            ' the split. That element, without its extension, gets "_", the current time (spaces
            ' to "_", slashes to "_", dots and colons removed) and ".pdf".
            If path <> "" Then
                path = path & "\"
                arr = path.Split("\")
                filename = Replace(Replace(arr(arr.length - 2), ".PDF", ""), ".pdf", "") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".pdf"
            End If
            filename = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\" & filename
            Dim fs1 As New System.IO.FileStream(filename, (System.IO.FileMode.Create))
            fs1.Write(lRenderingResult.DocumentBytes, 0, lRenderingResult.DocumentBytes.Length)
            fs1.Close()
            ' The archive call receives the contact number, the unsanitized report name as save
            ' name, and the temporary path. The file is deleted right after the call returns, so
            ' anything the call needs from the file has to be done by then.
            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), savename, filename, False)

            My.Computer.FileSystem.DeleteFile(filename)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

End Class
