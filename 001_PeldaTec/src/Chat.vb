' Hosts an AI assistant chat inside the main MDI window, working either as a research assistant or
' as a text rewriter depending on flags read from MainForm1. Load lays out the form and chat
' control, reads the service URL from the database configuration, builds the client and only then
' attaches the send handler. Each sent message is extended with the text of attached files and
' routed to the research or rewrite call together with an application id and the Windows user
' name. The reply, or an error text, is added to the chat under the assistant author, and
' attachments are cleared after every send attempt.
Imports System.Configuration
Imports System.Net.Http
Imports System.Text
Imports System.Threading.Tasks
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.UI

Public Class Chat

    Dim oDBClasses As New DBClasses

    ''' <summary>
    ''' Created in Chat_Load only when a service URL is configured, otherwise it stays Nothing.
    ''' </summary>
    Private _aiClient As RenverelAiClient

    ' Nur Hinweis, dass das Modell serverseitig festgelegt ist
    Private Const AI_MODEL As String = "gpt-5.5-2026-04-23"

    ''' <summary>
    ''' 1048576 is 1024 × 1024, the 1 MB limit named in the skip note; larger files are listed by
    ''' name and size only.
    ''' </summary>
    Private Const MAX_ATTACHMENT_BYTES As Long = 1048576
    ''' <summary>
    ''' Character cap per file after decoding; longer content is cut and marked as shortened.
    ''' </summary>
    Private Const MAX_ATTACHMENT_CHARS As Integer = 30000

    Private Shared ReadOnly client As New HttpClient()

    ''' <summary>
    ''' Chosen by GetSelectedAiMode from the MainForm1 flags and decides which client call a message
    ''' goes to.
    ''' </summary>
    Private Enum AiMode
        WebSearch
        TextRewrite
    End Enum

    Private Sub Chat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CurrentProvider is shared, so this switches RadChat texts to German for every chat
        ' control in the process, not only this form.
        LocalizationProvider(Of ChatLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanRadChatLocalizationProvider()
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible with a wait cursor while it is sized and filled; both are
        ' restored at the end of the method.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        If MainForm1.Chat_Recherche_open Then
            Me.FormElement.Text = "KI-Assistent - Recherche (" & UCase(AI_MODEL) & ")"
        End If
        ' If both flags are set, this assignment runs second, so the rewrite title wins.
        If MainForm1.Chat_Textueber_open Then
            Me.FormElement.Text = "KI-Assistent - Textüberarbeitung (" & UCase(AI_MODEL) & ")"
        End If
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""
        RadChat1.Location = New Point(20, 100)
        RadChat1.Margin = New Padding(0, 0, 0, 0)
        RadChat1.Width = 1400
        ' The setting is a string converted implicitly; for example "900" gives a chat height of
        ' 870.
        RadChat1.Height = ConfigurationManager.AppSettings("height4") - 30
        RadChat1.AutoScroll = True
        If MainForm1.Chat_Recherche_open Then
            RadLabelKI.Text = "KI-Assistent - Recherche (" & UCase(AI_MODEL) & ")"
            ddlTextStyle.Visible = False
            RadLabel1.Text = "Geben Sie unten Ihre Frage ein und klicken Sie dann auf den Sendenpfeil unten rechts"
        End If
        If MainForm1.Chat_Textueber_open Then
            RadLabelKI.Text = "KI-Assistent - Textüberarbeitung (" & UCase(AI_MODEL) & ")"
            ddlTextStyle.Visible = True
            RadLabel1.Text = "Wählen Sie einen Textstil aus, geben Sie unten Ihren Text ein und klicken Sie dann auf den Sendenpfeil unten rechts:"
        End If
        RadChat1.IsMoreButtonVisible = True
        RadChat1.MaxVisibleAttachments = 5

        ' Removes the action at index 1 if present, then relabels the remaining first action as
        ' the file attachment entry.
        If RadChat1.ChatElement.PromptInputElement.MoreButtonActions.Count > 1 Then
            RadChat1.ChatElement.PromptInputElement.MoreButtonActions.RemoveAt(1)
        End If

        If RadChat1.ChatElement.PromptInputElement.MoreButtonActions.Count > 0 Then
            RadChat1.ChatElement.PromptInputElement.MoreButtonActions(0).Text = "Dateianhang (.txt | .csv)"
        End If

        Dim oAuthor1 As New Author(Nothing, "Benutzer")
        RadChat1.Author = oAuthor1
        ConfigureRadChatInput()

        Dim AiServiceUrl As String = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'RENVEREL_AI_SERVICE_URL'", "docpath"))

        If String.IsNullOrWhiteSpace(AiServiceUrl) Then
            Telerik.WinControls.RadMessageBox.Show("Die URL des renverel KI-Service ist nicht konfiguriert.", "renverel KI-Assistent")
            ' Leaving here also skips the AddHandler below, so messages typed afterwards are not
            ' processed.
            Exit Sub
        End If

        _aiClient = New RenverelAiClient(AiServiceUrl)

        ddlTextStyle.Items.Clear()
        ddlTextStyle.Items.Add("Professionell")
        ddlTextStyle.Items.Add("Freundlich")
        ddlTextStyle.Items.Add("Kurz und sachlich")
        ddlTextStyle.Items.Add("Ausführlich")
        ddlTextStyle.Items.Add("Supportantwort")
        ddlTextStyle.Items.Add("Vertrieblich")
        ddlTextStyle.Items.Add("Entschuldigend")
        ddlTextStyle.SelectedIndex = 0
        ' Attached only after _aiClient exists, which is why the handler is wired here rather than
        ' through Handles.
        AddHandler RadChat1.SendMessage, AddressOf RadChat1_SendMessage
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    Private Sub ConfigureRadChatInput()
        RadChat1.ChatElement.InputTextBox.MinSize = New Size(0, 120)
        RadChat1.ChatElement.InputTextBox.TextBoxItem.Multiline = True
        RadChat1.ChatElement.InputTextBox.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Falls back in three steps: the configuration row, then the upper-cased license name, then
    ''' the fixed "PeldaTec"; any database exception is swallowed and treated as empty.
    ''' </summary>
    Private Function GetApplicationId() As String
        Dim appId As String = ""

        Try
            appId = Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt"))
        Catch
            appId = ""
        End Try

        If String.IsNullOrWhiteSpace(appId) Then
            appId = UCase(MainForm1.Lizname)
        End If

        If String.IsNullOrWhiteSpace(appId) Then
            appId = "PeldaTec"
        End If

        Return appId
    End Function

    Private Function GetSelectedTextStyle() As String

        ' The default matches the first item filled into the list during Load.
        If ddlTextStyle Is Nothing OrElse ddlTextStyle.SelectedItem Is Nothing Then
            Return "Professionell"
        End If

        Return ddlTextStyle.SelectedItem.Text
    End Function

    ''' <summary>
    ''' Research takes precedence when both flags are set, and is also the result when neither is.
    ''' </summary>
    Private Function GetSelectedAiMode() As AiMode

        If MainForm1.Chat_Recherche_open Then
            Return AiMode.WebSearch
        End If

        If MainForm1.Chat_Textueber_open Then
            Return AiMode.TextRewrite
        End If

        Return AiMode.WebSearch
    End Function

    ''' <summary>
    ''' Builds one block per attached file with a name and size header, adding content only for the
    ''' listed extensions within the size limit; returns an empty string when nothing is attached,
    ''' which the caller uses to skip the context section.
    ''' </summary>
    Private Function GetAttachedFilesText() As String

        Dim sb As New StringBuilder()
        Dim oFiles As Object = RadChat1.ChatElement.PromptInputElement.AttachedFiles

        If oFiles Is Nothing OrElse oFiles.Count = 0 Then
            Return ""
        End If

        For Each file As PromptInputAttachedFile In oFiles
            sb.AppendLine()
            sb.AppendLine("Angehängte Datei:")
            sb.AppendLine("Dateiname: " & file.FileName)
            sb.AppendLine("Dateigröße: " & file.FileSize.ToString() & " Bytes")

            If file.FileSize > MAX_ATTACHMENT_BYTES Then
                sb.AppendLine("[Datei ist größer als 1 MB und wurde nicht automatisch verarbeitet.]")
                Continue For
            End If

            ' Lower-casing makes the comparison case-insensitive, so ".TXT" is read as well.
            Dim extension As String = System.IO.Path.GetExtension(file.FileName).ToLowerInvariant()

            If extension = ".txt" OrElse
                extension = ".csv" OrElse
                extension = ".log" OrElse
                extension = ".json" OrElse
                extension = ".xml" Then

                sb.AppendLine("Inhalt:")

                Try
                    Using stream As IO.Stream = file.GetFileStream.Invoke()
                        Using reader As New IO.StreamReader(stream, Encoding.UTF8)

                            Dim content As String = reader.ReadToEnd()

                            ' For example, a 45,000-character file keeps its first 30,000
                            ' characters followed by the shortening marker.
                            If content.Length > MAX_ATTACHMENT_CHARS Then
                                content = content.Substring(0, MAX_ATTACHMENT_CHARS) &
                                    Environment.NewLine &
                                    "... [Dateiinhalt gekürzt]"
                            End If

                            sb.AppendLine(content)

                        End Using
                    End Using
                Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
                    ' Only I/O and access errors become a note here; the file's block still ends
                    ' with the blank line below.
                    sb.AppendLine("[Datei konnte nicht gelesen werden und wurde nicht verarbeitet.]")
                End Try
            Else
                sb.AppendLine("[Dieser Dateityp wird aktuell noch nicht automatisch als Text ausgewertet.]")
            End If

            sb.AppendLine()
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Async Sub because it is an event handler; messages that are not plain text are ignored.
    ''' </summary>
    Private Async Sub RadChat1_SendMessage(sender As Object, e As SendMessageEventArgs)
        Dim oMessage As ChatTextMessage = TryCast(e.Message, ChatTextMessage)

        If oMessage Is Nothing Then
            Return
        End If

        Dim TextMessage As String = oMessage.Message

        Dim attachmentsText As String = GetAttachedFilesText()
        If Not String.IsNullOrWhiteSpace(attachmentsText) Then
            ' The attachment text is wrapped in start and end markers and preceded by instructions
            ' to use it only as context.
            TextMessage = TextMessage &
    Environment.NewLine &
    Environment.NewLine &
    "Der Benutzer hat zusätzlich Dateiinhalte angehängt. " &
    "Verwende diese Inhalte als Kontext. " &
    "Erfinde keine Informationen, die nicht aus der Benutzereingabe oder den Anhängen hervorgehen." &
    Environment.NewLine &
    Environment.NewLine &
    "=== ANGEHÄNGTE DATEIEN ===" &
    Environment.NewLine &
    attachmentsText &
    Environment.NewLine &
    "=== ENDE DER ANHÄNGE ==="
        End If

        ' Checked after the attachments are appended, so blank typed text with attachments is
        ' still sent.
        If String.IsNullOrWhiteSpace(TextMessage) Then
            Return
        End If

        Dim botAuthor As New Author(Nothing, "KI-Assistent")

        Try
            Me.Cursor = Cursors.WaitCursor

            If _aiClient Is Nothing Then
                Throw New Exception("Der renverel KI-Service-Client wurde nicht initialisiert.")
            End If

            Dim AiAntwort As String = ""

            ' The same fixed task type is passed for both modes.
            Dim AiTaskType As String = "default"
            Dim ApplicationId As String = GetApplicationId()
            Dim UserName As String = Environment.UserName

            Select Case GetSelectedAiMode()

                Case AiMode.WebSearch

                    AiAntwort = Await _aiClient.ResearchAsync(
                TextMessage,
                AiTaskType,
                ApplicationId,
                UserName
            )

                Case AiMode.TextRewrite

                    AiAntwort = Await _aiClient.RewriteTextAsync(
                TextMessage,
                GetSelectedTextStyle(),
                AiTaskType,
                ApplicationId,
                UserName
            )

                Case Else

                    AiAntwort = Await _aiClient.ResearchAsync(
                TextMessage,
                AiTaskType,
                ApplicationId,
                UserName
            )

            End Select

            If String.IsNullOrWhiteSpace(AiAntwort) Then
                ' An empty reply is replaced so the chat still shows an assistant message.
                AiAntwort = "Es wurde keine Antwort erzeugt."
            End If

            RadChat1.AddMessage(New ChatTextMessage(
        AiAntwort,
        botAuthor,
        DateTime.Now
    ))

        Catch ex As TaskCanceledException

            ' Request timeouts arrive as TaskCanceledException; this handler must stay before the
            ' general Exception handler to show the timeout text.
            RadChat1.AddMessage(New ChatTextMessage(
        "Der Aufruf des renverel KI-Service wurde wegen Zeitüberschreitung abgebrochen. Bitte versuchen Sie es erneut.",
        botAuthor,
        DateTime.Now
    ))

        Catch ex As Exception

            ' Other failures are reported inside the chat with the exception message instead of a
            ' dialog.
            RadChat1.AddMessage(New ChatTextMessage(
        "Fehler beim Aufruf des renverel KI-Service: " & ex.Message,
        botAuthor,
        DateTime.Now
    ))

        Finally

            Try
                ' Runs after success and failure alike so attachments are not sent again with the
                ' next message; errors while clearing are ignored.
                RadChat1.ChatElement.PromptInputElement.AttachedFiles.Clear()
            Catch
            End Try

            ' The cursor is reset here because the wait cursor was set before any call that can
            ' throw.
            Me.Cursor = Cursors.Default

        End Try
    End Sub
End Class
