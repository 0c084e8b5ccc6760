' Builds plain-text test emails that carry a validated invoice PDF and can only be addressed to
' one fixed recipient. The constructor normalizes that recipient once. CreateMessage checks the
' sender, the invoice number and the PDF header before it assembles the message.
' RequireOnlyTestRecipient re-checks a finished message against the same recipient, so it can run
' just before sending to reject anything added later. The caller owns the returned MailMessage and
' its attachment stream.
Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>Baut Testmails für ausschließlich die eigene Testadresse.</summary>
Public NotInheritable Class InvoiceTestMail
    Private ReadOnly recipient As String

    Public Sub New(allowedRecipient As String)
        recipient = SingleAddress(allowedRecipient)
    End Sub

    Private Shared Function SingleAddress(value As String) As String
        If String.IsNullOrWhiteSpace(value) Then Throw New ArgumentException("Einzelne Mailadresse erforderlich.")
        Dim address = New MailAddress(value)
        If Not String.Equals(address.Address, value, StringComparison.OrdinalIgnoreCase) OrElse address.DisplayName <> "" Then
            Throw New ArgumentException("Nur eine reine Mailadresse ist erlaubt.")
        End If
        Return address.Address
    End Function

    Public Function CreateMessage(sender As String, invoiceNumber As String, validatedPdf As Byte()) As MailMessage
        sender = SingleAddress(sender)
        ' The \A and \z anchors require the whole value to be R followed by at least one digit,
        ' e.g. R1042. A trailing newline fails, and null is treated as empty and fails. This keeps
        ' the subject and attachment name restricted to those characters.
        If Not Regex.IsMatch(If(invoiceNumber, ""), "\AR[0-9]+\z") Then Throw New ArgumentException("Ungueltige Rechnungsnummer.")
        ' Only the five-byte %PDF- signature is checked here, not the rest of the document.
        If validatedPdf Is Nothing OrElse validatedPdf.Length < 5 OrElse Encoding.ASCII.GetString(validatedPdf, 0, 5) <> "%PDF-" Then
            Throw New ArgumentException("Validierte Rechnungs-PDF fehlt.")
        End If
        Dim message = New MailMessage()
        ' If building fails at any point, the partly built message is disposed before rethrowing,
        ' so it is never returned or leaked.
        Try
            message.From = New MailAddress(sender)
            message.To.Add(New MailAddress(recipient))
            message.Subject = "[TEST – KEINE NEUE RECHNUNG] ZUGFeRD " & invoiceNumber
            message.SubjectEncoding = Encoding.UTF8
            message.BodyEncoding = Encoding.UTF8
            message.IsBodyHtml = False
            message.Body = "Testversand aus der PeldaTec-Testdatenbank ausschließlich an die eigene Testadresse." & Environment.NewLine &
                            "Anbei die lokal geprüfte ZUGFeRD-PDF zu " & invoiceNumber & "." & Environment.NewLine &
                            "Dies ist ein technischer Test eines vorhandenen Belegs, keine neue Rechnungsstellung."
            ' The read-only stream wraps a copy, so later changes to the caller's array cannot
            ' change the mail content.
            Dim stream = New MemoryStream(CType(validatedPdf.Clone(), Byte()), False)
            Try
                Dim pdfAttachment = New Attachment(stream, "Rechnung_RENVEREL_" & invoiceNumber & ".pdf", "application/pdf")
                pdfAttachment.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                message.Attachments.Add(pdfAttachment)
            Catch
                ' Until the attachment has been added, disposing the message would not reach this
                ' stream, so it is released here on failure.
                stream.Dispose()
                Throw
            End Try
            Return message
        Catch
            message.Dispose()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Runs on the finished message, so recipients, attachments or views added after CreateMessage
    ''' are caught. A null message also fails.
    ''' </summary>
    Public Sub RequireOnlyTestRecipient(message As MailMessage)
        If message Is Nothing OrElse message.To.Count <> 1 OrElse message.CC.Count <> 0 OrElse message.Bcc.Count <> 0 OrElse
           Not String.Equals(message.To(0).Address, recipient, StringComparison.OrdinalIgnoreCase) OrElse message.Attachments.Count <> 1 OrElse
           message.AlternateViews.Count <> 0 Then
            Throw New InvalidOperationException("Testmail darf nur einen Empfaenger und einen PDF-Anhang enthalten.")
        End If
    End Sub
End Class
