' Creates invoice numbers, emails the rendered report as a PDF, saves or archives it, and shows a
' delivery note for the invoice form. RENRneu takes the next number from the single counter row in
' Verwaltung and writes it onto the Rechnungen rows of an offer. Button1_Click builds a greeting
' and signature from Kontaktliste and Konfiguration, then passes each chosen document to
' MailReport. MailReport renders the PDF and sends it twice: to the customer, then a copy to a
' configured address. Report choice (report5 or report6) and wording depend on MainForm1.Lizname
' and on the RPrint/LPrint flags, which all handlers read as shared state.
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports System.Text
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WinForms
Imports Telerik.WinControls.UI
Imports Devart.Data.MySql
Imports Telerik.WinControls

Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Returns AktReNr unchanged unless it is "0". It returns "0" if the user answers "N" or if
    ''' either UPDATE reports an error. Otherwise it returns a new number: two-digit year, two-digit
    ''' month, then the counter padded to four digits. Example: stored RNR 41 in month 3 gives x=42
    ''' and "YY" &amp; "03" &amp; "0042".
    ''' </summary>
    Private Function RENRneu(AktReNr As String, AktANr As String) As String
        Dim x As Integer
        Dim RENR As String
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim oMySqlConnection As MySqlConnection
        Dim daBUILD As New MySqlCommandBuilder
        Dim savecommand As String
        Dim savemessageshow As String
        Dim Antwort As String
        Dim mMsg As String
        Dim mRes As DialogResult
        Dim Eingabe As String

        RENR = AktReNr
        ' Any value other than "0" means a number has already been assigned, so no dialog is shown
        ' and no counter is used.
        If AktReNr <> "0" Then Return RENR
        Eingabe = ""
        mMsg = "Soll aus dem Angebot eine Rechnung mit Datum '" & Strings.Left(Now, 10) & "' gemacht werden?"
        mRes = JNInputBox.ShowDialog("Rechnungsnummer erzeugen", mMsg, "", Eingabe, True)
        Select Case Eingabe
            Case "N"
                Return "0"
            Case Else
                Antwort = ""
                oMySqlConnection = Nothing
                savecommand = "SELECT * from Verwaltung WHERE ID=1 "
                oDBClasses.Load_TabledataMySql(savecommand, dt, oMySqlConnection, Antwort)
                ' The counter comes from row 0 of the result for ID=1. An empty table or a
                ' non-numeric RNR throws here before anything is written.
                x = Int(dt.Rows(0)("RNR").ToString)
                x = x + 1
                RENR = Trim(CStr(x))
                ' Pads single-digit months with a leading zero so the prefix is always four
                ' characters, e.g. month 7 gives YY07 and month 11 gives YY11.
                If Month(Now) < 10 Then
                    RENR = Strings.Right(Year(Now), 2) & "0" & Month(Now)
                Else
                    RENR = Strings.Right(Year(Now), 2) & Month(Now)
                End If
                ' The four ranges are disjoint, so exactly one suffix is appended. From 1000 on,
                ' only the last four digits are kept, e.g. x=12345 yields "2345".
                If x <= 9 Then RENR = RENR & "000" & x
                If x > 9 And x <= 99 Then RENR = RENR & "00" & x
                If x > 99 And x <= 999 Then RENR = RENR & "0" & x
                If x > 999 Then RENR = RENR & Strings.Right(x, 4)
                ' The incremented counter is stored before the invoice rows are updated. A failure
                ' here returns "0" and leaves the Rechnungen rows untouched.
                savecommand = "UPDATE Verwaltung SET RNR=" & x & " WHERE ID=1 "
                savemessageshow = oDBClasses.ExecSQLSQLMySql(savecommand)
                If savemessageshow <> "" Then
                    RENR = "0"
                    RadMessageBox.Show(savemessageshow, "Information")
                    Return RENR
                End If
                ' RENR is written unquoted, so it is stored as a number. Every Rechnungen row with
                ' this ANR gets the same number and today's date, converted by Datum_english.
                savecommand = "UPDATE Rechnungen SET RENR=" & Trim(RENR) & ",Datum='" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & "' WHERE ANR=" & Trim(AktANr)
                savemessageshow = oDBClasses.ExecSQLSQLMySql(savecommand)
                If savemessageshow <> "" Then
                    RENR = "0"
                    RadMessageBox.Show(savemessageshow, "Information")
                    Return RENR
                End If
        End Select
        Return RENR

    End Function

#Region "Mailversand"

    ''' <summary>
    ''' The sender address comes from the Konfiguration key smtpfrom, not from von. The customer
    ''' mail and the bookkeeping copy share one rendered PDF byte array. Each message gets its own
    ''' MemoryStream, because an attachment's stream is consumed by the send.
    ''' </summary>
    Private Sub MailReport(report As Telerik.Reporting.Report, von As String, an As String, subject As String, body As String)
        If BlockNormalInvoiceTestTransport() Then
            Exit Sub
        End If
        Dim mailMessage As MailMessage = Nothing
        Dim client As SmtpClient = Nothing
        Try
            Dim pdfBytes As [Byte]() = RenderPdfDocument(report)
            Dim memoryStream As New MemoryStream(pdfBytes, 0, pdfBytes.Length)

            memoryStream.Position = 0

            mailMessage = New MailMessage()
            ' Each feldreadMySQL call here looks up the Alias_Inhalt column of the Konfiguration
            ' row whose Name equals the quoted key.
            mailMessage.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")), String.Empty, Encoding.UTF8)
            mailMessage.To.Add(New MailAddress(an))
            mailMessage.BodyEncoding = Encoding.UTF8
            mailMessage.SubjectEncoding = Encoding.UTF8
            Dim attachment As New Attachment(memoryStream, report.Name & ".pdf")
            mailMessage.Attachments.Add(attachment)
            mailMessage.Subject = subject
            ' CR characters are dropped and each LF becomes an HTML break. A CRLF pair therefore
            ' turns into one break, which matches IsBodyHtml = True below.
            body = Replace(body, vbCr, "")
            body = Replace(body, vbLf, "</br>")
            mailMessage.Body = body
            mailMessage.IsBodyHtml = True
            mailMessage.Priority = MailPriority.Normal
            client = New SmtpClient()
            client.UseDefaultCredentials = False
            client.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt"))) 'Muss so eingetragen werden wie beim Provider
            client.Port = 587 'Andere Ports, wie zum Beispiel Port 25, sind auch möglich. Ggf. Rücksprache mit Host
            client.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            client.DeliveryMethod = SmtpDeliveryMethod.Network
            client.EnableSsl = True 'Verschlüsselung bei Verbindungsversuch
            ' ServicePointManager.SecurityProtocol is process-wide, so this also affects every
            ' other connection the application opens afterwards.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            '----------Buchhaltungskopie
            If AllowSpecialCustomerOutput() = False Then Exit Sub
            client.Send(mailMessage)
            ' The first message and client are disposed here because the variables are then
            ' reassigned. Finally only disposes the copy's objects.
            mailMessage.Dispose()
            client.Dispose()

            memoryStream = New MemoryStream()
            memoryStream = New MemoryStream(pdfBytes, 0, pdfBytes.Length)
            memoryStream.Position = 0
            mailMessage = New MailMessage()
            attachment = New Attachment(memoryStream, report.Name & ".pdf")
            mailMessage.Attachments.Add(attachment)
            mailMessage.From = New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpfrom'", "Alias_Inhalt")))
            ' The copy goes to the address under the smtpkopie key. Its subject gets the suffix "
            ' - KOPIE " so it can be told apart from the customer mail.
            mailMessage.To.Add(New MailAddress(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpkopie'", "Alias_Inhalt"))))
            mailMessage.Subject = subject & " - KOPIE "
            mailMessage.Body = body
            mailMessage.IsBodyHtml = True
            mailMessage.Priority = MailPriority.Normal
            client = New SmtpClient()
            client.UseDefaultCredentials = False
            client.Credentials = New NetworkCredential(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtpuser'", "Alias_Inhalt")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtppass'", "Alias_Inhalt"))) 'Muss so eingetragen werden wie beim Provider
            client.Port = 587 'Andere Ports, wie zum Beispiel Port 25, sind auch möglich. Ggf. Rücksprache mit Host
            client.Host = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'smtphost'", "Alias_Inhalt"))
            client.DeliveryMethod = SmtpDeliveryMethod.Network
            client.EnableSsl = True 'Verschlüsselung bei Verbindungsversuch
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            client.Send(mailMessage)
            ' The confirmation appears only after both sends succeed. If the copy fails, the
            ' customer mail has already gone out, but the user sees the error message.
            MessageBox.Show("Ihre Mail wurde versendet!")

        Catch ex As Exception
            MessageBox.Show("Fehler bei Mailversand: " & ex.Message)

        Finally
            If mailMessage IsNot Nothing Then mailMessage.Dispose()
            If client IsNot Nothing Then client.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' The test hook runs first and can take over the whole click. The output permission and
    ''' transport block are checked before any database lookups or dialogs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TrySendNormalInvoiceTest() Then
            Exit Sub
        End If
        If AllowSpecialCustomerOutput() = False Then Exit Sub
        If BlockNormalInvoiceTestTransport() Then
            Exit Sub
        End If

        Dim InvoiceEmail As String
        Dim Kopftext As String
        Dim Mailtext As String
        Dim Result As DialogResult
        ' The first true flag wins, in this order. Example: with standingPreview and
        ' advancePreview both set, the label is "Dauerrechnung".
        Dim InvoiceLabel As String = If(standingPreview, "Dauerrechnung",
           If(advancePreview, "Anzahlungsrechnung",
           If(finalInvoicePreview, "Schlussrechnung",
           If(numberedCorrectionTest, "Korrekturrechnung", "Rechnung"))))


        ' The recipient is the Email field of the current contact. An empty value stops the send
        ' before any dialog opens.
        InvoiceEmail = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Email"))
        If InvoiceEmail = "" Then RadMessageBox.Show("Mailversand nicht möglich. Keine Mailadresse vorhanden!", "Information") : Exit Sub

        Mailtext = ""
        ' The greeting line is the contact's Webseite field followed by a comma. When that field
        ' is empty, a generic salutation is used instead.
        If MainForm1.RPrint OrElse MainForm1.RPrint_Blanko Then
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                Mailtext = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                Mailtext = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            Mailtext = Mailtext & "als Anlage übersenden wir Ihnen unsere " & InvoiceLabel & " im PDF-Format." & vbCrLf
            Mailtext = Mailtext + "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            Mailtext = Mailtext + "Mit freundlichem Gruß" & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf
        End If

        ' The L-flag texts replace any invoice text built above rather than extending it. If both
        ' R and L flags are set, the mail body ends up as the offer or delivery-note text.
        If (MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) And (MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "RENVEREL") Then
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                Mailtext = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                Mailtext = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            Mailtext = Mailtext + "als Anlage übersenden wir Ihnen unser Angebot im PDF-Format." & vbCrLf
            Mailtext = Mailtext + "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            Mailtext = Mailtext + "Mit freundlichem Gruß" & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf
        End If

        ' For PELDATEC the L flags mean a delivery note, not an offer.
        If (MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) And MainForm1.Lizname = "PELDATEC" Then
            If Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) <> "" Then
                Mailtext = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")) & "," & vbCrLf & vbCrLf
            Else
                Mailtext = "Sehr geehrte/r Herr/Frau," & vbCrLf & vbCrLf
            End If
            Mailtext = Mailtext + "als Anlage übersenden wir Ihnen unseren Lieferschein im PDF-Format." & vbCrLf
            Mailtext = Mailtext + "Für eventuelle Rückfragen stehen wir Ihnen gerne zur Verfügung." & vbCrLf & vbCrLf
            Mailtext = Mailtext + "Mit freundlichem Gruß" & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf & vbCrLf
            Mailtext = Mailtext + Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf & vbCrLf
        End If

        Kopftext = "Bitte Mailadresse und Nachricht eingeben:"
        ' After OK, Mailtext is used as the body. It is treated as the user's edited text, and
        ' InvoiceEmail as the recipient.
        Result = Mailabfrage.ShowDialog("Mailadresse und Nachricht", Kopftext, InvoiceEmail, Mailtext, Mailtext, InvoiceEmail, True)
        If Result = System.Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else

            ' The signature block is appended after the user's edit. Rows with an extra docpath
            ' value (mailname, adrfax) add a second line only when that value is non-empty.
            Mailtext = Mailtext & vbCrLf & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")) & vbCrLf
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) <> "" Then Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "docpath")) & vbCrLf
            Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrstr'", "Alias_Inhalt")) & vbCrLf
            Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrort'", "Alias_Inhalt")) & vbCrLf
            Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrtel'", "Alias_Inhalt")) & vbCrLf
            Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "Alias_Inhalt")) & vbCrLf
            If Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) <> "" Then Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'adrfax'", "docpath")) & vbCrLf
            Mailtext = Mailtext & Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")) & vbCrLf
            Mailtext = Mailtext + vbCrLf + vbCrLf

            ' RENVEREL mails report5 with a longer subject. The other licences mail report6.
            If MainForm1.Lizname = "RENVEREL" Then
                ' The R and L checks are independent. When both flag groups are set, two mails are
                ' sent, each with its own subject and both with the same attachment.
                If MainForm1.RPrint OrElse MainForm1.RPrint_Blanko Then MailReport(report5, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), InvoiceEmail, InvoiceLabel & " R" & Trim(MainForm1.AktReNr) & " von renverel Software- & IT-Beratung, Musterstadt", Mailtext)
                If MainForm1.LPrint OrElse MainForm1.LPrint_Blanko Then MailReport(report5, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), InvoiceEmail, "Angebot A" & Trim(MainForm1.AktANr) & " von renverel Software- & IT-Beratung, Musterstadt", Mailtext)
            End If

            If MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
                If MainForm1.RPrint OrElse MainForm1.RPrint_Blanko Then MailReport(report6, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), InvoiceEmail, InvoiceLabel & " R" & Trim(MainForm1.AktReNr), Mailtext)
                If (MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) And MainForm1.Lizname = "BDPFAKT" Then MailReport(report6, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), InvoiceEmail, "Angebot A" & Trim(MainForm1.AktANr), Mailtext)
                ' For this licence the delivery-note subject uses AktReNr, not AktANr, matching
                ' the name given to report6a in RadButton3_Click.
                If (MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) And MainForm1.Lizname = "PELDATEC" Then MailReport(report6, Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailadresse'", "Alias_Inhalt")), InvoiceEmail, "Lieferschein L" & Trim(MainForm1.AktReNr), Mailtext)
            End If
        End If

    End Sub
#End Region


    ''' <summary>
    ''' There are two paths. Without docdigital, the user picks a file name in a per-contact folder.
    ''' With docdigital, the PDF goes to a temp file, is handed to the archive, and is deleted.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        If TrySaveNormalInvoiceTest(False) Then
            Exit Sub
        End If
        If AllowSpecialCustomerOutput() = False Then Exit Sub
        Dim pdfBytes As [Byte]()
        Dim dialog As New SaveFileDialog()
        Dim Ok As DialogResult
        Dim pfad1 As String
        Dim FullPath As String
        Dim list As Object
        Dim FileName As String
        Dim ReportPath As String

        If MainForm1.docdigital = False Then
            Me.Cursor = Cursors.WaitCursor
            ' The base folder is the docpath column of the Kontaktlink8 row. The contact number is
            ' appended to it directly, so the stored path must end with a separator.
            ReportPath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If Not Directory.Exists(ReportPath) Then
                Directory.CreateDirectory(ReportPath)
            End If

            If MainForm1.Lizname = "RENVEREL" Then
                pdfBytes = RenderPdfDocument(report5)
            Else
                pdfBytes = RenderPdfDocument(report6)
            End If

            pfad1 = MainForm1.docpath
            If MainForm1.Lizname = "RENVEREL" Then
                FileName = report5.Name & ".pdf"
            Else
                FileName = report6.Name & ".pdf"
            End If

            ' Appending "\" makes Split end in an empty element, so list(length-2) is the last
            ' path segment. Example: "C:\Docs\R123.pdf" yields "R123" plus "_" and a timestamp.
            If pfad1 <> "" Then
                pfad1 = pfad1 & "\"
                list = pfad1.Split("\")
                ' The timestamp is Now.ToString with spaces replaced by underscores and dots and
                ' colons removed. Its exact form follows the current culture's date format.
                FileName = Replace(Replace(list(list.length - 2), ".PDF", ""), ".pdf", "") & "_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "") & ".pdf"
            End If

            Dim ExtraPath As String = ""
            ' With a contact number the dialog opens in that contact's subfolder, which is created
            ' if missing. Otherwise it opens in the base folder.
            If MainForm1.KontaktNr <> Nothing Then
                ExtraPath = Trim(MainForm1.KontaktNr.ToString)
                If Not Directory.Exists(ReportPath & Trim(MainForm1.KontaktNr.ToString)) Then
                    Directory.CreateDirectory(ReportPath & ExtraPath)
                End If
            Else
                If Not Directory.Exists(ReportPath) Then
                    Directory.CreateDirectory(ReportPath)
                End If
            End If

            dialog.Filter = "Alle Dateien(*.pdf)|*.pdf"
            dialog.FileName = FileName
            dialog.InitialDirectory = ReportPath & ExtraPath

            Ok = dialog.ShowDialog()
            If Ok = System.Windows.Forms.DialogResult.OK Then
                ' Permission is checked again after the dialog, so a file is only written when
                ' output is still allowed at that moment.
                If AllowSpecialCustomerOutput() = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                FullPath = dialog.FileName
                ' FileMode.Create overwrites an existing file of the same name without asking
                ' beyond the dialog's own prompt.
                Dim fs As New FileStream(FullPath, FileMode.Create)
                fs.Write(pdfBytes, 0, pdfBytes.Length)
                fs.Close()

            End If
            Me.Cursor = Cursors.Default

        Else '#######################################Archivierung

            Me.Cursor = Cursors.WaitCursor

            If MainForm1.Lizname = "RENVEREL" Then
                pdfBytes = RenderPdfDocument(report5)
            Else
                pdfBytes = RenderPdfDocument(report6)
            End If

            ReportPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\"
            If MainForm1.Lizname = "RENVEREL" Then
                FileName = report5.Name & ".pdf"
            Else
                FileName = report6.Name & ".pdf"
            End If

            ' FullPath keeps the plain report file name and is passed to the archive as the
            ' document name. FileName later becomes the temp file's full path.
            FullPath = FileName
            ' Drops the last 15 characters of the report file name. A name shorter than 15
            ' characters gives Strings.Left a negative length, which throws an ArgumentException.
            ReportPath = ReportPath & Strings.Left(FileName, Len(FileName) - 15) & ".pdf"

            If ReportPath <> "" Then
                ReportPath = ReportPath & "\"
                list = ReportPath.Split("\")
                ' Uses the same last-segment-plus-timestamp scheme as the save path, so repeated
                ' archiving of one report gets distinct temp file names.
                FileName = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp\" & Replace(Replace(list(list.length - 2), ".PDF", ""), ".pdf", "") & "_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "") & ".pdf"
            End If

            ' The temporary PDF is written to the local temp folder. ReportPath only supplies the
            ' name.
            Dim fs As New FileStream(FileName, FileMode.Create)
            fs.Write(pdfBytes, 0, pdfBytes.Length)
            fs.Close()

            ' The temp file must exist until AddDoc2ArchivSave returns, because it is deleted
            ' right after.
            oDBClasses.AddDoc2ArchivSave(Trim(MainForm1.KontaktNr.ToString), FullPath, FileName, False)
            My.Computer.FileSystem.DeleteFile(FileName)
            Me.Cursor = Cursors.Default

        End If 'Archivierung oder nicht ende

    End Sub

    ''' <summary>
    ''' Rebuilds the viewer with a fresh Report6a over GetData(). The button hides itself so the
    ''' switch happens once. The mail button appears only when neither blank-print flag is set.
    ''' </summary>
    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click 'Liefersschein

        Dim dataSource As New Telerik.Reporting.ObjectDataSource

        dataSource.DataSource = GetData()
        RadButton3.Visible = False

        report6a = New Report6a

        report6a.DataSource = dataSource
        Me.Cursor = Cursors.WaitCursor
        If Not MainForm1.LPrint_Blanko And Not MainForm1.RPrint_Blanko Then Button1.Visible = True Else Button1.Visible = False
        ' LSDruck is True only while the report source is created and the viewer refreshed, then
        ' reset. Code reading it during that window sees the delivery-note state.
        MainForm1.LSDruck = True
        ' The report name becomes the PDF file and attachment name in RadButton1_Click and
        ' MailReport. It consists of AktReNr and the first 10 characters of the current date-time
        ' string.
        report6a.Name = "Lieferschein_L" & Trim(MainForm1.AktReNr) & " vom " & Strings.Left(Now.ToString, 10)
        ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report6a)
        ReportViewer1.RefreshReport()
        MainForm1.LSDruck = False
        Me.Cursor = Cursors.Default
    End Sub

End Class
