' Stands in for the KI service's reading of a chat message: the user's text and the files the chat form appends after "=== ANGEHÄNGTE DATEIEN ===".
Public Class SourceText
    Public Property Name As String
    Public Property Content As String
End Class

Public Class ChatRequest
    Private Const StartMarker As String = "=== ANGEHÄNGTE DATEIEN ==="
    Private Const EndMarker As String = "=== ENDE DER ANHÄNGE ==="

    Public ReadOnly Property UserText As String
    Public ReadOnly Property Attachments As New List(Of SourceText)

    Public Sub New(message As String)
        Dim text As String = If(message, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        Dim start As Integer = text.IndexOf(StartMarker, StringComparison.Ordinal)
        If start < 0 Then
            UserText = text.Trim()
            Return
        End If
        Dim finish As Integer = text.IndexOf(EndMarker, start, StringComparison.Ordinal)
        Dim block As String = If(finish < 0, text.Substring(start + StartMarker.Length), text.Substring(start + StartMarker.Length, finish - start - StartMarker.Length))
        ' The paragraph the chat form puts before the files tells the service how to use them; it is not part of the user's text.
        Dim paragraphs As List(Of String) = text.Substring(0, start).Split({vbLf & vbLf}, StringSplitOptions.None).ToList()
        While paragraphs.Count > 0 AndAlso (paragraphs.Last().Trim() = "" OrElse paragraphs.Last().Contains("Dateiinhalte angehängt"))
            paragraphs.RemoveAt(paragraphs.Count - 1)
        End While
        UserText = String.Join(vbLf & vbLf, paragraphs).Trim()
        For Each chunk As String In block.Split({"Angehängte Datei:" & vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim lines As String() = chunk.Split(ChrW(10))
            Dim name As String = lines.Where(Function(l) l.StartsWith("Dateiname: ", StringComparison.Ordinal)).Select(Function(l) l.Substring(11).Trim()).FirstOrDefault()
            If name Is Nothing Then Continue For
            Dim contentAt As Integer = Array.FindIndex(lines, Function(l) l = "Inhalt:")
            Dim content As String = If(contentAt < 0, "", String.Join(vbLf, lines.Skip(contentAt + 1)).Trim())
            Attachments.Add(New SourceText With {.Name = name, .Content = content})
        Next
    End Sub
End Class
