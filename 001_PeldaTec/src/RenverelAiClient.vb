' Wraps a remote AI service that rewrites text in a given style and answers research questions,
' each request carrying tenant, application and user identifiers. The constructor normalizes one
' base URL, and both public calls pass through the shared PostAsync, which sends JSON and parses
' the reply into AiResponse. Service-reported failures and empty replies come back as readable
' German text. Non-success HTTP status codes raise an exception.
Imports System.Net.Http
Imports System.Threading.Tasks
Imports Newtonsoft.Json

Public Class RenverelAiClient

    ''' <summary>
    ''' Static, so every instance of the class shares one connection pool and the three-minute
    ''' timeout; it is built once when the class is first used.
    ''' </summary>
    Private Shared ReadOnly _httpClient As HttpClient = CreateHttpClient()
    ''' <summary>
    ''' Holds the normalized URL without a trailing slash, so relative paths that start with "/"
    ''' join with exactly one slash.
    ''' </summary>
    Private ReadOnly _baseUrl As String

    ''' <summary>
    ''' Legt den geteilten HttpClient einmalig mit einem großzügigen Timeout an.
    ''' Die Default-Laufzeitbegrenzung von 100 Sekunden würde KI-Aufrufe, die länger dauern,
    ''' nach 100 Sekunden mit einem Abbruch quittieren.
    ''' </summary>
    Private Shared Function CreateHttpClient() As HttpClient
        Dim client As New HttpClient
        client.Timeout = TimeSpan.FromMinutes(3)
        Return client
    End Function

    Public Sub New(baseUrl As String)
        If String.IsNullOrWhiteSpace(baseUrl) Then
            Throw New ArgumentException("Die URL des renverel KI-Service wurde nicht angegeben.")
        End If

        baseUrl = baseUrl.Trim

        If Not (baseUrl.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse baseUrl.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
            baseUrl = "https://" & baseUrl
        End If

        ' Unterstützt sowohl eine Basis-URL als auch testweise eine direkt auf /api/health verweisende URL.
        If baseUrl.EndsWith("/api/health", StringComparison.OrdinalIgnoreCase) Then
            baseUrl = baseUrl.Substring(0, baseUrl.Length - "/api/health".Length)
        End If

        _baseUrl = baseUrl.TrimEnd("/"c)

        Dim oUri As Uri = Nothing

        ' The check runs on the normalized value, so the error message shows the URL as it was
        ' rewritten.
        If Not Uri.TryCreate(_baseUrl, UriKind.Absolute, oUri) Then
            Throw New ArgumentException("Die URL des renverel KI-Service ist ungültig: " & _baseUrl)
        End If
    End Sub

    Public Async Function RewriteTextAsync(text As String, style As String, tenantId As String, applicationId As String, userId As String) As Task(Of String)

        Dim oRequest As New RewriteRequest With {
            .Text = text,
            .Style = style,
            .TenantId = tenantId,
            .ApplicationId = applicationId,
            .UserId = userId
        }

        Dim oResponse As AiResponse = Await PostAsync(Of RewriteRequest, AiResponse)("/api/ai/rewrite", oRequest)

        ' Nothing means the response body deserialized to no object, even though the HTTP status
        ' was a success.
        If oResponse Is Nothing Then
            Return "Der renverel KI-Service hat keine Antwort geliefert."
        End If

        ' A failure reported by the service is returned as text rather than thrown, so callers
        ' cannot tell it from an answer by type alone.
        If oResponse.Success Then
            Return oResponse.Answer
        End If

        Return "Fehler vom renverel KI-Service: " & oResponse.ErrorMessage

    End Function

    Public Async Function ResearchAsync(question As String, tenantId As String, applicationId As String, userId As String) As Task(Of String)

        Dim oRequest As New ResearchRequest With {
            .Question = question,
            .TenantId = tenantId,
            .ApplicationId = applicationId,
            .UserId = userId
        }

        Dim oResponse As AiResponse = Await PostAsync(Of ResearchRequest, AiResponse)("/api/ai/research", oRequest)

        If oResponse Is Nothing Then
            Return "Der renverel KI-Service hat keine Antwort geliefert."
        End If

        If oResponse.Success Then
            Return oResponse.Answer
        End If

        Return "Fehler vom renverel KI-Service: " & oResponse.ErrorMessage

    End Function

    Private Async Function PostAsync(Of TRequest, TResponse)(sRelativeUrl As String, oRequestObject As TRequest) As Task(Of TResponse)

        Dim sUrl As String = _baseUrl & sRelativeUrl
        Dim sJson As String = JsonConvert.SerializeObject(oRequestObject)

        Using oContent As New StringContent(sJson, System.Text.Encoding.UTF8, "application/json")

            ' The body is read before the status check so that it can be attached to the exception
            ' message on failure.
            Dim oHttpResponse = Await _httpClient.PostAsync(sUrl, oContent)
            Dim sRawResponse As String = Await oHttpResponse.Content.ReadAsStringAsync

            If Not oHttpResponse.IsSuccessStatusCode Then
                Throw New System.Exception("HTTP-Fehler beim Aufruf des renverel KI-Service: " & CInt(oHttpResponse.StatusCode).ToString() & " - " & oHttpResponse.ReasonPhrase & Environment.NewLine & sRawResponse)
            End If

            ' Property names are matched by Json.NET defaults, so the service's field names must
            ' match the AiResponse property names.
            Return JsonConvert.DeserializeObject(Of TResponse)(sRawResponse)

        End Using

    End Function

End Class

Public Class RewriteRequest
    Public Property Text As String
    Public Property Style As String
    Public Property TenantId As String
    Public Property ApplicationId As String
    Public Property UserId As String
End Class

Public Class ResearchRequest
    Public Property Question As String
    Public Property TenantId As String
    Public Property ApplicationId As String
    Public Property UserId As String
End Class

''' <summary>
''' DurationMs is deserialized but not read by the client methods.
''' </summary>
Public Class AiResponse
    Public Property Success As Boolean
    Public Property Answer As String
    Public Property ErrorMessage As String
    Public Property DurationMs As Long
End Class
