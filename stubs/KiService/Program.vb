' Stands in for the renverel KI-Service (POST /api/ai/research and /api/ai/rewrite): an HttpListener on 127.0.0.1 that computes each answer from the request.
Imports System.Diagnostics
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module Program

    Private corpusDirectory As String

    Public Function Main(args As String()) As Integer
        Dim port As Integer = 8088
        For i As Integer = 0 To args.Length - 1
            Select Case args(i)
                Case "--port"
                    port = Integer.Parse(args(i + 1))
                Case "--corpus"
                    corpusDirectory = args(i + 1)
            End Select
        Next

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port.ToString() & "/")
        listener.Prefixes.Add("http://localhost:" & port.ToString() & "/")
        listener.Start()
        Console.WriteLine("KI service on http://127.0.0.1:" & port.ToString() & "/")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Handle(context))
        Loop
    End Function

    Private Sub Handle(context As HttpListenerContext)
        Dim status As Integer = 200
        Dim body As String
        Dim path As String = context.Request.Url.AbsolutePath.TrimEnd("/"c).ToLowerInvariant()
        Try
            If context.Request.HttpMethod = "GET" AndAlso path = "/api/health" Then
                body = JsonConvert.SerializeObject(New With {.Status = "ok"})
            ElseIf context.Request.HttpMethod <> "POST" OrElse (path <> "/api/ai/research" AndAlso path <> "/api/ai/rewrite") Then
                status = 404
                body = JsonConvert.SerializeObject(New With {.Error = "Unbekannter Pfad: " & context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath})
            Else
                Dim raw As String
                Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                    raw = reader.ReadToEnd()
                End Using
                Dim request As JObject
                Try
                    request = JObject.Parse(raw)
                Catch ex As JsonException
                    status = 400
                    request = Nothing
                End Try
                If request Is Nothing Then
                    body = JsonConvert.SerializeObject(New AiResponse With {.Success = False, .ErrorMessage = "Die Anfrage ist kein gültiges JSON."})
                Else
                    Dim watch As Stopwatch = Stopwatch.StartNew()
                    Dim response As AiResponse
                    If path = "/api/ai/rewrite" Then
                        response = Rewrite(Field(request, "Text"), Field(request, "Style"))
                    Else
                        response = Research(Field(request, "Question"))
                    End If
                    response.DurationMs = watch.ElapsedMilliseconds
                    body = JsonConvert.SerializeObject(response)
                    Console.WriteLine(path & " from " & Field(request, "ApplicationId") & "/" & Field(request, "UserId") & ": " & If(response.Success, "ok", response.ErrorMessage))
                End If
            End If
        Catch ex As Exception
            status = 500
            body = JsonConvert.SerializeObject(New AiResponse With {.Success = False, .ErrorMessage = ex.Message})
        End Try
        Try
            Dim bytes As Byte() = New UTF8Encoding(False).GetBytes(body)
            context.Response.StatusCode = status
            context.Response.ContentType = "application/json; charset=utf-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.OutputStream.Close()
        Catch ex As Exception
            Console.WriteLine("response failed: " & ex.Message)
        End Try
    End Sub

    Private Function Field(request As JObject, name As String) As String
        Dim token As JToken = request.GetValue(name, StringComparison.OrdinalIgnoreCase)
        If token Is Nothing OrElse token.Type = JTokenType.Null Then Return Nothing
        Return token.ToString()
    End Function

    Private Function Rewrite(text As String, style As String) As AiResponse
        Dim request As New ChatRequest(text)
        Dim source As String = request.UserText
        If String.IsNullOrWhiteSpace(source) Then source = String.Join(vbLf & vbLf, request.Attachments.Select(Function(a) a.Content))
        If String.IsNullOrWhiteSpace(source) Then
            Return New AiResponse With {.Success = False, .ErrorMessage = "Es wurde kein Text zum Überarbeiten übergeben."}
        End If
        Dim answer As String = TextRewriter.Rewrite(source, If(style, "").Trim())
        If answer Is Nothing Then
            Return New AiResponse With {.Success = False, .ErrorMessage = "Unbekannter Stil: " & style}
        End If
        Return New AiResponse With {.Success = True, .Answer = answer}
    End Function

    Private Function Research(question As String) As AiResponse
        Dim request As New ChatRequest(question)
        Dim keywords As List(Of String) = Researcher.Keywords(request.UserText)
        If keywords.Count = 0 Then
            Return New AiResponse With {.Success = False, .ErrorMessage = "Die Frage enthält keine auswertbaren Begriffe."}
        End If
        Dim sources As New List(Of SourceText)(request.Attachments)
        sources.AddRange(Researcher.CorpusFiles(corpusDirectory))
        Return New AiResponse With {.Success = True, .Answer = Researcher.Answer(request.UserText, keywords, sources)}
    End Function

End Module

Public Class AiResponse
    Public Property Success As Boolean
    Public Property Answer As String
    Public Property ErrorMessage As String
    Public Property DurationMs As Long
End Class
