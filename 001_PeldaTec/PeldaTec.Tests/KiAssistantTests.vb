' The KI-Assistent („Recherche" and „Textüberarbeitung") through the program's own chat window and
' its client, against the KI service stand-in on 127.0.0.1:8088 (test.sh starts it) and the
' PELDATEC database the program made itself.
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Telerik.WinControls.UI

''' <summary>
''' Tests drive the main window's KI-Assistent tree nodes and the chat form they open, mostly
''' through reflection: they type a message, click send, pump the message loop and read the answer
''' bubble. Some tests point the chat at the KI service on port 8088, and others at
''' RecordingService, a local HttpListener that records each request and returns a reply the test
''' sets. The constructor saves the service URL, the form name and the licence name, and Dispose
''' writes them back, so a test may change all three. A test sets the URL before it opens the chat,
''' and reopens the chat after changing the URL.
''' </summary>
Public Class KiAssistantTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' Base address with no trailing slash, so tests can append a path such as /falsch to it.
    ''' </summary>
    Private Const Service As String = "http://127.0.0.1:8088"

    Private ReadOnly _db As PeldaTec.DBClasses
    Private ReadOnly _main As Object
    Private ReadOnly _url As String
    Private ReadOnly _formName As String
    Private ReadOnly _licence As String
    Private ReadOnly _shown As Boolean
    ''' <summary>
    ''' A separate temporary folder for each test instance; attached files are written here, and
    ''' Dispose removes the folder with its contents.
    ''' </summary>
    Private ReadOnly _work As String = Path.Combine(Path.GetTempPath(), "ki-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor and Dispose bracket every
    ''' single test.
    ''' </summary>
    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' Dispose closes the main window only when this records that it was shown here.
        _shown = DatabaseTestUi.ShowMainWindow(_main)
        ' The Name value is passed already wrapped in single quotes; the stored URL is kept so
        ' Dispose can put it back.
        _url = _db.feldreadMySQL("Konfiguration", "Name", "'RENVEREL_AI_SERVICE_URL'", "docpath")
        _formName = _db.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt")
        _licence = _main.Lizname
        Directory.CreateDirectory(_work)
    End Sub

    ''' <summary>
    ''' Undoes what a test changed: the chat window, both Konfiguration rows, the licence name and
    ''' the temporary folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the chat window as the main window does before it opens another.
        DatabaseTestUi.Invoke(_main, "Formopen")
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", _url)
        SetKonfiguration("Alias_Inhalt", "FormName", _formName)
        ' Tests set Lizname directly to change the ApplicationId the client sends.
        _main.Lizname = _licence
        ' A main window shown here goes; the next use gets a new one.
        If _shown Then DirectCast(_main, Form).Close()
        Directory.Delete(_work, True)
    End Sub

    ''' <summary>Sets a Konfiguration field; an empty value is stored as NULL, as seeded.</summary>
    Private Shared Sub SetKonfiguration(column As String, name As String, value As String)
        ' The login form's default instance holds the server, database, port and password the
        ' connection uses.
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim text As String = PeldaTec.My.MySettings.Default.PELDATECConnectionString1
        ' The configured connection string holds the placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced with the server, database name, port and password.
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Using con As New Devart.Data.MySql.MySqlConnection(text)
            con.Open()
            ' Only the value and the name are bound as parameters; the column name goes into the
            ' statement text, so it must be an existing column such as docpath or Alias_Inhalt.
            Dim cmd As New Devart.Data.MySql.MySqlCommand("UPDATE Konfiguration SET " & column & "=@value WHERE Name=@name", con)
            ' CObj gives the two branches of If the common type Object; DBNull and String have no
            ' common type of their own.
            cmd.Parameters.AddWithValue("@value", If(String.IsNullOrEmpty(value), CObj(DBNull.Value), value))
            cmd.Parameters.AddWithValue("@name", name)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Opens the chat as a click on the node of the tree „KI-Assistent" does; returns the dialogs it showed.</summary>
    Private Function OpenFromTree(node As String, ByRef chat As Object) As List(Of String)
        ' The private tree handler gets a new node whose text is the node label, just as a user's
        ' selection would pass it; WithDialogsClosed returns the texts of any dialogs that appear
        ' during this call.
        Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(_main, "RadTreeView1_SelectedNodeChanged", Nothing, New RadTreeViewEventArgs(New RadTreeNode(node))))
        chat = DatabaseTestUi.DefaultForm("Chat")
        Return shown
    End Function

    Private Shared Function Messages(chat As Object) As List(Of ChatMessage)
        Dim view As RadChat = DatabaseTestUi.Part(chat, "RadChat1")
        ' Messages is a non-public instance property of RadChat, so it is read by reflection; Send
        ' calls this again on each pass of its wait loop.
        Return DirectCast(GetType(RadChat).GetProperty("Messages", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(view), List(Of ChatMessage))
    End Function

    ''' <summary>
    ''' Types the text into the chat's input box and clicks its send button; returns the answer
    ''' bubble, or Nothing when none came within the wait.
    ''' </summary>
    Private Shared Function Send(chat As Object, text As String, Optional seconds As Integer = 30) As ChatTextMessage
        Dim view As RadChat = DatabaseTestUi.Part(chat, "RadChat1")
        ' After sending, the question bubble sits at index before and the answer at before + 1.
        Dim before = Messages(chat).Count
        DatabaseTestUi.AllControls(view).OfType(Of TextBox)().First().Text = text
        ' The send button is found by its type name, because no field name is available for it.
        Dim button = DatabaseTestUi.AllControls(view).First(Function(c) c.GetType().Name = "SendButton")
        ' OnClick is protected on Control, so it is invoked by reflection to raise Click the same
        ' way a real click does.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty})
        Dim until = DateTime.Now.AddSeconds(seconds)
        ' The loop waits for two new bubbles, the question and the answer. For example, with 3
        ' bubbles before, it stops at 5 or at the deadline. DoEvents lets the UI thread process
        ' the posted answer.
        While Messages(chat).Count < before + 2 AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Dim sent = Messages(chat)
        ' The question bubble is checked even when no answer arrives.
        Assert.Equal(text, DirectCast(sent(before), ChatTextMessage).Message)
        ' When only the question arrived, the count is before + 1 and the result is Nothing.
        Return If(sent.Count > before + 1, DirectCast(sent(before + 1), ChatTextMessage), Nothing)
    End Function

    <Fact>
    Public Sub Recherche_answers_the_question_from_the_attached_file()
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", Service)
        Dim chat As Object = Nothing
        Assert.Empty(OpenFromTree("Recherche", chat))
        Assert.StartsWith("KI-Assistent - Recherche", DatabaseTestUi.Part(chat, "RadLabelKI").Text)
        ' The style list appears only in Textüberarbeitung mode.
        Assert.False(DatabaseTestUi.Part(chat, "ddlTextStyle").Visible)
        ' Attached as the chat's „Dateianhang" action attaches the file picked in its dialog.
        Dim file = Path.Combine(_work, "Vereinstermine.txt")
        IO.File.WriteAllText(file, "Die Mitgliederversammlung 2025 findet am 14. März um 19 Uhr im Gemeindehaus statt." & vbLf &
                             "Das Sommerfest ist für den 21. Juni geplant.", Encoding.UTF8)
        Dim attached = DirectCast(DatabaseTestUi.Part(chat, "RadChat1"), RadChat).ChatElement.PromptInputElement.AttachedFiles
        ' The lambda opens the file only when it is called, so the content is read at send time
        ' and not here; the deletion test below relies on this.
        attached.Add(New PromptInputAttachedFile("Vereinstermine.txt", New FileInfo(file).Length, Function() IO.File.OpenRead(file)))

        Dim answer = Send(chat, "Wann findet die Mitgliederversammlung statt?")

        Assert.NotNull(answer)
        Assert.Equal("KI-Assistent", answer.Author.Name)
        Assert.Contains("• Die Mitgliederversammlung 2025 findet am 14. März um 19 Uhr im Gemeindehaus statt. (Quelle: Vereinstermine.txt)", answer.Message)
        ' Only the sentence that answers the question comes back, not the whole file.
        Assert.DoesNotContain("Sommerfest", answer.Message)
        ' The files go with one message only.
        Assert.Empty(attached)
    End Sub

    <Fact>
    Public Sub Textueberarbeitung_rewrites_the_text_in_the_chosen_style()
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", Service)
        Dim chat As Object = Nothing
        Assert.Empty(OpenFromTree("Textüberarbeitung", chat))
        Assert.StartsWith("KI-Assistent - Textüberarbeitung", DatabaseTestUi.Part(chat, "RadLabelKI").Text)
        Dim styles As RadDropDownList = DatabaseTestUi.Part(chat, "ddlTextStyle")
        Assert.True(styles.Visible)
        ' Seven styles in this fixed order. The indices used by the tests depend on it: 2 is "Kurz
        ' und sachlich" and 4 is "Supportantwort".
        Assert.Equal({"Professionell", "Freundlich", "Kurz und sachlich", "Ausführlich", "Supportantwort", "Vertrieblich", "Entschuldigend"},
                     styles.Items.Cast(Of RadListDataItem)().Select(Function(i) i.Text).ToArray())
        Assert.Equal("Professionell", styles.SelectedItem.Text)
        styles.SelectedIndex = 4

        ' The input starts in lower case and has a stray "  ." so that the expected answer shows
        ' capitalisation, spacing repair and the support greeting and closing that are added
        ' around it.
        Dim answer = Send(chat, "die lieferung kommt erst nächste woche  . das tut uns leid")

        Assert.NotNull(answer)
        Assert.Equal("KI-Assistent", answer.Author.Name)
        Assert.Equal("Guten Tag," & vbLf & vbLf & "Vielen Dank für Ihre Nachricht." & vbLf & vbLf &
                     "Die lieferung kommt erst nächste woche. Das tut uns leid." & vbLf & vbLf &
                     "Sollten Sie weitere Fragen haben, melden Sie sich gern bei uns." & vbLf & vbLf & "Mit freundlichen Grüßen", answer.Message)
    End Sub

    <Fact>
    Public Sub Without_a_service_URL_the_chat_says_so_and_answers_nothing()
        ' An empty value is written as NULL, so the URL counts as not configured.
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", "")
        Dim chat As Object = Nothing
        Dim shown = OpenFromTree("Recherche", chat)
        ' Opening shows exactly one dialog, the notice about the missing URL.
        Assert.Equal(1, shown.Count)
        Assert.Contains("Die URL des renverel KI-Service ist nicht konfiguriert.", shown(0))
        ' The 2-second wait is enough here because no answer bubble comes; Send still checks that
        ' the question bubble was added.
        Assert.Null(Send(chat, "Wann findet die Mitgliederversammlung statt?", 2))
    End Sub

    <Fact>
    Public Sub Requests_carry_the_text_the_style_and_the_ids_as_json()
        Using service As New RecordingService()
            ' A health-check address stands for the service's base address.
            SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", service.Url & "/api/health")
            SetKonfiguration("Alias_Inhalt", "FormName", "Vereinsverwaltung")
            Dim chat As Object = Nothing
            OpenFromTree("Recherche", chat)
            ' Names of the reply are matched whatever their case.
            service.Reply = "{""success"":true,""answer"":""Antwort des Dienstes""}"
            ' This reply uses lower-case names "success" and "answer", while the default Reply
            ' uses capitalised ones.
            Assert.Equal("Antwort des Dienstes", Send(chat, "Wer ist Ansprechpartner?").Message)
            Dim request = service.Requests.Last()
            Assert.Equal("POST /api/ai/research", request.Line)
            Assert.Equal("application/json; charset=utf-8", request.ContentType)
            ' The exact text fixes the property order and the values: TenantId is "default",
            ' ApplicationId is the FormName, and UserId is the Windows user name, JSON-escaped
            ' through JValue.
            Assert.Equal("{""Question"":""Wer ist Ansprechpartner?"",""TenantId"":""default"",""ApplicationId"":""Vereinsverwaltung"",""UserId"":" &
                         New JValue(Environment.UserName).ToString(Newtonsoft.Json.Formatting.None) & "}", request.Body)

            OpenFromTree("Textüberarbeitung", chat)
            DirectCast(DatabaseTestUi.Part(chat, "ddlTextStyle"), RadDropDownList).SelectedIndex = 2
            Send(chat, "Bitte um Rückruf")
            request = service.Requests.Last()
            Assert.Equal("POST /api/ai/rewrite", request.Line)
            Dim body = JObject.Parse(request.Body)
            Assert.Equal({"Text", "Style", "TenantId", "ApplicationId", "UserId"}, body.Properties().Select(Function(p) p.Name).ToArray())
            Assert.Equal("Bitte um Rückruf", body("Text").ToString())
            Assert.Equal("Kurz und sachlich", body("Style").ToString())
            Assert.Equal("default", body("TenantId").ToString())

            ' Without a form name the licence name stands for the application, upper-cased; without
            ' both the program's name.
            SetKonfiguration("Alias_Inhalt", "FormName", "")
            _main.Lizname = "renverel"
            ' The chat is not reopened, so the form name and licence name are read again for each
            ' send.
            Send(chat, "Bitte um Rückruf")
            Assert.Equal("RENVEREL", JObject.Parse(service.Requests.Last().Body)("ApplicationId").ToString())
            _main.Lizname = ""
            Send(chat, "Bitte um Rückruf")
            Assert.Equal("PeldaTec", JObject.Parse(service.Requests.Last().Body)("ApplicationId").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub Error_answers_of_the_service_are_shown_as_the_client_words_them()
        Dim chat As Object = Nothing
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", Service)
        OpenFromTree("Recherche", chat)
        ' The service answers Success = false for a question without words it can look up.
        Assert.Equal("Fehler vom renverel KI-Service: Die Frage enthält keine auswertbaren Begriffe.", Send(chat, "Was ist das?").Message)

        ' An address below which the service has no such path: the HTTP status and the service's text.
        SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", Service & "/falsch")
        ' The chat is reopened so that it picks up the changed URL.
        OpenFromTree("Recherche", chat)
        Dim answer = Send(chat, "Wann findet die Mitgliederversammlung statt?").Message
        ' The message nests the client's HTTP error text inside its general call-failure text,
        ' followed by the status code.
        Assert.StartsWith("Fehler beim Aufruf des renverel KI-Service: HTTP-Fehler beim Aufruf des renverel KI-Service: 404 - ", answer)
        ' The service's 404 text repeats the full request path, which shows that /falsch stays in
        ' front of /api/ai/research.
        Assert.Contains("Unbekannter Pfad: POST /falsch/api/ai/research", answer)

        Using service As New RecordingService()
            SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", service.Url)
            OpenFromTree("Textüberarbeitung", chat)
            ' An empty reply gives a response body of zero length.
            service.Reply = ""
            Assert.Equal("Der renverel KI-Service hat keine Antwort geliefert.", Send(chat, "Bitte um Rückruf").Message)
            ' Success is true but Answer is empty, so a different message is expected than for an
            ' empty body.
            service.Reply = "{""Success"":true,""Answer"":""""}"
            Assert.Equal("Es wurde keine Antwort erzeugt.", Send(chat, "Bitte um Rückruf").Message)
        End Using
    End Sub

    <Fact>
    Public Sub An_attached_file_that_can_no_longer_be_read_is_noted_and_the_message_still_sent()
        Using service As New RecordingService()
            SetKonfiguration("docpath", "RENVEREL_AI_SERVICE_URL", service.Url)
            Dim chat As Object = Nothing
            OpenFromTree("Recherche", chat)
            ' Attached, then deleted before the message is sent.
            Dim file = Path.Combine(_work, "Notizen.txt")
            IO.File.WriteAllText(file, "Die Vorstandssitzung ist am Montag.", Encoding.UTF8)
            Dim attached = DirectCast(DatabaseTestUi.Part(chat, "RadChat1"), RadChat).ChatElement.PromptInputElement.AttachedFiles
            attached.Add(New PromptInputAttachedFile("Notizen.txt", New FileInfo(file).Length, Function() IO.File.OpenRead(file)))
            ' Deleting the file after attaching it makes the stream factory fail when the message
            ' is sent.
            IO.File.Delete(file)

            ' "ok" is the default Reply of RecordingService, so the request still went out.
            Assert.Equal("ok", Send(chat, "Wann ist die Vorstandssitzung?").Message)
            Dim question = JObject.Parse(service.Requests.Last().Body)("Question").ToString()
            Assert.Contains("Dateiname: Notizen.txt", question)
            Assert.Contains("[Datei konnte nicht gelesen werden und wurde nicht verarbeitet.]", question)
        End Using
    End Sub

    ''' <summary>A KI service on a free port of 127.0.0.1 that keeps every request and gives one set reply.</summary>
    Private NotInheritable Class RecordingService
        Implements IDisposable

        ''' <summary>
        ''' One entry for each HTTP request received: the method and path, the content type and the
        ''' body read as UTF-8.
        ''' </summary>
        Public Class Request
            Public Line As String
            Public ContentType As String
            Public Body As String
        End Class

        Private ReadOnly _listener As New HttpListener()
        Public ReadOnly Url As String
        ''' <summary>
        ''' A concurrent queue, because the worker thread adds entries while the test thread reads
        ''' Last().
        ''' </summary>
        Public ReadOnly Requests As New System.Collections.Concurrent.ConcurrentQueue(Of Request)
        ''' <summary>
        ''' The default reply, with capitalised names and the answer "ok".
        ''' </summary>
        Public Property Reply As String = "{""Success"":true,""Answer"":""ok""}"

        Public Sub New()
            ' Port 0 lets the operating system choose a free port; the probe is stopped so
            ' HttpListener can bind that port.
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & DirectCast(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            ' HttpListener prefixes must end with "/".
            _listener.Prefixes.Add(Url & "/")
            _listener.Start()
            ' A background thread does not keep the test process alive.
            Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            worker.Start()
        End Sub

        ''' <summary>
        ''' Handles one request at a time; GetContext blocks until the next request arrives.
        ''' </summary>
        Private Sub Serve()
            Try
                Do
                    Dim context = _listener.GetContext()
                    Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                        ' Line keeps only the method and the absolute path, without the query
                        ' string.
                        Requests.Enqueue(New Request With {.Line = context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath,
                                         .ContentType = context.Request.ContentType, .Body = reader.ReadToEnd()})
                    End Using
                    ' Reply is read for each request, so a test can change it between sends.
                    Dim bytes = Encoding.UTF8.GetBytes(Reply)
                    context.Response.ContentType = "application/json; charset=utf-8"
                    context.Response.ContentLength64 = bytes.Length
                    context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                    ' Closing the output stream completes the response.
                    context.Response.OutputStream.Close()
                Loop
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Closing the listener makes the blocked GetContext throw one of the caught exception
            ' types, which ends Serve quietly.
            _listener.Close()
        End Sub
    End Class
End Class
